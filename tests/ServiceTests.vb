''' <summary>
''' Drives the Consultas, Cadastros and Arquivos proxies against the in-memory portal server that
''' PortalFixture starts once for the whole class, so records written by one test stay visible to
''' the others. Each test registers its own office under a distinct CNPJ to keep its records apart.
''' Blocking calls are checked on their returned strings and bytes. The event-based async forms are
''' turned into awaitable tasks by completing a TaskCompletionSource from their Completed handlers
''' and waiting through Within. Cancellation is tested against a listener that accepts connections
''' but never replies, so the call is still pending when CancelAsync runs.
''' </summary>
Public Class ServiceTests
    Implements IClassFixture(Of PortalFixture)

    Private ReadOnly consultas As consultar.Consultas
    Private ReadOnly cadastros As incluir.Cadastros
    Private ReadOnly arquivos As arquivos.Arquivos

    ''' <summary>
    ''' xUnit builds a new instance for every test, so each test gets fresh proxies and handlers,
    ''' all pointed at the shared fixture's address.
    ''' </summary>
    Public Sub New(portal As PortalFixture)
        consultas = New consultar.Consultas() With {.Url = portal.Address & "Consultas.asmx"}
        cadastros = New incluir.Cadastros() With {.Url = portal.Address & "Cadastros.asmx"}
        arquivos = New arquivos.Arquivos() With {.Url = portal.Address & "Arquivos.asmx"}
    End Sub

    ' An office with one office user, company, obligation, company user and link.
    Private Sub RegisterOffice(cnpj As String)
        cadastros.CadastraEscritorio(cnpj, "Escritorio " & cnpj, "11", "55550001")
        cadastros.CadastraUsuarioEscritorio(cnpj, "Ana", "ana", "segredo", "ana@escritorio.example")
        cadastros.CadastraEmpresa(cnpj, "E1", "Empresa Um", "22222222000102")
        cadastros.CadastraObrigacao(cnpj, "DCTF", "v1", "Declaracao")
        cadastros.CadastraUsuarioEmpresa(cnpj, "E1", "Bia", "bia@empresa.example", "11", "55550002")
        cadastros.CadastroEmpresaUsuarioObrigacao(cnpj, "E1", "bia@empresa.example", "DCTF")
    End Sub

    Private Shared Async Function Within(Of T)(completion As TaskCompletionSource(Of T)) As Task(Of T)
        ' Task.WhenAny returns whichever task ends first; if the 10000 ms delay wins, Assert.Same
        ' fails, so a Completed event that never fires fails the test instead of hanging it.
        Assert.Same(completion.Task, Await Task.WhenAny(completion.Task, Task.Delay(10000)))
        Return completion.Task.Result
    End Function

    <Fact>
    Public Sub RegistrationsAreReadBackByTheirQueries()
        RegisterOffice("10000000000101")
        ' The reply echoes the sent fields in order without the office CNPJ.
        Assert.Equal("Stored Empresa E2;Empresa Dois;33333333000103", cadastros.CadastraEmpresa("10000000000101", "E2", "Empresa Dois", "33333333000103"))
        Assert.Equal("10000000000101;Escritorio 10000000000101;11;55550001", consultas.ConsultaEscritorios("10000000000101"))
        ' The password "segredo" is left out of the reply.
        Assert.Equal("Ana;ana;ana@escritorio.example", consultas.ConsultaUsuarioEscritorio("10000000000101", "ana"))
        ' An empty company key matches every company of the office, so both rows come back in
        ' registration order, joined by a line feed.
        Assert.Equal("E1;Empresa Um;22222222000102" & vbLf & "E2;Empresa Dois;33333333000103", consultas.ConsultaEmpresas("10000000000101", ""))
        Assert.Equal("DCTF;v1;Declaracao", consultas.ConsultaObrigacoes("10000000000101", "DCTF"))
        Assert.Equal("E1;Bia;bia@empresa.example;11;55550002", consultas.ConsultaUsuarioEmpresa("10000000000101", "E1", "bia@empresa.example"))
        Assert.Equal("E1;bia@empresa.example;DCTF", consultas.ConsultaEmpresaUsuarioObrigacao("10000000000101", "E1", "", "DCTF"))
        ' No company user is registered for E2, so the query matches nothing and yields an empty
        ' string rather than a fault.
        Assert.Equal("", consultas.ConsultaUsuarioEmpresa("10000000000101", "E2", ""))
    End Sub

    <Fact>
    Public Sub UploadedFilesComeBackWithTheirExtensionAndTheirDownloadsAreLogged()
        RegisterOffice("10000000000202")
        Dim content As Byte() = {0, 1, 2, 250, 255}
        ' The upload needs the office user login "ana", company E1 and obligation DCTF registered;
        ' the nine arguments from the office CNPJ to "1" form the key used below to fetch the
        ' file.
        arquivos.CadastraArquivo("10000000000202", "ana", "E1", "DCTF", "2026-11", "1", "0", "", "F", "1", #12/20/2026#, "Guia de novembro", content, "pdf")
        Assert.Equal(content, arquivos.RetornaArquivo("10000000000202", "E1", "DCTF", "2026-11", "1", "0", "", "F", "1"))
        Assert.Equal("pdf", arquivos.RetornaExtensao("10000000000202", "E1", "DCTF", "2026-11", "1", "0", "", "F", "1"))
        ' LogArquivo also requires bia to be a registered user of E1.
        Assert.Contains("bia@empresa.example", arquivos.LogArquivo("10000000000202", "E1", "DCTF", "2026-11", "1", "0", "", "F", "1", "bia@empresa.example"))
        ' The returned name carries a counter over all test uploads on the shared server, so only
        ' its extension is predictable.
        Dim name = arquivos.teste(content, "txt")
        Assert.EndsWith(".txt", name)
        Assert.Equal(content, arquivos.RetornaArquivoTeste(name))
    End Sub

    <Fact>
    Public Async Function AsyncFormsReportTheReplyThroughTheirCompletedEvents() As Task
        Dim registered As New TaskCompletionSource(Of incluir.CadastraEscritorioCompletedEventArgs)()
        AddHandler cadastros.CadastraEscritorioCompleted, Sub(sender, e) registered.SetResult(e)
        cadastros.CadastraEscritorioAsync("10000000000303", "Escritorio Tres", "21", "55550003")
        ' The server's Line drops only escritorioCNPJ and senha, and this operation's CNPJ
        ' argument is named cnpj, so the CNPJ shows up in the reply.
        Assert.Contains("10000000000303", (Await Within(registered)).Result)

        Dim office As New TaskCompletionSource(Of consultar.ConsultaEscritoriosCompletedEventArgs)()
        AddHandler consultas.ConsultaEscritoriosCompleted, Sub(sender, e) office.SetResult(e)
        consultas.ConsultaEscritoriosAsync("10000000000303")
        Assert.Equal("10000000000303;Escritorio Tres;21;55550003", (Await Within(office)).Result)

        cadastros.CadastraUsuarioEscritorio("10000000000303", "Caio", "caio", "segredo", "caio@escritorio.example")
        Dim user As New TaskCompletionSource(Of consultar.ConsultaUsuarioEscritorioCompletedEventArgs)()
        AddHandler consultas.ConsultaUsuarioEscritorioCompleted, Sub(sender, e) user.SetResult(e)
        consultas.ConsultaUsuarioEscritorioAsync("10000000000303", "caio")
        Assert.Equal("Caio;caio;caio@escritorio.example", (Await Within(user)).Result)

        Dim upload As New TaskCompletionSource(Of arquivos.testeCompletedEventArgs)()
        AddHandler arquivos.testeCompleted, Sub(sender, e) upload.SetResult(e)
        arquivos.testeAsync({7, 8, 9}, "bin")
        Dim download As New TaskCompletionSource(Of arquivos.RetornaArquivoTesteCompletedEventArgs)()
        AddHandler arquivos.RetornaArquivoTesteCompleted, Sub(sender, e) download.SetResult(e)
        ' The upload must finish first because its returned name is the argument of the download.
        arquivos.RetornaArquivoTesteAsync((Await Within(upload)).Result)
        Assert.Equal(New Byte() {7, 8, 9}, (Await Within(download)).Result)
    End Function

    <Fact>
    Public Async Function CancelAsyncCancelsThePendingCallWithThatUserState() As Task
        Dim silent = PortalFixture.Silent()
        Try
            ' The silent listener never answers, so the request is still outstanding when
            ' CancelAsync runs.
            consultas.Url = $"http://localhost:{PortalFixture.Port(silent)}/WebServices/Consultas.asmx"
            Dim cancelled As New TaskCompletionSource(Of consultar.ConsultaObrigacoesCompletedEventArgs)()
            AddHandler consultas.ConsultaObrigacoesCompleted, Sub(sender, e) cancelled.SetResult(e)
            Dim state As New Object()
            consultas.ConsultaObrigacoesAsync("10000000000404", "", state)
            consultas.CancelAsync(state)
            Dim args = Await Within(cancelled)
            Assert.True(args.Cancelled)
            Assert.Same(state, args.UserState)
            ' When Cancelled is set, reading Result throws InvalidOperationException.
            Assert.Throws(Of InvalidOperationException)(Function() args.Result)
        Finally
            silent.Stop()
        End Try
    End Function

    <Fact>
    Public Async Function FaultsSurfaceFromBlockingAndAsyncCalls() As Task
        cadastros.CadastraEscritorio("10000000000505", "Escritorio Cinco", "31", "55550005")
        ' Registering the same CNPJ again makes the server fault, which the blocking call raises
        ' as a SoapException.
        Dim fault = Assert.Throws(Of SoapException)(Function() cadastros.CadastraEscritorio("10000000000505", "Outro", "31", "55550006"))
        Assert.Contains("already registered", fault.Message)

        Dim failed As New TaskCompletionSource(Of consultar.ConsultaEmpresasCompletedEventArgs)()
        AddHandler consultas.ConsultaEmpresasCompleted, Sub(sender, e) failed.SetResult(e)
        ' This CNPJ is never registered, so the server faults with "Unknown office".
        consultas.ConsultaEmpresasAsync("10000000000599", "")
        Dim args = Await Within(failed)
        Assert.Contains("Unknown office", Assert.IsType(Of SoapException)(args.Error).Message)
        ' When Error is set, reading Result throws TargetInvocationException rather than
        ' returning.
        Assert.Throws(Of TargetInvocationException)(Function() args.Result)
    End Function
End Class
