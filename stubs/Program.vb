' Stand-in for the remote water-quality SOAP services (watershed summary, station, result), which
' cannot be had here. It serves SOAP 1.1 RPC/encoded calls on http://localhost:PORT/ and computes
' every answer from StoretData.tsv beside it. Start it with: mono StandInServer.exe [port]
Public Module Program
    
    Private Const SoapNamespace As String = "http://schemas.xmlsoap.org/soap/envelope/"
    
    ' The operations served at each path; getWebServiceCatalog lists them.
    Private ReadOnly Operations As New Dictionary(Of String, String()) From {
        {"WatershedSummaryService", {"getCharacteristicSummary", "getCharTypeSummary", "getOrganizationSummary", "getCharTypeCharacteristicSummary", "getOrganizationCharTypeSummary", "getOrganizationCharTypeCharacteristicSummary", "getWebServiceCatalog"}},
        {"StationService", {"getStationCount", "getStationInfo", "getStationsForMap"}},
        {"StoretResultService", {"getActivityCount", "getResultCount", "getResults"}}}
    
    Private Rows As List(Of Dictionary(Of String, String))
    
    Sub Main(ByVal args() As String)
        Dim lines() As String = File.ReadAllLines(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "StoretData.tsv"))
        Dim columns() As String = lines(0).Split(ControlChars.Tab)
        Rows = lines.Skip(1).Select(Function(line) columns.Zip(line.Split(ControlChars.Tab), Function(column, value) New KeyValuePair(Of String, String)(column, value)).ToDictionary(Function(cell) cell.Key, Function(cell) cell.Value)).ToList()
        Dim listener As New HttpListener()
        listener.Prefixes.Add("http://localhost:" & If(args.Length > 0, args(0), "8080") & "/")
        listener.Start()
        Console.WriteLine("Stand-in services listening on " & listener.Prefixes.First())
        Do
            ' Each request on its own task, so a client that stops mid-request holds up no other.
            Dim context As HttpListenerContext = listener.GetContext()
            Task.Run(Sub() Respond(context))
        Loop
    End Sub
    
    Private Sub Respond(ByVal context As HttpListenerContext)
        Dim body As String
        Try
            Dim request As New XmlDocument()
            request.Load(context.Request.InputStream)
            Dim operation As XmlElement = request.DocumentElement("Body", SoapNamespace).ChildNodes.OfType(Of XmlElement)().First()
            Dim service As String = context.Request.Url.AbsolutePath.Trim("/"c)
            If Not Operations.ContainsKey(service) OrElse Not Operations(service).Contains(operation.LocalName) Then
                Throw New InvalidOperationException(operation.LocalName & " is not served at /" & service)
            End If
            Dim answer As Object = Compute(operation.LocalName, operation.ChildNodes.OfType(Of XmlElement)().ToDictionary(Function(parameter) parameter.LocalName, Function(parameter) parameter.InnerText))
            body = String.Format("<m:{0}Response xmlns:m=""{1}""><return xsi:type=""xsd:{2}"">{3}</return></m:{0}Response>", operation.LocalName, operation.NamespaceURI, If(TypeOf answer Is Integer, "int", "string"), SecurityElement.Escape(answer.ToString()))
            context.Response.StatusCode = 200
        Catch ex As Exception
            body = "<soap:Fault><faultcode>soap:Client</faultcode><faultstring>" & SecurityElement.Escape(ex.Message) & "</faultstring><detail /></soap:Fault>"
            context.Response.StatusCode = 500
        End Try
        Dim bytes() As Byte = Text.Encoding.UTF8.GetBytes("<?xml version=""1.0"" encoding=""utf-8""?><soap:Envelope xmlns:soap=""" & SoapNamespace & """ xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"" xmlns:xsd=""http://www.w3.org/2001/XMLSchema""><soap:Body soap:encodingStyle=""http://schemas.xmlsoap.org/soap/encoding/"">" & body & "</soap:Body></soap:Envelope>")
        context.Response.ContentType = "text/xml; charset=utf-8"
        context.Response.OutputStream.Write(bytes, 0, bytes.Length)
        context.Response.Close()
    End Sub
    
    Private Function Compute(ByVal operation As String, ByVal parameters As Dictionary(Of String, String)) As Object
        If operation = "getWebServiceCatalog" Then
            Return String.Join(vbLf, From service In Operations, name In service.Value Select service.Key & vbTab & name)
        End If
        Dim code As String = parameters("HydrologicUnitCode")
        If code = "" Then
            Throw New ArgumentException("HydrologicUnitCode is empty")
        End If
        Dim found = Rows.Where(Function(row) row("HydrologicUnitCode") = code)
        Select Case operation
            Case "getCharacteristicSummary"
                Return Summary(found, "Characteristic")
            Case "getCharTypeSummary"
                Return Summary(found, "CharType")
            Case "getOrganizationSummary"
                Return Summary(found, "OrganizationId")
            Case "getCharTypeCharacteristicSummary"
                Return Summary(found.Where(Function(row) row("CharType") = parameters("CharType")), "Characteristic")
            Case "getOrganizationCharTypeSummary"
                Return Summary(found, "OrganizationId", "CharType")
            Case "getOrganizationCharTypeCharacteristicSummary"
                Return Summary(found.Where(Function(row) row("CharType") = parameters("CharType") AndAlso row("OrganizationId") = parameters("OrganizationId")), "Characteristic")
            Case "getStationCount"
                Return found.Select(Function(row) row("StationId")).Distinct().Count()
            Case "getActivityCount"
                Return found.Select(Function(row) row("ActivityId")).Distinct().Count()
            Case "getResultCount"
                Return found.Count()
            Case "getStationInfo"
                Return Lines(found, "StationId", "StationName", "OrganizationId", "Latitude", "Longitude")
            Case "getStationsForMap"
                Return Lines(found, "StationId", "Latitude", "Longitude")
            Case Else ' getResults
                Return Lines(found, "StationId", "ActivityId", "ActivityDate", "Characteristic", "Value", "Unit")
        End Select
    End Function
    
    ' One line per group of rows, "key<TAB>number of rows", sorted by key.
    Private Function Summary(ByVal rows As IEnumerable(Of Dictionary(Of String, String)), ByVal ParamArray columns() As String) As String
        Return String.Join(vbLf, rows.GroupBy(Function(row) Key(row, columns)).OrderBy(Function(group) group.Key, StringComparer.Ordinal).Select(Function(group) group.Key & vbTab & group.Count()))
    End Function
    
    ' The distinct lines of the given columns, tab-separated, in the data file's order.
    Private Function Lines(ByVal rows As IEnumerable(Of Dictionary(Of String, String)), ByVal ParamArray columns() As String) As String
        Return String.Join(vbLf, rows.Select(Function(row) Key(row, columns)).Distinct())
    End Function
    
    Private Function Key(ByVal row As Dictionary(Of String, String), ByVal columns() As String) As String
        Return String.Join(vbTab, columns.Select(Function(column) row(column)))
    End Function
End Module
