' Reads single values out of stored certification and cancellation web-service responses,
' addressed by a dotted text path, and runs a settlement query by contract.
' cgLeerPropiedadRespuesta splits the path into segments and picks the stored response for the
' named method. Modo decides whether it reads the test or the production copy. It then reads a
' public property by reflection, ignoring case, and returns its text form.
' lpgliquidacionPorContratoConsultar builds credentials from cuit, lpgtoken and lpgSign and calls
' the test or production service. It loads the reported errors, copies related COE numbers into
' ilpgCOE, and can save the raw response as XML. Both methods clear the shared iUltimoNumeroError
' and strUltimoMensajeError first, so those fields describe only the latest call.
Imports System.Security
Imports System.Security.Cryptography
Imports System.Security.Cryptography.X509Certificates
Imports System.IO
Imports System.Xml.Serialization
Imports System.Net.Mail

Imports System.Runtime.Serialization.Formatters.Binary
Imports WSAFIPFEC.ComprobanteTiposResponse
Imports WSAFIPFEC.MonedaResponse
Imports WSAFIPFEC.OpcionalTiposResponse
Imports WSAFIPFEC.PaisTiposResponse

Imports System.Web

Imports System.Reflection

Imports Google.GData.Client
Imports Google.GData.Extensions
Imports Google.GData.Spreadsheets


Imports System.Net.Security
Imports System.ServiceModel
Imports System.ServiceModel.Description
Imports System.Runtime.Serialization.Json


Imports System.Web.Script.Serialization
Imports System.Web.Script.Services
Imports System.Web.Services
Imports System.Web.Services.Protocols

Imports MySql.Data
Imports MySql.Data.MySqlClient

Imports QRCoder


Partial Public Class Factura


    ''' <summary>
    ''' Pass-through wrapper that forwards the same three arguments to cgLeerPropiedadRespuesta and
    ''' returns its result unchanged.
    ''' </summary>
    Public Function lpgLeerPropiedadRespuesta(ByVal cMetodo As String, ByVal cTexto As String, ByVal nIndice As Integer) As String
        Return cgLeerPropiedadRespuesta(cMetodo, cTexto, nIndice)
    End Function
    ''' <summary>
    ''' Returns the text of one property of a stored response; cMetodo names the service method
    ''' whose response is read, cTexto is a dot-separated property path, and nIndice picks an array
    ''' element for the methods that return lists. The result is an empty string both when nothing
    ''' is stored and when a read fails, so callers tell the two apart by checking
    ''' iUltimoNumeroError afterwards.
    ''' </summary>
    Public Function cgLeerPropiedadRespuesta(ByVal cMetodo As String, ByVal cTexto As String, ByVal nIndice As Integer) As String
        Dim cResult As Object
        Dim cAux1 As String = ""
        Dim cAux2 As String
        Dim cAux3 As String = ""
        Dim cAux4 As String = ""
        Dim cAux5 As String = ""

        ' Uppercasing is needed because the segment cases are matched against uppercase literals
        ' such as "PESOSRESUMEN"; property lookups use IgnoreCase, so uppercased names still
        ' resolve.
        cTexto = cTexto.Trim.ToUpper
        cAux2 = ""
        ' Cleared before any early Return, so a stale error from an earlier call never survives an
        ' empty result here.
        iUltimoNumeroError = 0
        strUltimoMensajeError = ""

        ' Each of the four blocks peels off the text before the next dot; once no dot is left, the
        ' remaining text becomes that segment and later segments become empty. Example:
        ' "pesosResumen.abc" gives cAux1 "PESOSRESUMEN", cAux3 "ABC", and empty cAux4 and cAux5.
        Dim nPos As Integer = cTexto.IndexOf(".")
        If nPos >= 0 Then
            cAux1 = cTexto.Substring(0, nPos)
            cTexto = cTexto.Substring(nPos + 1)
        Else
            cAux1 = cTexto
            cTexto = ""
        End If


        nPos = cTexto.IndexOf(".")
        If nPos >= 0 Then
            cAux3 = cTexto.Substring(0, nPos)
            cTexto = cTexto.Substring(nPos + 1)
        Else
            cAux3 = cTexto
            cTexto = ""
        End If


        nPos = cTexto.IndexOf(".")
        If nPos >= 0 Then
            cAux4 = cTexto.Substring(0, nPos)
            cTexto = cTexto.Substring(nPos + 1)
        Else
            cAux4 = cTexto
            cTexto = ""
        End If

        nPos = cTexto.IndexOf(".")
        If nPos >= 0 Then
            cAux5 = cTexto.Substring(0, nPos)
            cTexto = cTexto.Substring(nPos + 1)
        Else
            cAux5 = cTexto
            cTexto = ""
        End If

        ' The Test branch uses the lpgAFIPTest proxy types and the non-Real response fields; the
        ' other branch mirrors it with lpgAFIP types and the fields ending in Real, so a change to
        ' one branch must be repeated in the other.
        If Modo = modoFiscal.Test Then
            ' Both sides of each comparison are uppercased, so the method name matches regardless
            ' of how the caller capitalised it.
            Select Case cMetodo.ToUpper

                Case ("cgautorizar").ToUpper
                    ' With no stored response, the method returns an empty string without setting
                    ' an error code.
                    If xlpgRespuestaCGAutorizar Is Nothing Then Return ""
                    Select Case cAux1
                        ' For this nested group the property name comes from the second segment,
                        ' cAux3, and is read from autorizacion.pesosResumen. If autorizacion is
                        ' Nothing, the name matches no property (GetProperty returns Nothing), or
                        ' the value is Nothing, the resulting exception is caught here.
                        Case "PESOSRESUMEN"
                            Try
                                Dim oProp = GetType(lpgAFIPTest.CgPesosResumenType).GetProperty(cAux3, (BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Public))
                                cResult = oProp.GetValue(xlpgRespuestaCGAutorizar.autorizacion.pesosResumen, Nothing)
                                cAux2 = cResult.ToString
                            Catch ex As Exception
                                ' Every reflection failure is reported as 199. The message joins
                                ' the first, second and third segments with no separator, followed
                                ' by the exception text.
                                iUltimoNumeroError = 199
                                strUltimoMensajeError = cAux1 + cAux3 + cAux4 + ex.Message
                            End Try

                        ' Same pattern as the weights group, but the second segment names a
                        ' property of autorizacion.serviciosResumen.
                        Case "SERVICIOSRESUMEN"
                            Try
                                Dim oProp = GetType(lpgAFIPTest.CgServiciosResumenType).GetProperty(cAux3, (BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Public))
                                cResult = oProp.GetValue(xlpgRespuestaCGAutorizar.autorizacion.serviciosResumen, Nothing)
                                cAux2 = cResult.ToString
                            Catch ex As Exception
                                iUltimoNumeroError = 199
                                strUltimoMensajeError = cAux1 + cAux3 + cAux4 + ex.Message
                            End Try

                        ' Any other first segment is treated as a property name directly on the
                        ' top-level authorization response.
                        Case Else
                            Try
                                Dim oProp = GetType(lpgAFIPTest.CgAutorizarReturnType).GetProperty(cAux1, (BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Public))
                                cResult = oProp.GetValue(xlpgRespuestaCGAutorizar, Nothing)
                                cAux2 = cResult.ToString
                            Catch ex As Exception
                                iUltimoNumeroError = 199
                                strUltimoMensajeError = cAux1 + cAux3 + cAux4 + ex.Message
                            End Try

                    End Select

                Case ("cgbuscarctg").ToUpper
                    If xlpgRespuestaCGBuscarCTG Is Nothing Then Return ""
                    If xlpgRespuestaCGBuscarCTG.ctg Is Nothing Then Return ""

                    ' The ctg array check above guarantees Length is safe here.
                    Select Case cAux1.ToUpper
                        ' "itemcantidad" returns the number of elements, implicitly converted to
                        ' text (three elements give "3"), and ignores nIndice; callers can use it
                        ' to bound their index loop.
                        Case ("itemcantidad").ToUpper
                            Return xlpgRespuestaCGBuscarCTG.ctg.Length
                        Case Else
                            Try
                                Dim oProp = GetType(lpgAFIPTest.CgCartaDePorteType).GetProperty(cAux1, (BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Public))
                                ' nIndice is zero-based; an index at or past the array length
                                ' throws, and the error is recorded as 199 with an empty result.
                                cResult = oProp.GetValue(xlpgRespuestaCGBuscarCTG.ctg(nIndice), Nothing)
                                cAux2 = cResult.ToString
                            Catch ex As Exception
                                iUltimoNumeroError = 199
                                strUltimoMensajeError = cAux1 + cAux3 + cAux4 + ex.Message
                            End Try
                    End Select

                ' Same list pattern as the CTG search, applied to the certificado array of the
                ' certificate-balance response.
                Case ("cgBuscarCertConSaldoDisponible").ToUpper
                    If xlpgRespuestaCgBuscarCertConSaldoDisponible Is Nothing Then Return ""
                    If xlpgRespuestaCgBuscarCertConSaldoDisponible.certificado Is Nothing Then Return ""

                    Select Case cAux1.ToUpper
                        Case ("itemcantidad").ToUpper
                            Return xlpgRespuestaCgBuscarCertConSaldoDisponible.certificado.Length
                        Case Else
                            Try
                                Dim oProp = GetType(lpgAFIPTest.CgCertificadoType).GetProperty(cAux1, (BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Public))
                                cResult = oProp.GetValue(xlpgRespuestaCgBuscarCertConSaldoDisponible.certificado(nIndice), Nothing)
                                cAux2 = cResult.ToString
                            Catch ex As Exception
                                iUltimoNumeroError = 199
                                strUltimoMensajeError = cAux1 + cAux3 + cAux4 + ex.Message
                            End Try
                    End Select

                ' Both cancellation methods read the same stored response field, so the values
                ' returned reflect whichever of them last filled that field.
                Case ("cgSolicitarAnulacion").ToUpper, ("cgConfirmarAnulacion").ToUpper
                    If xlpgRespuestaCGSolicitarAnulacion Is Nothing Then Return ""
                    Select Case cAux1
                        Case Else
                            Try
                                Dim oProp = GetType(lpgAFIPTest.CgSolicitarAnulacionReturnType).GetProperty(cAux1, (BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Public))
                                cResult = oProp.GetValue(xlpgRespuestaCGSolicitarAnulacion, Nothing)
                                cAux2 = cResult.ToString
                            Catch ex As Exception
                                iUltimoNumeroError = 199
                                strUltimoMensajeError = cAux1 + cAux3 + cAux4 + ex.Message
                            End Try
                    End Select

                ' An unrecognised method name sets 199 with the method name in the message and
                ' falls through to return an empty string.
                Case Else
                    iUltimoNumeroError = 199
                    strUltimoMensajeError = "error método " + cMetodo

            End Select

        Else

            ' Production mirror of the Test branch above, with the same segment rules, error codes
            ' and empty-string results.
            Select Case cMetodo.ToUpper

                Case ("cgautorizar").ToUpper
                    If xlpgRespuestaCGAutorizarReal Is Nothing Then Return ""
                    Select Case cAux1
                        Case "PESOSRESUMEN"
                            Try
                                Dim oProp = GetType(lpgAFIP.CgPesosResumenType).GetProperty(cAux3, (BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Public))
                                cResult = oProp.GetValue(xlpgRespuestaCGAutorizarReal.autorizacion.pesosResumen, Nothing)
                                cAux2 = cResult.ToString
                            Catch ex As Exception
                                iUltimoNumeroError = 199
                                strUltimoMensajeError = cAux1 + cAux3 + cAux4 + ex.Message
                            End Try

                        Case "SERVICIOSRESUMEN"
                            Try
                                Dim oProp = GetType(lpgAFIP.CgServiciosResumenType).GetProperty(cAux3, (BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Public))
                                cResult = oProp.GetValue(xlpgRespuestaCGAutorizarReal.autorizacion.serviciosResumen, Nothing)
                                cAux2 = cResult.ToString
                            Catch ex As Exception
                                iUltimoNumeroError = 199
                                strUltimoMensajeError = cAux1 + cAux3 + cAux4 + ex.Message
                            End Try

                        Case Else
                            Try
                                Dim oProp = GetType(lpgAFIP.CgAutorizarReturnType).GetProperty(cAux1, (BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Public))
                                cResult = oProp.GetValue(xlpgRespuestaCGAutorizarReal, Nothing)
                                cAux2 = cResult.ToString
                            Catch ex As Exception
                                iUltimoNumeroError = 199
                                strUltimoMensajeError = cAux1 + cAux3 + cAux4 + ex.Message
                            End Try

                    End Select

                Case ("cgbuscarctg").ToUpper
                    ' As in the Test branch, a missing response or a missing ctg array returns an
                    ' empty string without an error code.
                    If xlpgRespuestaCGBuscarCTGReal Is Nothing Then Return ""
                    If xlpgRespuestaCGBuscarCTGReal.ctg Is Nothing Then Return ""

                    Select Case cAux1.ToUpper
                        Case ("itemcantidad").ToUpper
                            Return xlpgRespuestaCGBuscarCTGReal.ctg.Length
                        Case Else
                            Try
                                Dim oProp = GetType(lpgAFIP.CgCartaDePorteType).GetProperty(cAux1, (BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Public))
                                cResult = oProp.GetValue(xlpgRespuestaCGBuscarCTGReal.ctg(nIndice), Nothing)
                                cAux2 = cResult.ToString
                            Catch ex As Exception
                                iUltimoNumeroError = 199
                                strUltimoMensajeError = cAux1 + cAux3 + cAux4 + ex.Message
                            End Try
                    End Select

                Case ("cgBuscarCertConSaldoDisponible").ToUpper
                    If xlpgRespuestaCgBuscarCertConSaldoDisponibleReal Is Nothing Then Return ""
                    If xlpgRespuestaCgBuscarCertConSaldoDisponibleReal.certificado Is Nothing Then Return ""
                    Select Case cAux1.ToUpper
                        Case ("itemcantidad").ToUpper
                            Return xlpgRespuestaCgBuscarCertConSaldoDisponibleReal.certificado.Length
                        Case Else
                            Try
                                Dim oProp = GetType(lpgAFIP.CgCertificadoType).GetProperty(cAux1, (BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Public))
                                cResult = oProp.GetValue(xlpgRespuestaCgBuscarCertConSaldoDisponibleReal.certificado(nIndice), Nothing)
                                cAux2 = cResult.ToString
                            Catch ex As Exception
                                iUltimoNumeroError = 199
                                strUltimoMensajeError = cAux1 + cAux3 + cAux4 + ex.Message
                            End Try
                    End Select

                ' Production counterpart of the shared cancellation case, reading the Real
                ' response field.
                Case ("cgSolicitarAnulacion").ToUpper, ("cgConfirmarAnulacion").ToUpper
                    If xlpgRespuestaCGSolicitarAnulacionReal Is Nothing Then Return ""
                    Select Case cAux1
                        Case Else
                            Try
                                Dim oProp = GetType(lpgAFIP.CgSolicitarAnulacionReturnType).GetProperty(cAux1, (BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Public))
                                cResult = oProp.GetValue(xlpgRespuestaCGSolicitarAnulacionReal, Nothing)
                                cAux2 = cResult.ToString
                            Catch ex As Exception
                                iUltimoNumeroError = 199
                                strUltimoMensajeError = cAux1 + cAux3 + cAux4 + ex.Message
                            End Try
                    End Select

                Case Else
                    iUltimoNumeroError = 199
                    strUltimoMensajeError = "error método " + cMetodo
            End Select

        End If

        ' Holds the property text only when a read succeeded; every other path leaves it as an
        ' empty string.
        Return cAux2

    End Function


    ' consulta con api liquidador 
    ''' <summary>
    ''' Queries the settlements tied to a contract and fills ilpgCOE with the related COE numbers.
    ''' It returns True only when a response arrived and nothing threw. When lpgVersion is 1 it
    ''' delegates immediately, and none of the resets below run.
    ''' </summary>
    Public Function lpgliquidacionPorContratoConsultar(nroContrato As String, cuitComprador As String, cuitVendedor As String, cuitCorredor As String, codGrano As String) As Boolean
        If Me.lpgVersion = 1 Then
            Return lsgConsultarXContrato(nroContrato, cuitComprador, cuitVendedor, cuitCorredor, codGrano)
        End If

        ' These resets happen only on the path below, not when version 1 delegates.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        lpgListaItemCantidad = 0
        lpgErrorItemCantidad = 0

        Dim bOk As Boolean = True
        Dim i As Integer
        Dim iCantidadCOE As Integer = 0

        ' Empties ilpgCOE before the call, so a failed or empty query never leaves COE numbers
        ' from an earlier query behind.
        ReDim ilpgCOE(-1)

        If Me.Modo = modoFiscal.Test Then
            Dim oLpgAuth = New lpgAFIPTest.LpgAuthType()

            ' Credential assignment failures are reported as 55, and the service call is skipped.
            Try
                oLpgAuth.cuit = cuit
                oLpgAuth.token = lpgtoken
                oLpgAuth.sign = lpgSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bOk = False
            End Try

            If bOk Then
                Dim x_lpgRespuesta As lpgAFIPTest.LpgLiqPorContratoConsReturnType = Nothing
                Try
                    Dim oWS_lpg As New lpgAFIPTest.LpgService()
                    oWS_lpg.Url = Me.lpgDireccionServicioTestURL

                    ' A proxy is attached only when ProxyUserName is not empty; otherwise the
                    ' service object keeps its default connection settings.
                    If ProxyUserName = "" Then
                    Else
                        oWS_lpg.Proxy = proxydatos()
                    End If

                    Dim bConCorredor As Boolean

                    ' A broker CUIT of exactly "0" means no broker, and the flag sent with the
                    ' request says so. The value 0 is still passed as the broker CUIT.
                    If cuitCorredor = "0" Then
                        bConCorredor = False
                    Else
                        bConCorredor = True
                    End If

                    Dim lCuitComprador As Int64
                    ' The CUIT text is converted implicitly to Int64; empty or non-numeric text
                    ' throws, which the Catch below reports as 66.
                    lCuitComprador = cuitComprador

                    Dim lCuitVendedor As Int64
                    lCuitVendedor = cuitVendedor

                    Dim lCuitCorredor As Int64
                    lCuitCorredor = cuitCorredor


                    x_lpgRespuesta = oWS_lpg.liquidacionPorContratoConsultar(oLpgAuth, nroContrato, lCuitComprador, lCuitVendedor, lCuitCorredor, bConCorredor, codGrano)
                    ' A Nothing response makes the result False without setting an error code;
                    ' Exit Try skips the loading steps, but the XML dump below still runs.
                    If x_lpgRespuesta Is Nothing Then
                        bOk = False
                        Exit Try
                    End If

                    ' Errors listed in the response do not make the result False. The query counts
                    ' as successful once any response arrives, and callers must inspect the loaded
                    ' errors separately.
                    bOk = True

                    If Not x_lpgRespuesta.errores Is Nothing Then
                        ' Service errors and format errors are loaded through the same routine and
                        ' kept apart only by the TipoError value.
                        lpgCargarErrores(x_lpgRespuesta.errores, TipoError.Errores)
                    End If

                    If Not x_lpgRespuesta.erroresFormato Is Nothing Then
                        lpgCargarErrores(x_lpgRespuesta.erroresFormato, TipoError.ErroresFormato)
                    End If

                    If Not x_lpgRespuesta.coeRelacionados Is Nothing Then
                        ' ReDim to Length minus one gives exactly one slot per related COE; for
                        ' example, three COEs give ReDim ilpgCOE(2), with indices 0 to 2.
                        iCantidadCOE = x_lpgRespuesta.coeRelacionados.Length
                        ReDim ilpgCOE(iCantidadCOE - 1)
                        For i = 0 To iCantidadCOE - 1
                            ilpgCOE(i) = x_lpgRespuesta.coeRelacionados(i)
                        Next
                    End If

                Catch ex As Exception
                    ' Any failure during the call or while loading the response is reported as 66
                    ' with the exception text.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bOk = False
                End Try

                ' The response is written to ArchivoXMLRecibido whenever a path is set, even if
                ' the call failed. A write failure only sets strArchivoXMLError and does not
                ' change the returned value.
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim x As XmlSerializer
                        x = New XmlSerializer(GetType(lpgAFIPTest.LpgLiqPorContratoConsReturnType))
                        Dim writer As StreamWriter

                        ' The StreamWriter opens the file with overwrite, so each query replaces
                        ' the previous dump.
                        writer = New StreamWriter(ArchivoXMLRecibido)
                        x.Serialize(writer, x_lpgRespuesta)
                        writer.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If

            End If
        Else
            ' Production mirror of the Test branch. It uses lpgAFIP types, the
            ' lpgDireccionServicioURL endpoint and lpgCargarErroresReal, with the same error codes
            ' 55 and 66.
            Dim oLpgAuthReal = New lpgAFIP.LpgAuthType()

            Try
                oLpgAuthReal.cuit = cuit
                oLpgAuthReal.token = lpgtoken
                oLpgAuthReal.sign = lpgSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bOk = False
            End Try

            If bOk Then
                Dim x_lpgRespuestaReal As lpgAFIP.LpgLiqPorContratoConsReturnType = Nothing
                Try
                    Dim oWS_lpgReal As New lpgAFIP.LpgService()
                    oWS_lpgReal.Url = Me.lpgDireccionServicioURL

                    If ProxyUserName = "" Then
                    Else
                        oWS_lpgReal.Proxy = proxydatos()
                    End If


                    Dim bConCorredor As Boolean

                    ' Same broker rule as the Test branch: a broker CUIT of exactly "0" sends the
                    ' no-broker flag.
                    If cuitCorredor = "0" Then
                        bConCorredor = False
                    Else
                        bConCorredor = True
                    End If

                    Dim lCuitComprador As Int64
                    lCuitComprador = cuitComprador

                    Dim lCuitVendedor As Int64
                    lCuitVendedor = cuitVendedor

                    Dim lCuitCorredor As Int64
                    lCuitCorredor = cuitCorredor

                    ' Argument order matches the Test call; the CUIT conversions above can throw
                    ' before this line is reached.
                    x_lpgRespuestaReal = oWS_lpgReal.liquidacionPorContratoConsultar(oLpgAuthReal, nroContrato, lCuitComprador, lCuitVendedor, lCuitCorredor, bConCorredor, codGrano)
                    If x_lpgRespuestaReal Is Nothing Then
                        bOk = False
                        Exit Try
                    End If
                    bOk = True

                    If Not x_lpgRespuestaReal.errores Is Nothing Then
                        lpgCargarErroresReal(x_lpgRespuestaReal.errores, TipoError.Errores)
                    End If
                    If Not x_lpgRespuestaReal.erroresFormato Is Nothing Then
                        lpgCargarErroresReal(x_lpgRespuestaReal.erroresFormato, TipoError.ErroresFormato)
                    End If
                    ' Copies the related COE numbers exactly as in the Test branch.
                    If Not x_lpgRespuestaReal.coeRelacionados Is Nothing Then
                        iCantidadCOE = x_lpgRespuestaReal.coeRelacionados.Length
                        ReDim ilpgCOE(iCantidadCOE - 1)
                        For i = 0 To iCantidadCOE - 1
                            ilpgCOE(i) = x_lpgRespuestaReal.coeRelacionados(i)
                        Next
                    End If
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bOk = False
                End Try

                ' The production dump follows the same rules: it runs regardless of the call
                ' outcome and reports write failures only through strArchivoXMLError.
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim x As XmlSerializer
                        x = New XmlSerializer(GetType(lpgAFIP.LpgLiqPorContratoConsReturnType))
                        Dim writer As StreamWriter

                        writer = New StreamWriter(ArchivoXMLRecibido)
                        x.Serialize(writer, x_lpgRespuestaReal)
                        writer.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If

            End If

        End If

        ' True means a response arrived and nothing threw; False can come with code 55, code 66,
        ' or no code at all when the service returned Nothing.
        Return bOk

    End Function

End Class
