' Wraps a remote SOAP web service as a client class that sends six operations over HTTP, each as a
' blocking call and as an event-based asynchronous call. A blocking call packs its arguments into
' an object array in parameter order, passes it to the base class's Invoke and casts the single
' returned value to String. An asynchronous call creates its completion callback once, starts
' InvokeAsync, and the callback raises a typed event whose arguments class gives the string result
' or rethrows the failure. The shadowed Url and UseDefaultCredentials properties share a flag, so
' that default credentials switched on for a localhost endpoint are dropped when the URL later
' moves to another host.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace incluir
    
    ''' <summary>
    ''' The binding attribute gives the service's binding name and XML namespace; the base
    ''' SoapHttpClientProtocol reads it, together with each method's SoapDocumentMethod attribute,
    ''' to build and parse the SOAP envelopes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="CadastrosSoap", [Namespace]:="http://www.portal-servicos.example/WebServices/Cadastros.asmx")>  _
    Public Class Cadastros
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion callback for CadastraEmpresaAsync. It stays Nothing until the first
        ''' asynchronous call and is then reused, so each proxy instance allocates this delegate at
        ''' most once.
        ''' </summary>
        Private CadastraEmpresaOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached callback for CadastraObrigacaoAsync, created on first use like the others.
        ''' </summary>
        Private CadastraObrigacaoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached callback for CadastraUsuarioEmpresaAsync.
        ''' </summary>
        Private CadastraUsuarioEmpresaOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached callback for CadastroEmpresaUsuarioObrigacaoAsync.
        ''' </summary>
        Private CadastroEmpresaUsuarioObrigacaoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached callback for CadastraUsuarioEscritorioAsync.
        ''' </summary>
        Private CadastraUsuarioEscritorioOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Cached callback for CadastraEscritorioAsync.
        ''' </summary>
        Private CadastraEscritorioOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' False only while the constructor has switched on default credentials by itself because
        ''' the URL pointed at localhost. It becomes True when the constructor finds a non-local URL
        ''' or when any caller assigns UseDefaultCredentials. The Url setter reads it to decide
        ''' whether it may switch those credentials off again.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Builds the proxy against the endpoint held in application settings. It then applies the
        ''' localhost rule that sets up the credentials flag.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' Assigning through Me.Url runs the shadowed setter rather than only the base
            ' property.
            Me.Url = My.MySettings.Default.Administrativo_WS_portal_incluir_Cadastros
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                ' This must follow the previous line, because the shadowed UseDefaultCredentials
                ' setter has just set the flag to True. Clearing it keeps the automatic setting
                ' reversible.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base Url so that changing the endpoint can undo the credentials the
        ''' constructor enabled for a local URL.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writing the base property directly leaves useDefaultCredentialsSetExplicitly
                    ' as it was, because the shadowed setter would mark it True.
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property only to record that the caller chose the credentials. Any
        ''' assignment, even of the current value, stops the Url setter from changing them
        ''' afterwards.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Setting the flag here is what later stops the Url setter from overriding the
                ' caller's choice.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Raised after CadastraEmpresaAsync finishes, whether it succeeded, failed or was
        ''' cancelled, and only when a handler is attached. The base class posts the callback
        ''' through the asynchronous operation it created when the call started.
        ''' </summary>
        Public Event CadastraEmpresaCompleted As CadastraEmpresaCompletedEventHandler
        
        Public Event CadastraObrigacaoCompleted As CadastraObrigacaoCompletedEventHandler
        
        Public Event CadastraUsuarioEmpresaCompleted As CadastraUsuarioEmpresaCompletedEventHandler
        
        Public Event CadastroEmpresaUsuarioObrigacaoCompleted As CadastroEmpresaUsuarioObrigacaoCompletedEventHandler
        
        Public Event CadastraUsuarioEscritorioCompleted As CadastraUsuarioEscritorioCompletedEventHandler
        
        Public Event CadastraEscritorioCompleted As CadastraEscritorioCompletedEventHandler
        
        ''' <summary>
        ''' The wrapped document/literal style sends each parameter as a child element named after
        ''' that parameter, inside an element named after the operation. Renaming a parameter
        ''' therefore changes the request the service receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.portal-servicos.example/WebServices/Cadastros.asmx/CadastraEmpresa", RequestNamespace:="http://www.portal-servicos.example/WebServices/Cadastros.asmx", ResponseNamespace:="http://www.portal-servicos.example/WebServices/Cadastros.asmx", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CadastraEmpresa(ByVal escritorioCNPJ As String, ByVal empresa As String, ByVal razao As String, ByVal cnpj As String) As String
            ' The first argument must equal this method's own name, because the base class looks
            ' up the method's SOAP metadata by that name. The array order must match the parameter
            ' order.
            Dim results() As Object = Me.Invoke("CadastraEmpresa", New Object() {escritorioCNPJ, empresa, razao, cnpj})
            ' The response holds one return value, at index 0. A SOAP fault is raised from Invoke
            ' as an exception, so this line is not reached when the call fails.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Convenience overload that passes Nothing as the user state.
        ''' </summary>
        Public Overloads Sub CadastraEmpresaAsync(ByVal escritorioCNPJ As String, ByVal empresa As String, ByVal razao As String, ByVal cnpj As String)
            Me.CadastraEmpresaAsync(escritorioCNPJ, empresa, razao, cnpj, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState comes back unchanged in the completion event and is the key that CancelAsync
        ''' uses to pick this call.
        ''' </summary>
        Public Overloads Sub CadastraEmpresaAsync(ByVal escritorioCNPJ As String, ByVal empresa As String, ByVal razao As String, ByVal cnpj As String, ByVal userState As Object)
            If (Me.CadastraEmpresaOperationCompleted Is Nothing) Then
                Me.CadastraEmpresaOperationCompleted = AddressOf Me.OnCadastraEmpresaOperationCompleted
            End If
            ' Sends the same four values, in the same order, as the blocking CadastraEmpresa. The
            ' method returns at once and the result arrives through the callback.
            Me.InvokeAsync("CadastraEmpresa", New Object() {escritorioCNPJ, empresa, razao, cnpj}, Me.CadastraEmpresaOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Callback target for CadastraEmpresaAsync. With no subscriber, the result and any error
        ''' are dropped without notice.
        ''' </summary>
        Private Sub OnCadastraEmpresaOperationCompleted(ByVal arg As Object)
            ' CadastraEmpresaCompletedEvent is the hidden field behind the event; testing it
            ' avoids building event arguments nobody will read.
            If (Not (Me.CadastraEmpresaCompletedEvent) Is Nothing) Then
                ' The base class always hands this callback an InvokeCompletedEventArgs, which
                ' carries the results, the error, the cancelled flag and the user state.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CadastraEmpresaCompleted(Me, New CadastraEmpresaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same wrapped literal style as the other operations. Its four parameters become the
        ''' request elements.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.portal-servicos.example/WebServices/Cadastros.asmx/CadastraObrigacao", RequestNamespace:="http://www.portal-servicos.example/WebServices/Cadastros.asmx", ResponseNamespace:="http://www.portal-servicos.example/WebServices/Cadastros.asmx", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CadastraObrigacao(ByVal escritorioCNPJ As String, ByVal obrigacao As String, ByVal layout As String, ByVal nome As String) As String
            ' The name string must match the method name for the metadata lookup. The values go in
            ' declared parameter order.
            Dim results() As Object = Me.Invoke("CadastraObrigacao", New Object() {escritorioCNPJ, obrigacao, layout, nome})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub CadastraObrigacaoAsync(ByVal escritorioCNPJ As String, ByVal obrigacao As String, ByVal layout As String, ByVal nome As String)
            Me.CadastraObrigacaoAsync(escritorioCNPJ, obrigacao, layout, nome, Nothing)
        End Sub
        
        ''' <summary>
        ''' Creates the callback on first use, then starts the call with the given user state.
        ''' </summary>
        Public Overloads Sub CadastraObrigacaoAsync(ByVal escritorioCNPJ As String, ByVal obrigacao As String, ByVal layout As String, ByVal nome As String, ByVal userState As Object)
            If (Me.CadastraObrigacaoOperationCompleted Is Nothing) Then
                Me.CadastraObrigacaoOperationCompleted = AddressOf Me.OnCadastraObrigacaoOperationCompleted
            End If
            Me.InvokeAsync("CadastraObrigacao", New Object() {escritorioCNPJ, obrigacao, layout, nome}, Me.CadastraObrigacaoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises CadastraObrigacaoCompleted only when a handler is attached; otherwise the outcome
        ''' is discarded.
        ''' </summary>
        Private Sub OnCadastraObrigacaoOperationCompleted(ByVal arg As Object)
            If (Not (Me.CadastraObrigacaoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CadastraObrigacaoCompleted(Me, New CadastraObrigacaoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This operation takes six parameters, and each one becomes a request element of the same
        ''' name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.portal-servicos.example/WebServices/Cadastros.asmx/CadastraUsuarioEmpresa", RequestNamespace:="http://www.portal-servicos.example/WebServices/Cadastros.asmx", ResponseNamespace:="http://www.portal-servicos.example/WebServices/Cadastros.asmx", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CadastraUsuarioEmpresa(ByVal escritorioCNPJ As String, ByVal empresa As String, ByVal nome As String, ByVal email As String, ByVal ddd As String, ByVal telefone As String) As String
            ' Six values, in declared order, from escritorioCNPJ through telefone.
            Dim results() As Object = Me.Invoke("CadastraUsuarioEmpresa", New Object() {escritorioCNPJ, empresa, nome, email, ddd, telefone})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub CadastraUsuarioEmpresaAsync(ByVal escritorioCNPJ As String, ByVal empresa As String, ByVal nome As String, ByVal email As String, ByVal ddd As String, ByVal telefone As String)
            Me.CadastraUsuarioEmpresaAsync(escritorioCNPJ, empresa, nome, email, ddd, telefone, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same pattern as the other asynchronous starters, passing all six values to InvokeAsync.
        ''' </summary>
        Public Overloads Sub CadastraUsuarioEmpresaAsync(ByVal escritorioCNPJ As String, ByVal empresa As String, ByVal nome As String, ByVal email As String, ByVal ddd As String, ByVal telefone As String, ByVal userState As Object)
            If (Me.CadastraUsuarioEmpresaOperationCompleted Is Nothing) Then
                Me.CadastraUsuarioEmpresaOperationCompleted = AddressOf Me.OnCadastraUsuarioEmpresaOperationCompleted
            End If
            Me.InvokeAsync("CadastraUsuarioEmpresa", New Object() {escritorioCNPJ, empresa, nome, email, ddd, telefone}, Me.CadastraUsuarioEmpresaOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the base completion arguments into CadastraUsuarioEmpresaCompletedEventArgs for
        ''' subscribers.
        ''' </summary>
        Private Sub OnCadastraUsuarioEmpresaOperationCompleted(ByVal arg As Object)
            If (Not (Me.CadastraUsuarioEmpresaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CadastraUsuarioEmpresaCompleted(Me, New CadastraUsuarioEmpresaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The request wrapper carries four elements: escritorioCNPJ, empresa, emailUsuarioEmpresa
        ''' and obrigacao.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.portal-servicos.example/WebServices/Cadastros.asmx/CadastroEmpresaUsuarioObrigacao", RequestNamespace:="http://www.portal-servicos.example/WebServices/Cadastros.asmx", ResponseNamespace:="http://www.portal-servicos.example/WebServices/Cadastros.asmx", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CadastroEmpresaUsuarioObrigacao(ByVal escritorioCNPJ As String, ByVal empresa As String, ByVal emailUsuarioEmpresa As String, ByVal obrigacao As String) As String
            ' The string "CadastroEmpresaUsuarioObrigacao" must stay identical to this method's
            ' name.
            Dim results() As Object = Me.Invoke("CadastroEmpresaUsuarioObrigacao", New Object() {escritorioCNPJ, empresa, emailUsuarioEmpresa, obrigacao})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub CadastroEmpresaUsuarioObrigacaoAsync(ByVal escritorioCNPJ As String, ByVal empresa As String, ByVal emailUsuarioEmpresa As String, ByVal obrigacao As String)
            Me.CadastroEmpresaUsuarioObrigacaoAsync(escritorioCNPJ, empresa, emailUsuarioEmpresa, obrigacao, Nothing)
        End Sub
        
        ''' <summary>
        ''' The callback is created once per instance; every later call reuses it and only the
        ''' arguments and user state change.
        ''' </summary>
        Public Overloads Sub CadastroEmpresaUsuarioObrigacaoAsync(ByVal escritorioCNPJ As String, ByVal empresa As String, ByVal emailUsuarioEmpresa As String, ByVal obrigacao As String, ByVal userState As Object)
            If (Me.CadastroEmpresaUsuarioObrigacaoOperationCompleted Is Nothing) Then
                Me.CadastroEmpresaUsuarioObrigacaoOperationCompleted = AddressOf Me.OnCadastroEmpresaUsuarioObrigacaoOperationCompleted
            End If
            Me.InvokeAsync("CadastroEmpresaUsuarioObrigacao", New Object() {escritorioCNPJ, empresa, emailUsuarioEmpresa, obrigacao}, Me.CadastroEmpresaUsuarioObrigacaoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' With no subscriber, nothing is raised and the completed call has no visible effect.
        ''' </summary>
        Private Sub OnCadastroEmpresaUsuarioObrigacaoOperationCompleted(ByVal arg As Object)
            If (Not (Me.CadastroEmpresaUsuarioObrigacaoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CadastroEmpresaUsuarioObrigacaoCompleted(Me, New CadastroEmpresaUsuarioObrigacaoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Five parameters, including senha, are serialized as plain child elements of the request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.portal-servicos.example/WebServices/Cadastros.asmx/CadastraUsuarioEscritorio", RequestNamespace:="http://www.portal-servicos.example/WebServices/Cadastros.asmx", ResponseNamespace:="http://www.portal-servicos.example/WebServices/Cadastros.asmx", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CadastraUsuarioEscritorio(ByVal escritorioCNPJ As String, ByVal nome As String, ByVal login As String, ByVal senha As String, ByVal email As String) As String
            ' The array order escritorioCNPJ, nome, login, senha, email must match the parameter
            ' order.
            Dim results() As Object = Me.Invoke("CadastraUsuarioEscritorio", New Object() {escritorioCNPJ, nome, login, senha, email})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub CadastraUsuarioEscritorioAsync(ByVal escritorioCNPJ As String, ByVal nome As String, ByVal login As String, ByVal senha As String, ByVal email As String)
            Me.CadastraUsuarioEscritorioAsync(escritorioCNPJ, nome, login, senha, email, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the five-argument call; completion is reported through
        ''' CadastraUsuarioEscritorioCompleted.
        ''' </summary>
        Public Overloads Sub CadastraUsuarioEscritorioAsync(ByVal escritorioCNPJ As String, ByVal nome As String, ByVal login As String, ByVal senha As String, ByVal email As String, ByVal userState As Object)
            If (Me.CadastraUsuarioEscritorioOperationCompleted Is Nothing) Then
                Me.CadastraUsuarioEscritorioOperationCompleted = AddressOf Me.OnCadastraUsuarioEscritorioOperationCompleted
            End If
            Me.InvokeAsync("CadastraUsuarioEscritorio", New Object() {escritorioCNPJ, nome, login, senha, email}, Me.CadastraUsuarioEscritorioOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Wraps the base completion arguments in CadastraUsuarioEscritorioCompletedEventArgs
        ''' before raising the event.
        ''' </summary>
        Private Sub OnCadastraUsuarioEscritorioOperationCompleted(ByVal arg As Object)
            If (Not (Me.CadastraUsuarioEscritorioCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CadastraUsuarioEscritorioCompleted(Me, New CadastraUsuarioEscritorioCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Unlike the other operations, this one takes no escritorioCNPJ; its first element is
        ''' cnpj.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.portal-servicos.example/WebServices/Cadastros.asmx/CadastraEscritorio", RequestNamespace:="http://www.portal-servicos.example/WebServices/Cadastros.asmx", ResponseNamespace:="http://www.portal-servicos.example/WebServices/Cadastros.asmx", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CadastraEscritorio(ByVal cnpj As String, ByVal razao As String, ByVal ddd As String, ByVal telefone As String) As String
            ' Sends cnpj, razao, ddd and telefone, in that order.
            Dim results() As Object = Me.Invoke("CadastraEscritorio", New Object() {cnpj, razao, ddd, telefone})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub CadastraEscritorioAsync(ByVal cnpj As String, ByVal razao As String, ByVal ddd As String, ByVal telefone As String)
            Me.CadastraEscritorioAsync(cnpj, razao, ddd, telefone, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same lazy callback setup; the user state is passed through to the completion event.
        ''' </summary>
        Public Overloads Sub CadastraEscritorioAsync(ByVal cnpj As String, ByVal razao As String, ByVal ddd As String, ByVal telefone As String, ByVal userState As Object)
            If (Me.CadastraEscritorioOperationCompleted Is Nothing) Then
                Me.CadastraEscritorioOperationCompleted = AddressOf Me.OnCadastraEscritorioOperationCompleted
            End If
            Me.InvokeAsync("CadastraEscritorio", New Object() {cnpj, razao, ddd, telefone}, Me.CadastraEscritorioOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises CadastraEscritorioCompleted only when someone has subscribed.
        ''' </summary>
        Private Sub OnCadastraEscritorioOperationCompleted(ByVal arg As Object)
            If (Not (Me.CadastraEscritorioCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CadastraEscritorioCompleted(Me, New CadastraEscritorioCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Forwards to the base class. userState must be the same object passed to the matching
        ''' Async call; a cancelled call completes with Cancelled set to True, and reading Result
        ''' then throws.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                ' A missing URL counts as not local, so the constructor and the Url setter treat
                ' it like a remote endpoint.
                Return false
            End If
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
    Public Delegate Sub CadastraEmpresaCompletedEventHandler(ByVal sender As Object, ByVal e As CadastraEmpresaCompletedEventArgs)
    
    ''' <summary>
    ''' Completion arguments for CadastraEmpresaAsync. Only the proxy's callback can construct them,
    ''' because the constructor is Friend.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CadastraEmpresaCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The response values from the base class; only index 0 is read.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base class stores the error, the cancelled flag and the user state, which
            ' RaiseExceptionIfNecessary checks later.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Gives the service's string reply from the finished call.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                ' Throws InvalidOperationException if the call was cancelled, or
                ' TargetInvocationException wrapping the error if it failed. In those cases
                ' results is never indexed.
                Me.RaiseExceptionIfNecessary
                ' The response holds one value, so index 0 is the whole result.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0")>  _
    Public Delegate Sub CadastraObrigacaoCompletedEventHandler(ByVal sender As Object, ByVal e As CadastraObrigacaoCompletedEventArgs)
    
    ''' <summary>
    ''' Completion arguments for CadastraObrigacaoAsync, with the same layout as the other
    ''' completion classes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CadastraObrigacaoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Called only from OnCadastraObrigacaoOperationCompleted.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                ' Reading Result after a failure or a cancellation throws instead of returning a
                ' value.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0")>  _
    Public Delegate Sub CadastraUsuarioEmpresaCompletedEventHandler(ByVal sender As Object, ByVal e As CadastraUsuarioEmpresaCompletedEventArgs)
    
    ''' <summary>
    ''' Completion arguments for CadastraUsuarioEmpresaAsync.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CadastraUsuarioEmpresaCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                ' Checks for an error or cancellation before results is indexed.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0")>  _
    Public Delegate Sub CadastroEmpresaUsuarioObrigacaoCompletedEventHandler(ByVal sender As Object, ByVal e As CadastroEmpresaUsuarioObrigacaoCompletedEventArgs)
    
    ''' <summary>
    ''' Completion arguments for CadastroEmpresaUsuarioObrigacaoAsync.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CadastroEmpresaUsuarioObrigacaoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                ' Handlers should read Error or Cancelled first if they must not throw.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0")>  _
    Public Delegate Sub CadastraUsuarioEscritorioCompletedEventHandler(ByVal sender As Object, ByVal e As CadastraUsuarioEscritorioCompletedEventArgs)
    
    ''' <summary>
    ''' Completion arguments for CadastraUsuarioEscritorioAsync.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CadastraUsuarioEscritorioCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                ' Rethrows the failure wrapped, or reports cancellation, before giving the reply.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0")>  _
    Public Delegate Sub CadastraEscritorioCompletedEventHandler(ByVal sender As Object, ByVal e As CadastraEscritorioCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CadastraEscritorioCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Response values for CadastraEscritorioAsync; index 0 holds the string reply.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Same check as the other Result properties: no value is returned after an error
                ' or a cancellation.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
End Namespace
