' Starts the portal's stand-in on a free localhost port for the tests that call the services.
Public Class PortalFixture
    Implements IDisposable

    Public ReadOnly Address As String
    Private ReadOnly server As PortalStub.PortalServer

    Public Sub New()
        Dim probe = Silent()
        Address = $"http://localhost:{Port(probe)}/WebServices/"
        probe.Stop()
        server = New PortalStub.PortalServer(Address)
        server.Start()
    End Sub

    ' A listener on a free localhost port that takes connections and answers nothing.
    Public Shared Function Silent() As TcpListener
        Dim listener As New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        Return listener
    End Function

    Public Shared Function Port(listener As TcpListener) As Integer
        Return CType(listener.LocalEndpoint, IPEndPoint).Port
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        server.Stop()
    End Sub
End Class
