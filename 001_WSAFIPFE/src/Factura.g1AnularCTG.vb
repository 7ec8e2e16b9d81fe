' Cancels a waybill (carta de porte) and/or CTG number through the AFIP CTG web service and copies
' the reply into the class's shared g1 result fields. g1AnularCTG is the entry point: depending on
' g1Version it hands the call to g2AnularCTG or g4AnularCTG, or it runs the v11 service itself.
' g2AnularCTG does the same steps against the v30 service. Each path first clears the shared
' result and error fields. It then chooses test or production proxy types and URL from Modo,
' builds the auth block from gtoken and gsign, and sends the request. Failures are reported
' through the Boolean result together with iUltimoNumeroError and strUltimoMensajeError, not
' through exceptions.
#If _MYTYPE <> "Web" Then
Imports System.Data.OleDb
Imports Microsoft.VisualBasic
#End If
Imports System.Web.Services
Imports System.Web.Services.Protocols

Imports System.Security.Cryptography
Imports System.Security.Cryptography.Pkcs
Imports System.Security.Cryptography.X509Certificates
Imports System.Xml.Schema
Imports System.Xml.XPath
Imports System.Xml.Serialization
Imports System.Runtime.Serialization.Formatters
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.IO
Imports System.IO.MemoryStream

Imports System.Web.HttpUtility
Imports System.Net.Mail

Partial Public Class Factura






    'NO CORRESPONDE USAR FORMATO V2 PARA FACILITAR SU CONVERSION A COM
#Region "Anulacion de Carta de Porte y/o CTG "
    'anular carta porte y/o ctg
    '/// <param name="strCUITRepresentado">Cargar el CUIT del Contribuyente </param>
    '/// <param name="strCartaPorte">Numero de Carta de Porte a anular</param>
    '/// <param name="strCTG">Numero de CTG a anular</param>
    '/// <returns>Devuelve el resultado del pedido</returns>
    Public Function g1AnularCTG( _
           ByVal strCUITRepresentado As String, _
           ByVal strCartaPorte As String, _
           ByVal strCTG As String) As Boolean

        ' Version 1 uses the v30 service in g2AnularCTG. It returns straight away, before the
        ' field reset below, so the callee does all the clearing itself.
        If g1Version = 1 Then
            Return g2AnularCTG(strCUITRepresentado, strCartaPorte, strCTG)
        End If
        ' The call is handed on as is and its Boolean is returned unchanged; no field of this
        ' method is touched on this path.
        If g1Version = 4 Then
            Return g4AnularCTG(strCUITRepresentado, strCartaPorte, strCTG)
        End If

        ' The result starts as True. Each later failure sets it to False, and the later blocks
        ' check it to decide whether to go on.
        g1AnularCTG = True
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        ' Every reply field is cleared before the call, so a failed call never leaves values from
        ' an earlier operation behind.
        g1lRespuestaCTGCartaPorte = 0
        g1lRespuestaCTGCodigoOperacion = 0
        g1lRespuestaCTG = 0
        g1strRespuestaCTGFecha = ""
        ' An annulment reply fills only the waybill, CTG, operation code and date. These three
        ' dates and the control count therefore stay empty or zero after this method returns.
        g1strRespuestaCTGFechaEmision = ""
        g1strRespuestaCTGVigenciaDesde = ""
        g1strRespuestaCTGVigenciaHasta = ""
        g1iRespuestaCTGControlItemCantidad = 0
        g1iRespuestaCTGErrorItemCantidad = 0
        ' ReDim (0) leaves a one-element array, not an empty one. Callers must read
        ' g1iRespuestaCTGErrorItemCantidad, which is 0 here, rather than the array length.
        ReDim ag1RespuestaCTGControles(0)
        ReDim ag1RespuestaCTGErrores(0)
        ' The test and production proxy classes live in separate namespaces and are not
        ' interchangeable. Each branch therefore repeats the whole flow with its own types and
        ' URL.
        If Me.Modo = modoFiscal.Test Then


            Dim g1AuthT As New WSAFIPFE.g1AFIPTest.authType
            Try
                ' CType from String to Long throws on empty or non-numeric text. For example,
                ' "12a" ends up in the handler below with error 55, while "123" becomes 123.
                g1AuthT.cuitRepresentado = CType(strCUITRepresentado, Long)
                g1AuthT.token = gtoken
                g1AuthT.sign = gsign
            Catch ex As Exception
                ' Error 55 marks an auth-building failure. The result becomes False, and the If
                ' below then skips the service call entirely.
                Me.iUltimoNumeroError = 55
                Me.strUltimoMensajeError = ex.Message
                g1AnularCTG = False
            End Try
            If g1AnularCTG Then
                Try
                    Dim g1DT As New WSAFIPFE.g1AFIPTest.anularCTGRequestType
                    Dim g1datosCTG As New WSAFIPFE.g1AFIPTest.datosCTGType
                    Dim g1ws As New WSAFIPFE.g1AFIPTest.CTGService_v11
                    ''conexion para test:
                    g1ws.Url = g1DireccionServicioTestURL
                    ' An empty ProxyUserName leaves the web client's default proxy in place. Any
                    ' other value installs the proxy returned by proxydatos().
                    If ProxyUserName = "" Then

                    Else
                        g1ws.Proxy = proxydatos()
                    End If

                    g1DT.auth = g1AuthT
                    ' These conversions run inside the Try. Non-numeric waybill or CTG text is
                    ' therefore caught by the general handler and reported as error 7, not 55.
                    g1datosCTG.cartaPorte = CType(strCartaPorte, Long)
                    g1datosCTG.ctg = CType(strCTG, Long)


                    g1DT.datosAnularCTG = g1datosCTG
                    ' The request is written to disk before it is sent, so the file holds the
                    ' outgoing XML even when the service call fails.
                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim g1X1 As New XmlSerializer(GetType(WSAFIPFE.g1AFIPTest.anularCTGRequestType))
                            Using TW As New StreamWriter(ArchivoXMLEnviado)
                                g1X1.Serialize(TW, g1DT)
                            End Using
                        Catch exarchivo As Exception
                            ' A failure to write the file is recorded only in strArchivoXMLError.
                            ' It leaves the result and error number alone, and the request is
                            ' still sent.
                            strArchivoXMLError = exarchivo.Message
                        End Try
                    End If

                    ' This is the only network call in the branch. A SOAP fault raised here goes
                    ' to the SoapException handler; timeouts and other transport errors go to the
                    ' general handler.
                    Dim oRespuestaAnular As WSAFIPFE.g1AFIPTest.operacionCTGReturnType = g1ws.anularCTG(g1DT)
                    ' A null reply is reported as error 101 with the fixed message "sin
                    ' respuesta".
                    If oRespuestaAnular Is Nothing Then
                        g1AnularCTG = False
                        Me.iUltimoNumeroError = 101
                        Me.strUltimoMensajeError = "sin respuesta"
                    Else

                        ''saca del detalle aqui
                        If ArchivoXMLRecibido <> "" Then
                            Try
                                Dim g1X1 As New XmlSerializer(GetType(WSAFIPFE.g1AFIPTest.operacionCTGReturnType))
                                Using TW As New StreamWriter(ArchivoXMLRecibido)
                                    g1X1.Serialize(TW, oRespuestaAnular)
                                End Using
                            Catch exarchivo As Exception
                                strArchivoXMLError = exarchivo.Message
                            End Try
                        End If
                        ' A missing data block gives False but sets no error number or message.
                        ' Callers then see False with iUltimoNumeroError still 0, and the cause
                        ' can only be found in the error list filled below.
                        If oRespuestaAnular.datosResponse Is Nothing Then
                            g1AnularCTG = False
                        Else

                            ' Each value goes through ToString and back to Long. Text that does
                            ' not parse throws and lands in the general handler as error 7, which
                            ' also skips the error-list copy below.
                            g1lRespuestaCTGCartaPorte = CType(oRespuestaAnular.datosResponse.cartaPorte.ToString, Long)
                            g1lRespuestaCTG = CType(oRespuestaAnular.datosResponse.ctg.ToString, Long)
                            g1lRespuestaCTGCodigoOperacion = CType(oRespuestaAnular.datosResponse.codigoOperacion.ToString, Long)
                            g1strRespuestaCTGFecha = oRespuestaAnular.datosResponse.fechaHora
                        End If
                        ' If the reply has no error list, the error count is set to 0 and the
                        ' result is left as it is.
                        g1iRespuestaCTGErrorItemCantidad = If(oRespuestaAnular.arrayErrores Is Nothing, 0, oRespuestaAnular.arrayErrores.Length)
                        ' The error list is copied whether or not datosResponse was present. A
                        ' reply can therefore carry both confirmed data and error descriptions.
                        If g1iRespuestaCTGErrorItemCantidad - 1 >= 0 Then

                            ' Three errors give ReDim (2), which is indexes 0 to 2, and the loop
                            ' fills each slot with the matching text from arrayErrores.
                            ReDim ag1RespuestaCTGErrores(g1iRespuestaCTGErrorItemCantidad - 1)
                            For i As Integer = 0 To g1iRespuestaCTGErrorItemCantidad - 1
                                ag1RespuestaCTGErrores(i).descripcion = oRespuestaAnular.arrayErrores(i)
                            Next
                        End If
                    End If

                Catch oExcepcionAFIP As SoapException
                    ' A SOAP fault sets the result False and stores the fault message and code in
                    ' gstrErrorMensaje and gstrErrorCodigo. It does not set iUltimoNumeroError,
                    ' which stays 0.
                    g1AnularCTG = False
                    gstrErrorMensaje = oExcepcionAFIP.Message
                    gstrErrorCodigo = oExcepcionAFIP.Code.ToString
                    Me.strUltimoMensajeError = oExcepcionAFIP.Message

                Catch ex As Exception
                    ' Error 7 covers everything else raised after the auth block was built: bad
                    ' number text, transport problems and unparsable reply values.
                    Me.strUltimoMensajeError = ex.Message
                    Me.iUltimoNumeroError = 7
                    g1AnularCTG = False
                End Try

            End If
        Else

            ' The production branch repeats the test flow step by step with the g1AFIP types and
            ' the production URL.
            Dim g1Auth As New WSAFIPFE.g1AFIP.authType
            Try
                g1Auth.cuitRepresentado = CType(strCUITRepresentado, Long)
                g1Auth.token = gtoken
                g1Auth.sign = gsign
            Catch ex As Exception
                ' As in the test branch, a CUIT that cannot be converted gives error 55 and the
                ' request is never built.
                Me.iUltimoNumeroError = 55
                Me.strUltimoMensajeError = ex.Message
                g1AnularCTG = False
            End Try
            If g1AnularCTG Then
                Try
                    Dim g1DT As New WSAFIPFE.g1AFIP.anularCTGRequestType
                    Dim g1datosCTG As New WSAFIPFE.g1AFIP.datosCTGType
                    Dim g1ws As New WSAFIPFE.g1AFIP.CTGService_v11
                    ' g1DireccionServicioURL is the production address; the test branch uses
                    ' g1DireccionServicioTestURL instead.
                    g1ws.Url = g1DireccionServicioURL
                    If ProxyUserName = "" Then

                    Else
                        g1ws.Proxy = proxydatos()
                    End If

                    g1DT.auth = g1Auth
                    g1datosCTG.cartaPorte = CType(strCartaPorte, Long)
                    g1datosCTG.ctg = CType(strCTG, Long)

                    g1DT.datosAnularCTG = g1datosCTG
                    ' Same request dump as in the test branch; a write failure goes only to
                    ' strArchivoXMLError.
                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim g1X1 As New XmlSerializer(GetType(WSAFIPFE.g1AFIP.anularCTGRequestType))
                            Using TW As New StreamWriter(ArchivoXMLEnviado)
                                g1X1.Serialize(TW, g1DT)
                            End Using
                        Catch exarchivo As Exception
                            strArchivoXMLError = exarchivo.Message
                        End Try
                    End If

                    Dim oRespuestaAnular As WSAFIPFE.g1AFIP.operacionCTGReturnType = g1ws.anularCTG(g1DT)
                    ' A null production reply gives the same error 101 as in test mode.
                    If oRespuestaAnular Is Nothing Then
                        g1AnularCTG = False
                        Me.iUltimoNumeroError = 101
                        Me.strUltimoMensajeError = "sin respuesta"
                    Else

                        ''saca del detalle aqui
                        If ArchivoXMLRecibido <> "" Then
                            Try
                                Dim g1X1 As New XmlSerializer(GetType(WSAFIPFE.g1AFIP.operacionCTGReturnType))
                                Using TW As New StreamWriter(ArchivoXMLRecibido)
                                    g1X1.Serialize(TW, oRespuestaAnular)
                                End Using
                            Catch exarchivo As Exception
                                strArchivoXMLError = exarchivo.Message
                            End Try
                        End If
                        ' False without an error number, the same as in the test branch.
                        If oRespuestaAnular.datosResponse Is Nothing Then
                            g1AnularCTG = False
                        Else

                            g1lRespuestaCTGCartaPorte = CType(oRespuestaAnular.datosResponse.cartaPorte.ToString, Long)
                            g1lRespuestaCTG = CType(oRespuestaAnular.datosResponse.ctg.ToString, Long)
                            g1lRespuestaCTGCodigoOperacion = CType(oRespuestaAnular.datosResponse.codigoOperacion.ToString, Long)
                            g1strRespuestaCTGFecha = oRespuestaAnular.datosResponse.fechaHora
                        End If
                        ' A missing error list gives an error count of 0.
                        g1iRespuestaCTGErrorItemCantidad = If(oRespuestaAnular.arrayErrores Is Nothing, 0, oRespuestaAnular.arrayErrores.Length)
                        ' A count of 0 keeps the one-element array from the reset, and the loop
                        ' does not run.
                        If g1iRespuestaCTGErrorItemCantidad - 1 >= 0 Then

                            ReDim ag1RespuestaCTGErrores(g1iRespuestaCTGErrorItemCantidad - 1)
                            For i As Integer = 0 To g1iRespuestaCTGErrorItemCantidad - 1
                                ag1RespuestaCTGErrores(i).descripcion = oRespuestaAnular.arrayErrores(i)
                            Next
                        End If
                    End If

                Catch oExcepcionAFIP As SoapException
                    ' The production fault handling stores the same fields as the test branch and
                    ' likewise leaves iUltimoNumeroError unchanged.
                    g1AnularCTG = False
                    gstrErrorMensaje = oExcepcionAFIP.Message
                    gstrErrorCodigo = oExcepcionAFIP.Code.ToString
                    Me.strUltimoMensajeError = oExcepcionAFIP.Message

                Catch ex As Exception
                    Me.strUltimoMensajeError = ex.Message
                    Me.iUltimoNumeroError = 7
                    g1AnularCTG = False
                End Try

            End If

        End If

        ' This is reached on every path that does not return early, whether the call succeeded or
        ' failed. It clears the field after each non-delegated annulment.
        g1ccNoEspecificar = Nothing

    End Function
    ''' <summary>
    ''' Performs the same annulment against the v30 service and writes into the same g1-prefixed
    ''' result fields. Callers therefore read one set of fields whatever g1Version is.
    ''' </summary>
    Friend Function g2AnularCTG( _
        ByVal strCUITRepresentado As String, _
        ByVal strCartaPorte As String, _
        ByVal strCTG As String) As Boolean

        ' The reset is repeated here because g1AnularCTG returns before its own reset when it
        ' delegates to this method.
        g2AnularCTG = True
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
        ' As in the v11 path, the arrays become single-element, and the item counts are what say
        ' how many entries are valid.
        ReDim ag1RespuestaCTGControles(0)
        ReDim ag1RespuestaCTGErrores(0)
        If Me.Modo = modoFiscal.Test Then


            ' The CUIT conversion and the gtoken and gsign values are handled exactly as in the
            ' v11 path: a conversion failure gives error 55 and skips the call.
            Dim g2AuthT As New WSAFIPFE.g2AFIPTest.authType
            Try
                g2AuthT.cuitRepresentado = CType(strCUITRepresentado, Long)
                g2AuthT.token = gtoken
                g2AuthT.sign = gsign
            Catch ex As Exception
                Me.iUltimoNumeroError = 55
                Me.strUltimoMensajeError = ex.Message
                g2AnularCTG = False
            End Try
            If g2AnularCTG Then
                Try
                    Dim g2DT As New WSAFIPFE.g2AFIPTest.anularCTGRequestType
                    Dim g2datosCTG As New WSAFIPFE.g2AFIPTest.datosCTGType
                    ' CTGService_v30 replaces CTGService_v11. The request shape it receives here
                    ' is the same: auth block, waybill number and CTG number.
                    Dim g2ws As New WSAFIPFE.g2AFIPTest.CTGService_v30
                    ''conexion para test:
                    g2ws.Url = g2DireccionServicioTestURL
                    If ProxyUserName = "" Then

                    Else
                        g2ws.Proxy = proxydatos()
                    End If

                    g2DT.auth = g2AuthT
                    ' Bad waybill or CTG text throws inside the Try and is reported as error 7.
                    g2datosCTG.cartaPorte = CType(strCartaPorte, Long)
                    g2datosCTG.ctg = CType(strCTG, Long)


                    g2DT.datosAnularCTG = g2datosCTG
                    ' Optional request dump; a failure to write it affects only
                    ' strArchivoXMLError.
                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim g2X1 As New XmlSerializer(GetType(WSAFIPFE.g2AFIPTest.anularCTGRequestType))
                            Using TW As New StreamWriter(ArchivoXMLEnviado)
                                g2X1.Serialize(TW, g2DT)
                            End Using
                        Catch exarchivo As Exception
                            strArchivoXMLError = exarchivo.Message
                        End Try
                    End If

                    ' The reply type has the same members used in the v11 path: datosResponse,
                    ' arrayErrores and their fields.
                    Dim oRespuestaAnular As WSAFIPFE.g2AFIPTest.operacionCTGReturnType = g2ws.anularCTG(g2DT)
                    If oRespuestaAnular Is Nothing Then
                        g2AnularCTG = False
                        Me.iUltimoNumeroError = 101
                        Me.strUltimoMensajeError = "sin respuesta"
                    Else

                        ''saca del detalle aqui
                        If ArchivoXMLRecibido <> "" Then
                            Try
                                Dim g2X1 As New XmlSerializer(GetType(WSAFIPFE.g2AFIPTest.operacionCTGReturnType))
                                Using TW As New StreamWriter(ArchivoXMLRecibido)
                                    g2X1.Serialize(TW, oRespuestaAnular)
                                End Using
                            Catch exarchivo As Exception
                                strArchivoXMLError = exarchivo.Message
                            End Try
                        End If
                        ' A reply without data gives False with no error number set.
                        If oRespuestaAnular.datosResponse Is Nothing Then
                            g2AnularCTG = False
                        Else

                            g1lRespuestaCTGCartaPorte = CType(oRespuestaAnular.datosResponse.cartaPorte.ToString, Long)
                            g1lRespuestaCTG = CType(oRespuestaAnular.datosResponse.ctg.ToString, Long)
                            g1lRespuestaCTGCodigoOperacion = CType(oRespuestaAnular.datosResponse.codigoOperacion.ToString, Long)
                            g1strRespuestaCTGFecha = oRespuestaAnular.datosResponse.fechaHora
                        End If
                        ' A missing error list gives an error count of 0.
                        g1iRespuestaCTGErrorItemCantidad = If(oRespuestaAnular.arrayErrores Is Nothing, 0, oRespuestaAnular.arrayErrores.Length)
                        ' Error descriptions are copied one per slot. For example, a count of 2
                        ' gives ReDim (1) and slots 0 and 1.
                        If g1iRespuestaCTGErrorItemCantidad - 1 >= 0 Then

                            ReDim ag1RespuestaCTGErrores(g1iRespuestaCTGErrorItemCantidad - 1)
                            For i As Integer = 0 To g1iRespuestaCTGErrorItemCantidad - 1
                                ag1RespuestaCTGErrores(i).descripcion = oRespuestaAnular.arrayErrores(i)
                            Next
                        End If
                    End If

                Catch oExcepcionAFIP As SoapException
                    ' SOAP faults fill gstrErrorMensaje, gstrErrorCodigo and
                    ' strUltimoMensajeError; iUltimoNumeroError stays at 0.
                    g2AnularCTG = False
                    gstrErrorMensaje = oExcepcionAFIP.Message
                    gstrErrorCodigo = oExcepcionAFIP.Code.ToString
                    Me.strUltimoMensajeError = oExcepcionAFIP.Message

                Catch ex As Exception
                    ' Any other exception after the auth step becomes error 7 with its message.
                    Me.strUltimoMensajeError = ex.Message
                    Me.iUltimoNumeroError = 7
                    g2AnularCTG = False
                End Try

            End If
        Else

            ' The production branch of the v30 path mirrors the test branch, using the g2AFIP
            ' types.
            Dim g2Auth As New WSAFIPFE.g2AFIP.authType
            Try
                g2Auth.cuitRepresentado = CType(strCUITRepresentado, Long)
                g2Auth.token = gtoken
                g2Auth.sign = gsign
            Catch ex As Exception
                Me.iUltimoNumeroError = 55
                Me.strUltimoMensajeError = ex.Message
                g2AnularCTG = False
            End Try
            If g2AnularCTG Then
                Try
                    Dim g2DT As New WSAFIPFE.g2AFIP.anularCTGRequestType
                    Dim g2datosCTG As New WSAFIPFE.g2AFIP.datosCTGType
                    Dim g2ws As New WSAFIPFE.g2AFIP.CTGService_v30
                    ' g2DireccionServicioURL is used only when Modo is not Test.
                    g2ws.Url = g2DireccionServicioURL
                    If ProxyUserName = "" Then

                    Else
                        g2ws.Proxy = proxydatos()
                    End If

                    g2DT.auth = g2Auth
                    g2datosCTG.cartaPorte = CType(strCartaPorte, Long)
                    g2datosCTG.ctg = CType(strCTG, Long)


                    g2DT.datosAnularCTG = g2datosCTG
                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim g2X1 As New XmlSerializer(GetType(WSAFIPFE.g2AFIP.anularCTGRequestType))
                            Using TW As New StreamWriter(ArchivoXMLEnviado)
                                g2X1.Serialize(TW, g2DT)
                            End Using
                        Catch exarchivo As Exception
                            strArchivoXMLError = exarchivo.Message
                        End Try
                    End If

                    ' A single call per invocation; nothing here retries on a null reply or an
                    ' exception.
                    Dim oRespuestaAnular As WSAFIPFE.g2AFIP.operacionCTGReturnType = g2ws.anularCTG(g2DT)
                    If oRespuestaAnular Is Nothing Then
                        g2AnularCTG = False
                        Me.iUltimoNumeroError = 101
                        Me.strUltimoMensajeError = "sin respuesta"
                    Else

                        ''saca del detalle aqui
                        If ArchivoXMLRecibido <> "" Then
                            Try
                                Dim g2X1 As New XmlSerializer(GetType(WSAFIPFE.g2AFIP.operacionCTGReturnType))
                                Using TW As New StreamWriter(ArchivoXMLRecibido)
                                    g2X1.Serialize(TW, oRespuestaAnular)
                                End Using
                            Catch exarchivo As Exception
                                strArchivoXMLError = exarchivo.Message
                            End Try
                        End If
                        ' The missing data block is handled as elsewhere: the result is False and
                        ' no error code is set.
                        If oRespuestaAnular.datosResponse Is Nothing Then
                            g2AnularCTG = False
                        Else

                            g1lRespuestaCTGCartaPorte = CType(oRespuestaAnular.datosResponse.cartaPorte.ToString, Long)
                            g1lRespuestaCTG = CType(oRespuestaAnular.datosResponse.ctg.ToString, Long)
                            g1lRespuestaCTGCodigoOperacion = CType(oRespuestaAnular.datosResponse.codigoOperacion.ToString, Long)
                            g1strRespuestaCTGFecha = oRespuestaAnular.datosResponse.fechaHora
                        End If
                        ' With no error list the count is 0, and the If that follows leaves the
                        ' single-slot array from the reset in place.
                        g1iRespuestaCTGErrorItemCantidad = If(oRespuestaAnular.arrayErrores Is Nothing, 0, oRespuestaAnular.arrayErrores.Length)
                        If g1iRespuestaCTGErrorItemCantidad - 1 >= 0 Then

                            ReDim ag1RespuestaCTGErrores(g1iRespuestaCTGErrorItemCantidad - 1)
                            For i As Integer = 0 To g1iRespuestaCTGErrorItemCantidad - 1
                                ag1RespuestaCTGErrores(i).descripcion = oRespuestaAnular.arrayErrores(i)
                            Next
                        End If
                    End If

                Catch oExcepcionAFIP As SoapException
                    ' The SOAP fault path matches the other three branches.
                    g2AnularCTG = False
                    gstrErrorMensaje = oExcepcionAFIP.Message
                    gstrErrorCodigo = oExcepcionAFIP.Code.ToString
                    Me.strUltimoMensajeError = oExcepcionAFIP.Message

                Catch ex As Exception
                    Me.strUltimoMensajeError = ex.Message
                    Me.iUltimoNumeroError = 7
                    g2AnularCTG = False
                End Try

            End If

        End If

        ' Cleared on every path through this method, including failures, so the field is always
        ' Nothing after a v30 annulment.
        g1ccNoEspecificar = Nothing

    End Function
#End Region

End Class
