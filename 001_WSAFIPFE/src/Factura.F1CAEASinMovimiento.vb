' Calls the tax authority's electronic-invoice web service for CAEA codes reported as having no
' movement, and copies each reply into fields of the Factura class. Each of the two web-service
' methods follows the same path. It checks the ticket flag, builds an auth request from cuit,
' f1token and f1sign, and optionally sets a proxy. It then calls the service and can dump the raw
' reply to an XML file. Finally it copies errors, events and result data into shared arrays and
' fields, and reports failure through iUltimoNumeroError and strUltimoMensajeError. A third helper
' fetches a currency rate for today by delegating to F1ParamGetCotizacion2.
Imports MySql.Data.MySqlClient
Imports System.Security.Cryptography
Imports System.ServiceModel
Imports System.Xml.Serialization

Partial Public Class Factura

#Region "F1 Funciones No sobrecargadas"

	''' <summary>
	''' Queries the service for the no-movement records of one CAEA and point of sale. It returns
	''' True only when a reply arrives that carries a ResultGet list, whose rows are then copied
	''' into aF1RespuestaDetalleCAEA. The caller reads the count, the errors and the events from
	''' class fields after the call.
	''' </summary>
	Public Function F1CAEASinMovimientoConsultar(ByVal strCAEA As String, ByVal iPtoVta As Integer) As Boolean
		' Error and event counters are cleared first, so a call that fails before reaching the
		' service never leaves counts from an earlier call in place.
		if1ErrorItemCantidad = 0
		if1EventItemCantidad = 0
		' The function's own return value doubles as the success flag for the whole body; each
		' failure path sets it False, and later steps test it before going on.
		F1CAEASinMovimientoConsultar = True
		iUltimoNumeroError = 0
		strUltimoMensajeError = ""
		iF1RespuestaCAEAItemCantidad = 0
		' Both branches use the f1AFIPTest proxy types; the only difference is that the non-Test
		' branch points the service at f1DireccionServicioURL, while Test mode keeps the proxy
		' class's built-in URL.
		If Modo = modoFiscal.Test Then
			' Without a valid ticket the service is never called, and the method ends with error
			' 15.
			If f1TicketValido = True Then
				Dim f1AuthRequest As New f1AFIPTest.FEAuthRequest
				Dim f1RetornoTest As f1AFIPTest.FECAEASinMovConsResponse
				Try
					' CLng throws when cuit cannot be converted to a Long, for example when it
					' contains letters. That lands in the Catch below as error 20 and skips the
					' service call.
					f1AuthRequest.Cuit = CLng(cuit)
					f1AuthRequest.Token = f1token
					f1AuthRequest.Sign = f1sign
				Catch ex As Exception
					iUltimoNumeroError = 20
					strUltimoMensajeError = ex.Message
					F1CAEASinMovimientoConsultar = False
				End Try
				' Reached with True only when the auth request was built without an exception.
				If F1CAEASinMovimientoConsultar = True Then
					Dim f1ServTest As New f1AFIPTest.Service
					' A proxy is set only when ProxyUserName is not empty; otherwise the service
					' object keeps its default connection settings.
					If ProxyUserName = "" Then
					Else
						f1ServTest.Proxy = proxydatos()
					End If
					' This call has no Try around it, so a network or SOAP fault raised here
					' propagates out of the method to the caller instead of becoming an error
					' code.
					f1RetornoTest = f1ServTest.FECAEASinMovimientoConsultar(f1AuthRequest, strCAEA, iPtoVta)
					' When ArchivoXMLRecibido names a file, the reply is serialized to it with
					' XmlSerializer. This happens before the reply is checked for Nothing.
					If ArchivoXMLRecibido <> "" Then
						Try
							Dim srWSAFIP As System.IO.StreamWriter
							Dim xs As XmlSerializer
							xs = New XmlSerializer(GetType(f1AFIPTest.FECAEASinMovConsResponse))
							srWSAFIP = New System.IO.StreamWriter(ArchivoXMLRecibido)
							xs.Serialize(srWSAFIP, f1RetornoTest)
							srWSAFIP.Close()
						Catch exXML As Exception
							' A failure to write the XML file is kept only in strArchivoXMLError
							' and does not change the return value or iUltimoNumeroError.
							strArchivoXMLError = exXML.Message
						End Try
					End If
					IndiceItem = 0

					' A Nothing reply gives error 100, and no arrays are rebuilt in this case.
					If f1RetornoTest Is Nothing Then
						F1CAEASinMovimientoConsultar = False
						iUltimoNumeroError = 100
						strUltimoMensajeError = "Sin respuesta"
					Else
						' Branch taken when the reply carries no Errors array; the error counter
						' stays at 0.
						If f1RetornoTest.Errors Is Nothing Then
							if1ErrorItemCantidad = 0
							Dim iErrorItemCantidad As Integer
							ReDim af1Error(f1ErrorItemCantidad - 1)
							For iErrorItemCantidad = 0 To f1ErrorItemCantidad - 1
								af1Error(iErrorItemCantidad).code = f1RetornoTest.Errors(iErrorItemCantidad).Code
								af1Error(iErrorItemCantidad).msg = f1RetornoTest.Errors(iErrorItemCantidad).Msg
							Next
						Else
							' The error count comes from the reply, and each Code/Msg pair is
							' copied into af1Error. ReDim to count minus one gives exactly count
							' slots: a count of 3 gives indices 0 to 2, and a count of 0 gives
							' ReDim (-1), an empty array whose loop never runs.
							if1ErrorItemCantidad = f1RetornoTest.Errors.Length
							Dim iErrorItemCantidad As Integer
							ReDim af1Error(f1ErrorItemCantidad - 1)
							For iErrorItemCantidad = 0 To f1ErrorItemCantidad - 1
								af1Error(iErrorItemCantidad).code = f1RetornoTest.Errors(iErrorItemCantidad).Code
								af1Error(iErrorItemCantidad).msg = f1RetornoTest.Errors(iErrorItemCantidad).Msg
							Next
						End If
						' Events are handled the same way as errors, filling if1EventItemCantidad
						' and af1Event.
						If f1RetornoTest.Events Is Nothing Then
							if1EventItemCantidad = 0
							Dim iEventItemCantidad As Integer
							ReDim af1Event(f1EventItemCantidad - 1)
							For iEventItemCantidad = 0 To f1EventItemCantidad - 1
								af1Event(iEventItemCantidad).code = f1RetornoTest.Events(iEventItemCantidad).Code
								af1Event(iEventItemCantidad).msg = f1RetornoTest.Events(iEventItemCantidad).Msg
							Next
						Else
							if1EventItemCantidad = f1RetornoTest.Events.Length
							Dim iEventItemCantidad As Integer
							ReDim af1Event(f1EventItemCantidad - 1)
							For iEventItemCantidad = 0 To f1EventItemCantidad - 1
								af1Event(iEventItemCantidad).code = f1RetornoTest.Events(iEventItemCantidad).Code
								af1Event(iEventItemCantidad).msg = f1RetornoTest.Events(iEventItemCantidad).Msg
							Next
						End If

						' A reply without ResultGet counts as a failure (error 101), even when it
						' arrived with no errors.
						If f1RetornoTest.ResultGet Is Nothing Then
							iUltimoNumeroError = 101
							strUltimoMensajeError = "Sin detalle en la respuesta"
							F1CAEASinMovimientoConsultar = False
						Else
							' Each ResultGet row becomes one entry of aF1RespuestaDetalleCAEA
							' holding its CAEA, FchProceso and PtoVta. For example, two rows give
							' a count of 2 and an array with indices 0 and 1.
							iF1RespuestaCAEAItemCantidad = f1RetornoTest.ResultGet.Length
							Dim iF1RespuestaCAEAIC As Integer
							ReDim aF1RespuestaDetalleCAEA(iF1RespuestaCAEAItemCantidad - 1)
							For iF1RespuestaCAEAIC = 0 To iF1RespuestaCAEAItemCantidad - 1
								aF1RespuestaDetalleCAEA(iF1RespuestaCAEAIC).CAEA = f1RetornoTest.ResultGet(iF1RespuestaCAEAIC).CAEA
								aF1RespuestaDetalleCAEA(iF1RespuestaCAEAIC).FchProceso = f1RetornoTest.ResultGet(iF1RespuestaCAEAIC).FchProceso
								aF1RespuestaDetalleCAEA(iF1RespuestaCAEAIC).PtoVta = f1RetornoTest.ResultGet(iF1RespuestaCAEAIC).PtoVta
							Next
							F1CAEASinMovimientoConsultar = True
						End If
					End If
					' Runs after every branch above once the service was called, so it replaces
					' any message set there, including "Sin respuesta" and "Sin detalle en la
					' respuesta". The numeric code in iUltimoNumeroError is left unchanged.
					strUltimoMensajeError = f1ErrorMsg1
				End If
			Else
				F1CAEASinMovimientoConsultar = False
				iUltimoNumeroError = 15
				strUltimoMensajeError = "Ticket inválido"
			End If
		Else
			' Same flow as the Test branch, except that the service URL is taken from
			' f1DireccionServicioURL before the call.
			If f1TicketValido = True Then
				Dim f1AuthRequest As New f1AFIPTest.FEAuthRequest
				Dim f1Retorno As f1AFIPTest.FECAEASinMovConsResponse
				Try
					f1AuthRequest.Cuit = CLng(cuit)
					f1AuthRequest.Token = f1token
					f1AuthRequest.Sign = f1sign
				Catch ex As Exception
					iUltimoNumeroError = 20
					strUltimoMensajeError = ex.Message
					F1CAEASinMovimientoConsultar = False
				End Try
				If F1CAEASinMovimientoConsultar = True Then
					Dim f1Serv As New f1AFIPTest.Service
					If ProxyUserName = "" Then
					Else
						f1Serv.Proxy = proxydatos()
					End If
					' The URL must be set before the call below, or the request goes to the
					' address built into the proxy class.
					f1Serv.Url = f1DireccionServicioURL
					f1Retorno = f1Serv.FECAEASinMovimientoConsultar(f1AuthRequest, strCAEA, iPtoVta)
					If ArchivoXMLRecibido <> "" Then
						Try
							Dim srWSAFIP As System.IO.StreamWriter
							Dim xs As XmlSerializer
							xs = New XmlSerializer(GetType(f1AFIPTest.FECAEASinMovConsResponse))
							srWSAFIP = New System.IO.StreamWriter(ArchivoXMLRecibido)
							xs.Serialize(srWSAFIP, f1Retorno)
							srWSAFIP.Close()
						Catch exXML As Exception
							strArchivoXMLError = exXML.Message
						End Try
					End If
					IndiceItem = 0

					' Same result rules as in Test mode: error 100 for no reply, error 101 for no
					' ResultGet.
					If f1Retorno Is Nothing Then
						F1CAEASinMovimientoConsultar = False
						iUltimoNumeroError = 100
						strUltimoMensajeError = "Sin respuesta"
					Else
						If f1Retorno.Errors Is Nothing Then
							if1ErrorItemCantidad = 0
							Dim iErrorItemCantidad As Integer
							ReDim af1Error(f1ErrorItemCantidad - 1)
							For iErrorItemCantidad = 0 To f1ErrorItemCantidad - 1
								af1Error(iErrorItemCantidad).code = f1Retorno.Errors(iErrorItemCantidad).Code
								af1Error(iErrorItemCantidad).msg = f1Retorno.Errors(iErrorItemCantidad).Msg
							Next
						Else
							if1ErrorItemCantidad = f1Retorno.Errors.Length
							Dim iErrorItemCantidad As Integer
							ReDim af1Error(f1ErrorItemCantidad - 1)
							For iErrorItemCantidad = 0 To f1ErrorItemCantidad - 1
								af1Error(iErrorItemCantidad).code = f1Retorno.Errors(iErrorItemCantidad).Code
								af1Error(iErrorItemCantidad).msg = f1Retorno.Errors(iErrorItemCantidad).Msg
							Next
						End If
						If f1Retorno.Events Is Nothing Then
							if1EventItemCantidad = 0
							Dim iEventItemCantidad As Integer
							ReDim af1Event(f1EventItemCantidad - 1)
							For iEventItemCantidad = 0 To f1EventItemCantidad - 1
								af1Event(iEventItemCantidad).code = f1Retorno.Events(iEventItemCantidad).Code
								af1Event(iEventItemCantidad).msg = f1Retorno.Events(iEventItemCantidad).Msg
							Next
						Else
							if1EventItemCantidad = f1Retorno.Events.Length
							Dim iEventItemCantidad As Integer
							ReDim af1Event(f1EventItemCantidad - 1)
							For iEventItemCantidad = 0 To f1EventItemCantidad - 1
								af1Event(iEventItemCantidad).code = f1Retorno.Events(iEventItemCantidad).Code
								af1Event(iEventItemCantidad).msg = f1Retorno.Events(iEventItemCantidad).Msg
							Next
						End If

						If f1Retorno.ResultGet Is Nothing Then
							iUltimoNumeroError = 101
							strUltimoMensajeError = "Sin detalle en la respuesta"
							F1CAEASinMovimientoConsultar = False
						Else
							iF1RespuestaCAEAItemCantidad = f1Retorno.ResultGet.Length
							Dim iF1RespuestaCAEAIC As Integer
							ReDim aF1RespuestaDetalleCAEA(iF1RespuestaCAEAItemCantidad - 1)
							For iF1RespuestaCAEAIC = 0 To iF1RespuestaCAEAItemCantidad - 1
								aF1RespuestaDetalleCAEA(iF1RespuestaCAEAIC).CAEA = f1Retorno.ResultGet(iF1RespuestaCAEAIC).CAEA
								aF1RespuestaDetalleCAEA(iF1RespuestaCAEAIC).FchProceso = f1Retorno.ResultGet(iF1RespuestaCAEAIC).FchProceso
								aF1RespuestaDetalleCAEA(iF1RespuestaCAEAIC).PtoVta = f1Retorno.ResultGet(iF1RespuestaCAEAIC).PtoVta
							Next
							F1CAEASinMovimientoConsultar = True
						End If
					End If
					strUltimoMensajeError = f1ErrorMsg1
				End If
			Else
				F1CAEASinMovimientoConsultar = False
				iUltimoNumeroError = 15
				strUltimoMensajeError = "Ticket inválido"
			End If
		End If

	End Function

	''' <summary>
	''' Reports one CAEA as having no movement for a point of sale. The parameters come in the order
	''' point of sale then CAEA, the reverse of F1CAEASinMovimientoConsultar, and are passed to the
	''' service in that same order.
	''' </summary>
	Public Function F1CAEASinMovimientoInformar(ByVal iPtoVta As Integer, ByVal strCAEA As String) As Boolean
		if1ErrorItemCantidad = 0
		if1EventItemCantidad = 0
		F1CAEASinMovimientoInformar = True
		iUltimoNumeroError = 0
		strUltimoMensajeError = ""
		' The response fields are cleared before the call, so after a failed call they read as
		' empty or zero. iF1RespuestaCAEAPtoVta and strF1RespuestaResultado are not cleared here
		' and keep their previous values until a reply overwrites them.
		strF1RespuestaCAEA = ""
		iF1RespuestaCAEAPeriodo = 0
		iF1RespuestaCAEAOrden = 0
		strF1RespuestaCAEAFchVigDesde = ""
		strF1RespuestaCAEAFchVigHasta = ""
		strF1RespuestaCAEAFchTopeInf = ""
		strF1RespuestaCAEAFchProceso = ""
		If Modo = modoFiscal.Test Then
			If f1TicketValido = True Then
				Dim f1AuthRequest As New f1AFIPTest.FEAuthRequest
				Dim f1RetornoTest As f1AFIPTest.FECAEASinMovResponse
				Try
					f1AuthRequest.Cuit = CLng(cuit)
					f1AuthRequest.Token = f1token
					f1AuthRequest.Sign = f1sign
				Catch ex As Exception
					iUltimoNumeroError = 20
					strUltimoMensajeError = ex.Message
					F1CAEASinMovimientoInformar = False
				End Try
				If F1CAEASinMovimientoInformar = True Then
					Dim f1ServTest As New f1AFIPTest.Service
					If ProxyUserName = "" Then
					Else
						f1ServTest.Proxy = proxydatos()
					End If
					' As in the query method, an exception thrown by this call is not caught here
					' and reaches the caller.
					f1RetornoTest = f1ServTest.FECAEASinMovimientoInformar(f1AuthRequest, iPtoVta, strCAEA)
					If ArchivoXMLRecibido <> "" Then
						Try
							Dim srWSAFIP As System.IO.StreamWriter
							Dim xs As XmlSerializer
							xs = New XmlSerializer(GetType(f1AFIPTest.FECAEASinMovResponse))
							srWSAFIP = New System.IO.StreamWriter(ArchivoXMLRecibido)
							xs.Serialize(srWSAFIP, f1RetornoTest)
							srWSAFIP.Close()
						Catch exXML As Exception
							strArchivoXMLError = exXML.Message
						End Try
					End If
					IndiceItem = 0

					' A Nothing reply gives error 100, and the response fields keep the cleared
					' values set at the start.
					If f1RetornoTest Is Nothing Then
						F1CAEASinMovimientoInformar = False
						iUltimoNumeroError = 100
						strUltimoMensajeError = "Sin respuesta"
					Else
						If f1RetornoTest.Errors Is Nothing Then
							if1ErrorItemCantidad = 0
							Dim iErrorItemCantidad As Integer
							ReDim af1Error(f1ErrorItemCantidad - 1)
							For iErrorItemCantidad = 0 To f1ErrorItemCantidad - 1
								af1Error(iErrorItemCantidad).code = f1RetornoTest.Errors(iErrorItemCantidad).Code
								af1Error(iErrorItemCantidad).msg = f1RetornoTest.Errors(iErrorItemCantidad).Msg
							Next
						Else
							if1ErrorItemCantidad = f1RetornoTest.Errors.Length
							Dim iErrorItemCantidad As Integer
							ReDim af1Error(f1ErrorItemCantidad - 1)
							For iErrorItemCantidad = 0 To f1ErrorItemCantidad - 1
								af1Error(iErrorItemCantidad).code = f1RetornoTest.Errors(iErrorItemCantidad).Code
								af1Error(iErrorItemCantidad).msg = f1RetornoTest.Errors(iErrorItemCantidad).Msg
							Next
						End If
						If f1RetornoTest.Events Is Nothing Then
							if1EventItemCantidad = 0
							Dim iEventItemCantidad As Integer
							ReDim af1Event(f1EventItemCantidad - 1)
							For iEventItemCantidad = 0 To f1EventItemCantidad - 1
								af1Event(iEventItemCantidad).code = f1RetornoTest.Events(iEventItemCantidad).Code
								af1Event(iEventItemCantidad).msg = f1RetornoTest.Events(iEventItemCantidad).Msg
							Next
						Else
							if1EventItemCantidad = f1RetornoTest.Events.Length
							Dim iEventItemCantidad As Integer
							ReDim af1Event(f1EventItemCantidad - 1)
							For iEventItemCantidad = 0 To f1EventItemCantidad - 1
								af1Event(iEventItemCantidad).code = f1RetornoTest.Events(iEventItemCantidad).Code
								af1Event(iEventItemCantidad).msg = f1RetornoTest.Events(iEventItemCantidad).Msg
							Next
						End If
						' The reply's CAEA, processing date, point of sale and result are copied
						' out; the caller should read strF1RespuestaResultado and af1Error to
						' learn whether the service accepted the report.
						strF1RespuestaCAEA = f1RetornoTest.CAEA
						strF1RespuestaCAEAFchProceso = f1RetornoTest.FchProceso
						iF1RespuestaCAEAPtoVta = f1RetornoTest.PtoVta
						strF1RespuestaResultado = f1RetornoTest.Resultado

						' The method returns True for any non-Nothing reply, even one that carries
						' errors, because no check on Errors or Resultado changes the flag.
						F1CAEASinMovimientoInformar = True
					End If
					' Set last, so it takes precedence over any message written earlier once the
					' service was called.
					strUltimoMensajeError = f1ErrorMsg1
				End If
			Else
				F1CAEASinMovimientoInformar = False
				iUltimoNumeroError = 15
				strUltimoMensajeError = "Ticket inválido"
			End If
		Else
			If f1TicketValido = True Then
				Dim f1AuthRequest As New f1AFIPTest.FEAuthRequest
				Dim f1Retorno As f1AFIPTest.FECAEASinMovResponse
				Try
					f1AuthRequest.Cuit = CLng(cuit)
					f1AuthRequest.Token = f1token
					f1AuthRequest.Sign = f1sign
				Catch ex As Exception
					iUltimoNumeroError = 20
					strUltimoMensajeError = ex.Message
					F1CAEASinMovimientoInformar = False
				End Try
				' Non-Test branch; it differs from the Test branch above only in setting the
				' service URL before the call.
				If F1CAEASinMovimientoInformar = True Then
					Dim f1Serv As New f1AFIPTest.Service
					If ProxyUserName = "" Then
					Else
						f1Serv.Proxy = proxydatos()
					End If
					' Required before the call, so that the request goes to the address configured
					' for this mode.
					f1Serv.Url = f1DireccionServicioURL
					f1Retorno = f1Serv.FECAEASinMovimientoInformar(f1AuthRequest, iPtoVta, strCAEA)
					If ArchivoXMLRecibido <> "" Then
						Try
							Dim srWSAFIP As System.IO.StreamWriter
							Dim xs As XmlSerializer
							xs = New XmlSerializer(GetType(f1AFIPTest.FECAEASinMovResponse))
							srWSAFIP = New System.IO.StreamWriter(ArchivoXMLRecibido)
							xs.Serialize(srWSAFIP, f1Retorno)
							srWSAFIP.Close()
						Catch exXML As Exception
							strArchivoXMLError = exXML.Message
						End Try
					End If
					IndiceItem = 0

					If f1Retorno Is Nothing Then
						F1CAEASinMovimientoInformar = False
						iUltimoNumeroError = 100
						strUltimoMensajeError = "Sin respuesta"
					Else
						If f1Retorno.Errors Is Nothing Then
							if1ErrorItemCantidad = 0
							Dim iErrorItemCantidad As Integer
							ReDim af1Error(f1ErrorItemCantidad - 1)
							For iErrorItemCantidad = 0 To f1ErrorItemCantidad - 1
								af1Error(iErrorItemCantidad).code = f1Retorno.Errors(iErrorItemCantidad).Code
								af1Error(iErrorItemCantidad).msg = f1Retorno.Errors(iErrorItemCantidad).Msg
							Next
						Else
							if1ErrorItemCantidad = f1Retorno.Errors.Length
							Dim iErrorItemCantidad As Integer
							ReDim af1Error(f1ErrorItemCantidad - 1)
							For iErrorItemCantidad = 0 To f1ErrorItemCantidad - 1
								af1Error(iErrorItemCantidad).code = f1Retorno.Errors(iErrorItemCantidad).Code
								af1Error(iErrorItemCantidad).msg = f1Retorno.Errors(iErrorItemCantidad).Msg
							Next
						End If
						If f1Retorno.Events Is Nothing Then
							if1EventItemCantidad = 0
							Dim iEventItemCantidad As Integer
							ReDim af1Event(f1EventItemCantidad - 1)
							For iEventItemCantidad = 0 To f1EventItemCantidad - 1
								af1Event(iEventItemCantidad).code = f1Retorno.Events(iEventItemCantidad).Code
								af1Event(iEventItemCantidad).msg = f1Retorno.Events(iEventItemCantidad).Msg
							Next
						Else
							if1EventItemCantidad = f1Retorno.Events.Length
							Dim iEventItemCantidad As Integer
							ReDim af1Event(f1EventItemCantidad - 1)
							For iEventItemCantidad = 0 To f1EventItemCantidad - 1
								af1Event(iEventItemCantidad).code = f1Retorno.Events(iEventItemCantidad).Code
								af1Event(iEventItemCantidad).msg = f1Retorno.Events(iEventItemCantidad).Msg
							Next
						End If
						strF1RespuestaCAEA = f1Retorno.CAEA
						strF1RespuestaCAEAFchProceso = f1Retorno.FchProceso
						iF1RespuestaCAEAPtoVta = f1Retorno.PtoVta
						strF1RespuestaResultado = f1Retorno.Resultado

						' As in Test mode, a reply with errors still yields True here.
						F1CAEASinMovimientoInformar = True
					End If
					strUltimoMensajeError = f1ErrorMsg1
				End If
			Else
				F1CAEASinMovimientoInformar = False
				iUltimoNumeroError = 15
				strUltimoMensajeError = "Ticket inválido"
			End If
		End If
	End Function

	''' <summary>
	''' Gets the exchange rate for the given currency id on today's local date. The date is
	''' formatted as a four-digit year, two-digit month and two-digit day with no separators, and
	''' all work is done by F1ParamGetCotizacion2.
	''' </summary>
	Public Function F1ParamGetCotizacion(ByVal strMonId As String) As Double
		F1ParamGetCotizacion = F1ParamGetCotizacion2(strMonId, Now.ToString("yyyyMMdd"))
	End Function

#End Region

#Region "F1 Funciones Sobrecargadas"

#End Region


End Class
