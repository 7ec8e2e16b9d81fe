' Converts the login tickets held in a Factura instance to XML text and back, so a service's
' token, sign and validity window can be kept as text and put back later. Each Guardar method
' copies one service's token, sign, generation time and expiration time into a ticket object and
' serializes it with XmlSerializer. Each RestaurarTicketAcceso method deserializes that text and
' writes the values back into the matching fields. Restore first checks the licence for that
' service, unless Modo is Test, and stores its outcome in that service's ticket-valid flag. Every
' method resets the shared last-error fields, so they describe only the latest call.
Imports System.Xml
Imports System.Xml.XPath
Imports System.Xml.Serialization
Imports System.Text
Imports System.IO
Imports AfipWs.com.afip.wsfe


Partial Public Class Factura

#Region "Interfaces"

    ''' <summary>
    ''' Restores the access ticket for the t service from XML text produced by tGuardarTicketAcceso.
    ''' It returns False on a licence failure, on any parsing error or on an error stored in the
    ''' ticket, and records the outcome in btTicketValido.
    ''' </summary>
    Public Function tRestaurarTicketAcceso(ByVal strTicket As String) As Boolean
        ' Restore clears the last response text and the last signed request text but leaves
        ' strUltimoPedidoXML as it was. Identificador drops to "0" until a ticket is read
        ' successfully.
        strUltimaRespuestaXML = ""
        strUltimoPedidoFirmadoXML = ""
        Identificador = "0"
        Dim bRet As Boolean
        ' The new instance is only a placeholder; it is replaced by whatever Deserialize returns.
        Dim Ticket As New ticket
        bRet = True
        ' And and Or are not short-circuit, so LicenciaFechaValida(Date.Today) runs on every call,
        ' even in Test mode. Test mode lets the ticket through whatever the licence state is.
        If (tLicenciaValida And LicenciaFechaValida(Date.Today)) Or Modo = modoFiscal.Test Then
            Try

                Dim serTicket As New XmlSerializer(GetType(ticket))

                ' ASCIIEncoding turns every character above 127 into '?', so non-ASCII characters
                ' in the ticket text do not survive into the parsed values.
                Dim encoding As New System.Text.ASCIIEncoding()

                Dim byte1() As Byte
                byte1 = encoding.GetBytes(strTicket)
                Dim memstrem As New MemoryStream(byte1)
                ' Deserialize throws InvalidOperationException on malformed XML or on a root
                ' element that does not match ticket. The Catch below reports that as error 1.
                Ticket = CType(serTicket.Deserialize(memstrem), ticket)
                ' A non-zero lastErrorNumero means the saved ticket itself carries an error. Its
                ' message and number are copied out, and ttoken, tSign and the time fields keep
                ' their previous values.
                If Ticket.lastErrorNumero = 0 Then
                    ' Tickets written by the Guardar methods here always hold UniqueId 0, so for
                    ' them Identificador goes back to "0".
                    Identificador = Ticket.UniqueId.ToString
                    ttoken = Ticket.Token
                    tSign = Ticket.Sign
                    ' The stored times are taken as they are. Nothing here compares ExpirationTime
                    ' with the clock, so an expired ticket still restores with a True result.
                    tttTicketHora = Ticket.GenerationTime
                    tttTicketHoraVencimiento = Ticket.ExpirationTime

                    strUltimoMensajeError = ""
                    iUltimoNumeroError = 0
                    bRet = True

                    ' Exit Try jumps past End Try to the line that stores the result in
                    ' btTicketValido.
                    Exit Try
                Else
                    strUltimoMensajeError = Ticket.lastErrorMensaje
                    iUltimoNumeroError = Ticket.lastErrorNumero
                    bRet = False
                End If

            Catch e2 As Exception
                strUltimoMensajeError = e2.Message
                ' Any exception from encoding, deserializing or converting UniqueId is reported as
                ' error number 1 with the exception's own message.
                iUltimoNumeroError = 1
                bRet = False
            End Try

        Else
            ' A licence failure uses error number 55. The literal message is then overwritten by
            ' getLicenciaMal(), so the caller sees only that text.
            iUltimoNumeroError = 55
            strUltimoMensajeError = "Licencia no válida"
            bRet = False
            bRet = False
            strUltimoMensajeError = getLicenciaMal()
        End If
        ' This runs on every path, so a failed restore marks the t ticket invalid even though any
        ' earlier token and sign remain in their fields.
        btTicketValido = bRet
        Return bRet
    End Function

    ''' <summary>
    ''' Follows the same flow as tRestaurarTicketAcceso for the rc service, except that rcVersion
    ''' decides which time pair and which validity flag receive the result. rcVersion needs the
    ''' value it had when rcGuardarTicketAcceso produced the text; otherwise the times land in
    ''' another version's fields.
    ''' </summary>
    Public Function rcRestaurarTicketAcceso(ByVal strTicket As String) As Boolean
        strUltimaRespuestaXML = ""
        strUltimoPedidoFirmadoXML = ""
        Identificador = "0"
        Dim bRet As Boolean
        Dim Ticket As New ticket
        bRet = True
        ' The gate is rcLicenciaValida together with the date check, or Test mode alone.
        If (rcLicenciaValida And LicenciaFechaValida(Date.Today)) Or Modo = modoFiscal.Test Then
            Try

                Dim serTicket As New XmlSerializer(GetType(ticket))

                Dim encoding As New System.Text.ASCIIEncoding()

                Dim byte1() As Byte
                byte1 = encoding.GetBytes(strTicket)
                Dim memstrem As New MemoryStream(byte1)
                Ticket = CType(serTicket.Deserialize(memstrem), ticket)
                If Ticket.lastErrorNumero = 0 Then

                    ' Token and sign go to the same rctoken and rcSign for every version; only the
                    ' time fields differ. For example, rcVersion 2 fills traTicketHora and
                    ' traTicketHoraVencimiento, while rcVersion 0 or 3 falls to Case Else and
                    ' fills the trc pair.
                    Select Case rcVersion
                        Case 1
                            Identificador = Ticket.UniqueId.ToString
                            rctoken = Ticket.Token
                            rcSign = Ticket.Sign

                            trhTicketHora = Ticket.GenerationTime
                            trhTicketHoraVencimiento = Ticket.ExpirationTime

                            strUltimoMensajeError = ""
                            iUltimoNumeroError = 0
                            bRet = True
                        Case 2
                            Identificador = Ticket.UniqueId.ToString
                            rctoken = Ticket.Token
                            rcSign = Ticket.Sign

                            traTicketHora = Ticket.GenerationTime
                            traTicketHoraVencimiento = Ticket.ExpirationTime

                            strUltimoMensajeError = ""
                            iUltimoNumeroError = 0
                            bRet = True
                        Case Else
                            Identificador = Ticket.UniqueId.ToString
                            rctoken = Ticket.Token
                            rcSign = Ticket.Sign

                            trcTicketHora = Ticket.GenerationTime
                            trcTicketHoraVencimiento = Ticket.ExpirationTime

                            strUltimoMensajeError = ""
                            iUltimoNumeroError = 0
                            bRet = True
                    End Select
                    bRet = True
                    Exit Try
                Else
                    ' On a ticket-level error no token, sign or time field changes, whatever
                    ' rcVersion is.
                    strUltimoMensajeError = Ticket.lastErrorMensaje
                    iUltimoNumeroError = Ticket.lastErrorNumero
                    bRet = False
                End If

            Catch e2 As Exception
                ' A deserialization or conversion exception becomes error 1, as in the other
                ' restore methods.
                strUltimoMensajeError = e2.Message
                iUltimoNumeroError = 1
                bRet = False
            End Try

        Else
            iUltimoNumeroError = 55
            ' Here the licence message is built from LicenciaDatos and LicenciaFecha rather than
            ' from getLicenciaMal().
            strUltimoMensajeError = "Licencia no válida " & LicenciaDatos & " " & LicenciaFecha.ToString
            bRet = False
        End If
        ' The validity flag follows the same rcVersion switch. A failure with rcVersion 1 clears
        ' only brhTicketValido and leaves braTicketValido and brcTicketValido as they were.
        Select Case rcVersion
            Case 1
                brhTicketValido = bRet
            Case 2
                braTicketValido = bRet
            Case Else
                brcTicketValido = bRet
        End Select
        Return bRet
    End Function

    ''' <summary>
    ''' Restores the fec service's token, sign and tfec time pair from ticket XML. It uses the same
    ''' licence gate, the same error numbers 55 and 1, and the ticket's own error number.
    ''' </summary>
    Public Function fecRestaurarTicketAcceso(ByVal strTicket As String) As Boolean
        strUltimaRespuestaXML = ""
        strUltimoPedidoFirmadoXML = ""
        Identificador = "0"
        Dim bRet As Boolean
        Dim Ticket As New ticket
        bRet = True
        If (fecLicenciaValida And LicenciaFechaValida(Date.Today)) Or Modo = modoFiscal.Test Then
            Try

                Dim serTicket As New XmlSerializer(GetType(ticket))

                Dim encoding As New System.Text.ASCIIEncoding()

                Dim byte1() As Byte
                byte1 = encoding.GetBytes(strTicket)
                Dim memstrem As New MemoryStream(byte1)
                Ticket = CType(serTicket.Deserialize(memstrem), ticket)
                ' A zero error number in the saved ticket is the only case that overwrites
                ' fectoken, fecSign and the tfec times.
                If Ticket.lastErrorNumero = 0 Then
                    Identificador = Ticket.UniqueId.ToString
                    fectoken = Ticket.Token
                    fecSign = Ticket.Sign

                    tfecTicketHora = Ticket.GenerationTime
                    tfecTicketHoraVencimiento = Ticket.ExpirationTime

                    strUltimoMensajeError = ""
                    iUltimoNumeroError = 0
                    bRet = True

                    Exit Try
                Else
                    strUltimoMensajeError = Ticket.lastErrorMensaje
                    iUltimoNumeroError = Ticket.lastErrorNumero
                    bRet = False
                End If

            Catch e2 As Exception
                strUltimoMensajeError = e2.Message
                iUltimoNumeroError = 1
                bRet = False
            End Try

        Else
            iUltimoNumeroError = 55
            ' As in the rc variant, the licence message carries LicenciaDatos and LicenciaFecha.
            strUltimoMensajeError = "Licencia no válida " & LicenciaDatos & " " & LicenciaFecha.ToString
            bRet = False
        End If
        ' bfecTicketValido receives the outcome on every path, including the licence failure.
        bfecTicketValido = bRet
        Return bRet
    End Function

    ''' <summary>
    ''' Restores the cc ticket into cctoken, ccsign and the tcc time pair. On a licence failure the
    ''' message comes from getLicenciaMal().
    ''' </summary>
    Public Function ccRestaurarTicketAcceso(ByVal strTicket As String) As Boolean
        strUltimaRespuestaXML = ""
        strUltimoPedidoFirmadoXML = ""
        Identificador = "0"
        Dim bRet As Boolean
        Dim Ticket As New ticket
        bRet = True
        If (ccLicenciaValida And LicenciaFechaValida(Date.Today)) Or Modo = modoFiscal.Test Then
            Try

                Dim serTicket As New XmlSerializer(GetType(ticket))

                Dim encoding As New System.Text.ASCIIEncoding()

                Dim byte1() As Byte
                byte1 = encoding.GetBytes(strTicket)
                Dim memstrem As New MemoryStream(byte1)
                Ticket = CType(serTicket.Deserialize(memstrem), ticket)
                ' Only a ticket with error number 0 replaces the cc values; otherwise its stored
                ' error is reported.
                If Ticket.lastErrorNumero = 0 Then
                    Identificador = Ticket.UniqueId.ToString
                    cctoken = Ticket.Token
                    ccsign = Ticket.Sign

                    tccTicketHora = Ticket.GenerationTime
                    tccTicketHoraVencimiento = Ticket.ExpirationTime

                    strUltimoMensajeError = ""
                    iUltimoNumeroError = 0
                    bRet = True

                    Exit Try
                Else
                    strUltimoMensajeError = Ticket.lastErrorMensaje
                    iUltimoNumeroError = Ticket.lastErrorNumero
                    bRet = False
                End If

            Catch e2 As Exception
                strUltimoMensajeError = e2.Message
                iUltimoNumeroError = 1
                bRet = False
            End Try

        Else
            iUltimoNumeroError = 55
            strUltimoMensajeError = "Licencia no válida"
            bRet = False
            bRet = False
            strUltimoMensajeError = getLicenciaMal()
        End If
        ' bccTicketValido mirrors the return value on every path.
        bccTicketValido = bRet
        Return bRet
    End Function

    ''' <summary>
    ''' Restores the oc ticket into octoken, ocsign and the toc time pair, following the same steps
    ''' and error numbers as the cc variant.
    ''' </summary>
    Public Function ocRestaurarTicketAcceso(ByVal strTicket As String) As Boolean
        strUltimaRespuestaXML = ""
        strUltimoPedidoFirmadoXML = ""
        Identificador = "0"
        Dim bRet As Boolean
        Dim Ticket As New ticket
        bRet = True
        If (ocLicenciaValida And LicenciaFechaValida(Date.Today)) Or Modo = modoFiscal.Test Then
            Try

                Dim serTicket As New XmlSerializer(GetType(ticket))

                Dim encoding As New System.Text.ASCIIEncoding()

                Dim byte1() As Byte
                byte1 = encoding.GetBytes(strTicket)
                Dim memstrem As New MemoryStream(byte1)
                Ticket = CType(serTicket.Deserialize(memstrem), ticket)
                If Ticket.lastErrorNumero = 0 Then
                    Identificador = Ticket.UniqueId.ToString
                    octoken = Ticket.Token
                    ocsign = Ticket.Sign

                    tocTicketHora = Ticket.GenerationTime
                    tocTicketHoraVencimiento = Ticket.ExpirationTime

                    strUltimoMensajeError = ""
                    iUltimoNumeroError = 0
                    bRet = True

                    Exit Try
                Else
                    strUltimoMensajeError = Ticket.lastErrorMensaje
                    iUltimoNumeroError = Ticket.lastErrorNumero
                    bRet = False
                End If

            Catch e2 As Exception
                strUltimoMensajeError = e2.Message
                iUltimoNumeroError = 1
                bRet = False
            End Try

        Else
            iUltimoNumeroError = 55
            strUltimoMensajeError = "Licencia no válida"
            bRet = False
            ' getLicenciaMal() replaces the literal licence message before the method returns.
            strUltimoMensajeError = getLicenciaMal()
            bRet = False
        End If
        ' bocTicketValido mirrors the return value on every path.
        bocTicketValido = bRet
        Return bRet
    End Function

    ''' <summary>
    ''' Serializes the base token, sign and tTicketHora pair into ticket XML. It checks no licence
    ''' and has no failure result; a serializer exception would reach the caller.
    ''' </summary>
    Public Function GuardarTicketAcceso() As String
        strUltimaRespuestaXML = ""
        ' Unlike restore, saving also clears strUltimoPedidoXML, so after a save all three
        ' last-XML fields are empty.
        strUltimoPedidoXML = ""
        strUltimoPedidoFirmadoXML = ""
        Identificador = "0"
        Dim Ticket As New ticket
        ' Identificador was set to "0" just above, so CType gives 0 and every saved ticket carries
        ' UniqueId 0.
        Ticket.UniqueId = CType(Identificador, Long)
        ' iModo records the Modo in force when the ticket was saved.
        Ticket.iModo = Modo
        Ticket.iModo = Modo
        Ticket.Token = token
        Ticket.Sign = sign
        Ticket.GenerationTime = tTicketHora
        Ticket.ExpirationTime = tTicketHoraVencimiento
        strUltimoMensajeError = ""
        ' The error state is reset to 0 before serializing; the returned string is the only
        ' result.
        iUltimoNumeroError = 0
        Dim serTicket As New XmlSerializer(GetType(ticket))
        Dim encoding As New System.Text.ASCIIEncoding()
        Dim stream As New System.IO.MemoryStream()
        ' XmlSerializer writes the XML, with its declaration, into the memory stream and leaves
        ' the position at the end.
        serTicket.Serialize(stream, Ticket)
        ' The rewind is required. Without it ReadToEnd would start at the end of the stream and
        ' return an empty string.
        stream.Position = 0
        Dim reader As New StreamReader(stream)

        ' StreamReader decodes the serialized bytes back into a string, which is the form the
        ' restore methods accept.
        Return reader.ReadToEnd()
    End Function
    ''' <summary>
    ''' Uses the same serialization steps as GuardarTicketAcceso, taking btoken, bsign and the tb
    ''' time pair.
    ''' </summary>
    Public Function bGuardarTicketAcceso() As String
        strUltimaRespuestaXML = ""
        strUltimoPedidoXML = ""
        strUltimoPedidoFirmadoXML = ""
        Identificador = "0"
        Dim Ticket As New ticket
        Ticket.UniqueId = CType(Identificador, Long)
        Ticket.iModo = Modo
        Ticket.Token = btoken
        Ticket.Sign = bsign
        Ticket.GenerationTime = tbTicketHora
        Ticket.ExpirationTime = tbTicketHoraVencimiento
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim serTicket As New XmlSerializer(GetType(ticket))
        Dim encoding As New System.Text.ASCIIEncoding()
        Dim stream As New System.IO.MemoryStream()
        serTicket.Serialize(stream, Ticket)
        stream.Position = 0
        Dim reader As New StreamReader(stream)

        Return reader.ReadToEnd()
    End Function
    ''' <summary>
    ''' Serializes xtoken, xsign and the tx time pair with UniqueId 0 and the current Modo.
    ''' </summary>
    Public Function xGuardarTicketAcceso() As String
        strUltimaRespuestaXML = ""
        strUltimoPedidoXML = ""
        strUltimoPedidoFirmadoXML = ""
        Identificador = "0"
        Dim Ticket As New ticket
        Ticket.UniqueId = CType(Identificador, Long)
        Ticket.iModo = Modo
        Ticket.Token = xtoken
        Ticket.Sign = xsign
        Ticket.GenerationTime = txTicketHora
        Ticket.ExpirationTime = txTicketHoraVencimiento
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim serTicket As New XmlSerializer(GetType(ticket))
        Dim encoding As New System.Text.ASCIIEncoding()
        Dim stream As New System.IO.MemoryStream()
        serTicket.Serialize(stream, Ticket)
        stream.Position = 0
        Dim reader As New StreamReader(stream)

        Return reader.ReadToEnd()
    End Function
    ''' <summary>
    ''' Serializes p1token, p1sign and the tp1 time pair in the same ticket XML form.
    ''' </summary>
    Public Function p1GuardarTicketAcceso() As String
        strUltimaRespuestaXML = ""
        strUltimoPedidoXML = ""
        strUltimoPedidoFirmadoXML = ""
        Identificador = "0"
        Dim Ticket As New ticket
        Ticket.UniqueId = CType(Identificador, Long)
        Ticket.iModo = Modo
        Ticket.Token = p1token
        Ticket.Sign = p1sign
        Ticket.GenerationTime = tp1TicketHora
        Ticket.ExpirationTime = tp1TicketHoraVencimiento
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim serTicket As New XmlSerializer(GetType(ticket))
        Dim encoding As New System.Text.ASCIIEncoding()
        Dim stream As New System.IO.MemoryStream()
        serTicket.Serialize(stream, Ticket)
        stream.Position = 0
        Dim reader As New StreamReader(stream)

        Return reader.ReadToEnd()
    End Function
    ''' <summary>
    ''' Serializes sritoken, srisign and the tsri time pair in the same ticket XML form.
    ''' </summary>
    Public Function sriGuardarTicketAcceso() As String
        strUltimaRespuestaXML = ""
        strUltimoPedidoXML = ""
        strUltimoPedidoFirmadoXML = ""
        Identificador = "0"
        Dim Ticket As New ticket
        Ticket.UniqueId = CType(Identificador, Long)
        Ticket.iModo = Modo
        Ticket.Token = sritoken
        Ticket.Sign = srisign
        Ticket.GenerationTime = tsriTicketHora
        Ticket.ExpirationTime = tsriTicketHoraVencimiento
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim serTicket As New XmlSerializer(GetType(ticket))
        Dim encoding As New System.Text.ASCIIEncoding()
        Dim stream As New System.IO.MemoryStream()
        serTicket.Serialize(stream, Ticket)
        stream.Position = 0
        Dim reader As New StreamReader(stream)

        Return reader.ReadToEnd()
    End Function

    ''' <summary>
    ''' Serializes cpetoken, cpesign and the tcpe time pair in the same ticket XML form.
    ''' </summary>
    Public Function cpeGuardarTicketAcceso() As String
        strUltimaRespuestaXML = ""
        strUltimoPedidoXML = ""
        strUltimoPedidoFirmadoXML = ""
        Identificador = "0"
        Dim Ticket As New ticket
        Ticket.UniqueId = CType(Identificador, Long)
        Ticket.iModo = Modo
        Ticket.Token = cpetoken
        Ticket.Sign = cpesign
        Ticket.GenerationTime = tcpeTicketHora
        Ticket.ExpirationTime = tcpeTicketHoraVencimiento
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim serTicket As New XmlSerializer(GetType(ticket))
        Dim encoding As New System.Text.ASCIIEncoding()
        Dim stream As New System.IO.MemoryStream()
        serTicket.Serialize(stream, Ticket)
        stream.Position = 0
        Dim reader As New StreamReader(stream)

        Return reader.ReadToEnd()
    End Function
    ''' <summary>
    ''' Serializes f1token, f1sign and the tf1 time pair in the same ticket XML form.
    ''' </summary>
    Public Function f1GuardarTicketAcceso() As String
        strUltimaRespuestaXML = ""
        strUltimoPedidoXML = ""
        strUltimoPedidoFirmadoXML = ""
        Identificador = "0"
        Dim Ticket As New ticket
        Ticket.UniqueId = CType(Identificador, Long)
        Ticket.iModo = Modo
        Ticket.Token = f1token
        Ticket.Sign = f1sign
        Ticket.GenerationTime = tf1TicketHora
        Ticket.ExpirationTime = tf1TicketHoraVencimiento
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim serTicket As New XmlSerializer(GetType(ticket))
        Dim encoding As New System.Text.ASCIIEncoding()
        Dim stream As New System.IO.MemoryStream()
        serTicket.Serialize(stream, Ticket)
        stream.Position = 0
        Dim reader As New StreamReader(stream)

        Return reader.ReadToEnd()
    End Function
    ''' <summary>
    ''' Serializes rptoken, rpsign and the trp time pair in the same ticket XML form.
    ''' </summary>
    Public Function rpGuardarTicketAcceso() As String
        strUltimaRespuestaXML = ""
        strUltimoPedidoXML = ""
        strUltimoPedidoFirmadoXML = ""
        Identificador = "0"
        Dim Ticket As New ticket
        Ticket.UniqueId = CType(Identificador, Long)
        Ticket.iModo = Modo
        Ticket.Token = rptoken
        Ticket.Sign = rpsign
        Ticket.GenerationTime = trpTicketHora
        Ticket.ExpirationTime = trpTicketHoraVencimiento
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim serTicket As New XmlSerializer(GetType(ticket))
        Dim encoding As New System.Text.ASCIIEncoding()
        Dim stream As New System.IO.MemoryStream()
        serTicket.Serialize(stream, Ticket)
        stream.Position = 0
        Dim reader As New StreamReader(stream)

        Return reader.ReadToEnd()
    End Function
    ''' <summary>
    ''' Serializes fxtoken, fxsign and the tfx time pair in the same ticket XML form.
    ''' </summary>
    Public Function fxGuardarTicketAcceso() As String
        strUltimaRespuestaXML = ""
        strUltimoPedidoXML = ""
        strUltimoPedidoFirmadoXML = ""
        Identificador = "0"
        Dim Ticket As New ticket
        Ticket.UniqueId = CType(Identificador, Long)
        Ticket.iModo = Modo
        Ticket.Token = fxtoken
        Ticket.Sign = fxsign
        Ticket.GenerationTime = tfxTicketHora
        Ticket.ExpirationTime = tfxTicketHoraVencimiento
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim serTicket As New XmlSerializer(GetType(ticket))
        Dim encoding As New System.Text.ASCIIEncoding()
        Dim stream As New System.IO.MemoryStream()
        serTicket.Serialize(stream, Ticket)
        stream.Position = 0
        Dim reader As New StreamReader(stream)

        Return reader.ReadToEnd()
    End Function
    ''' <summary>
    ''' Serializes gtoken, gsign and the tg time pair in the same ticket XML form.
    ''' </summary>
    Public Function gGuardarTicketAcceso() As String
        strUltimaRespuestaXML = ""
        strUltimoPedidoXML = ""
        strUltimoPedidoFirmadoXML = ""
        Identificador = "0"
        Dim Ticket As New ticket
        Ticket.UniqueId = CType(Identificador, Long)
        Ticket.iModo = Modo
        Ticket.Token = gtoken
        Ticket.Sign = gsign
        Ticket.GenerationTime = tgTicketHora
        Ticket.ExpirationTime = tgTicketHoraVencimiento
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim serTicket As New XmlSerializer(GetType(ticket))
        Dim encoding As New System.Text.ASCIIEncoding()
        Dim stream As New System.IO.MemoryStream()
        serTicket.Serialize(stream, Ticket)
        stream.Position = 0
        Dim reader As New StreamReader(stream)

        Return reader.ReadToEnd()
    End Function
    ''' <summary>
    ''' Reads the same gtoken, gsign and tg time pair as gGuardarTicketAcceso, so both return the
    ''' same text for the same state.
    ''' </summary>
    Public Function g1GuardarTicketAcceso() As String
        strUltimaRespuestaXML = ""
        strUltimoPedidoXML = ""
        strUltimoPedidoFirmadoXML = ""
        Identificador = "0"
        Dim Ticket As New ticket
        Ticket.UniqueId = CType(Identificador, Long)
        Ticket.iModo = Modo
        Ticket.Token = gtoken
        Ticket.Sign = gsign
        Ticket.GenerationTime = tgTicketHora
        Ticket.ExpirationTime = tgTicketHoraVencimiento
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim serTicket As New XmlSerializer(GetType(ticket))
        Dim encoding As New System.Text.ASCIIEncoding()
        Dim stream As New System.IO.MemoryStream()
        serTicket.Serialize(stream, Ticket)
        stream.Position = 0
        Dim reader As New StreamReader(stream)

        Return reader.ReadToEnd()
    End Function
    ''' <summary>
    ''' Serializes lpgtoken, lpgSign and the tlpg time pair in the same ticket XML form.
    ''' </summary>
    Public Function lpgGuardarTicketAcceso() As String
        strUltimaRespuestaXML = ""
        strUltimoPedidoXML = ""
        strUltimoPedidoFirmadoXML = ""
        Identificador = "0"
        Dim Ticket As New ticket
        Ticket.UniqueId = CType(Identificador, Long)
        Ticket.iModo = Modo
        Ticket.Token = lpgtoken
        Ticket.Sign = lpgSign
        Ticket.GenerationTime = tlpgTicketHora
        Ticket.ExpirationTime = tlpgTicketHoraVencimiento
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim serTicket As New XmlSerializer(GetType(ticket))
        Dim encoding As New System.Text.ASCIIEncoding()
        Dim stream As New System.IO.MemoryStream()
        serTicket.Serialize(stream, Ticket)
        stream.Position = 0
        Dim reader As New StreamReader(stream)

        Return reader.ReadToEnd()
    End Function
    ''' <summary>
    ''' Serializes lumtoken, lumSign and the tlum time pair in the same ticket XML form.
    ''' </summary>
    Public Function lumGuardarTicketAcceso() As String
        strUltimaRespuestaXML = ""
        strUltimoPedidoXML = ""
        strUltimoPedidoFirmadoXML = ""
        Identificador = "0"
        Dim Ticket As New ticket
        Ticket.UniqueId = CType(Identificador, Long)
        Ticket.iModo = Modo
        Ticket.Token = lumtoken
        Ticket.Sign = lumSign
        Ticket.GenerationTime = tlumTicketHora
        Ticket.ExpirationTime = tlumTicketHoraVencimiento
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim serTicket As New XmlSerializer(GetType(ticket))
        Dim encoding As New System.Text.ASCIIEncoding()
        Dim stream As New System.IO.MemoryStream()
        serTicket.Serialize(stream, Ticket)
        stream.Position = 0
        Dim reader As New StreamReader(stream)

        Return reader.ReadToEnd()
    End Function
    ''' <summary>
    ''' Serializes lsptoken, lspSign and the tlsp time pair in the same ticket XML form.
    ''' </summary>
    Public Function lspGuardarTicketAcceso() As String
        strUltimaRespuestaXML = ""
        strUltimoPedidoXML = ""
        strUltimoPedidoFirmadoXML = ""
        Identificador = "0"
        Dim Ticket As New ticket
        Ticket.UniqueId = CType(Identificador, Long)
        Ticket.iModo = Modo
        Ticket.Token = lsptoken
        Ticket.Sign = lspSign
        Ticket.GenerationTime = tlspTicketHora
        Ticket.ExpirationTime = tlspTicketHoraVencimiento
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim serTicket As New XmlSerializer(GetType(ticket))
        Dim encoding As New System.Text.ASCIIEncoding()
        Dim stream As New System.IO.MemoryStream()
        serTicket.Serialize(stream, Ticket)
        stream.Position = 0
        Dim reader As New StreamReader(stream)

        Return reader.ReadToEnd()
    End Function
    ''' <summary>
    ''' Serializes ttoken, tSign and the ttTicketHora pair. The resulting text is the input format
    ''' tRestaurarTicketAcceso parses.
    ''' </summary>
    Public Function tGuardarTicketAcceso() As String
        strUltimaRespuestaXML = ""
        strUltimoPedidoXML = ""
        strUltimoPedidoFirmadoXML = ""
        Identificador = "0"
        Dim Ticket As New ticket
        Ticket.UniqueId = CType(Identificador, Long)
        Ticket.iModo = Modo
        Ticket.Token = ttoken
        Ticket.Sign = tSign
        Ticket.GenerationTime = ttTicketHora
        Ticket.ExpirationTime = ttTicketHoraVencimiento
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim serTicket As New XmlSerializer(GetType(ticket))
        Dim encoding As New System.Text.ASCIIEncoding()
        Dim stream As New System.IO.MemoryStream()
        serTicket.Serialize(stream, Ticket)
        stream.Position = 0
        Dim reader As New StreamReader(stream)

        Return reader.ReadToEnd()
    End Function
    ''' <summary>
    ''' The time pair depends on rcVersion: 1 uses trh, 2 uses tra, and any other value uses trc.
    ''' Token and sign are rctoken and rcSign in every case. rcRestaurarTicketAcceso uses the same
    ''' switch to put the times back, so both calls need the same rcVersion.
    ''' </summary>
    Public Function rcGuardarTicketAcceso() As String
        strUltimaRespuestaXML = ""
        strUltimoPedidoXML = ""
        strUltimoPedidoFirmadoXML = ""
        Identificador = "0"
        Dim Ticket As New ticket
        Ticket.UniqueId = CType(Identificador, Long)
        Ticket.iModo = Modo

        Select Case rcVersion

            Case 1
                Ticket.Token = rctoken
                Ticket.Sign = rcSign

                Ticket.GenerationTime = trhTicketHora
                Ticket.ExpirationTime = trhTicketHoraVencimiento
            Case 2
                Ticket.Token = rctoken
                Ticket.Sign = rcSign

                Ticket.GenerationTime = traTicketHora
                Ticket.ExpirationTime = traTicketHoraVencimiento
            Case Else
                Ticket.Token = rctoken
                Ticket.Sign = rcSign

                Ticket.GenerationTime = trcTicketHora
                Ticket.ExpirationTime = trcTicketHoraVencimiento
        End Select
        ' The error state is reset only after the version switch, which cannot fail.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim serTicket As New XmlSerializer(GetType(ticket))
        Dim encoding As New System.Text.ASCIIEncoding()
        Dim stream As New System.IO.MemoryStream()
        serTicket.Serialize(stream, Ticket)
        stream.Position = 0
        Dim reader As New StreamReader(stream)

        Return reader.ReadToEnd()
    End Function
    ''' <summary>
    ''' Serializes fectoken, fecSign and the tfec pair, which are exactly the fields
    ''' fecRestaurarTicketAcceso fills on success.
    ''' </summary>
    Public Function fecGuardarTicketAcceso() As String
        strUltimaRespuestaXML = ""
        strUltimoPedidoXML = ""
        strUltimoPedidoFirmadoXML = ""
        Identificador = "0"
        Dim Ticket As New ticket
        Ticket.UniqueId = CType(Identificador, Long)
        Ticket.iModo = Modo
        Ticket.Token = fectoken
        Ticket.Sign = fecSign
        Ticket.GenerationTime = tfecTicketHora
        Ticket.ExpirationTime = tfecTicketHoraVencimiento
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim serTicket As New XmlSerializer(GetType(ticket))
        Dim encoding As New System.Text.ASCIIEncoding()
        Dim stream As New System.IO.MemoryStream()
        serTicket.Serialize(stream, Ticket)
        stream.Position = 0
        Dim reader As New StreamReader(stream)

        Return reader.ReadToEnd()
    End Function
#End Region

End Class
