' Sends a request to return a rejected CTG and its carta de porte to origin, through generated
' SOAP client types, and reports the outcome through the class's shared fields.
' g1RegresarAOrigenCTGRechazado chooses by g1Version: 1 goes to g2RegresarAOrigenCTGRechazado, 4
' goes to g4RegresarAOrigenCTGRechazado, and any other value runs its own CTGService_v11 path.
' g2RegresarAOrigenCTGRechazado uses CTGService_v30 and also sends a distance in kilometres. Each
' path runs the same steps: reset the shared response and error fields, build auth from the CUIT
' with gtoken and gsign, optionally write the request and response XML to files, call the service,
' and copy the response data and error descriptions back. Modo picks the test or production client
' types and URL, and the Boolean result says whether the whole sequence succeeded.
Partial Public Class Factura

#Region "03 Regresar a Origen Carta de Porte rechazada por el corredor  -  Compras"


#Region "03 Regresar a origen CTG Rechazado"


    ''' <summary>
    ''' Returns True only if the CUIT converts, the service answers and the answer carries
    ''' datosResponse. On failure the cause is left in iUltimoNumeroError and strUltimoMensajeError,
    ''' or in gstrErrorMensaje and gstrErrorCodigo for SOAP faults. Results are read afterwards from
    ''' the g1lRespuestaCTG*, g1strRespuestaCTGFecha and ag1RespuestaCTGErrores fields.
    ''' </summary>
    Public Function g1RegresarAOrigenCTGRechazado( _
        strCUITRepresentado As String, _
        strCartaPorte As String, _
        strCTG As String _
    ) As Boolean


        ' Version 1 is handled by the v30 path with 0 km. It returns at once, so the resets below
        ' and the clearing of g1ccNoEspecificar at the end never run in this method for that case.
        If g1Version = 1 Then
            g1RegresarAOrigenCTGRechazado = g2RegresarAOrigenCTGRechazado( _
                        strCUITRepresentado, _
                        strCartaPorte, _
                        strCTG, _
                        0 _
                   )
            Exit Function
        End If

        ' Version 4 also delegates with 0 km and returns at once. Every other version value falls
        ' through to the CTGService_v11 code below.
        If g1Version = 4 Then
            g1RegresarAOrigenCTGRechazado = g4RegresarAOrigenCTGRechazado( _
                        strCUITRepresentado, _
                        strCartaPorte, _
                        strCTG, _
                        0)
            Exit Function
        End If

        ' Starts as True, and each failure point below sets it to False. The value is returned
        ' as-is at the end.
        Dim bResultGeneral As Boolean = True

        ' Error state is cleared first so that a message from an earlier call cannot be mistaken
        ' for one from this call.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0

        ' All response fields are reset before any network work, so a failed call leaves zeros and
        ' empty strings instead of the previous call's values. The emission date, validity dates
        ' and control count are reset here but this method never fills them.
        g1lRespuestaCTGCartaPorte = 0
        g1lRespuestaCTGCodigoOperacion = 0
        g1lRespuestaCTG = 0

        g1strRespuestaCTGFecha = ""
        g1strRespuestaCTGFechaEmision = ""
        g1strRespuestaCTGVigenciaDesde = ""
        g1strRespuestaCTGVigenciaHasta = ""

        g1iRespuestaCTGControlItemCantidad = 0
        g1iRespuestaCTGErrorItemCantidad = 0

        ' ReDim (0) leaves an array with one default element, not an empty one. Callers must use
        ' g1iRespuestaCTGErrorItemCantidad, not the array length, to know how many errors are
        ' real.
        ReDim ag1RespuestaCTGControles(0)
        ReDim ag1RespuestaCTGErrores(0)

        ' Test mode uses the g1AFIPTest client types and g1DireccionServicioTestURL. Any other
        ' Modo value takes the production branch.
        If Modo = modoFiscal.Test Then

            Dim Auth1 As New g1AFIPTest.authType

            Try
                ' CLng throws on empty or non-numeric text, which is caught below as error 55 and
                ' skips the service call. CLng also rounds fractional text with banker's rounding,
                ' for example "6.5" becomes 6 and "7.5" becomes 8.
                Auth1.cuitRepresentado = CLng(strCUITRepresentado)
                Auth1.token = gtoken
                Auth1.sign = gsign
            Catch ex3 As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex3.Message
                bResultGeneral = False
            End Try

            ' The request is only built and sent when the credentials step succeeded.
            If bResultGeneral Then
                Try

                    Dim MyPara As New g1AFIPTest.regresarAOrigenCTGRechazadoRequestType
                    Dim datosCTG As New g1AFIPTest.datosCTGType


                    With datosCTG
                        ' A non-numeric carta de porte or CTG throws here inside the outer Try, so
                        ' it is reported as error 7 and not as 55.
                        .cartaPorte = CLng(strCartaPorte)
                        .ctg = CLng(strCTG)
                    End With


                    Dim srvCTG As New g1AFIPTest.CTGService_v11

                    srvCTG.Url = g1DireccionServicioTestURL

                    ' A proxy is only set when a proxy user name is configured. The empty Then
                    ' branch leaves the client's default proxy in place.
                    If ProxyUserName = "" Then
                    Else
                        srvCTG.Proxy = proxydatos()
                    End If

                    MyPara.auth = Auth1

                    MyPara.datosRegresarAOrigenCTGRechazado = datosCTG

                    ' The request is dumped before the call. A failure to write it only sets
                    ' strArchivoXMLError and does not change the result or stop the call.
                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim xmlSerPara As New System.Xml.Serialization.XmlSerializer(GetType(g1AFIPTest.regresarAOrigenCTGRechazadoRequestType))
                            ' StreamWriter with only a path overwrites any existing file, so each
                            ' call keeps just its latest request.
                            Dim sw As New System.IO.StreamWriter(ArchivoXMLEnviado)
                            xmlSerPara.Serialize(sw, MyPara)
                            sw.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    Dim respuesta As g1AFIPTest.operacionCTGReturnType

                    ' A fault reported by the service comes back as a SoapException and is handled
                    ' by the first Catch below.
                    respuesta = srvCTG.regresarAOrigenCTGRechazado(MyPara)

                    ' A null response counts as failure with error 101. GoTo skips the response
                    ' dump and all field copying, and NoDefinido sits just before the end of the
                    ' test branch.
                    If respuesta Is Nothing Then
                        bResultGeneral = False
                        iUltimoNumeroError = 101
                        strUltimoMensajeError = "sin respuesta"
                        GoTo NoDefinido
                    End If

                    ' The response is only written after it is known to be non-null, using the
                    ' same overwrite rule as the request file.
                    If ArchivoXMLRecibido <> "" Then
                        Try
                            Dim xmlSerRet As New System.Xml.Serialization.XmlSerializer(GetType(g1AFIPTest.operacionCTGReturnType))
                            Dim sw2 As New System.IO.StreamWriter(ArchivoXMLRecibido)
                            xmlSerRet.Serialize(sw2, respuesta)
                            sw2.Close()
                        Catch ex2 As Exception
                            strArchivoXMLError = ex2.Message
                        End Try
                    End If

                    ' A response without datosResponse counts as failure, but its error array is
                    ' still copied below, so callers can see why.
                    If respuesta.datosResponse Is Nothing Then
                        bResultGeneral = False
                    Else

                        ' Each value is turned to text and back to a Long. A value that cannot
                        ' convert throws and is reported as error 7.
                        g1lRespuestaCTGCartaPorte = CLng(respuesta.datosResponse.cartaPorte.ToString)
                        g1lRespuestaCTG = CLng(respuesta.datosResponse.ctg.ToString)
                        g1lRespuestaCTGCodigoOperacion = CLng(respuesta.datosResponse.codigoOperacion.ToString)
                        g1strRespuestaCTGFecha = respuesta.datosResponse.fechaHora

                    End If

                    ' If the response has no error array, the error count stays 0.
                    If respuesta.arrayErrores IsNot Nothing Then g1iRespuestaCTGErrorItemCantidad = respuesta.arrayErrores.Length

                    ' The array is only resized when at least one error came back. For example, 3
                    ' errors give ReDim (2) and the loop fills indices 0 to 2. With none, the
                    ' single default element from the reset stays in place.
                    If g1iRespuestaCTGErrorItemCantidad - 1 >= 0 Then
                        ReDim ag1RespuestaCTGErrores(g1iRespuestaCTGErrorItemCantidad - 1)
                        For i = 0 To g1iRespuestaCTGErrorItemCantidad - 1
                            ag1RespuestaCTGErrores(i).descripcion = respuesta.arrayErrores(i)
                        Next
                    End If

                Catch exafip1 As Web.Services.Protocols.SoapException

                    ' SOAP faults set gstrErrorMensaje and gstrErrorCodigo but leave
                    ' iUltimoNumeroError at 0. Callers can tell a service fault from a local error
                    ' by that number.
                    bResultGeneral = False
                    gstrErrorMensaje = exafip1.Message
                    gstrErrorCodigo = exafip1.Code.ToString()
                    strUltimoMensajeError = exafip1.Message
                Catch ex2 As Exception

                    ' Any other exception, including conversion failures after the credentials
                    ' step and network errors, is reported as error 7.
                    strUltimoMensajeError = ex2.Message
                    iUltimoNumeroError = 7
                    bResultGeneral = False
                End Try

' This is the jump target for a null test response. Control then leaves the test branch and
' reaches the shared ending at NoDefinido1.
NoDefinido:

            End If

        Else
            'Produccion

            Dim Auth1 As New g1AFIP.authType

            ' Production repeats the test flow with the g1AFIP client types. The rules for errors
            ' 55, 101 and 7 are the same.
            Try
                Auth1.cuitRepresentado = CLng(strCUITRepresentado)
                Auth1.token = gtoken
                Auth1.sign = gsign
            Catch ex3 As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex3.Message
                bResultGeneral = False
            End Try

            If bResultGeneral Then
                Try


                    Dim MyPara As New g1AFIP.regresarAOrigenCTGRechazadoRequestType
                    Dim datosCTG As New g1AFIP.datosCTGType

                    With datosCTG
                        .cartaPorte = CLng(strCartaPorte)
                        .ctg = CLng(strCTG)

                    End With

                    Dim srvCTG As New g1AFIP.CTGService_v11

                    ' Only the URL source differs from the test branch. Here it is
                    ' g1DireccionServicioURL.
                    srvCTG.Url = g1DireccionServicioURL

                    If ProxyUserName = "" Then
                    Else
                        srvCTG.Proxy = proxydatos()
                    End If


                    MyPara.auth = Auth1
                    MyPara.datosRegresarAOrigenCTGRechazado = datosCTG


                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim xmlSerPara As New System.Xml.Serialization.XmlSerializer(GetType(g1AFIP.regresarAOrigenCTGRechazadoRequestType))
                            Dim sw As New System.IO.StreamWriter(ArchivoXMLEnviado)
                            xmlSerPara.Serialize(sw, MyPara)
                            sw.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    Dim respuesta As g1AFIP.operacionCTGReturnType

                    respuesta = srvCTG.regresarAOrigenCTGRechazado(MyPara)

                    If respuesta Is Nothing Then
                        bResultGeneral = False
                        iUltimoNumeroError = 101
                        strUltimoMensajeError = "sin respuesta"
                        ' This label sits outside both branches, so a null production response
                        ' jumps straight to the shared ending.
                        GoTo NoDefinido1
                    End If


                    If ArchivoXMLRecibido <> "" Then
                        Try
                            Dim xmlSerRet As New System.Xml.Serialization.XmlSerializer(GetType(g1AFIP.operacionCTGReturnType))
                            Dim sw2 As New System.IO.StreamWriter(ArchivoXMLRecibido)
                            xmlSerRet.Serialize(sw2, respuesta)
                            sw2.Close()
                        Catch ex2 As Exception
                            strArchivoXMLError = ex2.Message
                        End Try
                    End If


                    If respuesta.datosResponse Is Nothing Then
                        bResultGeneral = False
                    Else

                        g1lRespuestaCTGCartaPorte = CLng(respuesta.datosResponse.cartaPorte.ToString)
                        g1lRespuestaCTG = CLng(respuesta.datosResponse.ctg.ToString)
                        g1lRespuestaCTGCodigoOperacion = CLng(respuesta.datosResponse.codigoOperacion.ToString)
                        g1strRespuestaCTGFecha = respuesta.datosResponse.fechaHora

                    End If

                    ' The error count only changes when the array is present. Otherwise it keeps
                    ' the 0 set at the start.
                    If respuesta.arrayErrores IsNot Nothing Then g1iRespuestaCTGErrorItemCantidad = respuesta.arrayErrores.Length

                    If g1iRespuestaCTGErrorItemCantidad - 1 >= 0 Then
                        ReDim ag1RespuestaCTGErrores(g1iRespuestaCTGErrorItemCantidad - 1)
                        For i = 0 To g1iRespuestaCTGErrorItemCantidad - 1
                            ag1RespuestaCTGErrores(i).descripcion = respuesta.arrayErrores(i)
                        Next
                    End If

                Catch exafip1 As Web.Services.Protocols.SoapException

                    bResultGeneral = False
                    gstrErrorMensaje = exafip1.Message
                    gstrErrorCodigo = exafip1.Code.ToString()
                    strUltimoMensajeError = exafip1.Message
                Catch ex2 As Exception

                    strUltimoMensajeError = ex2.Message
                    iUltimoNumeroError = 7
                    bResultGeneral = False
                End Try
            End If
        End If

' Every path that does not return early reaches this point, whether it succeeded or failed.
NoDefinido1:

        ' g1ccNoEspecificar is cleared at the end of every path that reaches this point, success
        ' or failure.
        g1ccNoEspecificar = Nothing


        ' The function's value is the accumulated success flag.
        g1RegresarAOrigenCTGRechazado = bResultGeneral


    End Function


    ''' <summary>
    ''' This path uses the CTGService_v30 client types and also sends nKmARecorrer. It writes into
    ''' the same g1-prefixed shared fields as the v11 path, so callers read results the same way
    ''' whichever version ran. The reset, error numbering and XML dump rules match
    ''' g1RegresarAOrigenCTGRechazado.
    ''' </summary>
    Public Function g2RegresarAOrigenCTGRechazado( _
        strCUITRepresentado As String, _
        strCartaPorte As String, _
        strCTG As String, _
        nKmARecorrer As Integer _
    ) As Boolean


        ' Starts as True, and each failure point below sets it to False.
        Dim bResultGeneral As Boolean = True

        strUltimoMensajeError = ""
        iUltimoNumeroError = 0

        ' The response fields are reset up front so that stale values from a previous call are
        ' never reported.
        g1lRespuestaCTGCartaPorte = 0
        g1lRespuestaCTGCodigoOperacion = 0
        g1lRespuestaCTG = 0

        g1strRespuestaCTGFecha = ""
        g1strRespuestaCTGFechaEmision = ""
        g1strRespuestaCTGVigenciaDesde = ""
        g1strRespuestaCTGVigenciaHasta = ""

        g1iRespuestaCTGControlItemCantidad = 0
        g1iRespuestaCTGErrorItemCantidad = 0

        ' Each array is left with one default element, so the count fields and not the array
        ' lengths say how many entries are valid.
        ReDim ag1RespuestaCTGControles(0)
        ReDim ag1RespuestaCTGErrores(0)

        ' Test mode uses the g2AFIPTest client types and g2DireccionServicioTestURL.
        If Modo = modoFiscal.Test Then

            Dim Auth1 As New g2AFIPTest.authType

            Try
                ' A CUIT that cannot convert to a Long gives error 55 and the request is not sent.
                Auth1.cuitRepresentado = CLng(strCUITRepresentado)
                Auth1.token = gtoken
                Auth1.sign = gsign
            Catch ex3 As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex3.Message
                bResultGeneral = False
            End Try

            If bResultGeneral Then
                Try

                    Dim MyPara As New g2AFIPTest.regresarAOrigenCTGRechazadoRequestType
                    Dim datosCTG As New g2AFIPTest.datosRegresarAOrigenCTGRechazadoType

                    With datosCTG
                        .cartaPorte = CLng(strCartaPorte)
                        .ctg = CLng(strCTG)
                        ' CUInt throws OverflowException for a negative distance, which is
                        ' reported as error 7. The g1 method always passes 0 here.
                        .kmARecorrer = CUInt(nKmARecorrer)
                    End With


                    Dim srvCTG As New g2AFIPTest.CTGService_v30

                    srvCTG.Url = g2DireccionServicioTestURL

                    ' The empty Then branch leaves the default proxy in place when no proxy user
                    ' is configured.
                    If ProxyUserName = "" Then
                    Else
                        srvCTG.Proxy = proxydatos()
                    End If

                    MyPara.auth = Auth1
                    MyPara.datosRegresarAOrigenCTGRechazado = datosCTG

                    ' Failures while writing the request file only set strArchivoXMLError and do
                    ' not stop the call.
                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim xmlSerPara As New System.Xml.Serialization.XmlSerializer(GetType(g2AFIPTest.regresarAOrigenCTGRechazadoRequestType))
                            Dim sw As New System.IO.StreamWriter(ArchivoXMLEnviado)
                            xmlSerPara.Serialize(sw, MyPara)
                            sw.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    Dim respuesta As g2AFIPTest.operacionCTGReturnType

                    respuesta = srvCTG.regresarAOrigenCTGRechazado(MyPara)

                    ' A null response is error 101 and jumps past all response processing to
                    ' NoDefinido.
                    If respuesta Is Nothing Then
                        bResultGeneral = False
                        iUltimoNumeroError = 101
                        strUltimoMensajeError = "sin respuesta"
                        GoTo NoDefinido
                    End If

                    If ArchivoXMLRecibido <> "" Then
                        Try
                            Dim xmlSerRet As New System.Xml.Serialization.XmlSerializer(GetType(g2AFIPTest.operacionCTGReturnType))
                            Dim sw2 As New System.IO.StreamWriter(ArchivoXMLRecibido)
                            xmlSerRet.Serialize(sw2, respuesta)
                            sw2.Close()
                        Catch ex2 As Exception
                            strArchivoXMLError = ex2.Message
                        End Try
                    End If

                    ' A missing datosResponse marks failure, but any errors returned are still
                    ' copied below.
                    If respuesta.datosResponse Is Nothing Then
                        bResultGeneral = False
                    Else

                        g1lRespuestaCTGCartaPorte = CLng(respuesta.datosResponse.cartaPorte.ToString)
                        g1lRespuestaCTG = CLng(respuesta.datosResponse.ctg.ToString)
                        g1lRespuestaCTGCodigoOperacion = CLng(respuesta.datosResponse.codigoOperacion.ToString)
                        g1strRespuestaCTGFecha = respuesta.datosResponse.fechaHora

                    End If

                    If respuesta.arrayErrores IsNot Nothing Then g1iRespuestaCTGErrorItemCantidad = respuesta.arrayErrores.Length

                    ' Entries are copied only when at least one error came back. For example, 2
                    ' errors give ReDim (1) and indices 0 and 1.
                    If g1iRespuestaCTGErrorItemCantidad - 1 >= 0 Then
                        ReDim ag1RespuestaCTGErrores(g1iRespuestaCTGErrorItemCantidad - 1)
                        For i = 0 To g1iRespuestaCTGErrorItemCantidad - 1
                            ag1RespuestaCTGErrores(i).descripcion = respuesta.arrayErrores(i)
                        Next
                    End If

                Catch exafip1 As Web.Services.Protocols.SoapException

                    ' SOAP faults fill gstrErrorMensaje and gstrErrorCodigo and leave
                    ' iUltimoNumeroError at 0.
                    bResultGeneral = False
                    gstrErrorMensaje = exafip1.Message
                    gstrErrorCodigo = exafip1.Code.ToString()
                    strUltimoMensajeError = exafip1.Message
                Catch ex2 As Exception

                    ' Other exceptions, such as conversion failures or network errors, are
                    ' reported as error 7.
                    strUltimoMensajeError = ex2.Message
                    iUltimoNumeroError = 7
                    bResultGeneral = False
                End Try

' This is the jump target for a null test response, placed at the end of the test branch.
NoDefinido:

            End If

        Else
            'Produccion

            Dim Auth1 As New g2AFIP.authType

            Try
                ' Production repeats the test steps with the g2AFIP types and
                ' g2DireccionServicioURL.
                Auth1.cuitRepresentado = CLng(strCUITRepresentado)
                Auth1.token = gtoken
                Auth1.sign = gsign
            Catch ex3 As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex3.Message
                bResultGeneral = False
            End Try

            If bResultGeneral Then

                Try

                    Dim MyPara As New g2AFIP.regresarAOrigenCTGRechazadoRequestType
                    Dim datosCTG As New g2AFIP.datosRegresarAOrigenCTGRechazadoType

                    With datosCTG
                        .cartaPorte = CLng(strCartaPorte)
                        .ctg = CLng(strCTG)
                        ' The same CUInt rule applies here: a negative distance throws and is
                        ' reported as error 7.
                        .kmARecorrer = CUInt(nKmARecorrer)
                    End With

                    Dim srvCTG As New g2AFIP.CTGService_v30

                    srvCTG.Url = g2DireccionServicioURL

                    If ProxyUserName = "" Then
                    Else
                        srvCTG.Proxy = proxydatos()
                    End If


                    MyPara.auth = Auth1
                    MyPara.datosRegresarAOrigenCTGRechazado = datosCTG


                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim xmlSerPara As New System.Xml.Serialization.XmlSerializer(GetType(g2AFIP.regresarAOrigenCTGRechazadoRequestType))
                            Dim sw As New System.IO.StreamWriter(ArchivoXMLEnviado)
                            xmlSerPara.Serialize(sw, MyPara)
                            sw.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    Dim respuesta As g2AFIP.operacionCTGReturnType

                    respuesta = srvCTG.regresarAOrigenCTGRechazado(MyPara)

                    If respuesta Is Nothing Then
                        bResultGeneral = False
                        iUltimoNumeroError = 101
                        strUltimoMensajeError = "sin respuesta"
                        ' NoDefinido1 lies after both branches, so a null production response goes
                        ' straight to the shared ending.
                        GoTo NoDefinido1
                    End If


                    If ArchivoXMLRecibido <> "" Then
                        Try
                            Dim xmlSerRet As New System.Xml.Serialization.XmlSerializer(GetType(g2AFIP.operacionCTGReturnType))
                            Dim sw2 As New System.IO.StreamWriter(ArchivoXMLRecibido)
                            xmlSerRet.Serialize(sw2, respuesta)
                            sw2.Close()
                        Catch ex2 As Exception
                            strArchivoXMLError = ex2.Message
                        End Try
                    End If


                    If respuesta.datosResponse Is Nothing Then
                        bResultGeneral = False
                    Else

                        g1lRespuestaCTGCartaPorte = CLng(respuesta.datosResponse.cartaPorte.ToString)
                        g1lRespuestaCTG = CLng(respuesta.datosResponse.ctg.ToString)
                        g1lRespuestaCTGCodigoOperacion = CLng(respuesta.datosResponse.codigoOperacion.ToString)
                        g1strRespuestaCTGFecha = respuesta.datosResponse.fechaHora

                    End If

                    If respuesta.arrayErrores IsNot Nothing Then g1iRespuestaCTGErrorItemCantidad = respuesta.arrayErrores.Length

                    If g1iRespuestaCTGErrorItemCantidad - 1 >= 0 Then
                        ReDim ag1RespuestaCTGErrores(g1iRespuestaCTGErrorItemCantidad - 1)
                        For i = 0 To g1iRespuestaCTGErrorItemCantidad - 1
                            ag1RespuestaCTGErrores(i).descripcion = respuesta.arrayErrores(i)
                        Next
                    End If

                Catch exafip1 As Web.Services.Protocols.SoapException

                    bResultGeneral = False
                    gstrErrorMensaje = exafip1.Message
                    gstrErrorCodigo = exafip1.Code.ToString()
                    strUltimoMensajeError = exafip1.Message
                Catch ex2 As Exception

                    strUltimoMensajeError = ex2.Message
                    iUltimoNumeroError = 7
                    bResultGeneral = False
                End Try
            End If
        End If

NoDefinido1:

        ' Cleared on every path that reaches this point, including the version 1 delegation from
        ' g1RegresarAOrigenCTGRechazado.
        g1ccNoEspecificar = Nothing


        ' Returns the accumulated flag, and the shared fields hold the details.
        g2RegresarAOrigenCTGRechazado = bResultGeneral


    End Function


#End Region

#End Region

#Region "Variables públicas de propiedades expuestas para uso como objeto en Visual FoxPro 8.0"

#End Region


End Class
