Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace StoretResultService
    
    ''' <summary>
    ''' Client proxy for a SOAP web service with three result operations, all keyed by a hydrologic
    ''' unit code string. Each operation can be called blocking, returning an Object, or
    ''' asynchronously, reporting through an event whose args wrap the response.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="StoretResultServiceBinding", [Namespace]:="http://gov.epa.storet.result/StoretResultService.wsdl")>  _
    Public Class StoretResultService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        Public Sub New()
            MyBase.New
            ' The endpoint comes from the application settings, not from code. Overriding Url
            ' after construction redirects only that instance.
            Me.Url = My.MySettings.Default.BASINS_D4EMSTORETDataExtension_StoretResultService_StoretResultService
        End Sub
        
        ''' <summary>
        ''' Fired when a getActivityCountAsync call completes. It runs on the synchronization
        ''' context captured when the call started, so UI handlers can touch controls directly.
        ''' </summary>
        Public Event getActivityCountCompleted As getActivityCountCompletedEventHandler
        
        ''' <summary>
        ''' Fired when a getResultCountAsync call completes.
        ''' </summary>
        Public Event getResultCountCompleted As getResultCountCompletedEventHandler
        
        ''' <summary>
        ''' Fired when a getResultsAsync call completes.
        ''' </summary>
        Public Event getResultsCompleted As getResultsCompletedEventHandler
        
        ''' <summary>
        ''' RPC-style SOAP call. The attribute's action URI becomes the SOAPAction header, and the
        ''' request and response namespaces wrap the parameter and the "return" element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:gov-epa-storet-result-StoretResultService/getActivityCount", RequestNamespace:="urn:gov-epa-storet-result-StoretResultService", ResponseNamespace:="urn:gov-epa-storet-result-StoretResultService")>  _
        Public Function getActivityCount(ByVal HydrologicUnitCode As String) As <System.Xml.Serialization.SoapElementAttribute("return")> Object
            ' Blocks the calling thread until the service replies. The string must be the first
            ' array element because parameters are matched by position. Faults are thrown, not
            ' returned.
            Dim results() As Object = Me.Invoke("getActivityCount", New Object() {HydrologicUnitCode})
            ' The reply array has a single entry, the return part, because no out parameters are
            ' declared.
            Return results(0)
        End Function
        
        Public Sub getActivityCountAsync(ByVal HydrologicUnitCode As String)
            ' Starts the call and returns immediately. Handlers attached to
            ' getActivityCountCompleted get the result, and without one the outcome is never seen.
            ' No user state is supplied, so e.UserState is Nothing in the handler.
            Me.InvokeAsync("getActivityCount", New Object() {HydrologicUnitCode}, AddressOf Me.OngetActivityCountOperationCompleted)
        End Sub
        
        Private Sub OngetActivityCountOperationCompleted(ByVal arg As Object)
            ' The library always supplies an InvokeCompletedEventArgs here, so the cast holds.
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Repackages the untyped completion data into the operation's own args type so
            ' handlers get a typed Result.
            RaiseEvent getActivityCountCompleted(Me, New getActivityCountCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End Sub
        
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:gov-epa-storet-result-StoretResultService/getResultCount", RequestNamespace:="urn:gov-epa-storet-result-StoretResultService", ResponseNamespace:="urn:gov-epa-storet-result-StoretResultService")>  _
        Public Function getResultCount(ByVal HydrologicUnitCode As String) As <System.Xml.Serialization.SoapElementAttribute("return")> Object
            ' Identical blocking pattern to getActivityCount with a different operation name.
            Dim results() As Object = Me.Invoke("getResultCount", New Object() {HydrologicUnitCode})
            Return results(0)
        End Function
        
        Public Sub getResultCountAsync(ByVal HydrologicUnitCode As String)
            ' Counterpart of getResultCount, reporting through getResultCountCompleted.
            Me.InvokeAsync("getResultCount", New Object() {HydrologicUnitCode}, AddressOf Me.OngetResultCountOperationCompleted)
        End Sub
        
        Private Sub OngetResultCountOperationCompleted(ByVal arg As Object)
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent getResultCountCompleted(Me, New getResultCountCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End Sub
        
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:gov-epa-storet-result-StoretResultService/getResults", RequestNamespace:="urn:gov-epa-storet-result-StoretResultService", ResponseNamespace:="urn:gov-epa-storet-result-StoretResultService")>  _
        Public Function getResults(ByVal HydrologicUnitCode As String) As <System.Xml.Serialization.SoapElementAttribute("return")> Object
            ' Blocking call; whatever shape the service returns comes back as one Object.
            Dim results() As Object = Me.Invoke("getResults", New Object() {HydrologicUnitCode})
            Return results(0)
        End Function
        
        Public Sub getResultsAsync(ByVal HydrologicUnitCode As String)
            ' Counterpart of getResults, reporting through getResultsCompleted.
            Me.InvokeAsync("getResults", New Object() {HydrologicUnitCode}, AddressOf Me.OngetResultsOperationCompleted)
        End Sub
        
        Private Sub OngetResultsOperationCompleted(ByVal arg As Object)
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Without subscribers this raise is a no-op and any error it carries is lost.
            RaiseEvent getResultsCompleted(Me, New getResultsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End Sub
    End Class
    
    ''' <summary>
    ''' Signatures a handler must match to receive completion of the result service's asynchronous
    ''' calls. Changing the parameters breaks every existing subscriber.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433")>  _
    Public Delegate Sub getActivityCountCompletedEventHandler(ByVal sender As Object, ByVal e As getActivityCountCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433")>  _
    Public Delegate Sub getResultCountCompletedEventHandler(ByVal sender As Object, ByVal e As getResultCountCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433")>  _
    Public Delegate Sub getResultsCompletedEventHandler(ByVal sender As Object, ByVal e As getResultsCompletedEventArgs)
    
    ''' <summary>
    ''' Completion data for getActivityCount. Error, Cancelled and UserState come from the base
    ''' class, while the response array stays private behind Result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getActivityCountCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Stored as given; the array is not copied.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend keeps construction inside this assembly; the proxy's completion routine is the
        ''' only caller shown.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Object
            Get
                ' Throws before indexing when the call failed or was cancelled, so a missing
                ' response array is never read.
                Me.RaiseExceptionIfNecessary
                Return Me.results(0)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for getResultCount, same layout.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getResultCountCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Object
            Get
                ' The same guard as the other Result getters; read Error first to avoid the
                ' exception.
                Me.RaiseExceptionIfNecessary
                Return Me.results(0)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for getResults, same layout.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getResultsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Object
            Get
                ' A failed or cancelled call throws here instead of returning Nothing.
                Me.RaiseExceptionIfNecessary
                ' Element 0 is the service's "return" value.
                Return Me.results(0)
            End Get
        End Property
    End Class
End Namespace
