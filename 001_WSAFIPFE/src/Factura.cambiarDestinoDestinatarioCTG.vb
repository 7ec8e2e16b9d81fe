' Sends a request to a remote CTG web service to change the destination locality, destination CUIT
' and recipient CUIT of a rejected CTG, then copies the reply into instance fields of Factura. The
' g1 method first checks g1Version: 1 hands the call to the g2 method with zero kilometres, 4
' hands it to g4cambiarDestinoDestinatarioCTGRechazado, and any other value runs its own request
' against CTGService_v11. Each request path resets the shared result fields, builds the auth block
' from gtoken and gsign, and optionally dumps the sent and received XML to files. It then calls
' the test or production endpoint depending on Modo and reports success through its Boolean
' return, with details in strUltimoMensajeError and iUltimoNumeroError.
Imports System.IO
Imports System.Xml.Serialization

Partial Public Class Factura

#Region "variables WSCTG"

    '   Respuesta

#End Region

#Region "WSCTG"

    Public Function g1cambiarDestinoDestinatarioCTGRechazado(ByVal strCUITRepresentado As String,
                                                             ByVal strCartaPorte As String, ByVal strCTG As String,
                                                             ByVal nCodigoLocalidad As Integer, ByVal strCUITDestino As String,
                                                             ByVal strCUITDestinatario As String) As Boolean

        ' Version dispatch happens before any field reset, so on the delegated paths the callee
        ' does the reset and its return value becomes this method's return unchanged.
        If g1Version = 1 Then
            ' g1Version 1 uses the g2 implementation with nKMARecorrer fixed at 0, so callers of
            ' this overload cannot send a distance.
            Return g2cambiarDestinoDestinatarioCTGRechazado(strCUITRepresentado,
                                                         strCartaPorte, strCTG,
                                                         nCodigoLocalidad, strCUITDestino, strCUITDestinatario, 0)
        ElseIf g1Version = 4 Then
            ' g1Version 4 forwards the same arguments plus 0 and an empty string for the extra
            ' parameters of the g4 method.
            Return g4cambiarDestinoDestinatarioCTGRechazado(strCUITRepresentado,
                                                         strCartaPorte, strCTG,
                                                         nCodigoLocalidad, strCUITDestino, strCUITDestinatario, 0, "")
        End If


        ' The function-name variable holds the running result: it starts True and each failure
        ' below sets it to False, and later steps check it to decide whether to go on.
        g1cambiarDestinoDestinatarioCTGRechazado = True

        ' Error state from any earlier call is cleared here, so after a False return these fields
        ' describe only this call.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0

        ' Inicializo la respuesta
        g1lRespuestaCTGCartaPorte = 0
        ' All response fields are reset before the request, so a failed call never leaves values
        ' from an earlier CTG operation behind.
        g1lRespuestaCTGCodigoOperacion = 0
        g1lRespuestaCTG = 0
        g1strRespuestaCTGFecha = ""
        g1strRespuestaCTGFechaEmision = ""
        g1strRespuestaCTGVigenciaDesde = ""
        g1strRespuestaCTGVigenciaHasta = ""

        ' The counts, not the array lengths, tell callers how many items are valid. After a reset
        ' both arrays keep one element while the counts are 0.
        g1iRespuestaCTGControlItemCantidad = 0
        g1iRespuestaCTGErrorItemCantidad = 0
        ' Neither method in this file fills the controls array, so after any call here its count
        ' stays 0 and it holds a single element.
        ReDim ag1RespuestaCTGControles(0)
        ReDim ag1RespuestaCTGErrores(0)

        ' The test and production branches mirror each other and differ only in the generated
        ' proxy namespace and the URL field they read.
        If Modo = modoFiscal.Test Then

            Dim authTest As g1AFIPTest.authType = New g1AFIPTest.authType

            ' An empty or non-numeric strCUITRepresentado makes CLng throw, for example CLng("")
            ' gives an InvalidCastException. That yields error 55 and False, and no web request is
            ' sent.
            Try
                authTest.cuitRepresentado = CLng(strCUITRepresentado)
                authTest.token = Me.gtoken
                authTest.sign = Me.gsign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                g1cambiarDestinoDestinatarioCTGRechazado = False
            End Try

            ' The web call is made only when building the auth block succeeded.
            If g1cambiarDestinoDestinatarioCTGRechazado = True Then

                Try

                    Dim requestTest As New g1AFIPTest.cambiarDestinoDestinatarioCTGRechazadoRequestType
                    Dim datosSolicitudTest As New g1AFIPTest.datosCambiarDestinoDestinatarioCTGRechazadoType
                    Dim serviceTest As New g1AFIPTest.CTGService_v11()
                    Dim responseTest As g1AFIPTest.operacionCTGReturnType

                    ' The test endpoint URL is read from g1DireccionServicioTestURL on every call,
                    ' so changing that field takes effect on the next request.
                    serviceTest.Url = g1DireccionServicioTestURL
                    ' A proxy is attached only when ProxyUserName is non-empty. Otherwise the
                    ' service keeps its default proxy settings.
                    If Me.ProxyUserName = "" Then
                    Else
                        serviceTest.Proxy = Me.proxydatos
                    End If

                    requestTest.auth = authTest
                    ' Every numeric field is parsed with CLng inside the Try, so a non-numeric
                    ' carta de porte, CTG or CUIT ends in the generic catch with error 7 before
                    ' anything is sent.
                    datosSolicitudTest.cartaPorte = CLng(strCartaPorte)
                    datosSolicitudTest.codigoLocalidadDestino = nCodigoLocalidad
                    datosSolicitudTest.ctg = CLng(strCTG)
                    datosSolicitudTest.cuitDestino = CLng(strCUITDestino)
                    datosSolicitudTest.cuitDestinatario = CLng(strCUITDestinatario)
                    requestTest.datosCambiarDestinoDestinatarioCTGRechazado = datosSolicitudTest

                    ' The request is written to ArchivoXMLEnviado before the call and overwrites
                    ' any existing file. A write failure is only recorded in strArchivoXMLError
                    ' and does not change the result.
                    If Me.ArchivoXMLEnviado <> "" Then
                        Try
                            Dim xmlSerializerOriginal As New XmlSerializer(GetType(g1AFIPTest.cambiarDestinoDestinatarioCTGRechazadoRequestType))
                            Dim streamWriterOriginal As New StreamWriter(Me.ArchivoXMLEnviado)
                            xmlSerializerOriginal.Serialize(streamWriterOriginal, requestTest)
                            streamWriterOriginal.Close()

                        Catch ex As Exception
                            Me.strArchivoXMLError = ex.Message
                        End Try
                    End If


                    ' Network or SOAP faults raised here are handled by the two Catch blocks
                    ' below.
                    responseTest = serviceTest.cambiarDestinoDestinatarioCTGRechazado(requestTest)

                    ' A null reply counts as failure with code 101. The GoTo skips the XML dump
                    ' and the response copy, which would otherwise dereference Nothing.
                    If responseTest Is Nothing Then
                        g1cambiarDestinoDestinatarioCTGRechazado = False
                        iUltimoNumeroError = 101
                        strUltimoMensajeError = "sin respuesta"
                        GoTo errorControlado
                    End If

                    ' The reply is dumped only after the null check, so ArchivoXMLRecibido is
                    ' never written for a missing response.
                    If Me.ArchivoXMLRecibido <> "" Then
                        Try
                            Dim xmlSerializerOriginal As New XmlSerializer(GetType(g1AFIPTest.operacionCTGReturnType))
                            Dim streamWriterOriginal As New StreamWriter(Me.ArchivoXMLRecibido)
                            xmlSerializerOriginal.Serialize(streamWriterOriginal, responseTest)
                            streamWriterOriginal.Close()
                        Catch ex As Exception
                            Me.strArchivoXMLError = ex.Message
                        End Try
                    End If

                    ' A reply without datosResponse makes the call return False but sets no error
                    ' number or message. Callers should then look at the error items copied below.
                    If responseTest.datosResponse Is Nothing Then
                        g1cambiarDestinoDestinatarioCTGRechazado = False
                    Else
                        ' The numeric reply values are turned into strings and assigned to the
                        ' response fields. FechaEmision and the Vigencia fields are not set by
                        ' this operation and stay empty.
                        Me.g1lRespuestaCTGCartaPorte = responseTest.datosResponse.cartaPorte.ToString
                        Me.g1lRespuestaCTG = responseTest.datosResponse.ctg.ToString
                        Me.g1lRespuestaCTGCodigoOperacion = responseTest.datosResponse.codigoOperacion.ToString
                        Me.g1strRespuestaCTGFecha = responseTest.datosResponse.fechaHora
                    End If


                    ' If arrayErrores is Nothing, the count keeps its reset value of 0.
                    If responseTest.arrayErrores IsNot Nothing Then g1iRespuestaCTGErrorItemCantidad = responseTest.arrayErrores.Length
                    ' With 3 returned messages the array is resized to indices 0 to 2 and each
                    ' string is copied into descripcion. With none, the reset single-element array
                    ' is left as it is.
                    If g1iRespuestaCTGErrorItemCantidad - 1 >= 0 Then
                        ReDim ag1RespuestaCTGErrores(g1iRespuestaCTGErrorItemCantidad - 1)
                        For i As Integer = 0 To Me.g1iRespuestaCTGErrorItemCantidad - 1
                            ag1RespuestaCTGErrores(i).descripcion = responseTest.arrayErrores(i)
                        Next
                    End If


                Catch ex As System.Web.Services.Protocols.SoapException
                    ' A SOAP fault stores its message and fault code in gstrErrorMensaje and
                    ' gstrErrorCodigo but leaves iUltimoNumeroError at 0. So a False return with
                    ' number 0 and a message points to a service-side fault.
                    g1cambiarDestinoDestinatarioCTGRechazado = False
                    gstrErrorMensaje = ex.Message
                    gstrErrorCodigo = ex.Code.ToString
                    strUltimoMensajeError = ex.Message
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    ' Any other failure inside the request block, such as a CLng parse error or a
                    ' transport error, is reported as error number 7.
                    iUltimoNumeroError = 7
                    g1cambiarDestinoDestinatarioCTGRechazado = False
                End Try
' This label sits inside the test branch so the null-response jump lands after the Try and then
' falls through to the shared cleanup at the end.
errorControlado:
            End If

        Else

            ' The production branch repeats the test flow step by step against the g1AFIP proxy
            ' types and g1DireccionServicioURL.
            Dim auth As g1AFIP.authType = New g1AFIP.authType

            Try
                auth.cuitRepresentado = CLng(strCUITRepresentado)
                auth.token = Me.gtoken
                auth.sign = Me.gsign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                g1cambiarDestinoDestinatarioCTGRechazado = False
            End Try

            ' As in the test branch, a failed auth setup (error 55) skips the request entirely.
            If g1cambiarDestinoDestinatarioCTGRechazado = True Then

                Try

                    Dim request As New g1AFIP.cambiarDestinoDestinatarioCTGRechazadoRequestType
                    Dim datosSolicitud As New g1AFIP.datosCambiarDestinoDestinatarioCTGRechazadoType
                    Dim service As New g1AFIP.CTGService_v11()
                    Dim response As g1AFIP.operacionCTGReturnType

                    ' The production URL comes from g1DireccionServicioURL, which is a separate
                    ' field from the test URL, so both must be set for the two modes.
                    service.Url = g1DireccionServicioURL
                    If Me.ProxyUserName = "" Then
                    Else
                        service.Proxy = Me.proxydatos
                    End If

                    request.auth = auth
                    datosSolicitud.cartaPorte = CLng(strCartaPorte)
                    datosSolicitud.codigoLocalidadDestino = nCodigoLocalidad
                    datosSolicitud.ctg = CLng(strCTG)
                    datosSolicitud.cuitDestino = CLng(strCUITDestino)
                    datosSolicitud.cuitDestinatario = CLng(strCUITDestinatario)
                    request.datosCambiarDestinoDestinatarioCTGRechazado = datosSolicitud

                    If Me.ArchivoXMLEnviado <> "" Then
                        Try
                            Dim xmlSerializerOriginal As New XmlSerializer(GetType(g1AFIP.cambiarDestinoDestinatarioCTGRechazadoRequestType))
                            Dim streamWriterOriginal As New StreamWriter(Me.ArchivoXMLEnviado)
                            xmlSerializerOriginal.Serialize(streamWriterOriginal, request)
                            streamWriterOriginal.Close()

                        Catch ex As Exception
                            Me.strArchivoXMLError = ex.Message
                        End Try
                    End If


                    ' The production call; its faults are caught by the same two-level SOAP and
                    ' general handling as the test branch.
                    response = service.cambiarDestinoDestinatarioCTGRechazado(request)

                    ' A null production reply jumps straight to the method-wide label, past the
                    ' dump, the response copy and the error copy.
                    If response Is Nothing Then
                        g1cambiarDestinoDestinatarioCTGRechazado = False
                        iUltimoNumeroError = 101
                        strUltimoMensajeError = "sin respuesta"
                        GoTo errorControladoProduccion
                    End If

                    If Me.ArchivoXMLRecibido <> "" Then
                        Try
                            Dim xmlSerializerOriginal As New XmlSerializer(GetType(g1AFIP.operacionCTGReturnType))
                            Dim streamWriterOriginal As New StreamWriter(Me.ArchivoXMLRecibido)
                            xmlSerializerOriginal.Serialize(streamWriterOriginal, response)
                            streamWriterOriginal.Close()
                        Catch ex As Exception
                            Me.strArchivoXMLError = ex.Message
                        End Try
                    End If

                    ' Same rule as in test mode: missing datosResponse gives False without an
                    ' error code.
                    If response.datosResponse Is Nothing Then
                        g1cambiarDestinoDestinatarioCTGRechazado = False
                    Else
                        Me.g1lRespuestaCTGCartaPorte = response.datosResponse.cartaPorte.ToString
                        Me.g1lRespuestaCTG = response.datosResponse.ctg.ToString
                        Me.g1lRespuestaCTGCodigoOperacion = response.datosResponse.codigoOperacion.ToString
                        Me.g1strRespuestaCTGFecha = response.datosResponse.fechaHora
                    End If


                    ' Only a non-null error array changes the count, so a reply with datos and no
                    ' errors returns True with a count of 0.
                    If response.arrayErrores IsNot Nothing Then g1iRespuestaCTGErrorItemCantidad = response.arrayErrores.Length
                    If g1iRespuestaCTGErrorItemCantidad - 1 >= 0 Then
                        ReDim ag1RespuestaCTGErrores(g1iRespuestaCTGErrorItemCantidad - 1)
                        For i As Integer = 0 To Me.g1iRespuestaCTGErrorItemCantidad - 1
                            ag1RespuestaCTGErrores(i).descripcion = response.arrayErrores(i)
                        Next
                    End If


                Catch ex As System.Web.Services.Protocols.SoapException
                    ' Production SOAP faults fill the same gstrErrorMensaje and gstrErrorCodigo
                    ' fields and leave the numeric error code at 0.
                    g1cambiarDestinoDestinatarioCTGRechazado = False
                    gstrErrorMensaje = ex.Message
                    gstrErrorCodigo = ex.Code.ToString
                    strUltimoMensajeError = ex.Message
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 7
                    g1cambiarDestinoDestinatarioCTGRechazado = False
                End Try
            End If

        End If
' Both branches and the production null-response jump end here, so the cleanup line below runs on
' every path that reaches the end of the method.
errorControladoProduccion:

        ' g1ccNoEspecificar is cleared on every exit of the request paths. The version-delegation
        ' returns above leave before this line, and the called method runs its own cleanup.
        g1ccNoEspecificar = Nothing

    End Function

    ''' <summary>
    ''' Same operation as the g1 method, but it also sends kmARecorrer and uses the CTGService_v30
    ''' proxies. It always runs its own request and does no version dispatch. It writes into the
    ''' same g1-prefixed result fields, so callers read results the same way whichever method
    ''' handled the call.
    ''' </summary>
    Public Function g2cambiarDestinoDestinatarioCTGRechazado(ByVal strCUITRepresentado As String,
                                         ByVal strCartaPorte As String, ByVal strCTG As String,
                                         ByVal nCodigoLocalidad As Integer, ByVal strCUITDestino As String,
                                         ByVal strCUITDestinatario As String,
                                         ByVal nKMARecorrer As Integer) As Boolean

        ' The result starts True and is only turned False by the failure paths below, as in the g1
        ' method.
        g2cambiarDestinoDestinatarioCTGRechazado = True

        strUltimoMensajeError = ""
        iUltimoNumeroError = 0

        ' Inicializo la respuesta
        g1lRespuestaCTGCartaPorte = 0
        g1lRespuestaCTGCodigoOperacion = 0
        g1lRespuestaCTG = 0
        g1strRespuestaCTGFecha = ""
        g1strRespuestaCTGFechaEmision = ""
        g1strRespuestaCTGVigenciaDesde = ""
        g1strRespuestaCTGVigenciaHasta = ""

        g1iRespuestaCTGControlItemCantidad = 0
        g1iRespuestaCTGErrorItemCantidad = 0
        ReDim ag1RespuestaCTGControles(0)
        ReDim ag1RespuestaCTGErrores(0)

        ' Modo picks between the g2AFIPTest and g2AFIP proxy namespaces and between
        ' g2DireccionServicioTestURL and g2DireccionServicioURL.
        If Modo = modoFiscal.Test Then

            Dim authTest As g2AFIPTest.authType = New g2AFIPTest.authType

            Try
                ' A CUIT string that cannot be converted to Long gives error 55 and stops before
                ' the request is built.
                authTest.cuitRepresentado = CLng(strCUITRepresentado)
                authTest.token = Me.gtoken
                authTest.sign = Me.gsign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                g2cambiarDestinoDestinatarioCTGRechazado = False
            End Try

            If g2cambiarDestinoDestinatarioCTGRechazado = True Then

                Try

                    Dim requestTest As New g2AFIPTest.cambiarDestinoDestinatarioCTGRechazadoRequestType
                    Dim datosSolicitudTest As New g2AFIPTest.datosCambiarDestinoDestinatarioCTGRechazadoType
                    ' The v30 service proxy is created per call. Only its Url and, when a proxy
                    ' user is set, its Proxy are configured here.
                    Dim serviceTest As New g2AFIPTest.CTGService_v30()
                    Dim responseTest As g2AFIPTest.operacionCTGReturnType

                    serviceTest.Url = g2DireccionServicioTestURL
                    If Me.ProxyUserName = "" Then
                    Else
                        serviceTest.Proxy = Me.proxydatos
                    End If

                    requestTest.auth = authTest
                    datosSolicitudTest.cartaPorte = CLng(strCartaPorte)
                    datosSolicitudTest.codigoLocalidadDestino = nCodigoLocalidad
                    datosSolicitudTest.ctg = CLng(strCTG)
                    datosSolicitudTest.cuitDestino = CLng(strCUITDestino)
                    ' nKMARecorrer is sent as given with no range check. When reached through the
                    ' g1 method it is always 0.
                    datosSolicitudTest.kmARecorrer = nKMARecorrer
                    datosSolicitudTest.cuitDestinatario = CLng(strCUITDestinatario)
                    requestTest.datosCambiarDestinoDestinatarioCTGRechazado = datosSolicitudTest

                    ' The sent XML is serialized with the g2 request type, so its layout includes
                    ' the kmARecorrer element that the g1 dump lacks.
                    If Me.ArchivoXMLEnviado <> "" Then
                        Try
                            Dim xmlSerializerOriginal As New XmlSerializer(GetType(g2AFIPTest.cambiarDestinoDestinatarioCTGRechazadoRequestType))
                            Dim streamWriterOriginal As New StreamWriter(Me.ArchivoXMLEnviado)
                            xmlSerializerOriginal.Serialize(streamWriterOriginal, requestTest)
                            streamWriterOriginal.Close()

                        Catch ex As Exception
                            Me.strArchivoXMLError = ex.Message
                        End Try
                    End If


                    ' Faults from this call end in the SOAP catch (code left at 0) or the general
                    ' catch (code 7).
                    responseTest = serviceTest.cambiarDestinoDestinatarioCTGRechazado(requestTest)

                    If responseTest Is Nothing Then
                        g2cambiarDestinoDestinatarioCTGRechazado = False
                        iUltimoNumeroError = 101
                        strUltimoMensajeError = "sin respuesta"
                        ' Code 101 with the message "sin respuesta" marks a call that returned
                        ' Nothing. The jump skips all response handling.
                        GoTo errorControlado
                    End If

                    ' The received-XML dump overwrites ArchivoXMLRecibido; a failure only sets
                    ' strArchivoXMLError.
                    If Me.ArchivoXMLRecibido <> "" Then
                        Try
                            Dim xmlSerializerOriginal As New XmlSerializer(GetType(g2AFIPTest.operacionCTGReturnType))
                            Dim streamWriterOriginal As New StreamWriter(Me.ArchivoXMLRecibido)
                            xmlSerializerOriginal.Serialize(streamWriterOriginal, responseTest)
                            streamWriterOriginal.Close()
                        Catch ex As Exception
                            Me.strArchivoXMLError = ex.Message
                        End Try
                    End If

                    ' Missing datosResponse means False with no error number, while any returned
                    ' error strings are still copied below.
                    If responseTest.datosResponse Is Nothing Then
                        g2cambiarDestinoDestinatarioCTGRechazado = False
                    Else
                        Me.g1lRespuestaCTGCartaPorte = responseTest.datosResponse.cartaPorte.ToString
                        Me.g1lRespuestaCTG = responseTest.datosResponse.ctg.ToString
                        Me.g1lRespuestaCTGCodigoOperacion = responseTest.datosResponse.codigoOperacion.ToString
                        Me.g1strRespuestaCTGFecha = responseTest.datosResponse.fechaHora
                    End If


                    ' Error strings are copied one to one into descripcion. For example, 2 strings
                    ' resize the array to indices 0 and 1 and set the count to 2.
                    If responseTest.arrayErrores IsNot Nothing Then g1iRespuestaCTGErrorItemCantidad = responseTest.arrayErrores.Length
                    If g1iRespuestaCTGErrorItemCantidad - 1 >= 0 Then
                        ReDim ag1RespuestaCTGErrores(g1iRespuestaCTGErrorItemCantidad - 1)
                        For i As Integer = 0 To Me.g1iRespuestaCTGErrorItemCantidad - 1
                            ag1RespuestaCTGErrores(i).descripcion = responseTest.arrayErrores(i)
                        Next
                    End If


                Catch ex As System.Web.Services.Protocols.SoapException
                    ' The SOAP fault code is kept as text in gstrErrorCodigo for callers that need
                    ' the service-side code.
                    g2cambiarDestinoDestinatarioCTGRechazado = False
                    gstrErrorMensaje = ex.Message
                    gstrErrorCodigo = ex.Code.ToString
                    strUltimoMensajeError = ex.Message
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 7
                    g2cambiarDestinoDestinatarioCTGRechazado = False
                End Try
' Label local to the test branch. After it, control leaves the If and reaches the shared cleanup
' at the end.
errorControlado:
            End If

        Else

            Dim auth As g2AFIP.authType = New g2AFIP.authType

            Try
                auth.cuitRepresentado = CLng(strCUITRepresentado)
                auth.token = Me.gtoken
                auth.sign = Me.gsign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                g2cambiarDestinoDestinatarioCTGRechazado = False
            End Try

            ' The production request is attempted only when the auth block was built without
            ' error.
            If g2cambiarDestinoDestinatarioCTGRechazado = True Then

                Try

                    Dim request As New g2AFIP.cambiarDestinoDestinatarioCTGRechazadoRequestType
                    Dim datosSolicitud As New g2AFIP.datosCambiarDestinoDestinatarioCTGRechazadoType
                    Dim service As New g2AFIP.CTGService_v30()
                    Dim response As g2AFIP.operacionCTGReturnType

                    ' The production endpoint for this version is g2DireccionServicioURL,
                    ' independent of the g1 URL fields.
                    service.Url = g2DireccionServicioURL
                    If Me.ProxyUserName = "" Then
                    Else
                        service.Proxy = Me.proxydatos
                    End If

                    request.auth = auth
                    datosSolicitud.cartaPorte = CLng(strCartaPorte)
                    datosSolicitud.codigoLocalidadDestino = nCodigoLocalidad
                    datosSolicitud.ctg = CLng(strCTG)
                    datosSolicitud.cuitDestino = CLng(strCUITDestino)
                    ' Distance is sent in production exactly as in test mode.
                    datosSolicitud.kmARecorrer = nKMARecorrer
                    datosSolicitud.cuitDestinatario = CLng(strCUITDestinatario)
                    request.datosCambiarDestinoDestinatarioCTGRechazado = datosSolicitud

                    If Me.ArchivoXMLEnviado <> "" Then
                        Try
                            Dim xmlSerializerOriginal As New XmlSerializer(GetType(g2AFIP.cambiarDestinoDestinatarioCTGRechazadoRequestType))
                            Dim streamWriterOriginal As New StreamWriter(Me.ArchivoXMLEnviado)
                            xmlSerializerOriginal.Serialize(streamWriterOriginal, request)
                            streamWriterOriginal.Close()

                        Catch ex As Exception
                            Me.strArchivoXMLError = ex.Message
                        End Try
                    End If


                    ' Production call, with the same fault handling as the test branch.
                    response = service.cambiarDestinoDestinatarioCTGRechazado(request)

                    If response Is Nothing Then
                        g2cambiarDestinoDestinatarioCTGRechazado = False
                        iUltimoNumeroError = 101
                        strUltimoMensajeError = "sin respuesta"
                        ' Jumps to the method-wide label so a null production reply skips the dump
                        ' and the response parsing.
                        GoTo errorControladoProduccion
                    End If

                    If Me.ArchivoXMLRecibido <> "" Then
                        Try
                            Dim xmlSerializerOriginal As New XmlSerializer(GetType(g2AFIP.operacionCTGReturnType))
                            Dim streamWriterOriginal As New StreamWriter(Me.ArchivoXMLRecibido)
                            xmlSerializerOriginal.Serialize(streamWriterOriginal, response)
                            streamWriterOriginal.Close()
                        Catch ex As Exception
                            Me.strArchivoXMLError = ex.Message
                        End Try
                    End If

                    If response.datosResponse Is Nothing Then
                        g2cambiarDestinoDestinatarioCTGRechazado = False
                    Else
                        Me.g1lRespuestaCTGCartaPorte = response.datosResponse.cartaPorte.ToString
                        Me.g1lRespuestaCTG = response.datosResponse.ctg.ToString
                        Me.g1lRespuestaCTGCodigoOperacion = response.datosResponse.codigoOperacion.ToString
                        Me.g1strRespuestaCTGFecha = response.datosResponse.fechaHora
                    End If


                    ' A null error array leaves the count at its reset value, so the copy loop
                    ' below does not run.
                    If response.arrayErrores IsNot Nothing Then g1iRespuestaCTGErrorItemCantidad = response.arrayErrores.Length
                    If g1iRespuestaCTGErrorItemCantidad - 1 >= 0 Then
                        ReDim ag1RespuestaCTGErrores(g1iRespuestaCTGErrorItemCantidad - 1)
                        For i As Integer = 0 To Me.g1iRespuestaCTGErrorItemCantidad - 1
                            ag1RespuestaCTGErrores(i).descripcion = response.arrayErrores(i)
                        Next
                    End If


                Catch ex As System.Web.Services.Protocols.SoapException
                    g2cambiarDestinoDestinatarioCTGRechazado = False
                    gstrErrorMensaje = ex.Message
                    gstrErrorCodigo = ex.Code.ToString
                    strUltimoMensajeError = ex.Message
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 7
                    g2cambiarDestinoDestinatarioCTGRechazado = False
                End Try
            End If

        End If
' Every request path, including the null-response jumps, meets here before the final cleanup.
errorControladoProduccion:

        ' Clears g1ccNoEspecificar at the end of each g2 call, whether it is called directly or
        ' through the g1 method.
        g1ccNoEspecificar = Nothing

    End Function

#End Region

End Class
