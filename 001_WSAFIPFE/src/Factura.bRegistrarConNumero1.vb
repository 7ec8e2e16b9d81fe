' Registers one electronic voucher, with a number the caller supplies, through the AFIP billing
' web service. The voucher data comes from fields and properties of the Factura class, and the
' results go back into them. Modo picks one of two branches: the test branch uses the bAFIPTest1
' client types and the production branch uses the bAFIP1 types. Each branch builds its own
' request, items, optional details and associated vouchers, sends them with BFEAuthorize and
' copies the authorization data into the strbRespuesta fields. Copies of the request and response
' can be written to XML files, and a QR is generated on approval.
Imports System.Xml
Imports System.IO
Imports System.Security
Imports System.Security.Cryptography
Imports System.Security.Cryptography.X509Certificates
Imports System.Threading
Imports System.Web
Imports System.Web.Mail
Imports System.ServiceModel
Imports QRCoder

Partial Public Class Factura

#Region "WS FEv1 Emision"

#Region "Registran en la AFIP un comprobante"

    '' FROM BFEResponseAuthorize

    Public Function bRegistrarConNumero1(ByVal nPuntoVenta As Integer, ByVal nTipoComprobante As Integer, ByVal cIdentificador As String, ByVal nNumero As Integer) As Boolean

        ' bretorno starts as True and is the function result. Each failure path sets it to False:
        ' credential error, invalid ticket, no response, no result block, or a rejected voucher.
        Dim bretorno As Boolean
        Dim nItem As Integer
        Dim iTipo As Integer

        'variables para debug
        iPaso = 0
        ' All response and error fields are reset before any work. A call that fails early
        ' therefore cannot leave values from an earlier voucher in the strbRespuesta fields.
        iberrcode = 0
        strberrmsg = ""
        bretorno = True

        iTipo = 1
        strbRespuestaCAE = ""
        strbRespuestafch_venc_cae = ""
        strbRespuestaFch_cbte = ""
        strbRespuestaObs = ""
        strbRespuestaReProceso = ""
        strbRespuestaResultado = ""
        ibRespuestaId = "0"
        iBEventCode = 0
        strBEventMsg = ""
        ibRespuestaCbte_numero = 0
        strArchivoQRError = ""
        strbRespuestaCUIT = ""
        strArchivoXMLError = ""


        ' The two branches use different generated client namespaces whose types cannot be mixed.
        ' Any change to request building must be made in both branches.
        If Modo = modoFiscal.Test Then
            ' In test mode the ticket is checked before the credentials are copied. An invalid
            ' ticket sets only the message here; the production branch also sets error number 900.
            If BTicketValido Then
                Dim oAuth As New bAFIPTest1.ClsBFEAuthRequest
                ' Any exception while copying cuit, btoken and bsign is recorded as error 520 with
                ' the exception message. The request is then never built or sent.
                Try
                    oAuth.Cuit = cuit
                    oAuth.Token = btoken
                    oAuth.Sign = bsign
                Catch ex As Exception
                    iUltimoNumeroError = 520
                    strUltimoMensajeError = ex.Message
                    bretorno = False
                End Try
                If bretorno Then
                    Dim oReq As New bAFIPTest1.ClsBFERequest
                    ' The array has one slot per optional detail. With a count of zero the upper
                    ' bound is -1, which gives an empty array that is later replaced by Nothing.
                    Dim oOpcs(bDetalleOpcionalItemCantidad - 1) As bAFIPTest1.Opcional
                    Dim oOpc As bAFIPTest1.Opcional
                    Dim oCbtesAsoc() As bAFIPTest1.CbteAsoc
                    Dim oCbteAsoc As bAFIPTest1.CbteAsoc
                    ' Sized by bItemCantidad, so a count of 3 gives slots 0 to 2, filled one by
                    ' one in the item loop.
                    Dim oItems(bItemCantidad - 1) As bAFIPTest1.Item
                    Dim oItem As bAFIPTest1.Item
                    Dim oResp As bAFIPTest1.BFEResponseAuthorize
                    Dim nConAsociados As Integer
                    Dim nConAsociados2 As Integer

                    Dim oServicio As bAFIPTest1.Service

                    ' An identifier that is blank or only spaces is sent as "0".
                    If cIdentificador.Trim = "" Then
                        oReq.Id = "0"
                    Else
                        oReq.Id = cIdentificador
                    End If
                    ' The number is stored in ibRespuestaCbte_numero before the call, so the
                    ' caller can read it even when authorization fails.
                    ibRespuestaCbte_numero = nNumero
                    oReq.Cbte_nro = nNumero
                    oReq.Fecha_cbte = bFecha_cbte
                    ' An empty due date is sent as Nothing rather than as an empty string.
                    If bFecha_vto_pago = "" Then
                        oReq.Fecha_vto_pago = Nothing
                    Else
                        oReq.Fecha_vto_pago = bFecha_vto_pago
                    End If
                    oReq.Imp_iibb = bImp_iibb
                    oReq.Imp_internos = bImp_internos
                    oReq.Imp_moneda_ctz = bImp_moneda_ctz
                    oReq.CanMisMonExt = bCanMisMonExt
                    oReq.Imp_moneda_Id = bImp_moneda_id
                    oReq.Imp_neto = bImp_neto
                    oReq.Imp_op_ex = bimp_op_ex
                    oReq.Imp_perc = bImp_perc
                    oReq.Imp_perc_mun = bImp_perc_mun
                    oReq.Imp_total = bImp_total
                    oReq.Impto_liq = bimpto_liq
                    oReq.Imp_tot_conc = bImp_total_conc
                    oReq.Impto_liq_rni = bimpto_liq_rni
                    oReq.Nro_doc = bNro_doc
                    oReq.CondicionIVAReceptorId = bCondicionIvaReceptor
                    oReq.Punto_vta = nPuntoVenta
                    oReq.Tipo_cbte = nTipoComprobante
                    oReq.Tipo_doc = bTipo_Doc
                    oReq.Zona = bZona
                    ' On each pass IndiceItem is set to the current position before the bITEM
                    ' values are read for that slot of oItems.
                    For nItem = 0 To bItemCantidad - 1
                        oItem = New bAFIPTest1.Item
                        IndiceItem = nItem

                        oItem.Imp_bonif = bITEMimp_bonif
                        oItem.Imp_total = bITEMimp_total
                        oItem.Pro_codigo_ncm = bITEMpro_codigo_ncm
                        oItem.Pro_codigo_sec = bITEMpro_codigo_sec
                        oItem.Pro_ds = bITEMpro_ds
                        oItem.Pro_precio_uni = bITEMpro_precio_uni
                        oItem.Pro_qty = bITEMpro_qty
                        oItem.Pro_umed = bITEMpro_umed
                        oItem.Iva_id = bITEMIva_id
                        oItems(nItem) = oItem
                    Next
                    oReq.Items = oItems
                    ' With no optional details the request carries Nothing for Opcionales instead
                    ' of an array.
                    If bDetalleOpcionalItemCantidad = 0 Then
                        oOpcs = Nothing
                    Else
                        For nItem = 0 To bDetalleOpcionalItemCantidad - 1
                            oOpc = New bAFIPTest1.Opcional
                            IndiceItem = nItem
                            oOpc.Id = bDetalleOpcionalId
                            oOpc.Valor = bDetalleOpcionalValor
                            oOpcs(nItem) = oOpc
                        Next
                    End If
                    oReq.Opcionales = oOpcs

                    ' With no associated vouchers CbtesAsoc is Nothing. Otherwise the array is
                    ' sized by ibcteasociadoitemcantidad. For each position, f1Indice is reset to
                    ' 0 and IndiceItem is set before the F1DetalleCbtesAsoc values are read.
                    If bcteasociadoitemcantidad = 0 Then
                        oCbtesAsoc = Nothing
                    Else
                        nConAsociados = ibcteasociadoitemcantidad
                        ReDim oCbtesAsoc(nConAsociados - 1)
                        For nConAsociados2 = 0 To ibcteasociadoitemcantidad - 1
                            oCbteAsoc = New bAFIPTest1.CbteAsoc
                            f1Indice = 0
                            IndiceItem = nConAsociados2
                            oCbteAsoc.Cbte_nro = F1DetalleCbtesAsocNro
                            oCbteAsoc.Punto_vta = F1DetalleCbtesAsocPtoVta
                            oCbteAsoc.Tipo_cbte = F1DetalleCbtesAsocTipo
                            oCbteAsoc.Cuit = F1DetalleCbtesAsocCUIT
                            oCbteAsoc.Fecha_cbte = F1DetalleCbtesAsocCbteFch
                            oCbtesAsoc(nConAsociados2) = oCbteAsoc
                        Next
                    End If
                    oReq.CbtesAsoc = oCbtesAsoc
                    oServicio = New bAFIPTest1.Service
                    ' The proxy is set only when ProxyUserName is not empty; proxydatos builds it.
                    If ProxyUserName = "" Then
                    Else
                        oServicio.Proxy = proxydatos()
                    End If

                    ' The request copy is written before the service call, so it exists even if
                    ' the call fails. A serialization or file error is recorded only in
                    ' strArchivoXMLError and does not change the result.
                    If Not ArchivoXMLEnviado = "" Then
                        Dim XMLserial As System.Xml.Serialization.XmlSerializer
                        Dim writerserial As System.IO.StreamWriter
                        Try
                            XMLserial = New System.Xml.Serialization.XmlSerializer(GetType(bAFIPTest1.ClsBFERequest))
                            writerserial = New System.IO.StreamWriter(ArchivoXMLEnviado)
                            XMLserial.Serialize(writerserial, oReq)
                            writerserial.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    ' A TimeOut of 0 keeps the client's own default timeout.
                    If TimeOut = 0 Then
                    Else
                        oServicio.Timeout = TimeOut
                    End If

                    ' The call has no Try around it. An exception from the service reaches the
                    ' caller, with the response fields still in their reset state.
                    oResp = oServicio.BFEAuthorize(oAuth, oReq)

                    ' No response object at all is recorded as error 100, "Sin respuesta".
                    If oResp Is Nothing Then
                        bretorno = False
                        iUltimoNumeroError = 100
                        strUltimoMensajeError = "Sin respuesta"
                    Else
                        ' The error and event codes are copied whenever a response arrives, even
                        ' when it has no authorization block.
                        iberrcode = oResp.BFEErr.ErrCode
                        strberrmsg = oResp.BFEErr.ErrMsg
                        iBEventCode = oResp.BFEEvents.EventCode()
                        strBEventMsg = oResp.BFEEvents.EventMsg
                        ' A response without BFEResultAuth is treated as a failure, and the
                        ' strbRespuesta fields keep their reset values.
                        If oResp.BFEResultAuth Is Nothing Then
                            bretorno = False
                        Else
                            strbRespuestaCAE = oResp.BFEResultAuth.Cae
                            strbRespuestaFch_cbte = oResp.BFEResultAuth.Fch_cbte
                            strbRespuestaCUIT = oResp.BFEResultAuth.Cuit.ToString
                            strbRespuestaObs = oResp.BFEResultAuth.Obs
                            strbRespuestaReProceso = oResp.BFEResultAuth.Reproceso
                            strbRespuestaResultado = oResp.BFEResultAuth.Resultado
                            strbRespuestafch_venc_cae = oResp.BFEResultAuth.Fch_venc_Cae

                            ibRespuestaId = oResp.BFEResultAuth.Id
                            ' A voucher is approved only when Resultado is "A" and Cae is not the
                            ' text "NULL". For example, Resultado "R" returns False while Obs and
                            ' the other fields above are still filled. The QR is generated only on
                            ' approval and only when bQrArchivo names a target.
                            If oResp.BFEResultAuth.Cae = "NULL" Or Not oResp.BFEResultAuth.Resultado = "A" Then
                                bretorno = False
                            ElseIf Not bQrArchivo = "" Then
                                f1qrGenerar(100)
                            End If

                        End If

                        ' The response copy is written for any response that arrived, approved or
                        ' not, so rejections can be inspected.
                        If Not ArchivoXMLRecibido = "" Then
                            Dim XMLserial As System.Xml.Serialization.XmlSerializer
                            Dim writerserial As System.IO.StreamWriter
                            Try
                                XMLserial = New System.Xml.Serialization.XmlSerializer(GetType(bAFIPTest1.BFEResponseAuthorize))
                                writerserial = New System.IO.StreamWriter(ArchivoXMLRecibido)
                                XMLserial.Serialize(writerserial, oResp)
                                writerserial.Close()
                            Catch ex As Exception
                                strArchivoXMLError = ex.Message
                            End Try
                        End If
                    End If
                End If
            Else
                ' The test branch sets no error number here, only the message.
                bretorno = False
                strUltimoMensajeError = "ticket invalido"
            End If
        Else 'prod
            ' iPaso counts the steps of the production path. Its final value shows where the call
            ' stopped: 8 steps plus 1000 gives 1008 on any received response. A null response
            ' gives 7 plus 100, 107. A credential error or invalid ticket gives 2 plus 78, 80.
            iPaso = iPaso + 1
            Dim oAuth As New bAFIP1.ClsBFEAuthRequest
            Try
                oAuth.Cuit = cuit
                oAuth.Token = btoken
                oAuth.Sign = bsign
            Catch ex As Exception
                iUltimoNumeroError = 520
                strUltimoMensajeError = ex.Message
                bretorno = False
            End Try
            iPaso = iPaso + 1
            ' A credential error and an invalid ticket both end in the Else branch. That branch
            ' sets error 900, which replaces the 520 set by the catch above.
            If BTicketValido And bretorno Then
                iPaso = iPaso + 1
                Dim oReq As New bAFIP1.ClsBFERequest
                Dim oOpcs(bDetalleOpcionalItemCantidad - 1) As bAFIP1.Opcional
                Dim oOpc As bAFIP1.Opcional
                Dim oCbtesAsoc() As bAFIP1.CbteAsoc
                Dim oCbteAsoc As bAFIP1.CbteAsoc
                Dim oItems(bItemCantidad - 1) As bAFIP1.Item
                Dim oItem As bAFIP1.Item
                Dim oResp As bAFIP1.BFEResponseAuthorize
                Dim nConAsociados As Integer
                Dim nConAsociados2 As Integer

                Dim oServicio As bAFIP1.Service
                If cIdentificador.Trim = "" Then
                    oReq.Id = "0"
                Else
                    oReq.Id = cIdentificador
                End If
                iPaso = iPaso + 1
                ibRespuestaCbte_numero = nNumero
                oReq.Cbte_nro = nNumero
                oReq.Fecha_cbte = bFecha_cbte
                If bFecha_vto_pago = "" Then
                    oReq.Fecha_vto_pago = Nothing
                Else
                    oReq.Fecha_vto_pago = bFecha_vto_pago
                End If
                oReq.Imp_iibb = bImp_iibb
                oReq.Imp_internos = bImp_internos
                oReq.Imp_moneda_ctz = bImp_moneda_ctz
                ' Production only: with XmlSerializer the Specified flag decides whether the
                ' element is written. An exchange rate of exactly 0.0 is therefore left out of the
                ' request.
                If bImp_moneda_ctz = 0.0# Then
                    oReq.Imp_moneda_ctzSpecified = False
                Else
                    oReq.Imp_moneda_ctzSpecified = True
                End If
                oReq.CanMisMonExt = bCanMisMonExt
                oReq.Imp_moneda_Id = bImp_moneda_id
                oReq.Imp_neto = bImp_neto
                oReq.Imp_op_ex = bimp_op_ex
                oReq.Imp_perc = bImp_perc
                oReq.Imp_perc_mun = bImp_perc_mun
                oReq.Imp_total = bImp_total
                oReq.Impto_liq = bimpto_liq
                oReq.Imp_tot_conc = bImp_total_conc
                oReq.Impto_liq_rni = bimpto_liq_rni
                oReq.Nro_doc = bNro_doc
                oReq.CondicionIVAReceptorId = bCondicionIvaReceptor
                ' A receiver VAT condition of 0 is left out the same way; any other value is sent.
                If bCondicionIvaReceptor = 0 Then
                    oReq.CondicionIVAReceptorIdSpecified = False
                Else
                    oReq.CondicionIVAReceptorIdSpecified = True
                End If
                oReq.Punto_vta = nPuntoVenta
                oReq.Tipo_cbte = nTipoComprobante
                oReq.Tipo_doc = bTipo_Doc
                oReq.Zona = bZona
                iPaso = iPaso + 1
                ' Same per-item loop as in the test branch: IndiceItem is set before the bITEM
                ' values are read into each slot.
                For nItem = 0 To bItemCantidad - 1
                    oItem = New bAFIP1.Item
                    IndiceItem = nItem
                    oItem.Imp_bonif = bITEMimp_bonif
                    oItem.Imp_total = bITEMimp_total
                    oItem.Pro_codigo_ncm = bITEMpro_codigo_ncm
                    oItem.Pro_codigo_sec = bITEMpro_codigo_sec
                    oItem.Pro_ds = bITEMpro_ds
                    oItem.Pro_precio_uni = bITEMpro_precio_uni
                    oItem.Pro_qty = bITEMpro_qty
                    oItem.Pro_umed = bITEMpro_umed
                    oItem.Iva_id = bITEMIva_id
                    oItems(nItem) = oItem
                Next
                oReq.Items = oItems
                If bDetalleOpcionalItemCantidad = 0 Then
                    oOpcs = Nothing
                Else
                    For nItem = 0 To bDetalleOpcionalItemCantidad - 1
                        oOpc = New bAFIP1.Opcional
                        IndiceItem = nItem
                        oOpc.Id = bDetalleOpcionalId
                        oOpc.Valor = bDetalleOpcionalValor
                        oOpcs(nItem) = oOpc
                    Next
                End If
                oReq.Opcionales = oOpcs

                ' Same associated-voucher handling as in the test branch, built with the bAFIP1
                ' CbteAsoc type.
                If bcteasociadoitemcantidad = 0 Then
                    oCbtesAsoc = Nothing
                Else
                    nConAsociados = ibcteasociadoitemcantidad
                    ReDim oCbtesAsoc(nConAsociados - 1)
                    For nConAsociados2 = 0 To ibcteasociadoitemcantidad - 1
                        oCbteAsoc = New bAFIP1.CbteAsoc
                        f1Indice = 0
                        IndiceItem = nConAsociados2
                        oCbteAsoc.Cbte_nro = F1DetalleCbtesAsocNro
                        oCbteAsoc.Punto_vta = F1DetalleCbtesAsocPtoVta
                        oCbteAsoc.Tipo_cbte = F1DetalleCbtesAsocTipo
                        oCbteAsoc.Cuit = F1DetalleCbtesAsocCUIT
                        oCbteAsoc.Fecha_cbte = F1DetalleCbtesAsocCbteFch
                        oCbtesAsoc(nConAsociados2) = oCbteAsoc
                    Next
                End If
                oReq.CbtesAsoc = oCbtesAsoc
                oServicio = New bAFIP1.Service
                If ProxyUserName = "" Then
                Else
                    oServicio.Proxy = proxydatos()
                End If
                If TimeOut = 0 Then
                Else
                    oServicio.Timeout = TimeOut
                End If
                ' Only production overrides the endpoint, with bDireccionServicioURL1. The test
                ' client keeps its built-in address.
                oServicio.Url = bDireccionServicioURL1

                iPaso = iPaso + 1
                ' As in test mode, the request copy is written before the call, and a write error
                ' only sets strArchivoXMLError.
                If Not ArchivoXMLEnviado = "" Then
                    Dim XMLserial As System.Xml.Serialization.XmlSerializer
                    Dim writerserial As System.IO.StreamWriter
                    Try
                        XMLserial = New System.Xml.Serialization.XmlSerializer(GetType(bAFIP1.ClsBFERequest))
                        writerserial = New System.IO.StreamWriter(ArchivoXMLEnviado)
                        XMLserial.Serialize(writerserial, oReq)
                        writerserial.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
                ' As in the test branch, a service exception is not caught here and reaches the
                ' caller.
                oResp = oServicio.BFEAuthorize(oAuth, oReq)

                iPaso = iPaso + 1
                ' Adding 100 to iPaso marks the no-response case in the step trace.
                If oResp Is Nothing Then
                    bretorno = False
                    iUltimoNumeroError = 100
                    strUltimoMensajeError = "Sin respuesta"
                    iPaso = iPaso + 100
                Else
                    ' Adding 1001 marks that a response object arrived, whatever its content.
                    iPaso = iPaso + 1 + 1000

                    iberrcode = oResp.BFEErr.ErrCode
                    strberrmsg = oResp.BFEErr.ErrMsg
                    iBEventCode = oResp.BFEEvents.EventCode()
                    strBEventMsg = oResp.BFEEvents.EventMsg
                    If oResp.BFEResultAuth Is Nothing Then
                        bretorno = False
                    Else

                        ' The approval rule matches the test branch, but it is checked before the
                        ' fields are stored.
                        If oResp.BFEResultAuth.Cae = "NULL" Or Not oResp.BFEResultAuth.Resultado = "A" Then
                            bretorno = False
                        End If
                        strbRespuestaCAE = oResp.BFEResultAuth.Cae
                        strbRespuestafch_venc_cae = oResp.BFEResultAuth.Fch_venc_Cae
                        strbRespuestaCUIT = oResp.BFEResultAuth.Cuit.ToString
                        strbRespuestaFch_cbte = oResp.BFEResultAuth.Fch_cbte
                        strbRespuestaObs = oResp.BFEResultAuth.Obs
                        strbRespuestaReProceso = oResp.BFEResultAuth.Reproceso
                        strbRespuestaResultado = oResp.BFEResultAuth.Resultado
                        ibRespuestaId = oResp.BFEResultAuth.Id
                        ' In production the response fields are stored even when the voucher was
                        ' not approved. As in the test branch, the QR is generated only on
                        ' approval.
                        If bretorno AndAlso Not bQrArchivo = "" Then
                            f1qrGenerar(100)
                        End If
                    End If

                    ' The response copy is written whether or not the voucher was approved.
                    If Not ArchivoXMLRecibido = "" Then
                        Dim XMLserial As System.Xml.Serialization.XmlSerializer
                        Dim writerserial As System.IO.StreamWriter
                        Try
                            XMLserial = New System.Xml.Serialization.XmlSerializer(GetType(bAFIP1.BFEResponseAuthorize))
                            writerserial = New System.IO.StreamWriter(ArchivoXMLRecibido)
                            XMLserial.Serialize(writerserial, oResp)
                            writerserial.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If
                End If
            Else
                ' Reached on an invalid ticket or on a credential error. Both set error 900 and
                ' leave iPaso at 80.
                bretorno = False
                iUltimoNumeroError = 900
                iPaso = iPaso + 1 + 77
            End If

        End If
        ' True only when a response arrived with an authorization block, Resultado "A" and a Cae
        ' other than "NULL".
        Return bretorno

    End Function

#End Region
#End Region

End Class
