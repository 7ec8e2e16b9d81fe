' Calls operations of a remote SOAP service as methods of a client proxy class built on
' SoapHttpClientProtocol. Each operation has a blocking function and a pair of Async overloads.
' The function passes the operation name and an object array in declared parameter order to
' Invoke, then casts the first result to a typed return object. The short Async overload forwards
' with a Nothing user state. The long one lazily stores a completion delegate in a per-operation
' field, starts InvokeAsync, and its handler turns the library's InvokeCompletedEventArgs into a
' typed args object and raises the matching Completed event.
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
        
        ''' <summary>
        ''' The attribute gives the SOAPAction header value and wraps every parameter inside a
        ''' cgBuscarCtgReq element in the request namespace. Unqualified form writes each child
        ''' element without that namespace, and literal use serializes it by the XmlSerializer
        ''' schema rules. Each Boolean named like a value plus Specified is excluded from the
        ''' message by XmlIgnore. Instead it tells the serializer whether the value before it is
        ''' written at all. For example, nroPlanta=5 with nroPlantaSpecified=False produces no
        ''' nroPlanta element. Dates marked DataType "date" are written as xs:date, so any time of
        ''' day is dropped.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslpg/cgBuscarCtg", RequestElementName:="cgBuscarCtgReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", ResponseElementName:="cgBuscarCtgResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function cgBuscarCtg(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As LpgAuthType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal tipoCertificado As CgTipoCertificadoType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cuitDepositante As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal nroPlanta As Integer, <System.Xml.Serialization.XmlIgnoreAttribute(),  _
                    System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal nroPlantaSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal codGrano As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal campania As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal nroCtg As Long, <System.Xml.Serialization.XmlIgnoreAttribute(),  _
                    System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal nroCtgSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal tipoCtg As CgTipoCtgType, <System.Xml.Serialization.XmlIgnoreAttribute(),  _
                    System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal tipoCtgSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal nroCartaPorte As Long, <System.Xml.Serialization.XmlIgnoreAttribute(),  _
                    System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal nroCartaPorteSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")> ByVal fechaConfirmacionCtgDes As Date, <System.Xml.Serialization.XmlIgnoreAttribute(),  _
                    System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")> ByVal fechaConfirmacionCtgDesSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")> ByVal fechaConfirmacionCtgHas As Date, <System.Xml.Serialization.XmlIgnoreAttribute(),  _
                    System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")> ByVal fechaConfirmacionCtgHasSpecified As Boolean) As <System.Xml.Serialization.XmlElementAttribute("oReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> CgBuscarCtgReturnType
            
            ' The array must keep exactly the order of the method's parameters, Specified flags
            ' included. Invoke maps the values to the parameter list by position, not by name, so
            ' swapping two entries would put values under the wrong elements. Invoke blocks until
            ' the reply arrives. A SOAP fault or transport failure surfaces here as an exception
            ' rather than as a return value.
            Dim results() As Object = Me.Invoke("cgBuscarCtg", New Object() {auth, tipoCertificado, cuitDepositante, nroPlanta, nroPlantaSpecified, codGrano, campania, nroCtg, nroCtgSpecified, tipoCtg, tipoCtgSpecified, nroCartaPorte, nroCartaPorteSpecified, fechaConfirmacionCtgDes, fechaConfirmacionCtgDesSpecified, fechaConfirmacionCtgHas, fechaConfirmacionCtgHasSpecified})
            ' The response has one wrapped child, oReturn, so the deserialized object is always in
            ' slot 0. CType only succeeds if that element was read as CgBuscarCtgReturnType.
            Return CType(results(0),CgBuscarCtgReturnType)
        End Function
        
        ''' <summary>
        ''' Fire-and-forget overload that forwards with a Nothing user state. Completion is reported
        ''' only through the cgBuscarCtgCompleted event, so the caller cannot tell two overlapping
        ''' calls apart by state.
        ''' </summary>
        Public Overloads Sub cgBuscarCtgAsync(ByVal auth As LpgAuthType, ByVal tipoCertificado As CgTipoCertificadoType, ByVal cuitDepositante As Long, ByVal nroPlanta As Integer, ByVal nroPlantaSpecified As Boolean, ByVal codGrano As Long, ByVal campania As Long, ByVal nroCtg As Long, ByVal nroCtgSpecified As Boolean, ByVal tipoCtg As CgTipoCtgType, ByVal tipoCtgSpecified As Boolean, ByVal nroCartaPorte As Long, ByVal nroCartaPorteSpecified As Boolean, ByVal fechaConfirmacionCtgDes As Date, ByVal fechaConfirmacionCtgDesSpecified As Boolean, ByVal fechaConfirmacionCtgHas As Date, ByVal fechaConfirmacionCtgHasSpecified As Boolean)
            Me.cgBuscarCtgAsync(auth, tipoCertificado, cuitDepositante, nroPlanta, nroPlantaSpecified, codGrano, campania, nroCtg, nroCtgSpecified, tipoCtg, tipoCtgSpecified, nroCartaPorte, nroCartaPorteSpecified, fechaConfirmacionCtgDes, fechaConfirmacionCtgDesSpecified, fechaConfirmacionCtgHas, fechaConfirmacionCtgHasSpecified, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the same request without blocking and returns at once. userState is handed back
        ''' untouched in the completed event's args, so a caller can match each result to the call
        ''' that made it.
        ''' </summary>
        Public Overloads Sub cgBuscarCtgAsync(ByVal auth As LpgAuthType, ByVal tipoCertificado As CgTipoCertificadoType, ByVal cuitDepositante As Long, ByVal nroPlanta As Integer, ByVal nroPlantaSpecified As Boolean, ByVal codGrano As Long, ByVal campania As Long, ByVal nroCtg As Long, ByVal nroCtgSpecified As Boolean, ByVal tipoCtg As CgTipoCtgType, ByVal tipoCtgSpecified As Boolean, ByVal nroCartaPorte As Long, ByVal nroCartaPorteSpecified As Boolean, ByVal fechaConfirmacionCtgDes As Date, ByVal fechaConfirmacionCtgDesSpecified As Boolean, ByVal fechaConfirmacionCtgHas As Date, ByVal fechaConfirmacionCtgHasSpecified As Boolean, ByVal userState As Object)
            ' The delegate is created on first use and reused for every later call, so each async
            ' request does not allocate a new one. It must be set before InvokeAsync below,
            ' because that call receives the field's current value as its callback.
            If (Me.cgBuscarCtgOperationCompleted Is Nothing) Then
                Me.cgBuscarCtgOperationCompleted = AddressOf Me.OncgBuscarCtgOperationCompleted
            End If
            ' Same positional argument array as the blocking call. InvokeAsync runs the request in
            ' the background and later calls the stored delegate with an InvokeCompletedEventArgs.
            ' That callback is posted through the async operation machinery of the base class.
            Me.InvokeAsync("cgBuscarCtg", New Object() {auth, tipoCertificado, cuitDepositante, nroPlanta, nroPlantaSpecified, codGrano, campania, nroCtg, nroCtgSpecified, tipoCtg, tipoCtgSpecified, nroCartaPorte, nroCartaPorteSpecified, fechaConfirmacionCtgDes, fechaConfirmacionCtgDesSpecified, fechaConfirmacionCtgHas, fechaConfirmacionCtgHasSpecified}, Me.cgBuscarCtgOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Callback target for every cgBuscarCtg async call. The arg is always the
        ''' InvokeCompletedEventArgs built by the base class.
        ''' </summary>
        Private Sub OncgBuscarCtgOperationCompleted(ByVal arg As Object)
            ' The event's backing field is Nothing when no handler is attached. Checking it first
            ' skips the cast and the allocation of an args object that nobody would receive.
            If (Not (Me.cgBuscarCtgCompletedEvent) Is Nothing) Then
                ' The typed cast exposes the results array, any Error, the Cancelled flag and the
                ' caller's UserState, which are all copied into the event args below.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The four values are passed through unchanged, in this order, to the typed args
                ' constructor. When Error is set, the handler should inspect it before reading any
                ' result.
                RaiseEvent cgBuscarCtgCompleted(Me, New cgBuscarCtgCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Here coe and both emission dates are optional, each with its own Specified flag, while
        ''' cuitDepositante, codGrano and campania are always sent. For example, coeSpecified=False
        ''' with both date flags True sends only the date range with the three fixed values.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslpg/cgBuscarCertConSaldoDisponible", RequestElementName:="cgBuscarCertConSaldoDisponibleReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", ResponseElementName:="cgBuscarCertConSaldoDisponibleResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function cgBuscarCertConSaldoDisponible(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As LpgAuthType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal cuitDepositante As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal codGrano As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal campania As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal coe As Long, <System.Xml.Serialization.XmlIgnoreAttribute(),  _
                    System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal coeSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")> ByVal fechaEmisionDes As Date, <System.Xml.Serialization.XmlIgnoreAttribute(),  _
                    System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")> ByVal fechaEmisionDesSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")> ByVal fechaEmisionHas As Date, <System.Xml.Serialization.XmlIgnoreAttribute(),  _
                    System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")> ByVal fechaEmisionHasSpecified As Boolean) As <System.Xml.Serialization.XmlElementAttribute("oReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> CgBuscarCertConSaldoDisponibleReturnType
            
            ' Ten entries in declared order. Each Specified flag sits right after its value so the
            ' serializer pairs them by position.
            Dim results() As Object = Me.Invoke("cgBuscarCertConSaldoDisponible", New Object() {auth, cuitDepositante, codGrano, campania, coe, coeSpecified, fechaEmisionDes, fechaEmisionDesSpecified, fechaEmisionHas, fechaEmisionHasSpecified})
            ' The reply's single oReturn element becomes results(0), cast to the saldo-disponible
            ' return type.
            Return CType(results(0),CgBuscarCertConSaldoDisponibleReturnType)
        End Function
        
        ''' <summary>
        ''' Convenience overload that forwards with a Nothing user state, so results arrive only
        ''' through the completed event.
        ''' </summary>
        Public Overloads Sub cgBuscarCertConSaldoDisponibleAsync(ByVal auth As LpgAuthType, ByVal cuitDepositante As Long, ByVal codGrano As Long, ByVal campania As Long, ByVal coe As Long, ByVal coeSpecified As Boolean, ByVal fechaEmisionDes As Date, ByVal fechaEmisionDesSpecified As Boolean, ByVal fechaEmisionHas As Date, ByVal fechaEmisionHasSpecified As Boolean)
            Me.cgBuscarCertConSaldoDisponibleAsync(auth, cuitDepositante, codGrano, campania, coe, coeSpecified, fechaEmisionDes, fechaEmisionDesSpecified, fechaEmisionHas, fechaEmisionHasSpecified, Nothing)
        End Sub
        
        ''' <summary>
        ''' Async form of the same query. The completion delegate is kept in its own field, so calls
        ''' to this operation never share a callback with the other operations.
        ''' </summary>
        Public Overloads Sub cgBuscarCertConSaldoDisponibleAsync(ByVal auth As LpgAuthType, ByVal cuitDepositante As Long, ByVal codGrano As Long, ByVal campania As Long, ByVal coe As Long, ByVal coeSpecified As Boolean, ByVal fechaEmisionDes As Date, ByVal fechaEmisionDesSpecified As Boolean, ByVal fechaEmisionHas As Date, ByVal fechaEmisionHasSpecified As Boolean, ByVal userState As Object)
            If (Me.cgBuscarCertConSaldoDisponibleOperationCompleted Is Nothing) Then
                Me.cgBuscarCertConSaldoDisponibleOperationCompleted = AddressOf Me.OncgBuscarCertConSaldoDisponibleOperationCompleted
            End If
            ' The lazily stored delegate is passed as the callback. userState comes back in the
            ' completed event unchanged.
            Me.InvokeAsync("cgBuscarCertConSaldoDisponible", New Object() {auth, cuitDepositante, codGrano, campania, coe, coeSpecified, fechaEmisionDes, fechaEmisionDesSpecified, fechaEmisionHas, fechaEmisionHasSpecified}, Me.cgBuscarCertConSaldoDisponibleOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the base-class completion args into
        ''' cgBuscarCertConSaldoDisponibleCompletedEventArgs. It raises the event only when at least
        ''' one handler is attached.
        ''' </summary>
        Private Sub OncgBuscarCertConSaldoDisponibleOperationCompleted(ByVal arg As Object)
            If (Not (Me.cgBuscarCertConSaldoDisponibleCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent cgBuscarCertConSaldoDisponibleCompleted(Me, New cgBuscarCertConSaldoDisponibleCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This operation has no optional parameters, hence no Specified flags. Its response
        ''' element is named liqUltNroOrdenReturn rather than oReturn, and deserialization matches
        ''' that name exactly.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslpg/cgConsultarUltimoNroOrden", RequestElementName:="cgConsultarUltimoNroOrdenReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", ResponseElementName:="cgConsultarUltimoNroOrdenResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function cgConsultarUltimoNroOrden(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As LpgAuthType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal ptoEmision As Long) As <System.Xml.Serialization.XmlElementAttribute("liqUltNroOrdenReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> LpgLiqUltNroOrdenReturnType
            ' Only auth and ptoEmision are sent, in that order.
            Dim results() As Object = Me.Invoke("cgConsultarUltimoNroOrden", New Object() {auth, ptoEmision})
            ' The result is cast to LpgLiqUltNroOrdenReturnType, a different return type from the
            ' other operations in this class.
            Return CType(results(0),LpgLiqUltNroOrdenReturnType)
        End Function
        
        ''' <summary>
        ''' Overload without state. It delegates to the three-argument form with Nothing.
        ''' </summary>
        Public Overloads Sub cgConsultarUltimoNroOrdenAsync(ByVal auth As LpgAuthType, ByVal ptoEmision As Long)
            Me.cgConsultarUltimoNroOrdenAsync(auth, ptoEmision, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same lazy-delegate pattern. The field is checked and filled before InvokeAsync because
        ''' the call captures the delegate at this moment.
        ''' </summary>
        Public Overloads Sub cgConsultarUltimoNroOrdenAsync(ByVal auth As LpgAuthType, ByVal ptoEmision As Long, ByVal userState As Object)
            If (Me.cgConsultarUltimoNroOrdenOperationCompleted Is Nothing) Then
                Me.cgConsultarUltimoNroOrdenOperationCompleted = AddressOf Me.OncgConsultarUltimoNroOrdenOperationCompleted
            End If
            Me.InvokeAsync("cgConsultarUltimoNroOrden", New Object() {auth, ptoEmision}, Me.cgConsultarUltimoNroOrdenOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises cgConsultarUltimoNroOrdenCompleted with the results, error, cancel flag and user
        ''' state copied from the base args.
        ''' </summary>
        Private Sub OncgConsultarUltimoNroOrdenOperationCompleted(ByVal arg As Object)
            If (Not (Me.cgConsultarUltimoNroOrdenCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent cgConsultarUltimoNroOrdenCompleted(Me, New cgConsultarUltimoNroOrdenCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' pdf is optional. With pdfSpecified False no pdf element is written, whatever value pdf
        ''' holds, so the LpgSiNoType default never reaches the wire by accident.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslpg/cgSolicitarAnulacion", RequestElementName:="cgSolicitarAnulacionReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", ResponseElementName:="cgSolicitarAnulacionResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function cgSolicitarAnulacion(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As LpgAuthType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal coe As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal pdf As LpgSiNoType, <System.Xml.Serialization.XmlIgnoreAttribute(),  _
                    System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal pdfSpecified As Boolean) As <System.Xml.Serialization.XmlElementAttribute("oReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> CgSolicitarAnulacionReturnType
            
            ' Four positional values. pdfSpecified must follow pdf to control its emission.
            Dim results() As Object = Me.Invoke("cgSolicitarAnulacion", New Object() {auth, coe, pdf, pdfSpecified})
            Return CType(results(0),CgSolicitarAnulacionReturnType)
        End Function
        
        ''' <summary>
        ''' Stateless overload that passes Nothing as userState to the full form below.
        ''' </summary>
        Public Overloads Sub cgSolicitarAnulacionAsync(ByVal auth As LpgAuthType, ByVal coe As Long, ByVal pdf As LpgSiNoType, ByVal pdfSpecified As Boolean)
            Me.cgSolicitarAnulacionAsync(auth, coe, pdf, pdfSpecified, Nothing)
        End Sub
        
        ''' <summary>
        ''' Async form. The completion delegate is created once on first call and reused afterwards.
        ''' </summary>
        Public Overloads Sub cgSolicitarAnulacionAsync(ByVal auth As LpgAuthType, ByVal coe As Long, ByVal pdf As LpgSiNoType, ByVal pdfSpecified As Boolean, ByVal userState As Object)
            If (Me.cgSolicitarAnulacionOperationCompleted Is Nothing) Then
                Me.cgSolicitarAnulacionOperationCompleted = AddressOf Me.OncgSolicitarAnulacionOperationCompleted
            End If
            Me.InvokeAsync("cgSolicitarAnulacion", New Object() {auth, coe, pdf, pdfSpecified}, Me.cgSolicitarAnulacionOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises cgSolicitarAnulacionCompleted only if a handler is subscribed, so with no handler
        ''' the completion is silently dropped.
        ''' </summary>
        Private Sub OncgSolicitarAnulacionOperationCompleted(ByVal arg As Object)
            If (Not (Me.cgSolicitarAnulacionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent cgSolicitarAnulacionCompleted(Me, New cgSolicitarAnulacionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same parameter shape as cgSolicitarAnulacion but with a different SOAPAction and wrapper
        ''' element names. The server tells the two requests apart by these values, not by the
        ''' arguments.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslpg/cgConfirmarAnulacion", RequestElementName:="cgConfirmarAnulacionReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", ResponseElementName:="cgConfirmarAnulacionResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function cgConfirmarAnulacion(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As LpgAuthType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal coe As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal pdf As LpgSiNoType, <System.Xml.Serialization.XmlIgnoreAttribute(),  _
                    System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal pdfSpecified As Boolean) As <System.Xml.Serialization.XmlElementAttribute("oReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> CgSolicitarAnulacionReturnType
            
            Dim results() As Object = Me.Invoke("cgConfirmarAnulacion", New Object() {auth, coe, pdf, pdfSpecified})
            ' The response is deserialized and cast as CgSolicitarAnulacionReturnType. A change to
            ' that type affects both this operation and cgSolicitarAnulacion.
            Return CType(results(0),CgSolicitarAnulacionReturnType)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing user state.
        ''' </summary>
        Public Overloads Sub cgConfirmarAnulacionAsync(ByVal auth As LpgAuthType, ByVal coe As Long, ByVal pdf As LpgSiNoType, ByVal pdfSpecified As Boolean)
            Me.cgConfirmarAnulacionAsync(auth, coe, pdf, pdfSpecified, Nothing)
        End Sub
        
        ''' <summary>
        ''' Async form with its own delegate field, filled before InvokeAsync captures it.
        ''' </summary>
        Public Overloads Sub cgConfirmarAnulacionAsync(ByVal auth As LpgAuthType, ByVal coe As Long, ByVal pdf As LpgSiNoType, ByVal pdfSpecified As Boolean, ByVal userState As Object)
            If (Me.cgConfirmarAnulacionOperationCompleted Is Nothing) Then
                Me.cgConfirmarAnulacionOperationCompleted = AddressOf Me.OncgConfirmarAnulacionOperationCompleted
            End If
            Me.InvokeAsync("cgConfirmarAnulacion", New Object() {auth, coe, pdf, pdfSpecified}, Me.cgConfirmarAnulacionOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Copies the base completion data into cgConfirmarAnulacionCompletedEventArgs and raises
        ''' the event for subscribed handlers.
        ''' </summary>
        Private Sub OncgConfirmarAnulacionOperationCompleted(ByVal arg As Object)
            If (Not (Me.cgConfirmarAnulacionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent cgConfirmarAnulacionCompleted(Me, New cgConfirmarAnulacionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Looks up by coe, with the pdf flag optional through pdfSpecified. Its oReturn is read as
        ''' CgConsultarReturnType, the same return type used by cgConsultarXNroOrden and
        ''' cgInformarCalidad.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslpg/cgConsultarXCoe", RequestElementName:="cgConsultarXCoeReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", ResponseElementName:="cgConsultarXCoeResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function cgConsultarXCoe(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As LpgAuthType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal coe As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal pdf As LpgSiNoType, <System.Xml.Serialization.XmlIgnoreAttribute(),  _
                    System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal pdfSpecified As Boolean) As <System.Xml.Serialization.XmlElementAttribute("oReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> CgConsultarReturnType
            
            ' Positional array of auth, coe, pdf and pdfSpecified, matching the parameter order.
            Dim results() As Object = Me.Invoke("cgConsultarXCoe", New Object() {auth, coe, pdf, pdfSpecified})
            Return CType(results(0),CgConsultarReturnType)
        End Function
        
        ''' <summary>
        ''' Stateless overload that delegates with Nothing.
        ''' </summary>
        Public Overloads Sub cgConsultarXCoeAsync(ByVal auth As LpgAuthType, ByVal coe As Long, ByVal pdf As LpgSiNoType, ByVal pdfSpecified As Boolean)
            Me.cgConsultarXCoeAsync(auth, coe, pdf, pdfSpecified, Nothing)
        End Sub
        
        ''' <summary>
        ''' Async form. The delegate field is lazily set and then passed to InvokeAsync together
        ''' with userState.
        ''' </summary>
        Public Overloads Sub cgConsultarXCoeAsync(ByVal auth As LpgAuthType, ByVal coe As Long, ByVal pdf As LpgSiNoType, ByVal pdfSpecified As Boolean, ByVal userState As Object)
            If (Me.cgConsultarXCoeOperationCompleted Is Nothing) Then
                Me.cgConsultarXCoeOperationCompleted = AddressOf Me.OncgConsultarXCoeOperationCompleted
            End If
            Me.InvokeAsync("cgConsultarXCoe", New Object() {auth, coe, pdf, pdfSpecified}, Me.cgConsultarXCoeOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The handler skips all work when no handler is attached to cgConsultarXCoeCompleted.
        ''' </summary>
        Private Sub OncgConsultarXCoeOperationCompleted(ByVal arg As Object)
            If (Not (Me.cgConsultarXCoeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent cgConsultarXCoeCompleted(Me, New cgConsultarXCoeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The request and response wrapper names start with a capital C, unlike the method name.
        ''' XML element names are case-sensitive, so these strings must stay exactly as written to
        ''' match the service schema.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslpg/cgConsultarXNroOrden", RequestElementName:="CgConsultarXNroOrdenReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", ResponseElementName:="CgConsultarXNroOrdenResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function cgConsultarXNroOrden(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As LpgAuthType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal ptoEmision As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal nroOrden As Long) As <System.Xml.Serialization.XmlElementAttribute("oReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> CgConsultarReturnType
            ' Two required longs identify the record, sent in the order ptoEmision then nroOrden.
            Dim results() As Object = Me.Invoke("cgConsultarXNroOrden", New Object() {auth, ptoEmision, nroOrden})
            Return CType(results(0),CgConsultarReturnType)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing user state.
        ''' </summary>
        Public Overloads Sub cgConsultarXNroOrdenAsync(ByVal auth As LpgAuthType, ByVal ptoEmision As Long, ByVal nroOrden As Long)
            Me.cgConsultarXNroOrdenAsync(auth, ptoEmision, nroOrden, Nothing)
        End Sub
        
        ''' <summary>
        ''' Async form. The completion delegate is created once, then reused for every later call.
        ''' </summary>
        Public Overloads Sub cgConsultarXNroOrdenAsync(ByVal auth As LpgAuthType, ByVal ptoEmision As Long, ByVal nroOrden As Long, ByVal userState As Object)
            If (Me.cgConsultarXNroOrdenOperationCompleted Is Nothing) Then
                Me.cgConsultarXNroOrdenOperationCompleted = AddressOf Me.OncgConsultarXNroOrdenOperationCompleted
            End If
            Me.InvokeAsync("cgConsultarXNroOrden", New Object() {auth, ptoEmision, nroOrden}, Me.cgConsultarXNroOrdenOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Wraps the base args into cgConsultarXNroOrdenCompletedEventArgs before raising the
        ''' event.
        ''' </summary>
        Private Sub OncgConsultarXNroOrdenOperationCompleted(ByVal arg As Object)
            If (Not (Me.cgConsultarXNroOrdenCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent cgConsultarXNroOrdenCompleted(Me, New cgConsultarXNroOrdenCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends a CgCalidadType object for a given coe, and the reply is read as
        ''' CgConsultarReturnType. The wrapper element names are capitalized and matched exactly.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslpg/cgInformarCalidad", RequestElementName:="CgInformarCalidadReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", ResponseElementName:="CgInformarCalidadResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function cgInformarCalidad(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal auth As LpgAuthType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal coe As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal calidad As CgCalidadType) As <System.Xml.Serialization.XmlElementAttribute("oReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> CgConsultarReturnType
            ' No Specified flags are involved. All three values are always serialized, and a
            ' Nothing calidad is simply left out by the serializer.
            Dim results() As Object = Me.Invoke("cgInformarCalidad", New Object() {auth, coe, calidad})
            Return CType(results(0),CgConsultarReturnType)
        End Function
        
        ''' <summary>
        ''' Stateless async overload. It forwards to a four-argument form with Nothing as userState.
        ''' </summary>
        Public Overloads Sub cgInformarCalidadAsync(ByVal auth As LpgAuthType, ByVal coe As Long, ByVal calidad As CgCalidadType)
            Me.cgInformarCalidadAsync(auth, coe, calidad, Nothing)
        End Sub
        
    End Class
    
End Namespace
