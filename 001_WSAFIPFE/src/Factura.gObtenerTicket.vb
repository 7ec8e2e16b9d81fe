' Requests access tickets from the AFIP login service for each web service this Factura class
' uses, with one method per service, and caches each ticket's token, sign, generation time and
' expiration time in that service's own fields. Every method follows the same path. It clears the
' last request and response XML, checks that service's license (skipped in Test mode), and picks
' the homologation login address or, in Fiscal mode, a configured one. It then copies the proxy
' settings and calls ticket.ObtenerLoginTicketResponse. The outcome goes to the shared
' iUltimoNumeroError and strUltimoMensajeError and to a per-service validity flag: 0 means
' success, 1 an exception, 5 a license failure, and any other value is the ticket's own error
' number. The XML strings, Identificador and the error fields are shared by all these methods, so
' they describe only the most recent call of any of them.
Imports System.Runtime.InteropServices
Imports WSAFIPFEC
Imports System.Security.Cryptography.X509Certificates
Imports System.Xml
Imports MySql.Data.MySqlClient
Imports Google.GData.Client
Imports Google.GData.Spreadsheets
Imports System.Web.Script.Serialization

Partial Public Class Factura


#Region "Acciones Privadas de la clase Factura"


#Region "Obtener Ticket de Acceso"

    ''' <summary>
    ''' Gets the ticket for fxNombreServicio and stores it in fxtoken, fxsign, tfxTicketHora and
    ''' tfxTicketHoraVencimiento. Either the CAE or the CAEA license is enough. Returns True only
    ''' when the login call raised no exception and reported error number 0.
    ''' </summary>
    Friend Function fxObtenerTicket() As Boolean
        ' Cleared first so that, if the login call throws, callers see empty request and response
        ' XML rather than the XML left by an earlier call to any ticket method.
        strUltimaRespuestaXML = ""
        strUltimoPedidoXML = ""
        strUltimoPedidoFirmadoXML = ""

        ' Reset to "0" before the login and passed to ObtenerLoginTicketResponse. It takes the
        ' ticket's UniqueId only after a successful login, so a failed call leaves "0" here unless
        ' the call itself writes it.
        Identificador = "0"

        ' Assigning to the function name sets the return value. Starting at False means every path
        ' except the success branch returns False.
        fxObtenerTicket = False

        ' VB gives And precedence over Or, so this reads ((CAE Or CAEA) And date valid) Or Test
        ' mode, and Test mode ignores the licenses. And and Or evaluate both sides, so
        ' LicenciaFechaValida still runs in Test mode. Example: CAE False, CAEA True and a valid
        ' date give True; both licenses False in Fiscal mode give False and lead to the error 5
        ' branch.
        If (fxLicenciaValidaCAE = True Or fxLicenciaValidaCAEA = True) And LicenciaFechaValida(Now.Date) = True _
            Or Modo = modoFiscal.Test Then
            '-----------------------------------------------------------------------
            Dim MiSolicitudAcceso As ticket
            '-----------------------------------------------------------------------
            Dim dWSAAURL As String = "https://wsaahomo.afip.gov.ar/ws/services/LoginCms?WSDL"

            ' Any mode other than Fiscal, including Test, keeps the homologation login address.
            ' Only Fiscal mode uses the configured DireccionServicio.
            If Modo = modoFiscal.Fiscal Then
                dWSAAURL = DireccionServicio
            End If
            ' A new ticket object is created on each call, so proxy settings and error fields from
            ' an earlier call's object are not reused.
            MiSolicitudAcceso = New ticket
            ' Proxy settings are copied only when ProxyUserName is non-empty. With an empty user
            ' name none of them reach the ticket, ProxyHost and ProxyPort included, and the ticket
            ' keeps whatever it has by default.
            If ProxyUserName = "" Then

            Else
                MiSolicitudAcceso.ProxyDomain = ProxyDomain
                MiSolicitudAcceso.ProxyHost = ProxyHost
                MiSolicitudAcceso.ProxyPort = ProxyPort
                MiSolicitudAcceso.ProxyUserName = ProxyUserName
                MiSolicitudAcceso.ProxyUserPassword = ProxyUserPassword
            End If
            '-----------------------------------------------------------------------
            Dim servicio As String = fxNombreServicio
            '-----------------------------------------------------------------------
            Try
                Dim loginTicketResponse As String
                ' This is the only network step. It uses the certificate described by
                ' RutaArchivoCertificado, iTipoRutaArchivoCertificado, ArchivoCertificadoPassword
                ' and ArchivoCertificadoTipo, and returns the response as a string. A failure
                ' either throws, which is caught below as error 1, or is reported through
                ' lastErrorNumero.
                loginTicketResponse = MiSolicitudAcceso.ObtenerLoginTicketResponse(servicio, dWSAAURL, RutaArchivoCertificado, Modo, Identificador, ArchivoError, iTipoRutaArchivoCertificado, ArchivoCertificadoPassword, ArchivoCertificadoTipo)
                '-----------------------------------------------------------------------
                strUltimoPedidoXML = MiSolicitudAcceso.UltimoPedidoXML.OuterXml
                ' The request, the signed request and the response are all saved before
                ' lastErrorNumero is checked, so they stay available for diagnosis even when the
                ' login reports an error.
                strUltimoPedidoFirmadoXML = MiSolicitudAcceso.UltimoPedidoFirmadoXML
                strUltimaRespuestaXML = loginTicketResponse

                ' Copied whether or not the login succeeded, so the certificate's vto value is
                ' refreshed on every attempt that does not throw.
                strArchivoCertificadoVto = MiSolicitudAcceso.vto

                ' The ticket's error number 0 is the only success test; the response string is not
                ' inspected here.
                If MiSolicitudAcceso.lastErrorNumero = 0 Then
                    ' On success, Identificador, the token, the sign and both times are
                    ' overwritten together, so the fx fields always describe one and the same
                    ' ticket.
                    Identificador = MiSolicitudAcceso.UniqueId.ToString
                    fxtoken = MiSolicitudAcceso.Token
                    fxsign = MiSolicitudAcceso.Sign
                    tfxTicketHora = MiSolicitudAcceso.GenerationTime
                    tfxTicketHoraVencimiento = MiSolicitudAcceso.ExpirationTime

                    ' Clears any message left by an earlier failure, so a caller can rely on the
                    ' error fields alone after a successful login.
                    strUltimoMensajeError = ""
                    iUltimoNumeroError = 0
                    fxObtenerTicket = True
                Else
                    ' On a reported error the fx token, sign and times are left untouched and
                    ' still hold the previous ticket, if any. Only the return value and
                    ' bfxTicketValido show that the login failed.
                    strUltimoMensajeError = MiSolicitudAcceso.lastErrorMensaje
                    iUltimoNumeroError = MiSolicitudAcceso.lastErrorNumero
                End If

            Catch excepcionAutenticacion As Exception
                ' Any exception thrown in the Try block becomes error 1 with the exception's
                ' message. XML fields assigned before the throw keep their new values, and the
                ' rest stay empty.
                strUltimoMensajeError = excepcionAutenticacion.Message
                iUltimoNumeroError = 1
            End Try
        Else
            ' A license failure is error 5. The message is first set to a fixed text and then
            ' replaced, so the final message is whatever getLicenciaMal() returns.
            iUltimoNumeroError = 5
            strUltimoMensajeError = "Licencia no válida"
            fxObtenerTicket = False
            strUltimoMensajeError = getLicenciaMal()
        End If
        ' Written on every path, so bfxTicketValido becomes False after any failure even when
        ' fxtoken still holds an earlier ticket.
        bfxTicketValido = fxObtenerTicket
    End Function

    ''' <summary>
    ''' Runs the same steps for dNombreServicio, gated only by dLicenciaValida. The results go to
    ''' dtoken, dsign, tdTicketHora, tdTicketHoraVencimiento and the flag bdTicketValido.
    ''' </summary>
    Friend Function dObtenerTicket() As Boolean
        strUltimaRespuestaXML = ""
        strUltimoPedidoXML = ""
        strUltimoPedidoFirmadoXML = ""

        Identificador = "0"

        dObtenerTicket = False

        ' Parsed as (dLicenciaValida And date valid) Or Test. Example: a valid license with
        ' LicenciaFechaValida False fails in Fiscal mode but passes in Test mode.
        If dLicenciaValida = True And LicenciaFechaValida(Now.Date) = True _
            Or Modo = modoFiscal.Test Then
            '-----------------------------------------------------------------------
            Dim MiSolicitudAcceso As ticket
            '-----------------------------------------------------------------------
            Dim dWSAAURL As String = "https://wsaahomo.afip.gov.ar/ws/services/LoginCms?WSDL"

            If Modo = modoFiscal.Fiscal Then
                dWSAAURL = DireccionServicio
            End If
            MiSolicitudAcceso = New ticket
            If ProxyUserName = "" Then

            Else
                MiSolicitudAcceso.ProxyDomain = ProxyDomain
                MiSolicitudAcceso.ProxyHost = ProxyHost
                MiSolicitudAcceso.ProxyPort = ProxyPort
                MiSolicitudAcceso.ProxyUserName = ProxyUserName
                MiSolicitudAcceso.ProxyUserPassword = ProxyUserPassword
            End If
            '-----------------------------------------------------------------------
            Dim servicio As String = dNombreServicio
            '-----------------------------------------------------------------------
            Try
                Dim loginTicketResponse As String
                ' Identificador is still "0" here. The certificate and error-file settings are the
                ' same ones every ticket method passes; only the service name differs.
                loginTicketResponse = MiSolicitudAcceso.ObtenerLoginTicketResponse(servicio, dWSAAURL, RutaArchivoCertificado, Modo, Identificador, ArchivoError, iTipoRutaArchivoCertificado, ArchivoCertificadoPassword, ArchivoCertificadoTipo)
                '-----------------------------------------------------------------------
                strUltimoPedidoXML = MiSolicitudAcceso.UltimoPedidoXML.OuterXml
                strUltimoPedidoFirmadoXML = MiSolicitudAcceso.UltimoPedidoFirmadoXML
                strUltimaRespuestaXML = loginTicketResponse

                strArchivoCertificadoVto = MiSolicitudAcceso.vto

                If MiSolicitudAcceso.lastErrorNumero = 0 Then
                    Identificador = MiSolicitudAcceso.UniqueId.ToString
                    dtoken = MiSolicitudAcceso.Token
                    dsign = MiSolicitudAcceso.Sign
                    tdTicketHora = MiSolicitudAcceso.GenerationTime
                    tdTicketHoraVencimiento = MiSolicitudAcceso.ExpirationTime

                    strUltimoMensajeError = ""
                    iUltimoNumeroError = 0
                    dObtenerTicket = True
                Else
                    ' A reported error leaves dtoken and dsign from any earlier ticket in place,
                    ' while the return value and bdTicketValido become False.
                    strUltimoMensajeError = MiSolicitudAcceso.lastErrorMensaje
                    iUltimoNumeroError = MiSolicitudAcceso.lastErrorNumero
                End If

            Catch excepcionAutenticacion As Exception
                strUltimoMensajeError = excepcionAutenticacion.Message
                iUltimoNumeroError = 1
            End Try
        Else
            ' Same license-failure handling as the other methods: error 5, with the message ending
            ' up as the text from getLicenciaMal().
            iUltimoNumeroError = 5
            strUltimoMensajeError = "Licencia no válida"
            dObtenerTicket = False
            strUltimoMensajeError = getLicenciaMal()
        End If
        ' bdTicketValido mirrors the return value on every path, including the license and
        ' exception branches.
        bdTicketValido = dObtenerTicket
    End Function

    ''' <summary>
    ''' Logs in for the fixed service name "wsctg" and stores gtoken and gsign. The times go to
    ''' tgTicketHora and tgTicketHoraVencimiento, and the result goes to bgTicketValido.
    ''' g1ObtenerTicket also writes these times and this flag, so whichever runs last decides
    ''' them.
    ''' </summary>
    Friend Function gObtenerTicket() As Boolean
        strUltimaRespuestaXML = ""
        strUltimoPedidoXML = ""
        strUltimoPedidoFirmadoXML = ""

        Identificador = "0"

        gObtenerTicket = False

        ' Only gLicenciaValida is checked, although g1ObtenerTicket logs in for the same "wsctg"
        ' service and checks g1LicenciaValida instead.
        If gLicenciaValida = True And LicenciaFechaValida(Now.Date) = True _
            Or Modo = modoFiscal.Test Then
            '-----------------------------------------------------------------------
            Dim MiSolicitudAcceso As ticket
            '-----------------------------------------------------------------------
            Dim dWSAAURL As String = "https://wsaahomo.afip.gov.ar/ws/services/LoginCms?WSDL"

            If Modo = modoFiscal.Fiscal Then
                dWSAAURL = DireccionServicio
            End If
            MiSolicitudAcceso = New ticket
            If ProxyUserName = "" Then

            Else
                MiSolicitudAcceso.ProxyDomain = ProxyDomain
                MiSolicitudAcceso.ProxyHost = ProxyHost
                MiSolicitudAcceso.ProxyPort = ProxyPort
                MiSolicitudAcceso.ProxyUserName = ProxyUserName
                MiSolicitudAcceso.ProxyUserPassword = ProxyUserPassword
            End If
            '-----------------------------------------------------------------------
            Dim servicio As String = "wsctg"
            '-----------------------------------------------------------------------
            Try
                Dim loginTicketResponse As String
                ' The service name here is the literal "wsctg" rather than a configurable field,
                ' so no ...NombreServicio setting changes which service this login asks for.
                loginTicketResponse = MiSolicitudAcceso.ObtenerLoginTicketResponse(servicio, dWSAAURL, RutaArchivoCertificado, Modo, Identificador, ArchivoError, iTipoRutaArchivoCertificado, ArchivoCertificadoPassword, ArchivoCertificadoTipo)
                '-----------------------------------------------------------------------
                strUltimoPedidoXML = MiSolicitudAcceso.UltimoPedidoXML.OuterXml
                strUltimoPedidoFirmadoXML = MiSolicitudAcceso.UltimoPedidoFirmadoXML
                strUltimaRespuestaXML = loginTicketResponse

                strArchivoCertificadoVto = MiSolicitudAcceso.vto

                If MiSolicitudAcceso.lastErrorNumero = 0 Then
                    Identificador = MiSolicitudAcceso.UniqueId.ToString
                    ' gtoken and gsign belong to this method alone. g1ObtenerTicket writes g1token
                    ' and g1sign, so the two pairs can come from separate logins made at different
                    ' times.
                    gtoken = MiSolicitudAcceso.Token
                    gsign = MiSolicitudAcceso.Sign
                    ' Shared with g1ObtenerTicket.
                    tgTicketHora = MiSolicitudAcceso.GenerationTime
                    tgTicketHoraVencimiento = MiSolicitudAcceso.ExpirationTime

                    strUltimoMensajeError = ""
                    iUltimoNumeroError = 0
                    gObtenerTicket = True
                Else
                    strUltimoMensajeError = MiSolicitudAcceso.lastErrorMensaje
                    iUltimoNumeroError = MiSolicitudAcceso.lastErrorNumero
                End If

            Catch excepcionAutenticacion As Exception
                strUltimoMensajeError = excepcionAutenticacion.Message
                iUltimoNumeroError = 1
            End Try
        Else
            ' On a license failure gtoken and gsign keep any earlier values, and the shared
            ' bgTicketValido becomes False.
            iUltimoNumeroError = 5
            strUltimoMensajeError = "Licencia no válida"
            gObtenerTicket = False
            strUltimoMensajeError = getLicenciaMal()
        End If
        ' The same flag that g1ObtenerTicket sets.
        bgTicketValido = gObtenerTicket
    End Function

    ''' <summary>
    ''' Uses the same service "wsctg" as gObtenerTicket, but the token and sign go to g1token and
    ''' g1sign. The times and the validity flag are shared with gObtenerTicket.
    ''' </summary>
    Friend Function g1ObtenerTicket() As Boolean
        strUltimaRespuestaXML = ""
        strUltimoPedidoXML = ""
        strUltimoPedidoFirmadoXML = ""

        Identificador = "0"

        g1ObtenerTicket = False

        ' Gated by g1LicenciaValida, or by Test mode alone, with the same precedence as the other
        ' methods: (license And date valid) Or Test.
        If g1LicenciaValida = True And LicenciaFechaValida(Now.Date) = True _
            Or Modo = modoFiscal.Test Then
            '-----------------------------------------------------------------------
            Dim MiSolicitudAcceso As ticket
            '-----------------------------------------------------------------------
            Dim dWSAAURL As String = "https://wsaahomo.afip.gov.ar/ws/services/LoginCms?WSDL"

            If Modo = modoFiscal.Fiscal Then
                dWSAAURL = DireccionServicio
            End If
            MiSolicitudAcceso = New ticket
            If ProxyUserName = "" Then

            Else
                MiSolicitudAcceso.ProxyDomain = ProxyDomain
                MiSolicitudAcceso.ProxyHost = ProxyHost
                MiSolicitudAcceso.ProxyPort = ProxyPort
                MiSolicitudAcceso.ProxyUserName = ProxyUserName
                MiSolicitudAcceso.ProxyUserPassword = ProxyUserPassword
            End If
            '-----------------------------------------------------------------------
            Dim servicio As String = "wsctg"
            '-----------------------------------------------------------------------
            Try
                Dim loginTicketResponse As String
                ' A separate login from gObtenerTicket's, even for the same service, so each call
                ' produces a new ticket object and a new token.
                loginTicketResponse = MiSolicitudAcceso.ObtenerLoginTicketResponse(servicio, dWSAAURL, RutaArchivoCertificado, Modo, Identificador, ArchivoError, iTipoRutaArchivoCertificado, ArchivoCertificadoPassword, ArchivoCertificadoTipo)
                '-----------------------------------------------------------------------
                strUltimoPedidoXML = MiSolicitudAcceso.UltimoPedidoXML.OuterXml
                strUltimoPedidoFirmadoXML = MiSolicitudAcceso.UltimoPedidoFirmadoXML
                strUltimaRespuestaXML = loginTicketResponse

                strArchivoCertificadoVto = MiSolicitudAcceso.vto

                If MiSolicitudAcceso.lastErrorNumero = 0 Then
                    Identificador = MiSolicitudAcceso.UniqueId.ToString
                    ' Only g1token and g1sign are written here; gtoken and gsign are not touched.
                    g1token = MiSolicitudAcceso.Token
                    g1sign = MiSolicitudAcceso.Sign
                    ' Overwrites any times stored by gObtenerTicket. After a g1 login,
                    ' tgTicketHoraVencimiento reflects this ticket even if gtoken came from an
                    ' older login.
                    tgTicketHora = MiSolicitudAcceso.GenerationTime
                    tgTicketHoraVencimiento = MiSolicitudAcceso.ExpirationTime

                    strUltimoMensajeError = ""
                    iUltimoNumeroError = 0
                    g1ObtenerTicket = True
                Else
                    strUltimoMensajeError = MiSolicitudAcceso.lastErrorMensaje
                    iUltimoNumeroError = MiSolicitudAcceso.lastErrorNumero
                End If

            Catch excepcionAutenticacion As Exception
                strUltimoMensajeError = excepcionAutenticacion.Message
                iUltimoNumeroError = 1
            End Try
        Else
            iUltimoNumeroError = 5
            strUltimoMensajeError = "Licencia no válida"
            g1ObtenerTicket = False
            strUltimoMensajeError = getLicenciaMal()
        End If
        ' Also writes bgTicketValido, so a failed g1 call sets it False even when gtoken still
        ' holds a ticket from gObtenerTicket.
        bgTicketValido = g1ObtenerTicket
    End Function

    ''' <summary>
    ''' Gets the ticket for lpgNombreServicio and stores it in lpgtoken, lpgSign, tlpgTicketHora,
    ''' tlpgTicketHoraVencimiento and blpgTicketValido. Any one of the lpg, cg or lsg licenses
    ''' allows the login.
    ''' </summary>
    Friend Function lpgObtenerTicket() As Boolean
        strUltimaRespuestaXML = ""
        strUltimoPedidoXML = ""
        strUltimoPedidoFirmadoXML = ""

        Identificador = "0"

        lpgObtenerTicket = False

        ' Example: lpg False, cg True, lsg False with a valid date gives (True And True) Or Test,
        ' which is True. If all three are False, the login proceeds only in Test mode.
        If (lpgLicenciaValida = True Or cgLicenciaValida = True Or lsgLicenciaValida = True) And LicenciaFechaValida(Now.Date) = True _
            Or Modo = modoFiscal.Test Then
            '-----------------------------------------------------------------------
            Dim MiSolicitudAcceso As ticket
            '-----------------------------------------------------------------------
            Dim dWSAAURL As String = "https://wsaahomo.afip.gov.ar/ws/services/LoginCms?WSDL"

            If Modo = modoFiscal.Fiscal Then
                dWSAAURL = DireccionServicio
            End If
            MiSolicitudAcceso = New ticket
            If ProxyUserName = "" Then

            Else
                MiSolicitudAcceso.ProxyDomain = ProxyDomain
                MiSolicitudAcceso.ProxyHost = ProxyHost
                MiSolicitudAcceso.ProxyPort = ProxyPort
                MiSolicitudAcceso.ProxyUserName = ProxyUserName
                MiSolicitudAcceso.ProxyUserPassword = ProxyUserPassword
            End If
            '-----------------------------------------------------------------------
            Dim servicio As String = lpgNombreServicio
            '-----------------------------------------------------------------------
            Try
                Dim loginTicketResponse As String
                ' The login uses lpgNombreServicio no matter which of the three licenses let the
                ' check pass.
                loginTicketResponse = MiSolicitudAcceso.ObtenerLoginTicketResponse(servicio, dWSAAURL, RutaArchivoCertificado, Modo, Identificador, ArchivoError, iTipoRutaArchivoCertificado, ArchivoCertificadoPassword, ArchivoCertificadoTipo)
                '-----------------------------------------------------------------------
                strUltimoPedidoXML = MiSolicitudAcceso.UltimoPedidoXML.OuterXml
                strUltimoPedidoFirmadoXML = MiSolicitudAcceso.UltimoPedidoFirmadoXML
                strUltimaRespuestaXML = loginTicketResponse

                strArchivoCertificadoVto = MiSolicitudAcceso.vto

                If MiSolicitudAcceso.lastErrorNumero = 0 Then
                    Identificador = MiSolicitudAcceso.UniqueId.ToString
                    ' The token and sign go to the lpg fields only, whichever license allowed the
                    ' login.
                    lpgtoken = MiSolicitudAcceso.Token
                    lpgSign = MiSolicitudAcceso.Sign
                    tlpgTicketHora = MiSolicitudAcceso.GenerationTime
                    tlpgTicketHoraVencimiento = MiSolicitudAcceso.ExpirationTime

                    strUltimoMensajeError = ""
                    iUltimoNumeroError = 0
                    lpgObtenerTicket = True
                Else
                    strUltimoMensajeError = MiSolicitudAcceso.lastErrorMensaje
                    iUltimoNumeroError = MiSolicitudAcceso.lastErrorNumero
                End If

            Catch excepcionAutenticacion As Exception
                strUltimoMensajeError = excepcionAutenticacion.Message
                iUltimoNumeroError = 1
            End Try
        Else
            iUltimoNumeroError = 5
            strUltimoMensajeError = "Licencia no válida"
            lpgObtenerTicket = False
            strUltimoMensajeError = getLicenciaMal()
        End If
        ' blpgTicketValido is the only flag written; nothing here sets a separate flag for the cg
        ' or lsg licenses.
        blpgTicketValido = lpgObtenerTicket
    End Function

    ''' <summary>
    ''' Gets the ticket for lspNombreServicio and stores it in lsptoken, lspSign, tlspTicketHora,
    ''' tlspTicketHoraVencimiento and blspTicketValido.
    ''' </summary>
    Friend Function lspObtenerTicket() As Boolean
        strUltimaRespuestaXML = ""
        strUltimoPedidoXML = ""
        strUltimoPedidoFirmadoXML = ""

        Identificador = "0"

        lspObtenerTicket = False

        ' Written on one line but parsed like the others: (lspLicenciaValida And date valid) Or
        ' Test.
        If lspLicenciaValida = True And LicenciaFechaValida(Now.Date) = True Or Modo = modoFiscal.Test Then
            '-----------------------------------------------------------------------
            Dim MiSolicitudAcceso As ticket
            '-----------------------------------------------------------------------
            Dim dWSAAURL As String = "https://wsaahomo.afip.gov.ar/ws/services/LoginCms?WSDL"

            If Modo = modoFiscal.Fiscal Then
                dWSAAURL = DireccionServicio
            End If
            MiSolicitudAcceso = New ticket
            If ProxyUserName = "" Then

            Else
                MiSolicitudAcceso.ProxyDomain = ProxyDomain
                MiSolicitudAcceso.ProxyHost = ProxyHost
                MiSolicitudAcceso.ProxyPort = ProxyPort
                MiSolicitudAcceso.ProxyUserName = ProxyUserName
                MiSolicitudAcceso.ProxyUserPassword = ProxyUserPassword
            End If
            '-----------------------------------------------------------------------
            Dim servicio As String = lspNombreServicio
            '-----------------------------------------------------------------------
            Try
                Dim loginTicketResponse As String
                loginTicketResponse = MiSolicitudAcceso.ObtenerLoginTicketResponse(servicio, dWSAAURL, RutaArchivoCertificado, Modo, Identificador, ArchivoError, iTipoRutaArchivoCertificado, ArchivoCertificadoPassword, ArchivoCertificadoTipo)
                '-----------------------------------------------------------------------
                strUltimoPedidoXML = MiSolicitudAcceso.UltimoPedidoXML.OuterXml
                strUltimoPedidoFirmadoXML = MiSolicitudAcceso.UltimoPedidoFirmadoXML
                strUltimaRespuestaXML = loginTicketResponse

                strArchivoCertificadoVto = MiSolicitudAcceso.vto

                If MiSolicitudAcceso.lastErrorNumero = 0 Then
                    Identificador = MiSolicitudAcceso.UniqueId.ToString
                    ' Stored only when lastErrorNumero is 0. After a reported error or an
                    ' exception, the lsp fields keep their previous ticket.
                    lsptoken = MiSolicitudAcceso.Token
                    lspSign = MiSolicitudAcceso.Sign
                    tlspTicketHora = MiSolicitudAcceso.GenerationTime
                    tlspTicketHoraVencimiento = MiSolicitudAcceso.ExpirationTime

                    strUltimoMensajeError = ""
                    iUltimoNumeroError = 0
                    lspObtenerTicket = True
                Else
                    strUltimoMensajeError = MiSolicitudAcceso.lastErrorMensaje
                    iUltimoNumeroError = MiSolicitudAcceso.lastErrorNumero
                End If

            Catch excepcionAutenticacion As Exception
                strUltimoMensajeError = excepcionAutenticacion.Message
                iUltimoNumeroError = 1
            End Try
        Else
            iUltimoNumeroError = 5
            strUltimoMensajeError = "Licencia no válida"
            lspObtenerTicket = False
            strUltimoMensajeError = getLicenciaMal()
        End If
        ' blspTicketValido follows the return value, so it is True only after this exact call
        ' succeeded.
        blspTicketValido = lspObtenerTicket
    End Function

    ''' <summary>
    ''' Gets the ticket for tNombreServicio and stores it in ttoken, tSign, tttTicketHora,
    ''' tttTicketHoraVencimiento and btTicketValido.
    ''' </summary>
    Friend Function tObtenerTicket() As Boolean
        strUltimaRespuestaXML = ""
        strUltimoPedidoXML = ""
        strUltimoPedidoFirmadoXML = ""

        Identificador = "0"

        tObtenerTicket = False

        ' tLicenciaValida and the date are checked only outside Test mode; Test mode always
        ' proceeds to the login.
        If tLicenciaValida = True And LicenciaFechaValida(Now.Date) = True _
            Or Modo = modoFiscal.Test Then
            '-----------------------------------------------------------------------
            Dim MiSolicitudAcceso As ticket
            '-----------------------------------------------------------------------
            Dim dWSAAURL As String = "https://wsaahomo.afip.gov.ar/ws/services/LoginCms?WSDL"

            If Modo = modoFiscal.Fiscal Then
                dWSAAURL = DireccionServicio
            End If
            MiSolicitudAcceso = New ticket
            If ProxyUserName = "" Then

            Else
                MiSolicitudAcceso.ProxyDomain = ProxyDomain
                MiSolicitudAcceso.ProxyHost = ProxyHost
                MiSolicitudAcceso.ProxyPort = ProxyPort
                MiSolicitudAcceso.ProxyUserName = ProxyUserName
                MiSolicitudAcceso.ProxyUserPassword = ProxyUserPassword
            End If
            '-----------------------------------------------------------------------
            Dim servicio As String = tNombreServicio
            '-----------------------------------------------------------------------
            Try
                Dim loginTicketResponse As String
                loginTicketResponse = MiSolicitudAcceso.ObtenerLoginTicketResponse(servicio, dWSAAURL, RutaArchivoCertificado, Modo, Identificador, ArchivoError, iTipoRutaArchivoCertificado, ArchivoCertificadoPassword, ArchivoCertificadoTipo)
                '-----------------------------------------------------------------------
                strUltimoPedidoXML = MiSolicitudAcceso.UltimoPedidoXML.OuterXml
                strUltimoPedidoFirmadoXML = MiSolicitudAcceso.UltimoPedidoFirmadoXML
                strUltimaRespuestaXML = loginTicketResponse

                strArchivoCertificadoVto = MiSolicitudAcceso.vto

                If MiSolicitudAcceso.lastErrorNumero = 0 Then
                    Identificador = MiSolicitudAcceso.UniqueId.ToString
                    ' Token, sign and both times are assigned only in this branch, so they are
                    ' replaced as a set or not at all.
                    ttoken = MiSolicitudAcceso.Token
                    tSign = MiSolicitudAcceso.Sign
                    tttTicketHora = MiSolicitudAcceso.GenerationTime
                    tttTicketHoraVencimiento = MiSolicitudAcceso.ExpirationTime

                    strUltimoMensajeError = ""
                    iUltimoNumeroError = 0
                    tObtenerTicket = True
                Else
                    strUltimoMensajeError = MiSolicitudAcceso.lastErrorMensaje
                    iUltimoNumeroError = MiSolicitudAcceso.lastErrorNumero
                End If

            Catch excepcionAutenticacion As Exception
                strUltimoMensajeError = excepcionAutenticacion.Message
                iUltimoNumeroError = 1
            End Try
        Else
            iUltimoNumeroError = 5
            strUltimoMensajeError = "Licencia no válida"
            tObtenerTicket = False
            strUltimoMensajeError = getLicenciaMal()
        End If
        ' btTicketValido becomes False after any failure, even if ttoken and tSign still hold an
        ' earlier ticket.
        btTicketValido = tObtenerTicket
    End Function

    ''' <summary>
    ''' Gets a ticket whose service depends on rcVersion: 1 uses rhNombreServicio, 2 uses
    ''' raNombreServicio, and any other value uses rcNombreServicio.
    ''' </summary>
    Friend Function rcObtenerTicket() As Boolean
        strUltimaRespuestaXML = ""
        strUltimoPedidoXML = ""
        strUltimoPedidoFirmadoXML = ""

        Identificador = "0"

        rcObtenerTicket = False

        If rcLicenciaValida = True And LicenciaFechaValida(Now.Date) = True _
            Or Modo = modoFiscal.Test Then
            '-----------------------------------------------------------------------
            Dim MiSolicitudAcceso As ticket
            '-----------------------------------------------------------------------
            Dim dWSAAURL As String = "https://wsaahomo.afip.gov.ar/ws/services/LoginCms?WSDL"

            If Modo = modoFiscal.Fiscal Then
                dWSAAURL = DireccionServicio
            End If
            MiSolicitudAcceso = New ticket
            If ProxyUserName = "" Then

            Else
                MiSolicitudAcceso.ProxyDomain = ProxyDomain
                MiSolicitudAcceso.ProxyHost = ProxyHost
                MiSolicitudAcceso.ProxyPort = ProxyPort
                MiSolicitudAcceso.ProxyUserName = ProxyUserName
                MiSolicitudAcceso.ProxyUserPassword = ProxyUserPassword
            End If
            '-----------------------------------------------------------------------
            Dim servicio As String = rcNombreServicio
            ' rcNombreServicio is the default, and rcVersion 1 or 2 replaces it. Example:
            ' rcVersion = 2 logs in for raNombreServicio, stores the times in traTicketHora and
            ' traTicketHoraVencimiento, and sets braTicketValido.
            Select Case rcVersion
                Case 1
                    servicio = rhNombreServicio
                Case 2
                    servicio = raNombreServicio
            End Select
            '-----------------------------------------------------------------------
            Try
                Dim loginTicketResponse As String
                loginTicketResponse = MiSolicitudAcceso.ObtenerLoginTicketResponse(servicio, dWSAAURL, RutaArchivoCertificado, Modo, Identificador, ArchivoError, iTipoRutaArchivoCertificado, ArchivoCertificadoPassword, ArchivoCertificadoTipo)
                '-----------------------------------------------------------------------
                strUltimoPedidoXML = MiSolicitudAcceso.UltimoPedidoXML.OuterXml
                strUltimoPedidoFirmadoXML = MiSolicitudAcceso.UltimoPedidoFirmadoXML
                strUltimaRespuestaXML = loginTicketResponse

                strArchivoCertificadoVto = MiSolicitudAcceso.vto

                If MiSolicitudAcceso.lastErrorNumero = 0 Then
                    ' rctoken and rcSign store by rcVersion, so each version keeps its own ticket.
                    ' The times are kept apart too, in the trh, tra and trc fields.
                    Select Case rcVersion
                        Case 1
                            Identificador = MiSolicitudAcceso.UniqueId.ToString
                            ' All three cases write the same rctoken and rcSign fields, so the
                            ' latest successful login for any version replaces them. Only the time
                            ' fields and the validity flags are kept per version.
                            rctoken = MiSolicitudAcceso.Token
                            rcSign = MiSolicitudAcceso.Sign
                            trhTicketHora = MiSolicitudAcceso.GenerationTime
                            trhTicketHoraVencimiento = MiSolicitudAcceso.ExpirationTime

                            strUltimoMensajeError = ""
                            iUltimoNumeroError = 0
                            rcObtenerTicket = True
                        Case 2
                            Identificador = MiSolicitudAcceso.UniqueId.ToString
                            rctoken = MiSolicitudAcceso.Token
                            rcSign = MiSolicitudAcceso.Sign
                            traTicketHora = MiSolicitudAcceso.GenerationTime
                            traTicketHoraVencimiento = MiSolicitudAcceso.ExpirationTime

                            strUltimoMensajeError = ""
                            iUltimoNumeroError = 0
                            rcObtenerTicket = True
                        ' Case Else covers every rcVersion other than 1 and 2, matching the
                        ' rcNombreServicio default chosen above.
                        Case Else
                            Identificador = MiSolicitudAcceso.UniqueId.ToString
                            rctoken = MiSolicitudAcceso.Token
                            rcSign = MiSolicitudAcceso.Sign
                            trcTicketHora = MiSolicitudAcceso.GenerationTime
                            trcTicketHoraVencimiento = MiSolicitudAcceso.ExpirationTime

                            strUltimoMensajeError = ""
                            iUltimoNumeroError = 0
                            rcObtenerTicket = True
                    End Select
                Else
                    ' On a reported error no version's fields change, and only the flag of the
                    ' current rcVersion becomes False below.
                    strUltimoMensajeError = MiSolicitudAcceso.lastErrorMensaje
                    iUltimoNumeroError = MiSolicitudAcceso.lastErrorNumero
                End If

            Catch excepcionAutenticacion As Exception
                strUltimoMensajeError = excepcionAutenticacion.Message
                iUltimoNumeroError = 1
            End Try
        Else
            ' A license failure sets error 5 and the getLicenciaMal() message, and then only the
            ' current version's flag turns False.
            iUltimoNumeroError = 5
            strUltimoMensajeError = "Licencia no válida"
            rcObtenerTicket = False
            strUltimoMensajeError = getLicenciaMal()
        End If
        ' Only the flag of the chosen version is written. The other two keep their values, with
        ' their own tickets.
        Select Case rcVersion
            ' rcVersion must be unchanged between the login and this block for the flag to match
            ' the ticket. Example: after a successful rcVersion = 1 login, brhTicketValido is
            ' True, while brcTicketValido keeps any earlier value even though rctoken now holds
            ' the version 1 ticket.
            Case 1
                brhTicketValido = rcObtenerTicket
            Case 2
                braTicketValido = rcObtenerTicket
            Case Else
                brcTicketValido = rcObtenerTicket
        End Select
    End Function

    ''' <summary>
    ''' Gets the ticket for fecNombreServicio and stores it in fectoken, fecSign, tfecTicketHora,
    ''' tfecTicketHoraVencimiento and bfecTicketValido.
    ''' </summary>
    Friend Function fecObtenerTicket() As Boolean
        strUltimaRespuestaXML = ""
        strUltimoPedidoXML = ""
        strUltimoPedidoFirmadoXML = ""

        Identificador = "0"

        fecObtenerTicket = False

        If fecLicenciaValida = True And LicenciaFechaValida(Now.Date) = True _
            Or Modo = modoFiscal.Test Then
            '-----------------------------------------------------------------------
            Dim MiSolicitudAcceso As ticket
            '-----------------------------------------------------------------------
            Dim dWSAAURL As String = "https://wsaahomo.afip.gov.ar/ws/services/LoginCms?WSDL"

            If Modo = modoFiscal.Fiscal Then
                dWSAAURL = DireccionServicio
            End If
            MiSolicitudAcceso = New ticket
            If ProxyUserName = "" Then

            Else
                MiSolicitudAcceso.ProxyDomain = ProxyDomain
                MiSolicitudAcceso.ProxyHost = ProxyHost
                MiSolicitudAcceso.ProxyPort = ProxyPort
                MiSolicitudAcceso.ProxyUserName = ProxyUserName
                MiSolicitudAcceso.ProxyUserPassword = ProxyUserPassword
            End If
            '-----------------------------------------------------------------------
            Dim servicio As String = fecNombreServicio
            '-----------------------------------------------------------------------
            Try
                Dim loginTicketResponse As String
                ' Same login call and certificate settings as the other methods; only the service
                ' name is fec-specific.
                loginTicketResponse = MiSolicitudAcceso.ObtenerLoginTicketResponse(servicio, dWSAAURL, RutaArchivoCertificado, Modo, Identificador, ArchivoError, iTipoRutaArchivoCertificado, ArchivoCertificadoPassword, ArchivoCertificadoTipo)
                '-----------------------------------------------------------------------
                strUltimoPedidoXML = MiSolicitudAcceso.UltimoPedidoXML.OuterXml
                strUltimoPedidoFirmadoXML = MiSolicitudAcceso.UltimoPedidoFirmadoXML
                strUltimaRespuestaXML = loginTicketResponse

                strArchivoCertificadoVto = MiSolicitudAcceso.vto

                If MiSolicitudAcceso.lastErrorNumero = 0 Then
                    Identificador = MiSolicitudAcceso.UniqueId.ToString
                    ' These fec fields change only here; any failure leaves the previous fec
                    ' ticket in place.
                    fectoken = MiSolicitudAcceso.Token
                    fecSign = MiSolicitudAcceso.Sign
                    tfecTicketHora = MiSolicitudAcceso.GenerationTime
                    tfecTicketHoraVencimiento = MiSolicitudAcceso.ExpirationTime

                    strUltimoMensajeError = ""
                    iUltimoNumeroError = 0
                    fecObtenerTicket = True
                Else
                    strUltimoMensajeError = MiSolicitudAcceso.lastErrorMensaje
                    iUltimoNumeroError = MiSolicitudAcceso.lastErrorNumero
                End If

            Catch excepcionAutenticacion As Exception
                strUltimoMensajeError = excepcionAutenticacion.Message
                iUltimoNumeroError = 1
            End Try
        Else
            ' Unlike the other ticket methods, this branch does not call getLicenciaMal(). The
            ' message is the fixed text followed by LicenciaDatos, and the return value stays
            ' False from its first assignment.
            iUltimoNumeroError = 5
            strUltimoMensajeError = "Licencia no válida " & LicenciaDatos

        End If
        ' bfecTicketValido is False after the license branch as well, because fecObtenerTicket was
        ' set False at the start.
        bfecTicketValido = fecObtenerTicket
    End Function

    ''' <summary>
    ''' Gets the ticket for lumNombreServicio and stores it in lumtoken, lumSign, tlumTicketHora,
    ''' tlumTicketHoraVencimiento and blumTicketValido.
    ''' </summary>
    Friend Function lumObtenerTicket() As Boolean
        strUltimaRespuestaXML = ""
        strUltimoPedidoXML = ""
        strUltimoPedidoFirmadoXML = ""

        Identificador = "0"

        lumObtenerTicket = False

        ' Parsed as (lumLicenciaValida And date valid) Or Test, so Test mode logs in without a lum
        ' license.
        If lumLicenciaValida = True And LicenciaFechaValida(Now.Date) = True Or Modo = modoFiscal.Test Then
            '-----------------------------------------------------------------------
            Dim MiSolicitudAcceso As ticket
            '-----------------------------------------------------------------------
            Dim dWSAAURL As String = "https://wsaahomo.afip.gov.ar/ws/services/LoginCms?WSDL"

            If Modo = modoFiscal.Fiscal Then
                dWSAAURL = DireccionServicio
            End If
            MiSolicitudAcceso = New ticket
            If ProxyUserName = "" Then

            Else
                MiSolicitudAcceso.ProxyDomain = ProxyDomain
                MiSolicitudAcceso.ProxyHost = ProxyHost
                MiSolicitudAcceso.ProxyPort = ProxyPort
                MiSolicitudAcceso.ProxyUserName = ProxyUserName
                MiSolicitudAcceso.ProxyUserPassword = ProxyUserPassword
            End If
            '-----------------------------------------------------------------------
            Dim servicio As String = lumNombreServicio
            '-----------------------------------------------------------------------
            Try
                Dim loginTicketResponse As String
                ' An exception thrown here skips every assignment below, so the XML fields stay
                ' empty and the lum ticket fields keep their previous values.
                loginTicketResponse = MiSolicitudAcceso.ObtenerLoginTicketResponse(servicio, dWSAAURL, RutaArchivoCertificado, Modo, Identificador, ArchivoError, iTipoRutaArchivoCertificado, ArchivoCertificadoPassword, ArchivoCertificadoTipo)
                '-----------------------------------------------------------------------
                strUltimoPedidoXML = MiSolicitudAcceso.UltimoPedidoXML.OuterXml
                strUltimoPedidoFirmadoXML = MiSolicitudAcceso.UltimoPedidoFirmadoXML
                strUltimaRespuestaXML = loginTicketResponse

                strArchivoCertificadoVto = MiSolicitudAcceso.vto

                If MiSolicitudAcceso.lastErrorNumero = 0 Then
                    Identificador = MiSolicitudAcceso.UniqueId.ToString
                    ' Written only when lastErrorNumero is 0, so the lum token, sign and times
                    ' always come from the same successful login.
                    lumtoken = MiSolicitudAcceso.Token
                    lumSign = MiSolicitudAcceso.Sign
                    tlumTicketHora = MiSolicitudAcceso.GenerationTime
                    tlumTicketHoraVencimiento = MiSolicitudAcceso.ExpirationTime

                    strUltimoMensajeError = ""
                    iUltimoNumeroError = 0
                    lumObtenerTicket = True
                Else
                    strUltimoMensajeError = MiSolicitudAcceso.lastErrorMensaje
                    iUltimoNumeroError = MiSolicitudAcceso.lastErrorNumero
                End If

            Catch excepcionAutenticacion As Exception
                strUltimoMensajeError = excepcionAutenticacion.Message
                iUltimoNumeroError = 1
            End Try
        Else
            iUltimoNumeroError = 5
            strUltimoMensajeError = "Licencia no válida"
            lumObtenerTicket = False
            strUltimoMensajeError = getLicenciaMal()
        End If
        ' blumTicketValido records only the outcome of this call, success or failure.
        blumTicketValido = lumObtenerTicket
    End Function

#Region " - 82 - Obtener Ticket de Acceso con soporte para OC Otra Coneccion (En este caso turismo) "

    ''' <summary>
    ''' Logs in for ocNombreServicio at the homologation login address outside Fiscal mode and at
    ''' ocDireccionServicio in Fiscal mode. The ticket is stored in octoken, ocsign,
    ''' tocTicketHora, tocTicketHoraVencimiento and bocTicketValido.
    ''' </summary>
    Friend Function ocObtenerTicket() As Boolean

        strUltimaRespuestaXML = ""
        strUltimoPedidoXML = ""
        strUltimoPedidoFirmadoXML = ""

        Identificador = "0"

        ocObtenerTicket = False

        ' Gated by ocLicenciaValida with the usual precedence: (license And date valid) Or Test.
        If ocLicenciaValida = True And LicenciaFechaValida(Now.Date) = True _
            Or Modo = modoFiscal.Test Then
            '-----------------------------------------------------------------------
            Dim MiSolicitudAcceso As ticket
            '-----------------------------------------------------------------------
            Dim dWSAAURL As String = "https://wsaahomo.afip.gov.ar/ws/services/LoginCms?WSDL"
            ' Unlike the other methods, Fiscal mode logs in at ocDireccionServicio rather than at
            ' DireccionServicio.
            If Modo = modoFiscal.Fiscal Then dWSAAURL = ocDireccionServicio

            MiSolicitudAcceso = New ticket
            ' Proxy settings are the shared ones used by every ticket method, even though this
            ' method logs in at its own Fiscal-mode address.
            If ProxyUserName = "" Then

            Else
                MiSolicitudAcceso.ProxyDomain = ProxyDomain
                MiSolicitudAcceso.ProxyHost = ProxyHost
                MiSolicitudAcceso.ProxyPort = ProxyPort
                MiSolicitudAcceso.ProxyUserName = ProxyUserName
                MiSolicitudAcceso.ProxyUserPassword = ProxyUserPassword
            End If

            '-----------------------------------------------------------------------
            Dim servicio As String = ocNombreServicio
            '-----------------------------------------------------------------------
            Try
                Dim loginTicketResponse As String
                ' The login address passed here is the homologation address outside Fiscal mode or
                ' ocDireccionServicio in Fiscal mode, and the service is ocNombreServicio.
                loginTicketResponse = MiSolicitudAcceso.ObtenerLoginTicketResponse(servicio, dWSAAURL, RutaArchivoCertificado, Modo, Identificador, ArchivoError, iTipoRutaArchivoCertificado, ArchivoCertificadoPassword, ArchivoCertificadoTipo)
                '-----------------------------------------------------------------------
                strUltimoPedidoXML = MiSolicitudAcceso.UltimoPedidoXML.OuterXml
                strUltimoPedidoFirmadoXML = MiSolicitudAcceso.UltimoPedidoFirmadoXML
                strUltimaRespuestaXML = loginTicketResponse

                strArchivoCertificadoVto = MiSolicitudAcceso.vto

                If MiSolicitudAcceso.lastErrorNumero = 0 Then
                    Identificador = MiSolicitudAcceso.UniqueId.ToString
                    ' Written only after error number 0, so octoken, ocsign and the oc times
                    ' always come from one login.
                    octoken = MiSolicitudAcceso.Token
                    ocsign = MiSolicitudAcceso.Sign
                    tocTicketHora = MiSolicitudAcceso.GenerationTime
                    tocTicketHoraVencimiento = MiSolicitudAcceso.ExpirationTime

                    strUltimoMensajeError = ""
                    iUltimoNumeroError = 0
                    ocObtenerTicket = True
                Else
                    strUltimoMensajeError = MiSolicitudAcceso.lastErrorMensaje
                    iUltimoNumeroError = MiSolicitudAcceso.lastErrorNumero
                End If

            Catch excepcionAutenticacion As Exception
                strUltimoMensajeError = excepcionAutenticacion.Message
                iUltimoNumeroError = 1
            End Try
        Else
            ' Same license-failure handling as the others: error 5, the getLicenciaMal() message,
            ' and a False result.
            iUltimoNumeroError = 5
            strUltimoMensajeError = "Licencia no válida"
            ocObtenerTicket = False
            strUltimoMensajeError = getLicenciaMal()
        End If
        ' Set on every path, so bocTicketValido is False after a license, reported or exception
        ' failure even if octoken still holds an earlier ticket.
        bocTicketValido = ocObtenerTicket
    End Function

#End Region

#End Region

#End Region

End Class
