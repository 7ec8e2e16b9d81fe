' Obtains access tickets (token, sign, generation and expiry times) from the login service, one
' method per service family, and can turn a stored ticket back into XML. Each ObtenerTicket method
' follows the same path: clear the last request and response XML and Identificador, check the
' license, choose the test address or a production address depending on Modo, copy proxy settings
' onto a new ticket object, and call ObtenerLoginTicketResponse with the service name. It then
' copies the captured XML, the certificate expiry, and either the token data or the error into
' fields of this instance. The last-XML, error and Identificador fields are shared by all these
' methods and overwritten by each call, so they describe only the most recent request.
' getLicenciaInfo reads individual license bits, and cpeObtenerTicket uses them in its license
' check.
Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Cryptography
Imports System.Security.Cryptography.Pkcs
Imports System.Text
Imports System
Imports WSAFIPFE.Factura
Imports MySql.Data.MySqlClient
Imports System.Xml.Serialization
Imports System.ServiceModel
Imports System.Net.Sockets
Imports WSAFIPFE.afipTest
Imports System.IO
Imports System.Web

Partial Public Class Factura

    ''' <summary>
    ''' Serializes the cc ticket now held in cctoken, ccsign and its two times (as stored by
    ''' ccObtenerTicket) into XML of the ticket type, without contacting any service. Identificador
    ''' is forced to "0" first, so the serialized UniqueId is 0, and the last-XML and error fields
    ''' are cleared as a side effect.
    ''' </summary>
    Public Function ccGuardarTicketAcceso() As String

        'Usado para guardar los toquen sign y vto.
        strUltimaRespuestaXML = "" : strUltimoPedidoXML = "" : strUltimoPedidoFirmadoXML = "" : Identificador = "0"

        Dim ticketRespuesta As ticket
        ticketRespuesta = New ticket
        ' CLng then CUInt turns the "0" just assigned into an unsigned 0, so this conversion
        ' always gets a numeric, non-negative value here.
        ticketRespuesta.UniqueId = CUInt(CLng(Identificador))
        ticketRespuesta.iModo = Modo
        ticketRespuesta.Token = cctoken
        ticketRespuesta.Sign = ccsign
        ticketRespuesta.GenerationTime = tccTicketHora
        ticketRespuesta.ExpirationTime = tccTicketHoraVencimiento

        strUltimoMensajeError = "" : iUltimoNumeroError = 0

        ' The serializer writes the ticket's public members into the memory stream. Rewinding to
        ' position 0 before reading is required, because otherwise ReadToEnd would start at the
        ' end and return an empty string.
        Dim XMLS As New XmlSerializer(GetType(ticket))
        Dim UE As New System.Text.ASCIIEncoding
        Dim ms As System.IO.MemoryStream
        'Creamos el "fichero" en memoria que contendrá el XML serializado
        ms = New System.IO.MemoryStream
        'Serializamos el ticket hacia el "fichero" en memoria
        XMLS.Serialize(ms, ticketRespuesta)
        'Nos situamos al principio del "fichero" en memoria
        ms.Position = 0
        Dim sr As StreamReader
        sr = New StreamReader(ms)
        Return sr.ReadToEnd

    End Function

    ''' <summary>
    ''' Same serialization as ccGuardarTicketAcceso, but taken from the oc fields (octoken, ocsign,
    ''' tocTicketHora, tocTicketHoraVencimiento), with the same resets of Identificador, the XML
    ''' fields and the error fields.
    ''' </summary>
    Public Function ocGuardarTicketAcceso() As String
        'Usado para guardar los toquen sign y vto.
        strUltimaRespuestaXML = "" : strUltimoPedidoXML = "" : strUltimoPedidoFirmadoXML = "" : Identificador = "0"

        Dim ticketRespuesta As ticket
        ticketRespuesta = New ticket
        ticketRespuesta.UniqueId = CUInt(CLng(Identificador))
        ticketRespuesta.iModo = Modo
        ticketRespuesta.Token = octoken
        ticketRespuesta.Sign = ocsign
        ticketRespuesta.GenerationTime = tocTicketHora
        ticketRespuesta.ExpirationTime = tocTicketHoraVencimiento

        strUltimoMensajeError = "" : iUltimoNumeroError = 0

        Dim XMLS As New XmlSerializer(GetType(ticket))
        Dim UE As New System.Text.ASCIIEncoding
        Dim ms As System.IO.MemoryStream
        'Creamos el "fichero" en memoria que contendrá el XML serializado
        ms = New System.IO.MemoryStream
        'Serializamos el ticket hacia el "fichero" en memoria
        XMLS.Serialize(ms, ticketRespuesta)
        'Nos situamos al principio del "fichero" en memoria
        ms.Position = 0
        Dim sr As StreamReader
        sr = New StreamReader(ms)
        Return sr.ReadToEnd

    End Function

    ''' <summary>
    ''' Requests a ticket for the service named by bNombreServicio. On success it stores btoken,
    ''' bsign, tbTicketHora and tbTicketHoraVencimiento and sets bbTicketValido to True. On any
    ''' failure bbTicketValido ends False and the reason is left in iUltimoNumeroError and
    ''' strUltimoMensajeError. Returns the same Boolean it stores.
    ''' </summary>
    Friend Function bObtenerTicket() As Boolean

        strUltimaRespuestaXML = "" : strUltimoPedidoXML = "" : strUltimoPedidoFirmadoXML = "" : Identificador = "0"

        Dim bResultado As Boolean = False
        Dim sDireccionWSAAWSDL As String

        ' The early exit needs all three conditions: the license flag is off, LicenciaFechaValida
        ' is false for today, and Modo is not Test. The operands are joined with And rather than
        ' AndAlso, so LicenciaFechaValida is always evaluated.
        If Not LicenciaValida And Not Me.LicenciaFechaValida(Date.Today) And Modo <> modoFiscal.Test Then
            ' Error number 5 is kept, but the fixed message is replaced at once by the text from
            ' getLicenciaMal, which adds the license data and the expiry.
            iUltimoNumeroError = 5 : strUltimoMensajeError = "Licencia no válida"
            bResultado = False : strUltimoMensajeError = getLicenciaMal()
            bbTicketValido = bResultado
            Return bResultado
        End If

        ' Starts from the test address. Only Fiscal mode switches to the configured
        ' DireccionServicio, so any other Modo value keeps the test address.
        sDireccionWSAAWSDL = "https://wsaahomo.afip.gov.ar/ws/services/LoginCms?WSDL"

        If Modo = modoFiscal.Fiscal Then sDireccionWSAAWSDL = DireccionServicio


        Dim TA As New ticket
        ' Proxy settings are copied only when a user name is set. With an empty ProxyUserName the
        ' ticket object keeps its own defaults, even if ProxyHost is filled.
        If ProxyUserName = "" Then

        Else
            TA.ProxyDomain = ProxyDomain
            TA.ProxyHost = ProxyHost
            TA.ProxyPort = ProxyPort
            TA.ProxyUserName = ProxyUserName
            TA.ProxyUserPassword = ProxyUserPassword
        End If

        Dim sServicio As String = bNombreServicio
        Try
            ' Identificador was reset at entry, so that reset value is what gets passed in. The
            ' certificate path, its path-type flag, password and type come from this instance's
            ' settings.
            Dim Ticketxml As String = TA.ObtenerLoginTicketResponse(sServicio, sDireccionWSAAWSDL, Me.RutaArchivoCertificado, Modo, Me.Identificador, ArchivoError, iTipoRutaArchivoCertificado, Me.ArchivoCertificadoPassword, Me.ArchivoCertificadoTipo)
            ' The request, signed request, response and certificate expiry are copied before the
            ' result is checked, so they are available for diagnosis even when the service
            ' returned an error.
            strUltimoPedidoXML = TA.UltimoPedidoXML.OuterXml
            strUltimoPedidoFirmadoXML = TA.UltimoPedidoFirmadoXML
            strUltimaRespuestaXML = Ticketxml
            strArchivoCertificadoVto = TA.vto
            ' The ticket object reports success through lastErrorNumero = 0, not through an
            ' exception. Only then does Identificador take the UniqueId it produced and the token
            ' data get stored.
            If TA.lastErrorNumero = 0 Then
                Identificador = TA.UniqueId.ToString
                btoken = TA.Token : bsign = TA.Sign : tbTicketHora = TA.GenerationTime : tbTicketHoraVencimiento = TA.ExpirationTime
                strUltimoMensajeError = "" : iUltimoNumeroError = 0
                bResultado = True
                bbTicketValido = bResultado
                Return bResultado
            Else
                strUltimoMensajeError = TA.lastErrorMensaje : iUltimoNumeroError = TA.lastErrorNumero
            End If
        Catch ex As Exception
            ' Any exception, including one raised while reading the XML properties above, is
            ' reported as the generic error number 1 with the exception text.
            strUltimoMensajeError = ex.Message : iUltimoNumeroError = 1
        End Try

        ' Reached after a service error or an exception. bResultado is still False here, so the
        ' valid flag is cleared.
        bbTicketValido = bResultado
        Return bResultado

    End Function

    ''' <summary>
    ''' Same flow as bObtenerTicket for the x service: it checks xLicenciaValida, uses
    ''' xNombreServicio, and on success fills xtoken, xsign, txTicketHora, txTicketHoraVencimiento
    ''' and bxTicketValido.
    ''' </summary>
    Friend Function xObtenerTicket() As Boolean

        strUltimaRespuestaXML = "" : strUltimoPedidoXML = "" : strUltimoPedidoFirmadoXML = "" : Identificador = "0"

        Dim bResultado As Boolean = False
        Dim sDireccionWSAAWSDL As String

        If Not xLicenciaValida And Not Me.LicenciaFechaValida(Date.Today) And Modo <> modoFiscal.Test Then
            iUltimoNumeroError = 5 : strUltimoMensajeError = "Licencia no válida"
            bResultado = False : strUltimoMensajeError = getLicenciaMal()
            bxTicketValido = bResultado
            Return bResultado
        End If

        sDireccionWSAAWSDL = "https://wsaahomo.afip.gov.ar/ws/services/LoginCms?WSDL"

        If Modo = modoFiscal.Fiscal Then sDireccionWSAAWSDL = DireccionServicio


        Dim TA As New ticket
        If ProxyUserName = "" Then

        Else
            TA.ProxyDomain = ProxyDomain
            TA.ProxyHost = ProxyHost
            TA.ProxyPort = ProxyPort
            TA.ProxyUserName = ProxyUserName
            TA.ProxyUserPassword = ProxyUserPassword
        End If

        Dim sServicio As String = xNombreServicio
        Try
            Dim Ticketxml As String = TA.ObtenerLoginTicketResponse(sServicio, sDireccionWSAAWSDL, Me.RutaArchivoCertificado, Modo, Me.Identificador, ArchivoError, iTipoRutaArchivoCertificado, Me.ArchivoCertificadoPassword, Me.ArchivoCertificadoTipo)
            strUltimoPedidoXML = TA.UltimoPedidoXML.OuterXml
            strUltimoPedidoFirmadoXML = TA.UltimoPedidoFirmadoXML
            strUltimaRespuestaXML = Ticketxml
            strArchivoCertificadoVto = TA.vto
            If TA.lastErrorNumero = 0 Then
                Identificador = TA.UniqueId.ToString
                xtoken = TA.Token : xsign = TA.Sign : txTicketHora = TA.GenerationTime : txTicketHoraVencimiento = TA.ExpirationTime
                strUltimoMensajeError = "" : iUltimoNumeroError = 0
                bResultado = True
                bxTicketValido = bResultado
                Return bResultado
            Else
                strUltimoMensajeError = TA.lastErrorMensaje : iUltimoNumeroError = TA.lastErrorNumero
            End If
        Catch ex As Exception
            strUltimoMensajeError = ex.Message : iUltimoNumeroError = 1
        End Try

        bxTicketValido = bResultado
        Return bResultado

    End Function

    ''' <summary>
    ''' Marks the x ticket valid without any network call. Identificador becomes "1" and xtoken and
    ''' xsign get fixed literal values, while txTicketHora and txTicketHoraVencimiento are left as
    ''' they were. It always returns True.
    ''' </summary>
    Friend Function xObtenerTicket2() As Boolean
        strUltimaRespuestaXML = "" : strUltimoPedidoXML = "" : strUltimoPedidoFirmadoXML = "" : Identificador = "0"

        Dim bResultado As Boolean = True
        Identificador = "1"

        xtoken = "TOKEN_PLACEHOLDER"
        xsign = "SIGN_PLACEHOLDER"
        strUltimoMensajeError = "" : iUltimoNumeroError = 0

        bxTicketValido = bResultado
        Return bResultado

    End Function

    ''' <summary>
    ''' Same flow for the cc service, storing into cctoken, ccsign, tccTicketHora and
    ''' tccTicketHoraVencimiento. The result can then be serialized with ccGuardarTicketAcceso.
    ''' </summary>
    Friend Function ccObtenerTicket() As Boolean

        strUltimaRespuestaXML = "" : strUltimoPedidoXML = "" : strUltimoPedidoFirmadoXML = "" : Identificador = "0"

        Dim bResultado As Boolean = False
        Dim sDireccionWSAAWSDL As String

        If Not ccLicenciaValida And Not Me.LicenciaFechaValida(Date.Today) And Modo <> modoFiscal.Test Then
            ' Unlike bObtenerTicket, this check does not set iUltimoNumeroError. The caller gets
            ' False and the getLicenciaMal message, with whatever error number was last stored.
            bResultado = False : strUltimoMensajeError = "Licencia no válida"
            bResultado = False : strUltimoMensajeError = getLicenciaMal()
            bccTicketValido = bResultado
            Return bResultado
        End If

        sDireccionWSAAWSDL = "https://wsaahomo.afip.gov.ar/ws/services/LoginCms?WSDL"

        If Modo = modoFiscal.Fiscal Then sDireccionWSAAWSDL = DireccionServicio


        Dim TA As New ticket
        If ProxyUserName = "" Then

        Else
            TA.ProxyDomain = ProxyDomain
            TA.ProxyHost = ProxyHost
            TA.ProxyPort = ProxyPort
            TA.ProxyUserName = ProxyUserName
            TA.ProxyUserPassword = ProxyUserPassword
        End If

        Dim sServicio As String = ccNombreServicio

        Try
            Dim Ticketxml As String = TA.ObtenerLoginTicketResponse(sServicio, sDireccionWSAAWSDL, Me.RutaArchivoCertificado, Modo, Me.Identificador, ArchivoError, iTipoRutaArchivoCertificado, Me.ArchivoCertificadoPassword, Me.ArchivoCertificadoTipo)
            strUltimoPedidoXML = TA.UltimoPedidoXML.OuterXml
            strUltimoPedidoFirmadoXML = TA.UltimoPedidoFirmadoXML
            strUltimaRespuestaXML = Ticketxml
            strArchivoCertificadoVto = TA.vto
            If TA.lastErrorNumero = 0 Then

                Identificador = TA.UniqueId.ToString

                cctoken = TA.Token : ccsign = TA.Sign : tccTicketHora = TA.GenerationTime : tccTicketHoraVencimiento = TA.ExpirationTime
                strUltimoMensajeError = "" : iUltimoNumeroError = 0
                bResultado = True
                bccTicketValido = bResultado
                Return bResultado
            Else
                strUltimoMensajeError = TA.lastErrorMensaje
                iUltimoNumeroError = TA.lastErrorNumero
            End If
        Catch ex As Exception
            strUltimoMensajeError = ex.Message
            iUltimoNumeroError = 1

        End Try

        bccTicketValido = bResultado
        Return bResultado

    End Function

    ''' <summary>
    ''' Requests the f1 ticket, with a different license check. If the f1 CAE or CAEA flag is on
    ''' while LicenciaFechaValida is false for today outside Test, nothing is requested: the method
    ''' falls through, sets bf1TicketValido to False and returns False without updating the error
    ''' fields. Otherwise it also needs LicenciaValida2020final or Test mode.
    ''' </summary>
    Friend Function f1ObtenerTicket() As Boolean

        strUltimaRespuestaXML = "" : strUltimoPedidoXML = "" : strUltimoPedidoFirmadoXML = "" : Identificador = "0"

        Dim bResultado As Boolean = False
        Dim sDireccionWSAAWSDL As String

        ' ianousado takes the current year on every call, before any check.
        ianousado = System.DateTime.Today.Year
        If (f1LicenciaValidaCae Or f1LicenciaValidaCaea) And Not Me.LicenciaFechaValida(Date.Today) And Modo <> modoFiscal.Test Then

        Else

            ' In Test mode the request goes ahead whatever LicenciaValida2020final is. In any
            ' other mode that flag must be set.
            If Me.LicenciaValida2020final Or Modo = modoFiscal.Test Then
                sDireccionWSAAWSDL = "https://wsaahomo.afip.gov.ar/ws/services/LoginCms?WSDL"

                ' As in the b, x and cc methods, Fiscal mode uses the configured
                ' DireccionServicio.
                If Modo = modoFiscal.Fiscal Then sDireccionWSAAWSDL = DireccionServicio


                Dim TA As New ticket
                If ProxyUserName = "" Then

                Else
                    TA.ProxyDomain = ProxyDomain
                    TA.ProxyHost = ProxyHost
                    TA.ProxyPort = ProxyPort
                    TA.ProxyUserName = ProxyUserName
                    TA.ProxyUserPassword = ProxyUserPassword
                End If

                Dim sServicio As String = f1NombreServicio
                Dim Ticketxml As String
                Try
                    Ticketxml = TA.ObtenerLoginTicketResponse(sServicio, sDireccionWSAAWSDL, Me.RutaArchivoCertificado, Modo, Me.Identificador, ArchivoError, iTipoRutaArchivoCertificado, Me.ArchivoCertificadoPassword, Me.ArchivoCertificadoTipo)
                    strUltimoPedidoXML = TA.UltimoPedidoXML.OuterXml
                    strUltimoPedidoFirmadoXML = TA.UltimoPedidoFirmadoXML
                    strUltimaRespuestaXML = Ticketxml
                    strArchivoCertificadoVto = TA.vto
                    If TA.lastErrorNumero = 0 Then
                        Identificador = TA.UniqueId.ToString

                        f1token = TA.Token : f1sign = TA.Sign : tf1TicketHora = TA.GenerationTime : tf1TicketHoraVencimiento = TA.ExpirationTime
                        strUltimoMensajeError = "" : iUltimoNumeroError = 0
                        bResultado = True
                        bf1TicketValido = bResultado
                        Return bResultado
                    Else
                        strUltimoMensajeError = TA.lastErrorMensaje : iUltimoNumeroError = TA.lastErrorNumero

                    End If
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message : iUltimoNumeroError = 1
                End Try
            Else
                ' A missing update license gives error 199. This branch returns without touching
                ' bf1TicketValido, so an f1 ticket that was valid before stays flagged valid.
                bResultado = False : iUltimoNumeroError = 199 : strUltimoMensajeError = "Falta licencia de actualización 2020(21). https://licencias.example/actualizacion-2020"

                Return bResultado

            End If
        End If
        bf1TicketValido = bResultado
        Return bResultado

    End Function

    ''' <summary>
    ''' Builds the license error text from the trimmed LicenciaDatos and from LicenciaHastaS. Every
    ''' license check in this class that fails with an error message uses it.
    ''' </summary>
    Friend Function getLicenciaMal() As String
        Dim sRe As String = ""
        sRe = "Licencia no válida. CUIT(id):" & LicenciaDatos.Trim & " vto.:" & LicenciaHastaS
        Return sRe
    End Function

    ''' <summary>
    ''' Returns "SI" or "NO" for one license bit. For nTipo 0 the bit string is LicenciaCreacion or,
    ''' when that is empty or "hoy", LicenciaValor written in base 2, and nIndice counts from the
    ''' rightmost character. Every other nTipo returns "NO".
    ''' </summary>
    Public Function getLicenciaInfo(nIndice As Integer, nTipo As Integer) As String
        'nIndice: Posición del puntero en la info
        'nTipo : 0=Sólo los servicios a que esta autorizado, 1=Licencia vARCA, 2=Aplicaciones: p1, P4,p5, FacturaW, FacturaWinNet, FacturaX, ...

        Dim sRe As String = ""
        ' A fixed cutoff date, parsed with an exact format. It affects only bit 30.
        Dim dLicenciaValidaHasta As Date = DateTime.ParseExact("20260113", "yyyyMMdd", Nothing)

        Dim sRel As String = Me.LicenciaCreacion.Trim
        ' Example: LicenciaValor 5 gives "101", so nIndice 0 and 2 read "1" and nIndice 1 reads
        ' "0".
        If sRel = "" Or sRel = "hoy" Then sRel = Convert.ToString(LicenciaValor, 2)  'Si la licencia es nueva, hay que generarla en string binario

        Select Case nTipo
            Case 0  'WSAFIPFE
                Dim NLargo As Integer = sRel.Length

                ' An index at or past the string length means the bit is absent and counts as
                ' "NO": with "101", nIndice 3 gives 4 > 3. nIndice must be zero or more.
                If nIndice + 1 > NLargo Then

                    sRe = "NO"
                Else
                    ' NLargo - nIndice - 1 maps bit positions to characters counted from the
                    ' right: with length 3, nIndice 0 reads character 2. The Char read from the
                    ' string is converted to a one-character string.
                    sRe = sRel(NLargo - nIndice - 1)


                    If sRe = "1" Then
                        sRe = "SI"
                        ' Bit 30 is the only bit with an expiry: after the cutoff date it reports
                        ' "NO" even when set.
                        If nIndice = 30 Then
                            If Today > dLicenciaValidaHasta Then
                                sRe = "NO"
                            End If
                        End If
                    Else
                        sRe = "NO"
                    End If
                End If

            Case Else
                sRe = "NO"
        End Select

        Return sRe


    End Function

    ''' <summary>
    ''' Requests the ticket for the p1 family, where p1Version chooses the service name. On success
    ''' it fills p1token, p1sign, tp1TicketHora, tp1TicketHoraVencimiento and bp1TicketValido. A
    ''' license failure returns False without changing bp1TicketValido.
    ''' </summary>
    Friend Function p1ObtenerTicket() As Boolean

        strUltimaRespuestaXML = "" : strUltimoPedidoXML = "" : strUltimoPedidoFirmadoXML = "" : Identificador = "0"

        Dim bResultado As Boolean = False
        Dim sDireccionWSAAWSDL As String

        If Not p1LicenciaValida And Not Me.LicenciaFechaValida(Date.Today) And Modo <> modoFiscal.Test Then
            bResultado = False : strUltimoMensajeError = "Licencia no válida"
            bResultado = False : strUltimoMensajeError = getLicenciaMal()
            Return bResultado
        End If

        sDireccionWSAAWSDL = "https://wsaahomo.afip.gov.ar/ws/services/LoginCms?WSDL"

        ' In Fiscal mode every p1Version branch picks the same fixed production address, and
        ' DireccionServicio is not used.
        If Modo = modoFiscal.Fiscal Then
            Select Case p1Version
                Case 52, 5, 55  ' Es Géne asi que no hace falta el certificad de producción
                    sDireccionWSAAWSDL = "https://wsaa.afip.gov.ar/ws/services/LoginCms?WSDL"
                Case 4
                    sDireccionWSAAWSDL = "https://wsaa.afip.gov.ar/ws/services/LoginCms?WSDL"
                Case 13
                    sDireccionWSAAWSDL = "https://wsaa.afip.gov.ar/ws/services/LoginCms?WSDL"
                Case 100
                    sDireccionWSAAWSDL = "https://wsaa.afip.gov.ar/ws/services/LoginCms?WSDL"
                Case Else
                    sDireccionWSAAWSDL = "https://wsaa.afip.gov.ar/ws/services/LoginCms?WSDL"
            End Select
        End If


        Dim TA As New ticket
        If ProxyUserName = "" Then

        Else
            TA.ProxyDomain = ProxyDomain
            TA.ProxyHost = ProxyHost
            TA.ProxyPort = ProxyPort
            TA.ProxyUserName = ProxyUserName
            TA.ProxyUserPassword = ProxyUserPassword
        End If

        Dim sServicio As String
        ' Service name by version: 52 and 5 use p5NombreServicio, while 4, 55, 13 and 100 each use
        ' their own name. Any other value, for example 7, falls back to p1NombreServicio.
        Select Case p1Version
            Case 52, 5
                sServicio = p5NombreServicio
            Case 4
                sServicio = p4NombreServicio
            Case 55 ' Es Géne asi que no hace falta el certificad de producción
                sServicio = p55NombreServicio
            Case 13
                sServicio = p13NombreServicio
            Case 100
                sServicio = p100NombreServicio
            Case Else
                sServicio = p1NombreServicio
        End Select

        Try
            Dim Ticketxml As String = TA.ObtenerLoginTicketResponse(sServicio, sDireccionWSAAWSDL, Me.RutaArchivoCertificado, Modo, Me.Identificador, ArchivoError, iTipoRutaArchivoCertificado, Me.ArchivoCertificadoPassword, Me.ArchivoCertificadoTipo)
            strUltimoPedidoXML = TA.UltimoPedidoXML.OuterXml
            strUltimoPedidoFirmadoXML = TA.UltimoPedidoFirmadoXML
            strUltimaRespuestaXML = Ticketxml
            strArchivoCertificadoVto = TA.vto
            If TA.lastErrorNumero = 0 Then


                Identificador = TA.UniqueId.ToString
                p1token = TA.Token : p1sign = TA.Sign : tp1TicketHora = TA.GenerationTime : tp1TicketHoraVencimiento = TA.ExpirationTime
                strUltimoMensajeError = "" : iUltimoNumeroError = 0
                bResultado = True
                bp1TicketValido = bResultado
                Return bResultado
            Else
                strUltimoMensajeError = TA.lastErrorMensaje
                iUltimoNumeroError = TA.lastErrorNumero
            End If
        Catch ex As Exception
            strUltimoMensajeError = ex.Message
            iUltimoNumeroError = 1
        End Try

        bp1TicketValido = bResultado

        Return bResultado

    End Function
    ' fin función obtener ticket

    'Público, llama a la mimisma funcioón x
    Public Function sriObtenerTicketAcceso() As Boolean
        'Usado para guardar los toquen sign y vto.
        Return sriObtenerTicket()
    End Function

    ''' <summary>
    ''' Public entry point that only delegates to cpeObtenerTicket and returns its result.
    ''' </summary>
    Public Function cpeObtenerTicketAcceso() As Boolean
        'Usado para guardar los toquen sign y vto.
        Return cpeObtenerTicket()
    End Function

    ''' <summary>
    ''' Public request for the sri service. Fiscal mode uses a fixed production address instead of
    ''' DireccionServicio, and success fills sritoken, srisign, tsriTicketHora,
    ''' tsriTicketHoraVencimiento and bsriTicketValido. A license failure leaves bsriTicketValido
    ''' unchanged.
    ''' </summary>
    Public Function sriObtenerTicket() As Boolean
        strUltimaRespuestaXML = "" : strUltimoPedidoXML = "" : strUltimoPedidoFirmadoXML = "" : Identificador = "0"

        Dim bResultado As Boolean = False
        Dim sDireccionWSAAWSDL As String

        If Not sriLicenciaValida And Not Me.LicenciaFechaValida(Date.Today) And Modo <> modoFiscal.Test Then
            bResultado = False : strUltimoMensajeError = "Licencia no válida"
            bResultado = False : strUltimoMensajeError = getLicenciaMal()
            Return bResultado
        End If


        sDireccionWSAAWSDL = "https://wsaahomo.afip.gov.ar/ws/services/LoginCms?WSDL"

        If Modo = modoFiscal.Fiscal Then sDireccionWSAAWSDL = "https://wsaa.afip.gov.ar/ws/services/LoginCms?WSDL"


        Dim TA As New ticket
        If ProxyUserName = "" Then

        Else
            TA.ProxyDomain = ProxyDomain
            TA.ProxyHost = ProxyHost
            TA.ProxyPort = ProxyPort
            TA.ProxyUserName = ProxyUserName
            TA.ProxyUserPassword = ProxyUserPassword
        End If


        Dim sServicio As String = sriNombreServicio

        Try
            Dim Ticketxml As String = TA.ObtenerLoginTicketResponse(sServicio, sDireccionWSAAWSDL, Me.RutaArchivoCertificado, Modo, Me.Identificador, ArchivoError, iTipoRutaArchivoCertificado, Me.ArchivoCertificadoPassword, Me.ArchivoCertificadoTipo)
            strUltimoPedidoXML = TA.UltimoPedidoXML.OuterXml
            strUltimoPedidoFirmadoXML = TA.UltimoPedidoFirmadoXML
            strUltimaRespuestaXML = Ticketxml
            strArchivoCertificadoVto = TA.vto
            If TA.lastErrorNumero = 0 Then

                Identificador = TA.UniqueId.ToString
                sritoken = TA.Token : srisign = TA.Sign : tsriTicketHora = TA.GenerationTime : tsriTicketHoraVencimiento = TA.ExpirationTime
                strUltimoMensajeError = "" : iUltimoNumeroError = 0
                bResultado = True
                bsriTicketValido = bResultado
                Return bResultado
            Else
                strUltimoMensajeError = TA.lastErrorMensaje
                iUltimoNumeroError = TA.lastErrorNumero
            End If
        Catch ex As Exception
            strUltimoMensajeError = ex.Message
            iUltimoNumeroError = 1
        End Try

        bsriTicketValido = bResultado

        Return bResultado

    End Function

    ''' <summary>
    ''' Public request for the service named by the literal "wscpe", with a fixed production address
    ''' in Fiscal mode. Results go to cpetoken, cpesign, tcpeTicketHora, tcpeTicketHoraVencimiento
    ''' and bcpeTicketValido.
    ''' </summary>
    Public Function cpeObtenerTicket() As Boolean

        strUltimaRespuestaXML = "" : strUltimoPedidoXML = "" : strUltimoPedidoFirmadoXML = "" : Identificador = "0"

        Dim bResultado As Boolean = False
        Dim sDireccionWSAAWSDL As String

        ' The license check reads bits 30 and 34 to 38 through getLicenciaInfo. The early exit
        ' happens only if at least one of them is "SI", LicenciaFechaValida is false for today,
        ' and Modo is not Test. Or does not short-circuit, so all six bits are read on every call.
        If (getLicenciaInfo(30, 0) = "SI" Or getLicenciaInfo(34, 0) = "SI" Or getLicenciaInfo(35, 0) = "SI" Or getLicenciaInfo(36, 0) = "SI" Or getLicenciaInfo(37, 0) = "SI" Or getLicenciaInfo(38, 0) = "SI") And Not Me.LicenciaFechaValida(Date.Today) And Modo <> modoFiscal.Test Then
            bResultado = False : strUltimoMensajeError = "Licencia no válida"
            bResultado = False : strUltimoMensajeError = getLicenciaMal()
            Return bResultado
        End If


        sDireccionWSAAWSDL = "https://wsaahomo.afip.gov.ar/ws/services/LoginCms?WSDL"

        If Modo = modoFiscal.Fiscal Then sDireccionWSAAWSDL = "https://wsaa.afip.gov.ar/ws/services/LoginCms?WSDL"


        Dim TA As New ticket
        If ProxyUserName = "" Then

        Else
            TA.ProxyDomain = ProxyDomain
            TA.ProxyHost = ProxyHost
            TA.ProxyPort = ProxyPort
            TA.ProxyUserName = ProxyUserName
            TA.ProxyUserPassword = ProxyUserPassword
        End If
        ' The service name here is a literal, whereas the other methods take it from a
        ' NombreServicio field.
        Dim sServicio As String = "wscpe"

        Try
            Dim Ticketxml As String = TA.ObtenerLoginTicketResponse(sServicio, sDireccionWSAAWSDL, Me.RutaArchivoCertificado, Modo, Me.Identificador, ArchivoError, iTipoRutaArchivoCertificado, Me.ArchivoCertificadoPassword, Me.ArchivoCertificadoTipo)
            strUltimoPedidoXML = TA.UltimoPedidoXML.OuterXml
            strUltimoPedidoFirmadoXML = TA.UltimoPedidoFirmadoXML
            strUltimaRespuestaXML = Ticketxml
            strArchivoCertificadoVto = TA.vto
            If TA.lastErrorNumero = 0 Then

                Identificador = TA.UniqueId.ToString
                cpetoken = TA.Token : cpesign = TA.Sign : tcpeTicketHora = TA.GenerationTime : tcpeTicketHoraVencimiento = TA.ExpirationTime
                strUltimoMensajeError = "" : iUltimoNumeroError = 0
                bResultado = True
                bcpeTicketValido = bResultado
                Return bResultado
            Else
                strUltimoMensajeError = TA.lastErrorMensaje
                iUltimoNumeroError = TA.lastErrorNumero
            End If
        Catch ex As Exception
            strUltimoMensajeError = ex.Message
            iUltimoNumeroError = 1
        End Try


        bcpeTicketValido = bResultado
        Return bResultado

    End Function

    ''' <summary>
    ''' Request for the rp service using rpNombreServicio, with DireccionServicio in Fiscal mode.
    ''' Success fills rptoken, rpsign, trpTicketHora, trpTicketHoraVencimiento and brpTicketValido.
    ''' A license failure returns False without changing brpTicketValido.
    ''' </summary>
    Friend Function rpObtenerTicket() As Boolean

        strUltimaRespuestaXML = "" : strUltimoPedidoXML = "" : strUltimoPedidoFirmadoXML = "" : Identificador = "0"

        Dim bResultado As Boolean = False
        Dim sDireccionWSAAWSDL As String
        ' rp is checked with the wsfev1 licence, whose lists it fills (06042023)
        If (f1LicenciaValidaCae Or f1LicenciaValidaCaea) And Not Me.LicenciaFechaValida(Date.Today) And Modo <> modoFiscal.Test Then
            bResultado = False : strUltimoMensajeError = "Licencia no válida"
            bResultado = False : strUltimoMensajeError = getLicenciaMal()
            Return bResultado
        End If

        sDireccionWSAAWSDL = "https://wsaahomo.afip.gov.ar/ws/services/LoginCms?WSDL"

        If Modo = modoFiscal.Fiscal Then sDireccionWSAAWSDL = DireccionServicio


        Dim TA As New ticket
        If ProxyUserName = "" Then

        Else
            TA.ProxyDomain = ProxyDomain
            TA.ProxyHost = ProxyHost
            TA.ProxyPort = ProxyPort
            TA.ProxyUserName = ProxyUserName
            TA.ProxyUserPassword = ProxyUserPassword
        End If

        Dim sServicio As String = rpNombreServicio
        Try
            Dim Ticketxml As String = TA.ObtenerLoginTicketResponse(sServicio, sDireccionWSAAWSDL, Me.RutaArchivoCertificado, Modo, Me.Identificador, ArchivoError, iTipoRutaArchivoCertificado, Me.ArchivoCertificadoPassword, Me.ArchivoCertificadoTipo)
            strUltimoPedidoXML = TA.UltimoPedidoXML.OuterXml
            strUltimoPedidoFirmadoXML = TA.UltimoPedidoFirmadoXML
            strUltimaRespuestaXML = Ticketxml
            strArchivoCertificadoVto = TA.vto
            If TA.lastErrorNumero = 0 Then

                Identificador = TA.UniqueId.ToString
                rptoken = TA.Token : rpsign = TA.Sign : trpTicketHora = TA.GenerationTime : trpTicketHoraVencimiento = TA.ExpirationTime
                strUltimoMensajeError = "" : iUltimoNumeroError = 0
                bResultado = True
                brpTicketValido = bResultado
                Return bResultado
            Else
                strUltimoMensajeError = TA.lastErrorMensaje
                iUltimoNumeroError = TA.lastErrorNumero
            End If
        Catch ex As Exception
            strUltimoMensajeError = ex.Message
            iUltimoNumeroError = 1
        End Try

        ' bResultado is still False on this path, so the rp valid flag is cleared after a service
        ' error or an exception.
        brpTicketValido = bResultado
        Return bResultado

    End Function

End Class
