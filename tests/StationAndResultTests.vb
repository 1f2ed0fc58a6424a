Public Class StationAndResultTests
    
    Private Const Huc As String = "03070101"
    
    Private ReadOnly stations As New StationService.StationService() With {.Url = StandIn.Url("StationService")}
    
    Private ReadOnly results As New StoretResultService.StoretResultService() With {.Url = StandIn.Url("StoretResultService")}
    
    <Fact>
    Public Async Function StationCount() As Task
        Dim completed As New TaskCompletionSource(Of getStationCountCompletedEventArgs)()
        AddHandler stations.getStationCountCompleted, Sub(sender, e) completed.SetResult(e)
        stations.getStationCountAsync(Huc)
        ' 2 is the number of distinct StationId values among the rows for this code, the two
        ' stations listed by StationInfo.
        Assert.Equal(2, (Await completed.Task).Result)
    End Function
    
    <Fact>
    Public Async Function StationInfo() As Task
        Dim completed As New TaskCompletionSource(Of getStationInfoCompletedEventArgs)()
        AddHandler stations.getStationInfoCompleted, Sub(sender, e) completed.SetResult(e)
        stations.getStationInfoAsync(Huc)
        Assert.Equal("21GAEPD-001" & vbTab & "Oconee River near Athens" & vbTab & "21GAEPD" & vbTab & "33.9456" & vbTab & "-83.3601" & vbLf & "USGS-02217500" & vbTab & "Middle Oconee River near Athens" & vbTab & "USGSGA" & vbTab & "33.9465" & vbTab & "-83.4227", (Await completed.Task).Result)
    End Function
    
    <Fact>
    Public Async Function StationsForMap() As Task
        Dim completed As New TaskCompletionSource(Of getStationsForMapCompletedEventArgs)()
        AddHandler stations.getStationsForMapCompleted, Sub(sender, e) completed.SetResult(e)
        stations.getStationsForMapAsync(Huc)
        Assert.Equal("21GAEPD-001" & vbTab & "33.9456" & vbTab & "-83.3601" & vbLf & "USGS-02217500" & vbTab & "33.9465" & vbTab & "-83.4227", (Await completed.Task).Result)
    End Function
    
    <Fact>
    Public Async Function ActivityCount() As Task
        Dim completed As New TaskCompletionSource(Of getActivityCountCompletedEventArgs)()
        AddHandler results.getActivityCountCompleted, Sub(sender, e) completed.SetResult(e)
        results.getActivityCountAsync(Huc)
        Assert.Equal(4, (Await completed.Task).Result)
    End Function
    
    <Fact>
    Public Async Function ResultCount() As Task
        Dim completed As New TaskCompletionSource(Of getResultCountCompletedEventArgs)()
        AddHandler results.getResultCountCompleted, Sub(sender, e) completed.SetResult(e)
        results.getResultCountAsync(Huc)
        ' Counts rows, not distinct values: 9 equals the 4 Nutrient plus 5 Physical rows that
        ' WatershedSummaryTests expects for the same code.
        Assert.Equal(9, (Await completed.Task).Result)
    End Function
    
    <Fact>
    Public Async Function ResultRows() As Task
        Dim completed As New TaskCompletionSource(Of getResultsCompletedEventArgs)()
        AddHandler results.getResultsCompleted, Sub(sender, e) completed.SetResult(e)
        results.getResultsAsync("03070102")
        Dim lines() As String = (Await completed.Task).Result.Split(ControlChars.Lf)
        Assert.Equal(4, lines.Length)
        Assert.Equal("USGS-02218300" & vbTab & "A6" & vbTab & "2006-10-03" & vbTab & "Temperature" & vbTab & "15.2" & vbTab & "deg C", lines(2))
    End Function
End Class
