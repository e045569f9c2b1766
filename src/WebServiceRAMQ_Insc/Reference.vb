' Wraps a remote SOAP service as a client class with twelve operations, each offered as a blocking
' call and as an event-based asynchronous call. A blocking call packs its arguments into an object
' array, sends it through the inherited Invoke, and copies the first returned value back into the
' caller's ByRef _strMessage. An asynchronous call first creates a SendOrPostCallback on first use
' and caches it. It then hands that callback to InvokeAsync, and when the response arrives the
' callback wraps the raw InvokeCompletedEventArgs in an operation-specific event-args type and
' raises the matching Completed event. The endpoint address comes from application settings. The
' shadowed Url and UseDefaultCredentials properties share one flag, so default credentials turned
' on only because the endpoint is a localhost address are turned off again when the address moves
' elsewhere.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


Namespace WebServiceRAMQ_Insc
    
    ''' <summary>
    ''' The binding attribute names the SOAP binding and the namespace that qualifies every request
    ''' and response element below. DebuggerStepThrough makes the debugger step over these members
    ''' instead of into them, and DesignerCategory "code" keeps the class from opening as a visual
    ''' component. Invoke, InvokeAsync, CancelAsync, Url and UseDefaultCredentials all come from the
    ''' base class. The shadowed members here only add the credential bookkeeping around them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="InscrPersAssuGmfSoap", [Namespace]:="http://tempuri.org/RAMQ.GM.GMB1_InscrPersAssuExt_ws/InscrPersAssu")>  _
    Public Class InscrPersAssuGmf
        Inherits Microsoft.Web.Services.WebServicesClientProtocol
        
        ''' <summary>
        ''' Each of these twelve fields holds the completion callback for one operation's
        ''' asynchronous form. A field stays Nothing until the first asynchronous call of its
        ''' operation creates the delegate, and every later call reuses that same instance instead
        ''' of allocating a new one.
        ''' </summary>
        Private InscrirePersAssuGmfOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ConfirmerInscriptionPersAssuGmfOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Fields whose names end in 1 serve the overloads sent under a message name ending in 1.
        ''' Each overload pair therefore keeps its own callback and its own Completed event, and a
        ''' result never reaches the handler of the other overload.
        ''' </summary>
        Private ConfirmerInscriptionPersAssuGmf1OperationCompleted As System.Threading.SendOrPostCallback
        
        Private AnnulerInscriptionPersAssuGmfOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AnnulerInscriptionPersAssuGmf1OperationCompleted As System.Threading.SendOrPostCallback
        
        Private RegenererFormulairePersAssuGmfOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RegenererFormulairePersAssuGmf1OperationCompleted As System.Threading.SendOrPostCallback
        
        Private ObtenirListePersAssuGmfOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ModifierInscriptionPersAssuGmfOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ModifierInscriptionPersAssuGmf1OperationCompleted As System.Threading.SendOrPostCallback
        
        Private DesinscrirePersAssuGmfOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DesinscrirePersAssuGmf1OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Records whether UseDefaultCredentials counts as the caller's choice. It is True after
        ''' any call to the shadowed UseDefaultCredentials setter, and True after construction
        ''' unless the configured endpoint is a localhost address. The Url setter only resets
        ''' credentials while this flag is False.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            ' The base constructor must run before Url is assigned, so that the shadowed Url
            ' setter below reads a base Url that has not been set yet.
            MyBase.New
            ' Assigns through the shadowed setter. With no earlier address,
            ' IsLocalFileSystemWebService(MyBase.Url) returns False, so the setter only stores the
            ' value and leaves credentials untouched.
            Me.Url = Global.ZalveLio.My.MySettings.Default.ZalveLio_WebServiceRAMQ_Insc_InscrPersAssuGmf
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Going through the shadowed property sets the flag to True as a side effect,
                ' which is why the next line must follow it.
                Me.UseDefaultCredentials = true
                ' Resets the flag that the previous line just set, marking these credentials as
                ' automatic. If the two lines were swapped or this one removed, a later move to a
                ' non-local Url would keep default credentials on.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a non-local endpoint the default credential setting is treated as chosen, so
                ' later Url changes never touch it unless the caller sets UseDefaultCredentials
                ' themselves.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base Url so that every assignment, the constructor's included, passes
        ''' through the credential check in the setter.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly, not the shadowed one, so the flag stays
                    ' False. A later move back to localhost does not turn credentials on again,
                    ' because only the constructor does that.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The new address is stored after the check, since the check has to read the old
                ' address from MyBase.Url first.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property so that any explicit assignment by a caller is remembered and
        ''' protected from the automatic reset in the Url setter.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Marks the value as the caller's choice. From here on, Url changes never override
                ' it, even one from a local to a non-local address.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event InscrirePersAssuGmfCompleted As InscrirePersAssuGmfCompletedEventHandler
        
        '''<remarks/>
        Public Event ConfirmerInscriptionPersAssuGmfCompleted As ConfirmerInscriptionPersAssuGmfCompletedEventHandler
        
        '''<remarks/>
        Public Event ConfirmerInscriptionPersAssuGmf1Completed As ConfirmerInscriptionPersAssuGmf1CompletedEventHandler
        
        '''<remarks/>
        Public Event AnnulerInscriptionPersAssuGmfCompleted As AnnulerInscriptionPersAssuGmfCompletedEventHandler
        
        '''<remarks/>
        Public Event AnnulerInscriptionPersAssuGmf1Completed As AnnulerInscriptionPersAssuGmf1CompletedEventHandler
        
        '''<remarks/>
        Public Event RegenererFormulairePersAssuGmfCompleted As RegenererFormulairePersAssuGmfCompletedEventHandler
        
        '''<remarks/>
        Public Event RegenererFormulairePersAssuGmf1Completed As RegenererFormulairePersAssuGmf1CompletedEventHandler
        
        '''<remarks/>
        Public Event ObtenirListePersAssuGmfCompleted As ObtenirListePersAssuGmfCompletedEventHandler
        
        '''<remarks/>
        Public Event ModifierInscriptionPersAssuGmfCompleted As ModifierInscriptionPersAssuGmfCompletedEventHandler
        
        '''<remarks/>
        Public Event ModifierInscriptionPersAssuGmf1Completed As ModifierInscriptionPersAssuGmf1CompletedEventHandler
        
        '''<remarks/>
        Public Event DesinscrirePersAssuGmfCompleted As DesinscrirePersAssuGmfCompletedEventHandler
        
        '''<remarks/>
        Public Event DesinscrirePersAssuGmf1Completed As DesinscrirePersAssuGmf1CompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RAMQ.GM.GMB1_InscrPersAssuExt_ws/InscrPersAssu/InscrirePersAssuGm"& _ 
            "f", RequestNamespace:="http://tempuri.org/RAMQ.GM.GMB1_InscrPersAssuExt_ws/InscrPersAssu", ResponseNamespace:="http://tempuri.org/RAMQ.GM.GMB1_InscrPersAssuExt_ws/InscrPersAssu", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub InscrirePersAssuGmf(ByVal _strIdUtilisateur As String, ByRef _strMessage As String)
            ' Invoke sends the two arguments in the order of the array, which must match the order
            ' of the service's parameters. The array it returns holds only the response values, so
            ' the updated _strMessage arrives at index 0 even though it was sent second. A SOAP
            ' fault or transport error comes back as an exception from Invoke, and the ByRef
            ' argument is then left unchanged.
            Dim results() As Object = Me.Invoke("InscrirePersAssuGmf", New Object() {_strIdUtilisateur, _strMessage})
            ' Overwrites the caller's variable with the service's reply. With Option Strict Off,
            ' CType leaves a Nothing element as Nothing and throws on a non-string value.
            _strMessage = CType(results(0),String)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub InscrirePersAssuGmfAsync(ByVal _strIdUtilisateur As String, ByVal _strMessage As String)
            ' Passing Nothing as userState means completions from several calls made this way
            ' cannot be told apart by state, and CancelAsync can only target them with Nothing
            ' too.
            Me.InscrirePersAssuGmfAsync(_strIdUtilisateur, _strMessage, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub InscrirePersAssuGmfAsync(ByVal _strIdUtilisateur As String, ByVal _strMessage As String, ByVal userState As Object)
            ' Creates the callback on the first asynchronous call only. After that the cached
            ' delegate is reused, so building it once per instance is enough.
            If (Me.InscrirePersAssuGmfOperationCompleted Is Nothing) Then
                Me.InscrirePersAssuGmfOperationCompleted = AddressOf Me.OnInscrirePersAssuGmfOperationCompleted
            End If
            ' Returns at once. _strMessage is passed ByVal here, so the reply never changes the
            ' caller's variable and is only available through the _strMessage property of the
            ' event args. The base class rejects a second pending call that reuses the same
            ' userState.
            Me.InvokeAsync("InscrirePersAssuGmf", New Object() {_strIdUtilisateur, _strMessage}, Me.InscrirePersAssuGmfOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs through the SendOrPostCallback that InvokeAsync was given, once per completed,
        ''' failed or cancelled call. arg is the base class's InvokeCompletedEventArgs, passed as
        ''' Object because of the callback's signature.
        ''' </summary>
        Private Sub OnInscrirePersAssuGmfOperationCompleted(ByVal arg As Object)
            ' InscrirePersAssuGmfCompletedEvent is the hidden field behind the event in Visual
            ' Basic. When nobody has subscribed it is Nothing, and the result is quietly dropped.
            If (Not (Me.InscrirePersAssuGmfCompletedEvent) Is Nothing) Then
                ' The cast cannot fail for callbacks that came from InvokeAsync above, because the
                ' base class always passes this type to the callback.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed event args keep the raw results array and expose _strMessage. An error
                ' or cancellation is carried along and only surfaces when a handler reads that
                ' property.
                RaiseEvent InscrirePersAssuGmfCompleted(Me, New InscrirePersAssuGmfCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RAMQ.GM.GMB1_InscrPersAssuExt_ws/InscrPersAssu/ConfirmerInscript"& _ 
            "ionPersAssuGmf", RequestNamespace:="http://tempuri.org/RAMQ.GM.GMB1_InscrPersAssuExt_ws/InscrPersAssu", ResponseNamespace:="http://tempuri.org/RAMQ.GM.GMB1_InscrPersAssuExt_ws/InscrPersAssu", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub ConfirmerInscriptionPersAssuGmf(ByVal _strNoGmf As String, ByVal _strIdUtilisateur As String, ByVal _strNamPersAssu As String, ByRef _strMessage As String)
            ' Four arguments are sent in service order, with _strMessage last at index 3. The
            ' reply array still carries the returned message at index 0, because only output
            ' values come back.
            Dim results() As Object = Me.Invoke("ConfirmerInscriptionPersAssuGmf", New Object() {_strNoGmf, _strIdUtilisateur, _strNamPersAssu, _strMessage})
            ' Copies the reply into the caller's ByRef argument. If Invoke threw, this line never
            ' runs and the variable keeps its old value.
            _strMessage = CType(results(0),String)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ConfirmerInscriptionPersAssuGmfAsync(ByVal _strNoGmf As String, ByVal _strIdUtilisateur As String, ByVal _strNamPersAssu As String, ByVal _strMessage As String)
            ' Convenience overload that forwards with a Nothing userState.
            Me.ConfirmerInscriptionPersAssuGmfAsync(_strNoGmf, _strIdUtilisateur, _strNamPersAssu, _strMessage, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ConfirmerInscriptionPersAssuGmfAsync(ByVal _strNoGmf As String, ByVal _strIdUtilisateur As String, ByVal _strNamPersAssu As String, ByVal _strMessage As String, ByVal userState As Object)
            ' Creates the completion callback for this operation once and then keeps it in its own
            ' field, separate from the five-parameter overload's field.
            If (Me.ConfirmerInscriptionPersAssuGmfOperationCompleted Is Nothing) Then
                Me.ConfirmerInscriptionPersAssuGmfOperationCompleted = AddressOf Me.OnConfirmerInscriptionPersAssuGmfOperationCompleted
            End If
            ' Starts the call and returns without waiting. The outcome arrives only through
            ' ConfirmerInscriptionPersAssuGmfCompleted, via the callback passed here.
            Me.InvokeAsync("ConfirmerInscriptionPersAssuGmf", New Object() {_strNoGmf, _strIdUtilisateur, _strNamPersAssu, _strMessage}, Me.ConfirmerInscriptionPersAssuGmfOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the base completion into the typed ConfirmerInscriptionPersAssuGmfCompleted event.
        ''' It does nothing when that event has no handlers.
        ''' </summary>
        Private Sub OnConfirmerInscriptionPersAssuGmfOperationCompleted(ByVal arg As Object)
            If (Not (Me.ConfirmerInscriptionPersAssuGmfCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed through unchanged. userState
                ' lets a handler match this event to the call that started it.
                RaiseEvent ConfirmerInscriptionPersAssuGmfCompleted(Me, New ConfirmerInscriptionPersAssuGmfCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RAMQ.GM.GMB1_InscrPersAssuExt_ws/InscrPersAssu/ConfirmerInscript"& _ 
            "ionPersAssuGmfNouveauNe", RequestElementName:="ConfirmerInscriptionPersAssuGmfNouveauNe", RequestNamespace:="http://tempuri.org/RAMQ.GM.GMB1_InscrPersAssuExt_ws/InscrPersAssu", ResponseElementName:="ConfirmerInscriptionPersAssuGmfNouveauNeResponse", ResponseNamespace:="http://tempuri.org/RAMQ.GM.GMB1_InscrPersAssuExt_ws/InscrPersAssu", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         System.Web.Services.WebMethodAttribute(MessageName:="ConfirmerInscriptionPersAssuGmf1")>  _
        Public Sub ConfirmerInscriptionPersAssuGmf(ByVal _strNoGmf As String, ByVal _strIdUtilisateur As String, ByVal _strPrenomPersAssu As String, ByVal _strNamParent As String, ByRef _strMessage As String)
            ' Overloads the four-parameter method under the same .NET name. The WebMethod
            ' MessageName makes the base class look it up as ConfirmerInscriptionPersAssuGmf1, and
            ' the SOAP attribute sends it with the ConfirmerInscriptionPersAssuGmfNouveauNe action
            ' and request element. The name string passed here must match that MessageName, or
            ' Invoke cannot find the method's metadata.
            Dim results() As Object = Me.Invoke("ConfirmerInscriptionPersAssuGmf1", New Object() {_strNoGmf, _strIdUtilisateur, _strPrenomPersAssu, _strNamParent, _strMessage})
            ' Index 0 is again the returned message. The five request arguments only set the order
            ' on the wire, not the order of the reply.
            _strMessage = CType(results(0),String)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ConfirmerInscriptionPersAssuGmf1Async(ByVal _strNoGmf As String, ByVal _strIdUtilisateur As String, ByVal _strPrenomPersAssu As String, ByVal _strNamParent As String, ByVal _strMessage As String)
            ' A .NET overload cannot be told apart from the other one by name for asynchronous
            ' use, so this variant takes the distinct name ConfirmerInscriptionPersAssuGmf1Async.
            ' It forwards with a Nothing userState.
            Me.ConfirmerInscriptionPersAssuGmf1Async(_strNoGmf, _strIdUtilisateur, _strPrenomPersAssu, _strNamParent, _strMessage, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ConfirmerInscriptionPersAssuGmf1Async(ByVal _strNoGmf As String, ByVal _strIdUtilisateur As String, ByVal _strPrenomPersAssu As String, ByVal _strNamParent As String, ByVal _strMessage As String, ByVal userState As Object)
            ' Uses the callback field with the 1 suffix, so this overload's completions never go
            ' to the four-parameter overload's handlers.
            If (Me.ConfirmerInscriptionPersAssuGmf1OperationCompleted Is Nothing) Then
                Me.ConfirmerInscriptionPersAssuGmf1OperationCompleted = AddressOf Me.OnConfirmerInscriptionPersAssuGmf1OperationCompleted
            End If
            ' The message name string must match the one used in the synchronous call. The
            ' arguments go in the same five-element order.
            Me.InvokeAsync("ConfirmerInscriptionPersAssuGmf1", New Object() {_strNoGmf, _strIdUtilisateur, _strPrenomPersAssu, _strNamParent, _strMessage}, Me.ConfirmerInscriptionPersAssuGmf1OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises ConfirmerInscriptionPersAssuGmf1Completed only when it has at least one handler.
        ''' Otherwise the completion is discarded.
        ''' </summary>
        Private Sub OnConfirmerInscriptionPersAssuGmf1OperationCompleted(ByVal arg As Object)
            If (Not (Me.ConfirmerInscriptionPersAssuGmf1CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the raw completion in the 1-suffixed event-args type, whose _strMessage
                ' reads index 0 of the results.
                RaiseEvent ConfirmerInscriptionPersAssuGmf1Completed(Me, New ConfirmerInscriptionPersAssuGmf1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RAMQ.GM.GMB1_InscrPersAssuExt_ws/InscrPersAssu/AnnulerInscripti"& _ 
            "onPersAssuGmf", RequestNamespace:="http://tempuri.org/RAMQ.GM.GMB1_InscrPersAssuExt_ws/InscrPersAssu", ResponseNamespace:="http://tempuri.org/RAMQ.GM.GMB1_InscrPersAssuExt_ws/InscrPersAssu", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub AnnulerInscriptionPersAssuGmf(ByVal _strNoGmf As String, ByVal _strIdUtilisateur As String, ByVal _strNamPersAssu As String, ByRef _strMessage As String)
            ' Sends four arguments with _strMessage at index 3. The reply array holds only the
            ' returned message, at index 0.
            Dim results() As Object = Me.Invoke("AnnulerInscriptionPersAssuGmf", New Object() {_strNoGmf, _strIdUtilisateur, _strNamPersAssu, _strMessage})
            ' Writes the reply back through the ByRef parameter. This line is the only way the
            ' synchronous caller sees the service's message.
            _strMessage = CType(results(0),String)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub AnnulerInscriptionPersAssuGmfAsync(ByVal _strNoGmf As String, ByVal _strIdUtilisateur As String, ByVal _strNamPersAssu As String, ByVal _strMessage As String)
            ' Forwards to the full overload with Nothing as userState.
            Me.AnnulerInscriptionPersAssuGmfAsync(_strNoGmf, _strIdUtilisateur, _strNamPersAssu, _strMessage, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub AnnulerInscriptionPersAssuGmfAsync(ByVal _strNoGmf As String, ByVal _strIdUtilisateur As String, ByVal _strNamPersAssu As String, ByVal _strMessage As String, ByVal userState As Object)
            ' Creates this operation's callback only once, on first use.
            If (Me.AnnulerInscriptionPersAssuGmfOperationCompleted Is Nothing) Then
                Me.AnnulerInscriptionPersAssuGmfOperationCompleted = AddressOf Me.OnAnnulerInscriptionPersAssuGmfOperationCompleted
            End If
            ' Non-blocking call. A handler on AnnulerInscriptionPersAssuGmfCompleted reads the
            ' reply from the event args rather than from the ByVal _strMessage passed here.
            Me.InvokeAsync("AnnulerInscriptionPersAssuGmf", New Object() {_strNoGmf, _strIdUtilisateur, _strNamPersAssu, _strMessage}, Me.AnnulerInscriptionPersAssuGmfOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Called through the cached callback when the base class finishes the request, whatever
        ''' the outcome.
        ''' </summary>
        Private Sub OnAnnulerInscriptionPersAssuGmfOperationCompleted(ByVal arg As Object)
            If (Not (Me.AnnulerInscriptionPersAssuGmfCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the error and cancellation state along unchanged. A handler should check
                ' Error or Cancelled before reading _strMessage, because that property throws in
                ' either case.
                RaiseEvent AnnulerInscriptionPersAssuGmfCompleted(Me, New AnnulerInscriptionPersAssuGmfCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RAMQ.GM.GMB1_InscrPersAssuExt_ws/InscrPersAssu/AnnulerInscripti"& _ 
            "onPersAssuGmfNouveauNe", RequestElementName:="AnnulerInscriptionPersAssuGmfNouveauNe", RequestNamespace:="http://tempuri.org/RAMQ.GM.GMB1_InscrPersAssuExt_ws/InscrPersAssu", ResponseElementName:="AnnulerInscriptionPersAssuGmfNouveauNeResponse", ResponseNamespace:="http://tempuri.org/RAMQ.GM.GMB1_InscrPersAssuExt_ws/InscrPersAssu", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         System.Web.Services.WebMethodAttribute(MessageName:="AnnulerInscriptionPersAssuGmf1")>  _
        Public Sub AnnulerInscriptionPersAssuGmf(ByVal _strNoGmf As String, ByVal _strIdUtilisateur As String, ByVal _strPrenomPersAssu As String, ByVal _strNamParent As String, ByRef _strMessage As String)
            ' Uses the 1 message name, matching the WebMethod attribute above. The request goes
            ' out as AnnulerInscriptionPersAssuGmfNouveauNe, with five parameters in this order.
            Dim results() As Object = Me.Invoke("AnnulerInscriptionPersAssuGmf1", New Object() {_strNoGmf, _strIdUtilisateur, _strPrenomPersAssu, _strNamParent, _strMessage})
            ' Reads the returned message from position 0 of the reply.
            _strMessage = CType(results(0),String)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub AnnulerInscriptionPersAssuGmf1Async(ByVal _strNoGmf As String, ByVal _strIdUtilisateur As String, ByVal _strPrenomPersAssu As String, ByVal _strNamParent As String, ByVal _strMessage As String)
            ' Forwards with Nothing as userState. Callers who need to cancel or match completions
            ' should use the next overload.
            Me.AnnulerInscriptionPersAssuGmf1Async(_strNoGmf, _strIdUtilisateur, _strPrenomPersAssu, _strNamParent, _strMessage, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub AnnulerInscriptionPersAssuGmf1Async(ByVal _strNoGmf As String, ByVal _strIdUtilisateur As String, ByVal _strPrenomPersAssu As String, ByVal _strNamParent As String, ByVal _strMessage As String, ByVal userState As Object)
            ' Caches this overload's callback in the 1-suffixed field, separate from the
            ' four-parameter overload's callback.
            If (Me.AnnulerInscriptionPersAssuGmf1OperationCompleted Is Nothing) Then
                Me.AnnulerInscriptionPersAssuGmf1OperationCompleted = AddressOf Me.OnAnnulerInscriptionPersAssuGmf1OperationCompleted
            End If
            ' Starts the five-argument request and returns at once. The result comes back only
            ' through AnnulerInscriptionPersAssuGmf1Completed.
            Me.InvokeAsync("AnnulerInscriptionPersAssuGmf1", New Object() {_strNoGmf, _strIdUtilisateur, _strPrenomPersAssu, _strNamParent, _strMessage}, Me.AnnulerInscriptionPersAssuGmf1OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the base completion into the 1-suffixed event. It does nothing when no handler is
        ''' attached.
        ''' </summary>
        Private Sub OnAnnulerInscriptionPersAssuGmf1OperationCompleted(ByVal arg As Object)
            If (Not (Me.AnnulerInscriptionPersAssuGmf1CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds the typed args with the raw results array. The reply stays unread until a
                ' handler reads the property.
                RaiseEvent AnnulerInscriptionPersAssuGmf1Completed(Me, New AnnulerInscriptionPersAssuGmf1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RAMQ.GM.GMB1_InscrPersAssuExt_ws/InscrPersAssu/RegenererFormulai"& _ 
            "rePersAssuGmf", RequestNamespace:="http://tempuri.org/RAMQ.GM.GMB1_InscrPersAssuExt_ws/InscrPersAssu", ResponseNamespace:="http://tempuri.org/RAMQ.GM.GMB1_InscrPersAssuExt_ws/InscrPersAssu", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub RegenererFormulairePersAssuGmf(ByVal _strNoGmf As String, ByVal _strIdUtilisateur As String, ByVal _strNamPersAssu As String, ByRef _strMessage As String)
            ' Four-argument request. As in every blocking method here, the array order must match
            ' the service's parameter order, and the reply array puts the returned message first.
            Dim results() As Object = Me.Invoke("RegenererFormulairePersAssuGmf", New Object() {_strNoGmf, _strIdUtilisateur, _strNamPersAssu, _strMessage})
            ' Returns the service's message to the caller through the ByRef argument.
            _strMessage = CType(results(0),String)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub RegenererFormulairePersAssuGmfAsync(ByVal _strNoGmf As String, ByVal _strIdUtilisateur As String, ByVal _strNamPersAssu As String, ByVal _strMessage As String)
            ' Forwards with a Nothing userState.
            Me.RegenererFormulairePersAssuGmfAsync(_strNoGmf, _strIdUtilisateur, _strNamPersAssu, _strMessage, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub RegenererFormulairePersAssuGmfAsync(ByVal _strNoGmf As String, ByVal _strIdUtilisateur As String, ByVal _strNamPersAssu As String, ByVal _strMessage As String, ByVal userState As Object)
            ' Creates and caches this operation's completion callback the first time it is needed.
            If (Me.RegenererFormulairePersAssuGmfOperationCompleted Is Nothing) Then
                Me.RegenererFormulairePersAssuGmfOperationCompleted = AddressOf Me.OnRegenererFormulairePersAssuGmfOperationCompleted
            End If
            ' Returns before the service answers. The caller's _strMessage is only sent, never
            ' updated.
            Me.InvokeAsync("RegenererFormulairePersAssuGmf", New Object() {_strNoGmf, _strIdUtilisateur, _strNamPersAssu, _strMessage}, Me.RegenererFormulairePersAssuGmfOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for RegenererFormulairePersAssuGmf. It raises the typed event only
        ''' when that event has subscribers.
        ''' </summary>
        Private Sub OnRegenererFormulairePersAssuGmfOperationCompleted(ByVal arg As Object)
            If (Not (Me.RegenererFormulairePersAssuGmfCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Repackages the base args so handlers get a _strMessage property typed as String.
                RaiseEvent RegenererFormulairePersAssuGmfCompleted(Me, New RegenererFormulairePersAssuGmfCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RAMQ.GM.GMB1_InscrPersAssuExt_ws/InscrPersAssu/RegenererFormulai"& _ 
            "rePersAssuGmfNouveauNe", RequestElementName:="RegenererFormulairePersAssuGmfNouveauNe", RequestNamespace:="http://tempuri.org/RAMQ.GM.GMB1_InscrPersAssuExt_ws/InscrPersAssu", ResponseElementName:="RegenererFormulairePersAssuGmfNouveauNeResponse", ResponseNamespace:="http://tempuri.org/RAMQ.GM.GMB1_InscrPersAssuExt_ws/InscrPersAssu", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         System.Web.Services.WebMethodAttribute(MessageName:="RegenererFormulairePersAssuGmf1")>  _
        Public Sub RegenererFormulairePersAssuGmf(ByVal _strNoGmf As String, ByVal _strIdUtilisateur As String, ByVal _strPrenomPersAssu As String, ByVal _strNamParent As String, ByRef _strMessage As String)
            ' The 1 overload, invoked by its MessageName and sent with the NouveauNe action and
            ' element names. The five arguments keep the order of the method's parameters.
            Dim results() As Object = Me.Invoke("RegenererFormulairePersAssuGmf1", New Object() {_strNoGmf, _strIdUtilisateur, _strPrenomPersAssu, _strNamParent, _strMessage})
            ' The reply's first element is the updated message.
            _strMessage = CType(results(0),String)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub RegenererFormulairePersAssuGmf1Async(ByVal _strNoGmf As String, ByVal _strIdUtilisateur As String, ByVal _strPrenomPersAssu As String, ByVal _strNamParent As String, ByVal _strMessage As String)
            ' Forwards with Nothing as userState.
            Me.RegenererFormulairePersAssuGmf1Async(_strNoGmf, _strIdUtilisateur, _strPrenomPersAssu, _strNamParent, _strMessage, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub RegenererFormulairePersAssuGmf1Async(ByVal _strNoGmf As String, ByVal _strIdUtilisateur As String, ByVal _strPrenomPersAssu As String, ByVal _strNamParent As String, ByVal _strMessage As String, ByVal userState As Object)
            ' Uses its own callback field, so completions of the two Regenerer overloads stay on
            ' separate events.
            If (Me.RegenererFormulairePersAssuGmf1OperationCompleted Is Nothing) Then
                Me.RegenererFormulairePersAssuGmf1OperationCompleted = AddressOf Me.OnRegenererFormulairePersAssuGmf1OperationCompleted
            End If
            ' Non-blocking call under the 1 message name. The reply is read from the Completed
            ' event args.
            Me.InvokeAsync("RegenererFormulairePersAssuGmf1", New Object() {_strNoGmf, _strIdUtilisateur, _strPrenomPersAssu, _strNamParent, _strMessage}, Me.RegenererFormulairePersAssuGmf1OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises RegenererFormulairePersAssuGmf1Completed only when a handler is attached.
        ''' </summary>
        Private Sub OnRegenererFormulairePersAssuGmf1OperationCompleted(ByVal arg As Object)
            If (Not (Me.RegenererFormulairePersAssuGmf1CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event args class checks for errors or cancellation before handing out the
                ' message.
                RaiseEvent RegenererFormulairePersAssuGmf1Completed(Me, New RegenererFormulairePersAssuGmf1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RAMQ.GM.GMB1_InscrPersAssuExt_ws/InscrPersAssu/ObtenirListePers"& _ 
            "AssuGmf", RequestNamespace:="http://tempuri.org/RAMQ.GM.GMB1_InscrPersAssuExt_ws/InscrPersAssu", ResponseNamespace:="http://tempuri.org/RAMQ.GM.GMB1_InscrPersAssuExt_ws/InscrPersAssu", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub ObtenirListePersAssuGmf(ByVal _strNoGmf As String, ByVal _strIdUtilisateur As String, ByRef _strMessage As String)
            ' Three-argument request with _strMessage at index 2. The reply puts the returned
            ' message at index 0.
            Dim results() As Object = Me.Invoke("ObtenirListePersAssuGmf", New Object() {_strNoGmf, _strIdUtilisateur, _strMessage})
            ' The only value this operation returns is the string written back here.
            _strMessage = CType(results(0),String)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ObtenirListePersAssuGmfAsync(ByVal _strNoGmf As String, ByVal _strIdUtilisateur As String, ByVal _strMessage As String)
            ' Forwards with a Nothing userState.
            Me.ObtenirListePersAssuGmfAsync(_strNoGmf, _strIdUtilisateur, _strMessage, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ObtenirListePersAssuGmfAsync(ByVal _strNoGmf As String, ByVal _strIdUtilisateur As String, ByVal _strMessage As String, ByVal userState As Object)
            ' Creates this operation's callback on first use.
            If (Me.ObtenirListePersAssuGmfOperationCompleted Is Nothing) Then
                Me.ObtenirListePersAssuGmfOperationCompleted = AddressOf Me.OnObtenirListePersAssuGmfOperationCompleted
            End If
            ' Returns at once. The reply is delivered through ObtenirListePersAssuGmfCompleted.
            Me.InvokeAsync("ObtenirListePersAssuGmf", New Object() {_strNoGmf, _strIdUtilisateur, _strMessage}, Me.ObtenirListePersAssuGmfOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback that turns the raw args into the typed list event.
        ''' </summary>
        Private Sub OnObtenirListePersAssuGmfOperationCompleted(ByVal arg As Object)
            If (Not (Me.ObtenirListePersAssuGmfCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results index 0, read later through _strMessage, holds the returned string.
                RaiseEvent ObtenirListePersAssuGmfCompleted(Me, New ObtenirListePersAssuGmfCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RAMQ.GM.GMB1_InscrPersAssuExt_ws/InscrPersAssu/ModifierInscript"& _ 
            "ionPersAssuGmf", RequestNamespace:="http://tempuri.org/RAMQ.GM.GMB1_InscrPersAssuExt_ws/InscrPersAssu", ResponseNamespace:="http://tempuri.org/RAMQ.GM.GMB1_InscrPersAssuExt_ws/InscrPersAssu", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub ModifierInscriptionPersAssuGmf(ByVal _strNoGmf As String, ByVal _strIdUtilisateur As String, ByVal _strNamPersAssu As String, ByVal _strTypChang As String, ByRef _strMessage As String)
            ' Five-argument request that adds _strTypChang before _strMessage. Changing the order
            ' or count of these elements would misalign them with the service's parameters.
            Dim results() As Object = Me.Invoke("ModifierInscriptionPersAssuGmf", New Object() {_strNoGmf, _strIdUtilisateur, _strNamPersAssu, _strTypChang, _strMessage})
            ' Copies the reply at index 0 back to the caller.
            _strMessage = CType(results(0),String)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ModifierInscriptionPersAssuGmfAsync(ByVal _strNoGmf As String, ByVal _strIdUtilisateur As String, ByVal _strNamPersAssu As String, ByVal _strTypChang As String, ByVal _strMessage As String)
            ' Forwards with Nothing as userState.
            Me.ModifierInscriptionPersAssuGmfAsync(_strNoGmf, _strIdUtilisateur, _strNamPersAssu, _strTypChang, _strMessage, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ModifierInscriptionPersAssuGmfAsync(ByVal _strNoGmf As String, ByVal _strIdUtilisateur As String, ByVal _strNamPersAssu As String, ByVal _strTypChang As String, ByVal _strMessage As String, ByVal userState As Object)
            ' Creates and caches this operation's callback once.
            If (Me.ModifierInscriptionPersAssuGmfOperationCompleted Is Nothing) Then
                Me.ModifierInscriptionPersAssuGmfOperationCompleted = AddressOf Me.OnModifierInscriptionPersAssuGmfOperationCompleted
            End If
            ' Same five values in the same order as the blocking call, sent without waiting.
            Me.InvokeAsync("ModifierInscriptionPersAssuGmf", New Object() {_strNoGmf, _strIdUtilisateur, _strNamPersAssu, _strTypChang, _strMessage}, Me.ModifierInscriptionPersAssuGmfOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises ModifierInscriptionPersAssuGmfCompleted only when someone has subscribed.
        ''' </summary>
        Private Sub OnModifierInscriptionPersAssuGmfOperationCompleted(ByVal arg As Object)
            If (Not (Me.ModifierInscriptionPersAssuGmfCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the outcome for handlers. The error, cancellation and state values pass
                ' through unchanged.
                RaiseEvent ModifierInscriptionPersAssuGmfCompleted(Me, New ModifierInscriptionPersAssuGmfCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RAMQ.GM.GMB1_InscrPersAssuExt_ws/InscrPersAssu/ModifierInscript"& _ 
            "ionPersAssuGmfNouveauNe", RequestElementName:="ModifierInscriptionPersAssuGmfNouveauNe", RequestNamespace:="http://tempuri.org/RAMQ.GM.GMB1_InscrPersAssuExt_ws/InscrPersAssu", ResponseElementName:="ModifierInscriptionPersAssuGmfNouveauNeResponse", ResponseNamespace:="http://tempuri.org/RAMQ.GM.GMB1_InscrPersAssuExt_ws/InscrPersAssu", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         System.Web.Services.WebMethodAttribute(MessageName:="ModifierInscriptionPersAssuGmf1")>  _
        Public Sub ModifierInscriptionPersAssuGmf(ByVal _strNoGmf As String, ByVal _strIdUtilisateur As String, ByVal _strPrenomPersAssu As String, ByVal _strNamParent As String, ByVal _strTypChang As String, ByRef _strMessage As String)
            ' Six-argument 1 overload. The request goes out under
            ' ModifierInscriptionPersAssuGmfNouveauNe, and Invoke finds the method by its
            ' MessageName ModifierInscriptionPersAssuGmf1.
            Dim results() As Object = Me.Invoke("ModifierInscriptionPersAssuGmf1", New Object() {_strNoGmf, _strIdUtilisateur, _strPrenomPersAssu, _strNamParent, _strTypChang, _strMessage})
            ' Even with six request values, the returned message sits at index 0 of the reply.
            _strMessage = CType(results(0),String)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ModifierInscriptionPersAssuGmf1Async(ByVal _strNoGmf As String, ByVal _strIdUtilisateur As String, ByVal _strPrenomPersAssu As String, ByVal _strNamParent As String, ByVal _strTypChang As String, ByVal _strMessage As String)
            ' Forwards with a Nothing userState.
            Me.ModifierInscriptionPersAssuGmf1Async(_strNoGmf, _strIdUtilisateur, _strPrenomPersAssu, _strNamParent, _strTypChang, _strMessage, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ModifierInscriptionPersAssuGmf1Async(ByVal _strNoGmf As String, ByVal _strIdUtilisateur As String, ByVal _strPrenomPersAssu As String, ByVal _strNamParent As String, ByVal _strTypChang As String, ByVal _strMessage As String, ByVal userState As Object)
            ' Keeps this overload's callback apart from the five-parameter overload's callback.
            If (Me.ModifierInscriptionPersAssuGmf1OperationCompleted Is Nothing) Then
                Me.ModifierInscriptionPersAssuGmf1OperationCompleted = AddressOf Me.OnModifierInscriptionPersAssuGmf1OperationCompleted
            End If
            ' Starts the six-argument call. The outcome reaches only
            ' ModifierInscriptionPersAssuGmf1Completed.
            Me.InvokeAsync("ModifierInscriptionPersAssuGmf1", New Object() {_strNoGmf, _strIdUtilisateur, _strPrenomPersAssu, _strNamParent, _strTypChang, _strMessage}, Me.ModifierInscriptionPersAssuGmf1OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for the 1 overload. It drops the result when no handler is attached.
        ''' </summary>
        Private Sub OnModifierInscriptionPersAssuGmf1OperationCompleted(ByVal arg As Object)
            If (Not (Me.ModifierInscriptionPersAssuGmf1CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds the typed args from the raw completion.
                RaiseEvent ModifierInscriptionPersAssuGmf1Completed(Me, New ModifierInscriptionPersAssuGmf1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RAMQ.GM.GMB1_InscrPersAssuExt_ws/InscrPersAssu/DesinscrirePersA"& _ 
            "ssuGmf", RequestNamespace:="http://tempuri.org/RAMQ.GM.GMB1_InscrPersAssuExt_ws/InscrPersAssu", ResponseNamespace:="http://tempuri.org/RAMQ.GM.GMB1_InscrPersAssuExt_ws/InscrPersAssu", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub DesinscrirePersAssuGmf(ByVal _strNoGmf As String, ByVal _strIdUtilisateur As String, ByVal _strNamPersAssu As String, ByVal _strRaison As String, ByVal _strDatDesinscr As String, ByRef _strMessage As String)
            ' Six-argument request. _strRaison and _strDatDesinscr are both passed as strings, so
            ' any formatting they need happens in the caller before this call. The returned
            ' message comes back at index 0.
            Dim results() As Object = Me.Invoke("DesinscrirePersAssuGmf", New Object() {_strNoGmf, _strIdUtilisateur, _strNamPersAssu, _strRaison, _strDatDesinscr, _strMessage})
            ' Writes the reply into the caller's ByRef argument.
            _strMessage = CType(results(0),String)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DesinscrirePersAssuGmfAsync(ByVal _strNoGmf As String, ByVal _strIdUtilisateur As String, ByVal _strNamPersAssu As String, ByVal _strRaison As String, ByVal _strDatDesinscr As String, ByVal _strMessage As String)
            ' Forwards with Nothing as userState.
            Me.DesinscrirePersAssuGmfAsync(_strNoGmf, _strIdUtilisateur, _strNamPersAssu, _strRaison, _strDatDesinscr, _strMessage, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DesinscrirePersAssuGmfAsync(ByVal _strNoGmf As String, ByVal _strIdUtilisateur As String, ByVal _strNamPersAssu As String, ByVal _strRaison As String, ByVal _strDatDesinscr As String, ByVal _strMessage As String, ByVal userState As Object)
            ' Creates this operation's callback once and keeps it in the unsuffixed field.
            If (Me.DesinscrirePersAssuGmfOperationCompleted Is Nothing) Then
                Me.DesinscrirePersAssuGmfOperationCompleted = AddressOf Me.OnDesinscrirePersAssuGmfOperationCompleted
            End If
            ' Non-blocking form. The caller's _strMessage is sent but never updated.
            Me.InvokeAsync("DesinscrirePersAssuGmf", New Object() {_strNoGmf, _strIdUtilisateur, _strNamPersAssu, _strRaison, _strDatDesinscr, _strMessage}, Me.DesinscrirePersAssuGmfOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for DesinscrirePersAssuGmf, called once per finished call.
        ''' </summary>
        Private Sub OnDesinscrirePersAssuGmfOperationCompleted(ByVal arg As Object)
            If (Not (Me.DesinscrirePersAssuGmfCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises the typed event. A handler reading _strMessage after a failure gets an
                ' exception, not a value.
                RaiseEvent DesinscrirePersAssuGmfCompleted(Me, New DesinscrirePersAssuGmfCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RAMQ.GM.GMB1_InscrPersAssuExt_ws/InscrPersAssu/DesinscrirePersA"& _ 
            "ssuGmfNouveauNe", RequestElementName:="DesinscrirePersAssuGmfNouveauNe", RequestNamespace:="http://tempuri.org/RAMQ.GM.GMB1_InscrPersAssuExt_ws/InscrPersAssu", ResponseElementName:="DesinscrirePersAssuGmfNouveauNeResponse", ResponseNamespace:="http://tempuri.org/RAMQ.GM.GMB1_InscrPersAssuExt_ws/InscrPersAssu", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         System.Web.Services.WebMethodAttribute(MessageName:="DesinscrirePersAssuGmf1")>  _
        Public Sub DesinscrirePersAssuGmf(ByVal _strNoGmf As String, ByVal _strIdUtilisateur As String, ByVal _strPrenomPersAssu As String, ByVal _strNamParent As String, ByVal _strRaison As String, ByVal _strDatDesinscr As String, ByRef _strMessage As String)
            ' The largest request, with seven values and _strMessage last at index 6. It is sent
            ' under the NouveauNe names, and the reply still puts the message at index 0.
            Dim results() As Object = Me.Invoke("DesinscrirePersAssuGmf1", New Object() {_strNoGmf, _strIdUtilisateur, _strPrenomPersAssu, _strNamParent, _strRaison, _strDatDesinscr, _strMessage})
            ' Returns the service's message to the caller.
            _strMessage = CType(results(0),String)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DesinscrirePersAssuGmf1Async(ByVal _strNoGmf As String, ByVal _strIdUtilisateur As String, ByVal _strPrenomPersAssu As String, ByVal _strNamParent As String, ByVal _strRaison As String, ByVal _strDatDesinscr As String, ByVal _strMessage As String)
            ' Forwards with a Nothing userState.
            Me.DesinscrirePersAssuGmf1Async(_strNoGmf, _strIdUtilisateur, _strPrenomPersAssu, _strNamParent, _strRaison, _strDatDesinscr, _strMessage, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DesinscrirePersAssuGmf1Async(ByVal _strNoGmf As String, ByVal _strIdUtilisateur As String, ByVal _strPrenomPersAssu As String, ByVal _strNamParent As String, ByVal _strRaison As String, ByVal _strDatDesinscr As String, ByVal _strMessage As String, ByVal userState As Object)
            ' Uses the 1-suffixed callback field for this overload.
            If (Me.DesinscrirePersAssuGmf1OperationCompleted Is Nothing) Then
                Me.DesinscrirePersAssuGmf1OperationCompleted = AddressOf Me.OnDesinscrirePersAssuGmf1OperationCompleted
            End If
            ' Starts the seven-argument call without blocking. The result arrives through
            ' DesinscrirePersAssuGmf1Completed.
            Me.InvokeAsync("DesinscrirePersAssuGmf1", New Object() {_strNoGmf, _strIdUtilisateur, _strPrenomPersAssu, _strNamParent, _strRaison, _strDatDesinscr, _strMessage}, Me.DesinscrirePersAssuGmf1OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for the 1 overload, the last of the twelve pairs.
        ''' </summary>
        Private Sub OnDesinscrirePersAssuGmf1OperationCompleted(ByVal arg As Object)
            If (Not (Me.DesinscrirePersAssuGmf1CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the raw outcome in the 1-suffixed args type.
                RaiseEvent DesinscrirePersAssuGmf1Completed(Me, New DesinscrirePersAssuGmf1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Cancels the pending asynchronous call started with this same userState object. That
            ' call's Completed event then reports Cancelled, and reading its _strMessage throws.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides whether an address counts as local for the credential rules. It returns True
        ''' only when the port is at least 1024 and the host is localhost, in any letter case.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A missing or empty address counts as not local. This is what lets the constructor's
            ' first Url assignment pass through, since no base address has been set yet at that
            ' point.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed address makes the Uri constructor throw, so a bad Url value
            ' fails here before it is stored.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    
    ''' <summary>
    ''' Delivers the completion of an InscrirePersAssuGmf asynchronous call. It keeps the raw
    ''' results array and exposes the returned message only after checking for errors and
    ''' cancellation.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class InscrirePersAssuGmfCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The values returned by the service, in reply order. Index 0 is the message. The array
        ''' may be Nothing when the call failed or was cancelled.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in this assembly, in practice the completion callback of the client
        ''' class, creates these args.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Reading this property is the only way to get the reply of an asynchronous call.
        ''' </summary>
        Public ReadOnly Property _strMessage() As String
            Get
                ' Throws an InvalidOperationException if the call was cancelled, or a
                ' TargetInvocationException wrapping Error if it failed. The result array is
                ' therefore read only after a successful call.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Typed completion data for the four-parameter ConfirmerInscriptionPersAssuGmf overload. It is
    ''' built only by that overload's callback.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ConfirmerInscriptionPersAssuGmfCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Guards the read with RaiseExceptionIfNecessary, then returns results index 0 as the
        ''' message.
        ''' </summary>
        Public ReadOnly Property _strMessage() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for the 1 overload of ConfirmerInscriptionPersAssuGmf. A separate type lets
    ''' each overload have its own event and handler signature.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ConfirmerInscriptionPersAssuGmf1CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Throws first on error or cancellation, then returns the reply string.
        ''' </summary>
        Public ReadOnly Property _strMessage() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for the four-parameter AnnulerInscriptionPersAssuGmf call.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class AnnulerInscriptionPersAssuGmfCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Reads index 0 only after the base class confirms the call neither failed nor was
        ''' cancelled.
        ''' </summary>
        Public ReadOnly Property _strMessage() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for the five-parameter AnnulerInscriptionPersAssuGmf overload, sent as
    ''' message AnnulerInscriptionPersAssuGmf1.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class AnnulerInscriptionPersAssuGmf1CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property _strMessage() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for the four-parameter RegenererFormulairePersAssuGmf call.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RegenererFormulairePersAssuGmfCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property _strMessage() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for RegenererFormulairePersAssuGmf1, the five-parameter overload.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RegenererFormulairePersAssuGmf1CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property _strMessage() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for ObtenirListePersAssuGmf. Like the others, it exposes only the single
    ''' returned string.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ObtenirListePersAssuGmfCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property _strMessage() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for the five-parameter ModifierInscriptionPersAssuGmf call.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ModifierInscriptionPersAssuGmfCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property _strMessage() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for the six-parameter ModifierInscriptionPersAssuGmf1 overload.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ModifierInscriptionPersAssuGmf1CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property _strMessage() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for the six-parameter DesinscrirePersAssuGmf call.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class DesinscrirePersAssuGmfCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property _strMessage() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for the seven-parameter DesinscrirePersAssuGmf1 overload.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class DesinscrirePersAssuGmf1CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' As in every args type here, an error or cancellation surfaces as an exception when this
        ''' property is read, not when the event is raised.
        ''' </summary>
        Public ReadOnly Property _strMessage() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Handler signatures, one per Completed event. sender is the client instance that made the
    ''' call, and e carries the outcome. Handlers run on whatever context the base class's
    ''' completion callback runs on.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42")>  _
    Public Delegate Sub AnnulerInscriptionPersAssuGmf1CompletedEventHandler(ByVal sender As Object, ByVal e As AnnulerInscriptionPersAssuGmf1CompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42")>  _
    Public Delegate Sub AnnulerInscriptionPersAssuGmfCompletedEventHandler(ByVal sender As Object, ByVal e As AnnulerInscriptionPersAssuGmfCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42")>  _
    Public Delegate Sub ConfirmerInscriptionPersAssuGmf1CompletedEventHandler(ByVal sender As Object, ByVal e As ConfirmerInscriptionPersAssuGmf1CompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42")>  _
    Public Delegate Sub ConfirmerInscriptionPersAssuGmfCompletedEventHandler(ByVal sender As Object, ByVal e As ConfirmerInscriptionPersAssuGmfCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42")>  _
    Public Delegate Sub DesinscrirePersAssuGmf1CompletedEventHandler(ByVal sender As Object, ByVal e As DesinscrirePersAssuGmf1CompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42")>  _
    Public Delegate Sub DesinscrirePersAssuGmfCompletedEventHandler(ByVal sender As Object, ByVal e As DesinscrirePersAssuGmfCompletedEventArgs)
    
    ''' <summary>
    ''' Signature for handlers of InscrirePersAssuGmfCompleted. Subscribing makes the completion
    ''' callback raise the event instead of dropping the result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42")>  _
    Public Delegate Sub InscrirePersAssuGmfCompletedEventHandler(ByVal sender As Object, ByVal e As InscrirePersAssuGmfCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42")>  _
    Public Delegate Sub ModifierInscriptionPersAssuGmf1CompletedEventHandler(ByVal sender As Object, ByVal e As ModifierInscriptionPersAssuGmf1CompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42")>  _
    Public Delegate Sub ModifierInscriptionPersAssuGmfCompletedEventHandler(ByVal sender As Object, ByVal e As ModifierInscriptionPersAssuGmfCompletedEventArgs)
    
    ''' <summary>
    ''' Signature for handlers of ObtenirListePersAssuGmfCompleted. The list reply is read through
    ''' e._strMessage.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42")>  _
    Public Delegate Sub ObtenirListePersAssuGmfCompletedEventHandler(ByVal sender As Object, ByVal e As ObtenirListePersAssuGmfCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42")>  _
    Public Delegate Sub RegenererFormulairePersAssuGmf1CompletedEventHandler(ByVal sender As Object, ByVal e As RegenererFormulairePersAssuGmf1CompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.42")>  _
    Public Delegate Sub RegenererFormulairePersAssuGmfCompletedEventHandler(ByVal sender As Object, ByVal e As RegenererFormulairePersAssuGmfCompletedEventArgs)
    
End Namespace
