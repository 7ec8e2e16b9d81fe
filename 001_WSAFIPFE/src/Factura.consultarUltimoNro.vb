' Queries a remote web service for a settlement by voucher number and for the last voucher number
' issued for a point of sale and voucher type, using two families of generated clients (lsp and
' lum), each with a test and a production variant chosen by Modo. Every query resets the shared
' error fields and builds an Auth from cuit and the matching token and sign fields. It optionally
' routes through a proxy and calls the service. Errors the response carries are handed to the
' family's CargarErrores or CargarErroresReal routine. When ArchivoXMLEnviado or
' ArchivoXMLRecibido are non-empty, the request or response is also serialized as XML to those
' paths. Failures are reported through iUltimoNumeroError (55 when the Auth cannot be built, 66
' when the call throws) and strUltimoMensajeError, while file-writing failures go only to
' strArchivoXMLError.
Imports WSAFIPFE.clsConfiguracion
Imports System.IO
Imports System.Web
Imports System.Net.Security
Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Permissions

Imports System.Xml.Serialization

Partial Public Class Factura

    ''' <summary>
    ''' Returns True only when the Auth is built, the call does not throw and a response arrives;
    ''' errors listed inside a received response are loaded through lspCargarErrores or
    ''' lspCargarErroresReal but leave the result True. The response is kept in
    ''' xlspRespuestaLiquidacionAvicola in test mode or xlspRespuestaLiquidacionRealAvicola
    ''' otherwise, and its PDF bytes are written to lspPDF when both exist.
    ''' </summary>
    Public Function lspconsultarLiquidacionPorNroComprobanteAvicola(ByVal nPuntoVenta As Integer, ByVal nTipoComprobante As Integer, ByVal cNumero As String) As Boolean

        ' Clears error state left by a previous call so callers read only this call's outcome.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim Resultado As Boolean = True
        lspErrorItemCantidad = 0

        ' Both response fields are cleared although only one is set below, so the field for the
        ' other mode never holds a stale response.
        xlspRespuestaLiquidacionAvicola = Nothing
        xlspRespuestaLiquidacionRealAvicola = Nothing

        Dim lResultado As Integer = 0
        ' Any Modo other than Test takes the production branch.
        If Modo = modoFiscal.Test Then
            Dim lsp_Auth As New lspAFIPTest.Auth
            Try
                ' CLng throws on a cuit that is not numeric, for example "abc"; the catch then
                ' sets code 55 and the request is skipped.
                lsp_Auth.cuit = CLng(Me.cuit)
                lsp_Auth.token = lsptoken
                lsp_Auth.sign = lspSign

            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                Resultado = False
            End Try

            If Resultado = True Then
                Dim xConsultarLiquidacionPorNroComprobanteSolicitud As New lspAFIPTest.ConsultarLiquidacionPorNroComprobanteSolicitud()
                Dim xlspRespuesta As lspAFIPTest.LiquidacionAvicolaDetalleRespuesta = Nothing

                ' CInt sits outside any Try, so a cNumero that is not numeric or exceeds Integer
                ' range throws to the caller instead of setting an error code.
                xConsultarLiquidacionPorNroComprobanteSolicitud.nroComprobante = CInt(cNumero)
                xConsultarLiquidacionPorNroComprobanteSolicitud.puntoVenta = nPuntoVenta
                xConsultarLiquidacionPorNroComprobanteSolicitud.tipoComprobante = nTipoComprobante

                ' The request is written before the call, so the file exists even when the call
                ' later fails; a write failure does not change the result.
                If Me.ArchivoXMLEnviado <> "" Then
                    Try
                        Dim oXmlSerializer As New XmlSerializer(GetType(lspAFIPTest.ConsultarLiquidacionPorNroComprobanteSolicitud))
                        ' StreamWriter opened on a path overwrites the file, so each call replaces
                        ' the previous dump.
                        Dim oFile As New StreamWriter(Me.ArchivoXMLEnviado)
                        oXmlSerializer.Serialize(oFile, xConsultarLiquidacionPorNroComprobanteSolicitud)
                        oFile.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If

                Try
                    Dim xlsp As New lspAFIPTest.LspService()
                    xlsp.Url = Me.lspDireccionServicioTestURL

                    ' A proxy is attached only when ProxyUserName is non-empty; otherwise the
                    ' client keeps its default connection settings.
                    If Me.ProxyUserName = "" Then
                    Else
                        xlsp.Proxy = proxydatos()
                    End If

                    xlspRespuesta = xlsp.consultarLiquidacionAvicolaPorNroComp(lsp_Auth, xConsultarLiquidacionPorNroComprobanteSolicitud)
                    ' Stored before the response is checked, so a Nothing response also leaves the
                    ' field Nothing.
                    xlspRespuestaLiquidacionAvicola = xlspRespuesta

                    If xlspRespuesta Is Nothing Then
                        Resultado = False
                    Else
                        Resultado = True

                        If xlspRespuesta.errores IsNot Nothing Then
                            ' Response errors are loaded but Resultado stays True; callers must
                            ' inspect the loaded errors to detect rejections.
                            Me.lspCargarErrores(xlspRespuesta.errores, 0)
                        End If
                    End If

                    ' The PDF is written only when a response exists, lspPDF is non-empty and the
                    ' response has PDF bytes. The non-short-circuit Or is harmless here because
                    ' the response is already known to be non-null.
                    If xlspRespuesta Is Nothing Then
                    ElseIf Me.lspPDF = "" Or xlspRespuesta.pdf Is Nothing Then
                    Else
                        Try
                            System.IO.File.WriteAllBytes(Me.lspPDF, xlspRespuesta.pdf)
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                Catch ex As Exception
                    ' Code 66 covers any exception from the service call or from loading its
                    ' errors; PDF write failures are caught separately and only set
                    ' strArchivoXMLError.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    Resultado = False
                End Try 'Invoke webservice

                ' Runs whether or not the call succeeded, so the file reflects whatever response
                ' object was obtained.
                If Me.ArchivoXMLRecibido <> "" Then
                    Try
                        Dim oXmlSerializer As New XmlSerializer(GetType(lspAFIPTest.LiquidacionAvicolaDetalleRespuesta))
                        Dim oFile As New StreamWriter(Me.ArchivoXMLRecibido)
                        oXmlSerializer.Serialize(oFile, xlspRespuesta)
                        oFile.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If
        Else
            ' Mirrors the test branch with the production client types, lspDireccionServicioURL,
            ' the Real response field and lspCargarErroresReal.
            Dim lsp_Auth As New lspAFIP.Auth
            Try
                lsp_Auth.cuit = CLng(Me.cuit)
                lsp_Auth.token = lsptoken
                lsp_Auth.sign = lspSign

            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                Resultado = False
            End Try

            If Resultado = True Then
                Dim xConsultarLiquidacionPorNroComprobanteSolicitud As New lspAFIP.ConsultarLiquidacionPorNroComprobanteSolicitud()
                Dim xlspRespuesta As lspAFIP.LiquidacionAvicolaDetalleRespuesta = Nothing

                xConsultarLiquidacionPorNroComprobanteSolicitud.nroComprobante = CInt(cNumero)
                xConsultarLiquidacionPorNroComprobanteSolicitud.puntoVenta = nPuntoVenta
                xConsultarLiquidacionPorNroComprobanteSolicitud.tipoComprobante = nTipoComprobante

                If Me.ArchivoXMLEnviado <> "" Then
                    Try
                        Dim oXmlSerializer As New XmlSerializer(GetType(lspAFIP.ConsultarLiquidacionPorNroComprobanteSolicitud))
                        Dim oFile As New StreamWriter(Me.ArchivoXMLEnviado)
                        oXmlSerializer.Serialize(oFile, xConsultarLiquidacionPorNroComprobanteSolicitud)
                        oFile.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If

                Try
                    Dim xlsp As New lspAFIP.LspService()
                    xlsp.Url = Me.lspDireccionServicioURL

                    If Me.ProxyUserName = "" Then
                    Else
                        xlsp.Proxy = proxydatos()
                    End If

                    xlspRespuesta = xlsp.consultarLiquidacionAvicolaPorNroComp(lsp_Auth, xConsultarLiquidacionPorNroComprobanteSolicitud)
                    ' Production responses go to a separate field from test responses.
                    xlspRespuestaLiquidacionRealAvicola = xlspRespuesta

                    If xlspRespuesta Is Nothing Then
                        Resultado = False
                    Else
                        Resultado = True

                        If xlspRespuesta.errores IsNot Nothing Then
                            ' The Real variant of the error loader keeps production errors apart
                            ' from test ones.
                            Me.lspCargarErroresReal(xlspRespuesta.errores, 0)
                        End If
                    End If

                    If xlspRespuesta Is Nothing Then
                    ElseIf Me.lspPDF = "" Or xlspRespuesta.pdf Is Nothing Then
                    Else
                        Try
                            System.IO.File.WriteAllBytes(Me.lspPDF, xlspRespuesta.pdf)
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    Resultado = False
                End Try 'Invoke webservice

                If Me.ArchivoXMLRecibido <> "" Then
                    Try
                        Dim oXmlSerializer As New XmlSerializer(GetType(lspAFIP.LiquidacionAvicolaDetalleRespuesta))
                        Dim oFile As New StreamWriter(Me.ArchivoXMLRecibido)
                        oXmlSerializer.Serialize(oFile, xlspRespuesta)
                        oFile.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If
        End If

        Return Resultado

    End Function

    ''' <summary>
    ''' Matches the shape of a remote certificate validation callback and accepts the server
    ''' certificate only when SSL reports no policy errors at all.
    ''' </summary>
    Friend Shared Function customXertificateValidation(ByVal sender As Object, ByVal cert As X509Certificate, ByVal chain As X509Chain,
    ByVal xError As SslPolicyErrors) As Boolean
        Return xError = SslPolicyErrors.None
    End Function

    ''' <summary>
    ''' Returns the last voucher number as text. Any failure, or a Nothing response, yields "0", so
    ''' callers tell failures apart through iUltimoNumeroError and strUltimoMensajeError rather than
    ''' the return value. No request XML is written here; only the response is dumped.
    ''' </summary>
    Public Function lumconsultarUltimoNro(ByVal nPuntoVenta As Integer, ByVal nTipoComprobante As Integer) As String

        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim Resultado As Boolean = True
        lumErrorItemCantidad = 0

        ' The Integer is initialised from the string "0" by implicit conversion; a server value
        ' such as 1234 becomes "1234", is converted back to 1234 on assignment, and returns as
        ' "1234".
        Dim nResultado As Integer = "0"

        If Modo = modoFiscal.Test Then
            Dim lum_Auth As New lumAFIPTest.Auth
            Try
                lum_Auth.cuit = CLng(Me.cuit)
                lum_Auth.token = lumtoken
                lum_Auth.sign = lumSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                Resultado = False
            End Try

            ' A failed Auth skips the call and the response dump entirely and returns "0" with
            ' code 55.
            If Resultado = True Then
                Dim xConsultarUltimoNroComprobantePorPtoVtaSolicitud As New lumAFIPTest.ConsultarUltNroComprobantePorPtoVtaSolicitud()
                Dim xConsultarUltimoNroComprobantePorPtoVtaRespuesta As lumAFIPTest.ConsultarUltimoNroComprobantePorPtoVtaRespuesta = Nothing

                Try
                    Dim xlum As New lumAFIPTest.LumService()
                    xlum.Url = lumDireccionServicioTestURL

                    If Me.ProxyUserName = "" Then
                    Else
                        xlum.Proxy = proxydatos()
                    End If

                    ' Request fields are filled inside the Try, so any exception here is also
                    ' reported as code 66.
                    xConsultarUltimoNroComprobantePorPtoVtaSolicitud.puntoVenta = nPuntoVenta
                    xConsultarUltimoNroComprobantePorPtoVtaSolicitud.tipoComprobante = nTipoComprobante

                    xConsultarUltimoNroComprobantePorPtoVtaRespuesta = xlum.consultarUltimoNroComprobantePorPtoVta(lum_Auth, xConsultarUltimoNroComprobantePorPtoVtaSolicitud)
                    ' A Nothing response sets no error code and leaves the result at "0".
                    If xConsultarUltimoNroComprobantePorPtoVtaRespuesta Is Nothing Then
                    Else
                        If xConsultarUltimoNroComprobantePorPtoVtaRespuesta.errores IsNot Nothing Then
                            ' Errors in the response are loaded, but the number is still read from
                            ' the same response on the next step.
                            Me.lumCargarErrores(xConsultarUltimoNroComprobantePorPtoVtaRespuesta.errores, 0)
                        End If

                        nResultado = xConsultarUltimoNroComprobantePorPtoVtaRespuesta.nroComprobante.ToString
                    End If

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    Resultado = False
                End Try 'Invoke webservice

                ' The response dump runs even after an exception, in which case the response
                ' variable is still Nothing.
                If Me.ArchivoXMLRecibido <> "" Then
                    Try
                        Dim oXmlSerializer As New XmlSerializer(GetType(lumAFIPTest.ConsultarUltimoNroComprobantePorPtoVtaRespuesta))
                        Dim oFile As New StreamWriter(Me.ArchivoXMLRecibido)
                        oXmlSerializer.Serialize(oFile, xConsultarUltimoNroComprobantePorPtoVtaRespuesta)
                        oFile.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If
        Else
            ' Production mirror of the test branch, using lumDireccionServicioURL and
            ' lumCargarErroresReal.
            Dim lum_Auth As New lumAFIP.Auth
            Try
                lum_Auth.cuit = CLng(Me.cuit)
                lum_Auth.token = lumtoken
                lum_Auth.sign = lumSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                Resultado = False
            End Try

            If Resultado = True Then
                Dim xConsultarUltimoNroComprobantePorPtoVtaSolicitud As New lumAFIP.ConsultarUltNroComprobantePorPtoVtaSolicitud()
                Dim xConsultarUltimoNroComprobantePorPtoVtaRespuesta As lumAFIP.ConsultarUltimoNroComprobantePorPtoVtaRespuesta = Nothing

                Try
                    Dim xlum As New lumAFIP.LumService()
                    xlum.Url = lumDireccionServicioURL

                    If Me.ProxyUserName = "" Then
                    Else
                        xlum.Proxy = proxydatos()
                    End If

                    xConsultarUltimoNroComprobantePorPtoVtaSolicitud.puntoVenta = nPuntoVenta
                    xConsultarUltimoNroComprobantePorPtoVtaSolicitud.tipoComprobante = nTipoComprobante

                    xConsultarUltimoNroComprobantePorPtoVtaRespuesta = xlum.consultarUltimoNroComprobantePorPtoVta(lum_Auth, xConsultarUltimoNroComprobantePorPtoVtaSolicitud)
                    If xConsultarUltimoNroComprobantePorPtoVtaRespuesta Is Nothing Then
                    Else
                        If xConsultarUltimoNroComprobantePorPtoVtaRespuesta.errores IsNot Nothing Then
                            Me.lumCargarErroresReal(xConsultarUltimoNroComprobantePorPtoVtaRespuesta.errores, 0)
                        End If

                        ' Same conversion path as in the test branch: the number goes through
                        ' ToString and back to Integer.
                        nResultado = xConsultarUltimoNroComprobantePorPtoVtaRespuesta.nroComprobante.ToString
                    End If

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    Resultado = False
                End Try 'Invoke webservice

                If Me.ArchivoXMLRecibido <> "" Then
                    Try
                        Dim oXmlSerializer As New XmlSerializer(GetType(lumAFIP.ConsultarUltimoNroComprobantePorPtoVtaRespuesta))
                        Dim oFile As New StreamWriter(Me.ArchivoXMLRecibido)
                        oXmlSerializer.Serialize(oFile, xConsultarUltimoNroComprobantePorPtoVtaRespuesta)
                        oFile.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If
        End If

        Return nResultado

    End Function

    ''' <summary>
    ''' Same flow as lumconsultarUltimoNro, but with the lsp clients, lsptoken and lspSign, and the
    ''' lsp error loaders and counter. It likewise returns "0" on any failure or Nothing response,
    ''' and it writes no request XML.
    ''' </summary>
    Public Function lspconsultarUltimoNro(ByVal nPuntoVenta As Integer, ByVal nTipoComprobante As Integer) As String
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim Resultado As Boolean = True
        lspErrorItemCantidad = 0

        Dim nResultado As Integer = "0"

        If Modo = modoFiscal.Test Then
            Dim lsp_Auth As New lspAFIPTest.Auth
            Try
                lsp_Auth.cuit = CLng(Me.cuit)
                lsp_Auth.token = lsptoken
                lsp_Auth.sign = lspSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                Resultado = False
            End Try

            If Resultado = True Then
                ' The response type name here differs from the lum family's, so the serializer
                ' type below must match this declaration.
                Dim xConsultarUltimoNroComprobantePorPtoVtaSolicitud As New lspAFIPTest.ConsultarUltNroComprobantePorPtoVtaSolicitud()
                Dim xConsultarUltimoNroComprobantePorPtoVtaRespuesta As lspAFIPTest.ConsultarUltNroComprobantePorPtoVtaRespuesta = Nothing

                Try
                    Dim xlsp As New lspAFIPTest.LspService()
                    xlsp.Url = Me.lspDireccionServicioTestURL

                    If Me.ProxyUserName = "" Then
                    Else
                        xlsp.Proxy = proxydatos()
                    End If

                    xConsultarUltimoNroComprobantePorPtoVtaSolicitud.puntoVenta = nPuntoVenta
                    xConsultarUltimoNroComprobantePorPtoVtaSolicitud.tipoComprobante = nTipoComprobante

                    ' The test endpoint comes from lspDireccionServicioTestURL, set just above.
                    xConsultarUltimoNroComprobantePorPtoVtaRespuesta = xlsp.consultarUltimoNroComprobantePorPtoVta(lsp_Auth, xConsultarUltimoNroComprobantePorPtoVtaSolicitud)
                    If xConsultarUltimoNroComprobantePorPtoVtaRespuesta Is Nothing Then
                    Else
                        If xConsultarUltimoNroComprobantePorPtoVtaRespuesta.errores IsNot Nothing Then
                            Me.lspCargarErrores(xConsultarUltimoNroComprobantePorPtoVtaRespuesta.errores, 0)
                        End If

                        ' Only reached for a non-null response, even when it also carried errors.
                        nResultado = xConsultarUltimoNroComprobantePorPtoVtaRespuesta.nroComprobante.ToString
                    End If

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    Resultado = False
                End Try 'Invoke webservice

                ' The dump runs after the call whatever its outcome, overwriting
                ' ArchivoXMLRecibido.
                If Me.ArchivoXMLRecibido <> "" Then
                    Try
                        Dim oXmlSerializer As New XmlSerializer(GetType(lspAFIPTest.ConsultarUltNroComprobantePorPtoVtaRespuesta))
                        Dim oFile As New StreamWriter(Me.ArchivoXMLRecibido)
                        oXmlSerializer.Serialize(oFile, xConsultarUltimoNroComprobantePorPtoVtaRespuesta)
                        oFile.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If
        Else
            Dim lsp_Auth As New lspAFIP.Auth
            Try
                lsp_Auth.cuit = CLng(Me.cuit)
                lsp_Auth.token = lsptoken
                lsp_Auth.sign = lspSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                Resultado = False
            End Try

            If Resultado = True Then
                Dim xConsultarUltimoNroComprobantePorPtoVtaSolicitud As New lspAFIP.ConsultarUltNroComprobantePorPtoVtaSolicitud()
                Dim xConsultarUltimoNroComprobantePorPtoVtaRespuesta As lspAFIP.ConsultarUltNroComprobantePorPtoVtaRespuesta = Nothing

                Try
                    Dim xlsp As New lspAFIP.LspService()
                    ' Production endpoint; apart from client types and URL, this branch differs
                    ' from the test branch only in using lspCargarErroresReal.
                    xlsp.Url = Me.lspDireccionServicioURL

                    If Me.ProxyUserName = "" Then
                    Else
                        xlsp.Proxy = proxydatos()
                    End If

                    xConsultarUltimoNroComprobantePorPtoVtaSolicitud.puntoVenta = nPuntoVenta
                    xConsultarUltimoNroComprobantePorPtoVtaSolicitud.tipoComprobante = nTipoComprobante

                    xConsultarUltimoNroComprobantePorPtoVtaRespuesta = xlsp.consultarUltimoNroComprobantePorPtoVta(lsp_Auth, xConsultarUltimoNroComprobantePorPtoVtaSolicitud)
                    If xConsultarUltimoNroComprobantePorPtoVtaRespuesta Is Nothing Then
                    Else
                        If xConsultarUltimoNroComprobantePorPtoVtaRespuesta.errores IsNot Nothing Then
                            Me.lspCargarErroresReal(xConsultarUltimoNroComprobantePorPtoVtaRespuesta.errores, 0)
                        End If

                        ' The number converts through ToString back into the Integer, then into
                        ' the returned string.
                        nResultado = xConsultarUltimoNroComprobantePorPtoVtaRespuesta.nroComprobante.ToString
                    End If

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    Resultado = False
                End Try 'Invoke webservice

                ' A write failure here sets only strArchivoXMLError and does not change the
                ' returned number.
                If Me.ArchivoXMLRecibido <> "" Then
                    Try
                        Dim oXmlSerializer As New XmlSerializer(GetType(lspAFIP.ConsultarUltNroComprobantePorPtoVtaRespuesta))
                        Dim oFile As New StreamWriter(Me.ArchivoXMLRecibido)
                        oXmlSerializer.Serialize(oFile, xConsultarUltimoNroComprobantePorPtoVtaRespuesta)
                        oFile.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If
        End If

        Return nResultado

    End Function

End Class
