' Queries a remote service for packaging types and for the localities of a given CUIT, inside the
' Factura class. Each public method first applies a license rule and reads cpeVersion, then either
' hands off to its Friend cpe2 counterpart or makes the first-generation call itself. Every call
' follows the same path. It clears the error fields and cached responses, builds an Auth from cuit
' plus a stored token and sign, and calls the service through an optional proxy. It then stores
' the response in an x-prefixed field and loads any returned errors. When ArchivoXMLRecibido names
' a file, the response is then serialized there.
Imports System.IO
Imports System.Xml.Serialization

Partial Public Class Factura



#Region "propiedades privadas"


#End Region



#Region " Wrappers "

    ''' <summary>
    ''' Returns True once a response object arrives, even if that response carries errors; those
    ''' errors are loaded through cpeCargarErrores or cpeRealCargarErrores. False means a license,
    ''' version, credential, transport or empty-response failure, described by strUltimoMensajeError
    ''' and iUltimoNumeroError.
    ''' </summary>
    Public Function cpeConsultarTipoEmbalaje() As Boolean
        ' Both license entries are read, because Or does not short-circuit, and the empty Then
        ' lets licensed callers through. An unlicensed caller is stopped only in Fiscal mode, so
        ' in any other mode, such as Test, the call still reaches the service.
        If getLicenciaInfo(30, 0) = "SI" Or getLicenciaInfo(34, 0) = "SI" Then
        ElseIf Modo = modoFiscal.Fiscal Then
            strUltimoMensajeError = getLicenciaMal()
            Return False
        End If

        ' Versions 20 and 21 are served by the second-generation client. Versions 220, 221 and 240
        ' are refused. Any other value falls through to the first-generation call below.
        If cpeVersion = 20 Or cpeVersion = 21 Then
            Return cpe2ConsultarTipoEmbalaje()
        ElseIf cpeVersion = 220 Or cpeVersion = 221 Or cpeVersion = 240 Then
            ' Str pads positive numbers with a leading space, so version 220 gives "No corresponde
            ' a versión  220" with two spaces. iUltimoNumeroError is not set here and keeps
            ' whatever an earlier call left.
            strUltimoMensajeError = "No corresponde a versión " & Str(cpeVersion)
            Return False
        End If


        ' The reset comes only after the license and version checks, so the messages set by those
        ' early returns survive.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim bRetorno As Boolean
        bRetorno = True
        cpeErrorItemCantidad = 0
        ' Both the test and the production caches are cleared, so after this call neither holds a
        ' result from an earlier one.
        xcpeConsultarTiposEmbalajeRespuesta = Nothing
        xcpeRealConsultarTiposEmbalajeRespuesta = Nothing
        Dim iInicio As Integer = 0

        ' Test mode uses the CPETest classes and the test URL; every other mode takes the Else
        ' branch with the CPE classes and the production URL.
        If Modo = modoFiscal.Test Then

            Dim ocpeAuth As New WSAFIPFEC.CPETest.Auth
            ' CLng throws when cuit is empty or not numeric, for example "20-1234". That is
            ' reported as error 55 and skips both the request and the XML dump below.
            Try
                ocpeAuth.cuitRepresentada = CLng(cuit)
                ocpeAuth.token = cpetoken
                ocpeAuth.sign = cpesign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bRetorno = False
            End Try


            If bRetorno Then

                ' Declared outside the Try, so the Salir block can still serialize it after an
                ' exception or the early jump.
                Dim oRespuesta As WSAFIPFEC.CPETest.ConsultarTiposEmbalajeRespuesta = Nothing

                'Si hay respuesta
                Try
                    Dim ocpeService As New WSAFIPFEC.CPETest.CpeService
                    ocpeService.Url = cpeDireccionServicioTestURL

                    ' A proxy is attached only when a proxy user name is set; otherwise the
                    ' client's Proxy is left as constructed.
                    If ProxyUserName = "" Then
                    Else
                        ocpeService.Proxy = proxydatos()
                    End If

                    ' No Timeout is assigned for this query, unlike the localities queries, so the
                    ' client's own setting applies.
                    oRespuesta = ocpeService.consultarTiposEmbalaje(ocpeAuth)

                    ' Cached before the Nothing check, so the field is Nothing too when the
                    ' service returns nothing.
                    xcpeConsultarTiposEmbalajeRespuesta = oRespuesta
                    ' An empty response fails with no message and no error number. GoTo leaves the
                    ' Try but still reaches the XML dump.
                    If oRespuesta Is Nothing Then
                        bRetorno = False
                        GoTo Salir
                    End If

                    bRetorno = True
                    ' Errors reported by the service do not change bRetorno. The caller must check
                    ' the errors loaded here as well as the True result.
                    If oRespuesta.errores Is Nothing = False Then
                        cpeCargarErrores(oRespuesta.errores, 0)
                    End If

                Catch ex As Exception
                    ' Any exception from building the client or from the call, including network
                    ' and SOAP faults, becomes error 66 with its message.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bRetorno = False
                End Try


Salir:
                ' Runs after success, an empty response or a caught exception, and writes whatever
                ' oRespuesta holds at that point. StreamWriter replaces an existing file. A
                ' failure here only sets strArchivoXMLError and leaves the return value alone.
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim ms As New XmlSerializer(
                          GetType(WSAFIPFEC.CPETest.ConsultarTiposEmbalajeRespuesta))
                        Dim sw As StreamWriter = New StreamWriter(ArchivoXMLRecibido)
                        'serialize to file
                        ms.Serialize(sw, oRespuesta)
                        sw.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If

            End If

        Else


            ' The production branch repeats the test steps with the CPE classes,
            ' cpeDireccionServicioURL, the xcpeReal cache and cpeRealCargarErrores. Its label is
            ' Salir2, because labels must be unique within a method.
            Dim ocpeAuth As New WSAFIPFEC.CPE.Auth
            Try
                ocpeAuth.cuitRepresentada = CLng(cuit)
                ocpeAuth.token = cpetoken
                ocpeAuth.sign = cpesign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bRetorno = False
            End Try


            If bRetorno Then

                Dim oRespuesta As WSAFIPFEC.CPE.ConsultarTiposEmbalajeRespuesta = Nothing

                'Si hay respuesta
                Try
                    Dim ocpeService As New WSAFIPFEC.CPE.CpeService
                    ocpeService.Url = cpeDireccionServicioURL

                    If ProxyUserName = "" Then
                    Else
                        ocpeService.Proxy = proxydatos()
                    End If

                    oRespuesta = ocpeService.consultarTiposEmbalaje(ocpeAuth)

                    ' Stored before the Nothing check, for the same reason as in the test branch.
                    xcpeRealConsultarTiposEmbalajeRespuesta = oRespuesta
                    If oRespuesta Is Nothing Then
                        bRetorno = False
                        GoTo Salir2
                    End If

                    bRetorno = True
                    If oRespuesta.errores Is Nothing = False Then
                        ' bRetorno stays True; the errors go to the production error loader.
                        cpeRealCargarErrores(oRespuesta.errores, 0)
                    End If

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bRetorno = False
                End Try


Salir2:
                ' Same dump as the test branch, typed for the production response class.
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim ms As New XmlSerializer(
                          GetType(WSAFIPFEC.CPE.ConsultarTiposEmbalajeRespuesta))
                        Dim sw As StreamWriter = New StreamWriter(ArchivoXMLRecibido)
                        'serialize to file
                        ms.Serialize(sw, oRespuesta)
                        sw.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If

            End If

        End If


        Return bRetorno
    End Function

    ''' <summary>
    ''' Second-generation packaging query, called from cpeConsultarTipoEmbalaje for versions 20 and
    ''' 21; it runs no license or version check of its own. It authenticates with cpetoken and
    ''' cpesign and resets cpeErrorItemCantidad, the same fields the first-generation call uses. The
    ''' test and production split uses the CPE2TEST and CPE2 classes.
    ''' </summary>
    Friend Function cpe2ConsultarTipoEmbalaje() As Boolean
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim bRetorno As Boolean
        bRetorno = True
        cpeErrorItemCantidad = 0
        ' Only the second-generation caches are cleared. After a delegated call, the
        ' first-generation packaging fields still hold what an earlier call stored, because
        ' delegation happens before their reset.
        xcpe2ConsultarTiposEmbalajeRespuesta = Nothing
        xcpe2RealConsultarTiposEmbalajeRespuesta = Nothing
        Dim iInicio As Integer = 0

        If Modo = modoFiscal.Test Then

            Dim ocpeAuth As New WSAFIPFEC.CPE2TEST.Auth
            ' A non-numeric cuit ends the call here with error 55; no request is sent and no file
            ' is written.
            Try
                ocpeAuth.cuitRepresentada = CLng(cuit)
                ocpeAuth.token = cpetoken
                ocpeAuth.sign = cpesign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bRetorno = False
            End Try


            If bRetorno Then

                Dim oRespuesta As WSAFIPFEC.CPE2TEST.ConsultarTiposEmbalajeRespuesta = Nothing

                'Si hay respuesta
                Try
                    Dim ocpeService As New WSAFIPFEC.CPE2TEST.CpeService
                    ' Uses the second-generation test endpoint, not cpeDireccionServicioTestURL.
                    ocpeService.Url = cpe2DireccionServicioTestURL

                    If ProxyUserName = "" Then
                    Else
                        ocpeService.Proxy = proxydatos()
                    End If

                    oRespuesta = ocpeService.consultarTiposEmbalaje(ocpeAuth)

                    ' Cached before the Nothing check, so an empty response leaves this field
                    ' Nothing and bRetorno False, with no message.
                    xcpe2ConsultarTiposEmbalajeRespuesta = oRespuesta
                    If oRespuesta Is Nothing Then
                        bRetorno = False
                        GoTo Salir
                    End If

                    bRetorno = True
                    If oRespuesta.errores Is Nothing = False Then
                        ' Service errors go to cpe2CargarErrores while bRetorno stays True.
                        cpe2CargarErrores(oRespuesta.errores, 0)
                    End If

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bRetorno = False
                End Try


Salir:
                ' Written after any outcome of the call, including an exception; a file error only
                ' sets strArchivoXMLError.
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim ms As New XmlSerializer(
                          GetType(WSAFIPFEC.CPE2TEST.ConsultarTiposEmbalajeRespuesta))
                        Dim sw As StreamWriter = New StreamWriter(ArchivoXMLRecibido)
                        'serialize to file
                        ms.Serialize(sw, oRespuesta)
                        sw.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If

            End If

        Else


            ' Production branch: CPE2 classes, cpe2DireccionServicioURL, the xcpe2Real cache and
            ' cpe2RealCargarErrores, with Salir2 as its exit label.
            Dim ocpeAuth As New WSAFIPFEC.CPE2.Auth

            Try
                ocpeAuth.cuitRepresentada = CLng(cuit)
                ocpeAuth.token = cpetoken
                ocpeAuth.sign = cpesign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bRetorno = False
            End Try


            If bRetorno Then

                Dim oRespuesta As WSAFIPFEC.CPE2.ConsultarTiposEmbalajeRespuesta = Nothing

                'Si hay respuesta
                Try
                    Dim ocpeService As New WSAFIPFEC.CPE2.CpeService
                    ocpeService.Url = cpe2DireccionServicioURL

                    If ProxyUserName = "" Then
                    Else
                        ocpeService.Proxy = proxydatos()
                    End If

                    oRespuesta = ocpeService.consultarTiposEmbalaje(ocpeAuth)

                    ' Stored before the Nothing check, matching the test branch.
                    xcpe2RealConsultarTiposEmbalajeRespuesta = oRespuesta
                    If oRespuesta Is Nothing Then
                        bRetorno = False
                        GoTo Salir2
                    End If

                    bRetorno = True
                    If oRespuesta.errores Is Nothing = False Then
                        cpe2RealCargarErrores(oRespuesta.errores, 0)
                    End If

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bRetorno = False
                End Try


Salir2:
                ' Serializes the production response, which is Nothing when the service returned
                ' none or the call threw.
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim ms As New XmlSerializer(
                          GetType(WSAFIPFEC.CPE2.ConsultarTiposEmbalajeRespuesta))
                        Dim sw As StreamWriter = New StreamWriter(ArchivoXMLRecibido)
                        'serialize to file
                        ms.Serialize(sw, oRespuesta)
                        sw.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If

            End If

        End If


        Return bRetorno
    End Function

    ''' <summary>
    ''' Sends cCuit as the request's cuit, while the caller's own cuit goes into Auth. The license
    ''' rule matches the packaging query, and versions 20 and 21 hand off to the second-generation
    ''' method. No version is refused here, so 220, 221 and 240 run the first-generation call.
    ''' </summary>
    Public Function cpeconsultarLocalidadesProductor(ByVal cCuit As String) As Boolean

        If getLicenciaInfo(30, 0) = "SI" Or getLicenciaInfo(34, 0) = "SI" Then
        ElseIf Modo = modoFiscal.Fiscal Then
            strUltimoMensajeError = getLicenciaMal()
            Return False
        End If


        If cpeVersion = 20 Or cpeVersion = 21 Then
            Return cpe2consultarLocalidadesProductor(cCuit)
        End If

        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim bRetorno As Boolean
        bRetorno = True
        cpeErrorItemCantidad = 0
        ' The response is written straight into these fields rather than into a local, so these
        ' fields are also what gets serialized at Salir and Salir2.
        xcpeConsultarLocalidadesProductorRespuesta = Nothing
        xcpeRealConsultarLocalidadesProductorRespuesta = Nothing
        Dim iInicio As Integer = 0

        If Modo = modoFiscal.Test Then

            Dim ocpeAuth As New WSAFIPFEC.CPETest.Auth
            Try
                ocpeAuth.cuitRepresentada = CLng(cuit)
                ocpeAuth.token = cpetoken
                ocpeAuth.sign = cpesign

            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bRetorno = False
            End Try


            If bRetorno Then

                Dim cpeSolicitud As New WSAFIPFEC.CPETest.ConsultarLocalidadesProductorSolicitud
                ' An empty cCuit is sent as 0 rather than rejected: "" becomes "0" and CLng gives
                ' 0. cCuit is ByVal, so the caller's string is not changed.
                If cCuit = "" Then
                    cCuit = "0"
                End If
                Try
                    ' This conversion is inside the service Try, so a non-numeric cCuit such as
                    ' "abc" is reported as error 66, not 55. The dump still runs with the field
                    ' Nothing.
                    cpeSolicitud.cuit = CLng(cCuit)

                    Dim ocpeService As New WSAFIPFEC.CPETest.CpeService
                    ocpeService.Url = cpeDireccionServicioTestURL

                    If ProxyUserName = "" Then
                    Else
                        ocpeService.Proxy = proxydatos()
                    End If

                    ' A TimeOut of 0 leaves the client's timeout as it is; any other value is
                    ' passed through unchanged.
                    If TimeOut = 0 Then
                    Else
                        ocpeService.Timeout = TimeOut
                    End If

                    xcpeConsultarLocalidadesProductorRespuesta = ocpeService.consultarLocalidadesProductor(ocpeAuth, cpeSolicitud)
                    ' An empty response gives False with no message and still goes through the XML
                    ' dump.
                    If xcpeConsultarLocalidadesProductorRespuesta Is Nothing Then
                        bRetorno = False
                        GoTo Salir
                    End If
                    bRetorno = True
                    If xcpeConsultarLocalidadesProductorRespuesta.errores Is Nothing = False Then
                        ' bRetorno stays True; the caller reads the loaded errors to learn what
                        ' the service rejected.
                        cpeCargarErrores(xcpeConsultarLocalidadesProductorRespuesta.errores, 0)
                    End If


                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bRetorno = False
                End Try


Salir:
                ' Writes the cached field, which is Nothing after an empty response or a failure
                ' before the call returned.
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim ms As New XmlSerializer(
                          GetType(WSAFIPFEC.CPETest.ConsultarLocalidadesProductorRespuesta))
                        Dim sw As StreamWriter = New StreamWriter(ArchivoXMLRecibido)
                        'serialize to file
                        ms.Serialize(sw, xcpeConsultarLocalidadesProductorRespuesta)
                        sw.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If

            End If


        Else


            ' Production branch: CPE classes, cpeDireccionServicioURL, the xcpeReal field and
            ' cpeRealCargarErrores, with exit label Salir2.
            Dim ocpeAuth As New WSAFIPFEC.CPE.Auth
            Try
                ocpeAuth.cuitRepresentada = CLng(cuit)
                ocpeAuth.token = cpetoken
                ocpeAuth.sign = cpesign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bRetorno = False
            End Try


            If bRetorno Then

                Dim cpeSolicitud As New WSAFIPFEC.CPE.ConsultarLocalidadesProductorSolicitud
                ' Same empty-to-0 rule as the test branch, applied independently.
                If cCuit = "" Then
                    cCuit = "0"
                End If
                Try
                    cpeSolicitud.cuit = CLng(cCuit)

                    Dim ocpeService As New WSAFIPFEC.CPE.CpeService
                    ocpeService.Url = cpeDireccionServicioURL

                    If ProxyUserName = "" Then
                    Else
                        ocpeService.Proxy = proxydatos()
                    End If

                    If TimeOut = 0 Then
                    Else
                        ocpeService.Timeout = TimeOut
                    End If

                    ' A Nothing result leaves this field Nothing, which is what the dump at Salir2
                    ' then receives.
                    xcpeRealConsultarLocalidadesProductorRespuesta = ocpeService.consultarLocalidadesProductor(ocpeAuth, cpeSolicitud)
                    If xcpeRealConsultarLocalidadesProductorRespuesta Is Nothing Then
                        bRetorno = False
                        GoTo Salir2
                    End If
                    bRetorno = True
                    If xcpeRealConsultarLocalidadesProductorRespuesta.errores Is Nothing = False Then
                        cpeRealCargarErrores(xcpeRealConsultarLocalidadesProductorRespuesta.errores, 0)
                    End If


                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bRetorno = False
                End Try


Salir2:
                ' Same dump as the test branch, typed for the production response class.
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim ms As New XmlSerializer(
                          GetType(WSAFIPFEC.CPE.ConsultarLocalidadesProductorRespuesta))
                        Dim sw As StreamWriter = New StreamWriter(ArchivoXMLRecibido)
                        'serialize to file
                        ms.Serialize(sw, xcpeRealConsultarLocalidadesProductorRespuesta)
                        sw.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If

            End If

        End If


        Return bRetorno

    End Function

    ''' <summary>
    ''' Second-generation localities query, called by cpeconsultarLocalidadesProductor for versions
    ''' 20 and 21, without further license or version checks. Unlike the second-generation packaging
    ''' query, it authenticates with cpe2token and cpe2sign and resets cpe2ErrorItemCantidad. The
    ''' request building, timeout rule and empty-cCuit handling match the first-generation method.
    ''' </summary>
    Friend Function cpe2consultarLocalidadesProductor(ByVal cCuit As String) As Boolean
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim bRetorno As Boolean
        bRetorno = True
        cpe2ErrorItemCantidad = 0
        xcpe2ConsultarLocalidadesProductorRespuesta = Nothing
        ' Only the second-generation caches are cleared; the first-generation localities fields
        ' keep their earlier contents.
        xcpe2RealConsultarLocalidadesProductorRespuesta = Nothing
        Dim iInicio As Integer = 0

        If Modo = modoFiscal.Test Then

            Dim ocpeAuth As New WSAFIPFEC.CPE2TEST.Auth
            Try
                ' Credentials come from the cpe2 fields here, so they must be set before a version
                ' 20 or 21 localities query.
                ocpeAuth.cuitRepresentada = CLng(cuit)
                ocpeAuth.token = cpe2token
                ocpeAuth.sign = cpe2sign

            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bRetorno = False
            End Try


            If bRetorno Then

                Dim cpe2Solicitud As New WSAFIPFEC.CPE2TEST.ConsultarLocalidadesProductorSolicitud
                ' An empty cCuit becomes 0. A conversion failure, like any service failure, is
                ' reported as error 66.
                If cCuit = "" Then
                    cCuit = "0"
                End If
                Try
                    cpe2Solicitud.cuit = CLng(cCuit)

                    Dim ocpeService As New WSAFIPFEC.CPE2TEST.CpeService
                    ocpeService.Url = cpe2DireccionServicioTestURL

                    If ProxyUserName = "" Then
                    Else
                        ocpeService.Proxy = proxydatos()
                    End If

                    If TimeOut = 0 Then
                    Else
                        ocpeService.Timeout = TimeOut
                    End If

                    ' Response cached directly in the test field, then checked for Nothing.
                    xcpe2ConsultarLocalidadesProductorRespuesta = ocpeService.consultarLocalidadesProductor(ocpeAuth, cpe2Solicitud)
                    If xcpe2ConsultarLocalidadesProductorRespuesta Is Nothing Then
                        bRetorno = False
                        GoTo Salir
                    End If
                    bRetorno = True
                    If xcpe2ConsultarLocalidadesProductorRespuesta.errores Is Nothing = False Then
                        ' Errors go to cpe2CargarErrores; bRetorno stays True.
                        cpe2CargarErrores(xcpe2ConsultarLocalidadesProductorRespuesta.errores, 0)
                    End If


                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bRetorno = False
                End Try


Salir:
                ' Dumps the test response after any outcome; a file failure only sets
                ' strArchivoXMLError.
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim ms As New XmlSerializer(
                          GetType(WSAFIPFEC.CPE2TEST.ConsultarLocalidadesProductorRespuesta))
                        Dim sw As StreamWriter = New StreamWriter(ArchivoXMLRecibido)
                        'serialize to file
                        ms.Serialize(sw, xcpe2ConsultarLocalidadesProductorRespuesta)
                        sw.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If

            End If


        Else


            ' Production branch: CPE2 classes, cpe2DireccionServicioURL, the xcpe2Real field and
            ' cpe2RealCargarErrores, with exit label Salir2.
            Dim ocpeAuth As New WSAFIPFEC.CPE2.Auth
            Try
                ocpeAuth.cuitRepresentada = CLng(cuit)
                ocpeAuth.token = cpe2token
                ocpeAuth.sign = cpe2sign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bRetorno = False
            End Try


            If bRetorno Then

                Dim cpe2Solicitud As New WSAFIPFEC.CPE2.ConsultarLocalidadesProductorSolicitud
                If cCuit = "" Then
                    cCuit = "0"
                End If
                Try
                    cpe2Solicitud.cuit = CLng(cCuit)

                    Dim ocpeService As New WSAFIPFEC.CPE2.CpeService
                    ocpeService.Url = cpe2DireccionServicioURL

                    If ProxyUserName = "" Then
                    Else
                        ocpeService.Proxy = proxydatos()
                    End If

                    If TimeOut = 0 Then
                    Else
                        ocpeService.Timeout = TimeOut
                    End If

                    ' An empty response leaves this field Nothing and the method returns False
                    ' with no message.
                    xcpe2RealConsultarLocalidadesProductorRespuesta = ocpeService.consultarLocalidadesProductor(ocpeAuth, cpe2Solicitud)
                    If xcpe2RealConsultarLocalidadesProductorRespuesta Is Nothing Then
                        bRetorno = False
                        GoTo Salir2
                    End If
                    bRetorno = True
                    If xcpe2RealConsultarLocalidadesProductorRespuesta.errores Is Nothing = False Then
                        cpe2RealCargarErrores(xcpe2RealConsultarLocalidadesProductorRespuesta.errores, 0)
                    End If


                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bRetorno = False
                End Try


Salir2:
                ' Same dump, typed for the CPE2 production response.
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim ms As New XmlSerializer(
                          GetType(WSAFIPFEC.CPE2.ConsultarLocalidadesProductorRespuesta))
                        Dim sw As StreamWriter = New StreamWriter(ArchivoXMLRecibido)
                        'serialize to file
                        ms.Serialize(sw, xcpe2RealConsultarLocalidadesProductorRespuesta)
                        sw.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If

            End If

        End If

        ' True only when a response object arrived; errors the service returned do not change it.
        Return bRetorno
    End Function


#End Region


End Class
