' Talks to a remote SOAP web service over HTTP. LpgService turns each operation into a synchronous
' method that blocks on Invoke, plus a pair of asynchronous methods that start InvokeAsync and
' later raise a matching Completed event. The classes after the client are property bags whose XML
' attributes tell XmlSerializer which element names, namespace and schema types to use when
' writing the request body and reading the reply. Data flows from a caller-built object such as
' LpgAutorizarAnticipoType, through serialization in the base protocol class, to the server. The
' first element of the reply comes back cast to the declared return type. The only mutable state
' the client adds is its per-operation callback fields, which are filled on first asynchronous
' use.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace lpgAFIPTest
    
    Partial Public Class LpgService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Holds the delegate handed to InvokeAsync for cgInformarCalidad. It stays Nothing until
        ''' the first asynchronous call, then is kept and reused, so later calls do not build a new
        ''' delegate.
        ''' </summary>
        Private cgInformarCalidadOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Lazily created completion delegate for lpgAutorizarAnticipo, filled the same way as the
        ''' one above.
        ''' </summary>
        Private lpgAutorizarAnticipoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Lazily created completion delegate for lpgCancelarAnticipo.
        ''' </summary>
        Private lpgCancelarAnticipoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Lazily created completion delegate for lpgAnularContraDocumento.
        ''' </summary>
        Private lpgAnularContraDocumentoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Lazily created completion delegate for lsgAnularContraDocumento. Each operation keeps
        ''' its own field, so two operations never share a callback.
        ''' </summary>
        Private lsgAnularContraDocumentoOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Raised when a cgInformarCalidadAsync call ends. Visual Basic backs the event with a
        ''' hidden cgInformarCalidadCompletedEvent field, which the completion method tests before
        ''' raising.
        ''' </summary>
        Public Event cgInformarCalidadCompleted As cgInformarCalidadCompletedEventHandler
        
        ''' <summary>
        ''' Raised when an lpgAutorizarAnticipoAsync call ends, successfully, with an error, or
        ''' cancelled.
        ''' </summary>
        Public Event lpgAutorizarAnticipoCompleted As lpgAutorizarAnticipoCompletedEventHandler
        
        ''' <summary>
        ''' Raised when an lpgCancelarAnticipoAsync call ends.
        ''' </summary>
        Public Event lpgCancelarAnticipoCompleted As lpgCancelarAnticipoCompletedEventHandler
        
        ''' <summary>
        ''' Raised when an lpgAnularContraDocumentoAsync call ends.
        ''' </summary>
        Public Event lpgAnularContraDocumentoCompleted As lpgAnularContraDocumentoCompletedEventHandler
        
        ''' <summary>
        ''' Raised when an lsgAnularContraDocumentoAsync call ends.
        ''' </summary>
        Public Event lsgAnularContraDocumentoCompleted As lsgAnularContraDocumentoCompletedEventHandler
        
        ''' <summary>
        ''' Starts cgInformarCalidad without blocking and returns at once. The outcome arrives only
        ''' through cgInformarCalidadCompleted. userState is carried unchanged into the event args,
        ''' and it is also the key that CancelAsync uses to find this call.
        ''' </summary>
        Public Overloads Sub cgInformarCalidadAsync(ByVal auth As LpgAuthType, ByVal coe As Long, ByVal calidad As CgCalidadType, ByVal userState As Object)
            ' The delegate is bound once and then reused for every later call of this operation.
            If (Me.cgInformarCalidadOperationCompleted Is Nothing) Then
                Me.cgInformarCalidadOperationCompleted = AddressOf Me.OncgInformarCalidadOperationCompleted
            End If
            ' The base class maps arguments by position, so the order auth, coe, calidad must
            ' match the operation's parameters. The name string must also match the operation name
            ' exactly.
            Me.InvokeAsync("cgInformarCalidad", New Object() {auth, coe, calidad}, Me.cgInformarCalidadOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when InvokeAsync finishes. The call goes through the synchronization context
        ''' captured when the call started, so a caller on a UI thread gets the event back on that
        ''' thread.
        ''' </summary>
        Private Sub OncgInformarCalidadOperationCompleted(ByVal arg As Object)
            ' With no subscribers the backing field is Nothing, so nothing is raised and the
            ' result, including any error, is silently dropped.
            If (Not (Me.cgInformarCalidadCompletedEvent) Is Nothing) Then
                ' The base class passes InvokeCompletedEventArgs as the callback state, and this
                ' cast unwraps it.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed through unchanged, so
                ' subscribers can tell a failed or cancelled call from a successful one.
                RaiseEvent cgInformarCalidadCompleted(Me, New cgInformarCalidadCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Uses document/literal wrapped style. The arguments are written inside an
        ''' LpgAutorizarAnticipoReq element and the reply is read from LpgAutorizarAnticipoResp,
        ''' both in the service namespace. The first string is the SOAPAction value the server uses
        ''' to dispatch the request. Unqualified parameters mean child elements such as auth and
        ''' anticipo are written without a namespace.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslpg/lpgAutorizarAnticipo", RequestElementName:="LpgAutorizarAnticipoReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", ResponseElementName:="LpgAutorizarAnticipoResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function lpgAutorizarAnticipo(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As LpgAuthType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal anticipo As LpgAutorizarAnticipoType) As <System.Xml.Serialization.XmlElementAttribute("liqReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> LpgLiqReturnType
            ' Blocks until the HTTP exchange ends. A SOAP fault from the server is thrown as
            ' SoapException and a transport failure as WebException, so the return line is reached
            ' only after a reply has been read.
            Dim results() As Object = Me.Invoke("lpgAutorizarAnticipo", New Object() {auth, anticipo})
            ' Index 0 is the liqReturn element, the only output this operation declares. The cast
            ' turns it into the typed result.
            Return CType(results(0),LpgLiqReturnType)
        End Function
        
        ''' <summary>
        ''' Convenience overload that passes Nothing as userState, so the completed event carries no
        ''' caller state.
        ''' </summary>
        Public Overloads Sub lpgAutorizarAnticipoAsync(ByVal auth As LpgAuthType, ByVal anticipo As LpgAutorizarAnticipoType)
            ' Delegates to the three-argument overload so that the lazy delegate setup lives in
            ' one place.
            Me.lpgAutorizarAnticipoAsync(auth, anticipo, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous form of lpgAutorizarAnticipo. It returns at once, and its result arrives in
        ''' lpgAutorizarAnticipoCompleted.
        ''' </summary>
        Public Overloads Sub lpgAutorizarAnticipoAsync(ByVal auth As LpgAuthType, ByVal anticipo As LpgAutorizarAnticipoType, ByVal userState As Object)
            If (Me.lpgAutorizarAnticipoOperationCompleted Is Nothing) Then
                Me.lpgAutorizarAnticipoOperationCompleted = AddressOf Me.OnlpgAutorizarAnticipoOperationCompleted
            End If
            ' Arguments must keep the same order as in the synchronous lpgAutorizarAnticipo: auth,
            ' then anticipo.
            Me.InvokeAsync("lpgAutorizarAnticipo", New Object() {auth, anticipo}, Me.lpgAutorizarAnticipoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion path for lpgAutorizarAnticipo, run through the captured synchronization
        ''' context.
        ''' </summary>
        Private Sub OnlpgAutorizarAnticipoOperationCompleted(ByVal arg As Object)
            ' Nothing is raised when no handler is attached.
            If (Not (Me.lpgAutorizarAnticipoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results here holds the same decoded array the synchronous method indexes at 0.
                RaiseEvent lpgAutorizarAnticipoCompleted(Me, New lpgAutorizarAnticipoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Wrapped in LpgCancelarAnticipoReq and LpgCancelarAnticipoResp. The four scalar arguments
        ''' are always written, because Long and the LpgSiNoType enum have no Specified companions.
        ''' A coe of 0 is therefore still sent as 0, not omitted.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslpg/lpgCancelarAnticipo", RequestElementName:="LpgCancelarAnticipoReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", ResponseElementName:="LpgCancelarAnticipoResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function lpgCancelarAnticipo(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As LpgAuthType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal coe As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal ptoEmision As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal nroOrden As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal pdf As LpgSiNoType) As <System.Xml.Serialization.XmlElementAttribute("liqConsReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> LpgLiqConsReturnType
            ' The array order auth, coe, ptoEmision, nroOrden, pdf must stay in step with the
            ' parameter list above. Swapping two Long values would still compile but send the
            ' wrong data.
            Dim results() As Object = Me.Invoke("lpgCancelarAnticipo", New Object() {auth, coe, ptoEmision, nroOrden, pdf})
            ' The reply element here is liqConsReturn, a different type from the liqReturn that
            ' lpgAutorizarAnticipo returns.
            Return CType(results(0),LpgLiqConsReturnType)
        End Function
        
        ''' <summary>
        ''' Overload with no caller state. It forwards Nothing as userState.
        ''' </summary>
        Public Overloads Sub lpgCancelarAnticipoAsync(ByVal auth As LpgAuthType, ByVal coe As Long, ByVal ptoEmision As Long, ByVal nroOrden As Long, ByVal pdf As LpgSiNoType)
            Me.lpgCancelarAnticipoAsync(auth, coe, ptoEmision, nroOrden, pdf, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous form of lpgCancelarAnticipo. Its result arrives in
        ''' lpgCancelarAnticipoCompleted.
        ''' </summary>
        Public Overloads Sub lpgCancelarAnticipoAsync(ByVal auth As LpgAuthType, ByVal coe As Long, ByVal ptoEmision As Long, ByVal nroOrden As Long, ByVal pdf As LpgSiNoType, ByVal userState As Object)
            If (Me.lpgCancelarAnticipoOperationCompleted Is Nothing) Then
                Me.lpgCancelarAnticipoOperationCompleted = AddressOf Me.OnlpgCancelarAnticipoOperationCompleted
            End If
            ' Five arguments in the same positional order as the synchronous call.
            Me.InvokeAsync("lpgCancelarAnticipo", New Object() {auth, coe, ptoEmision, nroOrden, pdf}, Me.lpgCancelarAnticipoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion path for lpgCancelarAnticipo.
        ''' </summary>
        Private Sub OnlpgCancelarAnticipoOperationCompleted(ByVal arg As Object)
            ' Skips raising when no handler is attached.
            If (Not (Me.lpgCancelarAnticipoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the base class's outcome in the operation-specific event args before
                ' raising.
                RaiseEvent lpgCancelarAnticipoCompleted(Me, New lpgCancelarAnticipoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same parameter and return types as lsgAnularContraDocumento below. Only the SOAPAction
        ''' and the wrapper element names (LpgAnularContraDocumentoReq/Resp) differ, so calling the
        ''' wrong one compiles cleanly but asks the server for a different operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslpg/lpgAnularContraDocumento", RequestElementName:="LpgAnularContraDocumentoReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", ResponseElementName:="LpgAnularContraDocumentoResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function lpgAnularContraDocumento(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As LpgAuthType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal anulacionBase As LpgAnulacionBaseType) As <System.Xml.Serialization.XmlElementAttribute("liqConsReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> LpgLiqConsReturnType
            ' anulacionBase is written as a single element holding puntoEmision, nroOrden and
            ' coeAnular.
            Dim results() As Object = Me.Invoke("lpgAnularContraDocumento", New Object() {auth, anulacionBase})
            ' Returns the liqConsReturn element from the reply.
            Return CType(results(0),LpgLiqConsReturnType)
        End Function
        
        ''' <summary>
        ''' Overload with no caller state.
        ''' </summary>
        Public Overloads Sub lpgAnularContraDocumentoAsync(ByVal auth As LpgAuthType, ByVal anulacionBase As LpgAnulacionBaseType)
            Me.lpgAnularContraDocumentoAsync(auth, anulacionBase, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous form of lpgAnularContraDocumento. Its result arrives in
        ''' lpgAnularContraDocumentoCompleted.
        ''' </summary>
        Public Overloads Sub lpgAnularContraDocumentoAsync(ByVal auth As LpgAuthType, ByVal anulacionBase As LpgAnulacionBaseType, ByVal userState As Object)
            If (Me.lpgAnularContraDocumentoOperationCompleted Is Nothing) Then
                Me.lpgAnularContraDocumentoOperationCompleted = AddressOf Me.OnlpgAnularContraDocumentoOperationCompleted
            End If
            ' The operation name string here selects the lpg variant. Changing it to the lsg one
            ' would reroute the call.
            Me.InvokeAsync("lpgAnularContraDocumento", New Object() {auth, anulacionBase}, Me.lpgAnularContraDocumentoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion path for lpgAnularContraDocumento.
        ''' </summary>
        Private Sub OnlpgAnularContraDocumentoOperationCompleted(ByVal arg As Object)
            ' Skips raising when no handler is attached.
            If (Not (Me.lpgAnularContraDocumentoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the error, cancellation flag and caller state through unchanged.
                RaiseEvent lpgAnularContraDocumentoCompleted(Me, New lpgAnularContraDocumentoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Twin of lpgAnularContraDocumento, dispatched by its own SOAPAction and wrapped in
        ''' LsgAnularContraDocumentoReq/Resp. It takes the same LpgAnulacionBaseType and returns the
        ''' same LpgLiqConsReturnType.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslpg/lsgAnularContraDocumento", RequestElementName:="LsgAnularContraDocumentoReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", ResponseElementName:="LsgAnularContraDocumentoResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function lsgAnularContraDocumento(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As LpgAuthType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal anulacionBase As LpgAnulacionBaseType) As <System.Xml.Serialization.XmlElementAttribute("liqConsReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> LpgLiqConsReturnType
            ' The name string must read lsgAnularContraDocumento for the matching SOAP metadata to
            ' be used.
            Dim results() As Object = Me.Invoke("lsgAnularContraDocumento", New Object() {auth, anulacionBase})
            ' Returns the liqConsReturn element from the reply.
            Return CType(results(0),LpgLiqConsReturnType)
        End Function
        
        ''' <summary>
        ''' Overload with no caller state.
        ''' </summary>
        Public Overloads Sub lsgAnularContraDocumentoAsync(ByVal auth As LpgAuthType, ByVal anulacionBase As LpgAnulacionBaseType)
            Me.lsgAnularContraDocumentoAsync(auth, anulacionBase, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous form of lsgAnularContraDocumento. Its result arrives in
        ''' lsgAnularContraDocumentoCompleted.
        ''' </summary>
        Public Overloads Sub lsgAnularContraDocumentoAsync(ByVal auth As LpgAuthType, ByVal anulacionBase As LpgAnulacionBaseType, ByVal userState As Object)
            If (Me.lsgAnularContraDocumentoOperationCompleted Is Nothing) Then
                Me.lsgAnularContraDocumentoOperationCompleted = AddressOf Me.OnlsgAnularContraDocumentoOperationCompleted
            End If
            ' Positional arguments auth, anulacionBase, matching the synchronous call.
            Me.InvokeAsync("lsgAnularContraDocumento", New Object() {auth, anulacionBase}, Me.lsgAnularContraDocumentoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion path for lsgAnularContraDocumento.
        ''' </summary>
        Private Sub OnlsgAnularContraDocumentoOperationCompleted(ByVal arg As Object)
            ' Skips raising when no handler is attached.
            If (Not (Me.lsgAnularContraDocumentoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises with this client as sender, so one handler can serve several client
                ' instances.
                RaiseEvent lsgAnularContraDocumentoCompleted(Me, New lsgAnularContraDocumentoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Makes the base class's cancellation callable from outside the class. It finds a pending
        ''' call by the userState given to its Async method. A cancelled call still completes, with
        ''' Cancelled set in the event args.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Forwards unchanged. Shadows hides the base member by name instead of overriding it.
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A Nothing url returns False before the Uri constructor is reached.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' Needs an absolute URL. A malformed or relative string throws UriFormatException here
            ' rather than returning False.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' The host comparison ignores case, so LOCALHOST matches. A loopback address written
            ' as an IP is compared as text and does not match.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                ' Both conditions held: a non-privileged port and the local host name.
                Return true
            End If
            ' Any other host, or a port below 1024, ends here.
            Return false
        End Function
    End Class
    
    ''' <summary>
    ''' XmlType puts this type in the service namespace for XmlSerializer. Serializable and
    ''' DesignerCategory affect only runtime serialization and designer handling, not the XML shape.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>  _
    Public Class dummyRespType
        
        ''' <summary>
        ''' Backing field for the single child element, which is named return in the XML.
        ''' </summary>
        Private returnField As returnDummyRespType
        
        ''' <summary>
        ''' The brackets escape the Visual Basic keyword Return, so the property and the XML element
        ''' keep the name return.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property [return]() As returnDummyRespType
            Get
                ' Nothing here means the reply had no return element.
                Return Me.returnField
            End Get
            Set
                Me.returnField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Type of the return element inside dummyRespType, in the same service namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>  _
    Public Class returnDummyRespType
        
        ''' <summary>
        ''' All three string fields stay Nothing when their elements are absent from the reply.
        ''' </summary>
        Private appserverField As String
        
        Private authserverField As String
        
        Private dbserverField As String
        
        ''' <summary>
        ''' Read from an unqualified appserver element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property appserver() As String
            Get
                Return Me.appserverField
            End Get
            Set
                Me.appserverField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Read from an unqualified authserver element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property authserver() As String
            Get
                Return Me.authserverField
            End Get
            Set
                Me.authserverField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Read from an unqualified dbserver element.
        ''' </summary>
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
    ''' Request payload for both annulment operations, holding three Long values.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>  _
    Public Class LpgAnulacionBaseType
        
        ''' <summary>
        ''' No Specified flag exists for these three fields, so each is always serialized,
        ''' defaulting to 0 when unset.
        ''' </summary>
        Private puntoEmisionField As Long
        
        Private nroOrdenField As Long
        
        Private coeAnularField As Long
        
        ''' <summary>
        ''' Written as an unqualified puntoEmision element. Note that the cancellation call names
        ''' the same kind of value ptoEmision.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property puntoEmision() As Long
            Get
                Return Me.puntoEmisionField
            End Get
            Set
                Me.puntoEmisionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nroOrden() As Long
            Get
                Return Me.nroOrdenField
            End Get
            Set
                Me.nroOrdenField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written as an unqualified coeAnular element.
        ''' </summary>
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
    
    ''' <summary>
    ''' Body of an advance settlement request, nested as the liquidacion element of
    ''' LpgAutorizarAnticipoType. Value-type members without a Specified companion are always
    ''' written, even when left at their defaults.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>  _
    Public Class LpgLiquidacionAnticipoBaseType
        
        Private ptoEmisionField As Long
        
        Private nroOrdenField As Long
        
        Private cuitCompradorField As Long
        
        Private nroActCompradorField As Long
        
        Private nroIngBrutoCompradorField As Long
        
        Private codTipoOperacionField As String
        
        Private nroContratoField As String
        
        Private codPuertoField As Long
        
        Private descPuertoLocalidadField As String
        
        Private codGranoField As Long
        
        Private pesoNetoSinCertificadoField As Long
        
        Private cuitVendedorField As Long
        
        Private nroIngBrutoVendedorField As Long
        
        ''' <summary>
        ''' Enum fields paired with a Specified Boolean are sent only when that Boolean is True.
        ''' Setting actuaCorredor alone leaves it out of the request.
        ''' </summary>
        Private actuaCorredorField As LpgSiNoType
        
        ''' <summary>
        ''' Companion flag for actuaCorredor. XmlSerializer reads it when writing and sets it to
        ''' True when the element appears in input.
        ''' </summary>
        Private actuaCorredorFieldSpecified As Boolean
        
        ''' <summary>
        ''' This enum has no Specified companion, so it is always serialized, using its first member
        ''' when unset.
        ''' </summary>
        Private liquidaCorredorField As LpgSiNoType
        
        Private cuitCorredorField As Long
        
        ''' <summary>
        ''' Must be set to True for cuitCorredor to be sent. Otherwise the Long value is ignored.
        ''' </summary>
        Private cuitCorredorFieldSpecified As Boolean
        
        Private comisionCorredorField As Decimal
        
        ''' <summary>
        ''' Must be set to True for comisionCorredor to be sent.
        ''' </summary>
        Private comisionCorredorFieldSpecified As Boolean
        
        Private nroIngBrutoCorredorField As Long
        
        ''' <summary>
        ''' Must be set to True for nroIngBrutoCorredor to be sent.
        ''' </summary>
        Private nroIngBrutoCorredorFieldSpecified As Boolean
        
        Private fechaPrecioOperacionField As Date
        
        Private precioRefTnField As Decimal
        
        Private alicIvaOperacionField As Decimal
        
        ''' <summary>
        ''' Must be set to True for alicIvaOperacion to be sent.
        ''' </summary>
        Private alicIvaOperacionFieldSpecified As Boolean
        
        Private campaniaPpalField As Long
        
        Private codLocProcedenciaField As Long
        
        ''' <summary>
        ''' Short limits this code to the range -32768 to 32767.
        ''' </summary>
        Private codProvProcedenciaField As Short
        
        Private datosAdicionalesField As String
        
        ''' <summary>
        ''' An array of code/description pairs written under an opcionales wrapper element.
        ''' </summary>
        Private opcionalesField() As LpgCodigoDescripcionType
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property ptoEmision() As Long
            Get
                Return Me.ptoEmisionField
            End Get
            Set
                Me.ptoEmisionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nroOrden() As Long
            Get
                Return Me.nroOrdenField
            End Get
            Set
                Me.nroOrdenField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitComprador() As Long
            Get
                Return Me.cuitCompradorField
            End Get
            Set
                Me.cuitCompradorField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nroActComprador() As Long
            Get
                Return Me.nroActCompradorField
            End Get
            Set
                Me.nroActCompradorField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nroIngBrutoComprador() As Long
            Get
                Return Me.nroIngBrutoCompradorField
            End Get
            Set
                Me.nroIngBrutoCompradorField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codTipoOperacion() As String
            Get
                Return Me.codTipoOperacionField
            End Get
            Set
                Me.codTipoOperacionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Declared with schema type integer but held as text, so its size is not bounded by Long.
        ''' The content should be a plain integer literal.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="integer")>  _
        Public Property nroContrato() As String
            Get
                Return Me.nroContratoField
            End Get
            Set
                Me.nroContratoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codPuerto() As Long
            Get
                Return Me.codPuertoField
            End Get
            Set
                Me.codPuertoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property descPuertoLocalidad() As String
            Get
                Return Me.descPuertoLocalidadField
            End Get
            Set
                Me.descPuertoLocalidadField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codGrano() As Long
            Get
                Return Me.codGranoField
            End Get
            Set
                Me.codGranoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property pesoNetoSinCertificado() As Long
            Get
                Return Me.pesoNetoSinCertificadoField
            End Get
            Set
                Me.pesoNetoSinCertificadoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitVendedor() As Long
            Get
                Return Me.cuitVendedorField
            End Get
            Set
                Me.cuitVendedorField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nroIngBrutoVendedor() As Long
            Get
                Return Me.nroIngBrutoVendedorField
            End Get
            Set
                Me.nroIngBrutoVendedorField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property actuaCorredor() As LpgSiNoType
            Get
                Return Me.actuaCorredorField
            End Get
            Set
                Me.actuaCorredorField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps this flag out of the XML. It only tells the serializer whether
        ''' actuaCorredor is present.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property actuaCorredorSpecified() As Boolean
            Get
                Return Me.actuaCorredorFieldSpecified
            End Get
            Set
                Me.actuaCorredorFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property liquidaCorredor() As LpgSiNoType
            Get
                Return Me.liquidaCorredorField
            End Get
            Set
                Me.liquidaCorredorField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitCorredor() As Long
            Get
                Return Me.cuitCorredorField
            End Get
            Set
                Me.cuitCorredorField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Controls whether cuitCorredor is written. It is set to True when the element is read.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cuitCorredorSpecified() As Boolean
            Get
                Return Me.cuitCorredorFieldSpecified
            End Get
            Set
                Me.cuitCorredorFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property comisionCorredor() As Decimal
            Get
                Return Me.comisionCorredorField
            End Get
            Set
                Me.comisionCorredorField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Controls whether comisionCorredor is written.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property comisionCorredorSpecified() As Boolean
            Get
                Return Me.comisionCorredorFieldSpecified
            End Get
            Set
                Me.comisionCorredorFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nroIngBrutoCorredor() As Long
            Get
                Return Me.nroIngBrutoCorredorField
            End Get
            Set
                Me.nroIngBrutoCorredorField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Controls whether nroIngBrutoCorredor is written.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property nroIngBrutoCorredorSpecified() As Boolean
            Get
                Return Me.nroIngBrutoCorredorFieldSpecified
            End Get
            Set
                Me.nroIngBrutoCorredorFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' DataType date writes only the calendar date in yyyy-MM-dd form, so any time part of the
        ''' Date value is dropped.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")>  _
        Public Property fechaPrecioOperacion() As Date
            Get
                Return Me.fechaPrecioOperacionField
            End Get
            Set
                Me.fechaPrecioOperacionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Decimal avoids binary rounding of the reference price. It is always sent, with 0 when
        ''' unset.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property precioRefTn() As Decimal
            Get
                Return Me.precioRefTnField
            End Get
            Set
                Me.precioRefTnField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property alicIvaOperacion() As Decimal
            Get
                Return Me.alicIvaOperacionField
            End Get
            Set
                Me.alicIvaOperacionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Controls whether alicIvaOperacion is written. When False, the rate stays at its Decimal
        ''' default and is not sent.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property alicIvaOperacionSpecified() As Boolean
            Get
                Return Me.alicIvaOperacionFieldSpecified
            End Get
            Set
                Me.alicIvaOperacionFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property campaniaPpal() As Long
            Get
                Return Me.campaniaPpalField
            End Get
            Set
                Me.campaniaPpalField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codLocProcedencia() As Long
            Get
                Return Me.codLocProcedenciaField
            End Get
            Set
                Me.codLocProcedenciaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codProvProcedencia() As Short
            Get
                Return Me.codProvProcedenciaField
            End Get
            Set
                Me.codProvProcedenciaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property datosAdicionales() As String
            Get
                Return Me.datosAdicionalesField
            End Get
            Set
                Me.datosAdicionalesField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Each element is written as an opcional item inside the opcionales wrapper. When the
        ''' array is Nothing, the wrapper is omitted entirely. IsNullable false means Nothing
        ''' entries produce no item.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("opcional", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property opcionales() As LpgCodigoDescripcionType()
            Get
                Return Me.opcionalesField
            End Get
            Set
                Me.opcionalesField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Generic code/description pair, used for the optional items of a settlement.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>  _
    Public Class LpgCodigoDescripcionType
        
        Private codigoField As String
        
        Private descripcionField As String
        
        ''' <summary>
        ''' Both members are strings, so numeric-looking codes keep any leading zeros.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codigo() As String
            Get
                Return Me.codigoField
            End Get
            Set
                Me.codigoField = value
            End Set
        End Property
        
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
    
    ''' <summary>
    ''' Top-level anticipo argument of lpgAutorizarAnticipo. It nests one settlement body with
    ''' optional retention and deduction lists.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>  _
    Public Class LpgAutorizarAnticipoType
        
        ''' <summary>
        ''' Written as the liquidacion element. When left Nothing, the element is omitted from the
        ''' request.
        ''' </summary>
        Private liquidacionField As LpgLiquidacionAnticipoBaseType
        
        Private retencionesField() As LpgRetencionType
        
        Private deduccionesField() As LpgDeduccionType
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property liquidacion() As LpgLiquidacionAnticipoBaseType
            Get
                Return Me.liquidacionField
            End Get
            Set
                Me.liquidacionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Items are written as retencion elements inside retenciones. A Nothing array omits the
        ''' wrapper.
        ''' </summary>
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
        
        ''' <summary>
        ''' Items are written as deduccion elements inside deducciones. A Nothing array omits the
        ''' wrapper.
        ''' </summary>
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
