''' <summary>
''' Pins how the generated proxies' UseDefaultCredentials reacts to Url changes: a proxy left on its
''' non-localhost default stays False after moving to localhost and back, and True set by the caller
''' on a localhost Url is kept after moving to a non-localhost one.
''' </summary>
Public Class EndpointTests
    Private Const LocalUrl As String = "http://localhost:8080/WebServices/Consultas.asmx"

    <Fact>
    Public Sub ProxyOnTheNonLocalDefaultKeepsItsCredentialSettingAcrossUrlChanges()
        Dim proxy As New consultar.Consultas()
        Assert.Equal("http://portal.example/WebServices/Consultas.asmx", proxy.Url)
        Assert.False(proxy.UseDefaultCredentials)
        proxy.Url = LocalUrl
        Assert.False(proxy.UseDefaultCredentials)
        proxy.Url = "http://portal.example/WebServices/Consultas.asmx"
        Assert.False(proxy.UseDefaultCredentials)
    End Sub

    <Fact>
    Public Sub CallersOwnCredentialChoiceSurvivesAMoveAwayFromLocalhost()
        Dim proxy As New incluir.Cadastros() With {.Url = "http://localhost:8080/WebServices/Cadastros.asmx", .UseDefaultCredentials = True}
        proxy.Url = "http://portal.example/WebServices/Cadastros.asmx"
        Assert.True(proxy.UseDefaultCredentials)
    End Sub
End Class
