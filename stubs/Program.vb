' Stand-in for the portal's server, which can't be had here: a small SOAP 1.1 server that keeps
' what it is sent in memory. Run as: mono PortalStub.exe [prefix]
Module Program
    Sub Main(args As String())
        Dim prefix = If(args.Length > 0, args(0), "http://localhost:8080/")
        Dim server As New PortalServer(prefix)
        server.Start()
        Console.WriteLine("Portal stand-in listening on " & prefix)
        Thread.Sleep(Timeout.Infinite)
    End Sub
End Module
