' A SOAP client for a web service with six query operations, each sending one or more strings and
' getting one string back. Every operation can be called three ways. The blocking call returns the
' reply text directly. The two async overloads start the request and later raise a per-operation
' Completed event. That event carries an args object whose Result property hands back the same
' reply text. The proxy also tracks whether the caller chose credentials, so that moving away from
' a localhost endpoint can turn default credentials back off.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace consultar
    
    ''' <summary>
    ''' Proxy over SoapHttpClientProtocol. The base class does all serialization and transport,
    ''' keyed by the operation name passed to Invoke and InvokeAsync, which must match the
    ''' attributed method. One instance holds one Url and one set of credentials for all six
    ''' operations.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="ConsultasSoap", [Namespace]:="http://www.escritorio-portal.example/WebServices/Consultas.asmx")>  _
    Public Class Consultas
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' One completion delegate per operation. Each stays Nothing until that operation's first
        ''' async call, then is reused for every later call on this instance.
        ''' </summary>
        Private ConsultaEmpresasOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ConsultaUsuarioEmpresaOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ConsultaObrigacoesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ConsultaEmpresaUsuarioObrigacaoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ConsultaEscritoriosOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ConsultaUsuarioEscritorioOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once the caller has set UseDefaultCredentials through this class, or when the
        ''' constructor's URL was not a local port-1024-or-above address. While it is False, the Url
        ''' setter may switch default credentials off again.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' The endpoint comes from application settings. The setting can point at a local
        ''' development host or a remote server, and credentials are chosen from that.
        ''' </summary>
        Public Sub New()
            MyBase.New
            Me.Url = My.MySettings.Default.Administrativo_WS_portal_consultar_Consultas
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base Url so that changing endpoints can undo the constructor's automatic
        ''' credential choice.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' This writes the base property directly, so the flag stays False and a later
                    ' move back to a local URL does not turn credentials on again.
                    MyBase.UseDefaultCredentials = false
                End If
                ' Assigned after the test because the test has to read the old MyBase.Url.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Any explicit set, True or False, marks the choice as the caller's, so later Url changes
        ''' leave it alone.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Raised only for calls started with the async methods. The blocking calls never raise
        ''' these events.
        ''' </summary>
        Public Event ConsultaEmpresasCompleted As ConsultaEmpresasCompletedEventHandler
        
        Public Event ConsultaUsuarioEmpresaCompleted As ConsultaUsuarioEmpresaCompletedEventHandler
        
        Public Event ConsultaObrigacoesCompleted As ConsultaObrigacoesCompletedEventHandler
        
        Public Event ConsultaEmpresaUsuarioObrigacaoCompleted As ConsultaEmpresaUsuarioObrigacaoCompletedEventHandler
        
        Public Event ConsultaEscritoriosCompleted As ConsultaEscritoriosCompletedEventHandler
        
        Public Event ConsultaUsuarioEscritorioCompleted As ConsultaUsuarioEscritorioCompletedEventHandler
        
        ''' <summary>
        ''' Blocks until the reply arrives. Invoke sends the array in parameter order, so the array
        ''' order must match the signature. A SOAP fault or transport failure is thrown here as an
        ''' exception, not returned.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.escritorio-portal.example/WebServices/Consultas.asmx/ConsultaEmpresas", RequestNamespace:="http://www.escritorio-portal.example/WebServices/Consultas.asmx", ResponseNamespace:="http://www.escritorio-portal.example/WebServices/Consultas.asmx", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ConsultaEmpresas(ByVal escritorioCNPJ As String, ByVal empresa As String) As String
            ' Invoke returns the deserialized reply parts. This operation has a single string
            ' part.
            Dim results() As Object = Me.Invoke("ConsultaEmpresas", New Object() {escritorioCNPJ, empresa})
            ' Element 0 holds the reply text; an empty reply element comes back as an empty
            ' string, and a missing one as Nothing.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Same as the next overload with a Nothing userState, so such calls cannot be told apart
        ''' in the Completed event or cancelled one by one.
        ''' </summary>
        Public Overloads Sub ConsultaEmpresasAsync(ByVal escritorioCNPJ As String, ByVal empresa As String)
            Me.ConsultaEmpresasAsync(escritorioCNPJ, empresa, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState is handed back unchanged in the Completed event, and it is the key CancelAsync
        ''' uses to find this call.
        ''' </summary>
        Public Overloads Sub ConsultaEmpresasAsync(ByVal escritorioCNPJ As String, ByVal empresa As String, ByVal userState As Object)
            ' The delegate is created on first use and then cached in the field, so every later
            ' call hands the same instance to InvokeAsync.
            If (Me.ConsultaEmpresasOperationCompleted Is Nothing) Then
                Me.ConsultaEmpresasOperationCompleted = AddressOf Me.OnConsultaEmpresasOperationCompleted
            End If
            Me.InvokeAsync("ConsultaEmpresas", New Object() {escritorioCNPJ, empresa}, Me.ConsultaEmpresasOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The base class calls this when the call finishes, whether it succeeded, failed or was
        ''' cancelled. arg is always an InvokeCompletedEventArgs.
        ''' </summary>
        Private Sub OnConsultaEmpresasOperationCompleted(ByVal arg As Object)
            ' ConsultaEmpresasCompletedEvent is the backing field Visual Basic creates for the
            ' event. When no handler is attached, the outcome, including any error, is dropped
            ' without building the args object.
            If (Not (Me.ConsultaEmpresasCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The raw results array is passed on as-is. The string is only pulled out later,
                ' when the handler reads Result.
                RaiseEvent ConsultaEmpresasCompleted(Me, New ConsultaEmpresasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends three strings and returns the reply text. A fault is thrown here, as in the other
        ''' blocking calls.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.escritorio-portal.example/WebServices/Consultas.asmx/ConsultaUsuarioEmpresa", RequestNamespace:="http://www.escritorio-portal.example/WebServices/Consultas.asmx", ResponseNamespace:="http://www.escritorio-portal.example/WebServices/Consultas.asmx", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ConsultaUsuarioEmpresa(ByVal escritorioCNPJ As String, ByVal empresa As String, ByVal email As String) As String
            ' Array order escritorioCNPJ, empresa, email must match the parameter order of the
            ' signature.
            Dim results() As Object = Me.Invoke("ConsultaUsuarioEmpresa", New Object() {escritorioCNPJ, empresa, email})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The overload without userState passes Nothing as the state.
        ''' </summary>
        Public Overloads Sub ConsultaUsuarioEmpresaAsync(ByVal escritorioCNPJ As String, ByVal empresa As String, ByVal email As String)
            Me.ConsultaUsuarioEmpresaAsync(escritorioCNPJ, empresa, email, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same pattern as the other async starters: create the cached completion delegate if
        ''' needed, then hand the arguments and userState to InvokeAsync.
        ''' </summary>
        Public Overloads Sub ConsultaUsuarioEmpresaAsync(ByVal escritorioCNPJ As String, ByVal empresa As String, ByVal email As String, ByVal userState As Object)
            If (Me.ConsultaUsuarioEmpresaOperationCompleted Is Nothing) Then
                Me.ConsultaUsuarioEmpresaOperationCompleted = AddressOf Me.OnConsultaUsuarioEmpresaOperationCompleted
            End If
            Me.InvokeAsync("ConsultaUsuarioEmpresa", New Object() {escritorioCNPJ, empresa, email}, Me.ConsultaUsuarioEmpresaOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the base completion args into the operation-specific args, but only when a
        ''' handler is attached.
        ''' </summary>
        Private Sub OnConsultaUsuarioEmpresaOperationCompleted(ByVal arg As Object)
            If (Not (Me.ConsultaUsuarioEmpresaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ConsultaUsuarioEmpresaCompleted(Me, New ConsultaUsuarioEmpresaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Two-string query. As with the other operations, only element 0 of the reply is read.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.escritorio-portal.example/WebServices/Consultas.asmx/ConsultaObrigacoes", RequestNamespace:="http://www.escritorio-portal.example/WebServices/Consultas.asmx", ResponseNamespace:="http://www.escritorio-portal.example/WebServices/Consultas.asmx", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ConsultaObrigacoes(ByVal escritorioCNPJ As String, ByVal obrigacao As String) As String
            Dim results() As Object = Me.Invoke("ConsultaObrigacoes", New Object() {escritorioCNPJ, obrigacao})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The overload without userState passes Nothing as the state.
        ''' </summary>
        Public Overloads Sub ConsultaObrigacoesAsync(ByVal escritorioCNPJ As String, ByVal obrigacao As String)
            Me.ConsultaObrigacoesAsync(escritorioCNPJ, obrigacao, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the request without waiting. The result, error or cancellation arrives through
        ''' ConsultaObrigacoesCompleted.
        ''' </summary>
        Public Overloads Sub ConsultaObrigacoesAsync(ByVal escritorioCNPJ As String, ByVal obrigacao As String, ByVal userState As Object)
            If (Me.ConsultaObrigacoesOperationCompleted Is Nothing) Then
                Me.ConsultaObrigacoesOperationCompleted = AddressOf Me.OnConsultaObrigacoesOperationCompleted
            End If
            Me.InvokeAsync("ConsultaObrigacoes", New Object() {escritorioCNPJ, obrigacao}, Me.ConsultaObrigacoesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Passes on the error and cancellation flag so the handler can check them before touching
        ''' Result.
        ''' </summary>
        Private Sub OnConsultaObrigacoesOperationCompleted(ByVal arg As Object)
            If (Not (Me.ConsultaObrigacoesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ConsultaObrigacoesCompleted(Me, New ConsultaObrigacoesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The largest operation, with four strings. Keep the array order in step with the
        ''' signature if parameters change.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.escritorio-portal.example/WebServices/Consultas.asmx/ConsultaEmpresaUsuarioObrigacao", RequestNamespace:="http://www.escritorio-portal.example/WebServices/Consultas.asmx", ResponseNamespace:="http://www.escritorio-portal.example/WebServices/Consultas.asmx", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ConsultaEmpresaUsuarioObrigacao(ByVal escritorioCNPJ As String, ByVal empresa As String, ByVal emailUsuarioEmpresa As String, ByVal obrigacao As String) As String
            Dim results() As Object = Me.Invoke("ConsultaEmpresaUsuarioObrigacao", New Object() {escritorioCNPJ, empresa, emailUsuarioEmpresa, obrigacao})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The overload without userState passes Nothing as the state.
        ''' </summary>
        Public Overloads Sub ConsultaEmpresaUsuarioObrigacaoAsync(ByVal escritorioCNPJ As String, ByVal empresa As String, ByVal emailUsuarioEmpresa As String, ByVal obrigacao As String)
            Me.ConsultaEmpresaUsuarioObrigacaoAsync(escritorioCNPJ, empresa, emailUsuarioEmpresa, obrigacao, Nothing)
        End Sub
        
        ''' <summary>
        ''' The four arguments are sent in the same order as the blocking call.
        ''' </summary>
        Public Overloads Sub ConsultaEmpresaUsuarioObrigacaoAsync(ByVal escritorioCNPJ As String, ByVal empresa As String, ByVal emailUsuarioEmpresa As String, ByVal obrigacao As String, ByVal userState As Object)
            If (Me.ConsultaEmpresaUsuarioObrigacaoOperationCompleted Is Nothing) Then
                Me.ConsultaEmpresaUsuarioObrigacaoOperationCompleted = AddressOf Me.OnConsultaEmpresaUsuarioObrigacaoOperationCompleted
            End If
            Me.InvokeAsync("ConsultaEmpresaUsuarioObrigacao", New Object() {escritorioCNPJ, empresa, emailUsuarioEmpresa, obrigacao}, Me.ConsultaEmpresaUsuarioObrigacaoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The handler check comes first, so an unobserved failure raises nothing.
        ''' </summary>
        Private Sub OnConsultaEmpresaUsuarioObrigacaoOperationCompleted(ByVal arg As Object)
            If (Not (Me.ConsultaEmpresaUsuarioObrigacaoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ConsultaEmpresaUsuarioObrigacaoCompleted(Me, New ConsultaEmpresaUsuarioObrigacaoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Single-argument query. The array still has to wrap the one value.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.escritorio-portal.example/WebServices/Consultas.asmx/ConsultaEscritorios", RequestNamespace:="http://www.escritorio-portal.example/WebServices/Consultas.asmx", ResponseNamespace:="http://www.escritorio-portal.example/WebServices/Consultas.asmx", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ConsultaEscritorios(ByVal escritorioCNPJ As String) As String
            Dim results() As Object = Me.Invoke("ConsultaEscritorios", New Object() {escritorioCNPJ})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The overload without userState passes Nothing as the state.
        ''' </summary>
        Public Overloads Sub ConsultaEscritoriosAsync(ByVal escritorioCNPJ As String)
            Me.ConsultaEscritoriosAsync(escritorioCNPJ, Nothing)
        End Sub
        
        ''' <summary>
        ''' The completion delegate is created on the first call and cached.
        ''' </summary>
        Public Overloads Sub ConsultaEscritoriosAsync(ByVal escritorioCNPJ As String, ByVal userState As Object)
            If (Me.ConsultaEscritoriosOperationCompleted Is Nothing) Then
                Me.ConsultaEscritoriosOperationCompleted = AddressOf Me.OnConsultaEscritoriosOperationCompleted
            End If
            Me.InvokeAsync("ConsultaEscritorios", New Object() {escritorioCNPJ}, Me.ConsultaEscritoriosOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raised only when a handler is attached to ConsultaEscritoriosCompleted.
        ''' </summary>
        Private Sub OnConsultaEscritoriosOperationCompleted(ByVal arg As Object)
            If (Not (Me.ConsultaEscritoriosCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ConsultaEscritoriosCompleted(Me, New ConsultaEscritoriosCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Two-string query keyed by escritorioCNPJ and login.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.escritorio-portal.example/WebServices/Consultas.asmx/ConsultaUsuarioEscritorio", RequestNamespace:="http://www.escritorio-portal.example/WebServices/Consultas.asmx", ResponseNamespace:="http://www.escritorio-portal.example/WebServices/Consultas.asmx", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ConsultaUsuarioEscritorio(ByVal escritorioCNPJ As String, ByVal login As String) As String
            Dim results() As Object = Me.Invoke("ConsultaUsuarioEscritorio", New Object() {escritorioCNPJ, login})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The overload without userState passes Nothing as the state.
        ''' </summary>
        Public Overloads Sub ConsultaUsuarioEscritorioAsync(ByVal escritorioCNPJ As String, ByVal login As String)
            Me.ConsultaUsuarioEscritorioAsync(escritorioCNPJ, login, Nothing)
        End Sub
        
        ''' <summary>
        ''' The arguments go to InvokeAsync in signature order, with the shared cached delegate.
        ''' </summary>
        Public Overloads Sub ConsultaUsuarioEscritorioAsync(ByVal escritorioCNPJ As String, ByVal login As String, ByVal userState As Object)
            If (Me.ConsultaUsuarioEscritorioOperationCompleted Is Nothing) Then
                Me.ConsultaUsuarioEscritorioOperationCompleted = AddressOf Me.OnConsultaUsuarioEscritorioOperationCompleted
            End If
            Me.InvokeAsync("ConsultaUsuarioEscritorio", New Object() {escritorioCNPJ, login}, Me.ConsultaUsuarioEscritorioOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Wraps the outcome in ConsultaUsuarioEscritorioCompletedEventArgs for the handler.
        ''' </summary>
        Private Sub OnConsultaUsuarioEscritorioOperationCompleted(ByVal arg As Object)
            If (Not (Me.ConsultaUsuarioEscritorioCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ConsultaUsuarioEscritorioCompleted(Me, New ConsultaUsuarioEscritorioCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Forwards to the base class. The userState must be the one given to the async call. A
        ''' cancelled call still reaches its Completed event, with Cancelled set.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A Nothing URL counts as not local, which lets the Url setter run before any address
            ' has been set.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed string makes the Uri constructor throw UriFormatException,
            ' both in the constructor and in the Url setter.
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
    Public Delegate Sub ConsultaEmpresasCompletedEventHandler(ByVal sender As Object, ByVal e As ConsultaEmpresasCompletedEventArgs)
    
    ''' <summary>
    ''' Event args for ConsultaEmpresas. They hold the raw reply array and expose the text only
    ''' after checking for failure.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ConsultaEmpresasCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The results array from InvokeCompletedEventArgs. It may be unusable when the call failed
        ''' or was cancelled, which is why Result checks first.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in this assembly, such as the proxy's completion callback, creates
        ''' these.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Reading Result on a failed call throws TargetInvocationException with the error as its
        ''' inner exception. On a cancelled call it throws InvalidOperationException. Handlers
        ''' should test Error and Cancelled first.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' The same element-0 string the blocking ConsultaEmpresas returns.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0")>  _
    Public Delegate Sub ConsultaUsuarioEmpresaCompletedEventHandler(ByVal sender As Object, ByVal e As ConsultaUsuarioEmpresaCompletedEventArgs)
    
    ''' <summary>
    ''' Event args for ConsultaUsuarioEmpresa, with the same guarded Result as the other operations.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ConsultaUsuarioEmpresaCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The raw reply array, read only through Result.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Built only by the proxy's completion callback.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                ' Throws when the call failed or was cancelled, before element 0 is read.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0")>  _
    Public Delegate Sub ConsultaObrigacoesCompletedEventHandler(ByVal sender As Object, ByVal e As ConsultaObrigacoesCompletedEventArgs)
    
    ''' <summary>
    ''' Event args for ConsultaObrigacoes, with a guarded string Result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ConsultaObrigacoesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The raw reply array, which holds one string part.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The error, cancellation flag and userState go to AsyncCompletedEventArgs.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                ' Result is only valid after this check passes.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0")>  _
    Public Delegate Sub ConsultaEmpresaUsuarioObrigacaoCompletedEventHandler(ByVal sender As Object, ByVal e As ConsultaEmpresaUsuarioObrigacaoCompletedEventArgs)
    
    ''' <summary>
    ''' Event args for ConsultaEmpresaUsuarioObrigacao, built the same way.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ConsultaEmpresaUsuarioObrigacaoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The raw reply array from the completed call.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend constructor, called only by the proxy.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Element 0 is the reply text. Later elements are not read.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0")>  _
    Public Delegate Sub ConsultaEscritoriosCompletedEventHandler(ByVal sender As Object, ByVal e As ConsultaEscritoriosCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ConsultaEscritoriosCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The raw reply array for ConsultaEscritorios.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Stores the array unchanged, and the base class keeps the error, cancellation flag and
        ''' state.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Throws instead of returning when Error is set or Cancelled is True.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0")>  _
    Public Delegate Sub ConsultaUsuarioEscritorioCompletedEventHandler(ByVal sender As Object, ByVal e As ConsultaUsuarioEscritorioCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9032.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ConsultaUsuarioEscritorioCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The raw reply array for ConsultaUsuarioEscritorio.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Created only in the proxy's completion callback.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Re-throws a stored failure, so reading Result without checking Error first can
                ' raise in the handler.
                Me.RaiseExceptionIfNecessary
                ' The string the blocking ConsultaUsuarioEscritorio call would have returned.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
End Namespace
