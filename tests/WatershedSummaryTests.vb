Public Class WatershedSummaryTests
    
    Private Const Huc As String = "03070101"
    
    Private ReadOnly proxy As New WatershedSummaryService.WatershedSummaryService() With {.Url = StandIn.Url("WatershedSummaryService")}
    
    <Fact>
    Public Sub CharacteristicSummary()
        ' Keys sort ordinally, so "pH" comes after "Temperature": 'T' is 0x54 and 'p' is 0x70. The
        ' counts add up to 9, the result count for this code.
        Assert.Equal("Nitrogen" & vbTab & "2" & vbLf & "Phosphorus" & vbTab & "2" & vbLf & "Temperature" & vbTab & "3" & vbLf & "pH" & vbTab & "2", proxy.getCharacteristicSummary(Huc))
    End Sub
    
    <Fact>
    Public Sub CharTypeSummary()
        Assert.Equal("Nutrient" & vbTab & "4" & vbLf & "Physical" & vbTab & "5", proxy.getCharTypeSummary(Huc))
    End Sub
    
    <Fact>
    Public Sub OrganizationSummary()
        Assert.Equal("21GAEPD" & vbTab & "5" & vbLf & "USGSGA" & vbTab & "4", proxy.getOrganizationSummary(Huc))
    End Sub
    
    <Fact>
    Public Sub CharTypeCharacteristicSummary()
        ' Only Physical rows are counted: 3 plus 2 gives the 5 Physical rows of CharTypeSummary.
        Assert.Equal("Temperature" & vbTab & "3" & vbLf & "pH" & vbTab & "2", proxy.getCharTypeCharacteristicSummary("Physical", Huc))
    End Sub
    
    <Fact>
    Public Sub OrganizationCharTypeSummary()
        ' Grouping by two columns joins their values with a tab, so each line has three fields;
        ' 21GAEPD's 2 plus 3 matches its 5 in OrganizationSummary.
        Assert.Equal("21GAEPD" & vbTab & "Nutrient" & vbTab & "2" & vbLf & "21GAEPD" & vbTab & "Physical" & vbTab & "3" & vbLf & "USGSGA" & vbTab & "Nutrient" & vbTab & "2" & vbLf & "USGSGA" & vbTab & "Physical" & vbTab & "2", proxy.getOrganizationCharTypeSummary(Huc))
    End Sub
    
    <Fact>
    Public Sub OrganizationCharTypeCharacteristicSummary()
        Assert.Equal("Nitrogen" & vbTab & "1" & vbLf & "Phosphorus" & vbTab & "1", proxy.getOrganizationCharTypeCharacteristicSummary("Nutrient", "21GAEPD", Huc))
    End Sub
    
    <Fact>
    Public Sub WebServiceCatalog()
        Dim lines() As String = proxy.getWebServiceCatalog().Split(ControlChars.Lf)
        ' 13 is the 7 plus 3 plus 3 operations served at the three paths; the catalog needs no
        ' hydrologic unit code.
        Assert.Equal(13, lines.Length)
        Assert.Contains("WatershedSummaryService" & vbTab & "getWebServiceCatalog", lines)
        Assert.Contains("StoretResultService" & vbTab & "getResults", lines)
    End Sub
    
    <Fact>
    Public Async Function AsyncCallDeliversResultThroughCompletedEvent() As Task
        Dim completed As New TaskCompletionSource(Of getCharTypeSummaryCompletedEventArgs)()
        AddHandler proxy.getCharTypeSummaryCompleted, Sub(sender, e) completed.SetResult(e)
        proxy.getCharTypeSummaryAsync("03070102")
        Dim args As getCharTypeSummaryCompletedEventArgs = Await completed.Task
        Assert.Null(args.Error)
        Assert.Equal("Nutrient" & vbTab & "2" & vbLf & "Physical" & vbTab & "2", args.Result)
    End Function
    
    <Fact>
    Public Async Function EmptyCodeFaults() As Task
        Dim fault = Assert.Throws(Of Web.Services.Protocols.SoapException)(Function() proxy.getOrganizationSummary(""))
        Assert.Contains("HydrologicUnitCode is empty", fault.Message)
        Dim completed As New TaskCompletionSource(Of getOrganizationSummaryCompletedEventArgs)()
        AddHandler proxy.getOrganizationSummaryCompleted, Sub(sender, e) completed.SetResult(e)
        proxy.getOrganizationSummaryAsync("")
        Dim args As getOrganizationSummaryCompletedEventArgs = Await completed.Task
        Assert.IsType(Of Web.Services.Protocols.SoapException)(args.Error)
        ' With Error set, reading Result throws a TargetInvocationException that wraps that error,
        ' rather than returning Nothing.
        Assert.Throws(Of Reflection.TargetInvocationException)(Function() args.Result)
    End Function
    
    <Fact>
    Public Async Function CancelledCallReportsCancelled() As Task
        Dim completed As New TaskCompletionSource(Of getCharacteristicSummaryCompletedEventArgs)()
        AddHandler proxy.getCharacteristicSummaryCompleted, Sub(sender, e) completed.SetResult(e)
        Dim userState As New Object()
        proxy.getCharacteristicSummaryAsync(Huc, userState)
        ' The userState identifies this call so CancelAsync can find it; after cancelling,
        ' Cancelled is True and reading Result throws InvalidOperationException.
        proxy.CancelAsync(userState)
        Dim args As getCharacteristicSummaryCompletedEventArgs = Await completed.Task
        Assert.True(args.Cancelled)
        Assert.Same(userState, args.UserState)
        Assert.Throws(Of InvalidOperationException)(Function() args.Result)
    End Function
End Class
