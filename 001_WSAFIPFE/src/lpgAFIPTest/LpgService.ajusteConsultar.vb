' Exposes remote SOAP operations on the LpgService client, each as a blocking function that calls
' Invoke and casts the first result, plus Async overloads that call InvokeAsync and report back
' through a completed event. The blocking and async paths pass the same operation name string, and
' the base class uses that name to find the SOAP attributes on the blocking function, so each
' argument array must follow that function's parameter order. Every operation takes an LpgAuthType
' as its first argument. Each async path lazily caches one callback delegate and routes completion
' through a private handler that raises the public event only when it has subscribers.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace lpgAFIPTest
    
    Partial Public Class LpgService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Public Overloads Sub liquidacionAjustarContratoAsync(ByVal auth As LpgAuthType, ByVal ajusteBase As LpgAjusteContratoBaseType, ByVal ajusteCredito As LpgAjustePorImporteType, ByVal ajusteDebito As LpgAjustePorImporteType, ByVal userState As Object)
            ' The callback delegate is created on first use and kept in the field, so repeated
            ' async calls reuse one instance instead of allocating a new one each time.
            If (Me.liquidacionAjustarContratoOperationCompleted Is Nothing) Then
                Me.liquidacionAjustarContratoOperationCompleted = AddressOf Me.OnliquidacionAjustarContratoOperationCompleted
            End If
            ' InvokeAsync returns at once. On completion the base class posts the callback through
            ' the synchronization context captured at call time, so subscribers run on the
            ' caller's context, such as a UI thread. The four values are sent in the order auth,
            ' ajusteBase, ajusteCredito, ajusteDebito, and the same credit and debit type is used
            ' for both amounts.
            Me.InvokeAsync("liquidacionAjustarContrato", New Object() {auth, ajusteBase, ajusteCredito, ajusteDebito}, Me.liquidacionAjustarContratoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the base class's completion notice as a plain Object and turns it into the
        ''' operation-specific event arguments.
        ''' </summary>
        Private Sub OnliquidacionAjustarContratoOperationCompleted(ByVal arg As Object)
            ' Tests the event's backing field, so no event-args object is built when nobody is
            ' listening and the finished call is silently dropped.
            If (Not (Me.liquidacionAjustarContratoCompletedEvent) Is Nothing) Then
                ' The cast is valid because InvokeAsync always reports completion with an
                ' InvokeCompletedEventArgs.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are forwarded as they are. A failed or
                ' cancelled call still raises the event, and the handler must check Error and
                ' Cancelled before it uses the result.
                RaiseEvent liquidacionAjustarContratoCompleted(Me, New liquidacionAjustarContratoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslpg/ajusteXCoeConsultar", RequestElementName:="ajusteXCoeConsReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", ResponseElementName:="ajusteXcoeConsResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ajusteXCoeConsultar(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As LpgAuthType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal coe As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal pdf As LpgSiNoType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal pdfSpecified As Boolean) As <System.Xml.Serialization.XmlElementAttribute("ajusteConsReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> LpgAjusteConsReturnType
            ' Blocks until the response arrives. Invoke maps the array by position onto the
            ' parameters of this function. pdfSpecified carries XmlIgnore, so it is never sent as
            ' its own element; under the XmlSerializer Specified convention it decides whether the
            ' pdf element is written. For example, pdfSpecified = False omits pdf entirely.
            Dim results() As Object = Me.Invoke("ajusteXCoeConsultar", New Object() {auth, coe, pdf, pdfSpecified})
            ' With wrapped parameter style the unwrapped response yields one return element,
            ' ajusteConsReturn, at index 0. The cast throws if the response deserialized to
            ' another type.
            Return CType(results(0),LpgAjusteConsReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ajusteXCoeConsultarAsync(ByVal auth As LpgAuthType, ByVal coe As Long, ByVal pdf As LpgSiNoType, ByVal pdfSpecified As Boolean)
            ' Convenience overload that passes Nothing as userState, so the completed event cannot
            ' tell concurrent calls of this operation apart.
            Me.ajusteXCoeConsultarAsync(auth, coe, pdf, pdfSpecified, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ajusteXCoeConsultarAsync(ByVal auth As LpgAuthType, ByVal coe As Long, ByVal pdf As LpgSiNoType, ByVal pdfSpecified As Boolean, ByVal userState As Object)
            ' Same lazy delegate caching as the other async paths. The field belongs to this
            ' operation only, so callbacks of different operations never mix.
            If (Me.ajusteXCoeConsultarOperationCompleted Is Nothing) Then
                Me.ajusteXCoeConsultarOperationCompleted = AddressOf Me.OnajusteXCoeConsultarOperationCompleted
            End If
            ' The name passed here must match the blocking function exactly, because the base
            ' class reads the SOAP and XML attributes from that function to build the request.
            Me.InvokeAsync("ajusteXCoeConsultar", New Object() {auth, coe, pdf, pdfSpecified}, Me.ajusteXCoeConsultarOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for ajusteXCoeConsultar. It follows the same subscriber check and
        ''' cast as the other handlers and forwards all four completion values.
        ''' </summary>
        Private Sub OnajusteXCoeConsultarOperationCompleted(ByVal arg As Object)
            If (Not (Me.ajusteXCoeConsultarCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ajusteXCoeConsultarCompleted(Me, New ajusteXCoeConsultarCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslpg/asociarLiquidacionAContrato", RequestElementName:="asociarLiqAContratoReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", ResponseElementName:="asociarLiqAContratoResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function asociarLiquidacionAContrato(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As LpgAuthType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal coe As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="integer")> ByVal nroContrato As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cuitComprador As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cuitVendedor As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cuitCorredor As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal cuitCorredorSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal codGrano As Long) As <System.Xml.Serialization.XmlElementAttribute("liquidacion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> LpgLiqConsReturnType
            ' Sends eight values. nroContrato is a String, but its DataType "integer" makes it
            ' travel as an xs:integer element, so it must contain integer text.
            ' cuitCorredorSpecified is never sent itself; when it is False the cuitCorredor
            ' element is left out, and the value in cuitCorredor is ignored.
            Dim results() As Object = Me.Invoke("asociarLiquidacionAContrato", New Object() {auth, coe, nroContrato, cuitComprador, cuitVendedor, cuitCorredor, cuitCorredorSpecified, codGrano})
            ' The response element liquidacion is read as LpgLiqConsReturnType, so this
            ' association call hands back a settlement-style result rather than a plain status.
            Return CType(results(0),LpgLiqConsReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub asociarLiquidacionAContratoAsync(ByVal auth As LpgAuthType, ByVal coe As Long, ByVal nroContrato As String, ByVal cuitComprador As Long, ByVal cuitVendedor As Long, ByVal cuitCorredor As Long, ByVal cuitCorredorSpecified As Boolean, ByVal codGrano As Long)
            ' Passes Nothing as userState and otherwise forwards all eight arguments unchanged to
            ' the full async overload.
            Me.asociarLiquidacionAContratoAsync(auth, coe, nroContrato, cuitComprador, cuitVendedor, cuitCorredor, cuitCorredorSpecified, codGrano, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub asociarLiquidacionAContratoAsync(ByVal auth As LpgAuthType, ByVal coe As Long, ByVal nroContrato As String, ByVal cuitComprador As Long, ByVal cuitVendedor As Long, ByVal cuitCorredor As Long, ByVal cuitCorredorSpecified As Boolean, ByVal codGrano As Long, ByVal userState As Object)
            ' The delegate is created only once per client instance, on the first async call of
            ' this operation.
            If (Me.asociarLiquidacionAContratoOperationCompleted Is Nothing) Then
                Me.asociarLiquidacionAContratoOperationCompleted = AddressOf Me.OnasociarLiquidacionAContratoOperationCompleted
            End If
            ' The array order here (auth, coe, nroContrato, the three cuit values, the flag,
            ' codGrano) must stay identical to the blocking function's parameter list; reordering
            ' would bind values to the wrong elements without any compile error.
            Me.InvokeAsync("asociarLiquidacionAContrato", New Object() {auth, coe, nroContrato, cuitComprador, cuitVendedor, cuitCorredor, cuitCorredorSpecified, codGrano}, Me.asociarLiquidacionAContratoOperationCompleted, userState)
        End Sub
        
        Private Sub OnasociarLiquidacionAContratoOperationCompleted(ByVal arg As Object)
            ' Raises asociarLiquidacionAContratoCompleted only when it has subscribers, wrapping
            ' the same four completion values as the other handlers.
            If (Not (Me.asociarLiquidacionAContratoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent asociarLiquidacionAContratoCompleted(Me, New asociarLiquidacionAContratoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslpg/liquidacionPorContratoConsultar", RequestElementName:="liquidacionPorContratoConsultarReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", ResponseElementName:="liquidacionPorContratoConsultarResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function liquidacionPorContratoConsultar(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As LpgAuthType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="integer")> ByVal nroContrato As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cuitComprador As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cuitVendedor As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cuitCorredor As Long, <System.Xml.Serialization.XmlIgnoreAttribute(), System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cuitCorredorSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal codGrano As Long) As <System.Xml.Serialization.XmlElementAttribute("liqPorContratoCons", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> LpgLiqPorContratoConsReturnType
            ' Same contract and party fields as asociarLiquidacionAContrato but without coe, so it
            ' sends seven values. On this function the XmlIgnore and XmlElement attributes on
            ' cuitCorredorSpecified are written in one attribute list, which has the same effect
            ' as the separate lists used elsewhere.
            Dim results() As Object = Me.Invoke("liquidacionPorContratoConsultar", New Object() {auth, nroContrato, cuitComprador, cuitVendedor, cuitCorredor, cuitCorredorSpecified, codGrano})
            ' Reads the liqPorContratoCons element as LpgLiqPorContratoConsReturnType.
            Return CType(results(0),LpgLiqPorContratoConsReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub liquidacionPorContratoConsultarAsync(ByVal auth As LpgAuthType, ByVal nroContrato As String, ByVal cuitComprador As Long, ByVal cuitVendedor As Long, ByVal cuitCorredor As Long, ByVal cuitCorredorSpecified As Boolean, ByVal codGrano As Long)
            ' userState defaults to Nothing here.
            Me.liquidacionPorContratoConsultarAsync(auth, nroContrato, cuitComprador, cuitVendedor, cuitCorredor, cuitCorredorSpecified, codGrano, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub liquidacionPorContratoConsultarAsync(ByVal auth As LpgAuthType, ByVal nroContrato As String, ByVal cuitComprador As Long, ByVal cuitVendedor As Long, ByVal cuitCorredor As Long, ByVal cuitCorredorSpecified As Boolean, ByVal codGrano As Long, ByVal userState As Object)
            If (Me.liquidacionPorContratoConsultarOperationCompleted Is Nothing) Then
                Me.liquidacionPorContratoConsultarOperationCompleted = AddressOf Me.OnliquidacionPorContratoConsultarOperationCompleted
            End If
            ' Uses the name liquidacionPorContratoConsultar so the async request is built from the
            ' same attributes as the blocking call.
            Me.InvokeAsync("liquidacionPorContratoConsultar", New Object() {auth, nroContrato, cuitComprador, cuitVendedor, cuitCorredor, cuitCorredorSpecified, codGrano}, Me.liquidacionPorContratoConsultarOperationCompleted, userState)
        End Sub
        
        Private Sub OnliquidacionPorContratoConsultarOperationCompleted(ByVal arg As Object)
            ' When there are no subscribers the completion is discarded, including any Error it
            ' carries.
            If (Not (Me.liquidacionPorContratoConsultarCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent liquidacionPorContratoConsultarCompleted(Me, New liquidacionPorContratoConsultarCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslpg/ajustePorContratoConsultar", RequestElementName:="ajustePorContratoConsultarReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", ResponseElementName:="ajustePorContratoConsultarResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ajustePorContratoConsultar(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As LpgAuthType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="integer")> ByVal nroContrato As String) As <System.Xml.Serialization.XmlElementAttribute("ajusteContratoReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> LpgAjusteConsReturnType
            ' Takes only auth and the contract number, which is serialized as xs:integer text. It
            ' returns the same LpgAjusteConsReturnType as ajusteXCoeConsultar, but read from the
            ' response element ajusteContratoReturn. A mismatch in that element name would leave
            ' the result as Nothing rather than raise an error.
            Dim results() As Object = Me.Invoke("ajustePorContratoConsultar", New Object() {auth, nroContrato})
            ' results(0) is the single unwrapped return value.
            Return CType(results(0),LpgAjusteConsReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ajustePorContratoConsultarAsync(ByVal auth As LpgAuthType, ByVal nroContrato As String)
            ' Forwards to the three-argument overload with Nothing as userState.
            Me.ajustePorContratoConsultarAsync(auth, nroContrato, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ajustePorContratoConsultarAsync(ByVal auth As LpgAuthType, ByVal nroContrato As String, ByVal userState As Object)
            If (Me.ajustePorContratoConsultarOperationCompleted Is Nothing) Then
                Me.ajustePorContratoConsultarOperationCompleted = AddressOf Me.OnajustePorContratoConsultarOperationCompleted
            End If
            ' Two-element argument array: auth, then nroContrato.
            Me.InvokeAsync("ajustePorContratoConsultar", New Object() {auth, nroContrato}, Me.ajustePorContratoConsultarOperationCompleted, userState)
        End Sub
        
        Private Sub OnajustePorContratoConsultarOperationCompleted(ByVal arg As Object)
            If (Not (Me.ajustePorContratoConsultarCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ajustePorContratoConsultarCompleted(Me, New ajustePorContratoConsultarCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslpg/ajusteXNroOrdenConsultar", RequestElementName:="ajusteXNroOrdenConsReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", ResponseElementName:="ajusteXNroOrdenConsResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ajusteXNroOrdenConsultar(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As LpgAuthType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal ptoEmision As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal nroOrden As Long) As <System.Xml.Serialization.XmlElementAttribute("ajusteXNroOrdenConsReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> LpgAjusteConsReturnType
            ' Looks up an adjustment by ptoEmision and nroOrden. For example, ptoEmision = 3 and
            ' nroOrden = 120 send the array {auth, 3, 120}, which becomes three child elements in
            ' that order under ajusteXNroOrdenConsReq.
            Dim results() As Object = Me.Invoke("ajusteXNroOrdenConsultar", New Object() {auth, ptoEmision, nroOrden})
            ' Same return type as the other two adjustment queries, here taken from
            ' ajusteXNroOrdenConsReturn.
            Return CType(results(0),LpgAjusteConsReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ajusteXNroOrdenConsultarAsync(ByVal auth As LpgAuthType, ByVal ptoEmision As Long, ByVal nroOrden As Long)
            ' Overload with no userState; it passes Nothing.
            Me.ajusteXNroOrdenConsultarAsync(auth, ptoEmision, nroOrden, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ajusteXNroOrdenConsultarAsync(ByVal auth As LpgAuthType, ByVal ptoEmision As Long, ByVal nroOrden As Long, ByVal userState As Object)
            If (Me.ajusteXNroOrdenConsultarOperationCompleted Is Nothing) Then
                Me.ajusteXNroOrdenConsultarOperationCompleted = AddressOf Me.OnajusteXNroOrdenConsultarOperationCompleted
            End If
            ' The callback field is initialized just above, so it is never Nothing when passed
            ' here.
            Me.InvokeAsync("ajusteXNroOrdenConsultar", New Object() {auth, ptoEmision, nroOrden}, Me.ajusteXNroOrdenConsultarOperationCompleted, userState)
        End Sub
        
        Private Sub OnajusteXNroOrdenConsultarOperationCompleted(ByVal arg As Object)
            ' Same subscriber guard as the other handlers: it builds the typed event args and
            ' raises ajusteXNroOrdenConsultarCompleted only when a handler is attached.
            If (Not (Me.ajusteXNroOrdenConsultarCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ajusteXNroOrdenConsultarCompleted(Me, New ajusteXNroOrdenConsultarCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslpg/lsgAutorizar", RequestElementName:="lsgAutorizarReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", ResponseElementName:="lsgAutorizarResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function lsgAutorizar(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As LpgAuthType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal liqSecundariaBase As LsgLiqBaseType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal facturaPapel As LsgFacturaPapelBaseType) As <System.Xml.Serialization.XmlElementAttribute("oReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> LsgReturnType
            ' Sends a request with three parts: auth, the secondary settlement data and the paper
            ' invoice data. Both objects are serialized with unqualified child elements in the
            ' wslpg namespace. The reply is read from oReturn as LsgReturnType.
            Dim results() As Object = Me.Invoke("lsgAutorizar", New Object() {auth, liqSecundariaBase, facturaPapel})
            ' Several lsg operations name their return element oReturn, but the type cast here is
            ' LsgReturnType, unlike the LsgConsultaReturnType of the query operations.
            Return CType(results(0),LsgReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub lsgAutorizarAsync(ByVal auth As LpgAuthType, ByVal liqSecundariaBase As LsgLiqBaseType, ByVal facturaPapel As LsgFacturaPapelBaseType)
            ' Passes Nothing as userState to the four-argument overload.
            Me.lsgAutorizarAsync(auth, liqSecundariaBase, facturaPapel, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub lsgAutorizarAsync(ByVal auth As LpgAuthType, ByVal liqSecundariaBase As LsgLiqBaseType, ByVal facturaPapel As LsgFacturaPapelBaseType, ByVal userState As Object)
            If (Me.lsgAutorizarOperationCompleted Is Nothing) Then
                Me.lsgAutorizarOperationCompleted = AddressOf Me.OnlsgAutorizarOperationCompleted
            End If
            ' Starts lsgAutorizar without blocking, using the same parameter order as the blocking
            ' function.
            Me.InvokeAsync("lsgAutorizar", New Object() {auth, liqSecundariaBase, facturaPapel}, Me.lsgAutorizarOperationCompleted, userState)
        End Sub
        
        Private Sub OnlsgAutorizarOperationCompleted(ByVal arg As Object)
            If (Not (Me.lsgAutorizarCompletedEvent) Is Nothing) Then
                ' The cast relies on the base class always completing with
                ' InvokeCompletedEventArgs.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent lsgAutorizarCompleted(Me, New lsgAutorizarCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslpg/lsgConsultarXCoe", RequestElementName:="lsgConsultarXCoeReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", ResponseElementName:="lsgConsultarXCoeResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function lsgConsultarXCoe(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As LpgAuthType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal coe As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal pdf As LpgSiNoType, <System.Xml.Serialization.XmlIgnoreAttribute(), System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal pdfSpecified As Boolean) As <System.Xml.Serialization.XmlElementAttribute("oReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> LsgConsultaReturnType
            ' Same shape as ajusteXCoeConsultar: coe plus an optional pdf controlled by
            ' pdfSpecified. It returns LsgConsultaReturnType from oReturn, a different type from
            ' the one the ajuste query returns.
            Dim results() As Object = Me.Invoke("lsgConsultarXCoe", New Object() {auth, coe, pdf, pdfSpecified})
            ' The cast fails at run time only if deserialization produced another type; a missing
            ' element yields Nothing.
            Return CType(results(0),LsgConsultaReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub lsgConsultarXCoeAsync(ByVal auth As LpgAuthType, ByVal coe As Long, ByVal pdf As LpgSiNoType, ByVal pdfSpecified As Boolean)
            ' Async overload without userState; it passes Nothing.
            Me.lsgConsultarXCoeAsync(auth, coe, pdf, pdfSpecified, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub lsgConsultarXCoeAsync(ByVal auth As LpgAuthType, ByVal coe As Long, ByVal pdf As LpgSiNoType, ByVal pdfSpecified As Boolean, ByVal userState As Object)
            If (Me.lsgConsultarXCoeOperationCompleted Is Nothing) Then
                Me.lsgConsultarXCoeOperationCompleted = AddressOf Me.OnlsgConsultarXCoeOperationCompleted
            End If
            ' Four-element array, with pdfSpecified included so the serializer can decide whether
            ' to emit pdf.
            Me.InvokeAsync("lsgConsultarXCoe", New Object() {auth, coe, pdf, pdfSpecified}, Me.lsgConsultarXCoeOperationCompleted, userState)
        End Sub
        
        Private Sub OnlsgConsultarXCoeOperationCompleted(ByVal arg As Object)
            ' Forwards completion to lsgConsultarXCoeCompleted only when it has subscribers.
            If (Not (Me.lsgConsultarXCoeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent lsgConsultarXCoeCompleted(Me, New lsgConsultarXCoeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslpg/lsgConsultarXNroOrden", RequestElementName:="lsgConsultarXNroOrdenReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", ResponseElementName:="lsgConsultarXNroOrdenResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function lsgConsultarXNroOrden(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As LpgAuthType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal ptoEmision As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal nroOrden As Long) As <System.Xml.Serialization.XmlElementAttribute("oReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> LsgConsultaReturnType
            ' Queries by ptoEmision and nroOrden, the same pair used by ajusteXNroOrdenConsultar,
            ' and shares LsgConsultaReturnType with lsgConsultarXCoe.
            Dim results() As Object = Me.Invoke("lsgConsultarXNroOrden", New Object() {auth, ptoEmision, nroOrden})
            ' The result is taken from index 0 of the unwrapped response.
            Return CType(results(0),LsgConsultaReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub lsgConsultarXNroOrdenAsync(ByVal auth As LpgAuthType, ByVal ptoEmision As Long, ByVal nroOrden As Long)
            ' Passes Nothing as userState.
            Me.lsgConsultarXNroOrdenAsync(auth, ptoEmision, nroOrden, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub lsgConsultarXNroOrdenAsync(ByVal auth As LpgAuthType, ByVal ptoEmision As Long, ByVal nroOrden As Long, ByVal userState As Object)
            If (Me.lsgConsultarXNroOrdenOperationCompleted Is Nothing) Then
                Me.lsgConsultarXNroOrdenOperationCompleted = AddressOf Me.OnlsgConsultarXNroOrdenOperationCompleted
            End If
            ' The argument order auth, ptoEmision, nroOrden matches the blocking function's
            ' parameters.
            Me.InvokeAsync("lsgConsultarXNroOrden", New Object() {auth, ptoEmision, nroOrden}, Me.lsgConsultarXNroOrdenOperationCompleted, userState)
        End Sub
        
        Private Sub OnlsgConsultarXNroOrdenOperationCompleted(ByVal arg As Object)
            If (Not (Me.lsgConsultarXNroOrdenCompletedEvent) Is Nothing) Then
                ' Converts the raw completion notice into the typed lsgConsultarXNroOrden event
                ' arguments.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent lsgConsultarXNroOrdenCompleted(Me, New lsgConsultarXNroOrdenCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslpg/lsgConsultarUltimoNroOrden", RequestElementName:="lsgConsultarUltimoNroOrdenReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", ResponseElementName:="lsgConsultarUltimoNroOrdenResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function lsgConsultarUltimoNroOrden(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As LpgAuthType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal ptoEmision As Long) As <System.Xml.Serialization.XmlElementAttribute("liqUltNroOrdenReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> LpgLiqUltNroOrdenReturnType
            ' Sends only auth and ptoEmision. The reply, liqUltNroOrdenReturn, is read as
            ' LpgLiqUltNroOrdenReturnType, so this lsg operation shares its result type with the
            ' Lpg family instead of the Lsg types.
            Dim results() As Object = Me.Invoke("lsgConsultarUltimoNroOrden", New Object() {auth, ptoEmision})
            ' Cast of the single returned object to the declared result type.
            Return CType(results(0),LpgLiqUltNroOrdenReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub lsgConsultarUltimoNroOrdenAsync(ByVal auth As LpgAuthType, ByVal ptoEmision As Long)
            ' Forwards with userState set to Nothing, so completions of concurrent calls made
            ' through this overload cannot be told apart by state.
            Me.lsgConsultarUltimoNroOrdenAsync(auth, ptoEmision, Nothing)
        End Sub
        
    End Class
    
End Namespace
