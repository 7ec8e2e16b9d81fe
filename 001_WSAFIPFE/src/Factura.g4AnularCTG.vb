' Cancels (anular) or rejects (rechazar) a CTG linked to a carta de porte by calling the CTG SOAP
' web service, in either test or production mode. Each method first clears the shared result
' fields (error number and message, CTG response values, control and error arrays). It then builds
' an auth block from the representado CUIT plus the shared gtoken and gsign, sends the request,
' and copies the reply back into those fields. Callers get a Boolean and then read details from
' the shared state, so the state is only meaningful right after the call that filled it. When
' ArchivoXMLEnviado or ArchivoXMLRecibido hold a path, the request and reply are also serialized
' to XML files there.
Imports System.Xml
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Security.Cryptography.X509Certificates
Imports System.IO
Imports System.Security.Cryptography
Imports System.Xml.Serialization
Imports System.Web
Imports System.Xml.Schema
Imports System.Text.Encoding

Imports WSAFIPFEC.G4Test
Imports WSAFIPFEC.G1AFIPTest
Imports WSAFIPFEC.G2Test
Imports QRCoder


Partial Public Class Factura



#Region "Anulación de Carta Porte"

#Region "Métodos para WSDL v1.x (LEGADO)"
#Region "Versión 4"
    ''' <summary>
    ''' Returns True only when the service replies with datosResponse and no exception is raised. On
    ''' success the CTG, carta de porte, operation code and fechaHora are left in the g1* response
    ''' fields. Service-side errors are copied into ag1RespuestaCTGErrores, whether or not the call
    ''' succeeded.
    ''' </summary>
    Friend Function g4AnularCTG(strCUITRepresentado As String, strCartaPorte As String, strCTG As String) As Boolean
        Dim blnRet As Boolean = True


        Dim ex As Exception


        ' Error state is cleared first, so a value left over from an earlier call is never
        ' reported for this one.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0

        ' The response fields are reset before the request, so a failed call leaves zeros and
        ' empty strings here rather than data from a previous CTG.
        g1lRespuestaCTGCartaPorte = 0
        g1lRespuestaCTGCodigoOperacion = 0
        g1lRespuestaCTG = 0

        g1strRespuestaCTGFecha = ""
        g1strRespuestaCTGFechaEmision = ""
        g1strRespuestaCTGVigenciaDesde = ""
        g1strRespuestaCTGVigenciaHasta = ""

        g1iRespuestaCTGControlItemCantidad = 0
        g1iRespuestaCTGErrorItemCantidad = 0

        ' Both arrays shrink back to a single element here; the error array is only resized
        ' further when the reply carries errors.
        ReDim ag1RespuestaCTGControles(0)
        ReDim ag1RespuestaCTGErrores(0)

        ' Test mode uses the G4Test proxy classes and the test URL. Any other mode uses the g4AFIP
        ' classes and the production URL. Apart from that, both branches do the same steps.
        If Modo = modoFiscal.Test Then
            Dim objResult As WSAFIPFEC.G4Test.operacionCTGReturnType
            Dim g4auth As New WSAFIPFEC.G4Test.authType
            ' A failure while filling the auth block is recorded as error 55, and the web service
            ' is then not called.
            Try
                g4auth.cuitRepresentado = strCUITRepresentado
                g4auth.token = gtoken
                g4auth.sign = gsign
            Catch ex
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                blnRet = False
            End Try

            ' The request is built and sent only if the auth block was filled without error.
            If blnRet Then
                Try
                    Dim g4AnularCTGRequestType As New WSAFIPFEC.G4Test.anularCTGRequestType
                    Dim g4datosAnularCTG As New WSAFIPFEC.G4Test.datosCTGType
                    Dim ws As New WSAFIPFEC.G4Test.CTGService_v40

                    ' The endpoint comes from g4DireccionServicioTestURL rather than from the
                    ' proxy class's default, so it can be changed without touching the generated
                    ' client.
                    ws.Url = g4DireccionServicioTestURL

                    ' With no ProxyUserName the client keeps its default proxy; otherwise the
                    ' proxy built by proxydatos() is used.
                    If ProxyUserName = "" Then
                    Else
                        ws.Proxy = proxydatos()
                    End If

                    g4AnularCTGRequestType.auth = g4auth

                    ' Both identifiers are sent exactly as the caller passed them; no format check
                    ' is done before the request.
                    g4datosAnularCTG.cartaPorte = strCartaPorte
                    g4datosAnularCTG.ctg = strCTG

                    g4AnularCTGRequestType.datosAnularCTG = g4datosAnularCTG

                    ' ** INICIO - ARCHIVO XML ENVIADO **

                    If ArchivoXMLEnviado <> "" Then
                        ' Writing the request to disk is optional and best effort. Any failure
                        ' only sets strArchivoXMLError and does not stop the service call.
                        Try

                            Dim serializer As New XmlSerializer(GetType(WSAFIPFEC.G4Test.anularCTGRequestType))
                            Dim sw As New StreamWriter(ArchivoXMLEnviado)

                            serializer.Serialize(sw, g4AnularCTGRequestType)
                            sw.Close()

                        Catch ex
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    ' ** FIN - ARCHIVO XML ENVIADO **

                    objResult = ws.anularCTG(g4AnularCTGRequestType)

                    ' A Nothing reply is reported as error 101 with the message "sin respuesta",
                    ' and no response fields are filled.
                    If objResult Is Nothing Then

                        blnRet = False
                        iUltimoNumeroError = 101
                        strUltimoMensajeError = "sin respuesta"

                    Else

                        ' ** INICIO - ARCHIVO XML RECIBIDO **
                        If ArchivoXMLRecibido <> "" Then
                            ' The reply is serialized before any of its fields are read, so the
                            ' file holds it even when datosResponse is missing.
                            Try
                                Dim serializer As New XmlSerializer(GetType(WSAFIPFEC.G4Test.operacionCTGReturnType))
                                Dim sw As New StreamWriter(ArchivoXMLRecibido)

                                serializer.Serialize(sw, objResult)
                                sw.Close()
                            Catch ex
                                strArchivoXMLError = ex.Message
                            End Try
                        End If
                        ' ** FIN - ARCHIVO XML RECIBIDO **

                        If objResult.datosResponse Is Nothing Then

                            ' ERROR - Falló el intento de anulación del CTG (IGUAL DEBERÍA ESTAR EN ARRAY ERRORES)
                            blnRet = False

                        Else

                            ' These four values come only from datosResponse. If it is Nothing
                            ' they keep their reset values and the method returns False.
                            g1lRespuestaCTGCartaPorte = objResult.datosResponse.cartaPorte.ToString
                            g1lRespuestaCTG = objResult.datosResponse.ctg.ToString
                            g1lRespuestaCTGCodigoOperacion = objResult.datosResponse.codigoOperacion.ToString
                            g1strRespuestaCTGFecha = objResult.datosResponse.fechaHora

                        End If

                        ' A reply without arrayErrores keeps the error count at 0 from the reset.
                        If objResult.arrayErrores IsNot Nothing Then g1iRespuestaCTGErrorItemCantidad = objResult.arrayErrores.Length

                        ' Example: three error strings give a count of 3, the array is resized to
                        ' indices 0 to 2, and the loop copies entries 0, 1 and 2. With an empty
                        ' arrayErrores the count is 0, the test is -1 >= 0, and the single-element
                        ' array from the reset is left unchanged.
                        If g1iRespuestaCTGErrorItemCantidad - 1 >= 0 Then
                            ReDim ag1RespuestaCTGErrores(g1iRespuestaCTGErrorItemCantidad - 1)

                            Dim a As Integer

                            For a = 0 To g1iRespuestaCTGErrorItemCantidad - 1
                                ' Each error string from the reply becomes the descripcion of the
                                ' element at the same index, so the order of the array matches the
                                ' order in the reply.
                                ag1RespuestaCTGErrores(a).descripcion = objResult.arrayErrores(a)
                            Next

                        End If

                    End If

                Catch exWS As SoapException
                    ' A SOAP fault keeps its message and fault code in gstrErrorMensaje and
                    ' gstrErrorCodigo. iUltimoNumeroError keeps the 0 set at the start, which
                    ' tells a fault apart from the numbered errors.
                    blnRet = False

                    gstrErrorMensaje = exWS.Message
                    gstrErrorCodigo = exWS.Code.ToString
                    strUltimoMensajeError = exWS.Message


                Catch ex
                    ' Any other exception, such as a network failure or a null field inside the
                    ' reply, is reported as error 7 with its message.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 7
                    blnRet = False

                End Try
            End If
        Else
            ' Production branch: the same sequence as the test branch, using the g4AFIP types.
            Dim objResult As g4AFIP.operacionCTGReturnType
            Dim g4auth As New g4AFIP.authType
            Try
                g4auth.cuitRepresentado = strCUITRepresentado
                g4auth.token = gtoken
                g4auth.sign = gsign
            Catch ex
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                blnRet = False
            End Try

            If blnRet Then
                Try
                    Dim g4AnularCTGRequestType As New g4AFIP.anularCTGRequestType
                    Dim g4datosAnularCTG As New g4AFIP.datosCTGType
                    Dim ws As New g4AFIP.CTGService_v40

                    ' Production requests go to g4DireccionServicioURL.
                    ws.Url = g4DireccionServicioURL

                    If ProxyUserName = "" Then
                    Else
                        ws.Proxy = proxydatos()
                    End If

                    g4AnularCTGRequestType.auth = g4auth

                    g4datosAnularCTG.cartaPorte = strCartaPorte
                    g4datosAnularCTG.ctg = strCTG

                    g4AnularCTGRequestType.datosAnularCTG = g4datosAnularCTG

                    ' ** INICIO - ARCHIVO XML ENVIADO **

                    If ArchivoXMLEnviado <> "" Then
                        Try

                            Dim serializer As New XmlSerializer(GetType(g4AFIP.anularCTGRequestType))
                            Dim sw As New StreamWriter(ArchivoXMLEnviado)

                            serializer.Serialize(sw, g4AnularCTGRequestType)
                            sw.Close()

                        Catch ex
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    ' ** FIN - ARCHIVO XML ENVIADO **

                    objResult = ws.anularCTG(g4AnularCTGRequestType)

                    ' A missing reply is reported with the same error 101 and message as in test
                    ' mode.
                    If objResult Is Nothing Then

                        blnRet = False
                        iUltimoNumeroError = 101
                        strUltimoMensajeError = "sin respuesta"

                    Else

                        ' ** INICIO - ARCHIVO XML RECIBIDO **
                        If ArchivoXMLRecibido <> "" Then
                            Try
                                Dim serializer As New XmlSerializer(GetType(g4AFIP.operacionCTGReturnType))
                                Dim sw As New StreamWriter(ArchivoXMLRecibido)

                                serializer.Serialize(sw, objResult)
                                sw.Close()
                            Catch ex
                                strArchivoXMLError = ex.Message
                            End Try
                        End If
                        ' ** FIN - ARCHIVO XML RECIBIDO **

                        If objResult.datosResponse Is Nothing Then

                            ' ERROR - Falló el intento de anulación del CTG (IGUAL DEBERÍA ESTAR EN ARRAY ERRORES)
                            blnRet = False

                        Else

                            ' As in test mode, these are filled only when datosResponse is
                            ' present.
                            g1lRespuestaCTGCartaPorte = objResult.datosResponse.cartaPorte.ToString
                            g1lRespuestaCTG = objResult.datosResponse.ctg.ToString
                            g1lRespuestaCTGCodigoOperacion = objResult.datosResponse.codigoOperacion.ToString
                            g1strRespuestaCTGFecha = objResult.datosResponse.fechaHora

                        End If

                        ' The error count comes from arrayErrores.Length, so, for example, one
                        ' error string gives a count of 1 and a resize to index 0.
                        If objResult.arrayErrores IsNot Nothing Then g1iRespuestaCTGErrorItemCantidad = objResult.arrayErrores.Length

                        ' A count of 0 fails this check, so the array from the reset is kept.
                        If g1iRespuestaCTGErrorItemCantidad - 1 >= 0 Then
                            ReDim ag1RespuestaCTGErrores(g1iRespuestaCTGErrorItemCantidad - 1)

                            Dim a As Integer

                            For a = 0 To g1iRespuestaCTGErrorItemCantidad - 1
                                ag1RespuestaCTGErrores(a).descripcion = objResult.arrayErrores(a)
                            Next

                        End If

                    End If

                Catch exWS As SoapException
                    ' As in test mode, a SOAP fault leaves iUltimoNumeroError at 0 and stores the
                    ' fault code in gstrErrorCodigo.
                    blnRet = False

                    gstrErrorMensaje = exWS.Message
                    gstrErrorCodigo = exWS.Code.ToString
                    strUltimoMensajeError = exWS.Message


                Catch ex
                    ' Non-SOAP exceptions in production are also reported as error 7.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 7
                    blnRet = False

                End Try
            End If
        End If

continuar:

        ' Every path through the method reaches this line, so g1ccNoEspecificar is always Nothing
        ' after a call.
        g1ccNoEspecificar = Nothing

        ' The result is returned by assigning to the function name.
        g4AnularCTG = blnRet


    End Function


#End Region

    ''' <summary>
    ''' Dispatches on g1Version. For 1 it calls g2RechazarCTG, for 4 it calls g4RechazarCTG, and it
    ''' returns their result directly. Any other value uses the CTGService_v11 client below, which
    ''' sends a reject reason along with the carta de porte and CTG.
    ''' </summary>
    Public Function g1RechazarCTG(strCUITRepresentado As String, strCartaPorte As String, strCTG As String, strMotivo As String) As Boolean
        ' Delegated calls return before the resets below, so this method leaves the shared fields
        ' to the delegate.
        If g1Version = 1 Then Return g2RechazarCTG(strCUITRepresentado, strCartaPorte, strCTG, strMotivo)
        If g1Version = 4 Then Return g4RechazarCTG(strCUITRepresentado, strCartaPorte, strCTG, strMotivo)
        ' From here on the flow matches g4AnularCTG, except for the request type, the extra motivo
        ' field and the rechazarCTG operation.
        Dim blnRet As Boolean = True


        Dim ex As Exception


        ' Cleared before the call so errors from an earlier operation are not carried over.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0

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

        ' The test and production branches differ only in the proxy namespace and the URL field
        ' they use.
        If Modo = modoFiscal.Test Then
            Dim objResult As g1AFIPTest.operacionCTGReturnType
            Dim g1AFIPTestauth As New g1AFIPTest.authType
            ' A failure here is recorded as error 55 and stops the request from being sent.
            Try
                g1AFIPTestauth.cuitRepresentado = strCUITRepresentado
                g1AFIPTestauth.token = gtoken
                g1AFIPTestauth.sign = gsign
            Catch ex
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                blnRet = False
            End Try

            If blnRet Then
                Try
                    Dim g1AFIPTestRechazarCTGRequestType As New g1AFIPTest.rechazarCTGRequestType
                    Dim g1AFIPTestdatosRechazarCTG As New g1AFIPTest.datosRechazarCTGType
                    ' The v1.1 client is paired with g1DireccionServicioTestURL, not the g4
                    ' addresses.
                    Dim ws As New g1AFIPTest.CTGService_v11

                    ws.Url = g1DireccionServicioTestURL

                    If ProxyUserName = "" Then
                    Else
                        ws.Proxy = proxydatos()
                    End If

                    g1AFIPTestRechazarCTGRequestType.auth = g1AFIPTestauth

                    ' The reject reason is passed through as given; no check is made for an empty
                    ' reason.
                    g1AFIPTestdatosRechazarCTG.motivoRechazo = strMotivo
                    g1AFIPTestdatosRechazarCTG.cartaPorte = strCartaPorte
                    g1AFIPTestdatosRechazarCTG.ctg = strCTG

                    g1AFIPTestRechazarCTGRequestType.datosRechazarCTG = g1AFIPTestdatosRechazarCTG


                    ' ** INICIO - ARCHIVO XML ENVIADO **

                    If ArchivoXMLEnviado <> "" Then
                        ' Saving the outgoing XML is best effort; only strArchivoXMLError records
                        ' a failure.
                        Try

                            Dim serializer As New XmlSerializer(GetType(g1AFIPTest.rechazarCTGRequestType))
                            Dim sw As New StreamWriter(ArchivoXMLEnviado)

                            serializer.Serialize(sw, g1AFIPTestRechazarCTGRequestType)
                            sw.Close()

                        Catch ex
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    ' ** FIN - ARCHIVO XML ENVIADO **

                    objResult = ws.rechazarCTG(g1AFIPTestRechazarCTGRequestType)

                    ' No reply means error 101 and an unchanged, reset set of response fields.
                    If objResult Is Nothing Then

                        blnRet = False
                        iUltimoNumeroError = 101
                        strUltimoMensajeError = "sin respuesta"

                    Else

                        ' ** INICIO - ARCHIVO XML RECIBIDO **
                        If ArchivoXMLRecibido <> "" Then
                            ' The reply is saved before datosResponse is checked, so a failed
                            ' rejection can still be inspected in the file.
                            Try
                                Dim serializer As New XmlSerializer(GetType(g1AFIPTest.operacionCTGReturnType))
                                Dim sw As New StreamWriter(ArchivoXMLRecibido)

                                serializer.Serialize(sw, objResult)
                                sw.Close()
                            Catch ex
                                strArchivoXMLError = ex.Message
                            End Try
                        End If
                        ' ** FIN - ARCHIVO XML RECIBIDO **

                        If objResult.datosResponse Is Nothing Then

                            ' ERROR - Falló el intento de rechazo del CTG (IGUAL DEBERÍA ESTAR EN ARRAY ERRORES)
                            blnRet = False

                        Else

                            ' Only a present datosResponse fills these fields and leaves the
                            ' result True.
                            g1lRespuestaCTGCartaPorte = objResult.datosResponse.cartaPorte.ToString
                            g1lRespuestaCTG = objResult.datosResponse.ctg.ToString
                            g1lRespuestaCTGCodigoOperacion = objResult.datosResponse.codigoOperacion.ToString
                            g1strRespuestaCTGFecha = objResult.datosResponse.fechaHora

                        End If

                        ' The count is taken from arrayErrores.Length when the array exists;
                        ' otherwise it stays 0 from the reset.
                        If objResult.arrayErrores IsNot Nothing Then g1iRespuestaCTGErrorItemCantidad = objResult.arrayErrores.Length

                        ' Example: two error strings give a count of 2, a resize to indices 0 and
                        ' 1, and two loop passes.
                        If g1iRespuestaCTGErrorItemCantidad - 1 >= 0 Then
                            ReDim ag1RespuestaCTGErrores(g1iRespuestaCTGErrorItemCantidad - 1)

                            Dim a As Integer

                            For a = 0 To g1iRespuestaCTGErrorItemCantidad - 1
                                ag1RespuestaCTGErrores(a).descripcion = objResult.arrayErrores(a)
                            Next

                        End If

                    End If

                Catch exWS As SoapException
                    ' SOAP faults set only the message and code fields. The numeric error stays 0.
                    blnRet = False

                    gstrErrorMensaje = exWS.Message
                    gstrErrorCodigo = exWS.Code.ToString
                    strUltimoMensajeError = exWS.Message


                Catch ex
                    ' Any other exception is reported as error 7.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 7
                    blnRet = False

                End Try
            End If
        Else
            ' Production branch with the g1AFIP types; the steps match the test branch.
            Dim objResult As g1AFIP.operacionCTGReturnType
            Dim g1AFIPauth As New g1AFIP.authType
            Try
                g1AFIPauth.cuitRepresentado = strCUITRepresentado
                g1AFIPauth.token = gtoken
                g1AFIPauth.sign = gsign
            Catch ex
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                blnRet = False
            End Try

            If blnRet Then
                Try
                    Dim g1AFIPRechazarCTGRequestType As New g1AFIP.rechazarCTGRequestType
                    Dim g1AFIPdatosRechazarCTG As New g1AFIP.datosRechazarCTGType
                    Dim ws As New g1AFIP.CTGService_v11

                    ' Production requests for this version go to g1DireccionServicioURL.
                    ws.Url = g1DireccionServicioURL

                    If ProxyUserName = "" Then
                    Else
                        ws.Proxy = proxydatos()
                    End If

                    g1AFIPRechazarCTGRequestType.auth = g1AFIPauth

                    ' The reason, carta de porte and CTG are copied unchanged into the request
                    ' body.
                    g1AFIPdatosRechazarCTG.motivoRechazo = strMotivo
                    g1AFIPdatosRechazarCTG.cartaPorte = strCartaPorte
                    g1AFIPdatosRechazarCTG.ctg = strCTG

                    g1AFIPRechazarCTGRequestType.datosRechazarCTG = g1AFIPdatosRechazarCTG

                    ' ** INICIO - ARCHIVO XML ENVIADO **

                    If ArchivoXMLEnviado <> "" Then
                        ' As in test mode, a failure to write the file does not affect the result.
                        Try

                            Dim serializer As New XmlSerializer(GetType(g1AFIP.rechazarCTGRequestType))
                            Dim sw As New StreamWriter(ArchivoXMLEnviado)

                            serializer.Serialize(sw, g1AFIPRechazarCTGRequestType)
                            sw.Close()

                        Catch ex
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    ' ** FIN - ARCHIVO XML ENVIADO **

                    objResult = ws.rechazarCTG(g1AFIPRechazarCTGRequestType)

                    ' A missing reply is reported as error 101 with "sin respuesta".
                    If objResult Is Nothing Then

                        blnRet = False
                        iUltimoNumeroError = 101
                        strUltimoMensajeError = "sin respuesta"

                    Else

                        ' ** INICIO - ARCHIVO XML RECIBIDO **
                        If ArchivoXMLRecibido <> "" Then
                            Try
                                Dim serializer As New XmlSerializer(GetType(g1AFIP.operacionCTGReturnType))
                                Dim sw As New StreamWriter(ArchivoXMLRecibido)

                                serializer.Serialize(sw, objResult)
                                sw.Close()
                            Catch ex
                                strArchivoXMLError = ex.Message
                            End Try
                        End If
                        ' ** FIN - ARCHIVO XML RECIBIDO **

                        If objResult.datosResponse Is Nothing Then

                            ' ERROR - Falló el intento de rechazo del CTG (IGUAL DEBERÍA ESTAR EN ARRAY ERRORES)
                            blnRet = False

                        Else

                            ' These fields are filled only from a present datosResponse.
                            g1lRespuestaCTGCartaPorte = objResult.datosResponse.cartaPorte.ToString
                            g1lRespuestaCTG = objResult.datosResponse.ctg.ToString
                            g1lRespuestaCTGCodigoOperacion = objResult.datosResponse.codigoOperacion.ToString
                            g1strRespuestaCTGFecha = objResult.datosResponse.fechaHora

                        End If

                        ' A reply without arrayErrores leaves the count at the 0 set by the reset.
                        If objResult.arrayErrores IsNot Nothing Then g1iRespuestaCTGErrorItemCantidad = objResult.arrayErrores.Length

                        ' The array is resized only for one or more errors, for example three
                        ' errors give indices 0 to 2.
                        If g1iRespuestaCTGErrorItemCantidad - 1 >= 0 Then
                            ReDim ag1RespuestaCTGErrores(g1iRespuestaCTGErrorItemCantidad - 1)

                            Dim a As Integer

                            For a = 0 To g1iRespuestaCTGErrorItemCantidad - 1
                                ag1RespuestaCTGErrores(a).descripcion = objResult.arrayErrores(a)
                            Next

                        End If

                    End If

                Catch exWS As SoapException
                    ' The fault message and code go into gstrErrorMensaje and gstrErrorCodigo.
                    blnRet = False

                    gstrErrorMensaje = exWS.Message
                    gstrErrorCodigo = exWS.Code.ToString
                    strUltimoMensajeError = exWS.Message


                Catch ex
                    ' Other exceptions are reported as error 7, with the result set to False.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 7
                    blnRet = False

                End Try
            End If
        End If

continuar:

        ' Cleared on every path that reaches the end of the v1.1 flow. The delegated calls above
        ' return before this line.
        g1ccNoEspecificar = Nothing

        ' The Boolean result is returned through the function name.
        g1RechazarCTG = blnRet
    End Function
#End Region

#End Region


End Class
