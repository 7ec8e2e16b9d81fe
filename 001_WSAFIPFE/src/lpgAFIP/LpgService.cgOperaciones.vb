' Wraps the grain-certificate SOAP operations of the remote service as methods on a partial client
' class, with one group of members per operation. Each operation has a blocking method that
' serializes its arguments into a wrapped literal request and returns the first deserialized
' result. Two Async overloads start the same request without blocking. Their completion goes
' through a private handler that raises the operation's Completed event with the results, error,
' cancellation flag and caller token. The callback fields and events are declared elsewhere in the
' class, and they are shared by every call of the same operation on one client instance.
Imports System.Xml.Serialization
Imports System.Web
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.ComponentModel

Namespace lpgAFIP

	Partial Public Class LpgService
		Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

		'''<remarks/>
		<System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslpg/cgBuscarCtg", RequestElementName:="cgBuscarCtgReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", ResponseElementName:="cgBuscarCtgResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>
		Public Function cgBuscarCtg(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> auth As LpgAuthType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> tipoCertificado As CgTipoCertificadoType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> cuitDepositante As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> nroPlanta As Integer, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> <System.Xml.Serialization.XmlIgnoreAttribute()> nroPlantaSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> codGrano As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> campania As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> nroCtg As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> <System.Xml.Serialization.XmlIgnoreAttribute()> nroCtgSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> tipoCtg As CgTipoCtgType, <System.Xml.Serialization.XmlIgnoreAttribute()> <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> tipoCtgSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> nroCartaPorte As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> <System.Xml.Serialization.XmlIgnoreAttribute()> nroCartaPorteSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")> fechaConfirmacionCtgDes As Date, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")> <System.Xml.Serialization.XmlIgnoreAttribute()> fechaConfirmacionCtgDesSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")> fechaConfirmacionCtgHas As Date, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")> <System.Xml.Serialization.XmlIgnoreAttribute()> fechaConfirmacionCtgHasSpecified As Boolean) As <System.Xml.Serialization.XmlElementAttribute("oReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> CgBuscarCtgReturnType
			' The object array is matched to the method's parameters by position, so its order
			' must mirror the signature exactly. Each xxxSpecified flag follows its value; when it
			' is False, the serializer leaves that element out. For example, nroPlanta = 0 with
			' nroPlantaSpecified = False sends no plant number at all. Invoke blocks until the
			' reply arrives and throws a SoapException when the service answers with a fault.
			Dim results As Object() = Me.Invoke("cgBuscarCtg", New Object() {auth, tipoCertificado, cuitDepositante, nroPlanta, nroPlantaSpecified, codGrano, campania, nroCtg, nroCtgSpecified, tipoCtg, tipoCtgSpecified, nroCartaPorte, nroCartaPorteSpecified, fechaConfirmacionCtgDes, fechaConfirmacionCtgDesSpecified, fechaConfirmacionCtgHas, fechaConfirmacionCtgHasSpecified})
			' The wrapped response is reduced to its single oReturn element, so results holds one
			' item and index 0 is the typed reply. If that value is Nothing, CType passes it
			' through without throwing.
			Return CType(results(0), CgBuscarCtgReturnType)
		End Function

		'''<remarks/>
		Public Overloads Sub cgBuscarCtgAsync(auth As LpgAuthType, tipoCertificado As CgTipoCertificadoType, cuitDepositante As Long, nroPlanta As Integer, nroPlantaSpecified As Boolean, codGrano As Long, campania As Long, nroCtg As Long, nroCtgSpecified As Boolean, tipoCtg As CgTipoCtgType, tipoCtgSpecified As Boolean, nroCartaPorte As Long, nroCartaPorteSpecified As Boolean, fechaConfirmacionCtgDes As Date, fechaConfirmacionCtgDesSpecified As Boolean, fechaConfirmacionCtgHas As Date, fechaConfirmacionCtgHasSpecified As Boolean)
			' This overload passes Nothing as userState. Without a token, a handler cannot tell
			' apart two searches that are in flight at the same time on this client.
			Me.cgBuscarCtgAsync(auth, tipoCertificado, cuitDepositante, nroPlanta, nroPlantaSpecified, codGrano, campania, nroCtg, nroCtgSpecified, tipoCtg, tipoCtgSpecified, nroCartaPorte, nroCartaPorteSpecified, fechaConfirmacionCtgDes, fechaConfirmacionCtgDesSpecified, fechaConfirmacionCtgHas, fechaConfirmacionCtgHasSpecified, Nothing)
		End Sub

		'''<remarks/>
		Public Overloads Sub cgBuscarCtgAsync(auth As LpgAuthType, tipoCertificado As CgTipoCertificadoType, cuitDepositante As Long, nroPlanta As Integer, nroPlantaSpecified As Boolean, codGrano As Long, campania As Long, nroCtg As Long, nroCtgSpecified As Boolean, tipoCtg As CgTipoCtgType, tipoCtgSpecified As Boolean, nroCartaPorte As Long, nroCartaPorteSpecified As Boolean, fechaConfirmacionCtgDes As Date, fechaConfirmacionCtgDesSpecified As Boolean, fechaConfirmacionCtgHas As Date, fechaConfirmacionCtgHasSpecified As Boolean, userState As Object)
			' The field starts as Nothing, so the delegate is built on the first asynchronous
			' search only. Later calls reuse the same callback instead of allocating one per
			' request.
			If (Me.cgBuscarCtgOperationCompleted Is Nothing) Then
				' Binding to the private handler sends every completion of this operation through
				' the one method that raises the public event.
				Me.cgBuscarCtgOperationCompleted = AddressOf Me.OncgBuscarCtgOperationCompleted
			End If
			' The argument order is the same as in the blocking call. InvokeAsync returns at once
			' and later calls back with InvokeCompletedEventArgs that carry userState unchanged,
			' posted to the synchronization context that was current when the call started.
			Me.InvokeAsync("cgBuscarCtg", New Object() {auth, tipoCertificado, cuitDepositante, nroPlanta, nroPlantaSpecified, codGrano, campania, nroCtg, nroCtgSpecified, tipoCtg, tipoCtgSpecified, nroCartaPorte, nroCartaPorteSpecified, fechaConfirmacionCtgDes, fechaConfirmacionCtgDesSpecified, fechaConfirmacionCtgHas, fechaConfirmacionCtgHasSpecified}, Me.cgBuscarCtgOperationCompleted, userState)
		End Sub

		''' <summary>
		''' Receives the untyped completion data from InvokeAsync and casts it to
		''' InvokeCompletedEventArgs, the type InvokeAsync hands to its callback.
		''' </summary>
		Private Sub OncgBuscarCtgOperationCompleted(arg As Object)
			' cgBuscarCtgCompletedEvent is the hidden backing field that VB creates for the event.
			' Testing it skips building event args when nobody has subscribed, so an unobserved
			' completion, including one that carries an error, is dropped.
			If (Not (Me.cgBuscarCtgCompletedEvent) Is Nothing) Then
				Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
				' Results, Error, Cancelled and UserState are copied into the operation-specific
				' args so that handlers get a typed view of the outcome. A new args object is
				' built on each raise.
				RaiseEvent cgBuscarCtgCompleted(Me, New cgBuscarCtgCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
			End If
		End Sub

		'''<remarks/>
		<System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslpg/cgBuscarCertConSaldoDisponible", RequestElementName:="cgBuscarCertConSaldoDisponibleReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", ResponseElementName:="cgBuscarCertConSaldoDisponibleResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>
		Public Function cgBuscarCertConSaldoDisponible(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> auth As LpgAuthType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> cuitDepositante As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> codGrano As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> campania As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> coe As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> <System.Xml.Serialization.XmlIgnoreAttribute()> coeSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")> fechaEmisionDes As Date, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")> <System.Xml.Serialization.XmlIgnoreAttribute()> fechaEmisionDesSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")> fechaEmisionHas As Date, <System.Xml.Serialization.XmlIgnoreAttribute()> <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")> fechaEmisionHasSpecified As Boolean) As <System.Xml.Serialization.XmlElementAttribute("oReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> CgBuscarCertConSaldoDisponibleReturnType
			' coe and the emission date range are sent only when their Specified flags are True.
			' cuitDepositante, codGrano and campania have no flag and are always serialized, so a
			' 0 there goes out as 0 rather than being left out.
			Dim results As Object() = Me.Invoke("cgBuscarCertConSaldoDisponible", New Object() {auth, cuitDepositante, codGrano, campania, coe, coeSpecified, fechaEmisionDes, fechaEmisionDesSpecified, fechaEmisionHas, fechaEmisionHasSpecified})
			' Index 0 is the deserialized oReturn element of cgBuscarCertConSaldoDisponibleResp.
			Return CType(results(0), CgBuscarCertConSaldoDisponibleReturnType)
		End Function

		'''<remarks/>
		Public Overloads Sub cgBuscarCertConSaldoDisponibleAsync(auth As LpgAuthType, cuitDepositante As Long, codGrano As Long, campania As Long, coe As Long, coeSpecified As Boolean, fechaEmisionDes As Date, fechaEmisionDesSpecified As Boolean, fechaEmisionHas As Date, fechaEmisionHasSpecified As Boolean)
			' This overload forwards with userState Nothing. The date parameters are serialized as
			' XML date, so any time of day in fechaEmisionDes or fechaEmisionHas is dropped, in
			' both this path and the blocking one.
			Me.cgBuscarCertConSaldoDisponibleAsync(auth, cuitDepositante, codGrano, campania, coe, coeSpecified, fechaEmisionDes, fechaEmisionDesSpecified, fechaEmisionHas, fechaEmisionHasSpecified, Nothing)
		End Sub

		'''<remarks/>
		Public Overloads Sub cgBuscarCertConSaldoDisponibleAsync(auth As LpgAuthType, cuitDepositante As Long, codGrano As Long, campania As Long, coe As Long, coeSpecified As Boolean, fechaEmisionDes As Date, fechaEmisionDesSpecified As Boolean, fechaEmisionHas As Date, fechaEmisionHasSpecified As Boolean, userState As Object)
			' The check runs on every call, but the assignment happens once per client instance,
			' not once per request.
			If (Me.cgBuscarCertConSaldoDisponibleOperationCompleted Is Nothing) Then
				Me.cgBuscarCertConSaldoDisponibleOperationCompleted = AddressOf Me.OncgBuscarCertConSaldoDisponibleOperationCompleted
			End If
			' The ten values must follow the exact order of the blocking call. Swapping two Long
			' values such as codGrano and campania would still compile but would send each number
			' under the other's element name.
			Me.InvokeAsync("cgBuscarCertConSaldoDisponible", New Object() {auth, cuitDepositante, codGrano, campania, coe, coeSpecified, fechaEmisionDes, fechaEmisionDesSpecified, fechaEmisionHas, fechaEmisionHasSpecified}, Me.cgBuscarCertConSaldoDisponibleOperationCompleted, userState)
		End Sub

		''' <summary>
		''' This is the only place where completions of this query become a public event.
		''' </summary>
		Private Sub OncgBuscarCertConSaldoDisponibleOperationCompleted(arg As Object)
			' With no subscriber, the result of this query is discarded. Callers of the Async form
			' therefore need to attach a handler to cgBuscarCertConSaldoDisponibleCompleted before
			' starting the call.
			If (Not (Me.cgBuscarCertConSaldoDisponibleCompletedEvent) Is Nothing) Then
				' The cast relies on InvokeAsync passing InvokeCompletedEventArgs to the callback
				' that was given to it.
				Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
				' The event is raised with this client as sender, so a handler shared by several
				' clients can tell which one finished.
				RaiseEvent cgBuscarCertConSaldoDisponibleCompleted(Me, New cgBuscarCertConSaldoDisponibleCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
			End If
		End Sub

		'''<remarks/>
		<System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslpg/cgConsultarUltimoNroOrden", RequestElementName:="cgConsultarUltimoNroOrdenReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", ResponseElementName:="cgConsultarUltimoNroOrdenResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>
		Public Function cgConsultarUltimoNroOrden(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> auth As LpgAuthType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ptoEmision As Long) As <System.Xml.Serialization.XmlElementAttribute("liqUltNroOrdenReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> LpgLiqUltNroOrdenReturnType
			' Only the credentials and the emission point are sent. ptoEmision is a plain Long
			' with no Specified flag, so it is always included.
			Dim results As Object() = Me.Invoke("cgConsultarUltimoNroOrden", New Object() {auth, ptoEmision})
			' The reply is read from the liqUltNroOrdenReturn element named on the return
			' attribute, unlike the oReturn element used by the other operations in this class.
			Return CType(results(0), LpgLiqUltNroOrdenReturnType)
		End Function

		'''<remarks/>
		Public Overloads Sub cgConsultarUltimoNroOrdenAsync(auth As LpgAuthType, ptoEmision As Long)
			' Passes Nothing as the state token, so handlers receive Nothing in UserState.
			Me.cgConsultarUltimoNroOrdenAsync(auth, ptoEmision, Nothing)
		End Sub

		'''<remarks/>
		Public Overloads Sub cgConsultarUltimoNroOrdenAsync(auth As LpgAuthType, ptoEmision As Long, userState As Object)
			' The delegate is created lazily here as well, which keeps each operation's callback
			' independent of the others.
			If (Me.cgConsultarUltimoNroOrdenOperationCompleted Is Nothing) Then
				Me.cgConsultarUltimoNroOrdenOperationCompleted = AddressOf Me.OncgConsultarUltimoNroOrdenOperationCompleted
			End If
			' The asynchronous path sends the same two-element array as the blocking one, so both
			' produce identical requests.
			Me.InvokeAsync("cgConsultarUltimoNroOrden", New Object() {auth, ptoEmision}, Me.cgConsultarUltimoNroOrdenOperationCompleted, userState)
		End Sub

		''' <summary>
		''' Converts the raw completion into the typed cgConsultarUltimoNroOrdenCompleted event.
		''' </summary>
		Private Sub OncgConsultarUltimoNroOrdenOperationCompleted(arg As Object)
			' Skips all work when no handler is attached.
			If (Not (Me.cgConsultarUltimoNroOrdenCompletedEvent) Is Nothing) Then
				Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
				' Error and Cancelled are passed through unchanged, so handlers need to inspect
				' them before relying on the result.
				RaiseEvent cgConsultarUltimoNroOrdenCompleted(Me, New cgConsultarUltimoNroOrdenCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
			End If
		End Sub

		'''<remarks/>
		<System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslpg/cgSolicitarAnulacion", RequestElementName:="cgSolicitarAnulacionReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", ResponseElementName:="cgSolicitarAnulacionResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>
		Public Function cgSolicitarAnulacion(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> auth As LpgAuthType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> coe As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> pdf As LpgSiNoType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> <System.Xml.Serialization.XmlIgnoreAttribute()> pdfSpecified As Boolean) As <System.Xml.Serialization.XmlElementAttribute("oReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> CgSolicitarAnulacionReturnType
			' pdfSpecified decides whether the pdf element is sent. When it is False, whatever
			' LpgSiNoType value pdf holds is ignored. coe has no flag and is always sent.
			Dim results As Object() = Me.Invoke("cgSolicitarAnulacion", New Object() {auth, coe, pdf, pdfSpecified})
			' The reply is cast to CgSolicitarAnulacionReturnType from the single oReturn element.
			Return CType(results(0), CgSolicitarAnulacionReturnType)
		End Function

		'''<remarks/>
		Public Overloads Sub cgSolicitarAnulacionAsync(auth As LpgAuthType, coe As Long, pdf As LpgSiNoType, pdfSpecified As Boolean)
			' Forwards with a Nothing state token.
			Me.cgSolicitarAnulacionAsync(auth, coe, pdf, pdfSpecified, Nothing)
		End Sub

		'''<remarks/>
		Public Overloads Sub cgSolicitarAnulacionAsync(auth As LpgAuthType, coe As Long, pdf As LpgSiNoType, pdfSpecified As Boolean, userState As Object)
			' The delegate is created on first use and then reused for later cancellation requests
			' on this instance.
			If (Me.cgSolicitarAnulacionOperationCompleted Is Nothing) Then
				Me.cgSolicitarAnulacionOperationCompleted = AddressOf Me.OncgSolicitarAnulacionOperationCompleted
			End If
			' The four values keep the signature order, with pdfSpecified directly after pdf.
			Me.InvokeAsync("cgSolicitarAnulacion", New Object() {auth, coe, pdf, pdfSpecified}, Me.cgSolicitarAnulacionOperationCompleted, userState)
		End Sub

		''' <summary>
		''' Runs when an asynchronous cancellation request finishes, successfully or not.
		''' </summary>
		Private Sub OncgSolicitarAnulacionOperationCompleted(arg As Object)
			' Nothing is raised when no handler is attached.
			If (Not (Me.cgSolicitarAnulacionCompletedEvent) Is Nothing) Then
				Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
				' The outcome, error, cancellation flag and caller token are wrapped in
				' cgSolicitarAnulacionCompletedEventArgs.
				RaiseEvent cgSolicitarAnulacionCompleted(Me, New cgSolicitarAnulacionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
			End If
		End Sub

		'''<remarks/>
		<System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslpg/cgConfirmarAnulacion", RequestElementName:="cgConfirmarAnulacionReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", ResponseElementName:="cgConfirmarAnulacionResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>
		Public Function cgConfirmarAnulacion(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> auth As LpgAuthType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> coe As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> pdf As LpgSiNoType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> <System.Xml.Serialization.XmlIgnoreAttribute()> pdfSpecified As Boolean) As <System.Xml.Serialization.XmlElementAttribute("oReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> CgSolicitarAnulacionReturnType
			' Sends the same four values as cgSolicitarAnulacion under a different SOAP action and
			' request element. On the wire, the two calls differ only in the action URI and
			' element names given in the attribute.
			Dim results As Object() = Me.Invoke("cgConfirmarAnulacion", New Object() {auth, coe, pdf, pdfSpecified})
			' The reply is read as CgSolicitarAnulacionReturnType, the same type that
			' cgSolicitarAnulacion returns, so one piece of code can handle the results of both
			' calls.
			Return CType(results(0), CgSolicitarAnulacionReturnType)
		End Function

		'''<remarks/>
		Public Overloads Sub cgConfirmarAnulacionAsync(auth As LpgAuthType, coe As Long, pdf As LpgSiNoType, pdfSpecified As Boolean)
			' Forwards with userState Nothing.
			Me.cgConfirmarAnulacionAsync(auth, coe, pdf, pdfSpecified, Nothing)
		End Sub

		'''<remarks/>
		Public Overloads Sub cgConfirmarAnulacionAsync(auth As LpgAuthType, coe As Long, pdf As LpgSiNoType, pdfSpecified As Boolean, userState As Object)
			' This operation keeps its own callback field, separate from the one used by
			' cgSolicitarAnulacionAsync, so each operation raises its own event.
			If (Me.cgConfirmarAnulacionOperationCompleted Is Nothing) Then
				Me.cgConfirmarAnulacionOperationCompleted = AddressOf Me.OncgConfirmarAnulacionOperationCompleted
			End If
			' The SOAP method name passed here must match the name used by the blocking call, so
			' that InvokeAsync picks up the same attribute metadata.
			Me.InvokeAsync("cgConfirmarAnulacion", New Object() {auth, coe, pdf, pdfSpecified}, Me.cgConfirmarAnulacionOperationCompleted, userState)
		End Sub

		''' <summary>
		''' Raises cgConfirmarAnulacionCompleted rather than the event for the request step.
		''' </summary>
		Private Sub OncgConfirmarAnulacionOperationCompleted(arg As Object)
			' The completion is dropped when nobody is subscribed.
			If (Not (Me.cgConfirmarAnulacionCompletedEvent) Is Nothing) Then
				Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
				' The args are built fresh for each completion.
				RaiseEvent cgConfirmarAnulacionCompleted(Me, New cgConfirmarAnulacionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
			End If
		End Sub

		'''<remarks/>
		<System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslpg/cgConsultarXCoe", RequestElementName:="cgConsultarXCoeReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", ResponseElementName:="cgConsultarXCoeResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>
		Public Function cgConsultarXCoe(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> auth As LpgAuthType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> coe As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> pdf As LpgSiNoType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> <System.Xml.Serialization.XmlIgnoreAttribute()> pdfSpecified As Boolean) As <System.Xml.Serialization.XmlElementAttribute("oReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> CgConsultarReturnType
			' Looks a record up by coe, using the same pdf and pdfSpecified pattern as the
			' cancellation calls.
			Dim results As Object() = Me.Invoke("cgConsultarXCoe", New Object() {auth, coe, pdf, pdfSpecified})
			' CgConsultarReturnType is also the reply type of cgConsultarXNroOrden and
			' cgInformarCalidad.
			Return CType(results(0), CgConsultarReturnType)
		End Function

		'''<remarks/>
		Public Overloads Sub cgConsultarXCoeAsync(auth As LpgAuthType, coe As Long, pdf As LpgSiNoType, pdfSpecified As Boolean)
			' Forwards with a Nothing state token.
			Me.cgConsultarXCoeAsync(auth, coe, pdf, pdfSpecified, Nothing)
		End Sub

		'''<remarks/>
		Public Overloads Sub cgConsultarXCoeAsync(auth As LpgAuthType, coe As Long, pdf As LpgSiNoType, pdfSpecified As Boolean, userState As Object)
			' The callback for coe lookups is created once and reused.
			If (Me.cgConsultarXCoeOperationCompleted Is Nothing) Then
				Me.cgConsultarXCoeOperationCompleted = AddressOf Me.OncgConsultarXCoeOperationCompleted
			End If
			' The array order matches the blocking call: auth, coe, pdf, pdfSpecified.
			Me.InvokeAsync("cgConsultarXCoe", New Object() {auth, coe, pdf, pdfSpecified}, Me.cgConsultarXCoeOperationCompleted, userState)
		End Sub

		''' <summary>
		''' Turns the raw completion of a coe lookup into a typed event.
		''' </summary>
		Private Sub OncgConsultarXCoeOperationCompleted(arg As Object)
			' Skips building event args when the event has no handlers.
			If (Not (Me.cgConsultarXCoeCompletedEvent) Is Nothing) Then
				Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
				' UserState is carried back so that a caller can match this completion to the
				' request it started.
				RaiseEvent cgConsultarXCoeCompleted(Me, New cgConsultarXCoeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
			End If
		End Sub

		'''<remarks/>
		<System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslpg/cgConsultarXNroOrden", RequestElementName:="CgConsultarXNroOrdenReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", ResponseElementName:="CgConsultarXNroOrdenResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>
		Public Function cgConsultarXNroOrden(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> auth As LpgAuthType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ptoEmision As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> nroOrden As Long) As <System.Xml.Serialization.XmlElementAttribute("oReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> CgConsultarReturnType
			' Identifies the record by emission point plus order number instead of coe. Both are
			' plain Long values with no Specified flag, so both always appear in the request. This
			' request element name starts with a capital C, and XML names are case-sensitive, so
			' the attribute must be kept exactly as written.
			Dim results As Object() = Me.Invoke("cgConsultarXNroOrden", New Object() {auth, ptoEmision, nroOrden})
			' Index 0 is the deserialized oReturn element.
			Return CType(results(0), CgConsultarReturnType)
		End Function

		'''<remarks/>
		Public Overloads Sub cgConsultarXNroOrdenAsync(auth As LpgAuthType, ptoEmision As Long, nroOrden As Long)
			' Forwards with userState Nothing.
			Me.cgConsultarXNroOrdenAsync(auth, ptoEmision, nroOrden, Nothing)
		End Sub

		'''<remarks/>
		Public Overloads Sub cgConsultarXNroOrdenAsync(auth As LpgAuthType, ptoEmision As Long, nroOrden As Long, userState As Object)
			' The delegate is created on first use.
			If (Me.cgConsultarXNroOrdenOperationCompleted Is Nothing) Then
				Me.cgConsultarXNroOrdenOperationCompleted = AddressOf Me.OncgConsultarXNroOrdenOperationCompleted
			End If
			' Sends three values in signature order: auth, ptoEmision, nroOrden.
			Me.InvokeAsync("cgConsultarXNroOrden", New Object() {auth, ptoEmision, nroOrden}, Me.cgConsultarXNroOrdenOperationCompleted, userState)
		End Sub

		''' <summary>
		''' Raises the typed event for order-number lookups.
		''' </summary>
		Private Sub OncgConsultarXNroOrdenOperationCompleted(arg As Object)
			' Nothing is raised without a subscriber.
			If (Not (Me.cgConsultarXNroOrdenCompletedEvent) Is Nothing) Then
				Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
				' The completion data is copied into cgConsultarXNroOrdenCompletedEventArgs.
				RaiseEvent cgConsultarXNroOrdenCompleted(Me, New cgConsultarXNroOrdenCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
			End If
		End Sub

		'''<remarks/>
		<System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://serviciosjava.afip.gob.ar/wslpg/cgInformarCalidad", RequestElementName:="CgInformarCalidadReq", RequestNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", ResponseElementName:="CgInformarCalidadResp", ResponseNamespace:="http://serviciosjava.afip.gob.ar/wslpg/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>
		Public Function cgInformarCalidad(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> auth As LpgAuthType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> coe As Long, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> calidad As CgCalidadType) As <System.Xml.Serialization.XmlElementAttribute("oReturn", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> CgConsultarReturnType
			' calidad is serialized as a nested element inside CgInformarCalidadReq. Because the
			' element is not marked nullable, passing Nothing leaves it out of the request instead
			' of sending an empty value.
			Dim results As Object() = Me.Invoke("cgInformarCalidad", New Object() {auth, coe, calidad})
			' The reply reuses CgConsultarReturnType, so the result of reporting quality is read
			' the same way as a lookup result.
			Return CType(results(0), CgConsultarReturnType)
		End Function

		'''<remarks/>
		Public Overloads Sub cgInformarCalidadAsync(auth As LpgAuthType, coe As Long, calidad As CgCalidadType)
			' Forwards to the overload that takes userState, passing Nothing, so handlers see
			' Nothing in UserState.
			Me.cgInformarCalidadAsync(auth, coe, calidad, Nothing)
		End Sub

	End Class

End Namespace
