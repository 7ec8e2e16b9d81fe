' Sends three kinds of requests to SOAP liquidation services and records the outcome in shared
' fields of Factura: an adjustment, an avícola adjustment and the confirmation of an annulment for
' a COE. Each function picks the test or production proxy classes from Modo and fills an auth
' object from cuit and the matching token and sign. It then sets the URL, an optional proxy and an
' optional timeout before calling the service. The caller must fill the request object for the
' active mode beforehand, and afterwards reads the stored response and the loaded error list.
' Request, auth and response XML can be dumped to configured file paths, and a failure in those
' dumps only lands in strArchivoXMLError.
#Region "Imports"

Imports System.Xml
Imports System.Net.Mail
Imports System.Xml.Serialization
Imports System.IO
Imports MySql.Data.MySqlClient
Imports MySql.Data.MySqlClient.MySqlException
Imports System.Security.Cryptography
Imports System.Security.Cryptography.X509Certificates
Imports System.Web.Services.Protocols

#End Region

Partial Class Factura

#Region "Función lspAjustarLiquidacion"

	''' <summary>
	''' Returns True whenever the service answered, even if the answer carries errors. False means
	''' no response, a failed auth setup (error 55) or an exception during the call (error 66).
	''' Errors inside the answer are reached through lspErrorItemCantidad and the list filled by
	''' lspCargarErrores or lspCargarErroresReal.
	''' </summary>
	Public Function lspAjustarLiquidacion() As Boolean

		' Error state is cleared at entry, so after the call strUltimoMensajeError and
		' iUltimoNumeroError describe only this request.
		strUltimoMensajeError = ""
		iUltimoNumeroError = 0
		Dim bResultado As Boolean = True
		' Reset on every call so an error count from a previous request is not read as belonging
		' to this one.
		lspErrorItemCantidad = 0

		'Limpiar Variables de Respuesta
		'_________________________________________________________________________________
		xlspRespuestaLiquidacion = Nothing				' SOAP Respuesta
		' Both the test and the production response slots are cleared, so after the call only the
		' slot for the active mode can hold a value.
		xlspRespuestaRealLiquidacion = Nothing			' SOAP Respuesta

		Dim iSoap As Integer = 0				' SOAP

		'Generar Autenticacion
		'_________________________________________________________________________________
		If Modo = modoFiscal.Test Then	'SERVIDOR DE PRUEBAS
			Dim authTEST As New lspAFIPTest.Auth
			' Filling the auth fields sits in its own Try, so a failure here is reported as error
			' 55 and the service is never called.
			Try
				authTEST.cuit = cuit
				authTEST.token = lsptoken
				authTEST.sign = lspSign
			Catch ex As Exception
				iUltimoNumeroError = 55
				strUltimoMensajeError = ex.Message
				bResultado = False
			End Try

			If bResultado Then
				Dim respuesta As lspAFIPTest.LiquidacionDetalleRespuesta = Nothing
				Try
					Dim servicio As lspAFIPTest.LspService

					'INSTANCIO EL SERVICIO DE LIQUIDACION
					'_________________________________________________________________________________
					servicio = New lspAFIPTest.LspService()
					servicio.Url = lspDireccionServicioTestURL

					'VERIFICO SI EXISTE PROXY
					'_________________________________________________________________________________
					If Not ProxyUserName = "" Then
						' A proxy is attached only when ProxyUserName is not empty; otherwise the
						' Proxy property is left untouched.
						servicio.Proxy = proxydatos()
					End If

					'GUARDO EL XML ENVIADO
					'_________________________________________________________________________________
					If Not ArchivoXMLEnviado = "" Then
						' The request dump is written before the call, so it exists even when the
						' call later fails. The test branch serializes xlspAjustarLiquidacion, the
						' same object sent below.
						Try
							Dim miStream As StreamWriter
							Dim x As New System.Xml.Serialization.XmlSerializer(GetType(lspAFIPTest.GenerarAjusteSolicitud))
							miStream = New StreamWriter(ArchivoXMLEnviado)
							x.Serialize(miStream, xlspAjustarLiquidacion)
							miStream.Close()
						Catch ex As Exception
							strArchivoXMLError = ex.Message
						End Try
						Try
							Dim miStream As StreamWriter
							Dim x As New System.Xml.Serialization.XmlSerializer(GetType(lspAFIPTest.Auth))
							' The auth object goes to a sibling file named by appending "2" to the
							' path, e.g. "envio.xml" becomes "envio.xml2". A failure here is
							' recorded but does not stop the call.
							miStream = New StreamWriter(ArchivoXMLEnviado & "2")
							x.Serialize(miStream, authTEST)
							miStream.Close()
						Catch ex As Exception
							strArchivoXMLError = ex.Message
						End Try
					End If

					' A TimeOut of 0 keeps the proxy's own timeout; any other value is passed
					' through unchanged.
					If TimeOut <> 0 Then
						servicio.Timeout = TimeOut
					End If

					'RECIBO LA RESPUESTA DEL SERVICIO
					'_________________________________________________________________________________
					respuesta = servicio.generarAjuste(authTEST, xlspAjustarLiquidacion)
					xlspRespuestaLiquidacion = respuesta
					' A Nothing answer returns False without setting an error number or message,
					' so both keep their cleared values.
					If respuesta Is Nothing Then
						bResultado = False
					Else
						bResultado = True

						'CARGO ERRORES
						'_________________________________________________________________________________
						If Not (respuesta.errores Is Nothing) Then
							' Test answers go to lspCargarErrores and production answers to
							' lspCargarErroresReal, each with 0 as the second argument.
							lspCargarErrores(respuesta.errores, 0)
						End If
					End If
				Catch ex As SoapHeaderException
					' Both Catch clauses record the same code 66, so a SOAP header fault can be
					' told apart from other failures only by its message.
					strUltimoMensajeError = ex.Message
					iUltimoNumeroError = 66
					bResultado = False
				Catch ex As Exception
					strUltimoMensajeError = ex.Message
					iUltimoNumeroError = 66
					bResultado = False
				End Try
				' Runs after the Try whether or not the call succeeded, so respuesta may still be
				' Nothing here when the call threw or returned nothing.
				If Not ArchivoXMLRecibido = "" Then
					Try
						Dim miStream As StreamWriter
						Dim x As New System.Xml.Serialization.XmlSerializer(GetType(lspAFIPTest.LiquidacionDetalleRespuesta))
						miStream = New StreamWriter(ArchivoXMLRecibido)
						x.Serialize(miStream, respuesta)
						miStream.Close()
					Catch ex As Exception
						strArchivoXMLError = ex.Message
					End Try
				End If
			End If

		Else							' SERVIDOR DE PRODUCCION
			' Production mirrors the test branch but uses the lspAFIP proxy types,
			' lspDireccionServicioURL and the xlspAjustarRealLiquidacion request, so the caller
			' must fill that object instead of the test one.
			Dim auth As New lspAFIP.Auth
			Try
				auth.cuit = cuit
				auth.token = lsptoken
				auth.sign = lspSign
			Catch ex As Exception
				iUltimoNumeroError = 55
				strUltimoMensajeError = ex.Message
				bResultado = False
			End Try
			If bResultado Then
				Dim respuesta As lspAFIP.LiquidacionDetalleRespuesta = Nothing
				Try
					Dim servicio As lspAFIP.LspService
					servicio = New lspAFIP.LspService()
					servicio.Url = lspDireccionServicioURL
					If Not ProxyUserName = "" Then
						servicio.Proxy = proxydatos()
					End If
					If Not ArchivoXMLEnviado = "" Then
						Try
							Dim miStream As StreamWriter
							Dim x As New System.Xml.Serialization.XmlSerializer(GetType(lspAFIP.GenerarAjusteSolicitud))
							miStream = New StreamWriter(ArchivoXMLEnviado)
							x.Serialize(miStream, xlspAjustarRealLiquidacion)
							miStream.Close()
						Catch ex As Exception
							strArchivoXMLError = ex.Message
						End Try
						Try
							Dim miStream As StreamWriter
							Dim x As New System.Xml.Serialization.XmlSerializer(GetType(lspAFIP.Auth))
							miStream = New StreamWriter(ArchivoXMLEnviado & "2")
							x.Serialize(miStream, auth)
							miStream.Close()
						Catch ex As Exception
							strArchivoXMLError = ex.Message
						End Try
					End If
					If TimeOut <> 0 Then
						servicio.Timeout = TimeOut
					End If
					respuesta = servicio.generarAjuste(auth, xlspAjustarRealLiquidacion)
					xlspRespuestaRealLiquidacion = respuesta
					If respuesta Is Nothing Then
						bResultado = False
					Else
						bResultado = True
						If Not (respuesta.errores Is Nothing) Then
							lspCargarErroresReal(respuesta.errores, 0)
						End If

						'GUARDO EL PDF RECIBIDO
						'_________________________________________________________________________________
						If Not respuesta Is Nothing Then
							' Only the production path of this adjustment stores a PDF, and only
							' when lspPDF is set and the answer carries bytes. A write failure is
							' kept in strArchivoXMLError and leaves the result True.
							If Not (lspPDF = "" Or respuesta.pdf Is Nothing) Then
								Try
									File.WriteAllBytes(lspPDF, respuesta.pdf)
								Catch ex As Exception
									strArchivoXMLError = ex.Message
								End Try
							End If
						End If
					End If
				Catch ex As SoapHeaderException
					strUltimoMensajeError = ex.Message
					iUltimoNumeroError = 66
					bResultado = False
				Catch ex As Exception
					strUltimoMensajeError = ex.Message
					iUltimoNumeroError = 66
					bResultado = False
				End Try
				If Not ArchivoXMLRecibido = "" Then
					Try
						Dim miStream As StreamWriter
						Dim x As New System.Xml.Serialization.XmlSerializer(GetType(lspAFIP.LiquidacionDetalleRespuesta))
						miStream = New StreamWriter(ArchivoXMLRecibido)
						x.Serialize(miStream, respuesta)
						miStream.Close()
					Catch ex As Exception
						strArchivoXMLError = ex.Message
					End Try
				End If
			End If
		End If

		' Returns the last value set: False from auth setup, a Nothing answer or an exception, and
		' True once any answer came back.
		Return bResultado

	End Function

#End Region

#Region "Función lspGenerarAjusteAvicola - Ajustes Avícola. Campaña 2021/2022"

	''' <summary>
	''' Same flow as lspAjustarLiquidacion but calls generarAjusteAvicola with the avícola request
	''' and response types. Neither branch of this function saves a PDF.
	''' </summary>
	Public Function lspGenerarAjusteAvicola() As Boolean

		strUltimoMensajeError = ""
		iUltimoNumeroError = 0
		Dim bResultado As Boolean = True
		lspErrorItemCantidad = 0

		'Limpiar Variables de Respuesta
		'_________________________________________________________________________________
		xlspRespuestaLiquidacionAvicola = Nothing			' SOAP Respuesta
		' Clearing both slots means a stale answer from an earlier avícola call is never mistaken
		' for this one.
		xlspRespuestaLiquidacionRealAvicola = Nothing		' SOAP Respuesta

		Dim iSoap As Integer = 0				' SOAP

		'Generar Autenticacion
		'_________________________________________________________________________________
		If Modo = modoFiscal.Test Then	'SERVIDOR DE PRUEBAS
			Dim authTEST As New lspAFIPTest.Auth
			Try
				authTEST.cuit = cuit
				authTEST.token = lsptoken
				authTEST.sign = lspSign
			Catch ex As Exception
				iUltimoNumeroError = 55
				strUltimoMensajeError = ex.Message
				bResultado = False
			End Try

			If bResultado Then
				Dim respuesta As lspAFIPTest.LiquidacionAvicolaDetalleRespuesta = Nothing
				Try
					Dim servicio As lspAFIPTest.LspService

					'INSTANCIO EL SERVICIO DE LIQUIDACION
					'_________________________________________________________________________________
					servicio = New lspAFIPTest.LspService()
					servicio.Url = lspDireccionServicioTestURL

					'VERIFICO SI EXISTE PROXY
					'_________________________________________________________________________________
					If Not ProxyUserName = "" Then
						servicio.Proxy = proxydatos()
					End If

					'GUARDO EL XML ENVIADO
					'_________________________________________________________________________________
					If Not ArchivoXMLEnviado = "" Then
						Try
							Dim miStream As StreamWriter
							Dim x As New System.Xml.Serialization.XmlSerializer(GetType(lspAFIPTest.GenerarAjusteAvicolaSolicitud))
							miStream = New StreamWriter(ArchivoXMLEnviado)
							' The test branch dumps and sends xlspGenerarAjusteAvicola, while
							' production uses xlspGenerarAjusterRealAvicola, so the caller must
							' fill the one that matches Modo.
							x.Serialize(miStream, xlspGenerarAjusteAvicola)
							miStream.Close()
						Catch ex As Exception
							strArchivoXMLError = ex.Message
						End Try
						Try
							Dim miStream As StreamWriter
							Dim x As New System.Xml.Serialization.XmlSerializer(GetType(lspAFIPTest.Auth))
							miStream = New StreamWriter(ArchivoXMLEnviado & "2")
							x.Serialize(miStream, authTEST)
							miStream.Close()
						Catch ex As Exception
							strArchivoXMLError = ex.Message
						End Try
					End If

					If TimeOut <> 0 Then
						servicio.Timeout = TimeOut
					End If

					'RECIBO LA RESPUESTA DEL SERVICIO
					'_________________________________________________________________________________
					respuesta = servicio.generarAjusteAvicola(authTEST, xlspGenerarAjusteAvicola)
					' The answer is stored before the Nothing check, so callers can inspect it
					' even when it carries errors and the function still returns True.
					xlspRespuestaLiquidacionAvicola = respuesta
					If respuesta Is Nothing Then
						bResultado = False
					Else
						bResultado = True

						'CARGO ERRORES
						'_________________________________________________________________________________
						If Not (respuesta.errores Is Nothing) Then
							lspCargarErrores(respuesta.errores, 0)
						End If
					End If
				Catch ex As SoapHeaderException
					strUltimoMensajeError = ex.Message
					iUltimoNumeroError = 66
					bResultado = False
				Catch ex As Exception
					strUltimoMensajeError = ex.Message
					iUltimoNumeroError = 66
					bResultado = False
				End Try
				' As in the adjustment, the received dump is attempted after failures too, with
				' respuesta possibly still Nothing.
				If Not ArchivoXMLRecibido = "" Then
					Try
						Dim miStream As StreamWriter
						Dim x As New System.Xml.Serialization.XmlSerializer(GetType(lspAFIPTest.LiquidacionAvicolaDetalleRespuesta))
						miStream = New StreamWriter(ArchivoXMLRecibido)
						x.Serialize(miStream, respuesta)
						miStream.Close()
					Catch ex As Exception
						strArchivoXMLError = ex.Message
					End Try
				End If
			End If

		Else							' SERVIDOR DE PRODUCCION
			Dim auth As New lspAFIP.Auth
			Try
				auth.cuit = cuit
				auth.token = lsptoken
				auth.sign = lspSign
			Catch ex As Exception
				iUltimoNumeroError = 55
				strUltimoMensajeError = ex.Message
				bResultado = False
			End Try
			If bResultado Then
				Dim respuesta As lspAFIP.LiquidacionAvicolaDetalleRespuesta = Nothing
				Try
					Dim servicio As lspAFIP.LspService
					servicio = New lspAFIP.LspService()
					servicio.Url = lspDireccionServicioURL
					If Not ProxyUserName = "" Then
						servicio.Proxy = proxydatos()
					End If
					If Not ArchivoXMLEnviado = "" Then
						Try
							Dim miStream As StreamWriter
							Dim x As New System.Xml.Serialization.XmlSerializer(GetType(lspAFIP.GenerarAjusteAvicolaSolicitud))
							miStream = New StreamWriter(ArchivoXMLEnviado)
							' Production serializes and sends xlspGenerarAjusterRealAvicola, the
							' same object passed to generarAjusteAvicola below.
							x.Serialize(miStream, xlspGenerarAjusterRealAvicola)
							miStream.Close()
						Catch ex As Exception
							strArchivoXMLError = ex.Message
						End Try
						Try
							Dim miStream As StreamWriter
							Dim x As New System.Xml.Serialization.XmlSerializer(GetType(lspAFIP.Auth))
							miStream = New StreamWriter(ArchivoXMLEnviado & "2")
							x.Serialize(miStream, auth)
							miStream.Close()
						Catch ex As Exception
							strArchivoXMLError = ex.Message
						End Try
					End If
					If TimeOut <> 0 Then
						servicio.Timeout = TimeOut
					End If
					respuesta = servicio.generarAjusteAvicola(auth, xlspGenerarAjusterRealAvicola)
					xlspRespuestaLiquidacionRealAvicola = respuesta
					If respuesta Is Nothing Then
						bResultado = False
					Else
						bResultado = True
						If Not (respuesta.errores Is Nothing) Then
							' Production errors go through lspCargarErroresReal, keeping them
							' apart from the test-side loader.
							lspCargarErroresReal(respuesta.errores, 0)
						End If
					End If
				Catch ex As SoapHeaderException
					strUltimoMensajeError = ex.Message
					iUltimoNumeroError = 66
					bResultado = False
				Catch ex As Exception
					strUltimoMensajeError = ex.Message
					iUltimoNumeroError = 66
					bResultado = False
				End Try
				If Not ArchivoXMLRecibido = "" Then
					Try
						Dim miStream As StreamWriter
						Dim x As New System.Xml.Serialization.XmlSerializer(GetType(lspAFIP.LiquidacionAvicolaDetalleRespuesta))
						miStream = New StreamWriter(ArchivoXMLRecibido)
						x.Serialize(miStream, respuesta)
						miStream.Close()
					Catch ex As Exception
						strArchivoXMLError = ex.Message
					End Try
				End If
			End If
		End If

		Return bResultado

	End Function

#End Region

#Region "Función lspConfirmarAnulacion"

	''' <summary>
	''' Wrapper under the lpg prefix that forwards the COE unchanged and returns the same Boolean as
	''' cgConfirmarAnulacion.
	''' </summary>
	Public Function lpgConfirmarAnulacion(strCOE As String) As Boolean

		Return cgConfirmarAnulacion(strCOE)

	End Function

'-----------------------------------------------------------------------------------------------------
'	 CONFIRMAR ANULACION - Función cgConfirmarAnulacion

' @Datos (Request):
'	 cOE				: COE a anular.
' @Datos (Response):
'	 resultado: string		: Código de estado del certificado. Valores posibles:
'								"AC"
'								"AN"
'								"PA"
'-----------------------------------------------------------------------------------------------------
	Public Function cgConfirmarAnulacion(	ByVal strCOE As String
										) As Boolean

		' Unlike the lsp functions, this one uses the lpg token, sign, URLs and counters, and
		' writes no request dump, only the received XML.
		strUltimoMensajeError = ""
		iUltimoNumeroError = 0
		Dim bResultado As Boolean = True
		' Both the list and error counters on the lpg side are reset per call.
		lpgListaItemCantidad = 0
		lpgErrorItemCantidad = 0

		'Limpiar Variables de Respuesta
		'_________________________________________________________________________________
		xlpgRespuestaCGSolicitarAnulacion = Nothing				' SOAP Respuesta
		xlpgRespuestaCGSolicitarAnulacionReal = Nothing			' SOAP Respuesta
		Dim resultado As String = ""

		Dim iSoap As Integer = 0				' SOAP

		'Generar Autenticacion
		'_________________________________________________________________________________
		If Modo = modoFiscal.Test Then	'SERVIDOR DE PRUEBAS
			Dim authTEST As New lpgAFIPTest.LpgAuthType
			Try
				authTEST.cuit = cuit
				authTEST.token = lpgtoken
				authTEST.sign = lpgSign
			Catch ex As Exception
				iUltimoNumeroError = 55
				strUltimoMensajeError = ex.Message
				bResultado = False
			End Try

			If bResultado Then
				Try
					Dim servicio As lpgAFIPTest.LpgService

					'INSTANCIO EL SERVICIO DE LIQUIDACION
					'_________________________________________________________________________________
					servicio = New lpgAFIPTest.LpgService()
					servicio.Url = lpgDireccionServicioTestURL

					'VERIFICO SI EXISTE PROXY
					'_________________________________________________________________________________
					If Not ProxyUserName = "" Then
						servicio.Proxy = proxydatos()
					End If

					'SELECCIONO SI LA AFIP DEVUELVE EL PDF
					'_________________________________________________________________________________
					Dim bPrint As Boolean = False
					Dim lgParametro As lpgAFIPTest.LpgSiNoType = Nothing
					If lpgPDF = "" Then
						lgParametro = lpgAFIPTest.LpgSiNoType.N
						bPrint = True
					Else
						lgParametro = lpgAFIPTest.LpgSiNoType.S
						bPrint = False
					End If

					'RECIBO LA RESPUESTA DEL SERVICIO
					'_________________________________________________________________________________
					xlpgRespuestaCGSolicitarAnulacion = servicio.cgConfirmarAnulacion(authTEST,
							strCOE,
							lgParametro,
							Not bPrint)
					If xlpgRespuestaCGSolicitarAnulacion Is Nothing Then
						bResultado = False
					Else
						bResultado = True

						'GUARDO EL PDF RECIBIDO CUANDO SE ELIGE QUE LOS CREE LA AFIP
						'_________________________________________________________________________________
						If Not (lpgPDF = "" Or xlpgRespuestaCGSolicitarAnulacion.pdf Is Nothing) Then
							' This write has no Try of its own, so a failing PDF path falls into
							' the outer Catch, sets error 66 and makes the function return False
							' even though the service answered.
							File.WriteAllBytes(lpgPDF, xlpgRespuestaCGSolicitarAnulacion.pdf)
						End If

						'CARGO ERRORES
						'_________________________________________________________________________________
						If Not (xlpgRespuestaCGSolicitarAnulacion.errores Is Nothing) Then
							' Business errors and format errors are loaded separately, tagged
							' TipoError.Errores and TipoError.ErroresFormato, and either list may
							' be absent.
							lpgCargarErrores(xlpgRespuestaCGSolicitarAnulacion.errores, TipoError.Errores)
						End If
						If Not (xlpgRespuestaCGSolicitarAnulacion.erroresFormato Is Nothing) Then
							lpgCargarErrores(xlpgRespuestaCGSolicitarAnulacion.erroresFormato, TipoError.ErroresFormato)
						End If

						'DESARMO EL RESULTADO
						'_________________________________________________________________________________
						Select Case xlpgRespuestaCGSolicitarAnulacion.estadoCertificado
							' AC, AN and PA map to their two-letter text; any other enum value
							' falls back to its ToString name.
							Case lpgAFIPTest.LpgEstadoCertificadoType.AC
								resultado = "AC"
							Case lpgAFIPTest.LpgEstadoCertificadoType.AN
								resultado = "AN"
							Case lpgAFIPTest.LpgEstadoCertificadoType.PA
								resultado = "PA"
							Case Else
								resultado = xlpgRespuestaCGSolicitarAnulacion.estadoCertificado.ToString
						End Select
					End If
				Catch ex As Exception
					' There is only one Catch here, so SOAP header faults and all other exceptions
					' share code 66.
					strUltimoMensajeError = ex.Message
					iUltimoNumeroError = 66
					bResultado = False
				End Try
				' The received XML is written even after a failure, in which case the stored
				' response may be Nothing.
				If Not ArchivoXMLRecibido = "" Then
					Try
						Dim miStream As StreamWriter
						Dim x As New System.Xml.Serialization.XmlSerializer(GetType(lpgAFIPTest.CgSolicitarAnulacionReturnType))
						miStream = New StreamWriter(ArchivoXMLRecibido)
						x.Serialize(miStream, xlpgRespuestaCGSolicitarAnulacion)
						miStream.Close()
					Catch ex As Exception
						strArchivoXMLError = ex.Message
					End Try
				End If
			End If

		ElseIf cgLicenciaValida Then		' SERVIDOR DE PRODUCCION
			' Production runs only when cgLicenciaValida is True. Outside Test mode without it,
			' nothing is sent and the function returns True with the error fields cleared.
			Dim auth As New lpgAFIP.LpgAuthType
			Try
				auth.cuit = cuit
				auth.token = lpgtoken
				auth.sign = lpgSign
			Catch ex As Exception
				iUltimoNumeroError = 55
				strUltimoMensajeError = ex.Message
				bResultado = False
			End Try
			If bResultado Then
				Try
					Dim servicio As lpgAFIP.LpgService
					servicio = New lpgAFIP.LpgService()
					servicio.Url = lpgDireccionServicioURL
					If Not ProxyUserName = "" Then
						servicio.Proxy = proxydatos()
					End If
					Dim bPrint As Boolean = False
					Dim lgParametro As lpgAFIP.LpgSiNoType = Nothing
					If lpgPDF = "" Then
						lgParametro = lpgAFIP.LpgSiNoType.N
						bPrint = True
					Else
						lgParametro = lpgAFIP.LpgSiNoType.S
						bPrint = False
					End If
					' Production stores its answer in xlpgRespuestaCGSolicitarAnulacionReal and
					' passes the same PDF choice as the test branch.
					xlpgRespuestaCGSolicitarAnulacionReal = servicio.cgConfirmarAnulacion(
							auth,
							strCOE,
							lgParametro,
							Not bPrint)
					If xlpgRespuestaCGSolicitarAnulacionReal Is Nothing Then
						bResultado = False
					Else
						bResultado = True
						If Not (lpgPDF = "" Or xlpgRespuestaCGSolicitarAnulacionReal.pdf Is Nothing) Then
							' As in the test branch, a failing PDF write is caught by the outer
							' Catch and turns the result into False with code 66.
							File.WriteAllBytes(lpgPDF, xlpgRespuestaCGSolicitarAnulacionReal.pdf)
						End If
						If Not (xlpgRespuestaCGSolicitarAnulacionReal.errores Is Nothing) Then
							' Production errors of both kinds go through lpgCargarErroresReal
							' instead of lpgCargarErrores.
							lpgCargarErroresReal(xlpgRespuestaCGSolicitarAnulacionReal.errores, TipoError.Errores)
						End If
						If Not (xlpgRespuestaCGSolicitarAnulacionReal.erroresFormato Is Nothing) Then
							lpgCargarErroresReal(xlpgRespuestaCGSolicitarAnulacionReal.erroresFormato, TipoError.ErroresFormato)
						End If

						Select Case xlpgRespuestaCGSolicitarAnulacionReal.estadoCertificado
							Case lpgAFIP.LpgEstadoCertificadoType.AC
								resultado = "AC"
							Case lpgAFIP.LpgEstadoCertificadoType.AN
								resultado = "AN"
							Case lpgAFIP.LpgEstadoCertificadoType.PA
								resultado = "PA"
							Case Else
								resultado = xlpgRespuestaCGSolicitarAnulacionReal.estadoCertificado.ToString
						End Select
					End If
				Catch ex As Exception
					strUltimoMensajeError = ex.Message
					iUltimoNumeroError = 66
					bResultado = False
				End Try
				If Not ArchivoXMLRecibido = "" Then
					Try
						Dim miStream As StreamWriter
						Dim x As New System.Xml.Serialization.XmlSerializer(GetType(lpgAFIP.CgSolicitarAnulacionReturnType))
						miStream = New StreamWriter(ArchivoXMLRecibido)
						x.Serialize(miStream, xlpgRespuestaCGSolicitarAnulacionReal)
						miStream.Close()
					Catch ex As Exception
						strArchivoXMLError = ex.Message
					End Try
				End If
			End If
		End If

		' True means an answer arrived, or that production was skipped because cgLicenciaValida
		' was False.
		Return bResultado

	End Function

#End Region

End Class
