' Sends SOAP requests for a group of adjustment, liquidation and lsg operations of one remote web
' service, as further members of the partial proxy class LpgService. A synchronous function packs
' its arguments into an object array in parameter order and passes it to the inherited Invoke.
' Invoke reads that method's SoapDocumentMethod and XmlElement attributes to build a wrapped,
' literal request and to pull the single return element out of the reply. An Async overload
' without userState forwards Nothing to the overload that takes one. That overload lazily stores a
' completion delegate in a field and calls InvokeAsync under the synchronous method's name. When
' the call ends, a private On...OperationCompleted handler turns the InvokeCompletedEventArgs into
' a typed args object and raises the matching event, but only if a handler is attached.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace lpgAFIP
    
    Partial Public Class LpgService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Public Overloads Sub liquidacionAjustarContratoAsync(ByVal auth As LpgAuthType, ByVal ajusteBase As LpgAjusteContratoBaseType, ByVal ajusteCredito As LpgAjustePorImporteType, ByVal ajusteDebito As LpgAjustePorImporteType, ByVal userState As Object)
            ' The delegate is built on the first asynchronous call and kept in this field, so
            ' later calls reuse the same instance rather than creating a new one each time.
            If (Me.liquidacionAjustarContratoOperationCompleted Is Nothing) Then
                ' AddressOf binds to this proxy instance, so completions of this operation come
                ' back through OnliquidacionAjustarContratoOperationCompleted on the same object
                ' that started them.
                Me.liquidacionAjustarContratoOperationCompleted = AddressOf Me.OnliquidacionAjustarContratoOperationCompleted
            End If
            ' InvokeAsync looks up serialization metadata by the operation name, so the string
            ' must match a proxy method with the SOAP attributes, and the four values must stay in
            ' that method's parameter order. The call returns at once, and the outcome arrives
            ' later through the stored delegate.
            Me.InvokeAsync("liquidacionAjustarContrato", New Object() {auth, ajusteBase, ajusteCredito, ajusteDebito}, Me.liquidacionAjustarContratoOperationCompleted, userState)
        End Sub
        
        Private Sub OnliquidacionAjustarContratoOperationCompleted(ByVal arg As Object)
            ' Not (x) Is Nothing tests the event's backing field, which holds the subscribed
            ' handlers. With no handler attached, the outcome is dropped without notice, including
            ' any Error.
            If (Not (Me.liquidacionAjustarContratoCompletedEvent) Is Nothing) Then
                ' The completion data arrives typed as Object. The cast is what gives access to
                ' Results, Error, Cancelled and UserState.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args receive the raw Results array together with the error, the cancel
                ' flag and the caller's userState, so a handler can tell which request finished
                ' when several are pending.
                RaiseEvent liquidacionAjustarContratoCompleted(Me, New liquidacionAjustarContratoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslpg/ajusteXCoeConsultar", RequestElementName:="ajusteXCoeConsReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", ResponseElementName:="ajusteXcoeConsResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ajusteXCoeConsultar(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As LpgAuthType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal coe As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal pdf As LpgSiNoType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal pdfSpecified As Boolean) As <System.Xml.Serialization.XmlElementAttribute("ajusteConsReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> LpgAjusteConsReturnType
            ' Values go by position: auth, coe, pdf, pdfSpecified. pdfSpecified is never written
            ' as an element because of XmlIgnore; it follows the XmlSerializer naming convention
            ' and acts as the presence flag for pdf. With pdfSpecified False, the pdf element is
            ' left out whatever its value; with True, it is sent. The reply wrapper is
            ' ajusteXcoeConsResp with a lower-case c, unlike the request's ajusteXCoeConsReq. XML
            ' names are case sensitive, so that spelling must match the reply exactly.
            Dim results() As Object = Me.Invoke("ajusteXCoeConsultar", New Object() {auth, coe, pdf, pdfSpecified})
            ' Invoke throws when the service answers with a SOAP fault, so this line runs only on
            ' a normal reply. results(0) holds the ajusteConsReturn element, and it is Nothing if
            ' the reply had no such element.
            Return CType(results(0),LpgAjusteConsReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ajusteXCoeConsultarAsync(ByVal auth As LpgAuthType, ByVal coe As Long, ByVal pdf As LpgSiNoType, ByVal pdfSpecified As Boolean)
            ' Calls made through this overload carry no token, so they cannot be matched to their
            ' completion or cancelled one by one.
            Me.ajusteXCoeConsultarAsync(auth, coe, pdf, pdfSpecified, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ajusteXCoeConsultarAsync(ByVal auth As LpgAuthType, ByVal coe As Long, ByVal pdf As LpgSiNoType, ByVal pdfSpecified As Boolean, ByVal userState As Object)
            ' The check makes the setup idempotent: if the field were ever Nothing again, the next
            ' call would simply build a fresh delegate to OnajusteXCoeConsultarOperationCompleted.
            If (Me.ajusteXCoeConsultarOperationCompleted Is Nothing) Then
                Me.ajusteXCoeConsultarOperationCompleted = AddressOf Me.OnajusteXCoeConsultarOperationCompleted
            End If
            ' A non-Nothing userState must differ from that of every call still pending on this
            ' proxy. InvokeAsync tracks pending calls by it, and CancelAsync(userState) uses it to
            ' cancel one of them.
            Me.InvokeAsync("ajusteXCoeConsultar", New Object() {auth, coe, pdf, pdfSpecified}, Me.ajusteXCoeConsultarOperationCompleted, userState)
        End Sub
        
        Private Sub OnajusteXCoeConsultarOperationCompleted(ByVal arg As Object)
            ' The argument is cast and ajusteXCoeConsultarCompleted raised only when a subscriber
            ' exists. A handler attached after the call completes gets nothing, because the
            ' outcome is not kept.
            If (Not (Me.ajusteXCoeConsultarCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ajusteXCoeConsultarCompleted(Me, New ajusteXCoeConsultarCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslpg/asociarLiquidacionAContrato", RequestElementName:="asociarLiqAContratoReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", ResponseElementName:="asociarLiqAContratoResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function asociarLiquidacionAContrato(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As LpgAuthType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal coe As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="integer")> ByVal nroContrato As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cuitComprador As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cuitVendedor As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cuitCorredor As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal cuitCorredorSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal codGrano As Long) As <System.Xml.Serialization.XmlElementAttribute("liquidacion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> LpgLiqConsReturnType
            ' Eight values are sent: auth, coe, nroContrato, the three cuit numbers,
            ' cuitCorredorSpecified and codGrano. nroContrato is a String with DataType integer,
            ' so it travels as text, must hold integer text and may have more digits than a Long
            ' allows. cuitCorredorSpecified decides whether cuitCorredor is sent. For example,
            ' cuitCorredor = 0 with the flag False gives a request with no cuitCorredor element,
            ' and with True it gives an element containing 0.
            Dim results() As Object = Me.Invoke("asociarLiquidacionAContrato", New Object() {auth, coe, nroContrato, cuitComprador, cuitVendedor, cuitCorredor, cuitCorredorSpecified, codGrano})
            ' The reply is read from its liquidacion element as LpgLiqConsReturnType. It is
            ' Nothing only when that element is absent, since faults throw before this point.
            Return CType(results(0),LpgLiqConsReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub asociarLiquidacionAContratoAsync(ByVal auth As LpgAuthType, ByVal coe As Long, ByVal nroContrato As String, ByVal cuitComprador As Long, ByVal cuitVendedor As Long, ByVal cuitCorredor As Long, ByVal cuitCorredorSpecified As Boolean, ByVal codGrano As Long)
            ' Keeps the eight operation values in the same order and supplies Nothing as
            ' userState.
            Me.asociarLiquidacionAContratoAsync(auth, coe, nroContrato, cuitComprador, cuitVendedor, cuitCorredor, cuitCorredorSpecified, codGrano, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub asociarLiquidacionAContratoAsync(ByVal auth As LpgAuthType, ByVal coe As Long, ByVal nroContrato As String, ByVal cuitComprador As Long, ByVal cuitVendedor As Long, ByVal cuitCorredor As Long, ByVal cuitCorredorSpecified As Boolean, ByVal codGrano As Long, ByVal userState As Object)
            If (Me.asociarLiquidacionAContratoOperationCompleted Is Nothing) Then
                Me.asociarLiquidacionAContratoOperationCompleted = AddressOf Me.OnasociarLiquidacionAContratoOperationCompleted
            End If
            ' This array must list the same eight values in the same order as in
            ' asociarLiquidacionAContrato. InvokeAsync maps them by position onto that method's
            ' parameters and XML attributes, so a swap would put values under the wrong elements.
            Me.InvokeAsync("asociarLiquidacionAContrato", New Object() {auth, coe, nroContrato, cuitComprador, cuitVendedor, cuitCorredor, cuitCorredorSpecified, codGrano}, Me.asociarLiquidacionAContratoOperationCompleted, userState)
        End Sub
        
        Private Sub OnasociarLiquidacionAContratoOperationCompleted(ByVal arg As Object)
            ' Error and Cancelled are passed on unchanged, so a handler has to check them before
            ' using the result.
            If (Not (Me.asociarLiquidacionAContratoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent asociarLiquidacionAContratoCompleted(Me, New asociarLiquidacionAContratoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslpg/liquidacionPorContratoConsultar", RequestElementName:="liquidacionPorContratoConsultarReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", ResponseElementName:="liquidacionPorContratoConsultarResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function liquidacionPorContratoConsultar(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As LpgAuthType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="integer")> ByVal nroContrato As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cuitComprador As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cuitVendedor As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cuitCorredor As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal cuitCorredorSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal codGrano As Long) As <System.Xml.Serialization.XmlElementAttribute("liqPorContratoCons", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> LpgLiqPorContratoConsReturnType
            ' Seven values are sent: the same list as asociarLiquidacionAContrato without coe.
            ' Because of that, the two arrays are not interchangeable. As there,
            ' cuitCorredorSpecified controls whether cuitCorredor appears, and nroContrato is
            ' integer text.
            Dim results() As Object = Me.Invoke("liquidacionPorContratoConsultar", New Object() {auth, nroContrato, cuitComprador, cuitVendedor, cuitCorredor, cuitCorredorSpecified, codGrano})
            ' The result is read from the liqPorContratoCons element inside the
            ' liquidacionPorContratoConsultarResp wrapper.
            Return CType(results(0),LpgLiqPorContratoConsReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub liquidacionPorContratoConsultarAsync(ByVal auth As LpgAuthType, ByVal nroContrato As String, ByVal cuitComprador As Long, ByVal cuitVendedor As Long, ByVal cuitCorredor As Long, ByVal cuitCorredorSpecified As Boolean, ByVal codGrano As Long)
            ' Forwards the seven operation values in order, with Nothing as userState.
            Me.liquidacionPorContratoConsultarAsync(auth, nroContrato, cuitComprador, cuitVendedor, cuitCorredor, cuitCorredorSpecified, codGrano, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub liquidacionPorContratoConsultarAsync(ByVal auth As LpgAuthType, ByVal nroContrato As String, ByVal cuitComprador As Long, ByVal cuitVendedor As Long, ByVal cuitCorredor As Long, ByVal cuitCorredorSpecified As Boolean, ByVal codGrano As Long, ByVal userState As Object)
            If (Me.liquidacionPorContratoConsultarOperationCompleted Is Nothing) Then
                Me.liquidacionPorContratoConsultarOperationCompleted = AddressOf Me.OnliquidacionPorContratoConsultarOperationCompleted
            End If
            ' This operation has its own delegate field and its own handler, so its completions
            ' raise only liquidacionPorContratoConsultarCompleted and never the events of other
            ' operations on the same proxy.
            Me.InvokeAsync("liquidacionPorContratoConsultar", New Object() {auth, nroContrato, cuitComprador, cuitVendedor, cuitCorredor, cuitCorredorSpecified, codGrano}, Me.liquidacionPorContratoConsultarOperationCompleted, userState)
        End Sub
        
        Private Sub OnliquidacionPorContratoConsultarOperationCompleted(ByVal arg As Object)
            ' As with the other handlers, nothing is raised when no subscriber is attached.
            If (Not (Me.liquidacionPorContratoConsultarCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent liquidacionPorContratoConsultarCompleted(Me, New liquidacionPorContratoConsultarCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslpg/ajustePorContratoConsultar", RequestElementName:="ajustePorContratoConsultarReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", ResponseElementName:="ajustePorContratoConsultarResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ajustePorContratoConsultar(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As LpgAuthType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="integer")> ByVal nroContrato As String) As <System.Xml.Serialization.XmlElementAttribute("ajusteContratoReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> LpgAjusteConsReturnType
            ' Only auth and nroContrato are sent. nroContrato is the single filter, carried as
            ' integer text.
            Dim results() As Object = Me.Invoke("ajustePorContratoConsultar", New Object() {auth, nroContrato})
            ' The return type is the same LpgAjusteConsReturnType as in ajusteXCoeConsultar and
            ' ajusteXNroOrdenConsultar, but here it is read from an element named
            ' ajusteContratoReturn. The element names in the attributes, not the type, tell the
            ' three replies apart.
            Return CType(results(0),LpgAjusteConsReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ajustePorContratoConsultarAsync(ByVal auth As LpgAuthType, ByVal nroContrato As String)
            ' Supplies Nothing as userState, so this call cannot be cancelled individually.
            Me.ajustePorContratoConsultarAsync(auth, nroContrato, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ajustePorContratoConsultarAsync(ByVal auth As LpgAuthType, ByVal nroContrato As String, ByVal userState As Object)
            If (Me.ajustePorContratoConsultarOperationCompleted Is Nothing) Then
                Me.ajustePorContratoConsultarOperationCompleted = AddressOf Me.OnajustePorContratoConsultarOperationCompleted
            End If
            ' Only two values go in the array, matching the two parameters of
            ' ajustePorContratoConsultar.
            Me.InvokeAsync("ajustePorContratoConsultar", New Object() {auth, nroContrato}, Me.ajustePorContratoConsultarOperationCompleted, userState)
        End Sub
        
        Private Sub OnajustePorContratoConsultarOperationCompleted(ByVal arg As Object)
            ' Raises ajustePorContratoConsultarCompleted only when a handler is attached.
            If (Not (Me.ajustePorContratoConsultarCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ajustePorContratoConsultarCompleted(Me, New ajustePorContratoConsultarCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslpg/ajusteXNroOrdenConsultar", RequestElementName:="ajusteXNroOrdenConsReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", ResponseElementName:="ajusteXNroOrdenConsResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ajusteXNroOrdenConsultar(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As LpgAuthType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal ptoEmision As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal nroOrden As Long) As <System.Xml.Serialization.XmlElementAttribute("ajusteXNroOrdenConsReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> LpgAjusteConsReturnType
            ' Looks up the record by ptoEmision and then nroOrden. Both are Long and are written
            ' as elements in that order after auth.
            Dim results() As Object = Me.Invoke("ajusteXNroOrdenConsultar", New Object() {auth, ptoEmision, nroOrden})
            ' The result comes from the ajusteXNroOrdenConsReturn element of the
            ' ajusteXNroOrdenConsResp wrapper.
            Return CType(results(0),LpgAjusteConsReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ajusteXNroOrdenConsultarAsync(ByVal auth As LpgAuthType, ByVal ptoEmision As Long, ByVal nroOrden As Long)
            ' Forwards ptoEmision and nroOrden unchanged, with Nothing as userState.
            Me.ajusteXNroOrdenConsultarAsync(auth, ptoEmision, nroOrden, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ajusteXNroOrdenConsultarAsync(ByVal auth As LpgAuthType, ByVal ptoEmision As Long, ByVal nroOrden As Long, ByVal userState As Object)
            If (Me.ajusteXNroOrdenConsultarOperationCompleted Is Nothing) Then
                Me.ajusteXNroOrdenConsultarOperationCompleted = AddressOf Me.OnajusteXNroOrdenConsultarOperationCompleted
            End If
            ' The order of the values, auth then ptoEmision then nroOrden, must match the
            ' synchronous method's parameters.
            Me.InvokeAsync("ajusteXNroOrdenConsultar", New Object() {auth, ptoEmision, nroOrden}, Me.ajusteXNroOrdenConsultarOperationCompleted, userState)
        End Sub
        
        Private Sub OnajusteXNroOrdenConsultarOperationCompleted(ByVal arg As Object)
            ' The Results array is handed on as received, without checking Error or Cancelled
            ' first.
            If (Not (Me.ajusteXNroOrdenConsultarCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ajusteXNroOrdenConsultarCompleted(Me, New ajusteXNroOrdenConsultarCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslpg/lsgAutorizar", RequestElementName:="lsgAutorizarReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", ResponseElementName:="lsgAutorizarResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function lsgAutorizar(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As LpgAuthType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal liqSecundariaBase As LsgLiqBaseType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal facturaPapel As LsgFacturaPapelBaseType) As <System.Xml.Serialization.XmlElementAttribute("oReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> LsgReturnType
            ' Sends auth, liqSecundariaBase and facturaPapel. XmlSerializer writes each complex
            ' argument from its public members, and a Nothing argument leaves its element out of
            ' the request.
            Dim results() As Object = Me.Invoke("lsgAutorizar", New Object() {auth, liqSecundariaBase, facturaPapel})
            ' The reply is read from an element named oReturn. lsgConsultarXCoe and
            ' lsgConsultarXNroOrden use the same name, which works because each call has its own
            ' response wrapper.
            Return CType(results(0),LsgReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub lsgAutorizarAsync(ByVal auth As LpgAuthType, ByVal liqSecundariaBase As LsgLiqBaseType, ByVal facturaPapel As LsgFacturaPapelBaseType)
            ' Supplies Nothing as userState while keeping the three operation arguments in order.
            Me.lsgAutorizarAsync(auth, liqSecundariaBase, facturaPapel, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub lsgAutorizarAsync(ByVal auth As LpgAuthType, ByVal liqSecundariaBase As LsgLiqBaseType, ByVal facturaPapel As LsgFacturaPapelBaseType, ByVal userState As Object)
            If (Me.lsgAutorizarOperationCompleted Is Nothing) Then
                Me.lsgAutorizarOperationCompleted = AddressOf Me.OnlsgAutorizarOperationCompleted
            End If
            ' The array carries the two complex arguments by reference. They are serialized when
            ' the request is built, so changing them after this call may affect what is sent.
            Me.InvokeAsync("lsgAutorizar", New Object() {auth, liqSecundariaBase, facturaPapel}, Me.lsgAutorizarOperationCompleted, userState)
        End Sub
        
        Private Sub OnlsgAutorizarOperationCompleted(ByVal arg As Object)
            If (Not (Me.lsgAutorizarCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent lsgAutorizarCompleted(Me, New lsgAutorizarCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslpg/lsgConsultarXCoe", RequestElementName:="lsgConsultarXCoeReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", ResponseElementName:="lsgConsultarXCoeResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function lsgConsultarXCoe(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As LpgAuthType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal coe As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal pdf As LpgSiNoType, <System.Xml.Serialization.XmlIgnoreAttribute()> <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal pdfSpecified As Boolean) As <System.Xml.Serialization.XmlElementAttribute("oReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> LsgConsultaReturnType
            ' Takes the same inputs as ajusteXCoeConsultar. The attributes on pdfSpecified are
            ' listed in the other order, but attribute order has no effect: pdfSpecified is still
            ' only the presence flag for pdf and is never sent itself.
            Dim results() As Object = Me.Invoke("lsgConsultarXCoe", New Object() {auth, coe, pdf, pdfSpecified})
            ' The result is cast to LsgConsultaReturnType, the same type that
            ' lsgConsultarXNroOrden returns.
            Return CType(results(0),LsgConsultaReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub lsgConsultarXCoeAsync(ByVal auth As LpgAuthType, ByVal coe As Long, ByVal pdf As LpgSiNoType, ByVal pdfSpecified As Boolean)
            ' Forwards coe, pdf and pdfSpecified unchanged, with Nothing as userState.
            Me.lsgConsultarXCoeAsync(auth, coe, pdf, pdfSpecified, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub lsgConsultarXCoeAsync(ByVal auth As LpgAuthType, ByVal coe As Long, ByVal pdf As LpgSiNoType, ByVal pdfSpecified As Boolean, ByVal userState As Object)
            If (Me.lsgConsultarXCoeOperationCompleted Is Nothing) Then
                Me.lsgConsultarXCoeOperationCompleted = AddressOf Me.OnlsgConsultarXCoeOperationCompleted
            End If
            ' The name "lsgConsultarXCoe" links this asynchronous call to the synchronous method's
            ' attributes, so renaming that method without changing this string breaks the call.
            Me.InvokeAsync("lsgConsultarXCoe", New Object() {auth, coe, pdf, pdfSpecified}, Me.lsgConsultarXCoeOperationCompleted, userState)
        End Sub
        
        Private Sub OnlsgConsultarXCoeOperationCompleted(ByVal arg As Object)
            ' The event is raised only when a handler is subscribed.
            If (Not (Me.lsgConsultarXCoeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent lsgConsultarXCoeCompleted(Me, New lsgConsultarXCoeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslpg/lsgConsultarXNroOrden", RequestElementName:="lsgConsultarXNroOrdenReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", ResponseElementName:="lsgConsultarXNroOrdenResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function lsgConsultarXNroOrden(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As LpgAuthType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal ptoEmision As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal nroOrden As Long) As <System.Xml.Serialization.XmlElementAttribute("oReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> LsgConsultaReturnType
            ' Uses the same ptoEmision and nroOrden pair as ajusteXNroOrdenConsultar, but against
            ' the lsg operation, and returns LsgConsultaReturnType.
            Dim results() As Object = Me.Invoke("lsgConsultarXNroOrden", New Object() {auth, ptoEmision, nroOrden})
            ' A SOAP fault would already have thrown in Invoke, so results(0) here comes from a
            ' normal reply.
            Return CType(results(0),LsgConsultaReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub lsgConsultarXNroOrdenAsync(ByVal auth As LpgAuthType, ByVal ptoEmision As Long, ByVal nroOrden As Long)
            ' Forwards with Nothing as userState.
            Me.lsgConsultarXNroOrdenAsync(auth, ptoEmision, nroOrden, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub lsgConsultarXNroOrdenAsync(ByVal auth As LpgAuthType, ByVal ptoEmision As Long, ByVal nroOrden As Long, ByVal userState As Object)
            If (Me.lsgConsultarXNroOrdenOperationCompleted Is Nothing) Then
                Me.lsgConsultarXNroOrdenOperationCompleted = AddressOf Me.OnlsgConsultarXNroOrdenOperationCompleted
            End If
            ' Uses its own completion field, so it does not share a delegate with
            ' ajusteXNroOrdenConsultarAsync, even though both send the same kinds of values.
            Me.InvokeAsync("lsgConsultarXNroOrden", New Object() {auth, ptoEmision, nroOrden}, Me.lsgConsultarXNroOrdenOperationCompleted, userState)
        End Sub
        
        Private Sub OnlsgConsultarXNroOrdenOperationCompleted(ByVal arg As Object)
            ' The args carry the caller's userState, so a handler can match the result to the
            ' request it started.
            If (Not (Me.lsgConsultarXNroOrdenCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent lsgConsultarXNroOrdenCompleted(Me, New lsgConsultarXNroOrdenCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslpg/lsgConsultarUltimoNroOrden", RequestElementName:="lsgConsultarUltimoNroOrdenReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", ResponseElementName:="lsgConsultarUltimoNroOrdenResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function lsgConsultarUltimoNroOrden(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As LpgAuthType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal ptoEmision As Long) As <System.Xml.Serialization.XmlElementAttribute("liqUltNroOrdenReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> LpgLiqUltNroOrdenReturnType
            ' Sends only auth and ptoEmision. The answer is read from liqUltNroOrdenReturn, as
            ' LpgLiqUltNroOrdenReturnType rather than an lsg type.
            Dim results() As Object = Me.Invoke("lsgConsultarUltimoNroOrden", New Object() {auth, ptoEmision})
            ' Returns Nothing if the reply lacks liqUltNroOrdenReturn; a fault throws in Invoke
            ' instead.
            Return CType(results(0),LpgLiqUltNroOrdenReturnType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub lsgConsultarUltimoNroOrdenAsync(ByVal auth As LpgAuthType, ByVal ptoEmision As Long)
            ' Passes Nothing as userState to the overload that takes one.
            Me.lsgConsultarUltimoNroOrdenAsync(auth, ptoEmision, Nothing)
        End Sub
        
    End Class
    
End Namespace
