' Queries the CPE web service for the list of provinces and for the localities of one province,
' keeps each raw response in a Factura field, and reports success as a Boolean. The two Public
' entry points first check licence data, refusing Fiscal mode unless one of two licence entries
' reads "SI", and then hand off to their Friend cpe2 counterparts when cpeVersion is 20 or 21.
' Each routine clears the shared error state and uses Modo to choose the test or production proxy
' types and URL. It authenticates with cuit plus the token and sign for its generation, calls the
' service, and passes any returned errors to the matching loader. It can also write the response
' as XML to ArchivoXMLRecibido.
Option Strict Off
Option Explicit On

Imports System
Imports System.Xml
Imports System.Xml.Serialization
Imports System.IO

Partial Public Class Factura

    'cpe

    'cpe2

    'cpe

    'cpe2

    Public Function cpeConsultarLocalidadProvincia(ByVal nCodigoProvincia As Integer) As Boolean

        ' Or does not short-circuit in Visual Basic, so both licence lookups run every time. When
        ' either one returns "SI" nothing is restricted. Otherwise only Fiscal mode is refused,
        ' and every other mode carries on.
        If getLicenciaInfo(30, 0) = "SI" Or getLicenciaInfo(34, 0) = "SI" Then
            'factura electrónica incluido
        Else
            'factura electrónica solo homologación
            If Modo = modoFiscal.Fiscal Then
                ' On refusal, iUltimoNumeroError keeps its earlier value and no response field is
                ' cleared, because the reset further down has not run yet.
                strUltimoMensajeError = getLicenciaMal()
                Return (False)
            End If
        End If

        'v34.00
        If cpeVersion = 20 Or cpeVersion = 21 Then
            ' Versions 20 and 21 go to the second-generation routine, which does its own reset and
            ' uses cpe2token and cpe2sign. That routine does not repeat the licence check above,
            ' so the check applies only when entry is through this Public method.
            Return cpe2ConsultarLocalidadProvincia(nCodigoProvincia)
        End If

        ' Error state is cleared only after the licence and version checks. After a False return,
        ' strUltimoMensajeError holds either the licence message or a message from this call.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim seguirProcesando As Boolean = True
        ' The counter is zeroed here and not touched again in this method, so any later change
        ' comes from the error loaders called below.
        cpeErrorItemCantidad = 0

        ' Both the test and production fields are cleared. Afterwards at most the one matching
        ' Modo holds a response, and it stays Nothing if authentication or the call fails.
        xcpeConsultarLocalidadesPorProvincia = Nothing
        xcpeRealConsultarLocalidadesPorProvincia = Nothing

        ' Never changed in this method, so every error load below uses index 0.
        Dim nIndiceCAE As Integer = 0

        '------------------------------------------------------

        If Modo = modoFiscal.Test Then

            'Asocio el nuevo autenticador
            Dim autenticar As New WSAFIPFEC.CPETest.Auth
            '----------------------------------
            'incializo el objeto
            Try
                ' These assignments fill the generated Auth object. The Try turns any exception
                ' here into error 55 and marks the call as failed, so the GoTo below skips the
                ' service call.
                autenticar.cuitRepresentada = cuit
                autenticar.token = cpetoken
                autenticar.sign = cpesign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                seguirProcesando = False
            End Try

            ' Jumping to L1191 skips the request, the call and the XML dump. An authentication
            ' failure therefore returns False, leaves xcpeConsultarLocalidadesPorProvincia as
            ' Nothing and writes no file.
            If seguirProcesando = False Then GoTo L1191

            '----------------------------------

            Dim solicitud As New WSAFIPFEC.CPETest.ConsultarLocalidadesPorProvinciaSolicitud
            'solicitud
            solicitud.codProvincia = nCodigoProvincia
            '--------------------------------------------------------
            'Defino un resultado, ejecuto el método y obtengo el resultado.
            Dim resultado As WSAFIPFEC.CPETest.ConsultarLocalidadesPorProvinciaRespuesta = Nothing
            '----------------------------------
            'Defino el Servicio de Autorizaciones
            Dim servicio As WSAFIPFEC.CPETest.CpeService
            ' Any exception from building the client, setting the proxy or the remote call lands
            ' in the Catch as error 66.
            Try
                'inicializo Proxy en caso de ser necesario.
                servicio = New WSAFIPFEC.CPETest.CpeService
                ' Test mode always sets the endpoint from cpeDireccionServicioTestURL, so that
                ' field must hold a usable URL before this method is called.
                servicio.Url = cpeDireccionServicioTestURL
                ' An empty ProxyUserName leaves the client's proxy as it is. Any other value
                ' installs whatever proxydatos returns, so the proxy choice depends on the user
                ' name alone.
                If ProxyUserName = "" Then
                Else
                    servicio.Proxy = proxydatos()
                End If
                ' The request carries only the province code. nCodigoProvincia is sent exactly as
                ' given, with no range check in this method.
                resultado = servicio.consultarLocalidadesPorProvincia(autenticar, solicitud)
                ' The response is stored before it is inspected, so callers can read it even when
                ' it lists service errors.
                xcpeConsultarLocalidadesPorProvincia = resultado
                '-------------------------------
                If resultado Is Nothing Then
                    seguirProcesando = False
                Else
                    seguirProcesando = True
                    'proceso los errores si es que los hubiera
                    If resultado.errores IsNot Nothing Then
                        ' A response that lists errors still counts as success: seguirProcesando
                        ' stays True, and the errors are handed to cpeCargarErrores at index 0.
                        cpeCargarErrores(resultado.errores, nIndiceCAE)
                    End If
                    '-------------------------------
                End If
            Catch ex As Exception
                ' The exception text becomes the message and 66 replaces the error number. The
                ' response field is Nothing unless the exception came after the response was
                ' stored, for example while errors were being loaded.
                strUltimoMensajeError = ex.Message
                iUltimoNumeroError = 66
                seguirProcesando = False
            End Try

            'v1.02.08 serializo el XML recibido.
            If ArchivoXMLRecibido <> "" Then
                ' The dump runs whenever a path is set, whether the call succeeded or failed. A
                ' failure here sets only strArchivoXMLError and never changes the Boolean result.
                Try
                    ' The serializer is built for the test response type. The production branch
                    ' uses the CPE type, and the two cannot be swapped.
                    Dim serializadorXML As New XmlSerializer(GetType(WSAFIPFEC.CPETest.ConsultarLocalidadesPorProvinciaRespuesta))
                    ' A StreamWriter opened with only a path overwrites an existing file, so each
                    ' query replaces the previous dump at the same path.
                    Dim escritorXML As New StreamWriter(ArchivoXMLRecibido)
                    serializadorXML.Serialize(escritorXML, resultado)
                    escritorXML.Close()
                Catch ex As Exception
                    strArchivoXMLError = ex.Message
                End Try

            End If
' Target of the authentication-failure jump in the test branch. Control then falls through to the
' common return with seguirProcesando False.
L1191:
            '----------------------------------------
        Else

            ' Every mode other than Test, not just Fiscal, uses the production proxy types,
            ' cpeDireccionServicioURL and the Real result field.
            Dim autenticar As New WSAFIPFEC.CPE.Auth
            '----------------------------------
            'incializo el objeto
            Try
                autenticar.cuitRepresentada = cuit
                autenticar.token = cpetoken
                autenticar.sign = cpesign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                seguirProcesando = False
            End Try
            '----------------------------------

            If seguirProcesando = False Then GoTo L1192

            ' Same request shape as the test branch, but the type comes from the production
            ' namespace. It is a distinct generated type from the test one.
            Dim solicitud As New WSAFIPFEC.CPE.ConsultarLocalidadesPorProvinciaSolicitud
            'solicitud
            solicitud.codProvincia = nCodigoProvincia
            '--------------------------------------------------------
            'Defino un resultado, ejecuto el método y obtengo el resultado.
            Dim resultado As WSAFIPFEC.CPE.ConsultarLocalidadesPorProvinciaRespuesta = Nothing
            '----------------------------------
            'Defino el Servicio de Autorizaciones
            Dim servicio As WSAFIPFEC.CPE.CpeService
            ' As in the test branch, any exception in building the client, setting the proxy or
            ' calling the service becomes error 66.
            Try
                'inicializo Proxy en caso de ser necesario.
                servicio = New WSAFIPFEC.CPE.CpeService
                servicio.Url = cpeDireccionServicioURL
                If ProxyUserName = "" Then
                Else
                    servicio.Proxy = proxydatos()
                End If
                resultado = servicio.consultarLocalidadesPorProvincia(autenticar, solicitud)
                ' Production responses go to the Real field, kept apart from the test field, and
                ' both were cleared at the start.
                xcpeRealConsultarLocalidadesPorProvincia = resultado
                '-------------------------------
                If resultado Is Nothing Then
                    seguirProcesando = False
                Else
                    seguirProcesando = True
                    'proceso los errores si es que los hubiera
                    If resultado.errores IsNot Nothing Then
                        ' Production errors go to cpeRealCargarErrores rather than
                        ' cpeCargarErrores, so each mode loads its errors through its own loader.
                        cpeRealCargarErrores(resultado.errores, nIndiceCAE)
                    End If
                    '-------------------------------
                End If
            Catch ex As Exception
                strUltimoMensajeError = ex.Message
                iUltimoNumeroError = 66
                seguirProcesando = False
            End Try

            'v1.02.08 serializo el XML recibido.
            If ArchivoXMLRecibido <> "" Then
                ' Same dump rules as the test branch: it runs after success or failure, and any
                ' error here is recorded only in strArchivoXMLError.
                Try
                    Dim serializadorXML As New XmlSerializer(GetType(WSAFIPFEC.CPE.ConsultarLocalidadesPorProvinciaRespuesta))
                    Dim escritorXML As New StreamWriter(ArchivoXMLRecibido)
                    serializadorXML.Serialize(escritorXML, resultado)
                    escritorXML.Close()
                Catch ex As Exception
                    strArchivoXMLError = ex.Message
                End Try

            End If
' Target of the production authentication-failure jump. Reaching it that way returns False without
' a call or a file.
L1192:
            '----------------------------------------

        End If
        ' True means a non-Nothing response arrived without an exception, even if that response
        ' listed service errors. False covers an authentication failure, an exception during the
        ' call or an empty response.
        Return (seguirProcesando)

    End Function

    ''' <summary>
    ''' Second-generation locality query, selected for cpeVersion 20 or 21. It follows the same
    ''' steps with the CPE2TEST and CPE2 namespaces, the cpe2 credentials, URLs, result fields and
    ''' error loaders, and it does no licence check of its own.
    ''' </summary>
    Friend Function cpe2ConsultarLocalidadProvincia(ByVal nCodigoProvincia As Integer) As Boolean

        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim seguirProcesando As Boolean = True
        ' cpe2ErrorItemCantidad is a different counter from cpeErrorItemCantidad, and only this
        ' second-generation one is zeroed here.
        cpe2ErrorItemCantidad = 0

        ' Only the cpe2 fields are cleared, so the first-generation locality fields keep whatever
        ' an earlier call left in them.
        xcpe2ConsultarLocalidadesPorProvincia = Nothing
        xcpe2RealConsultarLocalidadesPorProvincia = Nothing

        Dim nIndiceCAE As Integer = 0

        '------------------------------------------------------

        If Modo = modoFiscal.Test Then

            'Asocio el nuevo autenticador
            Dim autenticar As New WSAFIPFEC.CPE2TEST.Auth
            '----------------------------------
            'incializo el objeto
            Try
                ' cuit is shared with the first generation, while the token and sign come from the
                ' cpe2 pair.
                autenticar.cuitRepresentada = cuit
                autenticar.token = cpe2token
                autenticar.sign = cpe2sign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                seguirProcesando = False
            End Try

            ' Labels are scoped to their method in Visual Basic, so this L1191 does not clash with
            ' the same label in the other methods.
            If seguirProcesando = False Then GoTo L1191

            '----------------------------------

            Dim solicitud As New WSAFIPFEC.CPE2TEST.ConsultarLocalidadesPorProvinciaSolicitud
            'solicitud
            solicitud.codProvincia = nCodigoProvincia
            '--------------------------------------------------------
            'Defino un resultado, ejecuto el método y obtengo el resultado.
            Dim resultado As WSAFIPFEC.CPE2TEST.ConsultarLocalidadesPorProvinciaRespuesta = Nothing
            '----------------------------------
            'Defino el Servicio de Autorizaciones
            Dim servicio As WSAFIPFEC.CPE2TEST.CpeService
            Try
                'inicializo Proxy en caso de ser necesario.
                servicio = New WSAFIPFEC.CPE2TEST.CpeService
                ' The test endpoint for this generation comes from cpe2DireccionServicioTestURL.
                servicio.Url = cpe2DireccionServicioTestURL
                If ProxyUserName = "" Then
                Else
                    servicio.Proxy = proxydatos()
                End If
                resultado = servicio.consultarLocalidadesPorProvincia(autenticar, solicitud)
                ' Stored in the cpe2 test field before errors are checked, just like the first
                ' generation.
                xcpe2ConsultarLocalidadesPorProvincia = resultado
                '-------------------------------
                If resultado Is Nothing Then
                    seguirProcesando = False
                Else
                    seguirProcesando = True
                    'proceso los errores si es que los hubiera
                    If resultado.errores IsNot Nothing Then
                        ' Test-mode errors of this generation go to cpe2CargarErrores, again at
                        ' index 0.
                        cpe2CargarErrores(resultado.errores, nIndiceCAE)
                    End If
                    '-------------------------------
                End If
            Catch ex As Exception
                ' Same convention as the first generation: error 66, the exception text as the
                ' message, and a False result.
                strUltimoMensajeError = ex.Message
                iUltimoNumeroError = 66
                seguirProcesando = False
            End Try

            'v1.02.08 serializo el XML recibido.
            If ArchivoXMLRecibido <> "" Then
                Try
                    ' The serializer is built for the CPE2TEST response type. The file path is the
                    ' same ArchivoXMLRecibido used by the first generation.
                    Dim serializadorXML As New XmlSerializer(GetType(WSAFIPFEC.CPE2TEST.ConsultarLocalidadesPorProvinciaRespuesta))
                    Dim escritorXML As New StreamWriter(ArchivoXMLRecibido)
                    serializadorXML.Serialize(escritorXML, resultado)
                    escritorXML.Close()
                Catch ex As Exception
                    strArchivoXMLError = ex.Message
                End Try

            End If
L1191:
            '----------------------------------------
        Else

            ' Non-Test modes use the CPE2 namespace together with the cpe2 production credentials
            ' and URL.
            Dim autenticar As New WSAFIPFEC.CPE2.Auth
            '----------------------------------
            'incializo el objeto
            Try
                autenticar.cuitRepresentada = cuit
                autenticar.token = cpe2token
                autenticar.sign = cpe2sign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                seguirProcesando = False
            End Try
            '----------------------------------

            If seguirProcesando = False Then GoTo L1192

            Dim solicitud As New WSAFIPFEC.CPE2.ConsultarLocalidadesPorProvinciaSolicitud
            'solicitud
            solicitud.codProvincia = nCodigoProvincia
            '--------------------------------------------------------
            'Defino un resultado, ejecuto el método y obtengo el resultado.
            Dim resultado As WSAFIPFEC.CPE2.ConsultarLocalidadesPorProvinciaRespuesta = Nothing
            '----------------------------------
            'Defino el Servicio de Autorizaciones
            Dim servicio As WSAFIPFEC.CPE2.CpeService
            Try
                'inicializo Proxy en caso de ser necesario.
                servicio = New WSAFIPFEC.CPE2.CpeService
                ' The production endpoint for this generation comes from cpe2DireccionServicioURL.
                servicio.Url = cpe2DireccionServicioURL
                If ProxyUserName = "" Then
                Else
                    servicio.Proxy = proxydatos()
                End If
                resultado = servicio.consultarLocalidadesPorProvincia(autenticar, solicitud)
                ' Stored in the Real cpe2 field whether or not the response lists errors.
                xcpe2RealConsultarLocalidadesPorProvincia = resultado
                '-------------------------------
                If resultado Is Nothing Then
                    seguirProcesando = False
                Else
                    seguirProcesando = True
                    'proceso los errores si es que los hubiera
                    If resultado.errores IsNot Nothing Then
                        ' Production errors of this generation go to cpe2RealCargarErrores.
                        cpe2RealCargarErrores(resultado.errores, nIndiceCAE)
                    End If
                    '-------------------------------
                End If
            Catch ex As Exception
                strUltimoMensajeError = ex.Message
                iUltimoNumeroError = 66
                seguirProcesando = False
            End Try

            'v1.02.08 serializo el XML recibido.
            If ArchivoXMLRecibido <> "" Then
                Try
                    ' The serializer matches the CPE2 production response type.
                    Dim serializadorXML As New XmlSerializer(GetType(WSAFIPFEC.CPE2.ConsultarLocalidadesPorProvinciaRespuesta))
                    Dim escritorXML As New StreamWriter(ArchivoXMLRecibido)
                    serializadorXML.Serialize(escritorXML, resultado)
                    escritorXML.Close()
                Catch ex As Exception
                    strArchivoXMLError = ex.Message
                End Try

            End If
L1192:
            '----------------------------------------

        End If
        ' Same meaning as the first-generation result: True for any non-Nothing response, even one
        ' that lists errors.
        Return (seguirProcesando)

    End Function

    ''' <summary>
    ''' Province list query, with the same licence check, version hand-off and result rules as the
    ''' locality query. The service call takes only the authenticator and no request object.
    ''' </summary>
    Public Function cpeConsultarProvincia() As Boolean

        If getLicenciaInfo(30, 0) = "SI" Or getLicenciaInfo(34, 0) = "SI" Then
            'factura electrónica incluido
        Else
            'factura electrónica solo homologación
            If Modo = modoFiscal.Fiscal Then
                strUltimoMensajeError = getLicenciaMal()
                Return (False)
            End If
        End If

        'v34.00
        If cpeVersion = 20 Or cpeVersion = 21 Then
            ' For versions 20 and 21, control passes to cpe2ConsultarProvincia before any state in
            ' this method is reset.
            Return cpe2ConsultarProvincia()
        End If

        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim seguirProcesando As Boolean = True
        cpeErrorItemCantidad = 0

        ' Province results use their own pair of fields, separate from the locality ones, so a
        ' province query leaves an earlier locality response in place.
        xcpeConsultarProvinciasRespuesta = Nothing
        xcpeRealConsultarProvinciasRespuesta = Nothing

        ' Never changed here, so errors from this query are loaded at index 0.
        Dim nIndiceCAE As Integer = 0

        '------------------------------------------------------
        If Modo = modoFiscal.Test Then

            'Asocio el nuevo autenticador
            Dim autenticar As New WSAFIPFEC.CPETest.Auth
            '----------------------------------
            'incializo el objeto
            Try
                autenticar.cuitRepresentada = cuit
                autenticar.token = cpetoken
                autenticar.sign = cpesign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                seguirProcesando = False
            End Try

            ' An authentication failure jumps straight to the return, leaving
            ' xcpeConsultarProvinciasRespuesta as Nothing and writing no file.
            If seguirProcesando = False Then GoTo L1191

            '----------------------------------
            '--------------------------------------------------------
            'Defino un resultado, ejecuto el método y obtengo el resultado.
            Dim resultado As WSAFIPFEC.CPETest.ConsultarProvinciasRespuesta = Nothing
            '----------------------------------
            'Defino el Servicio de Autorizaciones
            Dim servicio As WSAFIPFEC.CPETest.CpeService
            Try
                'inicializo Proxy en caso de ser necesario.
                servicio = New WSAFIPFEC.CPETest.CpeService
                servicio.Url = cpeDireccionServicioTestURL
                If ProxyUserName = "" Then
                Else
                    servicio.Proxy = proxydatos()
                End If
                ' consultarProvincias sends only the credentials, with no request object.
                resultado = servicio.consultarProvincias(autenticar)
                xcpeConsultarProvinciasRespuesta = resultado
                '-------------------------------
                If resultado Is Nothing Then
                    seguirProcesando = False
                Else
                    seguirProcesando = True
                    'proceso los errores si es que los hubiera
                    If resultado.errores IsNot Nothing Then
                        ' Errors go through the same cpeCargarErrores used by the locality query,
                        ' at index 0.
                        cpeCargarErrores(resultado.errores, nIndiceCAE)
                    End If
                    '-------------------------------
                End If
            Catch ex As Exception
                ' Same error 66 convention as the locality query.
                strUltimoMensajeError = ex.Message
                iUltimoNumeroError = 66
                seguirProcesando = False
            End Try

            'v1.02.08 serializo el XML recibido.
            If ArchivoXMLRecibido <> "" Then
                Try
                    ' The serializer is built for the province response type, not the locality
                    ' one.
                    Dim serializadorXML As New XmlSerializer(GetType(WSAFIPFEC.CPETest.ConsultarProvinciasRespuesta))
                    Dim escritorXML As New StreamWriter(ArchivoXMLRecibido)
                    serializadorXML.Serialize(escritorXML, resultado)
                    escritorXML.Close()
                Catch ex As Exception
                    strArchivoXMLError = ex.Message
                End Try

            End If
L1191:
            '----------------------------------------

        Else

            ' Production branch for every mode other than Test.
            Dim autenticar As New WSAFIPFEC.CPE.Auth
            '----------------------------------
            'incializo el objeto
            Try
                autenticar.cuitRepresentada = cuit
                autenticar.token = cpetoken
                autenticar.sign = cpesign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                seguirProcesando = False
            End Try

            '----------------------------------

            If seguirProcesando = False Then GoTo L1192

            '--------------------------------------------------------
            'Defino un resultado, ejecuto el método y obtengo el resultado.
            Dim resultado As WSAFIPFEC.CPE.ConsultarProvinciasRespuesta = Nothing
            '----------------------------------
            'Defino el Servicio de Autorizaciones
            Dim servicio As WSAFIPFEC.CPE.CpeService
            Try
                'inicializo Proxy en caso de ser necesario.
                servicio = New WSAFIPFEC.CPE.CpeService
                ' The production endpoint comes from cpeDireccionServicioURL, as in the locality
                ' query.
                servicio.Url = cpeDireccionServicioURL
                If ProxyUserName = "" Then
                Else
                    servicio.Proxy = proxydatos()
                End If
                resultado = servicio.consultarProvincias(autenticar)
                ' The production province response is kept in its Real field.
                xcpeRealConsultarProvinciasRespuesta = resultado
                '-------------------------------
                If resultado Is Nothing Then
                    seguirProcesando = False
                Else
                    seguirProcesando = True
                    'proceso los errores si es que los hubiera
                    If resultado.errores IsNot Nothing Then
                        ' Production errors go to cpeRealCargarErrores, at index 0.
                        cpeRealCargarErrores(resultado.errores, nIndiceCAE)
                    End If
                    '-------------------------------
                End If
            Catch ex As Exception

                strUltimoMensajeError = ex.Message
                iUltimoNumeroError = 66
                seguirProcesando = False

            End Try

            'v1.02.08 serializo el XML recibido.
            If ArchivoXMLRecibido <> "" Then
                Try
                    ' The serializer type matches the production province response.
                    Dim serializadorXML As New XmlSerializer(GetType(WSAFIPFEC.CPE.ConsultarProvinciasRespuesta))
                    Dim escritorXML As New StreamWriter(ArchivoXMLRecibido)
                    serializadorXML.Serialize(escritorXML, resultado)
                    escritorXML.Close()
                Catch ex As Exception
                    strArchivoXMLError = ex.Message
                End Try

            End If
' Target of the production authentication-failure jump.
L1192:
            '----------------------------------------

        End If
        ' True whenever a non-Nothing province response came back without an exception, errors
        ' included.
        Return (seguirProcesando)

    End Function

    ''' <summary>
    ''' Second-generation province query, reached from cpeConsultarProvincia for cpeVersion 20 or
    ''' 21. It does no licence check and uses only the cpe2 credentials, URLs, fields and loaders.
    ''' </summary>
    Friend Function cpe2ConsultarProvincia() As Boolean

        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim seguirProcesando As Boolean = True
        cpe2ErrorItemCantidad = 0

        ' Only the cpe2 province fields are cleared here.
        xcpe2ConsultarProvinciasRespuesta = Nothing
        xcpe2RealConsultarProvinciasRespuesta = Nothing

        Dim nIndiceCAE As Integer = 0

        '------------------------------------------------------
        If Modo = modoFiscal.Test Then

            'Asocio el nuevo autenticador
            Dim autenticar As New WSAFIPFEC.CPE2TEST.Auth
            '----------------------------------
            'incializo el objeto
            Try
                ' Uses the cpe2 token and sign pair with the shared cuit.
                autenticar.cuitRepresentada = cuit
                autenticar.token = cpe2token
                autenticar.sign = cpe2sign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                seguirProcesando = False
            End Try

            If seguirProcesando = False Then GoTo L1191

            '----------------------------------
            '--------------------------------------------------------
            'Defino un resultado, ejecuto el método y obtengo el resultado.
            Dim resultado As WSAFIPFEC.CPE2TEST.ConsultarProvinciasRespuesta = Nothing
            '----------------------------------
            'Defino el Servicio de Autorizaciones
            Dim servicio As WSAFIPFEC.CPE2TEST.CpeService
            Try
                'inicializo Proxy en caso de ser necesario.
                servicio = New WSAFIPFEC.CPE2TEST.CpeService
                ' The test endpoint comes from cpe2DireccionServicioTestURL.
                servicio.Url = cpe2DireccionServicioTestURL
                If ProxyUserName = "" Then
                Else
                    servicio.Proxy = proxydatos()
                End If
                ' Only the credentials are sent, as in the first-generation province call.
                resultado = servicio.consultarProvincias(autenticar)
                xcpe2ConsultarProvinciasRespuesta = resultado
                '-------------------------------
                If resultado Is Nothing Then
                    seguirProcesando = False
                Else
                    seguirProcesando = True
                    'proceso los errores si es que los hubiera
                    If resultado.errores IsNot Nothing Then
                        ' Test-mode errors go to cpe2CargarErrores at index 0.
                        cpe2CargarErrores(resultado.errores, nIndiceCAE)
                    End If
                    '-------------------------------
                End If
            Catch ex As Exception
                strUltimoMensajeError = ex.Message
                iUltimoNumeroError = 66
                seguirProcesando = False
            End Try

            'v1.02.08 serializo el XML recibido.
            If ArchivoXMLRecibido <> "" Then
                Try
                    ' The serializer is built for the CPE2TEST province response type.
                    Dim serializadorXML As New XmlSerializer(GetType(WSAFIPFEC.CPE2TEST.ConsultarProvinciasRespuesta))
                    Dim escritorXML As New StreamWriter(ArchivoXMLRecibido)
                    serializadorXML.Serialize(escritorXML, resultado)
                    escritorXML.Close()
                Catch ex As Exception
                    strArchivoXMLError = ex.Message
                End Try

            End If
L1191:
            '----------------------------------------

        Else

            ' Non-Test modes use the CPE2 namespace with cpe2 credentials.
            Dim autenticar As New WSAFIPFEC.CPE2.Auth
            '----------------------------------
            'incializo el objeto
            Try
                autenticar.cuitRepresentada = cuit
                autenticar.token = cpe2token
                autenticar.sign = cpe2sign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                seguirProcesando = False
            End Try

            '----------------------------------

            If seguirProcesando = False Then GoTo L1192

            '--------------------------------------------------------
            'Defino un resultado, ejecuto el método y obtengo el resultado.
            Dim resultado As WSAFIPFEC.CPE2.ConsultarProvinciasRespuesta = Nothing
            '----------------------------------
            'Defino el Servicio de Autorizaciones
            Dim servicio As WSAFIPFEC.CPE2.CpeService
            Try
                'inicializo Proxy en caso de ser necesario.
                servicio = New WSAFIPFEC.CPE2.CpeService
                ' The production endpoint comes from cpe2DireccionServicioURL.
                servicio.Url = cpe2DireccionServicioURL
                If ProxyUserName = "" Then
                Else
                    servicio.Proxy = proxydatos()
                End If
                resultado = servicio.consultarProvincias(autenticar)
                ' Stored in the Real cpe2 province field before errors are checked.
                xcpe2RealConsultarProvinciasRespuesta = resultado
                '-------------------------------
                If resultado Is Nothing Then
                    seguirProcesando = False
                Else
                    seguirProcesando = True
                    'proceso los errores si es que los hubiera
                    If resultado.errores IsNot Nothing Then
                        ' Production errors of this generation go to cpe2RealCargarErrores.
                        cpe2RealCargarErrores(resultado.errores, nIndiceCAE)
                    End If
                    '-------------------------------
                End If
            Catch ex As Exception

                strUltimoMensajeError = ex.Message
                iUltimoNumeroError = 66
                seguirProcesando = False

            End Try

            'v1.02.08 serializo el XML recibido.
            If ArchivoXMLRecibido <> "" Then
                Try
                    ' The serializer matches the CPE2 production province response type.
                    Dim serializadorXML As New XmlSerializer(GetType(WSAFIPFEC.CPE2.ConsultarProvinciasRespuesta))
                    Dim escritorXML As New StreamWriter(ArchivoXMLRecibido)
                    serializadorXML.Serialize(escritorXML, resultado)
                    escritorXML.Close()
                Catch ex As Exception
                    strArchivoXMLError = ex.Message
                End Try

            End If
L1192:
            '----------------------------------------

        End If
        ' Same result rule as the other routines: True for a non-Nothing response received without
        ' an exception.
        Return (seguirProcesando)

    End Function

End Class
