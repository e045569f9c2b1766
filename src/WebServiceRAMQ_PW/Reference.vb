' Wraps two remote SOAP operations, RenouvelerIdMachin and ConfirmerRenouvIdMachin, in a client
' proxy built on SoapHttpClientProtocol. Each operation is offered both as a blocking call and as
' an event-based asynchronous call. The blocking form sends four strings through Invoke and copies
' the reply values back into its ByRef arguments. The async form sends the same four strings
' through InvokeAsync. A private callback then wraps the framework's InvokeCompletedEventArgs in a
' typed event-args object and raises the matching public event. A shared flag records whether
' UseDefaultCredentials was chosen explicitly, and the Url setter reads it before changing
' credentials.
Option Strict On
Option Explicit On


Namespace WebServiceRAMQ_PW
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="ChangMotpsIdMachinSoap", [Namespace]:="http://tempuri.org/RAMQ.YR.YRE1_ChangMotpsIdMachin_Ws/ChangMotpsIdMachin")>  _
    Public Class ChangMotpsIdMachin
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Callback handed to InvokeAsync. It is created on the first async call and reused
        ''' afterward, so every RenouvelerIdMachinAsync call shares one delegate.
        ''' </summary>
        Private RenouvelerIdMachinOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ConfirmerRenouvIdMachinOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once a caller, or the constructor for a non-local endpoint, has fixed
        ''' UseDefaultCredentials. It is false only when the constructor switched them on
        ''' automatically for a localhost service.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        Public Sub New()
            MyBase.New
            ' This goes through the shadowed Url setter below, so the endpoint default can be
            ' replaced later by assigning Url.
            Me.Url = "https://www9.ramq.gouv.qc.ca/Ags/YR/YRE_ChangMotps/YRE1_ChangMotpsIdMachin_ws" & _ 
                "/ChangMotpsIdMachin.asmx"
            ' The default endpoint is https on a remote host, so the else branch runs and marks
            ' credentials as explicit. A localhost endpoint on port 1024 or above would instead
            ' turn default credentials on and leave the flag false.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base Url so that a change of endpoint can also adjust credentials. For
        ''' example, when the proxy starts on localhost port 8080 with credentials turned on
        ''' automatically, moving Url to a remote host clears them. Moving to another localhost port
        ''' keeps them, and so does any move after a caller has set UseDefaultCredentials.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Any assignment, even of the current value, sets the flag, so the Url setter never again
        ''' overrides the caller's choice.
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
        
        Public Event RenouvelerIdMachinCompleted As RenouvelerIdMachinCompletedEventHandler
        
        Public Event ConfirmerRenouvIdMachinCompleted As ConfirmerRenouvIdMachinCompletedEventHandler
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RAMQ.YR.YRE1_ChangMotpsIdMachin_Ws/ChangMotpsIdMachin/RenouvelerI"& _ 
            "dMachin", RequestNamespace:="http://tempuri.org/RAMQ.YR.YRE1_ChangMotpsIdMachin_Ws/ChangMotpsIdMachin", ResponseNamespace:="http://tempuri.org/RAMQ.YR.YRE1_ChangMotpsIdMachin_Ws/ChangMotpsIdMachin", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub RenouvelerIdMachin(ByVal _strIdMachin As String, ByVal _strAncMotps As String, ByRef _strNouvMotps As String, ByRef _strMessage As String)
            ' Arguments are sent in the declared SOAP order, including the current values of the
            ' ByRef strings. The reply array holds the two returned values in order: index 0 for
            ' _strNouvMotps and index 1 for _strMessage.
            Dim results() As Object = Me.Invoke("RenouvelerIdMachin", New Object() {_strIdMachin, _strAncMotps, _strNouvMotps, _strMessage})
            _strNouvMotps = CType(results(0),String)
            _strMessage = CType(results(1),String)
        End Sub
        
        ''' <summary>
        ''' Overload without caller state; it forwards Nothing as userState.
        ''' </summary>
        Public Overloads Sub RenouvelerIdMachinAsync(ByVal _strIdMachin As String, ByVal _strAncMotps As String, ByVal _strNouvMotps As String, ByVal _strMessage As String)
            Me.RenouvelerIdMachinAsync(_strIdMachin, _strAncMotps, _strNouvMotps, _strMessage, Nothing)
        End Sub
        
        ''' <summary>
        ''' ByRef outputs cannot come back from an asynchronous call, so here they are passed ByVal.
        ''' Their results reach the caller only through RenouvelerIdMachinCompletedEventArgs.
        ''' </summary>
        Public Overloads Sub RenouvelerIdMachinAsync(ByVal _strIdMachin As String, ByVal _strAncMotps As String, ByVal _strNouvMotps As String, ByVal _strMessage As String, ByVal userState As Object)
            If (Me.RenouvelerIdMachinOperationCompleted Is Nothing) Then
                Me.RenouvelerIdMachinOperationCompleted = AddressOf Me.OnRenouvelerIdMachinOperationCompleted
            End If
            Me.InvokeAsync("RenouvelerIdMachin", New Object() {_strIdMachin, _strAncMotps, _strNouvMotps, _strMessage}, Me.RenouvelerIdMachinOperationCompleted, userState)
        End Sub
        
        Private Sub OnRenouvelerIdMachinOperationCompleted(ByVal arg As Object)
            ' RenouvelerIdMachinCompletedEvent is the backing field that VB creates for the event.
            ' When no handler is attached, the completed result is dropped and nothing is raised.
            If (Not (Me.RenouvelerIdMachinCompletedEvent) Is Nothing) Then
                ' The framework delivers completion data as Object, so it is cast back to
                ' InvokeCompletedEventArgs to read the results, error, cancellation and state.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RenouvelerIdMachinCompleted(Me, New RenouvelerIdMachinCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RAMQ.YR.YRE1_ChangMotpsIdMachin_Ws/ChangMotpsIdMachin/ConfirmerR"& _ 
            "enouvIdMachin", RequestNamespace:="http://tempuri.org/RAMQ.YR.YRE1_ChangMotpsIdMachin_Ws/ChangMotpsIdMachin", ResponseNamespace:="http://tempuri.org/RAMQ.YR.YRE1_ChangMotpsIdMachin_Ws/ChangMotpsIdMachin", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub ConfirmerRenouvIdMachin(ByVal _strIdMachin As String, ByVal _strAncMotps As String, ByVal _strNouvMotps As String, ByRef _strMessage As String)
            ' Only one value comes back, so results(0) maps to _strMessage and the other three
            ' arguments are input only.
            Dim results() As Object = Me.Invoke("ConfirmerRenouvIdMachin", New Object() {_strIdMachin, _strAncMotps, _strNouvMotps, _strMessage})
            _strMessage = CType(results(0),String)
        End Sub
        
        Public Overloads Sub ConfirmerRenouvIdMachinAsync(ByVal _strIdMachin As String, ByVal _strAncMotps As String, ByVal _strNouvMotps As String, ByVal _strMessage As String)
            Me.ConfirmerRenouvIdMachinAsync(_strIdMachin, _strAncMotps, _strNouvMotps, _strMessage, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same flow as RenouvelerIdMachinAsync, with its own cached callback and event.
        ''' </summary>
        Public Overloads Sub ConfirmerRenouvIdMachinAsync(ByVal _strIdMachin As String, ByVal _strAncMotps As String, ByVal _strNouvMotps As String, ByVal _strMessage As String, ByVal userState As Object)
            If (Me.ConfirmerRenouvIdMachinOperationCompleted Is Nothing) Then
                Me.ConfirmerRenouvIdMachinOperationCompleted = AddressOf Me.OnConfirmerRenouvIdMachinOperationCompleted
            End If
            Me.InvokeAsync("ConfirmerRenouvIdMachin", New Object() {_strIdMachin, _strAncMotps, _strNouvMotps, _strMessage}, Me.ConfirmerRenouvIdMachinOperationCompleted, userState)
        End Sub
        
        Private Sub OnConfirmerRenouvIdMachinOperationCompleted(ByVal arg As Object)
            If (Not (Me.ConfirmerRenouvIdMachinCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ConfirmerRenouvIdMachinCompleted(Me, New ConfirmerRenouvIdMachinCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Forwards to the base class, so a pending async call is cancelled by the userState it was
        ''' started with.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' A URL counts as local only when its host is localhost in any letter case and its port is
        ''' at least 1024. For example, localhost on port 8080 gives true and localhost on port 80
        ''' gives false. A null reference returns false before parsing; a string that is not an
        ''' absolute URI makes the Uri constructor throw.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RenouvelerIdMachinCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw reply array from the async call. Readers go through the properties so that a failure
        ''' or cancellation surfaces first.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property _strNouvMotps() As String
            Get
                ' Throws if the call failed or was cancelled, so a value is never read from an
                ' incomplete reply.
                Me.RaiseExceptionIfNecessary
                ' Index 0 holds the first returned value, matching the order the blocking
                ' RenouvelerIdMachin reads.
                Return CType(Me.results(0),String)
            End Get
        End Property
        
        Public ReadOnly Property _strMessage() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Index 1 holds the message, the second returned value.
                Return CType(Me.results(1),String)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ConfirmerRenouvIdMachinCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply array for ConfirmerRenouvIdMachin, which holds a single value.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property _strMessage() As String
            Get
                ' Checks for errors or cancellation before reading the only returned value at
                ' index 0.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Handler signature for the ConfirmerRenouvIdMachinCompleted event, raised by
    ''' OnConfirmerRenouvIdMachinOperationCompleted.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42")>  _
    Public Delegate Sub ConfirmerRenouvIdMachinCompletedEventHandler(ByVal sender As Object, ByVal e As ConfirmerRenouvIdMachinCompletedEventArgs)
    
    ''' <summary>
    ''' Handler signature for the RenouvelerIdMachinCompleted event, raised by
    ''' OnRenouvelerIdMachinOperationCompleted.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42")>  _
    Public Delegate Sub RenouvelerIdMachinCompletedEventHandler(ByVal sender As Object, ByVal e As RenouvelerIdMachinCompletedEventArgs)
    
End Namespace
