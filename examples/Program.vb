' Prints what the three services give for the hydrologic unit code on the command line, through
' proxies created with their default settings: mono examples/bin/Debug/net48/Example.exe 03070101
Module Program
    
    ' Set by each Completed event: calls without a userState may not overlap on one proxy.
    Private ReadOnly answered As New AutoResetEvent(False)
    
    Sub Main(ByVal args() As String)
        ' The hydrologic unit code must be the first command-line argument; with none, args(0)
        ' throws IndexOutOfRangeException before any call is made.
        Dim huc As String = args(0)
        Dim summaries As New WatershedSummaryService.WatershedSummaryService()
        Dim charTypes As String = summaries.getCharTypeSummary(huc)
        Dim organizations As String = summaries.getOrganizationSummary(huc)
        ' Split on tab and index 0 keep the text before the first tab, which is the key of the
        ' summary's first line: an answer of "Nutrient<TAB>4<LF>Physical<TAB>5" gives "Nutrient".
        Dim charType As String = charTypes.Split(ControlChars.Tab)(0)
        Dim organization As String = organizations.Split(ControlChars.Tab)(0)
        Show("Characteristic summary", summaries.getCharacteristicSummary(huc))
        Show("Char-type summary", charTypes)
        Show("Organization summary", organizations)
        Show("Characteristic summary of " & charType, summaries.getCharTypeCharacteristicSummary(charType, huc))
        Show("Organization char-type summary", summaries.getOrganizationCharTypeSummary(huc))
        Show("Characteristic summary of " & charType & " at " & organization, summaries.getOrganizationCharTypeCharacteristicSummary(charType, organization, huc))
        Show("Web service catalog", summaries.getWebServiceCatalog())
        
        Dim stations As New StationService.StationService()
        ' The handlers are added before the first call, so no Completed event is raised without
        ' one; each handler prints through Delivered, which releases the wait in Main.
        AddHandler stations.getStationCountCompleted, Sub(sender, e) Delivered("Station count", e.Result)
        AddHandler stations.getStationInfoCompleted, Sub(sender, e) Delivered("Station info", e.Result)
        AddHandler stations.getStationsForMapCompleted, Sub(sender, e) Delivered("Stations for map", e.Result)
        stations.getStationCountAsync(huc)
        ' Blocks until Delivered sets the event. AutoResetEvent clears itself on release, so each
        ' call needs its own Set, and without the wait Main could start the next call or return
        ' before the answer is printed.
        answered.WaitOne()
        stations.getStationInfoAsync(huc)
        answered.WaitOne()
        stations.getStationsForMapAsync(huc)
        answered.WaitOne()
        
        Dim results As New StoretResultService.StoretResultService()
        AddHandler results.getActivityCountCompleted, Sub(sender, e) Delivered("Activity count", e.Result)
        AddHandler results.getResultCountCompleted, Sub(sender, e) Delivered("Result count", e.Result)
        AddHandler results.getResultsCompleted, Sub(sender, e) Delivered("Results", e.Result)
        results.getActivityCountAsync(huc)
        answered.WaitOne()
        results.getResultCountAsync(huc)
        answered.WaitOne()
        results.getResultsAsync(huc)
        answered.WaitOne()
    End Sub
    
    Private Sub Show(ByVal title As String, ByVal answer As Object)
        Console.WriteLine(title & ":" & vbLf & answer.ToString() & vbLf)
    End Sub
    
    ''' <summary>
    ''' Show runs before Set, so each answer is printed before Main goes on to the next call.
    ''' </summary>
    Private Sub Delivered(ByVal title As String, ByVal answer As Object)
        Show(title, answer)
        answered.Set()
    End Sub
End Module
