' Stand-in for the portal's server: answers the SOAP 1.1 requests of the Consultas, Cadastros and
' Arquivos proxies from records that it keeps in memory for the life of the process.
Public Class PortalServer
    Private Shared ReadOnly Soap As XNamespace = "http://schemas.xmlsoap.org/soap/envelope/"

    ' Each service's namespace, as in its proxy's WebServiceBinding, and its operations.
    Private Shared ReadOnly Namespaces As New Dictionary(Of String, String) From {
        {"Consultas", "http://www.escritorio-portal.example/WebServices/Consultas.asmx"},
        {"Cadastros", "http://www.portal-servicos.example/WebServices/Cadastros.asmx"},
        {"Arquivos", "http://portal.example/WebServices/Arquivos.asmx"}}
    Private Shared ReadOnly Operations As New Dictionary(Of String, String()) From {
        {"Consultas", {"ConsultaEscritorios", "ConsultaUsuarioEscritorio", "ConsultaEmpresas", "ConsultaUsuarioEmpresa", "ConsultaObrigacoes", "ConsultaEmpresaUsuarioObrigacao"}},
        {"Cadastros", {"CadastraEscritorio", "CadastraUsuarioEscritorio", "CadastraEmpresa", "CadastraUsuarioEmpresa", "CadastraObrigacao", "CadastroEmpresaUsuarioObrigacao"}},
        {"Arquivos", {"CadastraArquivo", "RetornaArquivo", "RetornaExtensao", "LogArquivo", "teste", "RetornaArquivoTeste"}}}

    ' The kind of record that each registration stores and each query reads, and the fields that
    ' tell two records of a kind apart.
    Private Shared ReadOnly Registrations As New Dictionary(Of String, String) From {
        {"CadastraUsuarioEscritorio", "UsuarioEscritorio"}, {"CadastraEmpresa", "Empresa"}, {"CadastraObrigacao", "Obrigacao"},
        {"CadastraUsuarioEmpresa", "UsuarioEmpresa"}, {"CadastroEmpresaUsuarioObrigacao", "EmpresaUsuarioObrigacao"}}
    Private Shared ReadOnly Queries As New Dictionary(Of String, String) From {
        {"ConsultaUsuarioEscritorio", "UsuarioEscritorio"}, {"ConsultaEmpresas", "Empresa"}, {"ConsultaObrigacoes", "Obrigacao"},
        {"ConsultaUsuarioEmpresa", "UsuarioEmpresa"}, {"ConsultaEmpresaUsuarioObrigacao", "EmpresaUsuarioObrigacao"}}
    Private Shared ReadOnly Keys As New Dictionary(Of String, String()) From {
        {"UsuarioEscritorio", {"escritorioCNPJ", "login"}}, {"Empresa", {"escritorioCNPJ", "empresa"}},
        {"Obrigacao", {"escritorioCNPJ", "obrigacao"}}, {"UsuarioEmpresa", {"escritorioCNPJ", "empresa", "email"}},
        {"EmpresaUsuarioObrigacao", {"escritorioCNPJ", "empresa", "emailUsuarioEmpresa", "obrigacao"}}}

    ' The nine fields that name a stored file.
    Private Shared ReadOnly FileFields As String() = {"escritorioCNPJ", "empresa", "obrigacao", "competencia", "parcela", "sequenciaExtra", "obrigacaoExtra", "tipoPessoaInforme", "informe"}

    Private Class StoredFile
        Public Conteudo As Byte()
        Public Extensao As String
        Public Vencimento As Date
        Public Mensagem As String
    End Class

    Private ReadOnly listener As New HttpListener()
    Private ReadOnly offices As New Dictionary(Of String, Dictionary(Of String, String))
    Private ReadOnly records As New Dictionary(Of String, List(Of Dictionary(Of String, String)))
    Private ReadOnly files As New Dictionary(Of String, StoredFile)
    Private ReadOnly testFiles As New Dictionary(Of String, Byte())
    Private ReadOnly downloads As New List(Of String)

    Public Sub New(prefix As String)
        listener.Prefixes.Add(prefix)
    End Sub

    Public Sub Start()
        listener.Start()
        Dim worker As New Thread(AddressOf Serve) With {.IsBackground = True}
        worker.Start()
    End Sub

    Public Sub [Stop]()
        listener.Close()
    End Sub

    ' One request at a time, so the records need no lock.
    Private Sub Serve()
        While listener.IsListening
            Dim context As HttpListenerContext
            Try
                context = listener.GetContext()
            Catch ex As Exception When Not listener.IsListening
                Return
            End Try
            Try
                Answer(context)
            Catch ex As Exception
                Console.Error.WriteLine("Reply not sent: " & ex.Message)
            End Try
        End While
    End Sub

    Private Sub Answer(context As HttpListenerContext)
        Dim reply As XElement
        Try
            Dim operation = XDocument.Load(context.Request.InputStream).Root.Element(Soap + "Body").Elements().First()
            Dim service = Path.GetFileNameWithoutExtension(context.Request.Url.AbsolutePath)
            Dim name = operation.Name.LocalName
            If Not Namespaces.ContainsKey(service) OrElse operation.Name.NamespaceName <> Namespaces(service) OrElse Not Operations(service).Contains(name) Then
                Throw Fault("Unknown operation " & operation.Name.ToString() & " at " & context.Request.Url.AbsolutePath)
            End If
            Dim value = Run(name, operation.Elements().ToDictionary(Function(e) e.Name.LocalName, Function(e) e.Value))
            Dim text = If(TypeOf value Is Byte(), Convert.ToBase64String(CType(value, Byte())), CStr(value))
            reply = New XElement(operation.Name.Namespace + (name & "Response"), New XElement(operation.Name.Namespace + (name & "Result"), text))
            context.Response.StatusCode = 200
        Catch ex As Exception
            reply = New XElement(Soap + "Fault", New XElement("faultcode", "soap:Client"), New XElement("faultstring", ex.Message), New XElement("detail"))
            context.Response.StatusCode = 500
        End Try
        Dim envelope As New XElement(Soap + "Envelope", New XAttribute(XNamespace.Xmlns + "soap", Soap.NamespaceName), New XElement(Soap + "Body", reply))
        Dim bytes = New UTF8Encoding(False).GetBytes(envelope.ToString(SaveOptions.DisableFormatting))
        context.Response.ContentType = "text/xml; charset=utf-8"
        context.Response.ContentLength64 = bytes.Length
        context.Response.OutputStream.Write(bytes, 0, bytes.Length)
        context.Response.Close()
    End Sub

    Private Function Run(operation As String, args As Dictionary(Of String, String)) As Object
        If args.ContainsKey("escritorioCNPJ") AndAlso Not offices.ContainsKey(args("escritorioCNPJ")) Then
            Throw Fault("Unknown office " & args("escritorioCNPJ"))
        End If
        Select Case operation
            Case "CadastraEscritorio"
                If offices.ContainsKey(args("cnpj")) Then Throw Fault("Office " & args("cnpj") & " is already registered")
                offices(args("cnpj")) = args
                Return "Stored office " & Line(args)
            Case "ConsultaEscritorios"
                Return Line(offices(args("escritorioCNPJ")))
            Case "CadastraArquivo"
                Require("UsuarioEscritorio", args, "login=loginUsuarioEscritorio")
                Require("Empresa", args, "empresa")
                Require("Obrigacao", args, "obrigacao")
                files(FileName(args)) = New StoredFile With {
                    .Conteudo = Convert.FromBase64String(args("arquivo")), .Extensao = args("extensao"),
                    .Vencimento = XmlConvert.ToDateTime(args("vencimento"), XmlDateTimeSerializationMode.RoundtripKind), .Mensagem = args("mensagem")}
                Return "Stored file " & FileName(args)
            Case "RetornaArquivo"
                Return Stored(args).Conteudo
            Case "RetornaExtensao"
                Return Stored(args).Extensao
            Case "LogArquivo"
                Stored(args)
                Require("UsuarioEmpresa", args, "empresa", "email=emailUsuarioEmpresa")
                Dim entry = $"{Date.Now:s} {args("emailUsuarioEmpresa")} fetched file {FileName(args)}"
                downloads.Add(entry)
                Console.WriteLine(entry)
                Return entry
            Case "teste"
                Dim name = $"teste{testFiles.Count + 1}.{args("extensao")}"
                testFiles(name) = Convert.FromBase64String(args("arquivo"))
                Return name
            Case "RetornaArquivoTeste"
                If Not testFiles.ContainsKey(args("nomeArquivo")) Then Throw Fault("Unknown test file " & args("nomeArquivo"))
                Return testFiles(args("nomeArquivo"))
        End Select
        If Registrations.ContainsKey(operation) Then Return Register(operation, args)
        ' A query: a key left empty matches every record of the office.
        Dim rows = Table(Queries(operation)).Where(Function(row) args.All(Function(arg) arg.Value = "" OrElse row(arg.Key) = arg.Value))
        Return String.Join(vbLf, rows.Select(AddressOf Line))
    End Function

    Private Function Register(operation As String, args As Dictionary(Of String, String)) As String
        If operation = "CadastraUsuarioEmpresa" OrElse operation = "CadastroEmpresaUsuarioObrigacao" Then Require("Empresa", args, "empresa")
        If operation = "CadastroEmpresaUsuarioObrigacao" Then
            Require("UsuarioEmpresa", args, "empresa", "email=emailUsuarioEmpresa")
            Require("Obrigacao", args, "obrigacao")
        End If
        Dim kind = Registrations(operation)
        Table(kind).RemoveAll(Function(row) Keys(kind).All(Function(key) row(key) = args(key)))
        Table(kind).Add(args)
        Return "Stored " & kind & " " & Line(args)
    End Function

    ' Throws unless the office has a record of the kind whose fields equal the request's; a field
    ' written "field=argument" is compared with an argument of another name.
    Private Sub Require(kind As String, args As Dictionary(Of String, String), ParamArray fields As String())
        Dim pairs = fields.Select(Function(field) field.Split("="c)).ToList()
        If Not Table(kind).Any(Function(row) row("escritorioCNPJ") = args("escritorioCNPJ") AndAlso pairs.All(Function(pair) row(pair(0)) = args(pair.Last()))) Then
            Throw Fault("Unknown " & kind & " " & String.Join(";", pairs.Select(Function(pair) args(pair.Last()))))
        End If
    End Sub

    Private Function Table(kind As String) As List(Of Dictionary(Of String, String))
        If Not records.ContainsKey(kind) Then records(kind) = New List(Of Dictionary(Of String, String))
        Return records(kind)
    End Function

    Private Function Stored(args As Dictionary(Of String, String)) As StoredFile
        Dim file As StoredFile = Nothing
        If Not files.TryGetValue(FileName(args), file) Then Throw Fault("Unknown file " & FileName(args))
        Return file
    End Function

    Private Shared Function FileName(args As Dictionary(Of String, String)) As String
        Return String.Join(";", FileFields.Select(Function(field) args(field)))
    End Function

    ' A record's fields in the order they were sent, without the office and the password.
    Private Shared Function Line(record As Dictionary(Of String, String)) As String
        Return String.Join(";", record.Where(Function(field) field.Key <> "escritorioCNPJ" AndAlso field.Key <> "senha").Select(Function(field) field.Value))
    End Function

    Private Shared Function Fault(message As String) As Exception
        Return New InvalidOperationException(message)
    End Function
End Class
