Imports System.Xml
Imports System.Xml.Serialization
Imports System.Web.Script.Serialization
Imports System.IO

Partial Public Class Factura

#Region "Codigo compartido por Factura y Factura1"

#End Region

#Region "Funciones Publicas"

	''' <summary>
	''' Returns True whenever the service sends back an answer, even one that carries errores or
	''' erroresFormato. Callers must check the loaded error list as well as the return value.
	''' Returns False if the credentials cannot be built, the call throws, copying the answer
	''' throws, or the answer is Nothing.
	''' </summary>
	Friend Function lsgAnularPorContradocumento(ByVal cCOE As String, ByVal cPuntoEmision As String, ByVal cNumero As String) As Boolean
		' Both error fields are cleared on entry, so after the call they describe only this call.
		' Here 55 means the credential object could not be filled, and 66 means anything failed
		' between creating the service client and copying the answer.
		strUltimoMensajeError = ""
		iUltimoNumeroError = 0
		' blnRetorno starts True and acts as a gate. Once the credential step sets it False, the
		' service client is never created and the method returns False with error 55.
		Dim blnRetorno As Boolean = True
		Dim ix As Integer
		' iCantidad is reused: it first holds the deduction count and then the withholding count,
		' and each ReDim uses the value set just before it.
		Dim iCantidad As Integer = 0
		' These are reset so that item and error counts from an earlier call do not carry over
		' into this one.
		lpgListaItemCantidad = 0
		lpgErrorItemCantidad = 0
		' A fresh lpgRespuesta is assigned before any call. Fields the answer leaves unspecified
		' therefore hold the new object's defaults rather than values from a previous call, and on
		' every failure path callers see this blank object.
		lpgxRespuesta = New lpgRespuesta
		' The Test and production branches match step for step except for the proxy types, the
		' service URL and the error loader. Keep both branches in step when changing either one.
		If Modo = modoFiscal.Test Then
			' The credential object is filled from the instance's cuit, lpgtoken and lpgSign. Any
			' exception while assigning them is caught here and becomes error 55 with the
			' exception's message.
			Dim lpgxAutorizacion As lpgAFIPTest.LpgAuthType
			lpgxAutorizacion = New lpgAFIPTest.LpgAuthType
			Try
				lpgxAutorizacion.cuit = Me.cuit
				lpgxAutorizacion.token = lpgtoken
				lpgxAutorizacion.sign = lpgSign
			Catch ex As Exception
				iUltimoNumeroError = 55
				strUltimoMensajeError = ex.Message
				blnRetorno = False
			End Try

			' The request is built and sent only when the three credential fields were assigned
			' without an exception.
			If blnRetorno Then
				Dim anulacion As lpgAFIPTest.LpgAnulacionBaseType
				anulacion = New lpgAFIPTest.LpgAnulacionBaseType
				Try
					Dim myLpgService As lpgAFIPTest.LpgService
					' A new client is created on each call, and its Url is set to the test address
					' before any request is made.
					myLpgService = New lpgAFIPTest.LpgService()
					myLpgService.Url = lpgDireccionServicioTestURL
					' A proxy is assigned only when ProxyUserName is non-empty; otherwise the
					' client's Proxy is left as the client was constructed.
					If ProxyUserName = "" Then
					Else
						myLpgService.Proxy = proxydatos()
					End If
					' Blank or whitespace-only arguments are sent as "0", never as an empty
					' string. A call with only a COE therefore goes out with order number 0 and
					' emission point 0.
					If cCOE.Trim = "" Then cCOE = "0"
					' Trim is used only for the blank test, so a non-blank value is sent
					' untrimmed: " 12 " goes out as " 12 ". A Nothing argument throws on Trim
					' inside the Try, which ends as error 66 with False.
					If cNumero.Trim = "" Then cNumero = "0"
					If cPuntoEmision.Trim = "" Then cPuntoEmision = "0"
					anulacion.coeAnular = cCOE
					anulacion.nroOrden = cNumero
					anulacion.puntoEmision = cPuntoEmision

					' The request file is written before the call. A serialization or file failure
					' is recorded only in strArchivoXMLError and does not stop the request from
					' being sent.
					If ArchivoXMLEnviado <> "" Then
						Try
							Dim Writer As StreamWriter
							Dim x As System.Xml.Serialization.XmlSerializer
							x = New System.Xml.Serialization.XmlSerializer(GetType(lpgAFIPTest.LpgAnulacionBaseType))
							' StreamWriter opened on a path creates the file or overwrites an
							' existing one, so each call replaces the previous request file.
							Writer = New StreamWriter(ArchivoXMLEnviado)
							x.Serialize(Writer, anulacion)
							Writer.Close()
						Catch ex As Exception
							strArchivoXMLError = ex.Message
						End Try
					End If

					Dim respuestaAnulacion As lpgAFIPTest.LpgLiqConsReturnType
					' Any exception raised by the call, such as a network failure or a SOAP fault,
					' skips everything below and lands in the outer Catch as error 66.
					respuestaAnulacion = myLpgService.lsgAnularContraDocumento(lpgxAutorizacion, anulacion)

					' A Nothing answer returns False while the error number stays 0 and the
					' message stays empty, as reset at entry.
					If respuestaAnulacion Is Nothing Then
						blnRetorno = False
					Else
						blnRetorno = True
						' Errors go through lpgCargarErrores here and through lpgCargarErroresReal
						' in the production branch. The second argument is 0 for errores and 1 for
						' erroresFormato.
						If respuestaAnulacion.errores IsNot Nothing Then lpgCargarErrores(respuestaAnulacion.errores, TipoError.Errores)
						If respuestaAnulacion.erroresFormato IsNot Nothing Then lpgCargarErrores(respuestaAnulacion.erroresFormato, TipoError.ErroresFormato)
						' The PDF is written only when a path is set and the service returned
						' bytes. File.WriteAllBytes overwrites any existing file at that path.
						If lpgPDF = "" Or respuestaAnulacion.pdf Is Nothing Then
						Else
							' This write sits inside the outer Try. An invalid lpgPDF path
							' therefore throws to error 66, returns False and skips copying
							' autorizacion, even though errors from this answer were already
							' loaded.
							File.WriteAllBytes(lpgPDF, respuestaAnulacion.pdf)
						End If
						' When autorizacion is absent, lpgxRespuesta keeps the blank object from
						' the start of the call, and its deduction and withholding arrays are not
						' resized here.
						If respuestaAnulacion.autorizacion IsNot Nothing Then
							' These six fields are copied without checking any Specified flag, so
							' they are overwritten whenever autorizacion is present.
							lpgxRespuesta.codTipoAjuste = respuestaAnulacion.autorizacion.codTipoAjuste
							lpgxRespuesta.codTipoOperacion = respuestaAnulacion.autorizacion.codTipoOperacion
							lpgxRespuesta.estado = respuestaAnulacion.autorizacion.estado
							lpgxRespuesta.nroOrden = respuestaAnulacion.autorizacion.nroOrden
							lpgxRespuesta.ptoemision = respuestaAnulacion.autorizacion.ptoEmision
							lpgxRespuesta.numeroContrato = respuestaAnulacion.autorizacion.numeroContrato
							' Each xxxSpecified flag is set by XmlSerializer when the element was
							' present in the answer. Absent elements leave the default value that
							' New lpgRespuesta gave.
							If respuestaAnulacion.autorizacion.coeSpecified Then lpgxRespuesta.coe = respuestaAnulacion.autorizacion.coe
							If respuestaAnulacion.autorizacion.coeAjustadoSpecified Then lpgxRespuesta.coeAjustado = respuestaAnulacion.autorizacion.coeAjustado
							If respuestaAnulacion.autorizacion.fechaLiquidacionSpecified Then lpgxRespuesta.fechaLiquidacion = respuestaAnulacion.autorizacion.fechaLiquidacion
							If respuestaAnulacion.autorizacion.importeIvaSpecified Then lpgxRespuesta.importeiva = respuestaAnulacion.autorizacion.importeIva
							If respuestaAnulacion.autorizacion.nroOpComercialSpecified Then lpgxRespuesta.nroOpComercial = respuestaAnulacion.autorizacion.nroOpComercial
							If respuestaAnulacion.autorizacion.operacionConIvaSpecified Then lpgxRespuesta.operacionConIva = respuestaAnulacion.autorizacion.operacionConIva
							If respuestaAnulacion.autorizacion.precioOperacionSpecified Then lpgxRespuesta.precioOperacion = respuestaAnulacion.autorizacion.precioOperacion
							If respuestaAnulacion.autorizacion.subTotalSpecified Then lpgxRespuesta.subtotal = respuestaAnulacion.autorizacion.subTotal
							If respuestaAnulacion.autorizacion.totalDeduccionSpecified Then lpgxRespuesta.totalDeduccion = respuestaAnulacion.autorizacion.totalDeduccion
							If respuestaAnulacion.autorizacion.totalNetoAPagarSpecified Then lpgxRespuesta.totalNetoAPagar = respuestaAnulacion.autorizacion.totalNetoAPagar
							If respuestaAnulacion.autorizacion.totalOtrasRetencionesSpecified Then lpgxRespuesta.totalOtrasRetenciones = respuestaAnulacion.autorizacion.totalOtrasRetenciones
							If respuestaAnulacion.autorizacion.totalPagoSegunCondicionSpecified Then lpgxRespuesta.totalPagoSegunCondicion = respuestaAnulacion.autorizacion.totalPagoSegunCondicion
							If respuestaAnulacion.autorizacion.totalPesoNetoSpecified Then lpgxRespuesta.totalPesoNeto = respuestaAnulacion.autorizacion.totalPesoNeto
							If respuestaAnulacion.autorizacion.totalRetencionSpecified Then lpgxRespuesta.totalRetencion = respuestaAnulacion.autorizacion.totalRetencion
							If respuestaAnulacion.autorizacion.totalRetencionAfipSpecified Then lpgxRespuesta.totalRetencionAfip = respuestaAnulacion.autorizacion.totalRetencionAfip
							' A Nothing deductions array counts as zero entries, which keeps the
							' ReDim and the loop below valid.
							If respuestaAnulacion.autorizacion.deducciones Is Nothing Then
								iCantidad = 0
							Else
								iCantidad = respuestaAnulacion.autorizacion.deducciones.Length
							End If
							' When there are no deductions, iCantidad is 0 and ReDim x(-1) creates
							' an empty array rather than Nothing. With 3 deductions it creates
							' indexes 0 to 2.
							ReDim lpgxRespuesta.deducciones(iCantidad - 1)
							For ix = 0 To iCantidad - 1
								' This assumes every entry has a non-null deduccion. A missing one
								' raises an exception that the outer Catch turns into error 66.
								lpgxRespuesta.deducciones(ix).alicuotaIva = Convert.ToDouble(respuestaAnulacion.autorizacion.deducciones(ix).deduccion.alicuotaIva)
								lpgxRespuesta.deducciones(ix).codigoConcepto = respuestaAnulacion.autorizacion.deducciones(ix).deduccion.codigoConcepto
								lpgxRespuesta.deducciones(ix).detalleAclaratorio = respuestaAnulacion.autorizacion.deducciones(ix).deduccion.detalleAclaratorio
								lpgxRespuesta.deducciones(ix).importeDeduccion = respuestaAnulacion.autorizacion.deducciones(ix).importeDeduccion
								lpgxRespuesta.deducciones(ix).importeIva = respuestaAnulacion.autorizacion.deducciones(ix).importeIva
								' When a Specified flag is False, the matching field keeps the
								' default of the freshly dimensioned element.
								If respuestaAnulacion.autorizacion.deducciones(ix).deduccion.baseCalculoSpecified Then lpgxRespuesta.deducciones(ix).baseCalculo = Convert.ToDouble(respuestaAnulacion.autorizacion.deducciones(ix).deduccion.baseCalculo)
								If respuestaAnulacion.autorizacion.deducciones(ix).deduccion.comisionGastosAdmSpecified Then lpgxRespuesta.deducciones(ix).comisionGastosAdm = Convert.ToDouble(respuestaAnulacion.autorizacion.deducciones(ix).deduccion.comisionGastosAdm)
								If respuestaAnulacion.autorizacion.deducciones(ix).deduccion.diasAlmacenajeSpecified Then lpgxRespuesta.deducciones(ix).diasAlmacenaje = respuestaAnulacion.autorizacion.deducciones(ix).deduccion.diasAlmacenaje
								If respuestaAnulacion.autorizacion.deducciones(ix).deduccion.precioPKGdiarioSpecified Then lpgxRespuesta.deducciones(ix).precioPKGdiario = Convert.ToDouble(respuestaAnulacion.autorizacion.deducciones(ix).deduccion.precioPKGdiario)
							Next
							' A Nothing withholdings array is treated as zero entries, as with
							' deductions.
							If respuestaAnulacion.autorizacion.retenciones Is Nothing Then
								iCantidad = 0
							Else
								iCantidad = respuestaAnulacion.autorizacion.retenciones.Length
							End If
							' As with deductions, no withholdings gives an empty array, not
							' Nothing.
							ReDim lpgxRespuesta.retenciones(iCantidad - 1)
							For ix = 0 To iCantidad - 1
								' Each entry's retencion is dereferenced without a check. A
								' missing one throws, and the outer Catch turns that into error 66
								' after some entries have already been copied.
								lpgxRespuesta.retenciones(ix).alicuota = Convert.ToDouble(respuestaAnulacion.autorizacion.retenciones(ix).retencion.alicuota)
								lpgxRespuesta.retenciones(ix).codigoConcepto = respuestaAnulacion.autorizacion.retenciones(ix).retencion.codigoConcepto
								lpgxRespuesta.retenciones(ix).detalleAclaratorio = respuestaAnulacion.autorizacion.retenciones(ix).retencion.detalleAclaratorio
								lpgxRespuesta.retenciones(ix).importeretencion = respuestaAnulacion.autorizacion.retenciones(ix).importeRetencion
								If respuestaAnulacion.autorizacion.retenciones(ix).retencion.baseCalculoSpecified Then lpgxRespuesta.retenciones(ix).baseCalculo = Convert.ToDouble(respuestaAnulacion.autorizacion.retenciones(ix).retencion.baseCalculo)
								If respuestaAnulacion.autorizacion.retenciones(ix).retencion.fechaCertificadoRetencionSpecified Then lpgxRespuesta.retenciones(ix).fechaCertificadoRetencion = respuestaAnulacion.autorizacion.retenciones(ix).retencion.fechaCertificadoRetencion
								If respuestaAnulacion.autorizacion.retenciones(ix).retencion.importeCertificadoRetencionSpecified Then lpgxRespuesta.retenciones(ix).importecertificadoretencion = Convert.ToDouble(respuestaAnulacion.autorizacion.retenciones(ix).retencion.importeCertificadoRetencion)
								If respuestaAnulacion.autorizacion.retenciones(ix).retencion.nroCertificadoRetencionSpecified Then lpgxRespuesta.retenciones(ix).nrocertificadoretencion = respuestaAnulacion.autorizacion.retenciones(ix).retencion.nroCertificadoRetencion
							Next
						End If
						' The received answer is written only after it has been copied, so an
						' exception while copying means no received XML file is produced.
						If ArchivoXMLRecibido <> "" Then
							Try
								Dim Writer As StreamWriter
								Dim x As System.Xml.Serialization.XmlSerializer
								x = New System.Xml.Serialization.XmlSerializer(GetType(lpgAFIPTest.LpgLiqConsReturnType))
								Writer = New StreamWriter(ArchivoXMLRecibido)
								x.Serialize(Writer, respuestaAnulacion)
								Writer.Close()
							Catch ex As Exception
								strArchivoXMLError = ex.Message
							End Try
						End If
					End If
				Catch ex As Exception
					' This Catch covers everything from creating the client to the copy. By the
					' time it runs, the request file, the PDF and errors loaded from this answer
					' may already exist even though False is returned.
					strUltimoMensajeError = ex.Message
					iUltimoNumeroError = 66
					blnRetorno = False
				End Try
			End If
		Else
			' The production branch has no lsgLicenciaValida check, unlike lsgAnular, and uses
			' lpgDireccionServicioURL with the lpgAFIP proxy types.
			Dim lpgxAutorizacion As lpgAFIP.LpgAuthType
			lpgxAutorizacion = New lpgAFIP.LpgAuthType
			' Any exception while assigning these three credential fields is error 55, the same
			' code the Test branch uses.
			Try
				lpgxAutorizacion.cuit = Me.cuit
				lpgxAutorizacion.token = lpgtoken
				lpgxAutorizacion.sign = lpgSign
			Catch ex As Exception
				iUltimoNumeroError = 55
				strUltimoMensajeError = ex.Message
				blnRetorno = False
			End Try

			If blnRetorno Then
				Dim anulacion As lpgAFIP.LpgAnulacionBaseType
				anulacion = New lpgAFIP.LpgAnulacionBaseType
				Try
					Dim myLpgService As lpgAFIP.LpgService
					myLpgService = New lpgAFIP.LpgService()
					' The production client is also created per call, and its Url comes from
					' lpgDireccionServicioURL.
					myLpgService.Url = lpgDireccionServicioURL
					If ProxyUserName = "" Then
					Else
						myLpgService.Proxy = proxydatos()
					End If
					' Blank arguments become "0" exactly as in the Test branch. Non-blank values
					' are sent untrimmed, and a Nothing argument ends as error 66.
					If cCOE.Trim = "" Then cCOE = "0"
					If cNumero.Trim = "" Then cNumero = "0"
					If cPuntoEmision.Trim = "" Then cPuntoEmision = "0"
					anulacion.coeAnular = cCOE
					anulacion.nroOrden = cNumero
					anulacion.puntoEmision = cPuntoEmision

					' The sent request is written before the call, so the file exists even when
					' the call itself throws.
					If ArchivoXMLEnviado <> "" Then
						Try
							Dim Writer As StreamWriter
							Dim x As System.Xml.Serialization.XmlSerializer
							x = New System.Xml.Serialization.XmlSerializer(GetType(lpgAFIP.LpgAnulacionBaseType))
							Writer = New StreamWriter(ArchivoXMLEnviado)
							x.Serialize(Writer, anulacion)
							Writer.Close()
						Catch ex As Exception
							strArchivoXMLError = ex.Message
						End Try
					End If

					Dim respuestaAnulacion As lpgAFIP.LpgLiqConsReturnType
					' A thrown exception here goes straight to the Catch below as error 66, after
					' the request file may already have been written.
					respuestaAnulacion = myLpgService.lsgAnularContraDocumento(lpgxAutorizacion, anulacion)

					If respuestaAnulacion Is Nothing Then
						blnRetorno = False
					Else
						blnRetorno = True
						' Production answers go through lpgCargarErroresReal. The second argument
						' is 0 for errores and 1 for erroresFormato.
						If respuestaAnulacion.errores IsNot Nothing Then lpgCargarErroresReal(respuestaAnulacion.errores, TipoError.Errores)
						If respuestaAnulacion.erroresFormato IsNot Nothing Then lpgCargarErroresReal(respuestaAnulacion.erroresFormato, TipoError.ErroresFormato)
						' A failure writing this file has the same effect as in the Test branch:
						' error 66, False, and no copy of autorizacion.
						If lpgPDF = "" Or respuestaAnulacion.pdf Is Nothing Then
						Else
							File.WriteAllBytes(lpgPDF, respuestaAnulacion.pdf)
						End If

						' Without autorizacion, lpgxRespuesta stays the blank object created at
						' the start of the call.
						If respuestaAnulacion.autorizacion IsNot Nothing Then
							lpgxRespuesta.codTipoAjuste = respuestaAnulacion.autorizacion.codTipoAjuste
							lpgxRespuesta.codTipoOperacion = respuestaAnulacion.autorizacion.codTipoOperacion
							lpgxRespuesta.estado = respuestaAnulacion.autorizacion.estado
							lpgxRespuesta.nroOrden = respuestaAnulacion.autorizacion.nroOrden
							lpgxRespuesta.ptoemision = respuestaAnulacion.autorizacion.ptoEmision
							lpgxRespuesta.numeroContrato = respuestaAnulacion.autorizacion.numeroContrato
							If respuestaAnulacion.autorizacion.coeSpecified Then lpgxRespuesta.coe = respuestaAnulacion.autorizacion.coe
							If respuestaAnulacion.autorizacion.coeAjustadoSpecified Then lpgxRespuesta.coeAjustado = respuestaAnulacion.autorizacion.coeAjustado
							If respuestaAnulacion.autorizacion.fechaLiquidacionSpecified Then lpgxRespuesta.fechaLiquidacion = respuestaAnulacion.autorizacion.fechaLiquidacion
							If respuestaAnulacion.autorizacion.importeIvaSpecified Then lpgxRespuesta.importeiva = respuestaAnulacion.autorizacion.importeIva
							If respuestaAnulacion.autorizacion.nroOpComercialSpecified Then lpgxRespuesta.nroOpComercial = respuestaAnulacion.autorizacion.nroOpComercial
							If respuestaAnulacion.autorizacion.operacionConIvaSpecified Then lpgxRespuesta.operacionConIva = respuestaAnulacion.autorizacion.operacionConIva
							If respuestaAnulacion.autorizacion.precioOperacionSpecified Then lpgxRespuesta.precioOperacion = respuestaAnulacion.autorizacion.precioOperacion
							If respuestaAnulacion.autorizacion.subTotalSpecified Then lpgxRespuesta.subtotal = respuestaAnulacion.autorizacion.subTotal
							If respuestaAnulacion.autorizacion.totalDeduccionSpecified Then lpgxRespuesta.totalDeduccion = respuestaAnulacion.autorizacion.totalDeduccion
							If respuestaAnulacion.autorizacion.totalNetoAPagarSpecified Then lpgxRespuesta.totalNetoAPagar = respuestaAnulacion.autorizacion.totalNetoAPagar
							If respuestaAnulacion.autorizacion.totalOtrasRetencionesSpecified Then lpgxRespuesta.totalOtrasRetenciones = respuestaAnulacion.autorizacion.totalOtrasRetenciones
							If respuestaAnulacion.autorizacion.totalPagoSegunCondicionSpecified Then lpgxRespuesta.totalPagoSegunCondicion = respuestaAnulacion.autorizacion.totalPagoSegunCondicion
							If respuestaAnulacion.autorizacion.totalPesoNetoSpecified Then lpgxRespuesta.totalPesoNeto = respuestaAnulacion.autorizacion.totalPesoNeto
							If respuestaAnulacion.autorizacion.totalRetencionSpecified Then lpgxRespuesta.totalRetencion = respuestaAnulacion.autorizacion.totalRetencion
							If respuestaAnulacion.autorizacion.totalRetencionAfipSpecified Then lpgxRespuesta.totalRetencionAfip = respuestaAnulacion.autorizacion.totalRetencionAfip
							' Nothing and an empty array are handled alike, so the loop runs zero
							' times in both cases.
							If respuestaAnulacion.autorizacion.deducciones Is Nothing Then
								iCantidad = 0
							Else
								iCantidad = respuestaAnulacion.autorizacion.deducciones.Length
							End If
							' An answer with no deductions gives a zero-length array rather than
							' Nothing.
							ReDim lpgxRespuesta.deducciones(iCantidad - 1)
							For ix = 0 To iCantidad - 1
								lpgxRespuesta.deducciones(ix).alicuotaIva = Convert.ToDouble(respuestaAnulacion.autorizacion.deducciones(ix).deduccion.alicuotaIva)
								lpgxRespuesta.deducciones(ix).codigoConcepto = respuestaAnulacion.autorizacion.deducciones(ix).deduccion.codigoConcepto
								lpgxRespuesta.deducciones(ix).detalleAclaratorio = respuestaAnulacion.autorizacion.deducciones(ix).deduccion.detalleAclaratorio
								lpgxRespuesta.deducciones(ix).importeDeduccion = respuestaAnulacion.autorizacion.deducciones(ix).importeDeduccion
								lpgxRespuesta.deducciones(ix).importeIva = respuestaAnulacion.autorizacion.deducciones(ix).importeIva
								If respuestaAnulacion.autorizacion.deducciones(ix).deduccion.baseCalculoSpecified Then lpgxRespuesta.deducciones(ix).baseCalculo = Convert.ToDouble(respuestaAnulacion.autorizacion.deducciones(ix).deduccion.baseCalculo)
								If respuestaAnulacion.autorizacion.deducciones(ix).deduccion.comisionGastosAdmSpecified Then lpgxRespuesta.deducciones(ix).comisionGastosAdm = Convert.ToDouble(respuestaAnulacion.autorizacion.deducciones(ix).deduccion.comisionGastosAdm)
								If respuestaAnulacion.autorizacion.deducciones(ix).deduccion.diasAlmacenajeSpecified Then lpgxRespuesta.deducciones(ix).diasAlmacenaje = respuestaAnulacion.autorizacion.deducciones(ix).deduccion.diasAlmacenaje
								If respuestaAnulacion.autorizacion.deducciones(ix).deduccion.precioPKGdiarioSpecified Then lpgxRespuesta.deducciones(ix).precioPKGdiario = Convert.ToDouble(respuestaAnulacion.autorizacion.deducciones(ix).deduccion.precioPKGdiario)
							Next
							If respuestaAnulacion.autorizacion.retenciones Is Nothing Then
								iCantidad = 0
							Else
								iCantidad = respuestaAnulacion.autorizacion.retenciones.Length
							End If
							' An answer with no withholdings gives a zero-length array rather than
							' Nothing.
							ReDim lpgxRespuesta.retenciones(iCantidad - 1)
							For ix = 0 To iCantidad - 1
								' As in the Test branch, a missing retencion on any entry throws
								' and becomes error 66.
								lpgxRespuesta.retenciones(ix).alicuota = Convert.ToDouble(respuestaAnulacion.autorizacion.retenciones(ix).retencion.alicuota)
								lpgxRespuesta.retenciones(ix).codigoConcepto = respuestaAnulacion.autorizacion.retenciones(ix).retencion.codigoConcepto
								lpgxRespuesta.retenciones(ix).detalleAclaratorio = respuestaAnulacion.autorizacion.retenciones(ix).retencion.detalleAclaratorio
								lpgxRespuesta.retenciones(ix).importeretencion = respuestaAnulacion.autorizacion.retenciones(ix).importeRetencion
								If respuestaAnulacion.autorizacion.retenciones(ix).retencion.baseCalculoSpecified Then lpgxRespuesta.retenciones(ix).baseCalculo = Convert.ToDouble(respuestaAnulacion.autorizacion.retenciones(ix).retencion.baseCalculo)
								If respuestaAnulacion.autorizacion.retenciones(ix).retencion.fechaCertificadoRetencionSpecified Then lpgxRespuesta.retenciones(ix).fechaCertificadoRetencion = respuestaAnulacion.autorizacion.retenciones(ix).retencion.fechaCertificadoRetencion
								If respuestaAnulacion.autorizacion.retenciones(ix).retencion.importeCertificadoRetencionSpecified Then lpgxRespuesta.retenciones(ix).importecertificadoretencion = Convert.ToDouble(respuestaAnulacion.autorizacion.retenciones(ix).retencion.importeCertificadoRetencion)
								If respuestaAnulacion.autorizacion.retenciones(ix).retencion.nroCertificadoRetencionSpecified Then lpgxRespuesta.retenciones(ix).nrocertificadoretencion = respuestaAnulacion.autorizacion.retenciones(ix).retencion.nroCertificadoRetencion
							Next
						End If
						' This runs only after the answer has been copied, so a copy failure
						' leaves no received XML file.
						If ArchivoXMLRecibido <> "" Then
							Try
								Dim Writer As StreamWriter
								Dim x As System.Xml.Serialization.XmlSerializer
								x = New System.Xml.Serialization.XmlSerializer(GetType(lpgAFIP.LpgLiqConsReturnType))
								Writer = New StreamWriter(ArchivoXMLRecibido)
								x.Serialize(Writer, respuestaAnulacion)
								Writer.Close()
							Catch ex As Exception
								strArchivoXMLError = ex.Message
							End Try
						End If
					End If
				Catch ex As Exception
					' Error 66 is also the production code for any failure after the credentials
					' were set, including a PDF or copy failure.
					strUltimoMensajeError = ex.Message
					iUltimoNumeroError = 66
					blnRetorno = False
				End Try
			End If
		End If
		' True means only that an answer object arrived and was copied without an exception. It
		' does not mean the service accepted the cancellation.
		Return blnRetorno
	End Function

	''' <summary>
	''' Returns the service's resultado string, or "" on any failure. An answer that carries errors
	''' still returns its resultado, so callers must check the loaded errors too. Unlike
	''' lsgAnularPorContradocumento, this method does not reset lpgxRespuesta.
	''' </summary>
	Friend Function lsgAnular(ByVal strCOE As String) As String
		' The error codes used here differ from lsgAnularPorContradocumento: 55 is still the
		' credential failure, but any later failure is recorded as 6.
		strUltimoMensajeError = ""
		iUltimoNumeroError = 0
		Dim blnRetorno As Boolean = True
		lpgListaItemCantidad = 0
		lpgErrorItemCantidad = 0
		' strRetorno starts as "" and changes only when an answer arrives, so every failure path
		' returns "".
		Dim strRetorno As String = ""
		' Test mode always contacts the service. Otherwise the service is contacted only when
		' lsgLicenciaValida is True; if it is False, the method returns "" with error number 0 and
		' an empty message.
		If Modo = modoFiscal.Test Then
			Dim lpgxAutorizacion As lpgAFIPTest.LpgAuthType
			lpgxAutorizacion = New lpgAFIPTest.LpgAuthType
			Try
				lpgxAutorizacion.cuit = Me.cuit
				lpgxAutorizacion.token = lpgtoken
				lpgxAutorizacion.sign = lpgSign
			Catch ex As Exception
				iUltimoNumeroError = 55
				strUltimoMensajeError = ex.Message
				blnRetorno = False
			End Try
			' blnRetorno only gates the request here and is not the return value; callers see a
			' credential failure only through error 55 and an empty result.
			If blnRetorno Then
				Try
					Dim myLpgService As lpgAFIPTest.LpgService
					myLpgService = New lpgAFIPTest.LpgService()
					myLpgService.Url = lpgDireccionServicioTestURL
					If ProxyUserName = "" Then
					Else
						myLpgService.Proxy = proxydatos()
					End If
					Dim lpgImprimir As lpgAFIPTest.LpgSiNoType
					Dim lpgOriginal As Boolean
					' Assigning Nothing to the enum gives its default value, and both branches
					' below replace it before use.
					lpgImprimir = Nothing
					' The print flag and the fourth argument follow lpgPDF. With no path, N and
					' False are sent; with a path, S and True are sent.
					If lpgPDF = "" Then
						lpgImprimir = lpgAFIPTest.LpgSiNoType.N
						lpgOriginal = True
					Else
						lpgImprimir = lpgAFIPTest.LpgSiNoType.S
						lpgOriginal = False
					End If
					Dim respuestaAnulacion As lpgAFIPTest.LpgAnulacionReturnType
					' The fourth argument is the negation of lpgOriginal. With lpgPDF set,
					' lpgOriginal is False and True is sent; with lpgPDF empty, False is sent.
					' strCOE goes out as given, with no blank-to-"0" step and no request XML file.
					respuestaAnulacion = myLpgService.lsgAnular(lpgxAutorizacion, strCOE, lpgImprimir, Not lpgOriginal)

					If respuestaAnulacion Is Nothing Then
						blnRetorno = False
					Else
						' The PDF is written before resultado is read. If this write throws,
						' strRetorno is never set and the method returns "" with error 6.
						If lpgPDF = "" Or respuestaAnulacion.pdf Is Nothing Then
						Else
							File.WriteAllBytes(lpgPDF, respuestaAnulacion.pdf)
						End If
						' resultado is copied as returned. If the answer carries Nothing there,
						' Nothing is returned rather than "".
						strRetorno = respuestaAnulacion.resultado
						If respuestaAnulacion.errores IsNot Nothing Then lpgCargarErrores(respuestaAnulacion.errores, 0)
						' Here both errores and erroresFormato are loaded with 0 as the second
						' argument.
						If respuestaAnulacion.erroresFormato IsNot Nothing Then lpgCargarErrores(respuestaAnulacion.erroresFormato, 0)
						' The received file is written after errors are loaded. A failure inside
						' the error loader skips this file but leaves strRetorno already set.
						If ArchivoXMLRecibido <> "" Then
							Try
								Dim Writer As StreamWriter
								Dim x As System.Xml.Serialization.XmlSerializer
								x = New System.Xml.Serialization.XmlSerializer(GetType(lpgAFIPTest.LpgAnulacionReturnType))
								Writer = New StreamWriter(ArchivoXMLRecibido)
								x.Serialize(Writer, respuestaAnulacion)
								Writer.Close()
							Catch ex As Exception
								strArchivoXMLError = ex.Message
							End Try
						End If
					End If
				Catch ex As Exception
					' Error 6 covers everything from creating the client through loading errors.
					' Any resultado already assigned is still returned.
					strUltimoMensajeError = ex.Message
					iUltimoNumeroError = 6
					blnRetorno = False
				End Try
			End If
		ElseIf lsgLicenciaValida Then
			Dim lpgxAutorizacion As lpgAFIP.LpgAuthType
			lpgxAutorizacion = New lpgAFIP.LpgAuthType
			Try
				lpgxAutorizacion.cuit = Me.cuit
				lpgxAutorizacion.token = lpgtoken
				lpgxAutorizacion.sign = lpgSign
			Catch ex As Exception
				iUltimoNumeroError = 55
				strUltimoMensajeError = ex.Message
				blnRetorno = False
			End Try
			If blnRetorno Then
				Try
					Dim myLpgService As lpgAFIP.LpgService
					myLpgService = New lpgAFIP.LpgService()
					myLpgService.Url = lpgDireccionServicioURL
					If ProxyUserName = "" Then
					Else
						myLpgService.Proxy = proxydatos()
					End If
					Dim lpgImprimir As lpgAFIP.LpgSiNoType
					Dim lpgOriginal As Boolean
					lpgImprimir = Nothing
					' This mirrors the Test branch: the PDF is requested only when a PDF path is
					' set.
					If lpgPDF = "" Then
						lpgImprimir = lpgAFIP.LpgSiNoType.N
						lpgOriginal = True
					Else
						lpgImprimir = lpgAFIP.LpgSiNoType.S
						lpgOriginal = False
					End If
					Dim respuestaAnulacion As lpgAFIP.LpgAnulacionReturnType
					' The production call passes the same arguments as the Test branch: strCOE as
					' given, the S or N print flag, and the negated lpgOriginal.
					respuestaAnulacion = myLpgService.lsgAnular(lpgxAutorizacion, strCOE, lpgImprimir, Not lpgOriginal)

					' A Nothing answer leaves strRetorno as "" and no error number set.
					If respuestaAnulacion Is Nothing Then
						blnRetorno = False
					Else
						If lpgPDF = "" Or respuestaAnulacion.pdf Is Nothing Then
						Else
							' A failure writing the PDF throws before resultado is read, so this
							' branch then returns "" with error 6.
							File.WriteAllBytes(lpgPDF, respuestaAnulacion.pdf)
						End If
						' resultado is taken before errors are loaded, so a failure inside
						' lpgCargarErroresReal still leaves strRetorno set. That value is returned
						' even though error 6 is recorded.
						strRetorno = respuestaAnulacion.resultado
						If respuestaAnulacion.errores IsNot Nothing Then lpgCargarErroresReal(respuestaAnulacion.errores, 0)
						If respuestaAnulacion.erroresFormato IsNot Nothing Then lpgCargarErroresReal(respuestaAnulacion.erroresFormato, 0)
						' As in the Test branch, a failure writing this file is recorded only in
						' strArchivoXMLError and does not change the returned resultado.
						If ArchivoXMLRecibido <> "" Then
							Try
								Dim Writer As StreamWriter
								Dim x As System.Xml.Serialization.XmlSerializer
								x = New System.Xml.Serialization.XmlSerializer(GetType(lpgAFIP.LpgAnulacionReturnType))
								Writer = New StreamWriter(ArchivoXMLRecibido)
								x.Serialize(Writer, respuestaAnulacion)
								Writer.Close()
							Catch ex As Exception
								strArchivoXMLError = ex.Message
							End Try
						End If
					End If
				Catch ex As Exception
					' Error 6 is the production code for any failure after the credentials were
					' set.
					strUltimoMensajeError = ex.Message
					iUltimoNumeroError = 6
					blnRetorno = False
				End Try
			End If
		End If
		' The caller sees only the resultado string. Distinguishing success from failure requires
		' checking iUltimoNumeroError and the loaded errors as well.
		Return strRetorno
	End Function

#End Region

End Class
