Imports System.IO

Imports System.Security
Imports System.ServiceModel
Imports System.ServiceModel.Channels
Imports System.Security.Cryptography.X509Certificates
Imports System.Xml
Imports System.Net.Security
Imports System.Web.SessionState
Imports QRCoder
Imports System.Net
Imports System.Text

Partial Public Class pami


    ''' <summary>
    ''' Queries the product catalogue by GTIN and loads the reply into the class's shared arrays and
    ''' counters. The first element of apqTransacciones supplies the query (cuit, gtin, razonsocial,
    ''' gtin2) and is then replaced by the result rows, so callers must fill apqTransacciones(0)
    ''' before calling. Modo picks the test client or the production client, and both branches map
    ''' the reply the same way. Service failures come back as False, with iUltimoNumeroError set to
    ''' 1 and the exception text in strUltimoMensajeError.
    ''' </summary>
    Public Function pqgetCatalogoElectronicoByGTIN() As Boolean
        ' blnResult is what the final Return hands back. The early Exit Function paths below skip
        ' it and return the function's own implicit value, which is never assigned here, so those
        ' paths yield False.
        Dim blnResult As Boolean = True
        Dim iFor1 As Integer = 0
        Dim iFor2 As Integer = 0

        ' Every result field is reset before the call. A failure or an early exit therefore leaves
        ' zero counts, no error flag and an empty error array, rather than data from a previous
        ' call.
        iUltimoNumeroError = 0
        strUltimoMensajeError = ""
        ipqErrorItemCantidad = 0
        ipqCantPaginas = 0
        ipqHayError = False
        ' ReDim to -1 gives a zero-length array, so apqErrores.Length is 0 until the reply carries
        ' errors.
        ReDim apqErrores(-1)
        ' strpqRespuestaCodigoTransaccion and ipqRespuestaResultado are only cleared here; nothing
        ' later in this method sets them.
        strpqRespuestaCodigoTransaccion = ""
        ipqRespuestaResultado = False

        ' The test/homologation mode goes through pamiTest, whose endpoint comes from application
        ' settings. Any other Modo uses pqpami and its production endpoint fixed in code.
        If Modo = WSAFIPFE.rTipoAmbiente.iTestHomologacion Then
            Try
                Dim objPami As New pamiTest()
                Dim objTransaccion As WSAFIPFE.sPamiTest.getCatalogoElectronicoByGTINResponse

                ' Usuario and Password travel inside the request body, while TUsuario and
                ' TPassword become the channel's username credentials inside GetClient.
                objTransaccion = objPami.getCatalogoElectronicoByGTIN(apqTransacciones(0), Usuario, Password, TUsuario, TPassword)
                ' The count is zeroed before parsing, so a reply without a list reports zero rows
                ' while apqTransacciones still holds the query element.
                pqTransaccionItemCantidad = 0
                ' Saving the raw reply is optional: a blank ArchivoXMLRecibido skips it. Any
                ' failure while writing only records its message in strArchivoXMLError and does
                ' not change the result.
                If ArchivoXMLRecibido <> "" Then
                    'serializo la transaccion y la guardo en un xml
                    Try
                        ' The serializer is built for the sPamiTest response type; the production
                        ' branch builds one for the sPami type, because each serializer only
                        ' accepts its own type.
                        Dim xmlbuilder As New System.Xml.Serialization.XmlSerializer(GetType(sPamiTest.getCatalogoElectronicoByGTINResponse))
                        ' A StreamWriter opened on a path creates the file, or overwrites it if it
                        ' already exists.
                        Dim ostream As New StreamWriter(ArchivoXMLRecibido)
                        xmlbuilder.Serialize(ostream, objTransaccion)
                        ostream.Close()
                    Catch ex As Exception
                        'no importa si no se puede serializar y guardar en un archivo....
                        strArchivoXMLError = ex.Message
                    End Try
                End If

                ' A Nothing reply and a reply without a return body both leave through Exit
                ' Function, so the caller receives False either way and all counters keep the
                ' values reset above.
                If (objTransaccion Is Nothing) Then
                    blnResult = False
                    Exit Function
                ElseIf (objTransaccion.return Is Nothing) Then
                    Exit Function
                End If
                ' The Specified flags follow the XmlSerializer convention for optional value-type
                ' elements: when the element was absent the flag is False. A missing cantPaginas
                ' therefore becomes 0 and a missing hay_error becomes False.
                If objTransaccion.return.cantPaginasSpecified Then
                    ipqCantPaginas = objTransaccion.return.cantPaginas
                Else
                    ipqCantPaginas = 0
                End If
                If objTransaccion.return.hay_errorSpecified Then
                    ipqHayError = objTransaccion.return.hay_error
                Else
                    ipqHayError = False
                End If
                ' Errors are copied into apqErrores, with the count kept in ipqErrorItemCantidad.
                ' For example, three errores entries give ReDim apqErrores(2) and indexes 0 to 2;
                ' an empty errores array gives ReDim(-1), an empty array and no loop passes.
                If objTransaccion.return.errores Is Nothing Then
                    ipqErrorItemCantidad = 0
                Else
                    ipqErrorItemCantidad = objTransaccion.return.errores.Length
                    ReDim apqErrores(ipqErrorItemCantidad - 1)
                    For iFor1 = 0 To ipqErrorItemCantidad - 1
                        apqErrores(iFor1).codigo = objTransaccion.return.errores(iFor1)._c_error
                        apqErrores(iFor1).descripcion = objTransaccion.return.errores(iFor1)._d_error
                    Next
                End If


                ' A missing list leaves pqTransaccionItemCantidad at 0 and apqTransacciones
                ' untouched, so the query element stays at index 0.
                If objTransaccion.return.list Is Nothing Then
                Else
                    'meto los datos de las transacciones
                    pqTransaccionItemCantidad = objTransaccion.return.list.Length
                    ' The array is resized to the row count without Preserve, which drops the
                    ' query element that was at index 0.
                    ReDim apqTransacciones(pqTransaccionItemCantidad - 1)
                    For iFor1 = 0 To pqTransaccionItemCantidad - 1
                        ' Catalogue rows reuse the transaction structure: the product description
                        ' is stored in razonsocial and the gln in gln_origen.
                        apqTransacciones(iFor1).cod_producto = objTransaccion.return.list(iFor1).codigo_producto
                        apqTransacciones(iFor1).razonsocial = objTransaccion.return.list(iFor1).descripcion
                        apqTransacciones(iFor1).fecha_alta = objTransaccion.return.list(iFor1).fecha_alta
                        apqTransacciones(iFor1).fecha_baja = objTransaccion.return.list(iFor1).fecha_baja
                        apqTransacciones(iFor1).fecha_mod = objTransaccion.return.list(iFor1).fecha_mod
                        apqTransacciones(iFor1).gln_origen = objTransaccion.return.list(iFor1).gln
                        apqTransacciones(iFor1).unidad_de_medida = objTransaccion.return.list(iFor1).unidad_de_medida
                        ' A product whose substance array is Nothing keeps the sustancias value
                        ' the ReDim above gave it, so callers must check that field before reading
                        ' it.
                        If objTransaccion.return.list(iFor1).sustancias IsNot Nothing Then
                            ' Substances are copied one by one. For example, two substances give
                            ' sustancias(0) and sustancias(1), each with its code, description and
                            ' percentage.
                            ReDim apqTransacciones(iFor1).sustancias(objTransaccion.return.list(iFor1).sustancias.Length - 1)
                            For iFor2 = 0 To objTransaccion.return.list(iFor1).sustancias.Length - 1
                                apqTransacciones(iFor1).sustancias(iFor2).c_sustancia = objTransaccion.return.list(iFor1).sustancias(iFor2).c_sustancia
                                apqTransacciones(iFor1).sustancias(iFor2).d_sustancia = objTransaccion.return.list(iFor1).sustancias(iFor2).d_sustancia
                                apqTransacciones(iFor1).sustancias(iFor2).porcentaje = objTransaccion.return.list(iFor1).sustancias(iFor2).porcentaje
                            Next
                        End If
                    Next
                End If


            Catch ex As Exception
                ' Any exception from channel creation, from the service call or from the mapping
                ' lands here. Arrays filled before the failure stay as far as they got.
                blnResult = False
                ' Error number 1 is the only code this method sets, and the message is the
                ' exception text.
                iUltimoNumeroError = 1
                strUltimoMensajeError = ex.Message
            End Try
        Else
            ' Production branch: the same steps as the test branch, using types from the sPami
            ' service instead of sPamiTest.
            Try
                Dim objPqPami As New pqpami()
                Dim objTransaccion As WSAFIPFE.sPami.getCatalogoElectronicoByGTINResponse

                objTransaccion = objPqPami.getCatalogoElectronicoByGTIN(apqTransacciones(0), Usuario, Password, TUsuario, TPassword)
                pqTransaccionItemCantidad = 0
                If ArchivoXMLRecibido <> "" Then
                    'serializo la transaccion y la guardo en un xml
                    Try
                        ' The production response type has to be named here for the same reason as
                        ' in the test branch.
                        Dim xmlbuilder As New System.Xml.Serialization.XmlSerializer(GetType(sPami.getCatalogoElectronicoByGTINResponse))
                        Dim ostream As New StreamWriter(ArchivoXMLRecibido)
                        xmlbuilder.Serialize(ostream, objTransaccion)
                        ostream.Close()
                    Catch ex As Exception
                        'no importa si no se puede serializar y guardar en un archivo....
                        strArchivoXMLError = ex.Message
                    End Try
                End If

                If (objTransaccion Is Nothing) Then
                    blnResult = False
                    Exit Function
                ElseIf (objTransaccion.return Is Nothing) Then
                    Exit Function
                End If
                If objTransaccion.return.cantPaginasSpecified Then
                    ipqCantPaginas = objTransaccion.return.cantPaginas
                Else
                    ipqCantPaginas = 0
                End If
                If objTransaccion.return.hay_errorSpecified Then
                    ipqHayError = objTransaccion.return.hay_error
                Else
                    ipqHayError = False
                End If
                If objTransaccion.return.errores Is Nothing Then
                    ipqErrorItemCantidad = 0
                Else
                    ipqErrorItemCantidad = objTransaccion.return.errores.Length
                    ReDim apqErrores(ipqErrorItemCantidad - 1)
                    For iFor1 = 0 To ipqErrorItemCantidad - 1
                        apqErrores(iFor1).codigo = objTransaccion.return.errores(iFor1)._c_error
                        apqErrores(iFor1).descripcion = objTransaccion.return.errores(iFor1)._d_error
                    Next
                End If


                If objTransaccion.return.list Is Nothing Then
                Else
                    'meto los datos de las transacciones
                    pqTransaccionItemCantidad = objTransaccion.return.list.Length
                    ReDim apqTransacciones(pqTransaccionItemCantidad - 1)
                    For iFor1 = 0 To pqTransaccionItemCantidad - 1
                        ' Same field mapping as the test branch: description into razonsocial and
                        ' gln into gln_origen.
                        apqTransacciones(iFor1).cod_producto = objTransaccion.return.list(iFor1).codigo_producto
                        apqTransacciones(iFor1).razonsocial = objTransaccion.return.list(iFor1).descripcion
                        apqTransacciones(iFor1).fecha_alta = objTransaccion.return.list(iFor1).fecha_alta
                        apqTransacciones(iFor1).fecha_baja = objTransaccion.return.list(iFor1).fecha_baja
                        apqTransacciones(iFor1).fecha_mod = objTransaccion.return.list(iFor1).fecha_mod
                        apqTransacciones(iFor1).gln_origen = objTransaccion.return.list(iFor1).gln
                        apqTransacciones(iFor1).unidad_de_medida = objTransaccion.return.list(iFor1).unidad_de_medida
                        ReDim apqTransacciones(iFor1).sustancias(objTransaccion.return.list(iFor1).sustancias.Length - 1)
                        For iFor2 = 0 To objTransaccion.return.list(iFor1).sustancias.Length - 1
                            apqTransacciones(iFor1).sustancias(iFor2).c_sustancia = objTransaccion.return.list(iFor1).sustancias(iFor2).c_sustancia
                            apqTransacciones(iFor1).sustancias(iFor2).d_sustancia = objTransaccion.return.list(iFor1).sustancias(iFor2).d_sustancia
                            apqTransacciones(iFor1).sustancias(iFor2).porcentaje = objTransaccion.return.list(iFor1).sustancias(iFor2).porcentaje
                        Next
                    Next
                End If


            Catch ex As Exception
                blnResult = False
                iUltimoNumeroError = 1
                strUltimoMensajeError = ex.Message
            End Try
        End If

        ' Reached only when no Exit Function ran; the value is True unless a Catch set it to
        ' False.
        Return blnResult
    End Function

    ''' <summary>
    ''' Plain data holder with public fields and no logic of its own. The dictionaries and the
    ''' string fields start as Nothing until a caller assigns them, and the integer fields start at
    ''' 0.
    ''' </summary>
    Class senasa2022

        Public cURLservidor As String
        Public cURL As String
        Public cURLmetodo As String
        Public cTipoMetodo As String
        Public parametros As Dictionary(Of String, String)
        Public datos As Dictionary(Of String, String)
        Public autorizacion As Dictionary(Of String, String)
        Public autorizaciontipo As Integer
        Public cresultado As String

        Public qrFormato As Integer
        Public qrtolerancia As Integer
        Public qrresolucion As Integer
        Public qrArchivo As String
        ' IMAGEN QR parametro WEB
        Public qrCodigoSenasa As String
        Public qrNumeroLote As String
        Public tipocontenido As String

    End Class

    ''' <summary>
    ''' Result holder with a text result and an untyped ArrayList; both are Nothing until set.
    ''' </summary>
    Class senasarespuesta2022

        Public resultado As String
        Public lista As ArrayList

    End Class

    ''' <summary>
    ''' Client for the test service. Each public method builds a fresh channel through GetClient,
    ''' fills the generated request type from its arguments and returns the generated response as it
    ''' arrives, so any fault or network error reaches the caller.
    ''' </summary>
    Friend Class pamiTest

        'url del servicio de pami
        Private EndPointAddr As String = My.Settings.WSAFIPFE_sPamiTest_WebServiceSDRN


        ''' <summary>
        ''' saveTransacciones takes the array plus usr and pass through the generated constructor.
        ''' There is no Try here, so exceptions propagate directly.
        ''' </summary>
        Public Function SendTransaccion(ByVal transacciones() As sPamiTest.transaccionDTO, ByVal usr As String, ByVal pass As String, ByVal TUsuario As String, ByVal TPassword As String) As sPamiTest.saveTransaccionesResponse
            Dim cliente As sPamiTest.IWebServiceSDRNPortType = GetClient(TUsuario, TPassword)
            Dim request As sPamiTest.saveTransacciones = New sPamiTest.saveTransacciones(transacciones, usr, pass)
            Return cliente.saveTransacciones(request)
        End Function

        Public Function SendCancelacTransac(ByVal idTransaccion As Long, ByVal usr As String, ByVal pass As String, ByVal TUsuario As String, ByVal TPassword As String) As sPamiTest.sendCancelaTransacResponse
            Dim cliente As sPamiTest.IWebServiceSDRNPortType
            Dim respuesta As sPamiTest.sendCancelaTransacResponse

            respuesta = Nothing
            cliente = GetClient(TUsuario, TPassword)

            ' The Try only rethrows. Throw with no operand keeps the original stack trace, so the
            ' caller sees the service or communication exception unchanged.
            Try
                Dim request As sPamiTest.sendCancelaTransac = New sPamiTest.sendCancelaTransac(idTransaccion, usr, pass)
                respuesta = cliente.sendCancelaTransac(request)

            Catch ex As Exception
                Throw
            End Try
            Return respuesta
        End Function

        ''' <summary>
        ''' The request carries razonsocial, cuit, RNQP and the two paging values from the given
        ''' transaction. respuesta stays Nothing only if the call throws, and in that case it is
        ''' never returned.
        ''' </summary>
        Public Function getOperadores(ByVal transacciones As pami.pqTransaccion, ByVal usr As String, ByVal pass As String, ByVal TUsuario As String, ByVal TPassword As String) As sPamiTest.getOperadoresResponse
            Dim cliente As sPamiTest.IWebServiceSDRNPortType
            Dim respuesta As sPamiTest.getOperadoresResponse
            respuesta = Nothing
            cliente = GetClient(TUsuario, TPassword)


            Try
                Dim request As sPamiTest.getOperadores = New sPamiTest.getOperadores()
                request.arg0 = transacciones.razonsocial
                request.arg1 = transacciones.cuit
                request.arg2 = transacciones.RNQP
                request.arg3 = transacciones.cantidadpaginas
                request.arg4 = transacciones.cantidadporpaginas
                respuesta = cliente.getOperadores(request)

            Catch ex As Exception
                Throw
            End Try
            Return respuesta
        End Function

        Public Function getCatalogoElectronicoByGLN(ByVal transacciones As pami.pqTransaccion, ByVal usr As String, ByVal pass As String, ByVal TUsuario As String, ByVal TPassword As String) As sPamiTest.getCatalogoElectronicoByGLNResponse
            Dim cliente As sPamiTest.IWebServiceSDRNPortType
            Dim respuesta As sPamiTest.getCatalogoElectronicoByGLNResponse
            respuesta = Nothing
            cliente = GetClient(TUsuario, TPassword)

            Try
                Dim request As sPamiTest.getCatalogoElectronicoByGLN = New sPamiTest.getCatalogoElectronicoByGLN()
                request.arg0 = usr
                request.arg1 = pass
                request.arg2 = transacciones.gln_origen
                request.arg3 = transacciones.cuit
                request.arg4 = transacciones.razonsocial
                ' Blank or Nothing ids are sent as 0. Anything else goes through CLng, so "12"
                ' becomes 12, and text that is not numeric raises an InvalidCastException to the
                ' caller.
                If transacciones.idprovincia Is Nothing OrElse transacciones.idprovincia.Trim() = "" Then
                    request.arg5 = 0
                Else
                    request.arg5 = CLng(transacciones.idprovincia)
                End If
                If transacciones.idtipoagente Is Nothing OrElse transacciones.idtipoagente.Trim() = "" Then
                    request.arg6 = 0
                Else
                    request.arg6 = CLng(transacciones.idtipoagente)
                End If
                If transacciones.idlocalidad Is Nothing OrElse transacciones.idlocalidad = "" Then
                    request.arg7 = 0
                Else
                    request.arg7 = CLng(transacciones.idlocalidad)
                End If
                respuesta = cliente.getCatalogoElectronicoByGLN(request)

            Catch ex As Exception
                Throw
            End Try
            Return respuesta
        End Function

        ''' <summary>
        ''' The GTIN query sends usr and pass in arg0 and arg1, then cuit, gtin, razonsocial and
        ''' gtin2. That positional order must match the service's argument order.
        ''' </summary>
        Public Function getCatalogoElectronicoByGTIN(ByVal transacciones As pami.pqTransaccion, ByVal usr As String, ByVal pass As String, ByVal TUsuario As String, ByVal TPassword As String) As sPamiTest.getCatalogoElectronicoByGTINResponse
            Dim cliente As sPamiTest.IWebServiceSDRNPortType
            Dim respuesta As sPamiTest.getCatalogoElectronicoByGTINResponse
            respuesta = Nothing
            cliente = GetClient(TUsuario, TPassword)

            Try

                Dim request As sPamiTest.getCatalogoElectronicoByGTIN = New sPamiTest.getCatalogoElectronicoByGTIN()

                request.arg0 = usr
                request.arg1 = pass
                request.arg2 = transacciones.cuit
                request.arg3 = transacciones.gtin
                request.arg4 = transacciones.razonsocial
                request.arg5 = transacciones.gtin2
                respuesta = cliente.getCatalogoElectronicoByGTIN(request)

            Catch ex As Exception
                Throw
            End Try
            Return respuesta
        End Function


        ''' <summary>
        ''' The TUsuario and TPassword values passed to the public methods arrive here as usr and
        ''' pass. They are set as the factory's username credentials, which the
        ''' username-over-transport security element sends in the SOAP header.
        ''' </summary>
        Private Function GetClient(ByVal usr As String, ByVal pass As String) As sPamiTest.IWebServiceSDRNPortType
            Dim binding As CustomBinding = CType(CreateMultiFactorAuthenticationBinding(), CustomBinding)
            Dim endpoint As EndpointAddress = New EndpointAddress(EndPointAddr)

            ' ServicePointManager settings are process-wide. Each call therefore replaces the
            ' certificate callback and the allowed TLS versions for every HTTPS connection in the
            ' application, not only for this client.
            ServicePointManager.ServerCertificateValidationCallback = AddressOf customXertificateValidation
            ' The combined flags let the connection negotiate TLS 1.0, 1.1 or 1.2.
            ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls Or SecurityProtocolType.Tls11 Or SecurityProtocolType.Tls12
            Dim fabrica As ChannelFactory(Of WSAFIPFE.sPamiTest.IWebServiceSDRNPortType) = Nothing
            fabrica = New ChannelFactory(Of WSAFIPFE.sPamiTest.IWebServiceSDRNPortType)(binding, endpoint)
            fabrica.Credentials.UserName.UserName = usr
            fabrica.Credentials.UserName.Password = pass
            ' Aplicar must run before CreateChannel, because creating a channel opens the factory,
            ' and an opened ChannelFactory no longer accepts changes to its behaviours or
            ' credentials.
            pamiCabeceraUsuario.Aplicar(fabrica)
            ' A new factory is built on every call; it is neither cached nor closed here.
            Return fabrica.CreateChannel()
        End Function

        ''' <summary>
        ''' Builds a SOAP 1.1 binding over HTTPS whose security element sends a WS-Security username
        ''' token under transport protection, with no timestamp and no derived keys.
        ''' </summary>
        Private Shared Function CreateMultiFactorAuthenticationBinding() As System.ServiceModel.Channels.Binding
            Dim tc As New System.ServiceModel.Channels.HttpsTransportBindingElement()

            Dim binding As New CustomBinding()
            binding.Name = "myCustomBinding"

            ' Create the transpot security binding element
            Dim tbe As TransportSecurityBindingElement = SecurityBindingElement.CreateUserNameOverTransportBindingElement()
            ' Without a timestamp, the security header carries only the username token.
            tbe.IncludeTimestamp = False
            tbe.MessageSecurityVersion = MessageSecurityVersion.WSSecurity11WSTrust13WSSecureConversation13WSSecurityPolicy12
            tbe.SecurityHeaderLayout = SecurityHeaderLayout.Strict
            tbe.SetKeyDerivation(False)


            'set text message encoding
            Dim tm As TextMessageEncodingBindingElement = New TextMessageEncodingBindingElement()
            tm.MessageVersion = MessageVersion.Soap11
            tm.WriteEncoding = System.Text.Encoding.UTF8
            ' Reader quotas: nesting depth up to 32, unlimited string content, byte arrays up to
            ' 16384 and 4096 bytes per read. Replies that exceed these limits fail to deserialize.
            tm.ReaderQuotas.MaxDepth = 32
            tm.ReaderQuotas.MaxStringContentLength = System.Int32.MaxValue
            tm.ReaderQuotas.MaxArrayLength = 16384
            tm.ReaderQuotas.MaxBytesPerRead = 4096
            tm.ReaderQuotas.MaxNameTableCharCount = 16384

            binding.Elements.Add(tm)
            ' When EnMono is True the security element is left out, so the username credentials
            ' set on the factory are not sent by this binding.
            If Not pamiCabeceraUsuario.EnMono Then binding.Elements.Add(tbe)
            ' The transport element has to be the last element of a CustomBinding, so it is added
            ' after the others.
            binding.Elements.Add(tc)

            Return binding
        End Function

        ''' <summary>
        ''' Accepts the server certificate only when the platform's checks reported no SSL policy
        ''' error, which gives the same outcome as default validation. sender, cert and chain are
        ''' not inspected.
        ''' </summary>
        Friend Shared Function customXertificateValidation _
     (ByVal sender As Object, ByVal cert As X509Certificate, ByVal chain As X509Chain, _
      ByVal xError As SslPolicyErrors) As Boolean
            'aca tengo que validar el certificado.

            Return xError = SslPolicyErrors.None
        End Function


    End Class 'del ws  test pami.

    ''' <summary>
    ''' Production counterpart of pamiTest using the sPami types. Its query methods call the service
    ''' without a Try block, and it adds getTransaccionsWS.
    ''' </summary>
    Friend Class pqpami


        ''' <summary>
        ''' The production address is fixed in code rather than read from settings, so changing it
        ''' requires a rebuild.
        ''' </summary>
        Private EndPointAddr As String = " https://trazabilidad.pami.org.ar:59050/trazamed.WebServiceSDRN"


        Public Function SendTransaccion(ByVal transacciones() As sPami.transaccionDTO, ByVal usr As String, ByVal pass As String, ByVal TUsuario As String, ByVal TPassword As String) As sPami.saveTransaccionesResponse
            Dim cliente As sPami.IWebServiceSDRNPortType = GetClient(TUsuario, TPassword)
            Dim request As sPami.saveTransacciones = New sPami.saveTransacciones(transacciones, usr, pass)
            Return cliente.saveTransacciones(request)
        End Function

        Public Function SendCancelacTransac(ByVal idTransaccion As Long, ByVal usr As String, ByVal pass As String, ByVal TUsuario As String, ByVal TPassword As String) As sPami.sendCancelaTransacResponse
            Dim cliente As sPami.IWebServiceSDRNPortType
            Dim respuesta As sPami.sendCancelaTransacResponse

            respuesta = Nothing
            cliente = GetClient(TUsuario, TPassword)

            Try
                Dim request As sPami.sendCancelaTransac = New sPami.sendCancelaTransac(idTransaccion, usr, pass)
                respuesta = cliente.sendCancelaTransac(request)

            Catch ex As Exception
                Throw
            End Try
            Return respuesta
        End Function


        ''' <summary>
        ''' Builds the same positional request as the test client and returns the service's response
        ''' directly.
        ''' </summary>
        Public Function getOperadores(ByVal transacciones As pami.pqTransaccion, ByVal usr As String, ByVal pass As String, ByVal TUsuario As String, ByVal TPassword As String) As sPami.getOperadoresResponse
            Dim cliente As sPami.IWebServiceSDRNPortType
            Dim objRequest As sPami.getOperadores
            cliente = GetClient(TUsuario, TPassword)

            objRequest = New sPami.getOperadores()
            objRequest.arg0 = transacciones.razonsocial
            objRequest.arg1 = transacciones.cuit
            objRequest.arg2 = transacciones.RNQP
            objRequest.arg3 = transacciones.cantidadpaginas
            objRequest.arg4 = transacciones.cantidadporpaginas
            Return cliente.getOperadores(objRequest)
        End Function

        Public Function getCatalogoElectronicoByGLN(ByVal transacciones As pami.pqTransaccion, ByVal usr As String, ByVal pass As String, ByVal TUsuario As String, ByVal TPassword As String) As sPami.getCatalogoElectronicoByGLNResponse
            Dim cliente As sPami.IWebServiceSDRNPortType
            Dim objRequest As sPami.getCatalogoElectronicoByGLN
            cliente = GetClient(TUsuario, TPassword)

            objRequest = New sPami.getCatalogoElectronicoByGLN()
            objRequest.arg0 = usr
            objRequest.arg1 = pass
            objRequest.arg2 = transacciones.gln_origen
            objRequest.arg3 = transacciones.cuit
            objRequest.arg4 = transacciones.razonsocial
            If transacciones.idprovincia Is Nothing OrElse transacciones.idprovincia.Trim() = "" Then
                objRequest.arg5 = 0
            Else
                objRequest.arg5 = CLng(transacciones.idprovincia)
            End If
            If transacciones.idtipoagente Is Nothing OrElse transacciones.idtipoagente.Trim() = "" Then
                objRequest.arg6 = 0
            Else
                objRequest.arg6 = CLng(transacciones.idtipoagente)
            End If
            ' A plain = "" comparison in Visual Basic treats Nothing as equal to an empty string,
            ' so a Nothing idlocalidad also becomes 0.
            If transacciones.idlocalidad = "" Then
                objRequest.arg7 = 0
            Else
                objRequest.arg7 = CLng(transacciones.idlocalidad)
            End If
            Return cliente.getCatalogoElectronicoByGLN(objRequest)
        End Function

        Public Function getCatalogoElectronicoByGTIN(ByVal transacciones As pami.pqTransaccion, ByVal usr As String, ByVal pass As String, ByVal TUsuario As String, ByVal TPassword As String) As sPami.getCatalogoElectronicoByGTINResponse
            Dim cliente As sPami.IWebServiceSDRNPortType
            Dim objRequest As sPami.getCatalogoElectronicoByGTIN
            cliente = GetClient(TUsuario, TPassword)

            objRequest = New sPami.getCatalogoElectronicoByGTIN()

            objRequest.arg0 = usr
            objRequest.arg1 = pass
            objRequest.arg2 = transacciones.cuit
            objRequest.arg3 = transacciones.gtin
            objRequest.arg4 = transacciones.razonsocial
            objRequest.arg5 = transacciones.gtin2
            Return cliente.getCatalogoElectronicoByGTIN(objRequest)
        End Function

        ''' <summary>
        ''' Positional wrapper for getTransaccionesWs: a2 to a16 are string inputs that are
        ''' normalised and passed in the same order after usr and pass. a2, a7 and a13 to a16 must
        ''' hold whole numbers or be blank, because blanks become "0" and all of them go through
        ''' CLng. a8 is reduced to a flag, and the rest are sent as text.
        ''' </summary>
        Public Function getTransaccionsWS(ByVal a2 As String, ByVal a3 As String, ByVal a4 As String, ByVal a5 As String, ByVal a6 As String, ByVal a7 As String, ByVal a8 As String, ByVal a9 As String, ByVal a10 As String, ByVal a11 As String, ByVal a12 As String, ByVal a13 As String, ByVal a14 As String, ByVal a15 As String, ByVal a16 As String, ByVal usr As String, ByVal pass As String, ByVal TUsuario As String, ByVal TPassword As String) As sPami.getTransaccionesWsResponse
            Dim cliente As sPami.IWebServiceSDRNPortType
            Dim respuesta As sPami.getTransaccionesWsResponse

            Dim bTipoAgente As Boolean

            respuesta = Nothing
            cliente = GetClient(TUsuario, TPassword)

            Try
                'validamos los parametros.
                'codigo producto
                'se pasa como paramentro codigo_producto+unidad_medida.
                'razonsocial
                'fecha_alta.
                'fecha_baja
                If a2.Trim() = "" Then
                    ' A blank a2 becomes "0", so CLng below yields 0 instead of failing. a2 must
                    ' not be Nothing, because Trim is called on it.
                    a2 = "0"
                End If
                'fecha_mod
                'estado,
                If a7.Trim() = "" Then
                    ' a7 follows the same rule: blank becomes "0", and Nothing is not allowed.
                    a7 = "0"
                End If
                'tipo_agente
                If a8.Trim() = "" Then
                    ' Only whether a8 holds non-blank text is sent: "3" and "X" both become True,
                    ' while "  " becomes False. The text itself is never passed on.
                    bTipoAgente = False
                Else
                    bTipoAgente = True
                End If
                'codigo_provincia
                'idlocalidad
                'codigopostal
                'direccion
                If a13.Trim() = "" Then
                    ' a13 to a16 follow the a2 rule. For example, a15 = "" becomes 0L and a15 =
                    ' "25" becomes 25L.
                    a13 = "0"
                End If
                If a14.Trim() = "" Then
                    a14 = "0"
                End If
                If a15.Trim() = "" Then
                    a15 = "0"
                End If
                If a16.Trim() = "" Then
                    a16 = "0"
                End If

                ' Constructor order matters: usr, pass, then the values in a2-to-a16 order, with
                ' the converted numbers in the a2, a7 and a13-to-a16 positions and the boolean in
                ' the a8 position. A non-numeric value in any converted argument throws before the
                ' service is called.
                Dim objRequestWS = New sPami.getTransaccionesWs(usr, pass, CLng(a2), a3, a4, a5, a6, CLng(a7), bTipoAgente,
                         a9, a10, a11, a12, CLng(a13), CLng(a14), CLng(a15), CLng(a16))
                respuesta = cliente.getTransaccionesWs(objRequestWS)

            Catch ex As Exception
                Throw
            End Try

            Return respuesta
        End Function

        ''' <summary>
        ''' Same channel set-up as the test client; both classes assign the same global certificate
        ''' callback and TLS settings.
        ''' </summary>
        Private Function GetClient(ByVal usr As String, ByVal pass As String) As sPami.IWebServiceSDRNPortType
            Dim binding As CustomBinding = CType(CreateMultiFactorAuthenticationBinding(), CustomBinding)
            Dim endpoint As EndpointAddress = New EndpointAddress(EndPointAddr)

            ServicePointManager.ServerCertificateValidationCallback = AddressOf customXertificateValidation
            ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls Or SecurityProtocolType.Tls11 Or SecurityProtocolType.Tls12
            Dim fabrica As ChannelFactory(Of WSAFIPFE.sPami.IWebServiceSDRNPortType) = Nothing
            fabrica = New ChannelFactory(Of WSAFIPFE.sPami.IWebServiceSDRNPortType)(binding, endpoint)
            fabrica.Credentials.UserName.UserName = usr
            fabrica.Credentials.UserName.Password = pass
            pamiCabeceraUsuario.Aplicar(fabrica)
            Return fabrica.CreateChannel()
        End Function

        ''' <summary>
        ''' Same binding as the test client. Changes to quotas or security have to be made in both
        ''' copies to keep the two environments alike.
        ''' </summary>
        Private Shared Function CreateMultiFactorAuthenticationBinding() As System.ServiceModel.Channels.Binding
            Dim tc As New System.ServiceModel.Channels.HttpsTransportBindingElement()

            Dim binding As New CustomBinding()
            binding.Name = "myCustomBinding"

            ' Create the transpot security binding element
            Dim tbe As TransportSecurityBindingElement = SecurityBindingElement.CreateUserNameOverTransportBindingElement()
            tbe.IncludeTimestamp = False
            tbe.MessageSecurityVersion = MessageSecurityVersion.WSSecurity11WSTrust13WSSecureConversation13WSSecurityPolicy12
            tbe.SecurityHeaderLayout = SecurityHeaderLayout.Strict
            tbe.SetKeyDerivation(False)


            'set text message encoding
            Dim tm As TextMessageEncodingBindingElement = New TextMessageEncodingBindingElement()
            tm.MessageVersion = MessageVersion.Soap11
            tm.WriteEncoding = System.Text.Encoding.UTF8
            tm.ReaderQuotas.MaxDepth = 32
            tm.ReaderQuotas.MaxStringContentLength = System.Int32.MaxValue
            tm.ReaderQuotas.MaxArrayLength = 16384
            tm.ReaderQuotas.MaxBytesPerRead = 4096
            tm.ReaderQuotas.MaxNameTableCharCount = 16384

            binding.Elements.Add(tm)
            If Not pamiCabeceraUsuario.EnMono Then binding.Elements.Add(tbe)
            binding.Elements.Add(tc)

            Return binding
        End Function

        ''' <summary>
        ''' Same acceptance rule as the test client: the certificate passes only when no SSL policy
        ''' error was reported.
        ''' </summary>
        Friend Shared Function customXertificateValidation _
     (ByVal sender As Object, ByVal cert As X509Certificate, ByVal chain As X509Chain, _
      ByVal xError As SslPolicyErrors) As Boolean
            'aca tengo que validar el certificado.

            Return xError = SslPolicyErrors.None
        End Function


    End Class 'del ws  pamiProd en produccion.


    Partial Friend Class aanmatTest
        ''' <summary>
        ''' The aanmatTest endpoint is read from application settings when an instance is created.
        ''' </summary>
        Private EndPointAddr As String = My.Settings.WSAFIPFE_anmatTest_WebService   'url del servicio de anmat


    End Class


End Class
