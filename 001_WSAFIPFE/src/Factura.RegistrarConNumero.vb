' Obtains login tickets for two separate services and then uses the stored token, sign and cuit to
' ask the remote service to authorize a batch of vouchers or to report the last voucher number it
' has registered. oObtenerTicket and sObtenerTicket hand the signed login exchange to a ticket
' object and copy its token, sign and validity times into class fields, setting the matching
' ticket-valid flag. RegistrarConNumero and RecuperaLastCPM check TicketValido first, build their
' requests from class state (the aFEDetalle array, the header count, the proxy settings and the
' service address) and copy the reply into response fields. Failures are reported through the
' shared iUltimoNumeroError and strUltimoMensajeError fields, which these methods overwrite on
' every call.
Imports System.Xml
Imports Google.GData
Imports Google.GData.Spreadsheets
Imports QRCoder
Imports System.Net.Mail
Imports System.IO
Imports System.Drawing

Partial Public Class Factura
#Region "Definiciones"
#End Region
#Region "ticket"
    ''' <summary>
    ''' Gets a login ticket for the service named by oNombreServicio and keeps the token, sign and
    ''' times in the o-prefixed fields. The return value is copied into boTicketValido at the end,
    ''' so a failed attempt also clears an earlier valid flag.
    ''' </summary>
    Friend Function oObtenerTicket() As Boolean
        ' Cleared first so that, if the license check fails or the call throws early, these hold
        ' no XML from an earlier attempt.
        strUltimaRespuestaXML = ""
        strUltimoPedidoXML = ""
        strUltimoPedidoFirmadoXML = ""
        Dim strWSDL As String
        ' Identificador starts at "0", which CLng turns into 0 for the ticket call. Only a
        ' successful call replaces it with the ticket's UniqueId.
        Identificador = "0"
        oObtenerTicket = False
        ' Test mode skips the license checks. In any other mode, both OLicenciaValida and the date
        ' check must pass. VB And and Or do not short-circuit, so LicenciaFechaValida runs even in
        ' test mode.
        If (OLicenciaValida = True And LicenciaFechaValida(Date.Today) = True) Or Modo = modoFiscal.Test Then
            ' The fixed testing login endpoint is the default. Only Fiscal mode replaces it with
            ' DireccionServicio.
            strWSDL = "https://wsaahomo.afip.gov.ar/ws/services/LoginCms?WSDL"
            If Modo = modoFiscal.Fiscal Then
                strWSDL = DireccionServicio
            End If
            Dim oTicket As New ticket
            ' Proxy settings are copied to the ticket only when ProxyUserName is not empty.
            ' Otherwise none of them is set.
            If ProxyUserName = "" Then
            Else
                oTicket.ProxyDomain = ProxyDomain
                oTicket.ProxyHost = ProxyHost
                oTicket.ProxyPort = ProxyPort
                oTicket.ProxyUserName = ProxyUserName
                oTicket.ProxyUserPassword = ProxyUserPassword
            End If
            Dim stargetservice As String
            Dim stokenresponse As String
            stargetservice = oNombreServicio
            Try
                ' The last request, signed request, response and certificate expiry are stored
                ' before the error number is checked. They therefore reflect this attempt even
                ' when it failed.
                stokenresponse = oTicket.ObtenerLoginTicketResponse(stargetservice, strWSDL, RutaArchivoCertificado, Modo, CLng(Identificador), Me.ArchivoError, iTipoRutaArchivoCertificado, ArchivoCertificadoPassword, ArchivoCertificadoTipo)
                strUltimoPedidoXML = oTicket.UltimoPedidoXML.OuterXml
                strUltimoPedidoFirmadoXML = oTicket.UltimoPedidoFirmadoXML
                strUltimaRespuestaXML = stokenresponse
                strArchivoCertificadoVto = oTicket.vto
                ' The ticket reports failure through lastErrorNumero rather than by throwing. Only
                ' a zero copies the token, sign, generation time and expiration time, and only
                ' then does the method return True.
                If oTicket.lastErrorNumero = 0 Then
                    Identificador = oTicket.UniqueId.ToString
                    otoken = oTicket.Token
                    osign = oTicket.Sign
                    toTicketHora = oTicket.GenerationTime
                    toTicketHoraVencimiento = oTicket.ExpirationTime
                    strUltimoMensajeError = ""
                    iUltimoNumeroError = 0
                    oObtenerTicket = True
                Else
                    strUltimoMensajeError = oTicket.lastErrorMensaje
                    iUltimoNumeroError = oTicket.lastErrorNumero
                End If
            Catch ex As Exception
                ' Any exception, including one raised while reading UltimoPedidoXML, becomes error
                ' number 1 with the exception's text.
                strUltimoMensajeError = ex.Message
                iUltimoNumeroError = 1
            End Try
        Else
            ' A license failure is error 5, and no login call is made.
            iUltimoNumeroError = 5
            strUltimoMensajeError = "Licencia no válida para el WSONCAA"
            oObtenerTicket = False
        End If
        boTicketValido = oObtenerTicket
    End Function
    ''' <summary>
    ''' Follows the same flow as oObtenerTicket, but for sNombreServicio. It checks sLicenciaValida
    ''' and stores into stoken, ssign and the ts-prefixed times, then sets bsTicketValido. It does
    ''' not clear the last XML strings first, so after a license failure they keep the values from
    ''' the previous attempt.
    ''' </summary>
    Friend Function sObtenerTicket() As Boolean
        Dim strWSDL As String
        Identificador = "0"
        sObtenerTicket = False
        If (sLicenciaValida = True And LicenciaFechaValida(Date.Today) = True) Or Modo = modoFiscal.Test Then
            strWSDL = "https://wsaahomo.afip.gov.ar/ws/services/LoginCms?WSDL"
            If Modo = modoFiscal.Fiscal Then
                strWSDL = DireccionServicio
            End If
            Dim oTicket As New ticket
            If ProxyUserName = "" Then
            Else
                oTicket.ProxyDomain = ProxyDomain
                oTicket.ProxyHost = ProxyHost
                oTicket.ProxyPort = ProxyPort
                oTicket.ProxyUserName = ProxyUserName
                oTicket.ProxyUserPassword = ProxyUserPassword
            End If
            Dim stargetservice As String
            Dim stokenresponse As String
            stargetservice = sNombreServicio
            Try
                stokenresponse = oTicket.ObtenerLoginTicketResponse(stargetservice, strWSDL, RutaArchivoCertificado, Modo, CLng(Identificador), Me.ArchivoError, iTipoRutaArchivoCertificado, ArchivoCertificadoPassword, ArchivoCertificadoTipo)
                strUltimoPedidoXML = oTicket.UltimoPedidoXML.OuterXml
                strUltimoPedidoFirmadoXML = oTicket.UltimoPedidoFirmadoXML
                strUltimaRespuestaXML = stokenresponse
                strArchivoCertificadoVto = oTicket.vto
                If oTicket.lastErrorNumero = 0 Then
                    Identificador = oTicket.UniqueId.ToString
                    stoken = oTicket.Token
                    ssign = oTicket.Sign
                    tsTicketHora = oTicket.GenerationTime
                    tsTicketHoraVencimiento = oTicket.ExpirationTime
                    strUltimoMensajeError = ""
                    iUltimoNumeroError = 0
                    sObtenerTicket = True
                Else
                    strUltimoMensajeError = oTicket.lastErrorMensaje
                    iUltimoNumeroError = oTicket.lastErrorNumero
                End If
            Catch ex As Exception
                strUltimoMensajeError = ex.Message
                iUltimoNumeroError = 1
            End Try
        Else
            iUltimoNumeroError = 5
            strUltimoMensajeError = "Licencia no válida"
            sObtenerTicket = False
            ' The message set just above is replaced by the text from getLicenciaMal. The error
            ' number stays 5.
            strUltimoMensajeError = getLicenciaMal()
        End If
        bsTicketValido = sObtenerTicket
    End Function
#End Region

    ''' <summary>
    ''' Asks for authorization of FECabeceraCantReg vouchers numbered consecutively from
    ''' nNumeroComprobante, with details taken from aFEDetalle. The header and detail results land
    ''' in the FERespuesta fields and in aFERespuestaDetalle. It returns True only when a reply with
    ''' a header arrives, no detail CAE is "NULL", and the header result is "A".
    ''' </summary>
    Public Function RegistrarConNumero(ByVal pPuntoVenta As Integer, ByVal pTipoComprobante As TipoComprobante, ByVal cIdentificador As String, ByVal nNumeroComprobante As Integer) As Boolean
        iPerCode = 0
        strPermsg = ""
        Dim boResultado As Boolean = True
        Dim i As Integer
        Dim pcbt_desde As Long
        Dim cantidadreg As Integer
        ' The batch size comes from the header property, not from the length of aFEDetalle.
        ' aFEDetalle must hold at least this many entries, or the indexing below fails.
        cantidadreg = FECabeceraCantReg
        iUltimoNumeroError = 0
        strUltimoMensajeError = ""
        strPermsg = ""
        iPerCode = 0
        ' In Fiscal mode, a batch larger than one needs LicenciaLote. Without it the method
        ' returns error 989 before any network use. Test mode accepts any size.
        If Modo = modoFiscal.Fiscal And cantidadreg > 1 And LicenciaLote = False Then
            iUltimoNumeroError = 989
            strUltimoMensajeError = "Licencia inválida para el modo lote"
            Return False
        End If
        ' The two branches differ in how they call the service. The test branch leaves the
        ' client's address at its default and writes no request file. The fiscal branch sets the
        ' address from DireccionServicioURL and writes the request to ArchivoXMLEnviado. Both use
        ' the afipTest client classes.
        If Modo = modoFiscal.Test Then
            If Me.TicketValido Then
                Dim PEDIDO As New afipTest.FEAuthRequest
                Try
                    ' CLng throws for a cuit that is not numeric. That failure, or any failure
                    ' while assigning the token or sign, becomes error 20 and skips the request.
                    PEDIDO.cuit = CLng(cuit)
                    PEDIDO.Token = token
                    PEDIDO.Sign = sign
                Catch ex As Exception
                    iUltimoNumeroError = 20
                    strUltimoMensajeError = ex.Message
                    boResultado = False
                End Try
                If boResultado Then
                    Dim p = New afipTest.FERequest
                    Dim feca = New afipTest.FECabeceraRequest
                    Dim fedr(0 To cantidadreg - 1) As afipTest.FEDetalleRequest
                    Dim fedrs As afipTest.FEDetalleRequest
                    ' A blank or whitespace identifier sends header id 0. Any other value must
                    ' parse with CLng; a non-numeric value throws out of this method, because this
                    ' code sits outside any Try.
                    If cIdentificador.Trim = "" Then
                        feca.id = 0
                    Else
                        feca.id = CLng(cIdentificador)
                    End If
                    feca.cantidadreg = FECabeceraCantReg
                    feca.presta_serv = FECabeceraPresta_serv
                    p.Fecr = feca
                    pcbt_desde = nNumeroComprobante

                    For i = 0 To cantidadreg - 1
                        fedrs = New afipTest.FEDetalleRequest
                        ' The number for entry i is nNumeroComprobante + i, used as both desde and
                        ' hasta, so each detail covers exactly one voucher. For example,
                        ' nNumeroComprobante 101 with 3 records gives 101, 102 and 103. The
                        ' parameter itself is the first number and is not incremented.
                        fedrs.cbt_desde = pcbt_desde + 1 + i - 1
                        fedrs.cbt_hasta = pcbt_desde + 1 + i - 1
                        fedrs.fecha_cbte = aFEDetalle(i).fecha_cbte
                        fedrs.fecha_serv_desde = aFEDetalle(i).fecha_serv_desde
                        fedrs.fecha_serv_hasta = aFEDetalle(i).fecha_serv_hasta
                        fedrs.fecha_venc_pago = aFEDetalle(i).fecha_venc_pago
                        fedrs.imp_neto = aFEDetalle(i).imp_neto
                        fedrs.imp_op_ex = aFEDetalle(i).imp_op_ex
                        fedrs.imp_tot_conc = aFEDetalle(i).imp_tot_conc
                        fedrs.imp_total = aFEDetalle(i).imp_total
                        fedrs.impto_liq = aFEDetalle(i).impto_liq
                        fedrs.impto_liq_rni = aFEDetalle(i).impto_liq_rni
                        fedrs.nro_doc = aFEDetalle(i).nro_doc
                        ' The point of sale and voucher type come from the parameters and are the
                        ' same for every detail. All other fields come from the matching entry in
                        ' aFEDetalle.
                        fedrs.punto_vta = pPuntoVenta
                        fedrs.tipo_cbte = pTipoComprobante
                        fedrs.tipo_doc = aFEDetalle(i).tipo_doc
                        fedr(i) = fedrs
                    Next
                    p.Fedr = fedr
                    Dim feresp As afipTest.FEResponse
                    Dim feservicio = New afipTest.Service
                    If ProxyUserName = "" Then
                    Else
                        feservicio.Proxy = proxydatos()
                    End If
                    ' Exceptions from the web call are not caught here. They propagate to the
                    ' caller, and the error fields keep the values they were reset to.
                    feresp = feservicio.FEAutRequest(PEDIDO, p)
                    ' A Nothing reply is error 100, and the response fields keep their previous
                    ' values.
                    If feresp Is Nothing Then
                        boResultado = False
                        iUltimoNumeroError = 100
                        strUltimoMensajeError = "Sin respuesta"
                    Else
                        Dim fecresp As afipTest.FECabeceraResponse
                        fecresp = feresp.FecResp
                        ' When the header is missing, the count is zeroed and the result is False.
                        ' The detail array and the other response fields are not touched, so they
                        ' keep values from an earlier call.
                        If fecresp Is Nothing Then
                            iFERespuestaCantidadReg = 0
                            boResultado = False
                        Else
                            iFERespuestaCantidadReg = fecresp.cantidadreg

                            Dim cantidadreg1 As Integer
                            cantidadreg1 = FERespuestaCantidadReg
                            ' The detail array is resized to the header's count, which discards
                            ' its old contents. A count of 0 gives an empty array.
                            ReDim aFERespuestaDetalle(0 To cantidadreg1 - 1)
                            iFERespuestaPresta_serv = fecresp.presta_serv
                            uFERespuestaCuit = fecresp.cuit
                            uFERespuestaId = fecresp.id
                            strFERespuestaFecha_cae = fecresp.fecha_cae
                            strFERespuestaMotivo = fecresp.motivo
                            strFERespuestaReproceso = fecresp.reproceso
                            strFERespuestaResultado = fecresp.resultado
                            ' The loop bound is the smaller of the header count and the actual
                            ' detail length, so a null or short detail list is never read past its
                            ' end. For example, a header count of 3 with a FedResp of length 2
                            ' copies two entries, and the third stays at its default values.
                            For i = 0 To Math.Min(If(feresp.FedResp Is Nothing, 0, feresp.FedResp.Length), cantidadreg1) - 1
                                Dim fedetresp As afipTest.FEDetalleResponse
                                fedetresp = feresp.FedResp(i)
                                aFERespuestaDetalle(i).cae = fedetresp.cae
                                ' A literal "NULL" CAE marks a voucher that was not authorized.
                                ' Any one of these makes the whole call return False, although
                                ' every detail is still copied.
                                If fedetresp.cae = "NULL" Then
                                    boResultado = False
                                End If
                                aFERespuestaDetalle(i).cbt_desde = fedetresp.cbt_desde
                                aFERespuestaDetalle(i).cbt_hasta = fedetresp.cbt_hasta
                                aFERespuestaDetalle(i).fecha_cbte = fedetresp.fecha_cbte
                                aFERespuestaDetalle(i).fecha_serv_desde = fedetresp.fecha_serv_desde
                                aFERespuestaDetalle(i).fecha_serv_hasta = fedetresp.fecha_serv_hasta
                                aFERespuestaDetalle(i).fecha_venc_pago = fedetresp.fecha_venc_pago
                                aFERespuestaDetalle(i).fecha_vto = fedetresp.fecha_vto
                                aFERespuestaDetalle(i).imp_neto = fedetresp.imp_neto
                                aFERespuestaDetalle(i).imp_op_ex = fedetresp.imp_op_ex
                                aFERespuestaDetalle(i).imp_tot_conc = fedetresp.imp_tot_conc
                                aFERespuestaDetalle(i).imp_total = fedetresp.imp_total
                                aFERespuestaDetalle(i).impto_liq = fedetresp.impto_liq
                                aFERespuestaDetalle(i).impto_liq_rni = fedetresp.impto_liq_rni
                                aFERespuestaDetalle(i).motivo = fedetresp.motivo
                                aFERespuestaDetalle(i).nro_doc = fedetresp.nro_doc
                                aFERespuestaDetalle(i).punto_vta = fedetresp.punto_vta
                                aFERespuestaDetalle(i).resultado = fedetresp.resultado
                                aFERespuestaDetalle(i).tipo_cbte = fedetresp.tipo_cbte
                                aFERespuestaDetalle(i).tipo_doc = fedetresp.tipo_doc
                            Next
                        End If

                        ' The received XML is written only when a file name is set, and
                        ' StreamWriter replaces any existing file. Serialization or file errors go
                        ' to strArchivoXMLError and do not change the result.
                        If Not ArchivoXMLRecibido = "" Then
                            Try
                                Dim s1 As New System.Xml.Serialization.XmlSerializer(GetType(afipTest.FEResponse))
                                Dim w1 As New System.IO.StreamWriter(ArchivoXMLRecibido)
                                s1.Serialize(w1, feresp)
                                w1.Close()
                            Catch ex As Exception
                                strArchivoXMLError = ex.Message
                            End Try
                        End If
                    End If
                    ' Even with every CAE present, the header result, read back through
                    ' FERespuestaResultado, must be exactly "A". Any other value, including an
                    ' empty one, gives False.
                    If boResultado Then
                        If FERespuestaResultado = "A" Then
                        Else
                            boResultado = False
                        End If
                    End If
                    ' Whenever a reply exists, strPermsg and iPerCode take the RError values, and
                    ' the shared error fields are set to Permsg and 1000. This happens even on
                    ' success, so only the return value tells whether the call worked.
                    If Not feresp Is Nothing Then
                        strPermsg = feresp.RError.perrmsg
                        iPerCode = feresp.RError.percode
                        strUltimoMensajeError = Permsg
                        iUltimoNumeroError = 1000
                    End If
                End If
            Else
                ' An invalid ticket is error 15, and nothing is sent.
                boResultado = False
                iUltimoNumeroError = 15
                strUltimoMensajeError = "Ticket inválido"
            End If
        Else
            If Me.TicketValido Then
                Dim PEDIDO As New afipTest.FEAuthRequest
                Try
                    PEDIDO.cuit = CLng(cuit)
                    PEDIDO.Token = token
                    PEDIDO.Sign = sign
                Catch ex As Exception
                    iUltimoNumeroError = 20
                    strUltimoMensajeError = ex.Message
                    boResultado = False
                End Try
                If boResultado Then
                    Dim p = New afipTest.FERequest
                    Dim feca = New afipTest.FECabeceraRequest
                    Dim fedr(0 To cantidadreg - 1) As afipTest.FEDetalleRequest
                    Dim fedrs As afipTest.FEDetalleRequest
                    If cIdentificador.Trim = "" Then
                        feca.id = 0
                    Else
                        feca.id = CLng(cIdentificador)
                    End If
                    feca.cantidadreg = FECabeceraCantReg
                    feca.presta_serv = FECabeceraPresta_serv
                    p.Fecr = feca
                    pcbt_desde = nNumeroComprobante

                    For i = 0 To cantidadreg - 1
                        fedrs = New afipTest.FEDetalleRequest
                        fedrs.cbt_desde = pcbt_desde + 1 + i - 1
                        fedrs.cbt_hasta = pcbt_desde + 1 + i - 1
                        fedrs.fecha_cbte = aFEDetalle(i).fecha_cbte
                        fedrs.fecha_serv_desde = aFEDetalle(i).fecha_serv_desde
                        fedrs.fecha_serv_hasta = aFEDetalle(i).fecha_serv_hasta
                        fedrs.fecha_venc_pago = aFEDetalle(i).fecha_venc_pago
                        fedrs.imp_neto = aFEDetalle(i).imp_neto
                        fedrs.imp_op_ex = aFEDetalle(i).imp_op_ex
                        fedrs.imp_tot_conc = aFEDetalle(i).imp_tot_conc
                        fedrs.imp_total = aFEDetalle(i).imp_total
                        fedrs.impto_liq = aFEDetalle(i).impto_liq
                        fedrs.impto_liq_rni = aFEDetalle(i).impto_liq_rni
                        fedrs.nro_doc = aFEDetalle(i).nro_doc
                        fedrs.punto_vta = pPuntoVenta
                        fedrs.tipo_cbte = pTipoComprobante
                        fedrs.tipo_doc = aFEDetalle(i).tipo_doc
                        fedr(i) = fedrs
                    Next
                    p.Fedr = fedr
                    Dim feresp As afipTest.FEResponse
                    Dim feservicio = New afipTest.Service
                    ' Only the fiscal branch points the client at DireccionServicioURL.
                    feservicio.Url = DireccionServicioURL
                    If ProxyUserName = "" Then
                    Else
                        feservicio.Proxy = proxydatos()
                    End If
                    ' The request is serialized before the call, so the file exists even when the
                    ' call throws or returns nothing. Write failures go to strArchivoXMLError and
                    ' do not stop the request.
                    If Not ArchivoXMLEnviado = "" Then
                        Try
                            Dim s2 As New System.Xml.Serialization.XmlSerializer(GetType(afipTest.FERequest))
                            Dim w2 As New System.IO.StreamWriter(ArchivoXMLEnviado)
                            s2.Serialize(w2, p)
                            w2.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If
                    feresp = feservicio.FEAutRequest(PEDIDO, p)
                    If feresp Is Nothing Then
                        boResultado = False
                        iUltimoNumeroError = 100
                        strUltimoMensajeError = "Sin respuesta"
                    Else
                        Dim fecresp As afipTest.FECabeceraResponse
                        fecresp = feresp.FecResp
                        If fecresp Is Nothing Then
                            iFERespuestaCantidadReg = 0
                            boResultado = False
                        Else
                            iFERespuestaCantidadReg = fecresp.cantidadreg

                            Dim cantidadreg1 As Integer
                            cantidadreg1 = FERespuestaCantidadReg
                            ReDim aFERespuestaDetalle(0 To cantidadreg1 - 1)
                            iFERespuestaPresta_serv = fecresp.presta_serv
                            uFERespuestaCuit = fecresp.cuit
                            uFERespuestaId = fecresp.id
                            strFERespuestaFecha_cae = fecresp.fecha_cae
                            strFERespuestaMotivo = fecresp.motivo
                            strFERespuestaReproceso = fecresp.reproceso
                            strFERespuestaResultado = fecresp.resultado
                            For i = 0 To Math.Min(If(feresp.FedResp Is Nothing, 0, feresp.FedResp.Length), cantidadreg1) - 1
                                Dim fedetresp As afipTest.FEDetalleResponse
                                fedetresp = feresp.FedResp(i)
                                aFERespuestaDetalle(i).cae = fedetresp.cae
                                If fedetresp.cae = "NULL" Then
                                    boResultado = False
                                End If
                                aFERespuestaDetalle(i).cbt_desde = fedetresp.cbt_desde
                                aFERespuestaDetalle(i).cbt_hasta = fedetresp.cbt_hasta
                                aFERespuestaDetalle(i).fecha_cbte = fedetresp.fecha_cbte
                                aFERespuestaDetalle(i).fecha_serv_desde = fedetresp.fecha_serv_desde
                                aFERespuestaDetalle(i).fecha_serv_hasta = fedetresp.fecha_serv_hasta
                                aFERespuestaDetalle(i).fecha_venc_pago = fedetresp.fecha_venc_pago
                                aFERespuestaDetalle(i).fecha_vto = fedetresp.fecha_vto
                                aFERespuestaDetalle(i).imp_neto = fedetresp.imp_neto
                                aFERespuestaDetalle(i).imp_op_ex = fedetresp.imp_op_ex
                                aFERespuestaDetalle(i).imp_tot_conc = fedetresp.imp_tot_conc
                                aFERespuestaDetalle(i).imp_total = fedetresp.imp_total
                                aFERespuestaDetalle(i).impto_liq = fedetresp.impto_liq
                                aFERespuestaDetalle(i).impto_liq_rni = fedetresp.impto_liq_rni
                                aFERespuestaDetalle(i).motivo = fedetresp.motivo
                                aFERespuestaDetalle(i).nro_doc = fedetresp.nro_doc
                                aFERespuestaDetalle(i).punto_vta = fedetresp.punto_vta
                                aFERespuestaDetalle(i).resultado = fedetresp.resultado
                                aFERespuestaDetalle(i).tipo_cbte = fedetresp.tipo_cbte
                                aFERespuestaDetalle(i).tipo_doc = fedetresp.tipo_doc
                            Next
                        End If

                        If Not ArchivoXMLRecibido = "" Then
                            Try
                                Dim s1 As New System.Xml.Serialization.XmlSerializer(GetType(afipTest.FEResponse))
                                Dim w1 As New System.IO.StreamWriter(ArchivoXMLRecibido)
                                s1.Serialize(w1, feresp)
                                w1.Close()
                            Catch ex As Exception
                                strArchivoXMLError = ex.Message
                            End Try
                        End If
                    End If
                    If boResultado Then
                        If FERespuestaResultado = "A" Then
                        Else
                            boResultado = False
                        End If
                    End If
                    If Not feresp Is Nothing Then
                        strPermsg = feresp.RError.perrmsg
                        iPerCode = feresp.RError.percode
                        strUltimoMensajeError = Permsg
                        iUltimoNumeroError = 1000
                    End If
                End If
            Else
                boResultado = False
                iUltimoNumeroError = 15
                strUltimoMensajeError = "Ticket inválido"
            End If
        End If
        Return boResultado
    End Function
    ''' <summary>
    ''' Public alias that passes its arguments unchanged to RecuperaLastCPM.
    ''' </summary>
    Public Function FERecuperaLastCMPRequest(ByVal iPuntoVenta As Integer, ByVal iTipoComprobante As TipoComprobante) As Integer
        Return RecuperaLastCPM(iPuntoVenta, iTipoComprobante)
    End Function
    ''' <summary>
    ''' Returns the last voucher number registered for the point of sale and type. It returns 0 when
    ''' the ticket is invalid, the credentials cannot be built, or the call throws. boResultado is
    ''' never returned, so a caller can tell a real 0 from a failure only through
    ''' iUltimoNumeroError: 15 for an invalid ticket, 4 for credentials, 2 for an exception, and
    ''' otherwise the server's percode.
    ''' </summary>
    Public Function RecuperaLastCPM(ByVal ipuntoVenta As Integer, ByVal iTipoComprobante As TipoComprobante) As Integer
        Dim iUltimoComprobante As Integer = 0
        Dim boResultado As Boolean
        boResultado = True
        strPermsg = ""
        iPerCode = 0
        iUltimoNumeroError = 0
        strUltimoMensajeError = ""
        If Me.TicketValido Then
            If Modo = modoFiscal.Test Then
                Dim PEDIDO As New afipTest.FEAuthRequest
                Try
                    ' A cuit that is not numeric makes CLng throw here. That becomes error 4, and
                    ' no request is sent.
                    PEDIDO.cuit = CLng(cuit)
                    PEDIDO.Token = token
                    PEDIDO.Sign = sign
                Catch loEx As Exception
                    iUltimoNumeroError = 4
                    strUltimoMensajeError = loEx.Message
                    boResultado = False
                End Try
                If boResultado Then
                    Try
                        Dim PEDIDOLAST As New afipTest.FELastCMPtype
                        PEDIDOLAST.TipoCbte = iTipoComprobante
                        PEDIDOLAST.PtoVta = ipuntoVenta
                        Dim PRESPUESTULTIMO As afipTest.FERecuperaLastCMPResponse
                        Dim feservicio = New afipTest.Service
                        If ProxyUserName = "" Then
                        Else
                            feservicio.Proxy = proxydatos()
                        End If
                        ' The reply's RError values fill both the shared error fields and the
                        ' strPermsg and iPerCode fields. Any exception while calling or reading
                        ' the reply becomes error 2. Because cbte_nro is read first, a reply
                        ' without RError still returns its number, while a Nothing reply returns
                        ' 0.
                        PRESPUESTULTIMO = feservicio.FERecuperaLastCMPRequest(PEDIDO, PEDIDOLAST)
                        iUltimoComprobante = PRESPUESTULTIMO.cbte_nro
                        strUltimoMensajeError = PRESPUESTULTIMO.RError.perrmsg
                        iUltimoNumeroError = PRESPUESTULTIMO.RError.percode
                        strPermsg = PRESPUESTULTIMO.RError.perrmsg
                        iPerCode = PRESPUESTULTIMO.RError.percode
                    Catch loEx As Exception
                        strUltimoMensajeError = loEx.Message
                        iUltimoNumeroError = 2
                        boResultado = False
                    End Try
                End If
            Else
                Dim PEDIDO As New afipTest.FEAuthRequest
                Try
                    PEDIDO.cuit = CLng(cuit)
                    PEDIDO.Token = token
                    PEDIDO.Sign = sign
                Catch loEx As Exception
                    iUltimoNumeroError = 4
                    strUltimoMensajeError = loEx.Message
                    boResultado = False
                End Try
                If boResultado Then
                    Try
                        Dim PEDIDOLAST As New afipTest.FELastCMPtype
                        PEDIDOLAST.TipoCbte = iTipoComprobante
                        PEDIDOLAST.PtoVta = ipuntoVenta
                        Dim PRESPUESTULTIMO As afipTest.FERecuperaLastCMPResponse
                        Dim feservicio = New afipTest.Service
                        If ProxyUserName = "" Then
                        Else
                            feservicio.Proxy = proxydatos()
                        End If
                        ' Only the fiscal branch sets the service address and timeout. A TimeOut
                        ' of 0 leaves the client's own timeout unchanged.
                        feservicio.Url = DireccionServicioURL
                        If TimeOut = 0 Then
                        Else
                            feservicio.Timeout = TimeOut
                        End If
                        PRESPUESTULTIMO = feservicio.FERecuperaLastCMPRequest(PEDIDO, PEDIDOLAST)
                        iUltimoComprobante = PRESPUESTULTIMO.cbte_nro
                        strUltimoMensajeError = PRESPUESTULTIMO.RError.perrmsg
                        iUltimoNumeroError = PRESPUESTULTIMO.RError.percode
                        strPermsg = PRESPUESTULTIMO.RError.perrmsg
                        iPerCode = PRESPUESTULTIMO.RError.percode
                    Catch loEx As Exception
                        strUltimoMensajeError = loEx.Message
                        iUltimoNumeroError = 2
                        boResultado = False
                    End Try
                End If
            End If
        Else
            boResultado = False
            iUltimoNumeroError = 15
            strUltimoMensajeError = "Ticket inválido"
        End If
        Return iUltimoComprobante
    End Function
End Class
