' Queries the grain-transport service for its catalogue of grain types and its catalogue of
' measurement units, returning True when a response object arrives. Each public method first
' checks the license, then uses cpeVersion to delegate to the matching cpe2 method, reject the
' version, or call the first-generation service itself. Every path then follows the same sequence:
' reset the shared error fields and response slots, build an Auth from cuit and the stored token
' and sign, call the test or production endpoint according to Modo, store the response in a
' class-level field, load any returned errors, and optionally dump the response as XML to
' ArchivoXMLRecibido. Callers read the catalogue and its errors from those shared fields rather
' than from the Boolean.
Imports System.Math
Imports System.Web
Imports MySql.Data.MySqlClient
Imports System.IO
Imports System.Security.Cryptography
Imports System.Net.Mail
Imports System.ServiceModel
Imports System.Xml.XPath
Imports System.Xml.Serialization
Imports System.Web.Mail
Imports QRCoder


Partial Public Class Factura

    ''' <summary>
    ''' Returns True only when the service answered with a non-null response. A response that
    ''' carries errores still returns True, so callers must also inspect the errors loaded by
    ''' cpeCargarErrores or cpeRealCargarErrores.
    ''' </summary>
    Public Function cpeConsultaTipoGrano() As Boolean
        ' Either license entry returning "SI" lets the call through. Without one, only Fiscal mode
        ' is blocked, so any other Modo still reaches the service.
        If getLicenciaInfo(30, 0) = "SI" Or getLicenciaInfo(34, 0) = "SI" Then
            'permitir
        Else
            If Modo = modoFiscal.Fiscal Then
                strUltimoMensajeError = getLicenciaMal()
                Return False
            End If
        End If
        ' Versions 20 and 21 go to the second-generation service, which resets its own error
        ' state. None of the code below runs in that case.
        If cpeVersion = 20 Or cpeVersion = 21 Then
            Return cpe2ConsultaTipoGrano()
        End If
        ' These versions are refused outright. For example, cpeVersion 221 leaves the message "No
        ' corresponde a versión  221", with the extra space that Str puts before a positive
        ' number. Any version not listed here falls through to the first-generation service.
        If cpeVersion = 220 Or cpeVersion = 221 Or cpeVersion = 240 Then
            strUltimoMensajeError = "No corresponde a versión " + Str(cpeVersion)
            Return False
        End If
        ' Cleared only after the early returns, so a license or version rejection keeps the
        ' message set above and leaves earlier response fields and the error number untouched.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0

        Dim bTodoOK As Boolean = True

        cpeErrorItemCantidad = 0
        ' Both the test and production slots are cleared so that after the call only the slot
        ' matching Modo can hold a response, and a stale one from a previous call cannot be
        ' mistaken for a new result.
        xcpeConsultarTiposGranoRespuesta = Nothing
        xcpeRealConsultarTiposGranoRespuesta = Nothing
        Dim iParchado As Integer = 0

        ' Test mode uses the CPETest proxy types and the test URL. Every other Modo value, Fiscal
        ' included, takes the production branch below.
        If Modo = modoFiscal.Test Then

            '50
            Dim xAuth As New WSAFIPFEC.CPETest.Auth()

            '51
            Try
                ' CLng throws for a cuit that is empty, non-numeric (for example, containing
                ' dashes) or beyond the Long range. That case is reported as error 55 and skips
                ' the service call entirely.
                xAuth.cuitRepresentada = CLng(cuit)
                xAuth.token = cpetoken
                xAuth.sign = cpesign

            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bTodoOK = False
            End Try

            If bTodoOK Then

                '60
                Dim RT As WSAFIPFEC.CPETest.ConsultarTiposGranoRespuesta = Nothing
                '61
                Try
                    Dim xCpeService As New WSAFIPFEC.CPETest.CpeService()
                    xCpeService.Url = cpeDireccionServicioTestURL
                    ' A proxy from proxydatos is attached only when ProxyUserName is set;
                    ' otherwise the client keeps its default proxy settings.
                    If ProxyUserName = "" Then
                    Else
                        xCpeService.Proxy = proxydatos()
                    End If
                    ' Any network, SOAP or authentication failure thrown here lands in the Catch
                    ' below as error 66, carrying the exception text.
                    RT = xCpeService.consultarTiposGrano(xAuth)
                    'El valor de retorno se debe guardar en una variable global
                    xcpeConsultarTiposGranoRespuesta = RT

                    ' A Nothing response counts as failure but sets no message. A response with
                    ' errores counts as success, and its errors are loaded with 0 as the second
                    ' argument.
                    If RT Is Nothing Then
                        bTodoOK = False
                    Else
                        bTodoOK = True
                        If RT.errores Is Nothing Then
                        Else
                            cpeCargarErrores(RT.errores, 0)
                        End If
                    End If

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bTodoOK = False
                End Try
                '61.99

                '62
                If ArchivoXMLRecibido = "" Then
                Else
                    ' The dump runs whenever a file path is set, even after the call failed, so RT
                    ' may still be Nothing here. Problems writing the file go to
                    ' strArchivoXMLError and never change the Boolean result.
                    Try

                        Dim xSerializacion As XmlSerializer
                        ' The serializer is built for the declared test response type, matching
                        ' RT; each branch builds its own because the test and production types
                        ' differ.
                        xSerializacion = New XmlSerializer(GetType(WSAFIPFEC.CPETest.ConsultarTiposGranoRespuesta))
                        ' A StreamWriter opened with only a path overwrites any existing file, so
                        ' the file keeps just the latest response.
                        Dim xFile_ As New System.IO.StreamWriter(ArchivoXMLRecibido)
                        xSerializacion.Serialize(xFile_, RT)
                        xFile_.Close()

                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try

                End If

            End If

        Else

            '80
            Dim xAuth As New WSAFIPFEC.CPE.Auth()

            '81
            Try
                ' The production branch mirrors the test branch step for step, including error
                ' numbers 55 and 66. Only the Auth and service types, the URL field, the response
                ' slot and the error loader differ.
                xAuth.cuitRepresentada = CLng(cuit)
                xAuth.token = cpetoken
                xAuth.sign = cpesign

            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bTodoOK = False
            End Try

            If bTodoOK Then

                '90
                Dim RT As WSAFIPFEC.CPE.ConsultarTiposGranoRespuesta = Nothing
                '91
                Try

                    Dim xCpeService As New WSAFIPFEC.CPE.CpeService()
                    ' Reads the production endpoint from cpeDireccionServicioURL; the test URL
                    ' field is not consulted in this branch.
                    xCpeService.Url = cpeDireccionServicioURL
                    If ProxyUserName = "" Then
                    Else
                        xCpeService.Proxy = proxydatos()
                    End If
                    RT = xCpeService.consultarTiposGrano(xAuth)
                    ' Stored in the production slot, the counterpart to
                    ' xcpeConsultarTiposGranoRespuesta used by the test branch.
                    xcpeRealConsultarTiposGranoRespuesta = RT

                    If RT Is Nothing Then
                        bTodoOK = False
                    Else
                        bTodoOK = True
                        If RT.errores Is Nothing Then
                        Else
                            ' Production errors go through cpeRealCargarErrores, which takes the
                            ' production response's errores.
                            cpeRealCargarErrores(RT.errores, 0)
                        End If
                    End If

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bTodoOK = False
                End Try
                '91.99

                '62
                If ArchivoXMLRecibido = "" Then
                Else
                    Try

                        Dim xSerializacion As XmlSerializer
                        ' Uses the production response type so the serializer matches RT's
                        ' declared type in this branch.
                        xSerializacion = New XmlSerializer(GetType(WSAFIPFEC.CPE.ConsultarTiposGranoRespuesta))
                        Dim xFile_ As New System.IO.StreamWriter(ArchivoXMLRecibido)
                        xSerializacion.Serialize(xFile_, RT)
                        xFile_.Close()

                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try

                End If

            End If

        End If

        ' Only the service outcome decides this value. Errors inside a response and XML dump
        ' failures do not affect it.
        Return bTodoOK

    End Function

    ''' <summary>
    ''' Second-generation counterpart, reached when cpeVersion is 20 or 21. It performs no license
    ''' or version check itself; the public method does those before delegating.
    ''' </summary>
    Friend Function cpe2ConsultaTipoGrano() As Boolean
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0

        Dim bTodoOK As Boolean = True

        ' Resets the second-generation error counter and both cpe2 response slots, leaving the
        ' first-generation fields as they were.
        cpe2ErrorItemCantidad = 0
        xcpe2ConsultarTiposGranoRespuesta = Nothing
        xcpe2RealConsultarTiposGranoRespuesta = Nothing
        Dim iParchado As Integer = 0

        If Modo = modoFiscal.Test Then

            '50
            Dim xAuth As New WSAFIPFEC.CPE2TEST.Auth()

            '51
            Try
                xAuth.cuitRepresentada = CLng(cuit)
                ' Credentials come from cpe2token and cpe2sign, a separate pair from cpetoken and
                ' cpesign.
                xAuth.token = cpe2token
                xAuth.sign = cpe2sign

            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bTodoOK = False
            End Try

            If bTodoOK Then

                '60
                Dim RT As WSAFIPFEC.CPE2TEST.ConsultarTiposGranoRespuesta = Nothing
                '61
                Try
                    Dim xCpeService As New WSAFIPFEC.CPE2TEST.CpeService()
                    ' The test endpoint for this service is read from
                    ' cpe2DireccionServicioTestURL, not from the first-generation test URL.
                    xCpeService.Url = cpe2DireccionServicioTestURL
                    If ProxyUserName = "" Then
                    Else
                        xCpeService.Proxy = proxydatos()
                    End If
                    RT = xCpeService.consultarTiposGrano(xAuth)
                    'El valor de retorno se debe guardar en una variable global
                    xcpe2ConsultarTiposGranoRespuesta = RT

                    If RT Is Nothing Then
                        bTodoOK = False
                    Else
                        bTodoOK = True
                        If RT.errores Is Nothing Then
                        Else
                            ' Errors are loaded through cpe2CargarErrores, which takes the
                            ' CPE2TEST response's errores.
                            cpe2CargarErrores(RT.errores, 0)
                        End If
                    End If

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bTodoOK = False
                End Try
                '61.99

                '62
                If ArchivoXMLRecibido = "" Then
                Else
                    ' Same dump rule as the first-generation path: it runs whenever a path is set,
                    ' writes whatever RT holds, and reports failures only through
                    ' strArchivoXMLError.
                    Try

                        Dim xSerializacion As XmlSerializer
                        xSerializacion = New XmlSerializer(GetType(WSAFIPFEC.CPE2TEST.ConsultarTiposGranoRespuesta))
                        Dim xFile_ As New System.IO.StreamWriter(ArchivoXMLRecibido)
                        xSerializacion.Serialize(xFile_, RT)
                        xFile_.Close()

                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try

                End If

            End If

        Else

            '80
            Dim xAuth As New WSAFIPFEC.CPE2.Auth()

            '81
            Try
                xAuth.cuitRepresentada = CLng(cuit)
                xAuth.token = cpe2token
                xAuth.sign = cpe2sign

            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bTodoOK = False
            End Try

            If bTodoOK Then

                '90
                Dim RT As WSAFIPFEC.CPE2.ConsultarTiposGranoRespuesta = Nothing
                '91
                Try

                    Dim xCpeService As New WSAFIPFEC.CPE2.CpeService()
                    ' Production endpoint for the second-generation service, read from
                    ' cpe2DireccionServicioURL.
                    xCpeService.Url = cpe2DireccionServicioURL
                    If ProxyUserName = "" Then
                    Else
                        xCpeService.Proxy = proxydatos()
                    End If
                    RT = xCpeService.consultarTiposGrano(xAuth)
                    ' Callers in production mode read the grain list from
                    ' xcpe2RealConsultarTiposGranoRespuesta after this call.
                    xcpe2RealConsultarTiposGranoRespuesta = RT

                    If RT Is Nothing Then
                        bTodoOK = False
                    Else
                        bTodoOK = True
                        If RT.errores Is Nothing Then
                        Else
                            ' Production errors for this service are loaded through
                            ' cpe2RealCargarErrores.
                            cpe2RealCargarErrores(RT.errores, 0)
                        End If
                    End If

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bTodoOK = False
                End Try
                '91.99

                '62
                If ArchivoXMLRecibido = "" Then
                Else
                    Try

                        Dim xSerializacion As XmlSerializer
                        xSerializacion = New XmlSerializer(GetType(WSAFIPFEC.CPE2.ConsultarTiposGranoRespuesta))
                        Dim xFile_ As New System.IO.StreamWriter(ArchivoXMLRecibido)
                        xSerializacion.Serialize(xFile_, RT)
                        xFile_.Close()

                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try

                End If

            End If

        End If

        ' False means the Auth could not be built, the call threw, or the response was Nothing.
        ' Returned errores alone leave it True.
        Return bTodoOK

    End Function

    ''' <summary>
    ''' Same flow as cpeConsultaTipoGrano but asks for the measurement-unit catalogue. The license
    ''' gate and version routing are identical, so a change to one usually belongs in both.
    ''' </summary>
    Public Function cpeConsultarUnidadesMedida() As Boolean
        If getLicenciaInfo(30, 0) = "SI" Or getLicenciaInfo(34, 0) = "SI" Then
            'permitir
        Else
            If Modo = modoFiscal.Fiscal Then
                strUltimoMensajeError = getLicenciaMal()
                Return False
            End If
        End If
        ' Versions 20 and 21 are handled entirely by cpe2ConsultarUnidadesMedida, which clears its
        ' own state.
        If cpeVersion = 20 Or cpeVersion = 21 Then
            Return cpe2ConsultarUnidadesMedida()
        End If
        ' Versions 220, 221 and 240 are rejected with the version number in the message; any other
        ' value continues below.
        If cpeVersion = 220 Or cpeVersion = 221 Or cpeVersion = 240 Then
            strUltimoMensajeError = "No corresponde a versión " + Str(cpeVersion)
            Return False
        End If
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0

        Dim bTodoOK As Boolean = True

        ' Resetting the counter and both response slots ensures that a failed call leaves no unit
        ' list from an earlier call visible to the caller.
        cpeErrorItemCantidad = 0
        xcpeConsultarUnidadesMedidaRespuesta = Nothing
        xcpeRealConsultarUnidadesMedidaRespuesta = Nothing
        Dim iParchado As Integer = 0

        If Modo = modoFiscal.Test Then

            '50
            Dim xAuth As New WSAFIPFEC.CPETest.Auth()

            '51
            Try
                ' A cuit that CLng cannot convert gives error 55 and no request is sent.
                xAuth.cuitRepresentada = CLng(cuit)
                xAuth.token = cpetoken
                xAuth.sign = cpesign

            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bTodoOK = False
            End Try

            If bTodoOK Then

                '60
                Dim RT As WSAFIPFEC.CPETest.ConsultarUnidadesMedidaRespuesta = Nothing
                '61
                Try
                    Dim xCpeService As New WSAFIPFEC.CPETest.CpeService()
                    xCpeService.Url = cpeDireccionServicioTestURL
                    If ProxyUserName = "" Then
                    Else
                        xCpeService.Proxy = proxydatos()
                    End If
                    ' The returned response lands in xcpeConsultarUnidadesMedidaRespuesta, the
                    ' field test-mode callers read the unit list from.
                    RT = xCpeService.consultarUnidadesMedida(xAuth)
                    'El valor de retorno se debe guardar en una variable global
                    xcpeConsultarUnidadesMedidaRespuesta = RT

                    If RT Is Nothing Then
                        bTodoOK = False
                    Else
                        bTodoOK = True
                        If RT.errores Is Nothing Then
                        Else
                            cpeCargarErrores(RT.errores, 0)
                        End If
                    End If

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bTodoOK = False
                End Try
                '61.99

                '62
                If ArchivoXMLRecibido = "" Then
                Else
                    ' The XML file is written only when ArchivoXMLRecibido is not empty, and it
                    ' replaces any previous contents.
                    Try

                        Dim xSerializacion As XmlSerializer
                        xSerializacion = New XmlSerializer(GetType(WSAFIPFEC.CPETest.ConsultarUnidadesMedidaRespuesta))
                        Dim xFile_ As New System.IO.StreamWriter(ArchivoXMLRecibido)
                        xSerializacion.Serialize(xFile_, RT)
                        xFile_.Close()

                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try

                End If

            End If

        Else

            '80
            Dim xAuth As New WSAFIPFEC.CPE.Auth()

            '81
            Try
                xAuth.cuitRepresentada = CLng(cuit)
                xAuth.token = cpetoken
                xAuth.sign = cpesign

            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bTodoOK = False
            End Try

            If bTodoOK Then

                '90
                Dim RT As WSAFIPFEC.CPE.ConsultarUnidadesMedidaRespuesta = Nothing
                '91
                Try

                    Dim xCpeService As New WSAFIPFEC.CPE.CpeService()
                    ' In production, the unit query uses the same cpeDireccionServicioURL endpoint
                    ' as the grain-type query.
                    xCpeService.Url = cpeDireccionServicioURL
                    If ProxyUserName = "" Then
                    Else
                        xCpeService.Proxy = proxydatos()
                    End If
                    RT = xCpeService.consultarUnidadesMedida(xAuth)
                    ' Production responses are kept apart from test responses in
                    ' xcpeRealConsultarUnidadesMedidaRespuesta.
                    xcpeRealConsultarUnidadesMedidaRespuesta = RT

                    If RT Is Nothing Then
                        bTodoOK = False
                    Else
                        bTodoOK = True
                        If RT.errores Is Nothing Then
                        Else
                            cpeRealCargarErrores(RT.errores, 0)
                        End If
                    End If

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bTodoOK = False
                End Try
                '91.99

                '62
                If ArchivoXMLRecibido = "" Then
                Else
                    Try

                        Dim xSerializacion As XmlSerializer
                        xSerializacion = New XmlSerializer(GetType(WSAFIPFEC.CPE.ConsultarUnidadesMedidaRespuesta))
                        Dim xFile_ As New System.IO.StreamWriter(ArchivoXMLRecibido)
                        xSerializacion.Serialize(xFile_, RT)
                        xFile_.Close()

                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try

                End If

            End If

        End If

        Return bTodoOK

    End Function

    ''' <summary>
    ''' Second-generation units query, reached when cpeVersion is 20 or 21. The license and version
    ''' checks have already run in cpeConsultarUnidadesMedida.
    ''' </summary>
    Friend Function cpe2ConsultarUnidadesMedida() As Boolean
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0

        Dim bTodoOK As Boolean = True

        ' Resets cpeErrorItemCantidad and clears both cpe2 unit response slots before any request
        ' is made.
        cpeErrorItemCantidad = 0
        xcpe2ConsultarUnidadesMedidaRespuesta = Nothing
        xcpe2RealConsultarUnidadesMedidaRespuesta = Nothing
        Dim iParchado As Integer = 0

        If Modo = modoFiscal.Test Then

            '50
            Dim xAuth As New WSAFIPFEC.CPE2TEST.Auth()

            '51
            Try
                xAuth.cuitRepresentada = CLng(cuit)
                xAuth.token = cpetoken
                xAuth.sign = cpesign

            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bTodoOK = False
            End Try

            If bTodoOK Then

                '60
                Dim RT As WSAFIPFEC.CPE2TEST.ConsultarUnidadesMedidaRespuesta = Nothing
                '61
                Try
                    Dim xCpeService As New WSAFIPFEC.CPE2TEST.CpeService()
                    ' The test endpoint comes from cpe2DireccionServicioTestURL, shared with
                    ' cpe2ConsultaTipoGrano.
                    xCpeService.Url = cpe2DireccionServicioTestURL
                    If ProxyUserName = "" Then
                    Else
                        xCpeService.Proxy = proxydatos()
                    End If
                    RT = xCpeService.consultarUnidadesMedida(xAuth)
                    'El valor de retorno se debe guardar en una variable global
                    xcpe2ConsultarUnidadesMedidaRespuesta = RT

                    If RT Is Nothing Then
                        bTodoOK = False
                    Else
                        bTodoOK = True
                        If RT.errores Is Nothing Then
                        Else
                            ' Errors in a non-null response are loaded through cpe2CargarErrores,
                            ' and the method still returns True.
                            cpe2CargarErrores(RT.errores, 0)
                        End If
                    End If

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bTodoOK = False
                End Try
                '61.99

                '62
                If ArchivoXMLRecibido = "" Then
                Else
                    ' The dump serializes with the CPE2TEST type to match RT's declared type in
                    ' this branch.
                    Try

                        Dim xSerializacion As XmlSerializer
                        xSerializacion = New XmlSerializer(GetType(WSAFIPFEC.CPE2TEST.ConsultarUnidadesMedidaRespuesta))
                        Dim xFile_ As New System.IO.StreamWriter(ArchivoXMLRecibido)
                        xSerializacion.Serialize(xFile_, RT)
                        xFile_.Close()

                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try

                End If

            End If

        Else

            '80
            Dim xAuth As New WSAFIPFEC.CPE2.Auth()

            '81
            Try
                xAuth.cuitRepresentada = CLng(cuit)
                xAuth.token = cpetoken
                xAuth.sign = cpesign

            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bTodoOK = False
            End Try

            If bTodoOK Then

                '90
                Dim RT As WSAFIPFEC.CPE2.ConsultarUnidadesMedidaRespuesta = Nothing
                '91
                Try

                    Dim xCpeService As New WSAFIPFEC.CPE2.CpeService()
                    ' The production endpoint comes from cpe2DireccionServicioURL, shared with
                    ' cpe2ConsultaTipoGrano.
                    xCpeService.Url = cpe2DireccionServicioURL
                    If ProxyUserName = "" Then
                    Else
                        xCpeService.Proxy = proxydatos()
                    End If
                    RT = xCpeService.consultarUnidadesMedida(xAuth)
                    ' Production-mode callers read the unit list from
                    ' xcpe2RealConsultarUnidadesMedidaRespuesta.
                    xcpe2RealConsultarUnidadesMedidaRespuesta = RT

                    If RT Is Nothing Then
                        bTodoOK = False
                    Else
                        bTodoOK = True
                        If RT.errores Is Nothing Then
                        Else
                            ' Production errors are loaded through cpe2RealCargarErrores.
                            cpe2RealCargarErrores(RT.errores, 0)
                        End If
                    End If

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bTodoOK = False
                End Try
                '91.99

                '62
                If ArchivoXMLRecibido = "" Then
                Else
                    Try

                        Dim xSerializacion As XmlSerializer
                        xSerializacion = New XmlSerializer(GetType(WSAFIPFEC.CPE2.ConsultarUnidadesMedidaRespuesta))
                        Dim xFile_ As New System.IO.StreamWriter(ArchivoXMLRecibido)
                        xSerializacion.Serialize(xFile_, RT)
                        xFile_.Close()

                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try

                End If

            End If

        End If

        ' The result reflects only whether a response arrived; XML dump failures surface solely in
        ' strArchivoXMLError.
        Return bTodoOK

    End Function

End Class
