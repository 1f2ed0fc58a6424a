' Wraps seven operations of a remote SOAP RPC service, each taking zero to three string arguments
' and returning an untyped Object. Every operation follows the same path: a blocking function
' passes its arguments to Invoke and returns the first result slot. An asynchronous pair starts
' InvokeAsync with a lazily cached callback, which later wraps the outcome in an
' operation-specific event-args object and raises the matching event. The event-args classes keep
' the raw result array and rethrow any stored failure or cancellation when Result is read. A
' private flag links Url and UseDefaultCredentials, so credentials switched on automatically for a
' localhost endpoint are switched off again when the URL moves to another host.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WatershedSummaryService
    
    ''' <summary>
    ''' Inherits SOAP serialization, HTTP transport, timeouts and async bookkeeping from
    ''' SoapHttpClientProtocol; the binding name and namespace in the attribute must match the
    ''' service description or the server will not recognise the calls.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="WatershedSummaryServiceBinding", [Namespace]:="http://gov.epa.storet.watershedsummary/WatershedSummaryService.wsdl")>  _
    Public Class WatershedSummaryService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each of the seven callback fields stays Nothing until its operation's first asynchronous
        ''' call creates it, and that one delegate is then reused for every later call of the same
        ''' operation.
        ''' </summary>
        Private getCharacteristicSummaryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private getCharTypeCharacteristicSummaryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private getOrganizationSummaryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private getCharTypeSummaryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private getOrganizationCharTypeCharacteristicSummaryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private getOrganizationCharTypeSummaryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private getWebServiceCatalogOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' False only when the constructor switched default credentials on by itself for a
        ''' localhost URL; any assignment through the shadowed UseDefaultCredentials setter makes it
        ''' True, after which Url changes leave credentials alone.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        Public Sub New()
            MyBase.New
            ' Assigns through the shadowed Url setter, so the credential check there runs even
            ' now, against whatever base URL the instance starts with.
            Me.Url = My.MySettings.Default.BASINS_D4EMSTORETDataExtension_WatershedSummaryService_WatershedSummaryService
            ' A URL whose host is localhost on a port of 1024 or above counts as local; only then
            ' are the caller's Windows credentials sent by default.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Goes through the shadowed setter, which marks the flag True, so the flag must be
                ' reset on the next line afterwards; swapping the two lines would leave the flag
                ' True and stop the Url setter from ever undoing this.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a non-local URL the credential setting is treated as already chosen, so the
                ' Url setter never changes it.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base property so that moving the endpoint can undo an automatic credential
        ''' choice while still storing the URL in the base class.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three conditions must hold. For example, a proxy built with a localhost URL
                ' on port 8080 and then pointed at a URL on another host gets its credentials
                ' turned off, but one whose credentials were set by the caller keeps them.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes to MyBase directly so the explicit-set flag stays False; going
                    ' through the shadowed setter would record this automatic change as a caller
                    ' choice.
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property only to record that the caller made the choice, which freezes
        ''' the credential setting against later Url changes.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Each completion event is raised from the matching private handler once InvokeAsync
        ''' finishes, passing this proxy as sender; with no subscriber, the outcome of that call is
        ''' dropped.
        ''' </summary>
        Public Event getCharacteristicSummaryCompleted As getCharacteristicSummaryCompletedEventHandler
        
        Public Event getCharTypeCharacteristicSummaryCompleted As getCharTypeCharacteristicSummaryCompletedEventHandler
        
        Public Event getOrganizationSummaryCompleted As getOrganizationSummaryCompletedEventHandler
        
        Public Event getCharTypeSummaryCompleted As getCharTypeSummaryCompletedEventHandler
        
        Public Event getOrganizationCharTypeCharacteristicSummaryCompleted As getOrganizationCharTypeCharacteristicSummaryCompletedEventHandler
        
        Public Event getOrganizationCharTypeSummaryCompleted As getOrganizationCharTypeSummaryCompletedEventHandler
        
        Public Event getWebServiceCatalogCompleted As getWebServiceCatalogCompletedEventHandler
        
        ''' <summary>
        ''' The SOAP action and the request and response namespaces must match what the server
        ''' expects; the reply element named "return" is deserialized into a plain Object, so the
        ''' caller must cast it.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:gov-epa-storet-watershedsummary-WatershedSummaryService/getCharacteristicSumma"& _ 
            "ry", RequestNamespace:="urn:gov-epa-storet-watershedsummary-WatershedSummaryService", ResponseNamespace:="urn:gov-epa-storet-watershedsummary-WatershedSummaryService")>  _
        Public Function getCharacteristicSummary(ByVal HydrologicUnitCode As String) As <System.Xml.Serialization.SoapElementAttribute("return")> Object
            ' Invoke looks up this method's parameter metadata by name, so the array must list the
            ' arguments in the declared order; transport or SOAP faults surface as exceptions from
            ' this call.
            Dim results() As Object = Me.Invoke("getCharacteristicSummary", New Object() {HydrologicUnitCode})
            ' Slot 0 holds the return value; any further slots would carry out or ByRef values,
            ' which this operation does not declare.
            Return results(0)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as the user state; that state is also the key CancelAsync uses to find a
        ''' pending call, so calls started through this overload cannot be singled out for
        ''' cancellation.
        ''' </summary>
        Public Overloads Sub getCharacteristicSummaryAsync(ByVal HydrologicUnitCode As String)
            Me.getCharacteristicSummaryAsync(HydrologicUnitCode, Nothing)
        End Sub
        
        Public Overloads Sub getCharacteristicSummaryAsync(ByVal HydrologicUnitCode As String, ByVal userState As Object)
            ' Creating the delegate on first use avoids allocating one per call; the check is not
            ' locked, so concurrent first calls may each create one, and either works.
            If (Me.getCharacteristicSummaryOperationCompleted Is Nothing) Then
                Me.getCharacteristicSummaryOperationCompleted = AddressOf Me.OngetCharacteristicSummaryOperationCompleted
            End If
            ' Returns at once; the base class runs the request and later posts the cached callback
            ' through the synchronization context captured here, so with a UI context the handler
            ' runs on the thread that started the call.
            Me.InvokeAsync("getCharacteristicSummary", New Object() {HydrologicUnitCode}, Me.getCharacteristicSummaryOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the InvokeCompletedEventArgs built by the base class and converts it into the
        ''' typed event args that subscribers expect.
        ''' </summary>
        Private Sub OngetCharacteristicSummaryOperationCompleted(ByVal arg As Object)
            ' The hidden backing field of the event is tested first, so with no subscriber the
            ' cast and the event-args allocation are skipped and any error from the call goes
            ' unreported.
            If (Not (Me.getCharacteristicSummaryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied across unchanged; a failed
                ' call still arrives here, with Error set rather than thrown.
                RaiseEvent getCharacteristicSummaryCompleted(Me, New getCharacteristicSummaryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes two arguments, and the action URI is split across two string pieces joined with
        ''' the concatenation operator.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:gov-epa-storet-watershedsummary-WatershedSummaryService/getCharTypeCharacterist"& _ 
            "icSummary", RequestNamespace:="urn:gov-epa-storet-watershedsummary-WatershedSummaryService", ResponseNamespace:="urn:gov-epa-storet-watershedsummary-WatershedSummaryService")>  _
        Public Function getCharTypeCharacteristicSummary(ByVal CharType As String, ByVal HydrologicUnitCode As String) As <System.Xml.Serialization.SoapElementAttribute("return")> Object
            ' CharType must come before HydrologicUnitCode in the array, matching the parameter
            ' order of this method.
            Dim results() As Object = Me.Invoke("getCharTypeCharacteristicSummary", New Object() {CharType, HydrologicUnitCode})
            Return results(0)
        End Function
        
        Public Overloads Sub getCharTypeCharacteristicSummaryAsync(ByVal CharType As String, ByVal HydrologicUnitCode As String)
            Me.getCharTypeCharacteristicSummaryAsync(CharType, HydrologicUnitCode, Nothing)
        End Sub
        
        ''' <summary>
        ''' The user state passed here comes back unchanged in the event args, letting one handler
        ''' tell apart several outstanding calls of this operation.
        ''' </summary>
        Public Overloads Sub getCharTypeCharacteristicSummaryAsync(ByVal CharType As String, ByVal HydrologicUnitCode As String, ByVal userState As Object)
            If (Me.getCharTypeCharacteristicSummaryOperationCompleted Is Nothing) Then
                Me.getCharTypeCharacteristicSummaryOperationCompleted = AddressOf Me.OngetCharTypeCharacteristicSummaryOperationCompleted
            End If
            Me.InvokeAsync("getCharTypeCharacteristicSummary", New Object() {CharType, HydrologicUnitCode}, Me.getCharTypeCharacteristicSummaryOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Same conversion as the other handlers, feeding the event specific to this two-argument
        ''' operation.
        ''' </summary>
        Private Sub OngetCharTypeCharacteristicSummaryOperationCompleted(ByVal arg As Object)
            If (Not (Me.getCharTypeCharacteristicSummaryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent getCharTypeCharacteristicSummaryCompleted(Me, New getCharTypeCharacteristicSummaryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes a single hydrologic unit code, like the first operation, but maps to a different
        ''' remote action.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:gov-epa-storet-watershedsummary-WatershedSummaryService/getOrganizationSummary", RequestNamespace:="urn:gov-epa-storet-watershedsummary-WatershedSummaryService", ResponseNamespace:="urn:gov-epa-storet-watershedsummary-WatershedSummaryService")>  _
        Public Function getOrganizationSummary(ByVal HydrologicUnitCode As String) As <System.Xml.Serialization.SoapElementAttribute("return")> Object
            Dim results() As Object = Me.Invoke("getOrganizationSummary", New Object() {HydrologicUnitCode})
            Return results(0)
        End Function
        
        Public Overloads Sub getOrganizationSummaryAsync(ByVal HydrologicUnitCode As String)
            Me.getOrganizationSummaryAsync(HydrologicUnitCode, Nothing)
        End Sub
        
        ''' <summary>
        ''' Shares no callback field with the other operations, so completions of different
        ''' operations never reach each other's events.
        ''' </summary>
        Public Overloads Sub getOrganizationSummaryAsync(ByVal HydrologicUnitCode As String, ByVal userState As Object)
            If (Me.getOrganizationSummaryOperationCompleted Is Nothing) Then
                Me.getOrganizationSummaryOperationCompleted = AddressOf Me.OngetOrganizationSummaryOperationCompleted
            End If
            Me.InvokeAsync("getOrganizationSummary", New Object() {HydrologicUnitCode}, Me.getOrganizationSummaryOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raising the event happens only after the callback is posted back, so subscribers must
        ''' not assume they run on a worker thread.
        ''' </summary>
        Private Sub OngetOrganizationSummaryOperationCompleted(ByVal arg As Object)
            If (Not (Me.getOrganizationSummaryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent getOrganizationSummaryCompleted(Me, New getOrganizationSummaryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Single-argument operation; its reply is returned untyped like the others.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:gov-epa-storet-watershedsummary-WatershedSummaryService/getCharTypeSummary", RequestNamespace:="urn:gov-epa-storet-watershedsummary-WatershedSummaryService", ResponseNamespace:="urn:gov-epa-storet-watershedsummary-WatershedSummaryService")>  _
        Public Function getCharTypeSummary(ByVal HydrologicUnitCode As String) As <System.Xml.Serialization.SoapElementAttribute("return")> Object
            ' The remote operation name passed to Invoke must equal this method's name, since
            ' Invoke resolves the SOAP metadata from it.
            Dim results() As Object = Me.Invoke("getCharTypeSummary", New Object() {HydrologicUnitCode})
            Return results(0)
        End Function
        
        Public Overloads Sub getCharTypeSummaryAsync(ByVal HydrologicUnitCode As String)
            Me.getCharTypeSummaryAsync(HydrologicUnitCode, Nothing)
        End Sub
        
        Public Overloads Sub getCharTypeSummaryAsync(ByVal HydrologicUnitCode As String, ByVal userState As Object)
            If (Me.getCharTypeSummaryOperationCompleted Is Nothing) Then
                Me.getCharTypeSummaryOperationCompleted = AddressOf Me.OngetCharTypeSummaryOperationCompleted
            End If
            Me.InvokeAsync("getCharTypeSummary", New Object() {HydrologicUnitCode}, Me.getCharTypeSummaryOperationCompleted, userState)
        End Sub
        
        Private Sub OngetCharTypeSummaryOperationCompleted(ByVal arg As Object)
            If (Not (Me.getCharTypeSummaryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent getCharTypeSummaryCompleted(Me, New getCharTypeSummaryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The only three-argument operation; its action URI is also joined from two string pieces.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:gov-epa-storet-watershedsummary-WatershedSummaryService/getOrganizationCharType"& _ 
            "CharacteristicSummary", RequestNamespace:="urn:gov-epa-storet-watershedsummary-WatershedSummaryService", ResponseNamespace:="urn:gov-epa-storet-watershedsummary-WatershedSummaryService")>  _
        Public Function getOrganizationCharTypeCharacteristicSummary(ByVal CharType As String, ByVal OrganizationId As String, ByVal HydrologicUnitCode As String) As <System.Xml.Serialization.SoapElementAttribute("return")> Object
            ' Order is CharType, OrganizationId, HydrologicUnitCode; swapping any two sends values
            ' under the wrong SOAP parameter names.
            Dim results() As Object = Me.Invoke("getOrganizationCharTypeCharacteristicSummary", New Object() {CharType, OrganizationId, HydrologicUnitCode})
            Return results(0)
        End Function
        
        Public Overloads Sub getOrganizationCharTypeCharacteristicSummaryAsync(ByVal CharType As String, ByVal OrganizationId As String, ByVal HydrologicUnitCode As String)
            Me.getOrganizationCharTypeCharacteristicSummaryAsync(CharType, OrganizationId, HydrologicUnitCode, Nothing)
        End Sub
        
        ''' <summary>
        ''' The three arguments are packed in the same order as the blocking call before the cached
        ''' callback is handed over.
        ''' </summary>
        Public Overloads Sub getOrganizationCharTypeCharacteristicSummaryAsync(ByVal CharType As String, ByVal OrganizationId As String, ByVal HydrologicUnitCode As String, ByVal userState As Object)
            If (Me.getOrganizationCharTypeCharacteristicSummaryOperationCompleted Is Nothing) Then
                Me.getOrganizationCharTypeCharacteristicSummaryOperationCompleted = AddressOf Me.OngetOrganizationCharTypeCharacteristicSummaryOperationCompleted
            End If
            Me.InvokeAsync("getOrganizationCharTypeCharacteristicSummary", New Object() {CharType, OrganizationId, HydrologicUnitCode}, Me.getOrganizationCharTypeCharacteristicSummaryOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Forwards the outcome of the three-argument call to its own typed event.
        ''' </summary>
        Private Sub OngetOrganizationCharTypeCharacteristicSummaryOperationCompleted(ByVal arg As Object)
            If (Not (Me.getOrganizationCharTypeCharacteristicSummaryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent getOrganizationCharTypeCharacteristicSummaryCompleted(Me, New getOrganizationCharTypeCharacteristicSummaryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Single-argument operation whose reply, like all others here, is an Object the caller
        ''' must interpret.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:gov-epa-storet-watershedsummary-WatershedSummaryService/getOrganizationCharType"& _ 
            "Summary", RequestNamespace:="urn:gov-epa-storet-watershedsummary-WatershedSummaryService", ResponseNamespace:="urn:gov-epa-storet-watershedsummary-WatershedSummaryService")>  _
        Public Function getOrganizationCharTypeSummary(ByVal HydrologicUnitCode As String) As <System.Xml.Serialization.SoapElementAttribute("return")> Object
            ' Sends only the hydrologic unit code, even though the remote action name combines two
            ' other summary kinds.
            Dim results() As Object = Me.Invoke("getOrganizationCharTypeSummary", New Object() {HydrologicUnitCode})
            Return results(0)
        End Function
        
        Public Overloads Sub getOrganizationCharTypeSummaryAsync(ByVal HydrologicUnitCode As String)
            Me.getOrganizationCharTypeSummaryAsync(HydrologicUnitCode, Nothing)
        End Sub
        
        Public Overloads Sub getOrganizationCharTypeSummaryAsync(ByVal HydrologicUnitCode As String, ByVal userState As Object)
            If (Me.getOrganizationCharTypeSummaryOperationCompleted Is Nothing) Then
                Me.getOrganizationCharTypeSummaryOperationCompleted = AddressOf Me.OngetOrganizationCharTypeSummaryOperationCompleted
            End If
            Me.InvokeAsync("getOrganizationCharTypeSummary", New Object() {HydrologicUnitCode}, Me.getOrganizationCharTypeSummaryOperationCompleted, userState)
        End Sub
        
        Private Sub OngetOrganizationCharTypeSummaryOperationCompleted(ByVal arg As Object)
            If (Not (Me.getOrganizationCharTypeSummaryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent getOrganizationCharTypeSummaryCompleted(Me, New getOrganizationCharTypeSummaryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes no arguments at all; the request carries only the action and namespace.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:gov-epa-storet-watershedsummary-WatershedSummaryService/getWebServiceCatalog", RequestNamespace:="urn:gov-epa-storet-watershedsummary-WatershedSummaryService", ResponseNamespace:="urn:gov-epa-storet-watershedsummary-WatershedSummaryService")>  _
        Public Function getWebServiceCatalog() As <System.Xml.Serialization.SoapElementAttribute("return")> Object
            ' New Object(-1) {} is an empty array, since VB array bounds give the upper index and
            ' -1 means zero elements.
            Dim results() As Object = Me.Invoke("getWebServiceCatalog", New Object(-1) {})
            Return results(0)
        End Function
        
        ''' <summary>
        ''' Starts the argument-free call with no user state, so it cannot be cancelled
        ''' individually.
        ''' </summary>
        Public Overloads Sub getWebServiceCatalogAsync()
            Me.getWebServiceCatalogAsync(Nothing)
        End Sub
        
        Public Overloads Sub getWebServiceCatalogAsync(ByVal userState As Object)
            If (Me.getWebServiceCatalogOperationCompleted Is Nothing) Then
                Me.getWebServiceCatalogOperationCompleted = AddressOf Me.OngetWebServiceCatalogOperationCompleted
            End If
            ' Passes the same empty argument array as the blocking version.
            Me.InvokeAsync("getWebServiceCatalog", New Object(-1) {}, Me.getWebServiceCatalogOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Last of the seven completion handlers; same guard on a subscriber before converting the
        ''' arguments.
        ''' </summary>
        Private Sub OngetWebServiceCatalogOperationCompleted(ByVal arg As Object)
            If (Not (Me.getWebServiceCatalogCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent getWebServiceCatalogCompleted(Me, New getWebServiceCatalogCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Cancels the pending asynchronous call registered with this user state; that call then
        ''' completes with Cancelled set, and reading its Result throws.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides whether the endpoint counts as local; the constructor and the Url setter both
        ''' depend on it for the credential rules.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A missing URL counts as non-local, so the first pass through the Url setter in the
            ' constructor leaves credentials unchanged.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed URL makes this constructor throw UriFormatException, which
            ' propagates out of the proxy constructor or the Url setter.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    ''' <summary>
    ''' Carries one getCharacteristicSummary outcome; the base class holds the error, cancellation
    ''' flag and user state, and this class adds the raw result array.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getCharacteristicSummaryCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The array as received from InvokeCompletedEventArgs; it is not read directly, only
        ''' through Result.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend so only code in this assembly, such as the proxy's completion handler, can build
        ''' one.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Reading Result is the only way to reach the reply, and it enforces the error and
        ''' cancellation checks first.
        ''' </summary>
        Public ReadOnly Property Result() As Object
            Get
                ' Throws TargetInvocationException wrapping the stored error if the call failed,
                ' or InvalidOperationException if it was cancelled; check Error and Cancelled
                ' first to avoid the throw.
                Me.RaiseExceptionIfNecessary
                ' Slot 0 holds the service's return value, the same slot the blocking call
                ' returns.
                Return Me.results(0)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Same shape as the previous class, for the two-argument operation; Result rethrows stored
    ''' failures before returning slot 0.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getCharTypeCharacteristicSummaryCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Object
            Get
                Me.RaiseExceptionIfNecessary
                Return Me.results(0)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Outcome holder for getOrganizationSummary, with the same Result rules.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getOrganizationSummaryCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Object
            Get
                Me.RaiseExceptionIfNecessary
                Return Me.results(0)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Outcome holder for getCharTypeSummary; the results array is never exposed except through
    ''' Result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getCharTypeSummaryCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Object
            Get
                Me.RaiseExceptionIfNecessary
                Return Me.results(0)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Outcome holder for the three-argument operation, built only by its completion handler.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getOrganizationCharTypeCharacteristicSummaryCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Object
            Get
                Me.RaiseExceptionIfNecessary
                Return Me.results(0)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Outcome holder for getOrganizationCharTypeSummary, with identical error and cancellation
    ''' behaviour.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getOrganizationCharTypeSummaryCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Object
            Get
                Me.RaiseExceptionIfNecessary
                Return Me.results(0)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Outcome holder for getWebServiceCatalog; even with no arguments sent, the reply still sits
    ''' in slot 0.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getWebServiceCatalogCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Object
            Get
                Me.RaiseExceptionIfNecessary
                Return Me.results(0)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Each delegate fixes the signature of one completion event, so subscribers receive the
    ''' strongly typed event args for that operation.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433")>  _
    Public Delegate Sub getCharTypeCharacteristicSummaryCompletedEventHandler(ByVal sender As Object, ByVal e As getCharTypeCharacteristicSummaryCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433")>  _
    Public Delegate Sub getCharTypeSummaryCompletedEventHandler(ByVal sender As Object, ByVal e As getCharTypeSummaryCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433")>  _
    Public Delegate Sub getCharacteristicSummaryCompletedEventHandler(ByVal sender As Object, ByVal e As getCharacteristicSummaryCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433")>  _
    Public Delegate Sub getOrganizationCharTypeCharacteristicSummaryCompletedEventHandler(ByVal sender As Object, ByVal e As getOrganizationCharTypeCharacteristicSummaryCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433")>  _
    Public Delegate Sub getOrganizationSummaryCompletedEventHandler(ByVal sender As Object, ByVal e As getOrganizationSummaryCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433")>  _
    Public Delegate Sub getOrganizationCharTypeSummaryCompletedEventHandler(ByVal sender As Object, ByVal e As getOrganizationCharTypeSummaryCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433")>  _
    Public Delegate Sub getWebServiceCatalogCompletedEventHandler(ByVal sender As Object, ByVal e As getWebServiceCatalogCompletedEventArgs)
End Namespace
