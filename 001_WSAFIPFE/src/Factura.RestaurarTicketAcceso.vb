Option Strict Off
Option Explicit On
Imports System.Net
Imports System.Security.Cryptography.X509Certificates
Imports System.Web.Services.Protocols
Imports System.Xml
Imports System.Xml.Serialization
Imports System.Text.ASCIIEncoding
Imports System.Security.Cryptography
Imports System.IO
Imports Google.GData.Spreadsheets
Imports Google.GData.Client
Imports Google.GData.Extensions
Imports System.ServiceModel
Imports System.ServiceModel.Description
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Web.Script.Serialization
Imports System.Net.Security
Imports System.Text
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports MySql.Data.MySqlClient

Imports QRCoder


Partial Public Class Factura

    ''' <summary>
    ''' ObtenerTicket asks the login service for a fresh access ticket through a ticket object and
    ''' copies its token, sign and times onto this instance. The *RestaurarTicketAcceso functions
    ''' rebuild a ticket from an XML string instead, each filling its own group of token, sign, time
    ''' and validity fields. All of them reset Identificador to "0" and report failures through
    ''' strUltimoMensajeError and iUltimoNumeroError rather than throwing. Most are gated by a
    ''' license flag that Test mode bypasses, while p1, sri, cpe and f1 have no gate.
    ''' forzarCertificadoSSL and sforzarCertificadoSSL install or remove the process-wide
    ''' server-certificate callback used by later HTTPS calls.
    ''' </summary>
    Friend Function ObtenerTicket() As Boolean
        ' Clears the saved XML of the previous exchange, so a request that fails or is refused by
        ' the license gate leaves no stale request or response for a caller to inspect.
        strUltimaRespuestaXML = ""
        strUltimoPedidoXML = ""
        strUltimoPedidoFirmadoXML = ""
        ' The result starts False, and only the success branch sets it to True.
        ObtenerTicket = False
        ' Because Identificador is reset here, CLng(Identificador) in the service call below
        ' always evaluates "0" to 0.
        Me.Identificador = "0"
        ' Stores the current year in ianousado; nothing in this method reads it back.
        ianousado = Date.Today.Year
        ' Outside Test mode, LicenciaValida and LicenciaFechaValida for today must both be True.
        ' In Test mode the check passes whatever the flags say.
        If (Me.LicenciaValida = True And Me.LicenciaFechaValida(Date.Today) = True) Or Me.Modo = Factura.modoFiscal.Test Then
            ' A second gate on LicenciaValida2020final, also waived in Test mode; failing it
            ' returns error 199 rather than 55.
            If Me.LicenciaValida2020final = True Or Modo = Factura.modoFiscal.Test Then
                Dim strDireccionServicio As String
                ' This default address is used in every mode except Fiscal.
                strDireccionServicio = "https://wsaahomo.afip.gov.ar/ws/services/LoginCms?WSDL"
                ' Only Fiscal mode replaces the default address with the configured
                ' DireccionServicio.
                If Modo = Factura.modoFiscal.Fiscal Then
                    strDireccionServicio = DireccionServicio
                End If

                Dim WSAA As New ticket
                ' Proxy settings are copied only when ProxyUserName is non-empty. With an empty
                ' user name, any configured host and port are ignored and the ticket object keeps
                ' its own defaults.
                If Me.ProxyUserName = "" Then
                Else
                    WSAA.ProxyDomain = Me.ProxyDomain
                    WSAA.ProxyHost = Me.ProxyHost
                    WSAA.ProxyPort = Me.ProxyPort
                    WSAA.ProxyUserName = Me.ProxyUserName
                    WSAA.ProxyUserPassword = Me.ProxyUserPassword
                End If

                Dim loginTicketResponse As String
                Try
                    ' Performs the whole login exchange inside the ticket object using the service
                    ' name, address, certificate source, password and certificate type held on
                    ' this instance. The response string comes back whether or not the service
                    ' reported an error.
                    loginTicketResponse = WSAA.ObtenerLoginTicketResponse(NombreServicio, strDireccionServicio, RutaArchivoCertificado, Me.Modo, CLng(Identificador), ArchivoError, iTipoRutaArchivoCertificado, ArchivoCertificadoPassword, ArchivoCertificadoTipo)
                    ' The request, signed request and raw response are saved before the error
                    ' check, so they stay available for diagnosis when the service rejects the
                    ' request.
                    strUltimoPedidoXML = WSAA.UltimoPedidoXML.OuterXml
                    strUltimoPedidoFirmadoXML = WSAA.UltimoPedidoFirmadoXML
                    strUltimaRespuestaXML = loginTicketResponse
                    ' Records the certificate expiry reported by the ticket object, even when the
                    ' request failed.
                    strArchivoCertificadoVto = WSAA.vto
                    ' A lastErrorNumero of 0 means success. Only then are the credentials and
                    ' times copied, the error state cleared and the result set to True.
                    If WSAA.lastErrorNumero = 0 Then
                        Me.Identificador = WSAA.UniqueId.ToString
                        token = WSAA.Token
                        sign = WSAA.Sign
                        tTicketHora = WSAA.GenerationTime
                        tTicketHoraVencimiento = WSAA.ExpirationTime
                        strUltimoMensajeError = ""
                        iUltimoNumeroError = 0
                        ObtenerTicket = True
                    Else
                        ' On a service error, the ticket's message and number are passed through.
                        ' token and sign keep whatever values they held before.
                        strUltimoMensajeError = WSAA.lastErrorMensaje
                        iUltimoNumeroError = WSAA.lastErrorNumero
                    End If
                Catch excepcionWsaa As Exception
                    ' Any exception, including one from the service call or from reading the saved
                    ' XML, is reported as error number 1 with the exception's message.
                    strUltimoMensajeError = excepcionWsaa.Message
                    iUltimoNumeroError = 1
                End Try

                ' lTicketValido mirrors the outcome of success, service error or exception. Both
                ' license-failure paths leave it unchanged.
                lTicketValido = ObtenerTicket
            Else
                ObtenerTicket = False
                ' Error 199 is set and the function returns immediately with False.
                Me.iUltimoNumeroError = 199
                Me.strUltimoMensajeError = "Falta licencia de actualización 2020(21). https://licencias.example/actualizacion-2020"
                Exit Function
            End If


        Else
            ' Error 55 is set. The "Licencia no válida" text is then overwritten by
            ' getLicenciaMal(), so callers see getLicenciaMal's message.
            Me.iUltimoNumeroError = 55
            Me.strUltimoMensajeError = "Licencia no válida"

            ObtenerTicket = False

            Me.strUltimoMensajeError = getLicenciaMal()

        End If

        Return ObtenerTicket

    End Function

    ''' <summary>
    ''' Restores the main credentials from XML that XmlSerializer can map onto the ticket type. It
    ''' writes the same token, sign, tTicketHora and lTicketValido fields as ObtenerTicket, so a
    ''' kept ticket can be reused without contacting the service.
    ''' </summary>
    Public Function RestaurarTicketAcceso(strTicket As String) As Boolean

        ' Only the response and signed request are cleared; strUltimoPedidoXML keeps its value
        ' from any earlier ObtenerTicket call.
        strUltimaRespuestaXML = ""
        strUltimoPedidoFirmadoXML = ""
        ' This initial True is always overwritten, because every path below assigns the result.
        RestaurarTicketAcceso = True
        Me.Identificador = "0"
        ' The ticket created here is replaced by the deserialized object when parsing succeeds.
        Dim ticket As New ticket
        ' This uses the same gate as ObtenerTicket's first check. The LicenciaValida2020final
        ' check is not applied when restoring.
        If (Me.LicenciaValida = True And Me.LicenciaFechaValida(Date.Today) = True) Or Me.Modo = Factura.modoFiscal.Test Then
            Try
                Dim serializer As New XmlSerializer(GetType(ticket))
                Dim encoder As New System.Text.ASCIIEncoding()
                ' ASCII encoding turns every character outside ASCII into '?' before parsing. For
                ' example, "Sañ" becomes "Sa?", so non-ASCII text in the XML does not survive the
                ' round trip.
                Dim byteArray As Byte() = encoder.GetBytes(strTicket)
                Dim mostream As New MemoryStream(byteArray)
                ' An empty string or malformed XML makes Deserialize throw
                ' InvalidOperationException. The Catch below turns that into error 1 and a False
                ' result.
                ticket = CType(serializer.Deserialize(mostream), ticket)
                ' The error number comes from the string itself, so a ticket saved with a nonzero
                ' lastErrorNumero is restored as a failure with its saved message. ExpirationTime
                ' is copied but not compared with the clock, so an expired ticket still restores
                ' as True.
                If ticket.lastErrorNumero = 0 Then
                    Me.Identificador = ticket.UniqueId.ToString
                    token = ticket.Token
                    sign = ticket.Sign
                    tTicketHora = ticket.GenerationTime
                    tTicketHoraVencimiento = ticket.ExpirationTime

                    strUltimoMensajeError = ""
                    iUltimoNumeroError = 0

                    RestaurarTicketAcceso = True

                Else
                    ' On a saved error, the stored message and number become the current error,
                    ' and token and sign keep their previous values.
                    strUltimoMensajeError = ticket.lastErrorMensaje
                    iUltimoNumeroError = ticket.lastErrorNumero
                    RestaurarTicketAcceso = False
                End If
            Catch excepcionWsaa As Exception
                strUltimoMensajeError = excepcionWsaa.Message
                iUltimoNumeroError = 1
                RestaurarTicketAcceso = False
            End Try

        Else
            ' Error 55 is set, and the message ends up as getLicenciaMal()'s text.
            Me.iUltimoNumeroError = 55
            Me.strUltimoMensajeError = "Licencia no válida"

            RestaurarTicketAcceso = False

            RestaurarTicketAcceso = False

            Me.strUltimoMensajeError = getLicenciaMal()

        End If

        ' Unlike ObtenerTicket, this sets lTicketValido on every path, including the license
        ' failure.
        lTicketValido = RestaurarTicketAcceso
        Return RestaurarTicketAcceso

    End Function
    ''' <summary>
    ''' Follows the same restore steps, but is gated by BLicenciaValida and fills the b-prefixed
    ''' token, sign and time fields. The main token used by ObtenerTicket is left untouched.
    ''' </summary>
    Public Function bRestaurarTicketAcceso(strTicket As String) As Boolean

        strUltimaRespuestaXML = ""
        strUltimoPedidoFirmadoXML = ""
        bRestaurarTicketAcceso = True
        Me.Identificador = "0"
        Dim ticket As New ticket
        ' With BLicenciaValida False outside Test mode, no parsing happens and the result is error
        ' 55.
        If (Me.BLicenciaValida = True And Me.LicenciaFechaValida(Date.Today) = True) Or Me.Modo = Factura.modoFiscal.Test Then
            Try
                Dim serializer As New XmlSerializer(GetType(ticket))
                Dim encoder As New System.Text.ASCIIEncoding()
                Dim byteArray As Byte() = encoder.GetBytes(strTicket)
                Dim mostream As New MemoryStream(byteArray)
                ticket = CType(serializer.Deserialize(mostream), ticket)
                If ticket.lastErrorNumero = 0 Then
                    Me.Identificador = ticket.UniqueId.ToString
                    ' Only the b-prefixed credentials change here. Identificador, however, is
                    ' shared with every other restore function and is overwritten by each of them.
                    btoken = ticket.Token
                    bsign = ticket.Sign
                    tbTicketHora = ticket.GenerationTime
                    tbTicketHoraVencimiento = ticket.ExpirationTime

                    strUltimoMensajeError = ""
                    iUltimoNumeroError = 0

                    bRestaurarTicketAcceso = True

                Else
                    strUltimoMensajeError = ticket.lastErrorMensaje
                    iUltimoNumeroError = ticket.lastErrorNumero
                    bRestaurarTicketAcceso = False
                End If
            Catch excepcionWsaa As Exception
                strUltimoMensajeError = excepcionWsaa.Message
                iUltimoNumeroError = 1
                bRestaurarTicketAcceso = False
            End Try

        Else
            ' The message is first set to "Licencia no válida" and then replaced by
            ' getLicenciaMal()'s text.
            Me.iUltimoNumeroError = 55
            Me.strUltimoMensajeError = "Licencia no válida"

            bRestaurarTicketAcceso = False

            bRestaurarTicketAcceso = False

            Me.strUltimoMensajeError = getLicenciaMal()

        End If

        ' bbTicketValido is set on every path and follows the returned value.
        bbTicketValido = bRestaurarTicketAcceso
        Return bRestaurarTicketAcceso

    End Function
    ''' <summary>
    ''' Restores into the x-prefixed credentials, gated by xLicenciaValida together with the date
    ''' check, or by Test mode.
    ''' </summary>
    Public Function xRestaurarTicketAcceso(strTicket As String) As Boolean

        strUltimaRespuestaXML = ""
        strUltimoPedidoFirmadoXML = ""
        xRestaurarTicketAcceso = True
        Me.Identificador = "0"
        Dim ticket As New ticket
        ' As with the other gates, Test mode bypasses both the xLicenciaValida flag and
        ' LicenciaFechaValida.
        If (Me.xLicenciaValida = True And Me.LicenciaFechaValida(Date.Today) = True) Or Me.Modo = Factura.modoFiscal.Test Then
            Try
                Dim serializer As New XmlSerializer(GetType(ticket))
                Dim encoder As New System.Text.ASCIIEncoding()
                Dim byteArray As Byte() = encoder.GetBytes(strTicket)
                Dim mostream As New MemoryStream(byteArray)
                ticket = CType(serializer.Deserialize(mostream), ticket)
                If ticket.lastErrorNumero = 0 Then
                    Me.Identificador = ticket.UniqueId.ToString
                    ' These x-prefixed fields are the only credentials this function writes.
                    xtoken = ticket.Token
                    xsign = ticket.Sign
                    txTicketHora = ticket.GenerationTime
                    txTicketHoraVencimiento = ticket.ExpirationTime

                    strUltimoMensajeError = ""
                    iUltimoNumeroError = 0

                    xRestaurarTicketAcceso = True

                Else
                    strUltimoMensajeError = ticket.lastErrorMensaje
                    iUltimoNumeroError = ticket.lastErrorNumero
                    xRestaurarTicketAcceso = False
                End If
            Catch excepcionWsaa As Exception
                ' Deserialization failures land here as error 1, leaving the x-prefixed fields as
                ' they were.
                strUltimoMensajeError = excepcionWsaa.Message
                iUltimoNumeroError = 1
                xRestaurarTicketAcceso = False
            End Try

        Else
            Me.iUltimoNumeroError = 55
            Me.strUltimoMensajeError = "Licencia no válida"

            xRestaurarTicketAcceso = False

            xRestaurarTicketAcceso = False

            Me.strUltimoMensajeError = getLicenciaMal()

        End If

        ' bxTicketValido tracks the result, including a False result from the license failure.
        bxTicketValido = xRestaurarTicketAcceso
        Return xRestaurarTicketAcceso

    End Function
    ''' <summary>
    ''' Restores into the p1-prefixed credentials with no license check at all. It can fail only on
    ''' unparsable XML or a nonzero saved error number, in any mode.
    ''' </summary>
    Public Function p1RestaurarTicketAcceso(strTicket As String) As Boolean

        strUltimaRespuestaXML = ""
        strUltimoPedidoFirmadoXML = ""
        p1RestaurarTicketAcceso = True
        Me.Identificador = "0"
        Dim ticket As New ticket
        Try
            Dim serializer As New XmlSerializer(GetType(ticket))
            Dim encoder As New System.Text.ASCIIEncoding()
            Dim byteArray As Byte() = encoder.GetBytes(strTicket)
            Dim mostream As New MemoryStream(byteArray)
            ' A string parsed into a different root element fails here and reaches the Catch as
            ' error 1.
            ticket = CType(serializer.Deserialize(mostream), ticket)
            If ticket.lastErrorNumero = 0 Then
                Me.Identificador = ticket.UniqueId.ToString
                p1token = ticket.Token
                p1sign = ticket.Sign
                tp1TicketHora = ticket.GenerationTime
                tp1TicketHoraVencimiento = ticket.ExpirationTime

                strUltimoMensajeError = ""
                iUltimoNumeroError = 0

                p1RestaurarTicketAcceso = True

            Else
                strUltimoMensajeError = ticket.lastErrorMensaje
                iUltimoNumeroError = ticket.lastErrorNumero
                p1RestaurarTicketAcceso = False
            End If
        Catch excepcionWsaa As Exception
            strUltimoMensajeError = excepcionWsaa.Message
            iUltimoNumeroError = 1
            p1RestaurarTicketAcceso = False
        End Try

        ' bp1TicketValido is set on both the success and the failure path.
        bp1TicketValido = p1RestaurarTicketAcceso
        Return p1RestaurarTicketAcceso

    End Function
    ''' <summary>
    ''' Restores the sri-prefixed credentials. Like the p1 version it has no license gate, so only
    ''' parsing and the saved error number decide the result.
    ''' </summary>
    Public Function sriRestaurarTicketAcceso(strTicket As String) As Boolean

        strUltimaRespuestaXML = ""
        strUltimoPedidoFirmadoXML = ""
        sriRestaurarTicketAcceso = True
        Me.Identificador = "0"
        Dim ticket As New ticket
        Try
            Dim serializer As New XmlSerializer(GetType(ticket))
            Dim encoder As New System.Text.ASCIIEncoding()
            Dim byteArray As Byte() = encoder.GetBytes(strTicket)
            Dim mostream As New MemoryStream(byteArray)
            ticket = CType(serializer.Deserialize(mostream), ticket)
            If ticket.lastErrorNumero = 0 Then
                Me.Identificador = ticket.UniqueId.ToString
                ' Only the sri-prefixed fields and the shared Identificador and error state are
                ' touched.
                sritoken = ticket.Token
                srisign = ticket.Sign
                tsriTicketHora = ticket.GenerationTime
                tsriTicketHoraVencimiento = ticket.ExpirationTime

                strUltimoMensajeError = ""
                iUltimoNumeroError = 0

                sriRestaurarTicketAcceso = True

            Else
                strUltimoMensajeError = ticket.lastErrorMensaje
                iUltimoNumeroError = ticket.lastErrorNumero
                sriRestaurarTicketAcceso = False
            End If
        Catch excepcionWsaa As Exception
            strUltimoMensajeError = excepcionWsaa.Message
            iUltimoNumeroError = 1
            sriRestaurarTicketAcceso = False
        End Try

        ' bsriTicketValido follows the result of this call.
        bsriTicketValido = sriRestaurarTicketAcceso
        Return sriRestaurarTicketAcceso

    End Function
    ''' <summary>
    ''' Restores the cpe-prefixed credentials, ungated like the p1 and sri versions.
    ''' </summary>
    Public Function cpeRestaurarTicketAcceso(strTicket As String) As Boolean

        strUltimaRespuestaXML = ""
        strUltimoPedidoFirmadoXML = ""
        cpeRestaurarTicketAcceso = True
        Me.Identificador = "0"
        Dim ticket As New ticket
        Try
            Dim serializer As New XmlSerializer(GetType(ticket))
            Dim encoder As New System.Text.ASCIIEncoding()
            Dim byteArray As Byte() = encoder.GetBytes(strTicket)
            Dim mostream As New MemoryStream(byteArray)
            ticket = CType(serializer.Deserialize(mostream), ticket)
            If ticket.lastErrorNumero = 0 Then
                Me.Identificador = ticket.UniqueId.ToString
                ' On success, cpetoken, cpesign and the two cpe times all come from the same
                ' deserialized ticket.
                cpetoken = ticket.Token
                cpesign = ticket.Sign
                tcpeTicketHora = ticket.GenerationTime
                tcpeTicketHoraVencimiento = ticket.ExpirationTime

                strUltimoMensajeError = ""
                iUltimoNumeroError = 0

                cpeRestaurarTicketAcceso = True

            Else
                strUltimoMensajeError = ticket.lastErrorMensaje
                iUltimoNumeroError = ticket.lastErrorNumero
                cpeRestaurarTicketAcceso = False
            End If
        Catch excepcionWsaa As Exception
            strUltimoMensajeError = excepcionWsaa.Message
            iUltimoNumeroError = 1
            cpeRestaurarTicketAcceso = False
        End Try

        ' bcpeTicketValido holds the last outcome of this function.
        bcpeTicketValido = cpeRestaurarTicketAcceso
        Return cpeRestaurarTicketAcceso

    End Function
    ''' <summary>
    ''' Restores the f1-prefixed credentials without a license gate. The f1 license flags are
    ''' checked by rpRestaurarTicketAcceso instead.
    ''' </summary>
    Public Function f1RestaurarTicketAcceso(strTicket As String) As Boolean

        strUltimaRespuestaXML = ""
        strUltimoPedidoFirmadoXML = ""
        f1RestaurarTicketAcceso = True
        Me.Identificador = "0"
        Dim ticket As New ticket
        Try
            Dim serializer As New XmlSerializer(GetType(ticket))
            Dim encoder As New System.Text.ASCIIEncoding()
            Dim byteArray As Byte() = encoder.GetBytes(strTicket)
            Dim mostream As New MemoryStream(byteArray)
            ticket = CType(serializer.Deserialize(mostream), ticket)
            If ticket.lastErrorNumero = 0 Then
                Me.Identificador = ticket.UniqueId.ToString
                ' The f1 fields are filled only when the saved error number is 0.
                f1token = ticket.Token
                f1sign = ticket.Sign
                tf1TicketHora = ticket.GenerationTime
                tf1TicketHoraVencimiento = ticket.ExpirationTime

                strUltimoMensajeError = ""
                iUltimoNumeroError = 0

                f1RestaurarTicketAcceso = True

            Else
                strUltimoMensajeError = ticket.lastErrorMensaje
                iUltimoNumeroError = ticket.lastErrorNumero
                f1RestaurarTicketAcceso = False
            End If
        Catch excepcionWsaa As Exception
            strUltimoMensajeError = excepcionWsaa.Message
            iUltimoNumeroError = 1
            f1RestaurarTicketAcceso = False
        End Try

        ' bf1TicketValido is set on every path.
        bf1TicketValido = f1RestaurarTicketAcceso
        Return f1RestaurarTicketAcceso

    End Function

    ''' <summary>
    ''' Restores the rp-prefixed credentials, gated by the f1 CAE/CAEA license flags.
    ''' </summary>
    Public Function rpRestaurarTicketAcceso(strTicket As String) As Boolean

        strUltimaRespuestaXML = ""
        strUltimoPedidoFirmadoXML = ""
        rpRestaurarTicketAcceso = True
        Me.Identificador = "0"
        Dim ticket As New ticket
        ' And binds tighter than Or, so this reads ((Cae Or Caea) And date-valid) Or Test. For
        ' example, with Cae False, Caea True and a valid date the call proceeds, while with both
        ' flags False in Fiscal mode it returns error 55.
        If (Me.f1LicenciaValidaCae = True Or Me.f1LicenciaValidaCaea = True) And Me.LicenciaFechaValida(Date.Today) = True Or Me.Modo = Factura.modoFiscal.Test Then

            Try
                Dim serializer As New XmlSerializer(GetType(ticket))
                Dim encoder As New System.Text.ASCIIEncoding()
                Dim byteArray As Byte() = encoder.GetBytes(strTicket)
                Dim mostream As New MemoryStream(byteArray)
                ticket = CType(serializer.Deserialize(mostream), ticket)
                If ticket.lastErrorNumero = 0 Then
                    Me.Identificador = ticket.UniqueId.ToString
                    ' Only the rp-prefixed fields receive the restored credentials.
                    rptoken = ticket.Token
                    rpsign = ticket.Sign
                    trpTicketHora = ticket.GenerationTime
                    trpTicketHoraVencimiento = ticket.ExpirationTime

                    strUltimoMensajeError = ""
                    iUltimoNumeroError = 0

                    rpRestaurarTicketAcceso = True

                Else
                    strUltimoMensajeError = ticket.lastErrorMensaje
                    iUltimoNumeroError = ticket.lastErrorNumero
                    rpRestaurarTicketAcceso = False
                End If
            Catch excepcionWsaa As Exception
                strUltimoMensajeError = excepcionWsaa.Message
                iUltimoNumeroError = 1
                rpRestaurarTicketAcceso = False
            End Try

        Else
            ' Error 55 is set, and getLicenciaMal() supplies the final message.
            Me.iUltimoNumeroError = 55
            Me.strUltimoMensajeError = "Licencia no válida"

            rpRestaurarTicketAcceso = False

            rpRestaurarTicketAcceso = False

            Me.strUltimoMensajeError = getLicenciaMal()

        End If

        ' brpTicketValido follows the result on both the gated and the parsed paths.
        brpTicketValido = rpRestaurarTicketAcceso
        Return rpRestaurarTicketAcceso

    End Function
    ''' <summary>
    ''' Restores the fx-prefixed credentials, gated by its own CAE/CAEA flags.
    ''' </summary>
    Public Function fxRestaurarTicketAcceso(strTicket As String) As Boolean

        strUltimaRespuestaXML = ""
        strUltimoPedidoFirmadoXML = ""
        fxRestaurarTicketAcceso = True
        Me.Identificador = "0"
        Dim ticket As New ticket
        ' Evaluates as ((fxLicenciaValidaCAE Or fxLicenciaValidaCAEA) And date-valid) Or Test.
        ' Either flag suffices when the date check passes.
        If (Me.fxLicenciaValidaCAE = True Or Me.fxLicenciaValidaCAEA = True) And Me.LicenciaFechaValida(Date.Today) = True Or Me.Modo = Factura.modoFiscal.Test Then

            Try
                Dim serializer As New XmlSerializer(GetType(ticket))
                Dim encoder As New System.Text.ASCIIEncoding()
                Dim byteArray As Byte() = encoder.GetBytes(strTicket)
                Dim mostream As New MemoryStream(byteArray)
                ticket = CType(serializer.Deserialize(mostream), ticket)
                If ticket.lastErrorNumero = 0 Then
                    Me.Identificador = ticket.UniqueId.ToString
                    ' Only the fx-prefixed credentials are written here.
                    fxtoken = ticket.Token
                    fxsign = ticket.Sign
                    tfxTicketHora = ticket.GenerationTime
                    tfxTicketHoraVencimiento = ticket.ExpirationTime

                    strUltimoMensajeError = ""
                    iUltimoNumeroError = 0

                    fxRestaurarTicketAcceso = True

                Else
                    strUltimoMensajeError = ticket.lastErrorMensaje
                    iUltimoNumeroError = ticket.lastErrorNumero
                    fxRestaurarTicketAcceso = False
                End If
            Catch excepcionWsaa As Exception
                strUltimoMensajeError = excepcionWsaa.Message
                iUltimoNumeroError = 1
                fxRestaurarTicketAcceso = False
            End Try

        Else
            Me.iUltimoNumeroError = 55
            Me.strUltimoMensajeError = "Licencia no válida"

            fxRestaurarTicketAcceso = False

            fxRestaurarTicketAcceso = False

            Me.strUltimoMensajeError = getLicenciaMal()

        End If

        ' bfxTicketValido mirrors the returned value.
        bfxTicketValido = fxRestaurarTicketAcceso
        Return fxRestaurarTicketAcceso

    End Function
    ''' <summary>
    ''' Restores the g-prefixed credentials, gated by gLicenciaValida with the date check, or by
    ''' Test mode.
    ''' </summary>
    Public Function gRestaurarTicketAcceso(strTicket As String) As Boolean

        strUltimaRespuestaXML = ""
        strUltimoPedidoFirmadoXML = ""
        gRestaurarTicketAcceso = True
        Me.Identificador = "0"
        Dim ticket As New ticket
        ' Because And is evaluated before Or, Test mode passes even when gLicenciaValida is False.
        If (Me.gLicenciaValida = True) And Me.LicenciaFechaValida(Date.Today) = True Or Me.Modo = Factura.modoFiscal.Test Then
            Try
                Dim serializer As New XmlSerializer(GetType(ticket))
                Dim encoder As New System.Text.ASCIIEncoding()
                Dim byteArray As Byte() = encoder.GetBytes(strTicket)
                Dim mostream As New MemoryStream(byteArray)
                ticket = CType(serializer.Deserialize(mostream), ticket)
                If ticket.lastErrorNumero = 0 Then
                    Me.Identificador = ticket.UniqueId.ToString
                    ' gtoken and gsign come from the ticket, and the times go into tgTicketHora
                    ' and tgTicketHoraVencimiento.
                    gtoken = ticket.Token
                    gsign = ticket.Sign
                    tgTicketHora = ticket.GenerationTime
                    tgTicketHoraVencimiento = ticket.ExpirationTime

                    strUltimoMensajeError = ""
                    iUltimoNumeroError = 0

                    gRestaurarTicketAcceso = True

                Else
                    strUltimoMensajeError = ticket.lastErrorMensaje
                    iUltimoNumeroError = ticket.lastErrorNumero
                    gRestaurarTicketAcceso = False
                End If
            Catch excepcionWsaa As Exception
                strUltimoMensajeError = excepcionWsaa.Message
                iUltimoNumeroError = 1
                gRestaurarTicketAcceso = False
            End Try

        Else
            Me.iUltimoNumeroError = 55
            Me.strUltimoMensajeError = "Licencia no válida"

            gRestaurarTicketAcceso = False

            gRestaurarTicketAcceso = False

            Me.strUltimoMensajeError = getLicenciaMal()

        End If

        ' bgTicketValido records the outcome; g1RestaurarTicketAcceso writes this same flag.
        bgTicketValido = gRestaurarTicketAcceso
        Return gRestaurarTicketAcceso

    End Function
    ''' <summary>
    ''' Restores g1token and g1sign under the g1LicenciaValida gate.
    ''' </summary>
    Public Function g1RestaurarTicketAcceso(strTicket As String) As Boolean

        strUltimaRespuestaXML = ""
        strUltimoPedidoFirmadoXML = ""
        g1RestaurarTicketAcceso = True
        Me.Identificador = "0"
        Dim ticket As New ticket
        If (Me.g1LicenciaValida = True) And Me.LicenciaFechaValida(Date.Today) = True Or Me.Modo = Factura.modoFiscal.Test Then
            Try
                Dim serializer As New XmlSerializer(GetType(ticket))
                Dim encoder As New System.Text.ASCIIEncoding()
                Dim byteArray As Byte() = encoder.GetBytes(strTicket)
                Dim mostream As New MemoryStream(byteArray)
                ticket = CType(serializer.Deserialize(mostream), ticket)
                If ticket.lastErrorNumero = 0 Then
                    Me.Identificador = ticket.UniqueId.ToString
                    ' The times and the validity flag set in this function are the same
                    ' tgTicketHora, tgTicketHoraVencimiento and bgTicketValido fields that
                    ' gRestaurarTicketAcceso writes, so whichever of the two ran last determines
                    ' them.
                    g1token = ticket.Token
                    g1sign = ticket.Sign
                    tgTicketHora = ticket.GenerationTime
                    tgTicketHoraVencimiento = ticket.ExpirationTime

                    strUltimoMensajeError = ""
                    iUltimoNumeroError = 0

                    g1RestaurarTicketAcceso = True

                Else
                    strUltimoMensajeError = ticket.lastErrorMensaje
                    iUltimoNumeroError = ticket.lastErrorNumero
                    g1RestaurarTicketAcceso = False
                End If
            Catch excepcionWsaa As Exception
                strUltimoMensajeError = excepcionWsaa.Message
                iUltimoNumeroError = 1
                g1RestaurarTicketAcceso = False
            End Try

        Else
            ' Error 55 is set, and getLicenciaMal() supplies the final message.
            Me.iUltimoNumeroError = 55
            Me.strUltimoMensajeError = "Licencia no válida"

            g1RestaurarTicketAcceso = False

            g1RestaurarTicketAcceso = False

            Me.strUltimoMensajeError = getLicenciaMal()

        End If

        ' This is the same flag gRestaurarTicketAcceso sets.
        bgTicketValido = g1RestaurarTicketAcceso
        Return g1RestaurarTicketAcceso

    End Function
    ''' <summary>
    ''' Delegates entirely to the lpg version, so a cg restore fills the lpg-prefixed fields and
    ''' blpgTicketValido and uses lpg's combined license gate.
    ''' </summary>
    Public Function cgRestaurarTicketAcceso(strTicket As String) As Boolean

        Return lpgRestaurarTicketAcceso(strTicket)

    End Function
    ''' <summary>
    ''' Returns whatever lpgGuardarTicketAcceso produces, so cg and lpg save and restore through the
    ''' same fields.
    ''' </summary>
    Public Function cgGuardarTicketAcceso() As String

        Return lpgGuardarTicketAcceso()

    End Function


    ''' <summary>
    ''' Restores the lpg-prefixed credentials. Callers of cgRestaurarTicketAcceso also arrive here.
    ''' </summary>
    Public Function lpgRestaurarTicketAcceso(strTicket As String) As Boolean

        strUltimaRespuestaXML = ""
        strUltimoPedidoFirmadoXML = ""
        lpgRestaurarTicketAcceso = True
        Me.Identificador = "0"
        Dim ticket As New ticket
        ' Any one of the lpg, cg or lsg license flags is enough when the date check passes; Test
        ' mode bypasses all of them.
        If (Me.lpgLicenciaValida = True Or Me.cgLicenciaValida = True Or Me.lsgLicenciaValida = True) And Me.LicenciaFechaValida(Date.Today) = True Or Me.Modo = Factura.modoFiscal.Test Then
            Try
                Dim serializer As New XmlSerializer(GetType(ticket))
                Dim encoder As New System.Text.ASCIIEncoding()
                Dim byteArray As Byte() = encoder.GetBytes(strTicket)
                Dim mostream As New MemoryStream(byteArray)
                ticket = CType(serializer.Deserialize(mostream), ticket)
                If ticket.lastErrorNumero = 0 Then
                    Me.Identificador = ticket.UniqueId.ToString
                    ' lpgtoken and lpgSign are the fields filled for both the lpg and cg entry
                    ' points.
                    lpgtoken = ticket.Token
                    lpgSign = ticket.Sign
                    tlpgTicketHora = ticket.GenerationTime
                    tlpgTicketHoraVencimiento = ticket.ExpirationTime

                    strUltimoMensajeError = ""
                    iUltimoNumeroError = 0

                    lpgRestaurarTicketAcceso = True

                Else
                    strUltimoMensajeError = ticket.lastErrorMensaje
                    iUltimoNumeroError = ticket.lastErrorNumero
                    lpgRestaurarTicketAcceso = False
                End If
            Catch excepcionWsaa As Exception
                strUltimoMensajeError = excepcionWsaa.Message
                iUltimoNumeroError = 1
                lpgRestaurarTicketAcceso = False
            End Try

        Else
            Me.iUltimoNumeroError = 55
            Me.strUltimoMensajeError = "Licencia no válida"

            lpgRestaurarTicketAcceso = False

            lpgRestaurarTicketAcceso = False

            Me.strUltimoMensajeError = getLicenciaMal()

        End If

        ' blpgTicketValido is set on every path.
        blpgTicketValido = lpgRestaurarTicketAcceso
        Return lpgRestaurarTicketAcceso

    End Function
    ''' <summary>
    ''' Restores the lum-prefixed credentials, gated by lumLicenciaValida with the date check, or by
    ''' Test mode.
    ''' </summary>
    Public Function lumRestaurarTicketAcceso(strTicket As String) As Boolean

        strUltimaRespuestaXML = ""
        strUltimoPedidoFirmadoXML = ""
        lumRestaurarTicketAcceso = True
        Me.Identificador = "0"
        Dim ticket As New ticket
        If (Me.lumLicenciaValida = True) And Me.LicenciaFechaValida(Date.Today) = True Or Me.Modo = Factura.modoFiscal.Test Then
            Try
                Dim serializer As New XmlSerializer(GetType(ticket))
                Dim encoder As New System.Text.ASCIIEncoding()
                Dim byteArray As Byte() = encoder.GetBytes(strTicket)
                Dim mostream As New MemoryStream(byteArray)
                ticket = CType(serializer.Deserialize(mostream), ticket)
                If ticket.lastErrorNumero = 0 Then
                    Me.Identificador = ticket.UniqueId.ToString
                    ' Only the lum-prefixed fields receive the credentials.
                    lumtoken = ticket.Token
                    lumSign = ticket.Sign
                    tlumTicketHora = ticket.GenerationTime
                    tlumTicketHoraVencimiento = ticket.ExpirationTime

                    strUltimoMensajeError = ""
                    iUltimoNumeroError = 0

                    lumRestaurarTicketAcceso = True

                Else
                    strUltimoMensajeError = ticket.lastErrorMensaje
                    iUltimoNumeroError = ticket.lastErrorNumero
                    lumRestaurarTicketAcceso = False
                End If
            Catch excepcionWsaa As Exception
                strUltimoMensajeError = excepcionWsaa.Message
                iUltimoNumeroError = 1
                lumRestaurarTicketAcceso = False
            End Try

        Else
            ' Error 55 is set, and getLicenciaMal() supplies the final message.
            Me.iUltimoNumeroError = 55
            Me.strUltimoMensajeError = "Licencia no válida"

            lumRestaurarTicketAcceso = False

            lumRestaurarTicketAcceso = False

            Me.strUltimoMensajeError = getLicenciaMal()

        End If

        ' blumTicketValido follows the result.
        blumTicketValido = lumRestaurarTicketAcceso
        Return lumRestaurarTicketAcceso

    End Function


    'Forza certificado SSL.
    Public Function forzarCertificadoSSL(bvalor As Boolean) As Boolean


        ' ServicePointManager's callback applies to every later HTTPS connection made through the
        ' .NET networking stack in the process, not just this instance. True installs
        ' customXertificateValidation, and False sets Nothing so default validation is used again.
        ' The function returns True in both cases.
        If bvalor = True Then
            ServicePointManager.ServerCertificateValidationCallback = New RemoteCertificateValidationCallback(AddressOf customXertificateValidation)
        Else
            ServicePointManager.ServerCertificateValidationCallback = Nothing
        End If
        forzarCertificadoSSL = True
    End Function

    Public Function sforzarCertificadoSSL(svalor As String) As Boolean


        ' Any non-blank string installs the callback, and an empty or whitespace-only string
        ' removes it. svalor must not be Nothing, because Trim is called on it outside any Try.
        If svalor.Trim <> "" Then
            ServicePointManager.ServerCertificateValidationCallback = New RemoteCertificateValidationCallback(AddressOf customXertificateValidation)
        Else
            ServicePointManager.ServerCertificateValidationCallback = Nothing
        End If
        ' Like the Boolean version, this always reports True.
        sforzarCertificadoSSL = True
    End Function


    ''' <summary>
    ''' Restores the lsp-prefixed credentials, gated by lspLicenciaValida with the date check, or by
    ''' Test mode.
    ''' </summary>
    Public Function lspRestaurarTicketAcceso(strTicket As String) As Boolean

        strUltimaRespuestaXML = ""
        strUltimoPedidoFirmadoXML = ""
        lspRestaurarTicketAcceso = True
        Me.Identificador = "0"
        Dim ticket As New ticket
        ' Evaluates as (lspLicenciaValida And date-valid) Or Test, so a False date check blocks
        ' the call outside Test mode.
        If (Me.lspLicenciaValida = True) And Me.LicenciaFechaValida(Date.Today) = True Or Me.Modo = Factura.modoFiscal.Test Then
            Try
                Dim serializer As New XmlSerializer(GetType(ticket))
                Dim encoder As New System.Text.ASCIIEncoding()
                Dim byteArray As Byte() = encoder.GetBytes(strTicket)
                Dim mostream As New MemoryStream(byteArray)
                ticket = CType(serializer.Deserialize(mostream), ticket)
                If ticket.lastErrorNumero = 0 Then
                    Me.Identificador = ticket.UniqueId.ToString
                    ' lsptoken, lspSign and the lsp times are the only credentials this function
                    ' writes.
                    lsptoken = ticket.Token
                    lspSign = ticket.Sign
                    tlspTicketHora = ticket.GenerationTime
                    tlspTicketHoraVencimiento = ticket.ExpirationTime

                    strUltimoMensajeError = ""
                    iUltimoNumeroError = 0

                    lspRestaurarTicketAcceso = True

                Else
                    strUltimoMensajeError = ticket.lastErrorMensaje
                    iUltimoNumeroError = ticket.lastErrorNumero
                    lspRestaurarTicketAcceso = False
                End If
            Catch excepcionWsaa As Exception
                ' Parsing failures are reported as error 1, and the lsp fields keep their previous
                ' values.
                strUltimoMensajeError = excepcionWsaa.Message
                iUltimoNumeroError = 1
                lspRestaurarTicketAcceso = False
            End Try

        Else
            Me.iUltimoNumeroError = 55
            Me.strUltimoMensajeError = "Licencia no válida"

            lspRestaurarTicketAcceso = False

            lspRestaurarTicketAcceso = False

            Me.strUltimoMensajeError = getLicenciaMal()

        End If

        ' blspTicketValido is set on every path, including the license failure.
        blspTicketValido = lspRestaurarTicketAcceso
        Return lspRestaurarTicketAcceso

    End Function

End Class
