' Client for a SOAP document/literal service, together with the XML data types it sends and
' receives. LpgService inherits SoapHttpClientProtocol and offers each operation in two forms. The
' blocking form passes the operation name and an argument array to Invoke, then casts the first
' result. The event form lazily stores one SendOrPostCallback per operation and hands it to
' InvokeAsync; that callback unwraps InvokeCompletedEventArgs and raises the operation's Completed
' event, so handlers must be attached before the call. The other classes are plain property bags
' that XmlSerializer maps to unqualified child elements in the service namespace, where optional
' value elements are written only when their Specified flag is True.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace lpgAFIP
    
    Partial Public Class LpgService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Holds the completion callback for one asynchronous operation, with one such field per
        ''' operation. Each starts as Nothing and is filled on the first async call, so the same
        ''' delegate instance is reused by every later call to that operation.
        ''' </summary>
        Private cgInformarCalidadOperationCompleted As System.Threading.SendOrPostCallback
        
        Private lpgAutorizarAnticipoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private lpgCancelarAnticipoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private lpgAnularContraDocumentoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private lsgAnularContraDocumentoOperationCompleted As System.Threading.SendOrPostCallback
        
        '''<remarks/>
        Public Event cgInformarCalidadCompleted As cgInformarCalidadCompletedEventHandler
        
        '''<remarks/>
        Public Event lpgAutorizarAnticipoCompleted As lpgAutorizarAnticipoCompletedEventHandler
        
        '''<remarks/>
        Public Event lpgCancelarAnticipoCompleted As lpgCancelarAnticipoCompletedEventHandler
        
        '''<remarks/>
        Public Event lpgAnularContraDocumentoCompleted As lpgAnularContraDocumentoCompletedEventHandler
        
        '''<remarks/>
        Public Event lsgAnularContraDocumentoCompleted As lsgAnularContraDocumentoCompletedEventHandler
        
        '''<remarks/>
        Public Overloads Sub cgInformarCalidadAsync(ByVal auth As LpgAuthType, ByVal coe As Long, ByVal calidad As CgCalidadType, ByVal userState As Object)
            ' Builds the delegate only once, which avoids allocating a new SendOrPostCallback on
            ' every call. The result is the same whether or not this is the first call.
            If (Me.cgInformarCalidadOperationCompleted Is Nothing) Then
                Me.cgInformarCalidadOperationCompleted = AddressOf Me.OncgInformarCalidadOperationCompleted
            End If
            ' The string chooses which SOAP operation the base class serializes and sends. The
            ' array positions must follow the operation's parameter order, here auth, coe,
            ' calidad. userState comes back unchanged in the Completed event and is also the key
            ' that CancelAsync uses to target this call.
            Me.InvokeAsync("cgInformarCalidad", New Object() {auth, coe, calidad}, Me.cgInformarCalidadOperationCompleted, userState)
        End Sub
        
        Private Sub OncgInformarCalidadOperationCompleted(ByVal arg As Object)
            ' cgInformarCalidadCompletedEvent is the backing field Visual Basic creates for the
            ' event. It is Nothing when no handler is attached, and in that case the response, or
            ' any error it carried, is silently discarded.
            If (Not (Me.cgInformarCalidadCompletedEvent) Is Nothing) Then
                ' The base class passes the completion state as InvokeCompletedEventArgs, so this
                ' cast holds for callbacks that come from InvokeAsync.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error carries any exception raised by the call, such as a SOAP fault or a
                ' transport failure, and Cancelled is True after CancelAsync. Handlers should test
                ' both before using Results.
                RaiseEvent cgInformarCalidadCompleted(Me, New cgInformarCalidadCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslpg/lpgAutorizarAnticipo", RequestElementName:="LpgAutorizarAnticipoReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", ResponseElementName:="LpgAutorizarAnticipoResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function lpgAutorizarAnticipo(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As LpgAuthType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal anticipo As LpgAutorizarAnticipoType) As <System.Xml.Serialization.XmlElementAttribute("liqReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> LpgLiqReturnType
            ' Invoke blocks until the response arrives. Faults returned by the service surface as
            ' exceptions here rather than as a return value. The returned array holds the
            ' deserialized return value at index 0.
            Dim results() As Object = Me.Invoke("lpgAutorizarAnticipo", New Object() {auth, anticipo})
            ' The cast produces Nothing if the response had no liqReturn element, so callers
            ' should check for Nothing before reading fields.
            Return CType(results(0),LpgLiqReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub lpgAutorizarAnticipoAsync(ByVal auth As LpgAuthType, ByVal anticipo As LpgAutorizarAnticipoType)
            ' Forwards with a Nothing userState. Use the three-argument overload when the
            ' completion must be matched to a particular request or cancelled later.
            Me.lpgAutorizarAnticipoAsync(auth, anticipo, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub lpgAutorizarAnticipoAsync(ByVal auth As LpgAuthType, ByVal anticipo As LpgAutorizarAnticipoType, ByVal userState As Object)
            ' Same lazy, single-instance delegate setup as the other operations. Each operation
            ' keeps its own field, so their completions never go to each other's handlers.
            If (Me.lpgAutorizarAnticipoOperationCompleted Is Nothing) Then
                Me.lpgAutorizarAnticipoOperationCompleted = AddressOf Me.OnlpgAutorizarAnticipoOperationCompleted
            End If
            ' The argument order auth, anticipo must match the parameter order of
            ' lpgAutorizarAnticipo, because the serializer pairs array slots with those parameters
            ' by position.
            Me.InvokeAsync("lpgAutorizarAnticipo", New Object() {auth, anticipo}, Me.lpgAutorizarAnticipoOperationCompleted, userState)
        End Sub
        
        Private Sub OnlpgAutorizarAnticipoOperationCompleted(ByVal arg As Object)
            ' When nothing is subscribed to lpgAutorizarAnticipoCompleted, the authorization
            ' result of an asynchronous call is lost. Attach the handler before calling
            ' lpgAutorizarAnticipoAsync.
            If (Not (Me.lpgAutorizarAnticipoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied unchanged from the base
                ' class's completion arguments into the operation-specific event arguments.
                RaiseEvent lpgAutorizarAnticipoCompleted(Me, New lpgAutorizarAnticipoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslpg/lpgCancelarAnticipo", RequestElementName:="LpgCancelarAnticipoReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", ResponseElementName:="LpgCancelarAnticipoResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function lpgCancelarAnticipo(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As LpgAuthType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal coe As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal ptoEmision As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal nroOrden As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal pdf As LpgSiNoType) As <System.Xml.Serialization.XmlElementAttribute("liqConsReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> LpgLiqConsReturnType
            ' The five arguments are serialized in this exact order as child elements of the
            ' request wrapper. Swapping two Long arguments, such as ptoEmision and nroOrden, still
            ' compiles but sends the values under the wrong element names.
            Dim results() As Object = Me.Invoke("lpgCancelarAnticipo", New Object() {auth, coe, ptoEmision, nroOrden, pdf})
            ' Unlike lpgAutorizarAnticipo, this operation returns the liqConsReturn shape, which
            ' is also used by the two AnularContraDocumento operations.
            Return CType(results(0),LpgLiqConsReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub lpgCancelarAnticipoAsync(ByVal auth As LpgAuthType, ByVal coe As Long, ByVal ptoEmision As Long, ByVal nroOrden As Long, ByVal pdf As LpgSiNoType)
            ' Convenience overload that passes no userState, so the call cannot be singled out
            ' later by CancelAsync with a specific token.
            Me.lpgCancelarAnticipoAsync(auth, coe, ptoEmision, nroOrden, pdf, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub lpgCancelarAnticipoAsync(ByVal auth As LpgAuthType, ByVal coe As Long, ByVal ptoEmision As Long, ByVal nroOrden As Long, ByVal pdf As LpgSiNoType, ByVal userState As Object)
            ' The callback field is shared by every asynchronous lpgCancelarAnticipo call on this
            ' instance. Concurrent calls therefore all report through the same event and are told
            ' apart only by UserState.
            If (Me.lpgCancelarAnticipoOperationCompleted Is Nothing) Then
                Me.lpgCancelarAnticipoOperationCompleted = AddressOf Me.OnlpgCancelarAnticipoOperationCompleted
            End If
            ' The array must list the same five values, in the same order, as the blocking
            ' lpgCancelarAnticipo uses.
            Me.InvokeAsync("lpgCancelarAnticipo", New Object() {auth, coe, ptoEmision, nroOrden, pdf}, Me.lpgCancelarAnticipoOperationCompleted, userState)
        End Sub
        
        Private Sub OnlpgCancelarAnticipoOperationCompleted(ByVal arg As Object)
            ' With no subscribers the completion is ignored, including any error that the call
            ' produced.
            If (Not (Me.lpgCancelarAnticipoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event is raised through the callback given to InvokeAsync, so handlers run
                ' in whatever context that mechanism delivers the callback to.
                RaiseEvent lpgCancelarAnticipoCompleted(Me, New lpgCancelarAnticipoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslpg/lpgAnularContraDocumento", RequestElementName:="LpgAnularContraDocumentoReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", ResponseElementName:="LpgAnularContraDocumentoResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function lpgAnularContraDocumento(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As LpgAuthType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal anulacionBase As LpgAnulacionBaseType) As <System.Xml.Serialization.XmlElementAttribute("liqConsReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> LpgLiqConsReturnType
            ' anulacionBase supplies puntoEmision, nroOrden and coeAnular as one nested element,
            ' instead of the separate Long arguments that lpgCancelarAnticipo uses.
            Dim results() As Object = Me.Invoke("lpgAnularContraDocumento", New Object() {auth, anulacionBase})
            ' Returns Nothing when the response omits liqConsReturn.
            Return CType(results(0),LpgLiqConsReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub lpgAnularContraDocumentoAsync(ByVal auth As LpgAuthType, ByVal anulacionBase As LpgAnulacionBaseType)
            ' Passes Nothing as userState, so the completion event cannot tell this call apart
            ' from other calls that also passed Nothing.
            Me.lpgAnularContraDocumentoAsync(auth, anulacionBase, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub lpgAnularContraDocumentoAsync(ByVal auth As LpgAuthType, ByVal anulacionBase As LpgAnulacionBaseType, ByVal userState As Object)
            If (Me.lpgAnularContraDocumentoOperationCompleted Is Nothing) Then
                Me.lpgAnularContraDocumentoOperationCompleted = AddressOf Me.OnlpgAnularContraDocumentoOperationCompleted
            End If
            ' The operation name string must stay "lpgAnularContraDocumento". The nearly identical
            ' lsg operation below takes the same argument types, so a typo between the two would
            ' still compile and send the other request.
            Me.InvokeAsync("lpgAnularContraDocumento", New Object() {auth, anulacionBase}, Me.lpgAnularContraDocumentoOperationCompleted, userState)
        End Sub
        
        Private Sub OnlpgAnularContraDocumentoOperationCompleted(ByVal arg As Object)
            ' Same guard as the other completion callbacks: nothing is raised when no handler is
            ' attached.
            If (Not (Me.lpgAnularContraDocumentoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent lpgAnularContraDocumentoCompleted(Me, New lpgAnularContraDocumentoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslpg/lsgAnularContraDocumento", RequestElementName:="LsgAnularContraDocumentoReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", ResponseElementName:="LsgAnularContraDocumentoResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function lsgAnularContraDocumento(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As LpgAuthType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal anulacionBase As LpgAnulacionBaseType) As <System.Xml.Serialization.XmlElementAttribute("liqConsReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> LpgLiqConsReturnType
            ' Shares the request type, return type and argument order of lpgAnularContraDocumento.
            ' It differs only in the operation name, SOAP action and wrapper element names, so the
            ' same LpgAnulacionBaseType instance can be sent to either operation.
            Dim results() As Object = Me.Invoke("lsgAnularContraDocumento", New Object() {auth, anulacionBase})
            ' Results are read the same way as for the lpg variant, with the value at index 0 cast
            ' to LpgLiqConsReturnType.
            Return CType(results(0),LpgLiqConsReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub lsgAnularContraDocumentoAsync(ByVal auth As LpgAuthType, ByVal anulacionBase As LpgAnulacionBaseType)
            ' Two-argument form that forwards a Nothing userState to the full overload.
            Me.lsgAnularContraDocumentoAsync(auth, anulacionBase, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub lsgAnularContraDocumentoAsync(ByVal auth As LpgAuthType, ByVal anulacionBase As LpgAnulacionBaseType, ByVal userState As Object)
            If (Me.lsgAnularContraDocumentoOperationCompleted Is Nothing) Then
                Me.lsgAnularContraDocumentoOperationCompleted = AddressOf Me.OnlsgAnularContraDocumentoOperationCompleted
            End If
            ' Callers can tell this operation's completion apart from
            ' lpgAnularContraDocumentoCompleted only by which event fires, because both carry the
            ' same result type.
            Me.InvokeAsync("lsgAnularContraDocumento", New Object() {auth, anulacionBase}, Me.lsgAnularContraDocumentoOperationCompleted, userState)
        End Sub
        
        Private Sub OnlsgAnularContraDocumentoOperationCompleted(ByVal arg As Object)
            ' lsgAnularContraDocumentoCompletedEvent is the implicit backing field of the event. A
            ' Nothing value means there is no listener, and the result is dropped.
            If (Not (Me.lsgAnularContraDocumentoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent lsgAnularContraDocumentoCompleted(Me, New lsgAnularContraDocumentoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Forwards to the base class, which looks up the pending asynchronous call started
            ' with this same userState object. That call then completes with Cancelled set to True
            ' in its Completed event.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Returns True only for a URL whose host is localhost, compared without regard to case,
        ''' and whose port is 1024 or higher. For example, a URL with host LocalHost and port 8080
        ''' gives True. The same host without an explicit port on http uses port 80 and gives False.
        ''' A loopback IP address gives False because the host is compared as text.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' The test uses reference comparison with Is, so only Nothing or the String.Empty
            ' instance itself takes this early False exit.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' Any other string is parsed as an absolute URI. Text that cannot be parsed makes the
            ' Uri constructor throw UriFormatException instead of returning False.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' wsUri.Port already applies the scheme's default port when the URL gives none, so a
            ' URL without a port is judged by that default.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            ' Every case that is not localhost with a port of 1024 or higher, including a remote
            ' host on a high port, ends here.
            Return false
        End Function
    End Class
    
    '''<comentarios/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/"),  _
     System.Serializable()>  _
    Public Class dummyRespType
        
        ''' <summary>
        ''' Holds the single child element named return. The property name is bracketed because
        ''' Return is a reserved word in Visual Basic, while the XML element name stays return.
        ''' </summary>
        Private returnField As returnDummyRespType
        
        '''<comentarios/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property [return]() As returnDummyRespType
            Get
                Return Me.returnField
            End Get
            Set
                Me.returnField = value
            End Set
        End Property
    End Class
    
    '''<comentarios/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/"),  _
     System.Serializable()>  _
    Public Class returnDummyRespType
        
        ''' <summary>
        ''' Three optional string elements. A property left as Nothing is simply omitted when
        ''' serialized, and a missing element deserializes to Nothing.
        ''' </summary>
        Private appserverField As String
        
        Private authserverField As String
        
        Private dbserverField As String
        
        '''<comentarios/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property appserver() As String
            Get
                Return Me.appserverField
            End Get
            Set
                Me.appserverField = value
            End Set
        End Property
        
        '''<comentarios/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property authserver() As String
            Get
                Return Me.authserverField
            End Get
            Set
                Me.authserverField = value
            End Set
        End Property
        
        '''<comentarios/>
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
    
    '''<comentarios/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/"),  _
     System.Serializable()>  _
    Public Class LpgAnulacionBaseType
        
        ''' <summary>
        ''' The three Long values have no Specified companions, so all of them are always
        ''' serialized. A value never assigned is sent as 0 rather than being left out.
        ''' </summary>
        Private puntoEmisionField As Long
        
        Private nroOrdenField As Long
        
        ''' <summary>
        ''' coeAnular is sent next to puntoEmision and nroOrden in one element. Both
        ''' AnularContraDocumento operations receive exactly this shape.
        ''' </summary>
        Private coeAnularField As Long
        
        '''<comentarios/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property puntoEmision() As Long
            Get
                Return Me.puntoEmisionField
            End Get
            Set
                Me.puntoEmisionField = value
            End Set
        End Property
        
        '''<comentarios/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nroOrden() As Long
            Get
                Return Me.nroOrdenField
            End Get
            Set
                Me.nroOrdenField = value
            End Set
        End Property
        
        '''<comentarios/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property coeAnular() As Long
            Get
                Return Me.coeAnularField
            End Get
            Set
                Me.coeAnularField = value
            End Set
        End Property
    End Class
    
    '''<comentarios/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/"),  _
     System.Serializable()>  _
    Public Class LpgLiquidacionAnticipoBaseType
        
        ''' <summary>
        ''' Main data block of an advance authorization, carried as the liquidacion child of
        ''' LpgAutorizarAnticipoType. Value-typed fields without a Specified flag are always
        ''' written, with 0 or the enum's first member by default. Fields with a Specified flag are
        ''' written only when that flag is True.
        ''' </summary>
        Private ptoEmisionField As Long
        
        Private nroOrdenField As Long
        
        Private cuitCompradorField As Long
        
        Private nroActCompradorField As Long
        
        Private nroIngBrutoCompradorField As Long
        
        ''' <summary>
        ''' String-typed elements are optional in practice: Nothing omits the element, while an
        ''' empty string writes an empty element.
        ''' </summary>
        Private codTipoOperacionField As String
        
        ''' <summary>
        ''' The value is carried as text, so it is not bound to Long's range, but the element is
        ''' declared as xsd:integer in the message.
        ''' </summary>
        Private nroContratoField As String
        
        Private codPuertoField As Long
        
        Private descPuertoLocalidadField As String
        
        Private codGranoField As Long
        
        Private pesoNetoSinCertificadoField As Long
        
        Private cuitVendedorField As Long
        
        Private nroIngBrutoVendedorField As Long
        
        ''' <summary>
        ''' Paired with actuaCorredorFieldSpecified below. Setting actuaCorredor alone does not
        ''' cause it to be sent.
        ''' </summary>
        Private actuaCorredorField As LpgSiNoType
        
        ''' <summary>
        ''' When this flag is False, XmlSerializer leaves actuaCorredor out of the request. When
        ''' reading, it is set to True if the element was present.
        ''' </summary>
        Private actuaCorredorFieldSpecified As Boolean
        
        ''' <summary>
        ''' This enum has no Specified companion, so it is always serialized, using the enum's first
        ''' member if never assigned.
        ''' </summary>
        Private liquidaCorredorField As LpgSiNoType
        
        Private cuitCorredorField As Long
        
        ''' <summary>
        ''' Must be set to True together with cuitCorredor, or the broker's number is not sent at
        ''' all.
        ''' </summary>
        Private cuitCorredorFieldSpecified As Boolean
        
        ''' <summary>
        ''' Decimal values are written by the serializer in invariant format with a period as the
        ''' decimal separator, whatever the machine's culture.
        ''' </summary>
        Private comisionCorredorField As Decimal
        
        Private comisionCorredorFieldSpecified As Boolean
        
        Private nroIngBrutoCorredorField As Long
        
        Private nroIngBrutoCorredorFieldSpecified As Boolean
        
        ''' <summary>
        ''' Combined with DataType date on its property, so only the calendar date is written and
        ''' any time-of-day part is dropped.
        ''' </summary>
        Private fechaPrecioOperacionField As Date
        
        Private precioRefTnField As Decimal
        
        ''' <summary>
        ''' Sent only when alicIvaOperationFieldSpecified is True. Otherwise the element is absent,
        ''' which is not the same as sending 0.
        ''' </summary>
        Private alicIvaOperacionField As Decimal
        
        Private alicIvaOperacionFieldSpecified As Boolean
        
        Private campaniaPpalField As Long
        
        Private codLocProcedenciaField As Long
        
        ''' <summary>
        ''' Short holds values from -32768 to 32767. Because Option Strict is Off, assigning a wider
        ''' integer compiles and throws OverflowException at run time if the value is out of that
        ''' range.
        ''' </summary>
        Private codProvProcedenciaField As Short
        
        Private datosAdicionalesField As String
        
        ''' <summary>
        ''' Serialized as an opcionales wrapper containing one opcional element per item. A Nothing
        ''' array omits the wrapper, while an empty array writes an empty wrapper.
        ''' </summary>
        Private opcionalesField() As LpgCodigoDescripcionType
        
        '''<comentarios/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property ptoEmision() As Long
            Get
                Return Me.ptoEmisionField
            End Get
            Set
                Me.ptoEmisionField = value
            End Set
        End Property
        
        '''<comentarios/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nroOrden() As Long
            Get
                Return Me.nroOrdenField
            End Get
            Set
                Me.nroOrdenField = value
            End Set
        End Property
        
        '''<comentarios/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitComprador() As Long
            Get
                Return Me.cuitCompradorField
            End Get
            Set
                Me.cuitCompradorField = value
            End Set
        End Property
        
        '''<comentarios/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nroActComprador() As Long
            Get
                Return Me.nroActCompradorField
            End Get
            Set
                Me.nroActCompradorField = value
            End Set
        End Property
        
        '''<comentarios/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nroIngBrutoComprador() As Long
            Get
                Return Me.nroIngBrutoCompradorField
            End Get
            Set
                Me.nroIngBrutoCompradorField = value
            End Set
        End Property
        
        '''<comentarios/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codTipoOperacion() As String
            Get
                Return Me.codTipoOperacionField
            End Get
            Set
                Me.codTipoOperacionField = value
            End Set
        End Property
        
        '''<comentarios/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="integer")>  _
        Public Property nroContrato() As String
            Get
                ' Returns the stored text exactly as it was set. No numeric check or conversion
                ' happens in this property.
                Return Me.nroContratoField
            End Get
            Set
                Me.nroContratoField = value
            End Set
        End Property
        
        '''<comentarios/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codPuerto() As Long
            Get
                Return Me.codPuertoField
            End Get
            Set
                Me.codPuertoField = value
            End Set
        End Property
        
        '''<comentarios/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property descPuertoLocalidad() As String
            Get
                Return Me.descPuertoLocalidadField
            End Get
            Set
                Me.descPuertoLocalidadField = value
            End Set
        End Property
        
        '''<comentarios/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codGrano() As Long
            Get
                Return Me.codGranoField
            End Get
            Set
                Me.codGranoField = value
            End Set
        End Property
        
        '''<comentarios/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property pesoNetoSinCertificado() As Long
            Get
                Return Me.pesoNetoSinCertificadoField
            End Get
            Set
                Me.pesoNetoSinCertificadoField = value
            End Set
        End Property
        
        '''<comentarios/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitVendedor() As Long
            Get
                Return Me.cuitVendedorField
            End Get
            Set
                Me.cuitVendedorField = value
            End Set
        End Property
        
        '''<comentarios/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nroIngBrutoVendedor() As Long
            Get
                Return Me.nroIngBrutoVendedorField
            End Get
            Set
                Me.nroIngBrutoVendedorField = value
            End Set
        End Property
        
        '''<comentarios/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property actuaCorredor() As LpgSiNoType
            Get
                ' Reading this value is meaningful only when actuaCorredorSpecified is True, since
                ' an absent element leaves the field at its default.
                Return Me.actuaCorredorField
            End Get
            Set
                Me.actuaCorredorField = value
            End Set
        End Property
        
        '''<comentarios/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property actuaCorredorSpecified() As Boolean
            Get
                ' Marked XmlIgnore, so the flag itself never appears in the XML. It only tells the
                ' serializer whether actuaCorredor is present.
                Return Me.actuaCorredorFieldSpecified
            End Get
            Set
                Me.actuaCorredorFieldSpecified = value
            End Set
        End Property
        
        '''<comentarios/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property liquidaCorredor() As LpgSiNoType
            Get
                ' Always part of the request, unlike actuaCorredor, whose presence depends on its
                ' flag.
                Return Me.liquidaCorredorField
            End Get
            Set
                Me.liquidaCorredorField = value
            End Set
        End Property
        
        '''<comentarios/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitCorredor() As Long
            Get
                Return Me.cuitCorredorField
            End Get
            Set
                Me.cuitCorredorField = value
            End Set
        End Property
        
        '''<comentarios/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cuitCorredorSpecified() As Boolean
            Get
                ' After deserialization this reports whether cuitCorredor came in the message. A
                ' value of 0 with this flag False means the element was missing.
                Return Me.cuitCorredorFieldSpecified
            End Get
            Set
                Me.cuitCorredorFieldSpecified = value
            End Set
        End Property
        
        '''<comentarios/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property comisionCorredor() As Decimal
            Get
                Return Me.comisionCorredorField
            End Get
            Set
                Me.comisionCorredorField = value
            End Set
        End Property
        
        '''<comentarios/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property comisionCorredorSpecified() As Boolean
            Get
                ' Controls whether comisionCorredor is sent. A zero commission has to be marked as
                ' specified to be transmitted.
                Return Me.comisionCorredorFieldSpecified
            End Get
            Set
                Me.comisionCorredorFieldSpecified = value
            End Set
        End Property
        
        '''<comentarios/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nroIngBrutoCorredor() As Long
            Get
                Return Me.nroIngBrutoCorredorField
            End Get
            Set
                Me.nroIngBrutoCorredorField = value
            End Set
        End Property
        
        '''<comentarios/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property nroIngBrutoCorredorSpecified() As Boolean
            Get
                Return Me.nroIngBrutoCorredorFieldSpecified
            End Get
            Set
                Me.nroIngBrutoCorredorFieldSpecified = value
            End Set
        End Property
        
        '''<comentarios/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")>  _
        Public Property fechaPrecioOperacion() As Date
            Get
                ' The Date keeps a time part in memory, but only year, month and day cross the
                ' wire, so a time part does not survive the round trip.
                Return Me.fechaPrecioOperacionField
            End Get
            Set
                Me.fechaPrecioOperacionField = value
            End Set
        End Property
        
        '''<comentarios/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property precioRefTn() As Decimal
            Get
                ' precioRefTn has no Specified companion and is always sent, as 0 if never
                ' assigned.
                Return Me.precioRefTnField
            End Get
            Set
                Me.precioRefTnField = value
            End Set
        End Property
        
        '''<comentarios/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property alicIvaOperacion() As Decimal
            Get
                Return Me.alicIvaOperacionField
            End Get
            Set
                Me.alicIvaOperacionField = value
            End Set
        End Property
        
        '''<comentarios/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property alicIvaOperacionSpecified() As Boolean
            Get
                Return Me.alicIvaOperacionFieldSpecified
            End Get
            Set
                Me.alicIvaOperacionFieldSpecified = value
            End Set
        End Property
        
        '''<comentarios/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property campaniaPpal() As Long
            Get
                Return Me.campaniaPpalField
            End Get
            Set
                Me.campaniaPpalField = value
            End Set
        End Property
        
        '''<comentarios/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codLocProcedencia() As Long
            Get
                Return Me.codLocProcedenciaField
            End Get
            Set
                Me.codLocProcedenciaField = value
            End Set
        End Property
        
        '''<comentarios/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codProvProcedencia() As Short
            Get
                ' Assigning values here follows the Short range rule noted on the field.
                Return Me.codProvProcedenciaField
            End Get
            Set
                Me.codProvProcedenciaField = value
            End Set
        End Property
        
        '''<comentarios/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property datosAdicionales() As String
            Get
                Return Me.datosAdicionalesField
            End Get
            Set
                Me.datosAdicionalesField = value
            End Set
        End Property
        
        '''<comentarios/>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("opcional", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property opcionales() As LpgCodigoDescripcionType()
            Get
                ' Returns the array itself, so changes made to its items by the caller are seen by
                ' the next serialization.
                Return Me.opcionalesField
            End Get
            Set
                Me.opcionalesField = value
            End Set
        End Property
    End Class
    
    '''<comentarios/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/"),  _
     System.Serializable()>  _
    Public Class LpgCodigoDescripcionType
        
        ''' <summary>
        ''' Generic code and description pair used as the items of the opcionales array. Either
        ''' string may be Nothing, in which case its element is omitted.
        ''' </summary>
        Private codigoField As String
        
        Private descripcionField As String
        
        '''<comentarios/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codigo() As String
            Get
                Return Me.codigoField
            End Get
            Set
                Me.codigoField = value
            End Set
        End Property
        
        '''<comentarios/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property descripcion() As String
            Get
                Return Me.descripcionField
            End Get
            Set
                Me.descripcionField = value
            End Set
        End Property
    End Class
    
    '''<comentarios/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/"),  _
     System.Serializable()>  _
    Public Class LpgAutorizarAnticipoType
        
        ''' <summary>
        ''' The nested liquidacion element. If it is Nothing, the element is left out of the request
        ''' entirely.
        ''' </summary>
        Private liquidacionField As LpgLiquidacionAnticipoBaseType
        
        ''' <summary>
        ''' Serialized as a retenciones wrapper with one retencion element per item. Nothing omits
        ''' the wrapper, and Nothing items are skipped because IsNullable is False.
        ''' </summary>
        Private retencionesField() As LpgRetencionType
        
        ''' <summary>
        ''' Same wrapper rule as retenciones, with deduccion as the item element name inside
        ''' deducciones.
        ''' </summary>
        Private deduccionesField() As LpgDeduccionType
        
        '''<comentarios/>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property liquidacion() As LpgLiquidacionAnticipoBaseType
            Get
                ' This object is passed as the anticipo argument of lpgAutorizarAnticipo and
                ' becomes a child element of the request wrapper.
                Return Me.liquidacionField
            End Get
            Set
                Me.liquidacionField = value
            End Set
        End Property
        
        '''<comentarios/>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("retencion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property retenciones() As LpgRetencionType()
            Get
                Return Me.retencionesField
            End Get
            Set
                Me.retencionesField = value
            End Set
        End Property
        
        '''<comentarios/>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("deduccion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property deducciones() As LpgDeduccionType()
            Get
                Return Me.deduccionesField
            End Get
            Set
                Me.deduccionesField = value
            End Set
        End Property
    End Class
    
End Namespace
