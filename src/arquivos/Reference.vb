' Calls a remote SOAP file service over HTTP, using the Arquivos client class and one delegate and
' event-args class per web method. Each synchronous method packs its arguments into an object
' array in declared order and passes it to Invoke, which serializes a document/literal wrapped
' request and returns the reply values, of which element 0 is the result. Each async overload
' sends the same array through InvokeAsync with a cached callback; that callback raises the
' matching event, whose args class holds the reply array until Result is read. The endpoint comes
' from application settings, and two pieces of shared state, the base Url and
' useDefaultCredentialsSetExplicitly, decide whether default Windows credentials stay on when the
' endpoint changes.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace arquivos
    
    ''' <summary>
    ''' The binding name and namespace here, with each method's SoapDocumentMethod attribute, set
    ''' the SOAP action and XML namespaces written into every request, so they must match the
    ''' server's contract exactly or the server will not recognise the operation.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="ArquivosSoap", [Namespace]:="http://portal.example/WebServices/Arquivos.asmx")>  _
    Public Class Arquivos
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion callback for async LogArquivo calls. It is created on the first async call
        ''' and reused afterwards, so one delegate routes every completion to
        ''' OnLogArquivoOperationCompleted.
        ''' </summary>
        Private LogArquivoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached completion callback for RetornaArquivoTeste, built lazily in the same way as the
        ''' LogArquivo one.
        ''' </summary>
        Private RetornaArquivoTesteOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached completion callback for RetornaArquivo, built on the first async call.
        ''' </summary>
        Private RetornaArquivoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached completion callback for RetornaExtensao, built on the first async call.
        ''' </summary>
        Private RetornaExtensaoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached completion callback for CadastraArquivo, built on the first async call.
        ''' </summary>
        Private CadastraArquivoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached completion callback for teste, built on the first async call.
        ''' </summary>
        Private testeOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once a caller has chosen the credentials mode, or when the first endpoint is not
        ''' local. While it is false, the Url setter may turn default credentials off when the
        ''' endpoint moves from a local port to another host.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            ' Sets up the base protocol first, so the Url and credential properties below act on
            ' an initialised client.
            MyBase.New
            ' Goes through the shadowed Url setter rather than MyBase.Url, so the local-to-remote
            ' credential check runs even for the initial endpoint.
            Me.Url = My.MySettings.Default.Administrativo_WS_portal_arquivos_Arquivos
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Uses the shadowed setter, which also sets useDefaultCredentialsSetExplicitly to
                ' true as a side effect.
                Me.UseDefaultCredentials = true
                ' Must come after the line above: it undoes the flag that the setter just raised,
                ' so the choice is recorded as automatic and a later Url change to a remote host
                ' can still switch credentials off.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a non-local first endpoint, the mode is treated as settled, so later Url
                ' changes never touch UseDefaultCredentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Hides the base Url so every endpoint change passes through the credential check below;
        ''' callers holding the object as the base type bypass it.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three conditions must hold: the current endpoint is local, the credentials
                ' were set only by the constructor, and the new endpoint is not local. Local to
                ' local, or a mode set explicitly by a caller, leaves credentials unchanged.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly so the explicit flag stays false; going
                    ' through the shadowed setter would mark the mode as caller-chosen.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The endpoint is stored only after the check, because the check reads the old
                ' value from MyBase.Url.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Hides the base property so that any caller assignment is remembered, which stops the Url
        ''' setter from overriding it later.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Set even when the value is unchanged: once a caller has assigned the property,
                ' endpoint changes never alter it again.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event LogArquivoCompleted As LogArquivoCompletedEventHandler
        
        '''<remarks/>
        Public Event RetornaArquivoTesteCompleted As RetornaArquivoTesteCompletedEventHandler
        
        '''<remarks/>
        Public Event RetornaArquivoCompleted As RetornaArquivoCompletedEventHandler
        
        '''<remarks/>
        Public Event RetornaExtensaoCompleted As RetornaExtensaoCompletedEventHandler
        
        '''<remarks/>
        Public Event CadastraArquivoCompleted As CadastraArquivoCompletedEventHandler
        
        '''<remarks/>
        Public Event testeCompleted As testeCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://portal.example/WebServices/Arquivos.asmx/LogArquivo", RequestNamespace:="http://portal.example/WebServices/Arquivos.asmx", ResponseNamespace:="http://portal.example/WebServices/Arquivos.asmx", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LogArquivo(ByVal escritorioCNPJ As String, ByVal empresa As String, ByVal obrigacao As String, ByVal competencia As String, ByVal parcela As String, ByVal sequenciaExtra As String, ByVal obrigacaoExtra As String, ByVal tipoPessoaInforme As String, ByVal informe As String, ByVal emailUsuarioEmpresa As String) As String
            ' Invoke finds this method's SoapDocumentMethod attribute by the name given, and
            ' serializes the array positionally, so the name string and the order of elements must
            ' match the signature. It blocks until the reply arrives, and a SOAP fault surfaces
            ' here as an exception.
            Dim results() As Object = Me.Invoke("LogArquivo", New Object() {escritorioCNPJ, empresa, obrigacao, competencia, parcela, sequenciaExtra, obrigacaoExtra, tipoPessoaInforme, informe, emailUsuarioEmpresa})
            ' Element 0 of the reply array is the operation's return value, cast to String.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub LogArquivoAsync(ByVal escritorioCNPJ As String, ByVal empresa As String, ByVal obrigacao As String, ByVal competencia As String, ByVal parcela As String, ByVal sequenciaExtra As String, ByVal obrigacaoExtra As String, ByVal tipoPessoaInforme As String, ByVal informe As String, ByVal emailUsuarioEmpresa As String)
            ' Passes Nothing as userState, so this call cannot be singled out later through
            ' CancelAsync.
            Me.LogArquivoAsync(escritorioCNPJ, empresa, obrigacao, competencia, parcela, sequenciaExtra, obrigacaoExtra, tipoPessoaInforme, informe, emailUsuarioEmpresa, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub LogArquivoAsync(ByVal escritorioCNPJ As String, ByVal empresa As String, ByVal obrigacao As String, ByVal competencia As String, ByVal parcela As String, ByVal sequenciaExtra As String, ByVal obrigacaoExtra As String, ByVal tipoPessoaInforme As String, ByVal informe As String, ByVal emailUsuarioEmpresa As String, ByVal userState As Object)
            ' The callback is created once per client instance; later calls reuse the cached
            ' delegate.
            If (Me.LogArquivoOperationCompleted Is Nothing) Then
                Me.LogArquivoOperationCompleted = AddressOf Me.OnLogArquivoOperationCompleted
            End If
            ' Returns at once. The same operation name and argument order as the synchronous call
            ' are required, because the serialization metadata comes from the LogArquivo method.
            ' userState travels with the call and comes back in the event args; concurrent calls
            ' should use distinct values so CancelAsync can target one of them.
            Me.InvokeAsync("LogArquivo", New Object() {escritorioCNPJ, empresa, obrigacao, competencia, parcela, sequenciaExtra, obrigacaoExtra, tipoPessoaInforme, informe, emailUsuarioEmpresa}, Me.LogArquivoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when InvokeAsync finishes, on the synchronization context captured at the start of
        ''' the call, and turns the raw completion into the typed LogArquivoCompleted event.
        ''' </summary>
        Private Sub OnLogArquivoOperationCompleted(ByVal arg As Object)
            ' LogArquivoCompletedEvent is the hidden backing field of the event; when no handler
            ' is attached, the completion is dropped without building event args.
            If (Not (Me.LogArquivoCompletedEvent) Is Nothing) Then
                ' The callback argument is always an InvokeCompletedEventArgs from the base
                ' protocol, so this cast is what exposes Results, Error, Cancelled and UserState.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are passed on as they are, and reading Result on the new
                ' args rethrows any failure.
                RaiseEvent LogArquivoCompleted(Me, New LogArquivoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://portal.example/WebServices/Arquivos.asmx/RetornaArquivoTeste", RequestNamespace:="http://portal.example/WebServices/Arquivos.asmx", ResponseNamespace:="http://portal.example/WebServices/Arquivos.asmx", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RetornaArquivoTeste(ByVal nomeArquivo As String) As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
            ' Same pattern as LogArquivo with a single argument; the reply is declared
            ' base64Binary, so the serializer decodes the base64 text into the byte array.
            Dim results() As Object = Me.Invoke("RetornaArquivoTeste", New Object() {nomeArquivo})
            ' Element 0 holds the decoded bytes of the reply.
            Return CType(results(0),Byte())
        End Function
        
        '''<remarks/>
        Public Overloads Sub RetornaArquivoTesteAsync(ByVal nomeArquivo As String)
            ' Forwards with Nothing as userState.
            Me.RetornaArquivoTesteAsync(nomeArquivo, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub RetornaArquivoTesteAsync(ByVal nomeArquivo As String, ByVal userState As Object)
            If (Me.RetornaArquivoTesteOperationCompleted Is Nothing) Then
                Me.RetornaArquivoTesteOperationCompleted = AddressOf Me.OnRetornaArquivoTesteOperationCompleted
            End If
            ' The name "RetornaArquivoTeste" ties this async call to the synchronous method's
            ' serialization attributes.
            Me.InvokeAsync("RetornaArquivoTeste", New Object() {nomeArquivo}, Me.RetornaArquivoTesteOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the completion of RetornaArquivoTeste into its typed event, only when a handler
        ''' is attached.
        ''' </summary>
        Private Sub OnRetornaArquivoTesteOperationCompleted(ByVal arg As Object)
            If (Not (Me.RetornaArquivoTesteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Reading Result on these args rethrows a failure before touching the byte array.
                RaiseEvent RetornaArquivoTesteCompleted(Me, New RetornaArquivoTesteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://portal.example/WebServices/Arquivos.asmx/RetornaArquivo", RequestNamespace:="http://portal.example/WebServices/Arquivos.asmx", ResponseNamespace:="http://portal.example/WebServices/Arquivos.asmx", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RetornaArquivo(ByVal escritorioCNPJ As String, ByVal empresa As String, ByVal obrigacao As String, ByVal competencia As String, ByVal parcela As String, ByVal sequenciaExtra As String, ByVal obrigacaoExtra As String, ByVal tipoPessoaInforme As String, ByVal informe As String) As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
            ' Nine string arguments are serialized in exactly this order; the returned bytes come
            ' back base64-decoded.
            Dim results() As Object = Me.Invoke("RetornaArquivo", New Object() {escritorioCNPJ, empresa, obrigacao, competencia, parcela, sequenciaExtra, obrigacaoExtra, tipoPessoaInforme, informe})
            Return CType(results(0),Byte())
        End Function
        
        '''<remarks/>
        Public Overloads Sub RetornaArquivoAsync(ByVal escritorioCNPJ As String, ByVal empresa As String, ByVal obrigacao As String, ByVal competencia As String, ByVal parcela As String, ByVal sequenciaExtra As String, ByVal obrigacaoExtra As String, ByVal tipoPessoaInforme As String, ByVal informe As String)
            ' Forwards with Nothing as userState.
            Me.RetornaArquivoAsync(escritorioCNPJ, empresa, obrigacao, competencia, parcela, sequenciaExtra, obrigacaoExtra, tipoPessoaInforme, informe, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub RetornaArquivoAsync(ByVal escritorioCNPJ As String, ByVal empresa As String, ByVal obrigacao As String, ByVal competencia As String, ByVal parcela As String, ByVal sequenciaExtra As String, ByVal obrigacaoExtra As String, ByVal tipoPessoaInforme As String, ByVal informe As String, ByVal userState As Object)
            If (Me.RetornaArquivoOperationCompleted Is Nothing) Then
                Me.RetornaArquivoOperationCompleted = AddressOf Me.OnRetornaArquivoOperationCompleted
            End If
            ' The argument array must match the synchronous RetornaArquivo order one for one.
            Me.InvokeAsync("RetornaArquivo", New Object() {escritorioCNPJ, empresa, obrigacao, competencia, parcela, sequenciaExtra, obrigacaoExtra, tipoPessoaInforme, informe}, Me.RetornaArquivoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises RetornaArquivoCompleted only when a handler is attached.
        ''' </summary>
        Private Sub OnRetornaArquivoOperationCompleted(ByVal arg As Object)
            If (Not (Me.RetornaArquivoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RetornaArquivoCompleted(Me, New RetornaArquivoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://portal.example/WebServices/Arquivos.asmx/RetornaExtensao", RequestNamespace:="http://portal.example/WebServices/Arquivos.asmx", ResponseNamespace:="http://portal.example/WebServices/Arquivos.asmx", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RetornaExtensao(ByVal escritorioCNPJ As String, ByVal empresa As String, ByVal obrigacao As String, ByVal competencia As String, ByVal parcela As String, ByVal sequenciaExtra As String, ByVal obrigacaoExtra As String, ByVal tipoPessoaInforme As String, ByVal informe As String) As String
            ' Takes the same nine arguments as RetornaArquivo, in the same order, but returns a
            ' String.
            Dim results() As Object = Me.Invoke("RetornaExtensao", New Object() {escritorioCNPJ, empresa, obrigacao, competencia, parcela, sequenciaExtra, obrigacaoExtra, tipoPessoaInforme, informe})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub RetornaExtensaoAsync(ByVal escritorioCNPJ As String, ByVal empresa As String, ByVal obrigacao As String, ByVal competencia As String, ByVal parcela As String, ByVal sequenciaExtra As String, ByVal obrigacaoExtra As String, ByVal tipoPessoaInforme As String, ByVal informe As String)
            ' Forwards with Nothing as userState.
            Me.RetornaExtensaoAsync(escritorioCNPJ, empresa, obrigacao, competencia, parcela, sequenciaExtra, obrigacaoExtra, tipoPessoaInforme, informe, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub RetornaExtensaoAsync(ByVal escritorioCNPJ As String, ByVal empresa As String, ByVal obrigacao As String, ByVal competencia As String, ByVal parcela As String, ByVal sequenciaExtra As String, ByVal obrigacaoExtra As String, ByVal tipoPessoaInforme As String, ByVal informe As String, ByVal userState As Object)
            If (Me.RetornaExtensaoOperationCompleted Is Nothing) Then
                Me.RetornaExtensaoOperationCompleted = AddressOf Me.OnRetornaExtensaoOperationCompleted
            End If
            ' The argument order must stay in step with the synchronous method.
            Me.InvokeAsync("RetornaExtensao", New Object() {escritorioCNPJ, empresa, obrigacao, competencia, parcela, sequenciaExtra, obrigacaoExtra, tipoPessoaInforme, informe}, Me.RetornaExtensaoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises RetornaExtensaoCompleted only when a handler is attached.
        ''' </summary>
        Private Sub OnRetornaExtensaoOperationCompleted(ByVal arg As Object)
            If (Not (Me.RetornaExtensaoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RetornaExtensaoCompleted(Me, New RetornaExtensaoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://portal.example/WebServices/Arquivos.asmx/CadastraArquivo", RequestNamespace:="http://portal.example/WebServices/Arquivos.asmx", ResponseNamespace:="http://portal.example/WebServices/Arquivos.asmx", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CadastraArquivo(ByVal escritorioCNPJ As String, ByVal loginUsuarioEscritorio As String, ByVal empresa As String, ByVal obrigacao As String, ByVal competencia As String, ByVal parcela As String, ByVal sequenciaExtra As String, ByVal obrigacaoExtra As String, ByVal tipoPessoaInforme As String, ByVal informe As String, ByVal vencimento As Date, ByVal mensagem As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal arquivo() As Byte, ByVal extensao As String) As String
            ' Sends fourteen values in declared order. The Date is serialized as an XML dateTime
            ' and arquivo as base64 text, so the request size grows by about four thirds of the
            ' byte count.
            Dim results() As Object = Me.Invoke("CadastraArquivo", New Object() {escritorioCNPJ, loginUsuarioEscritorio, empresa, obrigacao, competencia, parcela, sequenciaExtra, obrigacaoExtra, tipoPessoaInforme, informe, vencimento, mensagem, arquivo, extensao})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CadastraArquivoAsync(ByVal escritorioCNPJ As String, ByVal loginUsuarioEscritorio As String, ByVal empresa As String, ByVal obrigacao As String, ByVal competencia As String, ByVal parcela As String, ByVal sequenciaExtra As String, ByVal obrigacaoExtra As String, ByVal tipoPessoaInforme As String, ByVal informe As String, ByVal vencimento As Date, ByVal mensagem As String, ByVal arquivo() As Byte, ByVal extensao As String)
            ' Forwards with Nothing as userState.
            Me.CadastraArquivoAsync(escritorioCNPJ, loginUsuarioEscritorio, empresa, obrigacao, competencia, parcela, sequenciaExtra, obrigacaoExtra, tipoPessoaInforme, informe, vencimento, mensagem, arquivo, extensao, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CadastraArquivoAsync(ByVal escritorioCNPJ As String, ByVal loginUsuarioEscritorio As String, ByVal empresa As String, ByVal obrigacao As String, ByVal competencia As String, ByVal parcela As String, ByVal sequenciaExtra As String, ByVal obrigacaoExtra As String, ByVal tipoPessoaInforme As String, ByVal informe As String, ByVal vencimento As Date, ByVal mensagem As String, ByVal arquivo() As Byte, ByVal extensao As String, ByVal userState As Object)
            If (Me.CadastraArquivoOperationCompleted Is Nothing) Then
                Me.CadastraArquivoOperationCompleted = AddressOf Me.OnCadastraArquivoOperationCompleted
            End If
            ' The array mirrors the synchronous argument list exactly; a reordering here would
            ' send values under the wrong element names.
            Me.InvokeAsync("CadastraArquivo", New Object() {escritorioCNPJ, loginUsuarioEscritorio, empresa, obrigacao, competencia, parcela, sequenciaExtra, obrigacaoExtra, tipoPessoaInforme, informe, vencimento, mensagem, arquivo, extensao}, Me.CadastraArquivoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises CadastraArquivoCompleted only when a handler is attached.
        ''' </summary>
        Private Sub OnCadastraArquivoOperationCompleted(ByVal arg As Object)
            If (Not (Me.CadastraArquivoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CadastraArquivoCompleted(Me, New CadastraArquivoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://portal.example/WebServices/Arquivos.asmx/teste", RequestNamespace:="http://portal.example/WebServices/Arquivos.asmx", ResponseNamespace:="http://portal.example/WebServices/Arquivos.asmx", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function teste(<System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal arquivo() As Byte, ByVal extensao As String) As String
            ' Sends the bytes as base64 together with extensao, and returns element 0 of the reply
            ' as a String.
            Dim results() As Object = Me.Invoke("teste", New Object() {arquivo, extensao})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub testeAsync(ByVal arquivo() As Byte, ByVal extensao As String)
            ' Forwards with Nothing as userState.
            Me.testeAsync(arquivo, extensao, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub testeAsync(ByVal arquivo() As Byte, ByVal extensao As String, ByVal userState As Object)
            If (Me.testeOperationCompleted Is Nothing) Then
                Me.testeOperationCompleted = AddressOf Me.OntesteOperationCompleted
            End If
            ' Uses the operation name "teste" so that the serialization attributes of the
            ' synchronous method apply.
            Me.InvokeAsync("teste", New Object() {arquivo, extensao}, Me.testeOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises testeCompleted only when a handler is attached.
        ''' </summary>
        Private Sub OntesteOperationCompleted(ByVal arg As Object)
            If (Not (Me.testeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent testeCompleted(Me, New testeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' The base CancelAsync is not public, so this makes it callable; it cancels the
            ' pending call started with the same userState, and the completion then reports
            ' Cancelled.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides whether an endpoint counts as a local development server; both the constructor
        ''' and the Url setter rely on it.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A null or empty URL is treated as not local instead of being parsed.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' Throws UriFormatException for a relative or malformed address, so a bad URL setting
            ' fails here, during construction or assignment.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0")>  _
    Public Delegate Sub LogArquivoCompletedEventHandler(ByVal sender As Object, ByVal e As LogArquivoCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class LogArquivoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw reply values from the completed call; element 0 is the return value.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in this assembly creates these args; the base class stores the
        ''' error, cancel flag and user state.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Throws before the reply array is read: the base class wraps a stored error in a
                ' TargetInvocationException and throws InvalidOperationException for a cancelled
                ' call.
                Me.RaiseExceptionIfNecessary
                ' Element 0 is the String returned by LogArquivo.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0")>  _
    Public Delegate Sub RetornaArquivoTesteCompletedEventHandler(ByVal sender As Object, ByVal e As RetornaArquivoTesteCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RetornaArquivoTesteCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply array for RetornaArquivoTeste; element 0 holds the decoded bytes.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Keeps the reply array for Result while the base class keeps the completion status.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Byte()
            Get
                ' Rethrows the call's failure or cancellation before the array is read.
                Me.RaiseExceptionIfNecessary
                ' Returns the array as deserialized, without copying it.
                Return CType(Me.results(0),Byte())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0")>  _
    Public Delegate Sub RetornaArquivoCompletedEventHandler(ByVal sender As Object, ByVal e As RetornaArquivoCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RetornaArquivoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply array for RetornaArquivo.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Keeps the reply array and passes the completion status to the base class.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Byte()
            Get
                ' Rethrows the call's failure or cancellation before the array is read.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Byte())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0")>  _
    Public Delegate Sub RetornaExtensaoCompletedEventHandler(ByVal sender As Object, ByVal e As RetornaExtensaoCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RetornaExtensaoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply array for RetornaExtensao.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Keeps the reply array and passes the completion status to the base class.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Rethrows the call's failure or cancellation before the array is read.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0")>  _
    Public Delegate Sub CadastraArquivoCompletedEventHandler(ByVal sender As Object, ByVal e As CadastraArquivoCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CadastraArquivoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply array for CadastraArquivo.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Keeps the reply array and passes the completion status to the base class.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Rethrows the call's failure or cancellation before the array is read.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0")>  _
    Public Delegate Sub testeCompletedEventHandler(ByVal sender As Object, ByVal e As testeCompletedEventArgs)
    
    ''' <summary>
    ''' Carries the outcome of an async teste call to testeCompleted handlers, in the same shape as
    ''' the other args classes in this file.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class testeCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply array for teste; element 0 is the String result.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Keeps the reply array and passes the completion status to the base class.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Handlers should check Error and Cancelled first, or be ready for this getter to throw.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                ' Rethrows the call's failure or cancellation before the array is read.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
End Namespace
