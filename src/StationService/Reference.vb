Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace StationService
    
    ''' <summary>
    ''' Client proxy for a SOAP web service with three station operations. Each operation takes a
    ''' hydrologic unit code string and returns an untyped Object, and each has a blocking form and
    ''' an event-based asynchronous form. The binding name and namespace identify the WSDL binding
    ''' these methods follow.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="StationServiceBinding", [Namespace]:="http://gov.epa.storet.station/StationService.wsdl")>  _
    Public Class StationService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' The endpoint URL is read from the application settings, so pointing the client at
        ''' another server means changing that setting or assigning Url after construction.
        ''' </summary>
        Public Sub New()
            MyBase.New
            Me.Url = My.MySettings.Default.BASINS_D4EMSTORETDataExtension_StationService_StationService
        End Sub
        
        ''' <summary>
        ''' Raised when a getStationCountAsync call finishes with a reply, a failure or a
        ''' cancellation, and handlers read the outcome from the event args. InvokeAsync reports
        ''' through an AsyncOperation, so the event fires on the synchronization context that was
        ''' current when the Async method was called, such as a UI thread.
        ''' </summary>
        Public Event getStationCountCompleted As getStationCountCompletedEventHandler
        
        ''' <summary>
        ''' Raised the same way for getStationInfoAsync.
        ''' </summary>
        Public Event getStationInfoCompleted As getStationInfoCompletedEventHandler
        
        ''' <summary>
        ''' Raised the same way for getStationsForMapAsync.
        ''' </summary>
        Public Event getStationsForMapCompleted As getStationsForMapCompletedEventHandler
        
        ''' <summary>
        ''' The RPC attribute supplies the SOAPAction value and the namespaces of the request and
        ''' response wrapper elements. The "return" element name on the result tells the serializer
        ''' which response part becomes the return value.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:gov-epa-storet-station-StationService/getStationCount", RequestNamespace:="urn:gov-epa-storet-station-StationService", ResponseNamespace:="urn:gov-epa-storet-station-StationService")>  _
        Public Function getStationCount(ByVal HydrologicUnitCode As String) As <System.Xml.Serialization.SoapElementAttribute("return")> Object
            ' Invoke serializes the argument by position, posts the request and blocks until the
            ' reply arrives. A SOAP fault or transport failure surfaces as an exception here, not
            ' as a return value. The operation name passed in must equal this method's name,
            ' because Invoke looks up the method's SOAP metadata by that name.
            Dim results() As Object = Me.Invoke("getStationCount", New Object() {HydrologicUnitCode})
            ' The response array holds the return value followed by any out parameters. None are
            ' declared, so it has one element, and index 0 is the whole result. The value is typed
            ' Object, so callers must cast it to what the service actually sends.
            Return results(0)
        End Function
        
        Public Sub getStationCountAsync(ByVal HydrologicUnitCode As String)
            ' Returns at once, and the outcome arrives only through getStationCountCompleted, so
            ' subscribe before calling. No user state is passed, so handlers cannot tell
            ' overlapping calls apart by e.UserState.
            Me.InvokeAsync("getStationCount", New Object() {HydrologicUnitCode}, AddressOf Me.OngetStationCountOperationCompleted)
        End Sub
        
        ''' <summary>
        ''' Completion callback given to InvokeAsync. The library passes an
        ''' InvokeCompletedEventArgs, and its Results, Error, Cancelled and UserState are handed to
        ''' the typed event args.
        ''' </summary>
        Private Sub OngetStationCountOperationCompleted(ByVal arg As Object)
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' RaiseEvent does nothing when no handler is attached, so an unobserved result or
            ' error is dropped.
            RaiseEvent getStationCountCompleted(Me, New getStationCountCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End Sub
        
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:gov-epa-storet-station-StationService/getStationInfo", RequestNamespace:="urn:gov-epa-storet-station-StationService", ResponseNamespace:="urn:gov-epa-storet-station-StationService")>  _
        Public Function getStationInfo(ByVal HydrologicUnitCode As String) As <System.Xml.Serialization.SoapElementAttribute("return")> Object
            ' Same blocking path as getStationCount, differing only in operation name and action
            ' URI.
            Dim results() As Object = Me.Invoke("getStationInfo", New Object() {HydrologicUnitCode})
            Return results(0)
        End Function
        
        Public Sub getStationInfoAsync(ByVal HydrologicUnitCode As String)
            ' Non-blocking counterpart of getStationInfo; its result comes through
            ' getStationInfoCompleted.
            Me.InvokeAsync("getStationInfo", New Object() {HydrologicUnitCode}, AddressOf Me.OngetStationInfoOperationCompleted)
        End Sub
        
        Private Sub OngetStationInfoOperationCompleted(ByVal arg As Object)
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent getStationInfoCompleted(Me, New getStationInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End Sub
        
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:gov-epa-storet-station-StationService/getStationsForMap", RequestNamespace:="urn:gov-epa-storet-station-StationService", ResponseNamespace:="urn:gov-epa-storet-station-StationService")>  _
        Public Function getStationsForMap(ByVal HydrologicUnitCode As String) As <System.Xml.Serialization.SoapElementAttribute("return")> Object
            ' Same blocking path again; index 0 of the reply is the returned value.
            Dim results() As Object = Me.Invoke("getStationsForMap", New Object() {HydrologicUnitCode})
            Return results(0)
        End Function
        
        Public Sub getStationsForMapAsync(ByVal HydrologicUnitCode As String)
            ' The result is delivered only through getStationsForMapCompleted.
            Me.InvokeAsync("getStationsForMap", New Object() {HydrologicUnitCode}, AddressOf Me.OngetStationsForMapOperationCompleted)
        End Sub
        
        Private Sub OngetStationsForMapOperationCompleted(ByVal arg As Object)
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent getStationsForMapCompleted(Me, New getStationsForMapCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End Sub
    End Class
    
    ''' <summary>
    ''' Signatures a handler must match to receive completion of the station service's asynchronous
    ''' calls. Changing the parameters breaks every existing subscriber.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433")>  _
    Public Delegate Sub getStationCountCompletedEventHandler(ByVal sender As Object, ByVal e As getStationCountCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433")>  _
    Public Delegate Sub getStationInfoCompletedEventHandler(ByVal sender As Object, ByVal e As getStationInfoCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433")>  _
    Public Delegate Sub getStationsForMapCompletedEventHandler(ByVal sender As Object, ByVal e As getStationsForMapCompletedEventArgs)
    
    ''' <summary>
    ''' Event data for getStationCountCompleted. The base class keeps the error, the cancelled flag
    ''' and the user state, and this class adds only the raw response array.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getStationCountCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the array reference exactly as it was received. After a failure or cancellation it
        ''' may hold no result, which is why Result checks the base state first.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in this assembly creates these args; other callers receive them
        ''' from the event.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Object
            Get
                ' On a failed call this throws a TargetInvocationException wrapping Error, and on
                ' a cancelled call an InvalidOperationException. Handlers should check e.Error and
                ' e.Cancelled before reading Result.
                Me.RaiseExceptionIfNecessary
                ' Index 0 is the "return" element, as in the blocking method.
                Return Me.results(0)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Event data for getStationInfoCompleted, built the same way.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getStationInfoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Object
            Get
                Me.RaiseExceptionIfNecessary
                ' Reached only when the call neither failed nor was cancelled.
                Return Me.results(0)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Event data for getStationsForMapCompleted, built the same way.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getStationsForMapCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Object
            Get
                Me.RaiseExceptionIfNecessary
                ' Like the other Result getters, this returns an untyped Object that the handler
                ' must cast.
                Return Me.results(0)
            End Get
        End Property
    End Class
End Namespace
