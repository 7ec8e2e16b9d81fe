' Queries a grain-certificate web service in two ways: a search of CTG certificates by type,
' depositor, plant, grain, campaign, number and date range, and a search of certificates that
' still have available balance. Each public function clears the shared error fields, counters and
' both response fields. It then picks one of two service proxies by Modo: the lpgAFIPTest types
' with lpgDireccionServicioTestURL, or the lpgAFIP types with lpgDireccionServicioURL, the latter
' only when cgLicenciaValida is True. String inputs are converted to numbers and dates, and an
' empty optional input is sent as zero or a fixed date with a False presence flag beside it. The
' response is kept in a class field for the mode used, its error lists go to lpgCargarErrores or
' lpgCargarErroresReal, and it can be written as XML to ArchivoXMLRecibido.
Imports System.Math
Imports System.IO
Imports System.Data.SqlClient
Imports System.Xml.XPath
Imports System.Xml.Serialization
Imports QRCoder


Partial Public Class Factura

    '-----------------------------------------------------------------------------------------------------
    '>>>>> cgBuscarCTG: Consulta de CTG  tipos_certificados
    '-----------------------------------------------------------------------------------------------------
    Public Function cgBuscarCTG(ByVal strTipoCertificado As String, ByVal strCUITdepositante As String, ByVal strnroPlanta As String, ByVal strCodGrano As String, ByVal strCampania As String, ByVal strnroCTG As String, ByVal strTipoCTG As String, ByVal strnrocartaporte As String, ByVal cFechaDesde As String, ByVal cFechaHasta As String) As Boolean
        ' Error state is shared across calls on this instance, so it is cleared first. Later steps
        ' set iUltimoNumeroError to 55 when the credentials cannot be filled, and to 66 when
        ' building or sending the request throws.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0

        Dim bresult As Boolean = True

        ' Counters and both response fields are reset, so after the call only the field for the
        ' active mode can hold a response and a result from an earlier query cannot be read back
        ' by mistake.
        lpgListaItemCantidad = 0
        lpgErrorItemCantidad = 0
        xlpgRespuestaCGBuscarCTG = Nothing
        xlpgRespuestaCGBuscarCTGReal = Nothing
        Dim strSinCTG As String = ""
        Dim iSinCTG As Int32 = 0

        ' Test mode talks to the lpgAFIPTest proxy; any other Modo value goes to the lpgAFIP
        ' branch further down, which also requires cgLicenciaValida.
        If Modo = modoFiscal.Test Then
            Dim xlpgAuthTest As New lpgAFIPTest.LpgAuthType
            Try
                ' CLng throws when cuit is empty or not numeric; that is caught here and the
                ' method returns False without contacting the service.
                xlpgAuthTest.cuit = CLng(cuit)
                xlpgAuthTest.token = lpgtoken
                xlpgAuthTest.sign = lpgSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bresult = False
            End Try
            If bresult Then
                Try


                    Dim xlpgTipoCert As lpgAFIPTest.CgTipoCertificadoType
                    Dim xlpgTipoCTG As lpgAFIPTest.CgTipoCtgType

                    ' Each presence flag is sent to the service beside its value, so an optional
                    ' field left empty still goes out as zero with its flag False.
                    ' bEsTipoCertificadoValido and the two date flags only ever change to False
                    ' below; the other flags are set on both paths.
                    Dim bEsCTG As Boolean = True
                    Dim bEsNumeroCTG As Boolean = True
                    Dim bEsTipoCertificadoValido As Boolean = True
                    Dim bEsCartaPorte As Boolean = False

                    Dim bHayFechaDesde As Boolean = True
                    Dim bHayFechaHasta As Boolean = True

                    Dim xlpgService As New lpgAFIPTest.LpgService

                    ' The URL is assigned to each new proxy object, so a change to
                    ' lpgDireccionServicioTestURL takes effect on the next call.
                    xlpgService.Url = lpgDireccionServicioTestURL

                    ' The depositor CUIT is mandatory here: an empty or non-numeric value makes
                    ' CLng throw, which lands in the Catch as error 66.
                    Dim xlpgCUITdepositante As Long = CLng(strCUITdepositante)

                    Dim xlpgFechaDesde As System.DateTime
                    Dim xlpgFechaHasta As System.DateTime

                    ' Dates must be eight digits in yyyyMMdd order, and any other shape makes
                    ' ParseExact throw into the Catch. An empty string still needs a DateTime for
                    ' the call, so a fixed literal is parsed and bHayFechaDesde is set False to
                    ' mark the lower bound as absent.
                    If cFechaDesde = "" Then
                        xlpgFechaDesde = DateTime.ParseExact("20000101", "yyyyMMdd", Nothing)
                        bHayFechaDesde = False
                    Else
                        xlpgFechaDesde = DateTime.ParseExact(cFechaDesde, "yyyyMMdd", Nothing)
                    End If

                    ' Same handling for the upper bound, marked absent through bHayFechaHasta.
                    If cFechaHasta = "" Then
                        xlpgFechaHasta = DateTime.ParseExact("20000101", "yyyyMMdd", Nothing)
                        bHayFechaHasta = False
                    Else
                        xlpgFechaHasta = DateTime.ParseExact(cFechaHasta, "yyyyMMdd", Nothing)
                    End If

                    Dim xlpgnroCTG As Long
                    ' Example: strnroCTG of "123" gives xlpgnroCTG 123 with bEsNumeroCTG True,
                    ' while an empty string gives 0 with the flag False.
                    If strnroCTG = "" Then
                        xlpgnroCTG = 0
                        bEsNumeroCTG = False
                    Else
                        bEsNumeroCTG = True
                        xlpgnroCTG = CLng(strnroCTG)
                    End If

                    Dim xlpgnroPlanta As Long
                    ' An empty plant number sends 0 with bEsCTG False. The value is narrowed with
                    ' CInt at the call, so a plant number beyond the Int32 range, such as
                    ' 3000000000, passes CLng here but overflows there and ends as error 66.
                    If strnroPlanta = "" Then
                        xlpgnroPlanta = 0
                        bEsCTG = False
                    Else
                        bEsCTG = True
                        xlpgnroPlanta = CLng(strnroPlanta)
                    End If

                    ' Grain code and campaign have no presence flag, so both must be numeric and
                    ' an empty string throws.
                    Dim xlpgcodGrano As Long = CLng(strCodGrano)
                    Dim xlpgcampania As Long = CLng(strCampania)

                    Dim xlpgnroCartaPorte As Long
                    If strnrocartaporte = "" Then
                        xlpgnroCartaPorte = 0
                        bEsCartaPorte = False
                    Else
                        bEsCartaPorte = True
                        xlpgnroCartaPorte = CLng(strnrocartaporte)
                    End If

                    ' The CTG type is matched after ToUpper, so "cpe" maps to CPE. Unknown text
                    ' leaves xlpgTipoCTG at its default value and sets bEsTipoCertificadoValido
                    ' False, which is the flag passed next to xlpgTipoCTG in the call.
                    Select Case strTipoCTG.ToUpper
                        Case "CTG"
                            xlpgTipoCTG = lpgAFIPTest.CgTipoCtgType.CTG
                        Case "FC"
                            xlpgTipoCTG = lpgAFIPTest.CgTipoCtgType.FC
                        Case "CPE"
                            xlpgTipoCTG = lpgAFIPTest.CgTipoCtgType.CPE
                        Case Else
                            bEsTipoCertificadoValido = False

                    End Select


                    ' Certificate type letters are also matched after ToUpper. In this test branch
                    ' any other letter, including an empty string, falls back to E.
                    Select Case strTipoCertificado.ToUpper
                        Case "E"
                            xlpgTipoCert = lpgAFIPTest.CgTipoCertificadoType.E
                        Case "P"
                            xlpgTipoCert = lpgAFIPTest.CgTipoCertificadoType.P
                        Case "R"
                            xlpgTipoCert = lpgAFIPTest.CgTipoCertificadoType.R
                        Case "T"
                            xlpgTipoCert = lpgAFIPTest.CgTipoCertificadoType.T
                        Case Else
                            xlpgTipoCert = lpgAFIPTest.CgTipoCertificadoType.E

                    End Select

                    ' A proxy is attached only when ProxyUserName is non-empty; otherwise the
                    ' service object is left as created.
                    If ProxyUserName = "" Then
                    Else
                        xlpgService.Proxy = proxydatos()
                    End If

                    ' Argument order follows the proxy's cgBuscarCtg signature, with each optional
                    ' value followed by its flag. Several neighbouring arguments share the Long or
                    ' Boolean type, so swapping two of them would still compile but fill the wrong
                    ' slots.
                    xlpgRespuestaCGBuscarCTG = xlpgService.cgBuscarCtg(xlpgAuthTest, xlpgTipoCert, xlpgCUITdepositante,
                                                                  CInt(xlpgnroPlanta), bEsCTG, xlpgcodGrano, xlpgcampania,
                                                                  xlpgnroCTG, bEsNumeroCTG, xlpgTipoCTG, bEsTipoCertificadoValido,
                                                                  xlpgnroCartaPorte, bEsCartaPorte,
                                                                  xlpgFechaDesde, bHayFechaDesde,
                                                                  xlpgFechaHasta, bHayFechaHasta)

                    ' A Nothing response ends the Try with False but sets no message, so in that
                    ' case iUltimoNumeroError stays 0.
                    If xlpgRespuestaCGBuscarCTG Is Nothing Then
                        bresult = False
                        Exit Try
                    Else
                        ' A response that carries service-side errors still counts as success. Its
                        ' errors and format errors are only loaded through lpgCargarErrores, so
                        ' callers must inspect those as well as the return value.
                        bresult = True
                        If xlpgRespuestaCGBuscarCTG.errores IsNot Nothing Then
                            lpgCargarErrores(xlpgRespuestaCGBuscarCTG.errores, TipoError.Errores)
                        End If
                        If xlpgRespuestaCGBuscarCTG.erroresFormato IsNot Nothing Then
                            lpgCargarErrores(xlpgRespuestaCGBuscarCTG.erroresFormato, TipoError.ErroresFormato)
                        End If


                    End If
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bresult = False
                End Try

                ' When ArchivoXMLRecibido names a file, the response is written there as XML even
                ' after a failed call, and StreamWriter replaces any existing file. A write
                ' failure goes to strArchivoXMLError and does not change the returned value.
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim ser As XmlSerializer = New XmlSerializer(GetType(lpgAFIPTest.CgBuscarCtgReturnType))
                        Dim writer As StreamWriter
                        writer = New StreamWriter(ArchivoXMLRecibido)
                        ser.Serialize(writer, xlpgRespuestaCGBuscarCTG)
                        writer.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If

        Else
            ' The production branch runs only when cgLicenciaValida is True. It mirrors the test
            ' branch but uses the lpgAFIP types, lpgDireccionServicioURL and the Real response
            ' field.
            If cgLicenciaValida Then

                Dim xlpgAuth As New lpgAFIP.LpgAuthType
                Try
                    ' Same credential step as in test mode: a non-numeric cuit gives error 55 and
                    ' skips the request.
                    xlpgAuth.cuit = CLng(cuit)
                    xlpgAuth.token = lpgtoken
                    xlpgAuth.sign = lpgSign
                Catch ex As Exception
                    iUltimoNumeroError = 55
                    strUltimoMensajeError = ex.Message
                    bresult = False
                End Try

                If bresult Then
                    Try


                        Dim xlpgTipoCert As lpgAFIP.CgTipoCertificadoType
                        Dim xlpgTipoCTG As lpgAFIP.CgTipoCtgType

                        Dim bEsCTG As Boolean = True
                        Dim bEsNumeroCTG As Boolean = True
                        Dim bEsTipoCertificadoValido As Boolean = True
                        Dim bEsCartaPorte As Boolean = False


                        Dim bHayFechaDesde As Boolean = True
                        Dim bHayFechaHasta As Boolean = True

                        Dim xlpgService As New lpgAFIP.LpgService

                        xlpgService.Url = lpgDireccionServicioURL

                        Dim xlpgCUITdepositante As Long = CLng(strCUITdepositante)

                        Dim xlpgFechaDesde As System.DateTime
                        Dim xlpgFechaHasta As System.DateTime

                        If cFechaDesde = "" Then
                            xlpgFechaDesde = DateTime.ParseExact("20000101", "yyyyMMdd", Nothing)
                            bHayFechaDesde = False
                        Else
                            xlpgFechaDesde = DateTime.ParseExact(cFechaDesde, "yyyyMMdd", Nothing)
                        End If

                        If cFechaHasta = "" Then
                            xlpgFechaHasta = DateTime.ParseExact("20000101", "yyyyMMdd", Nothing)
                            bHayFechaHasta = False
                        Else
                            xlpgFechaHasta = DateTime.ParseExact(cFechaHasta, "yyyyMMdd", Nothing)
                        End If

                        Dim xlpgnroCTG As Long
                        If strnroCTG = "" Then
                            xlpgnroCTG = 0
                            bEsNumeroCTG = False
                        Else
                            bEsNumeroCTG = True
                            xlpgnroCTG = CLng(strnroCTG)
                        End If

                        Dim xlpgnroPlanta As Long
                        ' As in test mode, an empty plant sends 0 with bEsCTG False, and CInt at
                        ' the call limits the plant number to the Int32 range.
                        If strnroPlanta = "" Then
                            xlpgnroPlanta = 0
                            bEsCTG = False
                        Else
                            bEsCTG = True
                            xlpgnroPlanta = CLng(strnroPlanta)
                        End If

                        Dim xlpgcodGrano As Long = CLng(strCodGrano)
                        Dim xlpgcampania As Long = CLng(strCampania)


                        Dim xlpgnroCartaPorte As Long
                        If strnrocartaporte = "" Then
                            xlpgnroCartaPorte = 0
                            bEsCartaPorte = False
                        Else
                            bEsCartaPorte = True
                            xlpgnroCartaPorte = CLng(strnrocartaporte)
                        End If

                        ' An unknown CTG type text again clears bEsTipoCertificadoValido rather
                        ' than raising an error.
                        Select Case strTipoCTG.ToUpper
                            Case "CTG"
                                xlpgTipoCTG = lpgAFIP.CgTipoCtgType.CTG
                            Case "FC"
                                xlpgTipoCTG = lpgAFIP.CgTipoCtgType.FC
                            Case "CPE"
                                xlpgTipoCTG = lpgAFIP.CgTipoCtgType.CPE
                            Case Else
                                bEsTipoCertificadoValido = False

                        End Select

                        ' In this branch any unrecognized certificate letter falls back to T.
                        Select Case strTipoCertificado.ToUpper
                            Case "E"
                                xlpgTipoCert = lpgAFIP.CgTipoCertificadoType.E
                            Case "P"
                                xlpgTipoCert = lpgAFIP.CgTipoCertificadoType.P
                            Case "R"
                                xlpgTipoCert = lpgAFIP.CgTipoCertificadoType.R
                            Case "T"
                                xlpgTipoCert = lpgAFIP.CgTipoCertificadoType.T
                            Case Else
                                xlpgTipoCert = lpgAFIP.CgTipoCertificadoType.T

                        End Select

                        If ProxyUserName = "" Then
                        Else
                            xlpgService.Proxy = proxydatos()
                        End If

                        ' Same argument layout as the test call, sent to the production proxy,
                        ' with the response stored in xlpgRespuestaCGBuscarCTGReal.
                        xlpgRespuestaCGBuscarCTGReal = xlpgService.cgBuscarCtg(xlpgAuth, xlpgTipoCert, xlpgCUITdepositante, CInt(xlpgnroPlanta), bEsCTG, xlpgcodGrano,
                                                             xlpgcampania, xlpgnroCTG, bEsNumeroCTG, xlpgTipoCTG, bEsTipoCertificadoValido, xlpgnroCartaPorte, bEsCartaPorte,
                                                             xlpgFechaDesde, bHayFechaDesde, xlpgFechaHasta, bHayFechaHasta)

                        If xlpgRespuestaCGBuscarCTGReal Is Nothing Then
                            bresult = False
                            Exit Try
                        Else
                            bresult = True
                            ' Production error arrays are passed to lpgCargarErroresReal, the
                            ' counterpart used with the lpgAFIP response types, and they do not
                            ' turn the result False.
                            If xlpgRespuestaCGBuscarCTGReal.errores IsNot Nothing Then
                                lpgCargarErroresReal(xlpgRespuestaCGBuscarCTGReal.errores, TipoError.Errores)
                            End If
                            If xlpgRespuestaCGBuscarCTGReal.erroresFormato IsNot Nothing Then
                                lpgCargarErroresReal(xlpgRespuestaCGBuscarCTGReal.erroresFormato, TipoError.ErroresFormato)
                            End If
                        End If
                    Catch ex As Exception
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 66
                        bresult = False
                    End Try

                    ' The serializer is built for the lpgAFIP return type so that it matches the
                    ' object held in the Real field.
                    If ArchivoXMLRecibido <> "" Then
                        Try
                            Dim ser As XmlSerializer = New XmlSerializer(GetType(lpgAFIP.CgBuscarCtgReturnType))
                            Dim writer As StreamWriter
                            writer = New StreamWriter(ArchivoXMLRecibido)
                            ser.Serialize(writer, xlpgRespuestaCGBuscarCTGReal)
                            writer.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If
                End If
            End If
        End If

        ' True means a response arrived without an exception; the response and its error details
        ' stay in the class fields for the caller.
        Return bresult
    End Function

    '-----------------------------------------------------------------------------------------------------
    '>>>>> cgBuscarCertConSaldoDisponible: Consulta certificados con saldo disponible
    '-----------------------------------------------------------------------------------------------------
    Public Function cgBuscarCertConSaldoDisponible(ByVal strCUITdepositante As String, ByVal strCodGrano As String, ByVal strCampania As String, ByVal strCOE As String, ByVal cFechaDesde As String, ByVal cFechaHasta As String) As Boolean
        ' Same reset of shared error state and counters as in cgBuscarCTG, here clearing the two
        ' available-balance response fields.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0

        Dim bresult As Boolean = True

        lpgListaItemCantidad = 0
        lpgErrorItemCantidad = 0
        xlpgRespuestaCgBuscarCertConSaldoDisponible = Nothing
        xlpgRespuestaCgBuscarCertConSaldoDisponibleReal = Nothing
        Dim strSinCTG As String = ""
        Dim iSinCTG As Int32 = 0

        ' Test mode again uses the lpgAFIPTest proxy and the test URL; a credential failure gives
        ' 55 and skips the request.
        If Modo = modoFiscal.Test Then

            Dim xlpgAuthTest As New lpgAFIPTest.LpgAuthType
            Try
                xlpgAuthTest.cuit = CLng(cuit)
                xlpgAuthTest.token = lpgtoken
                xlpgAuthTest.sign = lpgSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bresult = False
            End Try
            If bresult Then
                Try


                    ' Only the COE number and the two dates are optional here. Each has a presence
                    ' flag that starts True and turns False when its input string is empty.
                    Dim bHayCOE As Boolean = True
                    Dim bHayFechaDesde As Boolean = True
                    Dim bHayFechaHasta As Boolean = True

                    Dim xlpgService As New lpgAFIPTest.LpgService

                    xlpgService.Url = lpgDireccionServicioTestURL

                    Dim xlpgCUITdepositante As Long = CLng(strCUITdepositante)

                    Dim xlpgFechaDesde As System.DateTime
                    Dim xlpgFechaHasta As System.DateTime

                    ' Dates use the same yyyyMMdd parsing. An empty bound still passes a parsed
                    ' literal with its flag False, and any other malformed text throws into the
                    ' Catch as error 66.
                    If cFechaDesde = "" Then
                        xlpgFechaDesde = DateTime.ParseExact("20000101", "yyyyMMdd", Nothing)
                        bHayFechaDesde = False
                    Else
                        xlpgFechaDesde = DateTime.ParseExact(cFechaDesde, "yyyyMMdd", Nothing)
                    End If

                    If cFechaHasta = "" Then
                        xlpgFechaHasta = DateTime.ParseExact("20000101", "yyyyMMdd", Nothing)
                        bHayFechaHasta = False
                    Else
                        xlpgFechaHasta = DateTime.ParseExact(cFechaHasta, "yyyyMMdd", Nothing)
                    End If

                    Dim xlpgCOE As Long
                    ' Example: strCOE "0" gives 0 with bHayCOE True, while an empty string gives 0
                    ' with bHayCOE False. The flag, not the value, tells the service whether a COE
                    ' filter was given.
                    If strCOE = "" Then
                        xlpgCOE = 0
                        bHayCOE = False
                    Else
                        bHayCOE = True
                        xlpgCOE = CLng(strCOE)
                    End If

                    ' CUIT, grain and campaign are required; non-numeric text throws and ends as
                    ' error 66.
                    Dim xlpgcodGrano As Long = CLng(strCodGrano)
                    Dim xlpgcampania As Long = CLng(strCampania)

                    If ProxyUserName = "" Then
                    Else
                        xlpgService.Proxy = proxydatos()
                    End If

                    ' Argument order matches the proxy's cgBuscarCertConSaldoDisponible: CUIT,
                    ' grain and campaign, then each optional value followed by its flag.
                    xlpgRespuestaCgBuscarCertConSaldoDisponible = xlpgService.cgBuscarCertConSaldoDisponible(xlpgAuthTest,
                                                                  xlpgCUITdepositante, xlpgcodGrano, xlpgcampania,
                                                                  xlpgCOE, bHayCOE,
                                                                  xlpgFechaDesde, bHayFechaDesde,
                                                                  xlpgFechaHasta, bHayFechaHasta)

                    ' A Nothing response returns False with no message set. A response with errors
                    ' still returns True once its error lists are loaded.
                    If xlpgRespuestaCgBuscarCertConSaldoDisponible Is Nothing Then
                        bresult = False
                        Exit Try
                    Else
                        bresult = True
                        If xlpgRespuestaCgBuscarCertConSaldoDisponible.errores IsNot Nothing Then
                            lpgCargarErrores(xlpgRespuestaCgBuscarCertConSaldoDisponible.errores, TipoError.Errores)
                        End If
                        If xlpgRespuestaCgBuscarCertConSaldoDisponible.erroresFormato IsNot Nothing Then
                            lpgCargarErrores(xlpgRespuestaCgBuscarCertConSaldoDisponible.erroresFormato, TipoError.ErroresFormato)
                        End If
                    End If
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bresult = False
                End Try

                ' The XML copy of the response is written whether or not the call succeeded; write
                ' errors only fill strArchivoXMLError.
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim ser As XmlSerializer = New XmlSerializer(GetType(lpgAFIPTest.CgBuscarCertConSaldoDisponibleReturnType))
                        Dim writer As StreamWriter
                        writer = New StreamWriter(ArchivoXMLRecibido)
                        ser.Serialize(writer, xlpgRespuestaCgBuscarCertConSaldoDisponible)
                        writer.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If

        Else
            ' The production query runs only when cgLicenciaValida is True; otherwise both
            ' response fields stay Nothing.
            If cgLicenciaValida Then
                Dim xlpgAuth As New lpgAFIP.LpgAuthType
                Try
                    xlpgAuth.cuit = CLng(cuit)
                    xlpgAuth.token = lpgtoken
                    xlpgAuth.sign = lpgSign
                Catch ex As Exception
                    iUltimoNumeroError = 55
                    strUltimoMensajeError = ex.Message
                    bresult = False
                End Try

                If bresult Then
                    Try

                        Dim bHayCOE As Boolean = True
                        Dim bHayFechaDesde As Boolean = True
                        Dim bHayFechaHasta As Boolean = True

                        ' The production proxy and URL replace the test ones, and the remaining
                        ' conversions follow the test branch step for step.
                        Dim xlpgService As New lpgAFIP.LpgService

                        xlpgService.Url = lpgDireccionServicioURL

                        Dim xlpgCUITdepositante As Long = CLng(strCUITdepositante)

                        Dim xlpgFechaDesde As System.DateTime
                        Dim xlpgFechaHasta As System.DateTime

                        If cFechaDesde = "" Then
                            xlpgFechaDesde = DateTime.ParseExact("20000101", "yyyyMMdd", Nothing)
                            bHayFechaDesde = False
                        Else
                            xlpgFechaDesde = DateTime.ParseExact(cFechaDesde, "yyyyMMdd", Nothing)
                        End If

                        If cFechaHasta = "" Then
                            xlpgFechaHasta = DateTime.ParseExact("20000101", "yyyyMMdd", Nothing)
                            bHayFechaHasta = False
                        Else
                            xlpgFechaHasta = DateTime.ParseExact(cFechaHasta, "yyyyMMdd", Nothing)
                        End If

                        Dim xlpgCOE As Long
                        If strCOE = "" Then
                            xlpgCOE = 0
                            bHayCOE = False
                        Else
                            bHayCOE = True
                            xlpgCOE = CLng(strCOE)
                        End If

                        Dim xlpgcodGrano As Long = CLng(strCodGrano)
                        Dim xlpgcampania As Long = CLng(strCampania)


                        If ProxyUserName = "" Then
                        Else
                            xlpgService.Proxy = proxydatos()
                        End If

                        ' The result goes to the Real field, so in production mode callers read it
                        ' from there.
                        xlpgRespuestaCgBuscarCertConSaldoDisponibleReal = xlpgService.cgBuscarCertConSaldoDisponible(xlpgAuth,
                                                                  xlpgCUITdepositante, xlpgcodGrano, xlpgcampania,
                                                                  xlpgCOE, bHayCOE,
                                                                  xlpgFechaDesde, bHayFechaDesde,
                                                                  xlpgFechaHasta, bHayFechaHasta)

                        If xlpgRespuestaCgBuscarCertConSaldoDisponibleReal Is Nothing Then
                            bresult = False
                            Exit Try
                        Else
                            bresult = True
                            ' Service errors are loaded through lpgCargarErroresReal and leave
                            ' bresult True.
                            If xlpgRespuestaCgBuscarCertConSaldoDisponibleReal.errores IsNot Nothing Then
                                lpgCargarErroresReal(xlpgRespuestaCgBuscarCertConSaldoDisponibleReal.errores, TipoError.Errores)
                            End If
                            If xlpgRespuestaCgBuscarCertConSaldoDisponibleReal.erroresFormato IsNot Nothing Then
                                lpgCargarErroresReal(xlpgRespuestaCgBuscarCertConSaldoDisponibleReal.erroresFormato, TipoError.ErroresFormato)
                            End If
                        End If
                    Catch ex As Exception
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 66
                        bresult = False
                    End Try

                    ' The serializer type is the lpgAFIP return type, matching the Real response
                    ' being written.
                    If ArchivoXMLRecibido <> "" Then
                        Try
                            Dim ser As XmlSerializer = New XmlSerializer(GetType(lpgAFIP.CgBuscarCertConSaldoDisponibleReturnType))
                            Dim writer As StreamWriter
                            writer = New StreamWriter(ArchivoXMLRecibido)
                            ser.Serialize(writer, xlpgRespuestaCgBuscarCertConSaldoDisponibleReal)
                            writer.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If
                End If
            End If
        End If

        ' As in cgBuscarCTG, the Boolean only tells whether a response was obtained without an
        ' exception.
        Return bresult
    End Function
End Class
