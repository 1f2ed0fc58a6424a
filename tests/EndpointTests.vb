''' <summary>
''' Checks the proxy's endpoint defaults: it targets localhost:8080 with default credentials on,
''' changing Url to another host turns them off, and credentials set to True explicitly stay on
''' after the Url changes.
''' </summary>
Public Class EndpointTests
    
    Private Const RemoteUrl As String = "http://storet.example.org/WatershedSummaryService"
    
    <Fact>
    Public Sub LocalDefaultEndpointUsesDefaultCredentialsUntilUrlLeavesThisMachine()
        Dim proxy As New WatershedSummaryService.WatershedSummaryService()
        Assert.Equal("http://localhost:8080/WatershedSummaryService", proxy.Url)
        Assert.True(proxy.UseDefaultCredentials)
        proxy.Url = RemoteUrl
        Assert.False(proxy.UseDefaultCredentials)
    End Sub
    
    <Fact>
    Public Sub ExplicitCredentialsSurviveUrlChange()
        Dim proxy As New WatershedSummaryService.WatershedSummaryService()
        proxy.UseDefaultCredentials = True
        proxy.Url = RemoteUrl
        Assert.True(proxy.UseDefaultCredentials)
    End Sub
End Class
