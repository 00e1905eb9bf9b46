' The library's example: registers an office, an office user, a company and an obligation, then
' uploads a file and fetches it back. The service addresses come from App.config.
' Run as: mono Example.exe <escritorioCNPJ> <razao> <file>
Module Program
    Function Main(args As String()) As Integer
        If args.Length <> 3 Then
            Console.Error.WriteLine("Usage: mono Example.exe <escritorioCNPJ> <razao> <file>")
            Return 2
        End If
        Dim cnpj = args(0)
        Dim competencia = Date.Today.ToString("MM/yyyy")
        Dim proxyCadastros As New incluir.Cadastros()
        Dim proxyArquivos As New arquivos.Arquivos()
        Try
            Console.WriteLine(proxyCadastros.CadastraEscritorio(cnpj, args(1), "11", "55550000"))
            Console.WriteLine(proxyCadastros.CadastraUsuarioEscritorio(cnpj, "Exemplo", "exemplo", "exemplo", "exemplo@escritorio.example"))
            Console.WriteLine(proxyCadastros.CadastraEmpresa(cnpj, "0001", "Empresa Exemplo", "00000000000191"))
            Console.WriteLine(proxyCadastros.CadastraObrigacao(cnpj, "GUIA", "1", "Guia mensal"))
            Console.WriteLine(proxyArquivos.CadastraArquivo(cnpj, "exemplo", "0001", "GUIA", competencia, "1", "0", "", "J", "1", Date.Today.AddDays(10), "Arquivo de exemplo", File.ReadAllBytes(args(2)), Path.GetExtension(args(2)).TrimStart("."c)))
            Dim conteudo = proxyArquivos.RetornaArquivo(cnpj, "0001", "GUIA", competencia, "1", "0", "", "J", "1")
            Dim extensao = proxyArquivos.RetornaExtensao(cnpj, "0001", "GUIA", competencia, "1", "0", "", "J", "1")
            Console.WriteLine($"Got back {conteudo.Length} bytes, extension {extensao}")
            Return 0
        Catch fault As SoapException
            Console.Error.WriteLine("Fault: " & fault.Message)
            Return 1
        End Try
    End Function
End Module
