' Requests a CAEA code for a given period and fortnight from the web service and leaves the
' outcome in fields of the class instead of returning it. The method resets the counters and error
' fields and fills a one-element result array with placeholder dates. If the ticket is valid, it
' builds the authorization and request objects, can write the request and the response to XML
' files, calls solicitarCAEA and copies the returned errors, event and CAEA data into the shared
' arrays. Both branches of Modo run the same steps, and only the non-Test branch sets
' servicio.Url. Callers read afxError, afxEvent and aFxCAEAs after checking the Boolean result.
Imports System
Imports System.Xml
Imports System.Xml.Serialization
Imports System.IO
Imports System.Web.Services.Protocols
Imports System.Security.Cryptography.Pkcs 'Requiere .Net 3.5 SP1 para .NET 2.0 Instalar KB958484 de 	http://www.microsoft.com/downloads/details.aspx?FamilyID=AB99342F-5D1A-413D-8319-81DA479AB0D7&displaylang=en&Hash=TP7%2BxnwoslGyD4uSpj8w4wrz%2FkEJgvrI8dWzC39rS7xaP91YhtE1n5oUH544wBdH7knlMuvTAQtNxpZjD7RrBQ%3D%3D
Imports System.Security.Cryptography.X509Certificates
Imports System.Web
Imports WSAFIPFEC
Partial Public Class Factura
	' Mensaje de error al grabar los archivos XML

	' Último mensaje de error

	' Último número de error

	' Cantidad de elementos en los arrays


	' array de objetos fxCAEA

	'Array de objetos

	' Cantidad de elementos en los array de errores

	' Array de eventos (WsFEv1)

	' Cantidad de elementos en los array
	''' <summary>
	''' Solicitar CAEA para el periodo y orden solicitado-.
	''' </summary>
	''' <param name="iPeriodo">Año y mes en el que se requiere el CAEA;
	''' </param>
	''' <param name="iOrden">Mitad del mes: 
	''' Los valores admitidos son: 1 para la primera quincena del mes, 2 para la segunda quincena.</param>
	Public Function fxSolicitarCAEA(ByVal iPeriodo As Int32, ByVal iOrden As Int32) As Boolean
		' bResultado starts True and any failing step clears it. It is the returned value unless
		' the 15008 retry returns early.
		Dim bResultado As Boolean
		Dim bReproceso As Boolean
		' A Static local keeps its value between calls on the same instance. The recursive retry
		' therefore sees True and cannot start another retry, and the Finally blocks set it back
		' to False.
		Static bReintentandoCAEA As Boolean

		' The counters are reset first so that a call failing before the service is reached does
		' not report errors or events left from an earlier call.
		ifxErrorItemCantidad = 0
		ifxEventItemCantidad = 0
		bResultado = True
		' Inicializar los errores
		iUltimoNumeroError = 0
		strUltimoMensajeError = ""

		' Inicialización del array de objetos
		ifxCAEAItemCantidad = 1
		' The result array always holds exactly one element, and fxIndiceItem below selects that
		' index 0.
		ReDim aFxCAEAs(0)
		aFxCAEAs(0).strFxRespuestaCAEA = ""
		aFxCAEAs(0).iFxRespuestaCAEAPeriodo = 0
		aFxCAEAs(0).iFxRespuestaCAEAOrden = 0
		' The placeholder dates, 2001-01-01, keep the date fields filled when the service returns
		' no response. The fixed "yyyyMMdd" pattern fixes the layout of the parsed text regardless
		' of culture.
		aFxCAEAs(0).dFxRespuestaCAEAFechaDesde = Date.ParseExact("20010101", "yyyyMMdd", Nothing)
		aFxCAEAs(0).dFxRespuestaCAEAFechaHasta = Date.ParseExact("20010101", "yyyyMMdd", Nothing)
		aFxCAEAs(0).dFxRespuestaCAEAFechaTopeInforme = Date.ParseExact("20010101", "yyyyMMdd", Nothing)
		aFxCAEAs(0).dFxRespuestaCAEAFechaProceso = Date.ParseExact("20010101", "yyyyMMdd", Nothing)

		'Inicialización del array de objetos
		fxIndiceItem = 0
		'Inicialización de algunas variables a emplear con el servicio de WSAA

		If Modo = modoFiscal.Test Then
			If fxTicketValido Then

				'Parámetros
				' Cargamos el objeto AuthRequest de WSAA.
				Dim fxAuth As New WSAFIPFEC.FXTEST.AuthRequestType
				Dim fxSolicitud As WSAFIPFEC.FXTEST.SolicitudCAEAType
				Dim fxRta As WSAFIPFEC.FXTEST.CAEAResponseType
				Dim fxEventoResp As WSAFIPFEC.FXTEST.CodigoDescripcionType
				Dim fxErrorResp() As WSAFIPFEC.FXTEST.CodigoDescripcionType
				Dim servicio As WSAFIPFEC.FXTEST.MTXCAService

				' If reading cuit, fxtoken or fxsign throws, the error becomes 20 and bResultado
				' turns False, which skips the service call.
				Try
					fxAuth.cuitRepresentada = cuit
					fxAuth.token = fxtoken
					fxAuth.sign = fxsign
				Catch exc As Exception
					iUltimoNumeroError = 20
					strUltimoMensajeError = exc.Message
					bResultado = False
				End Try



				If bResultado Then


					' Parámetros del método

					fxSolicitud = New WSAFIPFEC.FXTEST.SolicitudCAEAType
					fxRta = Nothing
					fxEventoResp = Nothing
					fxErrorResp = Nothing
					servicio = New WSAFIPFEC.FXTEST.MTXCAService

					' A proxy is assigned only when ProxyUserName is not empty. Otherwise the
					' service object keeps its own proxy setting.
					If ProxyUserName = "" Then
					Else
						servicio.Proxy = proxydatos()
					End If

					' iOrden and iPeriodo are passed on unchecked. The summary gives 1 for the
					' first fortnight and 2 for the second.
					fxSolicitud.orden = iOrden
					fxSolicitud.periodo = iPeriodo

					' The request is serialized to ArchivoXMLEnviado before the call. A write
					' failure only stores its message in strArchivoXMLError, and the request is
					' still sent.
					If ArchivoXMLEnviado <> "" Then
						Dim ss As XmlSerializer
						Dim objStreamWriterEnviado As StreamWriter
						Try
							ss = New XmlSerializer(GetType(WSAFIPFEC.FXTEST.SolicitudCAEAType))
							objStreamWriterEnviado = New System.IO.StreamWriter(ArchivoXMLEnviado)
							ss.Serialize(objStreamWriterEnviado, fxSolicitud)
							objStreamWriterEnviado.Close()
						Catch ex1 As Exception
							strArchivoXMLError = ex1.Message
						End Try

					End If
					Try
						' Besides returning the CAEA data, solicitarCAEA fills fxErrorResp and
						' fxEventoResp through its ByRef arguments, which is why both are set to
						' Nothing beforehand.
						fxRta = servicio.solicitarCAEA(fxAuth, fxSolicitud, fxErrorResp, fxEventoResp)

						' The response is written to ArchivoXMLRecibido right after the call,
						' before errors are inspected. As with the request file, a failure here is
						' recorded but does not stop processing.
						If ArchivoXMLRecibido <> "" Then
							Dim ss As XmlSerializer
							Dim objStreamWriter As StreamWriter
							Try
								ss = New XmlSerializer(GetType(WSAFIPFEC.FXTEST.CAEAResponseType))
								objStreamWriter = New StreamWriter(ArchivoXMLRecibido)
								ss.Serialize(objStreamWriter, fxRta)
								objStreamWriter.Close()
							Catch ex1 As Exception
								strArchivoXMLError = ex1.Message
							End Try

						End If

						Dim i As Integer

						If fxErrorResp Is Nothing Then
							ifxErrorItemCantidad = 0
							ReDim afxError(fxErrorItemCantidad - 1)

							For i = 0 To fxErrorItemCantidad - 1
								afxError(i).code = fxErrorResp(i).codigo
								afxError(i).msg = fxErrorResp(i).descripcion
							Next
						Else
							' For example, an fxErrorResp of length 3 sets ifxErrorItemCantidad to
							' 3, and each returned codigo and descripcion is copied into afxError.
							ifxErrorItemCantidad = fxErrorResp.Length
							ReDim afxError(fxErrorItemCantidad - 1)
							For i = 0 To fxErrorItemCantidad - 1
								afxError(i).code = fxErrorResp(i).codigo
								afxError(i).msg = fxErrorResp(i).descripcion
							Next
						End If
						' fxErrorMsg1 and fxErrorCode1 are read only after afxError has been
						' rebuilt from this response.
						strUltimoMensajeError = fxErrorMsg1
						iUltimoNumeroError = fxErrorCode1


						' The service hands back at most one event object, so the event count is
						' only ever 0 or 1.
						If fxEventoResp Is Nothing Then
							ifxEventItemCantidad = 0
							ReDim afxEvent(fxEventItemCantidad - 1)
							For i = 0 To fxEventItemCantidad - 1
								afxEvent(i).code = fxEventoResp.codigo
								afxEvent(i).msg = fxEventoResp.descripcion
							Next

						Else
							ifxEventItemCantidad = 1
							ReDim afxEvent(fxEventItemCantidad - 1)
							For i = 0 To fxEventItemCantidad - 1
								afxEvent(i).code = fxEventoResp.codigo
								afxEvent(i).msg = fxEventoResp.descripcion
							Next

						End If
						'verificar resultado y devolver valores
						If fxRta Is Nothing Then
							bResultado = False
						Else
							' A non-null response overwrites the placeholders in slot 0 with the
							' CAEA, period, order and four dates. A Nothing response keeps the
							' placeholders and makes the call return False.
							aFxCAEAs(fxIndiceItem).strFxRespuestaCAEA = fxRta.CAEA
							aFxCAEAs(fxIndiceItem).iFxRespuestaCAEAPeriodo = fxRta.periodo
							aFxCAEAs(fxIndiceItem).iFxRespuestaCAEAOrden = fxRta.orden
							aFxCAEAs(fxIndiceItem).dFxRespuestaCAEAFechaHasta = fxRta.fechaHasta
							aFxCAEAs(fxIndiceItem).dFxRespuestaCAEAFechaDesde = fxRta.fechaDesde
							aFxCAEAs(fxIndiceItem).dFxRespuestaCAEAFechaTopeInforme = fxRta.fechaTopeInforme
							aFxCAEAs(fxIndiceItem).dFxRespuestaCAEAFechaProceso = fxRta.fechaProceso

							bResultado = True
						End If

						'Si el intento da error 15008, se reintenta.
						If fxErrorCode1 = 15008 AndAlso Not bReintentandoCAEA Then
							' Error 15008 triggers one recursive call with the same arguments.
							' That call resets all the shared state again, so the caller sees only
							' the outcome of the retry.
							bReintentandoCAEA = True
							Try
								bReproceso = fxSolicitarCAEA(iPeriodo, iOrden)
							Finally
								bReintentandoCAEA = False
							End Try
							' Returning here skips the final Return, so the value of bResultado
							' from this first attempt is discarded.
							Return bReproceso
						End If


					Catch exs As SoapException
						' A SOAP fault becomes a single afxError entry with code 0 and error
						' number 13. The last message joins the fault text and the fault code with
						' a period.
						Dim i As Integer
						bResultado = False
						ifxErrorItemCantidad = 1
						ReDim afxError(fxErrorItemCantidad - 1)

						For i = 0 To fxErrorItemCantidad - 1
							afxError(i).msg = exs.Message
							afxError(i).code = 0
						Next
						strUltimoMensajeError = exs.Message & "." & exs.Code.ToString
						iUltimoNumeroError = 13
					Catch exc As Exception
						' Any other exception, including one raised while copying the response,
						' becomes error 516 with its message.
						strUltimoMensajeError = exc.Message
						iUltimoNumeroError = 516
						bResultado = False
					End Try

				End If
			Else
				' Without a valid ticket no request is sent. The error is 15 with "Ticket
				' inválido", and the method returns False.
				bResultado = False
				iUltimoNumeroError = 15
				strUltimoMensajeError = "Ticket inválido"

			End If
		Else
			' This branch repeats the Test steps with the same FXTEST types. The only difference
			' is the URL assignment below.
			If fxTicketValido Then

				'Parámetros
				' Cargamos el objeto AuthRequest de WSAA.
				Dim fxAuth As New WSAFIPFEC.FXTEST.AuthRequestType
				Dim fxSolicitud As WSAFIPFEC.FXTEST.SolicitudCAEAType
				Dim fxRta As WSAFIPFEC.FXTEST.CAEAResponseType
				Dim fxEventoResp As WSAFIPFEC.FXTEST.CodigoDescripcionType
				Dim fxErrorResp() As WSAFIPFEC.FXTEST.CodigoDescripcionType
				Dim servicio As WSAFIPFEC.FXTEST.MTXCAService

				Try
					fxAuth.cuitRepresentada = cuit
					fxAuth.token = fxtoken
					fxAuth.sign = fxsign
				Catch exc As Exception
					iUltimoNumeroError = 20
					strUltimoMensajeError = exc.Message
					bResultado = False
				End Try

				If bResultado Then


					' Parámetros del método

					fxSolicitud = New WSAFIPFEC.FXTEST.SolicitudCAEAType
					fxRta = Nothing
					fxEventoResp = Nothing
					fxErrorResp = Nothing
					servicio = New WSAFIPFEC.FXTEST.MTXCAService

					If ProxyUserName = "" Then
					Else
						servicio.Proxy = proxydatos()
					End If

					' Only this branch points the service at fxDireccionServicioURL. The Test
					' branch keeps whatever Url the service object has when it is created.
					servicio.Url = fxDireccionServicioURL
					fxSolicitud.orden = iOrden
					fxSolicitud.periodo = iPeriodo

					If ArchivoXMLEnviado <> "" Then
						Dim ss As XmlSerializer
						Dim objStreamWriterEnviado As StreamWriter
						Try
							ss = New XmlSerializer(GetType(WSAFIPFEC.FXTEST.SolicitudCAEAType))
							objStreamWriterEnviado = New System.IO.StreamWriter(ArchivoXMLEnviado)
							ss.Serialize(objStreamWriterEnviado, fxSolicitud)
							objStreamWriterEnviado.Close()
						Catch ex1 As Exception
							strArchivoXMLError = ex1.Message
						End Try

					End If
					Try
						' The same call as in the Test branch. Errors and the event come back
						' through the ByRef arguments.
						fxRta = servicio.solicitarCAEA(fxAuth, fxSolicitud, fxErrorResp, fxEventoResp)

						If ArchivoXMLRecibido <> "" Then
							Dim ss As XmlSerializer
							Dim objStreamWriter As StreamWriter
							Try
								ss = New XmlSerializer(GetType(WSAFIPFEC.FXTEST.CAEAResponseType))
								objStreamWriter = New StreamWriter(ArchivoXMLRecibido)
								ss.Serialize(objStreamWriter, fxRta)
								objStreamWriter.Close()
							Catch ex1 As Exception
								strArchivoXMLError = ex1.Message
							End Try

						End If

						Dim i As Integer

						If fxErrorResp Is Nothing Then
							ifxErrorItemCantidad = 0
							ReDim afxError(fxErrorItemCantidad - 1)

							For i = 0 To fxErrorItemCantidad - 1
								afxError(i).code = fxErrorResp(i).codigo
								afxError(i).msg = fxErrorResp(i).descripcion
							Next
						Else
							' Same copying as the Test branch: one afxError entry for each element
							' returned by the service.
							ifxErrorItemCantidad = fxErrorResp.Length
							ReDim afxError(fxErrorItemCantidad - 1)
							For i = 0 To fxErrorItemCantidad - 1
								afxError(i).code = fxErrorResp(i).codigo
								afxError(i).msg = fxErrorResp(i).descripcion
							Next
						End If
						strUltimoMensajeError = fxErrorMsg1
						iUltimoNumeroError = fxErrorCode1


						If fxEventoResp Is Nothing Then
							ifxEventItemCantidad = 0
							ReDim afxEvent(fxEventItemCantidad - 1)
							For i = 0 To fxEventItemCantidad - 1
								afxEvent(i).code = fxEventoResp.codigo
								afxEvent(i).msg = fxEventoResp.descripcion
							Next

						Else
							ifxEventItemCantidad = 1
							ReDim afxEvent(fxEventItemCantidad - 1)
							For i = 0 To fxEventItemCantidad - 1
								afxEvent(i).code = fxEventoResp.codigo
								afxEvent(i).msg = fxEventoResp.descripcion
							Next

						End If
						'verificar resultado y devolver valores
						If fxRta Is Nothing Then
							bResultado = False
						Else
							' Slot 0 receives the response fields. The placeholders remain only
							' when fxRta is Nothing.
							aFxCAEAs(fxIndiceItem).strFxRespuestaCAEA = fxRta.CAEA
							aFxCAEAs(fxIndiceItem).iFxRespuestaCAEAPeriodo = fxRta.periodo
							aFxCAEAs(fxIndiceItem).iFxRespuestaCAEAOrden = fxRta.orden
							aFxCAEAs(fxIndiceItem).dFxRespuestaCAEAFechaHasta = fxRta.fechaHasta
							aFxCAEAs(fxIndiceItem).dFxRespuestaCAEAFechaDesde = fxRta.fechaDesde
							aFxCAEAs(fxIndiceItem).dFxRespuestaCAEAFechaTopeInforme = fxRta.fechaTopeInforme
							aFxCAEAs(fxIndiceItem).dFxRespuestaCAEAFechaProceso = fxRta.fechaProceso

							bResultado = True
						End If

						'Si el intento da error 15008, se reintenta.
						If fxErrorCode1 = 15008 AndAlso Not bReintentandoCAEA Then
							' The same single retry on 15008, sharing the Static guard with the
							' Test branch.
							bReintentandoCAEA = True
							Try
								bReproceso = fxSolicitarCAEA(iPeriodo, iOrden)
							Finally
								bReintentandoCAEA = False
							End Try
							Return bReproceso
						End If


					Catch exs As SoapException
						Dim i As Integer
						bResultado = False
						ifxErrorItemCantidad = 1
						ReDim afxError(fxErrorItemCantidad - 1)

						For i = 0 To fxErrorItemCantidad - 1
							afxError(i).msg = exs.Message
							afxError(i).code = 0
						Next
						' Fault message and fault code joined with a period, with error number 13,
						' as in the Test branch.
						strUltimoMensajeError = exs.Message & "." & exs.Code.ToString
						iUltimoNumeroError = 13
					Catch exc As Exception
						strUltimoMensajeError = exc.Message
						' The catch-all error number is 516 in both branches.
						iUltimoNumeroError = 516
						bResultado = False
					End Try

				End If
			Else
				' The same invalid-ticket outcome as in the Test branch.
				bResultado = False
				iUltimoNumeroError = 15
				strUltimoMensajeError = "Ticket inválido"

			End If


		End If
		' This is reached when no retry happened. It is True only if the authorization fields were
		' read, no exception occurred and the service returned a non-null response, even if that
		' response came with errors.
		Return bResultado
	End Function
End Class
