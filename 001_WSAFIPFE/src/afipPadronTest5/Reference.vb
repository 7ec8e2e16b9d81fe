' Calls a SOAP person-lookup service over HTTP and maps its XML replies onto plain classes.
' PersonaServiceA5 extends the framework's SoapHttpClientProtocol. Each operation has a blocking
' method that passes its arguments to Invoke and casts the first result. Each also has a pair of
' Async overloads that hand the same arguments to InvokeAsync and later raise a matching Completed
' event through a cached callback. The endpoint comes from application settings at construction,
' and Url and UseDefaultCredentials share a flag so credentials switched on for a local endpoint
' are switched off when the address moves elsewhere. The remaining classes are data holders that
' XmlSerializer fills from reply elements, with Specified flags marking which value-type elements
' were present.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace afipPadronTest5
    
    ''' <summary>
    ''' Client for one SOAP binding. Every request is a document/literal wrapped message in one
    ''' namespace, with parameters written as unqualified child elements. An instance carries the
    ''' URL, credentials and pending async operations of the base protocol class, so all calls made
    ''' through one instance share that state.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="PersonaServiceA5SoapBinding", [Namespace]:="http://a5.soap.ws.server.puc.sr/")>  _
    Public Class PersonaServiceA5
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion callback for getPersonaAsync. It stays Nothing until the first async call of
        ''' that operation creates it, and is then reused for every later call; the four fields
        ''' below work the same way for their operations.
        ''' </summary>
        Private getPersonaOperationCompleted As System.Threading.SendOrPostCallback
        
        Private getPersonaListOperationCompleted As System.Threading.SendOrPostCallback
        
        Private getPersona_v2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private dummyOperationCompleted As System.Threading.SendOrPostCallback
        
        Private getPersonaList_v2OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Records whether UseDefaultCredentials was chosen by a caller. It is False only while the
        ''' value was set automatically by the constructor for a local endpoint, which is the one
        ''' case where the Url setter may undo it.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Reads the endpoint from application settings through the shadowed Url setter. For a
        ''' local endpoint (see IsLocalFileSystemWebService) it turns default credentials on and
        ''' then clears the explicit flag. The order matters: the UseDefaultCredentials setter has
        ''' just set the flag to True, and only the following line leaves it False. For any other
        ''' endpoint the flag becomes True, so later URL changes never touch credentials.
        ''' </summary>
        Public Sub New()
            MyBase.New
            Me.Url = Global.WSAFIPFE.My.MySettings.Default.WSAFIPFE_afipPadronTest5_PersonaServiceA5
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                ' Must come after the assignment above, which sets this flag to True as a side
                ' effect.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base property so that a URL change can revert credentials that were enabled
        ''' automatically for a local address.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Default credentials are dropped only when all three conditions hold: the current
                ' URL is local, no caller has set the credentials, and the new URL is not local.
                ' For example, starting at localhost on port 8080 with automatic credentials,
                ' assigning a remote address clears them. If a caller had assigned
                ' UseDefaultCredentials in between, the value is kept.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Written through MyBase so the shadowed setter does not run and the explicit
                    ' flag stays False.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The old URL has to be tested before this assignment replaces it, which is why
                ' the check comes first.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property to track caller intent. Any assignment through it, even of the
        ''' value already in place, marks the choice as explicit from then on, so later URL changes
        ''' keep it.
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
        ''' Raised when getPersonaAsync finishes. If no handler is attached, the completion handler
        ''' does nothing and that call's result is discarded; the four events below follow the same
        ''' rule for their operations.
        ''' </summary>
        Public Event getPersonaCompleted As getPersonaCompletedEventHandler
        
        Public Event getPersonaListCompleted As getPersonaListCompletedEventHandler
        
        Public Event getPersona_v2Completed As getPersona_v2CompletedEventHandler
        
        Public Event dummyCompleted As dummyCompletedEventHandler
        
        Public Event getPersonaList_v2Completed As getPersonaList_v2CompletedEventHandler
        
        ''' <summary>
        ''' Blocking call that sends the four arguments as wrapped request elements, waits for the
        ''' reply and returns the element named personaReturn. A SOAP fault from the server comes
        ''' back as a SoapException thrown by Invoke, and transport failures also surface as
        ''' exceptions, so callers must catch them.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://a5.soap.ws.server.puc.sr/", ResponseNamespace:="http://a5.soap.ws.server.puc.sr/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getPersona(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal token As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal sign As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cuitRepresentada As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal idPersona As Long) As <System.Xml.Serialization.XmlElementAttribute("personaReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> personaReturn
            ' The operation name must equal this method's name, because Invoke uses it to find the
            ' method's SOAP attributes. The array order must follow the parameter order, since
            ' values are matched to parameters by position.
            Dim results() As Object = Me.Invoke("getPersona", New Object() {token, sign, cuitRepresentada, idPersona})
            ' Invoke returns one slot per output; slot 0 holds the deserialized return element.
            Return CType(results(0),personaReturn)
        End Function
        
        ''' <summary>
        ''' Starts the same request without a user state, so handlers see Nothing in UserState and
        ''' cannot tell concurrent calls apart by it.
        ''' </summary>
        Public Overloads Sub getPersonaAsync(ByVal token As String, ByVal sign As String, ByVal cuitRepresentada As Long, ByVal idPersona As Long)
            Me.getPersonaAsync(token, sign, cuitRepresentada, idPersona, Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns at once. The reply arrives later through OngetPersonaOperationCompleted and the
        ''' getPersonaCompleted event. userState is handed back in the event args and is also the
        ''' key CancelAsync uses to identify this call.
        ''' </summary>
        Public Overloads Sub getPersonaAsync(ByVal token As String, ByVal sign As String, ByVal cuitRepresentada As Long, ByVal idPersona As Long, ByVal userState As Object)
            ' The callback is created lazily once and cached, so repeated calls reuse one delegate
            ' instead of allocating a new one each time.
            If (Me.getPersonaOperationCompleted Is Nothing) Then
                Me.getPersonaOperationCompleted = AddressOf Me.OngetPersonaOperationCompleted
            End If
            Me.InvokeAsync("getPersona", New Object() {token, sign, cuitRepresentada, idPersona}, Me.getPersonaOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when InvokeAsync finishes, posted to the synchronization context that was current
        ''' when the call started, which for a UI thread means that thread. getPersonaCompletedEvent
        ''' is the backing delegate Visual Basic creates for the event, so the test skips all work
        ''' when nobody listens.
        ''' </summary>
        Private Sub OngetPersonaOperationCompleted(ByVal arg As Object)
            If (Not (Me.getPersonaCompletedEvent) Is Nothing) Then
                ' The cast expects the InvokeCompletedEventArgs that the base class passes. Its
                ' Results, Error, Cancelled and UserState are copied into the typed args, whose
                ' result accessor reads the return value from Results.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent getPersonaCompleted(Me, New getPersonaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same pattern as getPersona, but takes several ids and returns personaListReturn.
        ''' XmlElementAttribute on the array writes one idPersona element per entry with no wrapping
        ''' element, so ids 5 and 7 go out as two sibling idPersona elements.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://a5.soap.ws.server.puc.sr/", ResponseNamespace:="http://a5.soap.ws.server.puc.sr/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getPersonaList(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal token As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal sign As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cuitRepresentada As Long, <System.Xml.Serialization.XmlElementAttribute("idPersona", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal idPersona() As Long) As <System.Xml.Serialization.XmlElementAttribute("personaListReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> personaListReturn
            Dim results() As Object = Me.Invoke("getPersonaList", New Object() {token, sign, cuitRepresentada, idPersona})
            Return CType(results(0),personaListReturn)
        End Function
        
        ''' <summary>
        ''' Starts getPersonaList without blocking and with no user state.
        ''' </summary>
        Public Overloads Sub getPersonaListAsync(ByVal token As String, ByVal sign As String, ByVal cuitRepresentada As Long, ByVal idPersona() As Long)
            Me.getPersonaListAsync(token, sign, cuitRepresentada, idPersona, Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns immediately; the reply is delivered through OngetPersonaListOperationCompleted
        ''' and the getPersonaListCompleted event, with userState passed back unchanged.
        ''' </summary>
        Public Overloads Sub getPersonaListAsync(ByVal token As String, ByVal sign As String, ByVal cuitRepresentada As Long, ByVal idPersona() As Long, ByVal userState As Object)
            If (Me.getPersonaListOperationCompleted Is Nothing) Then
                Me.getPersonaListOperationCompleted = AddressOf Me.OngetPersonaListOperationCompleted
            End If
            Me.InvokeAsync("getPersonaList", New Object() {token, sign, cuitRepresentada, idPersona}, Me.getPersonaListOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises getPersonaListCompleted only when a handler is attached, wrapping the base
        ''' completion args in the typed args for this operation.
        ''' </summary>
        Private Sub OngetPersonaListOperationCompleted(ByVal arg As Object)
            If (Not (Me.getPersonaListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent getPersonaListCompleted(Me, New getPersonaListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes the same arguments as getPersona and also reads the reply element personaReturn
        ''' into the same class. Only the operation name sent to the server differs, which comes
        ''' from this method's name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://a5.soap.ws.server.puc.sr/", ResponseNamespace:="http://a5.soap.ws.server.puc.sr/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getPersona_v2(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal token As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal sign As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cuitRepresentada As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal idPersona As Long) As <System.Xml.Serialization.XmlElementAttribute("personaReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> personaReturn
            Dim results() As Object = Me.Invoke("getPersona_v2", New Object() {token, sign, cuitRepresentada, idPersona})
            Return CType(results(0),personaReturn)
        End Function
        
        ''' <summary>
        ''' Starts getPersona_v2 without blocking and with no user state.
        ''' </summary>
        Public Overloads Sub getPersona_v2Async(ByVal token As String, ByVal sign As String, ByVal cuitRepresentada As Long, ByVal idPersona As Long)
            Me.getPersona_v2Async(token, sign, cuitRepresentada, idPersona, Nothing)
        End Sub
        
        ''' <summary>
        ''' Non-blocking getPersona_v2; the cached callback routes the reply to
        ''' getPersona_v2Completed.
        ''' </summary>
        Public Overloads Sub getPersona_v2Async(ByVal token As String, ByVal sign As String, ByVal cuitRepresentada As Long, ByVal idPersona As Long, ByVal userState As Object)
            If (Me.getPersona_v2OperationCompleted Is Nothing) Then
                Me.getPersona_v2OperationCompleted = AddressOf Me.OngetPersona_v2OperationCompleted
            End If
            Me.InvokeAsync("getPersona_v2", New Object() {token, sign, cuitRepresentada, idPersona}, Me.getPersona_v2OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Forwards the finished getPersona_v2 call to its event only when a handler is attached.
        ''' </summary>
        Private Sub OngetPersona_v2OperationCompleted(ByVal arg As Object)
            If (Not (Me.getPersona_v2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent getPersona_v2Completed(Me, New getPersona_v2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Operation without arguments. It returns a dummyReturn read from the reply element named
        ''' return, whose three strings are filled from the reply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://a5.soap.ws.server.puc.sr/", ResponseNamespace:="http://a5.soap.ws.server.puc.sr/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function dummy() As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> dummyReturn
            ' New Object(-1) {} is an empty array: an upper bound of -1 gives zero elements,
            ' matching an operation with no parameters.
            Dim results() As Object = Me.Invoke("dummy", New Object(-1) {})
            Return CType(results(0),dummyReturn)
        End Function
        
        ''' <summary>
        ''' Starts dummy without blocking and with no user state.
        ''' </summary>
        Public Overloads Sub dummyAsync()
            Me.dummyAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Non-blocking dummy; its completion is routed through OndummyOperationCompleted to the
        ''' dummyCompleted event.
        ''' </summary>
        Public Overloads Sub dummyAsync(ByVal userState As Object)
            If (Me.dummyOperationCompleted Is Nothing) Then
                Me.dummyOperationCompleted = AddressOf Me.OndummyOperationCompleted
            End If
            Me.InvokeAsync("dummy", New Object(-1) {}, Me.dummyOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises dummyCompleted only when a handler is attached, wrapping the base completion
        ''' args.
        ''' </summary>
        Private Sub OndummyOperationCompleted(ByVal arg As Object)
            If (Not (Me.dummyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent dummyCompleted(Me, New dummyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same request shape as getPersonaList: one idPersona element per array entry, with the
        ''' reply read as personaListReturn. Only the operation name differs.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://a5.soap.ws.server.puc.sr/", ResponseNamespace:="http://a5.soap.ws.server.puc.sr/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getPersonaList_v2(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal token As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal sign As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cuitRepresentada As Long, <System.Xml.Serialization.XmlElementAttribute("idPersona", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal idPersona() As Long) As <System.Xml.Serialization.XmlElementAttribute("personaListReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> personaListReturn
            Dim results() As Object = Me.Invoke("getPersonaList_v2", New Object() {token, sign, cuitRepresentada, idPersona})
            Return CType(results(0),personaListReturn)
        End Function
        
        ''' <summary>
        ''' Starts getPersonaList_v2 without blocking and with no user state.
        ''' </summary>
        Public Overloads Sub getPersonaList_v2Async(ByVal token As String, ByVal sign As String, ByVal cuitRepresentada As Long, ByVal idPersona() As Long)
            Me.getPersonaList_v2Async(token, sign, cuitRepresentada, idPersona, Nothing)
        End Sub
        
        ''' <summary>
        ''' Non-blocking getPersonaList_v2; the cached callback routes the reply to
        ''' getPersonaList_v2Completed.
        ''' </summary>
        Public Overloads Sub getPersonaList_v2Async(ByVal token As String, ByVal sign As String, ByVal cuitRepresentada As Long, ByVal idPersona() As Long, ByVal userState As Object)
            If (Me.getPersonaList_v2OperationCompleted Is Nothing) Then
                Me.getPersonaList_v2OperationCompleted = AddressOf Me.OngetPersonaList_v2OperationCompleted
            End If
            Me.InvokeAsync("getPersonaList_v2", New Object() {token, sign, cuitRepresentada, idPersona}, Me.getPersonaList_v2OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Forwards the finished getPersonaList_v2 call to its event only when a handler is
        ''' attached.
        ''' </summary>
        Private Sub OngetPersonaList_v2OperationCompleted(ByVal arg As Object)
            If (Not (Me.getPersonaList_v2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent getPersonaList_v2Completed(Me, New getPersonaList_v2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Cancels the pending async call started with this userState. The matching Completed event
        ''' then reports Cancelled, and its result must not be read.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides whether an address counts as local: the host must be localhost, compared
        ''' ignoring case, and the port must be 1024 or more. Localhost on port 8080 gives True.
        ''' Localhost with no port uses the scheme default, 80 for http, so it gives False. A
        ''' loopback IP address also gives False, because only the host name is compared.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing and the empty string return False before parsing is attempted. A relative or
            ' malformed address reaches the Uri constructor below, which throws
            ' UriFormatException.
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
    
    ''' <summary>
    ''' Root of a single-person reply. Each property maps to an unqualified child element of the
    ''' same name. An element missing from the reply leaves its property Nothing, so callers check
    ''' the data parts and the error parts for Nothing before reading them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://a5.soap.ws.server.puc.sr/")>  _
    Public Class personaReturn
        
        Private datosGeneralesField As datosGenerales
        
        Private datosMonotributoField As datosMonotributo
        
        Private datosRegimenGeneralField As datosRegimenGeneral
        
        Private errorConstanciaField As errorConstancia
        
        Private errorMonotributoField As errorMonotributo
        
        Private errorRegimenGeneralField As errorRegimenGeneral
        
        Private metadataField As metadata
        
        ''' <summary>
        ''' Form Unqualified means the element is read and written without a namespace, even though
        ''' the type itself belongs to the service namespace.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property datosGenerales() As datosGenerales
            Get
                Return Me.datosGeneralesField
            End Get
            Set
                Me.datosGeneralesField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property datosMonotributo() As datosMonotributo
            Get
                Return Me.datosMonotributoField
            End Get
            Set
                Me.datosMonotributoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property datosRegimenGeneral() As datosRegimenGeneral
            Get
                Return Me.datosRegimenGeneralField
            End Get
            Set
                Me.datosRegimenGeneralField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property errorConstancia() As errorConstancia
            Get
                Return Me.errorConstanciaField
            End Get
            Set
                Me.errorConstanciaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property errorMonotributo() As errorMonotributo
            Get
                Return Me.errorMonotributoField
            End Get
            Set
                Me.errorMonotributoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property errorRegimenGeneral() As errorRegimenGeneral
            Get
                Return Me.errorRegimenGeneralField
            End Get
            Set
                Me.errorRegimenGeneralField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property metadata() As metadata
            Get
                Return Me.metadataField
            End Get
            Set
                Me.metadataField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' General data of one person. String and class-typed elements come back as Nothing when
    ''' absent. The Date, Long and Integer elements cannot be Nothing, so each of them has a paired
    ''' Specified flag that records whether it was present.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://a5.soap.ws.server.puc.sr/")>  _
    Public Class datosGenerales
        
        Private apellidoField As String
        
        Private caracterizacionField() As caracterizacion
        
        Private dependenciaField As dependencia
        
        Private domicilioFiscalField As domicilio
        
        Private esSucesionField As String
        
        Private estadoClaveField As String
        
        Private fechaContratoSocialField As Date
        
        Private fechaContratoSocialFieldSpecified As Boolean
        
        Private fechaFallecimientoField As Date
        
        Private fechaFallecimientoFieldSpecified As Boolean
        
        Private idPersonaField As Long
        
        Private idPersonaFieldSpecified As Boolean
        
        Private mesCierreField As Integer
        
        Private mesCierreFieldSpecified As Boolean
        
        Private nombreField As String
        
        Private razonSocialField As String
        
        Private tipoClaveField As String
        
        Private tipoPersonaField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property apellido() As String
            Get
                Return Me.apellidoField
            End Get
            Set
                Me.apellidoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Each entry maps to a repeated caracterizacion element placed directly under this one,
        ''' with no wrapper. IsNullable lets an entry be Nothing, which is written as an element
        ''' marked nil.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("caracterizacion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true)>  _
        Public Property caracterizacion() As caracterizacion()
            Get
                Return Me.caracterizacionField
            End Get
            Set
                Me.caracterizacionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property dependencia() As dependencia
            Get
                Return Me.dependenciaField
            End Get
            Set
                Me.dependenciaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property domicilioFiscal() As domicilio
            Get
                Return Me.domicilioFiscalField
            End Get
            Set
                Me.domicilioFiscalField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property esSucesion() As String
            Get
                Return Me.esSucesionField
            End Get
            Set
                Me.esSucesionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property estadoClave() As String
            Get
                Return Me.estadoClaveField
            End Get
            Set
                Me.estadoClaveField = value
            End Set
        End Property
        
        ''' <summary>
        ''' When fechaContratoSocialSpecified is False, the element is left out on writing, and
        ''' after reading this holds Date's default value. Check the flag before trusting the date.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property fechaContratoSocial() As Date
            Get
                Return Me.fechaContratoSocialField
            End Get
            Set
                Me.fechaContratoSocialField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlSerializer recognises the pattern of a member name followed by Specified. It reads
        ''' this flag to decide whether to write the element and sets it to True when the element is
        ''' present in a reply. XmlIgnore keeps the flag itself out of the XML.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property fechaContratoSocialSpecified() As Boolean
            Get
                Return Me.fechaContratoSocialFieldSpecified
            End Get
            Set
                Me.fechaContratoSocialFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same Specified rule as fechaContratoSocial: without fechaFallecimientoSpecified set,
        ''' this value is neither sent nor meaningful after reading.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property fechaFallecimiento() As Date
            Get
                Return Me.fechaFallecimientoField
            End Get
            Set
                Me.fechaFallecimientoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property fechaFallecimientoSpecified() As Boolean
            Get
                Return Me.fechaFallecimientoFieldSpecified
            End Get
            Set
                Me.fechaFallecimientoFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' A Long cannot be Nothing, so a missing element reads as 0 with idPersonaSpecified False.
        ''' The flag is what tells a missing id apart from a real 0.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property idPersona() As Long
            Get
                Return Me.idPersonaField
            End Get
            Set
                Me.idPersonaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property idPersonaSpecified() As Boolean
            Get
                Return Me.idPersonaFieldSpecified
            End Get
            Set
                Me.idPersonaFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' A reply containing 12 sets this to 12 and mesCierreSpecified to True. A reply without
        ''' the element leaves 0 and False.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property mesCierre() As Integer
            Get
                Return Me.mesCierreField
            End Get
            Set
                Me.mesCierreField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property mesCierreSpecified() As Boolean
            Get
                Return Me.mesCierreFieldSpecified
            End Get
            Set
                Me.mesCierreFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nombre() As String
            Get
                Return Me.nombreField
            End Get
            Set
                Me.nombreField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property razonSocial() As String
            Get
                Return Me.razonSocialField
            End Get
            Set
                Me.razonSocialField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoClave() As String
            Get
                Return Me.tipoClaveField
            End Get
            Set
                Me.tipoClaveField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoPersona() As String
            Get
                Return Me.tipoPersonaField
            End Get
            Set
                Me.tipoPersonaField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One entry of the caracterizacion list in datosGenerales: a description string plus two
    ''' integers. Each integer has a Specified flag, because 0 alone cannot show whether the element
    ''' was sent.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://a5.soap.ws.server.puc.sr/")>  _
    Public Class caracterizacion
        
        Private descripcionCaracterizacionField As String
        
        Private idCaracterizacionField As Integer
        
        Private idCaracterizacionFieldSpecified As Boolean
        
        Private periodoField As Integer
        
        Private periodoFieldSpecified As Boolean
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property descripcionCaracterizacion() As String
            Get
                Return Me.descripcionCaracterizacionField
            End Get
            Set
                Me.descripcionCaracterizacionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' If idCaracterizacionSpecified is False, this 0 is a default rather than a value from the
        ''' reply.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property idCaracterizacion() As Integer
            Get
                Return Me.idCaracterizacionField
            End Get
            Set
                Me.idCaracterizacionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property idCaracterizacionSpecified() As Boolean
            Get
                Return Me.idCaracterizacionFieldSpecified
            End Get
            Set
                Me.idCaracterizacionFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Follows the same rule: read periodoSpecified before using this number.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property periodo() As Integer
            Get
                Return Me.periodoField
            End Get
            Set
                Me.periodoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property periodoSpecified() As Boolean
            Get
                Return Me.periodoFieldSpecified
            End Get
            Set
                Me.periodoFieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Reply of the dummy operation: three strings, each Nothing when its element is absent from
    ''' the reply.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://a5.soap.ws.server.puc.sr/")>  _
    Public Class dummyReturn
        
        Private appserverField As String
        
        Private authserverField As String
        
        Private dbserverField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property appserver() As String
            Get
                Return Me.appserverField
            End Get
            Set
                Me.appserverField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property authserver() As String
            Get
                Return Me.authserverField
            End Get
            Set
                Me.authserverField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property dbserver() As String
            Get
                Return Me.dbserverField
            End Get
            Set
                Me.dbserverField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Holds the same six elements as personaReturn with the same names and types, but without
    ''' metadata, so values can be copied between the two classes property by property.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://a5.soap.ws.server.puc.sr/")>  _
    Public Class persona
        
        Private datosGeneralesField As datosGenerales
        
        Private datosMonotributoField As datosMonotributo
        
        Private datosRegimenGeneralField As datosRegimenGeneral
        
        Private errorConstanciaField As errorConstancia
        
        Private errorMonotributoField As errorMonotributo
        
        Private errorRegimenGeneralField As errorRegimenGeneral
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property datosGenerales() As datosGenerales
            Get
                Return Me.datosGeneralesField
            End Get
            Set
                Me.datosGeneralesField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property datosMonotributo() As datosMonotributo
            Get
                Return Me.datosMonotributoField
            End Get
            Set
                Me.datosMonotributoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property datosRegimenGeneral() As datosRegimenGeneral
            Get
                Return Me.datosRegimenGeneralField
            End Get
            Set
                Me.datosRegimenGeneralField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property errorConstancia() As errorConstancia
            Get
                Return Me.errorConstanciaField
            End Get
            Set
                Me.errorConstanciaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property errorMonotributo() As errorMonotributo
            Get
                Return Me.errorMonotributoField
            End Get
            Set
                Me.errorMonotributoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property errorRegimenGeneral() As errorRegimenGeneral
            Get
                Return Me.errorRegimenGeneralField
            End Get
            Set
                Me.errorRegimenGeneralField = value
            End Set
        End Property
    End Class
    
End Namespace
