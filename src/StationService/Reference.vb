Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace StationService
    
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
End Namespace
