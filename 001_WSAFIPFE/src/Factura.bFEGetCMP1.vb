' Looks up one already issued comprobante through the BFEGetCMP web method, by point of sale, type
' and number, and copies the reply into the class's shared fields. Modo picks the client proxy:
' bAFIPTest1 in test mode, bAFIP1 otherwise. Both branches follow the same steps: build the auth
' request from cuit, btoken and bsign, call the service, and copy the error and event data and
' then the header fields. After that they optionally generate a QR, walk the items and optionally
' save the raw reply as XML. No call is made unless BTicketValido is set, so btoken and bsign must
' already hold a valid ticket before this runs.
Imports System.Net.Mail
Imports WSAFIPFEC
Imports System.Security.Cryptography.X509Certificates
Imports System.Xml
Imports System.IO
Imports System.Security.Cryptography
Imports System.Web
Imports QRCoder
Imports MySql.Data.MySqlClient
Imports WSAFIPFE.Factura

Partial Public Class Factura

    'agregamos estas variables x todas las opciones

    'global

#Region "Public bFEGetcmp function"

    ''' <summary>
    ''' Returns True only when a reply carried a result with an Items array. Callers then read the
    ''' outcome from the shared fields, such as iberrcode, strbRespuestaCAE, bItemCantidad and the
    ''' b-prefixed header fields, not from the return value.
    ''' </summary>
    Public Function bFEGetCMP1(ByVal nPuntoVenta As Integer, ByVal nTipoComprobante As Integer, ByVal nNumeroComprobante As Integer) As Boolean

        ' The service error and event fields are cleared first, so a call that fails before
        ' reaching the service leaves them at 0 and "". iUltimoNumeroError and
        ' strUltimoMensajeError are not cleared here.
        iberrcode = 0
        strberrmsg = ""
        ' bloqueoError starts True, and each failure path below sets it to False. It is both the
        ' gate for the later steps and the value returned.
        Dim bloqueoError As Boolean = True
        Dim mcategoria As Integer = 1
        Dim bitem As Integer

        iBEventCode = 0
        strBEventMsg = ""

        ' The test branch and the production branch differ only in proxy types, the endpoint URL
        ' and how CondicionIVAReceptorId and CanMisMonExt are copied.
        If Modo = modoFiscal.Test Then
            If BTicketValido Then
                'validaciones Fce batch
                Dim varClsWSRequest As New bAFIPTest1.ClsBFEAuthRequest
                Try
                    ' If cuit cannot be converted to Long, the catch records 520 with the
                    ' exception text and the service is not called.
                    varClsWSRequest.Cuit = CType(cuit, Long)
                    varClsWSRequest.Token = btoken
                    varClsWSRequest.Sign = bsign

                Catch ex As Exception
                    iUltimoNumeroError = 520
                    strUltimoMensajeError = ex.Message

                    bloqueoError = False
                End Try
                If bloqueoError Then
                    Dim registrosServicio As New bAFIPTest1.Service
                    ' A proxy from proxydatos() is attached only when ProxyUserName is non-empty;
                    ' otherwise the service object keeps its default connection settings.
                    If ProxyUserName = "" Then
                    Else
                        registrosServicio.Proxy = proxydatos()
                    End If
                    '-- preparar el paquete o item para informar ---------
                    Dim varComprobanteItemT1 As New bAFIPTest1.ClsBFEGetCMP
                    varComprobanteItemT1.Cbte_nro = nNumeroComprobante
                    varComprobanteItemT1.Punto_vta = nPuntoVenta
                    varComprobanteItemT1.Tipo_cbte = nTipoComprobante

                    ' The test branch never sets Url, so the proxy's built-in endpoint is used.
                    ' Exceptions thrown by this call are not caught in this method and reach the
                    ' caller.
                    Dim varRespuesta As bAFIPTest1.BFEGetCMPResponse = registrosServicio.BFEGetCMP(varClsWSRequest, varComprobanteItemT1)

                    ' A Nothing reply is reported as error 519 with a fixed message.
                    If varRespuesta Is Nothing Then
                        bloqueoError = False
                        strUltimoMensajeError = "sin respuesta "
                        iUltimoNumeroError = 519
                    Else
                        ' Once any reply arrives, iUltimoNumeroError is set to 520 whatever BFEErr
                        ' contains. To tell success from a service-side error, read iberrcode and
                        ' strberrmsg.
                        strUltimoMensajeError = varRespuesta.BFEErr.ErrMsg
                        iberrcode = varRespuesta.BFEErr.ErrCode
                        strberrmsg = varRespuesta.BFEErr.ErrMsg
                        iBEventCode = varRespuesta.BFEEvents.EventCode
                        strBEventMsg = varRespuesta.BFEEvents.EventMsg
                        iUltimoNumeroError = 520
                        ' Only bItemCantidad and strbRespuestaCAE are cleared per reply; the other
                        ' header fields are overwritten only when BFEResultGet is present.
                        bItemCantidad = 0
                        strbRespuestaCAE = ""


                        If Not varRespuesta.BFEResultGet Is Nothing Then

                            bNro_doc = varRespuesta.BFEResultGet.Nro_doc.ToString()
                            bCondicionIvaReceptor = varRespuesta.BFEResultGet.CondicionIVAReceptorId
                            ' bFecha_cbte and bFecha_cbte_orig both receive Fecha_cbte_orig, as
                            ' does strbRespuestaFch_cbte further down.
                            bFecha_cbte = varRespuesta.BFEResultGet.Fecha_cbte_orig
                            bFecha_cae = varRespuesta.BFEResultGet.Fch_venc_Cae
                            bFecha_cbte_orig = varRespuesta.BFEResultGet.Fecha_cbte_orig
                            bFecha_cbte_cae = varRespuesta.BFEResultGet.Fecha_cbte_cae
                            bImp_iibb = varRespuesta.BFEResultGet.Imp_iibb
                            bImp_internos = varRespuesta.BFEResultGet.Imp_internos
                            bImp_moneda_id = varRespuesta.BFEResultGet.Imp_moneda_Id
                            bImp_moneda_ctz = varRespuesta.BFEResultGet.Imp_moneda_ctz
                            bCanMisMonExt = varRespuesta.BFEResultGet.CanMisMonExt
                            bImp_neto = varRespuesta.BFEResultGet.Imp_neto
                            bimp_op_ex = varRespuesta.BFEResultGet.Imp_op_ex
                            bImp_perc = varRespuesta.BFEResultGet.Imp_perc
                            bImp_perc_mun = varRespuesta.BFEResultGet.Imp_perc_mun
                            bImp_total = varRespuesta.BFEResultGet.Imp_total
                            bImp_total_conc = varRespuesta.BFEResultGet.Imp_tot_conc
                            bimpto_liq = varRespuesta.BFEResultGet.Impto_liq
                            bimpto_liq_rni = varRespuesta.BFEResultGet.Impto_liq_rni
                            bPunto_vta = varRespuesta.BFEResultGet.Punto_vta
                            bTipo_Doc = varRespuesta.BFEResultGet.Tipo_doc
                            ' bcbte_nro gets an Integer conversion of Cbte_nro, while
                            ' ibRespuestaCbte_numero below is assigned the value as returned.
                            bcbte_nro = CType(varRespuesta.BFEResultGet.Cbte_nro, Integer)

                            strbRespuestaCUIT = varRespuesta.BFEResultGet.Cuit.ToString()
                            strbRespuestaCAE = varRespuesta.BFEResultGet.Cae
                            strbRespuestaFch_cbte = varRespuesta.BFEResultGet.Fecha_cbte_orig
                            strbRespuestafch_venc_cae = varRespuesta.BFEResultGet.Fch_venc_Cae 'CAEVencimiento
                            strbRespuestaObs = varRespuesta.BFEResultGet.Obs
                            strbRespuestaResultado = varRespuesta.BFEResultGet.Resultado

                            ibRespuestaCbte_numero = varRespuesta.BFEResultGet.Cbte_nro


                            ' QR generation runs only when bQrArchivo names a target, and only
                            ' after the header fields above have been stored.
                            If Not bQrArchivo = "" Then
                                f1qrGenerar(100)
                            End If

                            ' With no Items array, abProductoItem is reset to a single slot and
                            ' the method returns False, even though the header fields and CAE were
                            ' already filled in.
                            If (varRespuesta.BFEResultGet.Items Is Nothing) Then
                                bItemCantidad = 0
                                ReDim abProductoItem(0 To 0)
                                bloqueoError = False

                            Else
                                ' bItemCantidad is the item count. With 3 items it is 3, the array
                                ' is sized 0 To 2 and the loop reads items 0 to 2.
                                bItemCantidad = varRespuesta.BFEResultGet.Items.Length
                                bitem = bItemCantidad
                                ReDim abProductoItem(0 To bitem - 1)
                                ' Each pass overwrites the same bITEM fields and IndiceItem. With
                                ' 3 items, the loop ends with IndiceItem = 2 and the fields
                                ' holding Items(2). abProductoItem is only sized here, not
                                ' written.
                                For bitem = 0 To bItemCantidad - 1
                                    IndiceItem = bitem
                                    bITEMimp_bonif = varRespuesta.BFEResultGet.Items(bitem).Imp_bonif
                                    bITEMimp_total = varRespuesta.BFEResultGet.Items(bitem).Imp_total
                                    bITEMIva_id = varRespuesta.BFEResultGet.Items(bitem).Iva_id
                                    bITEMpro_codigo_ncm = varRespuesta.BFEResultGet.Items(bitem).Pro_codigo_ncm
                                    bITEMpro_codigo_sec = varRespuesta.BFEResultGet.Items(bitem).Pro_codigo_sec
                                    bITEMpro_ds = varRespuesta.BFEResultGet.Items(bitem).Pro_ds
                                    bITEMpro_precio_uni = varRespuesta.BFEResultGet.Items(bitem).Pro_precio_uni
                                    bITEMpro_qty = varRespuesta.BFEResultGet.Items(bitem).Pro_qty
                                    bITEMpro_umed = varRespuesta.BFEResultGet.Items(bitem).Pro_umed
                                Next bitem
                            End If

                        Else
                            ' No BFEResultGet means False. Header fields keep whatever values an
                            ' earlier call left in them; only bItemCantidad and strbRespuestaCAE
                            ' were reset.
                            bloqueoError = False
                        End If

                        'grabo el xml de respuesta en el pedido para futura verificacion sin necesidad de repetir la solicitud
                        If ArchivoXMLRecibido <> "" Then
                            Try
                                ' The whole reply is saved whenever ArchivoXMLRecibido is set,
                                ' including replies with no result or with a service error.
                                Dim ser As New System.Xml.Serialization.XmlSerializer(GetType(bAFIPTest1.BFEGetCMPResponse))
                                ' StreamWriter with a path creates the file or overwrites it, so
                                ' each call replaces the previous saved reply.
                                Dim tw As New IO.StreamWriter(ArchivoXMLRecibido)
                                ser.Serialize(tw, varRespuesta)
                                tw.Close()
                            Catch ex As Exception
                                ' A failure while saving is kept in strArchivoXMLError only and
                                ' does not change the returned value.
                                strArchivoXMLError = ex.Message
                            End Try

                        End If

                    End If
                End If
            Else
                ' Without a valid ticket nothing is called and False is returned. No error number
                ' is written, so iUltimoNumeroError keeps any earlier value.
                bloqueoError = False
            End If
        Else
            'modo registro o producion
            If BTicketValido = True Then
                'validaciones Fce batch
                Dim varClsWSRequest As New bAFIP1.ClsBFEAuthRequest
                Try
                    ' As in test mode, a cuit that cannot convert to Long records 520 and skips
                    ' the call.
                    varClsWSRequest.Cuit = CType(cuit, Long)
                    varClsWSRequest.Token = btoken
                    varClsWSRequest.Sign = bsign

                Catch ex As Exception
                    iUltimoNumeroError = 520

                    strUltimoMensajeError = ex.Message
                    bloqueoError = False
                End Try

                If bloqueoError Then
                    Dim registrosServicio As New bAFIP1.Service
                    If ProxyUserName = "" Then
                    Else
                        ' Proxy settings are applied the same way as in test mode, before the
                        ' endpoint is chosen.
                        registrosServicio.Proxy = proxydatos()
                    End If
                    ' Unlike the test branch, production points the proxy at
                    ' bDireccionServicioURL1, so that field must hold the service address before
                    ' this method is called.
                    registrosServicio.Url = bDireccionServicioURL1
                    '-- preparar el paquete o item para informar ---------
                    Dim varComprobanteItemT1 As New bAFIP1.ClsBFEGetCMP
                    varComprobanteItemT1.Cbte_nro = nNumeroComprobante
                    varComprobanteItemT1.Punto_vta = nPuntoVenta
                    varComprobanteItemT1.Tipo_cbte = nTipoComprobante

                    ' Exceptions from this call are not caught here either.
                    Dim varRespuesta As bAFIP1.BFEGetCMPResponse = registrosServicio.BFEGetCMP(varClsWSRequest, varComprobanteItemT1)

                    ' Same 519 handling as in test mode.
                    If varRespuesta Is Nothing Then
                        bloqueoError = False
                        strUltimoMensajeError = "sin respuesta "
                        iUltimoNumeroError = 519
                    Else
                        ' As in test mode, 520 is written for every reply that arrives.
                        strUltimoMensajeError = varRespuesta.BFEErr.ErrMsg
                        iberrcode = varRespuesta.BFEErr.ErrCode
                        strberrmsg = varRespuesta.BFEErr.ErrMsg
                        iBEventCode = varRespuesta.BFEEvents.EventCode
                        strBEventMsg = varRespuesta.BFEEvents.EventMsg
                        iUltimoNumeroError = 520
                        bItemCantidad = 0
                        strbRespuestaCAE = ""


                        ' The header copy matches the test branch, except that bCanMisMonExt and
                        ' bCondicionIvaReceptor are handled separately below.
                        If Not varRespuesta.BFEResultGet Is Nothing Then

                            bNro_doc = varRespuesta.BFEResultGet.Nro_doc.ToString()
                            ' bFecha_cae receives the CAE expiry date (Fch_venc_Cae), the same
                            ' value later stored in strbRespuestafch_venc_cae.
                            bFecha_cae = varRespuesta.BFEResultGet.Fch_venc_Cae
                            bFecha_cbte = varRespuesta.BFEResultGet.Fecha_cbte_orig
                            bFecha_cbte_orig = varRespuesta.BFEResultGet.Fecha_cbte_orig
                            bFecha_cbte_cae = varRespuesta.BFEResultGet.Fecha_cbte_cae
                            bImp_iibb = varRespuesta.BFEResultGet.Imp_iibb
                            bImp_internos = varRespuesta.BFEResultGet.Imp_internos
                            bImp_moneda_id = varRespuesta.BFEResultGet.Imp_moneda_Id
                            bImp_moneda_ctz = varRespuesta.BFEResultGet.Imp_moneda_ctz
                            bImp_neto = varRespuesta.BFEResultGet.Imp_neto
                            bimp_op_ex = varRespuesta.BFEResultGet.Imp_op_ex
                            bImp_perc = varRespuesta.BFEResultGet.Imp_perc
                            bImp_perc_mun = varRespuesta.BFEResultGet.Imp_perc_mun
                            bImp_total = varRespuesta.BFEResultGet.Imp_total
                            bImp_total_conc = varRespuesta.BFEResultGet.Imp_tot_conc
                            bimpto_liq = varRespuesta.BFEResultGet.Impto_liq
                            bimpto_liq_rni = varRespuesta.BFEResultGet.Impto_liq_rni
                            bPunto_vta = varRespuesta.BFEResultGet.Punto_vta
                            bTipo_Doc = varRespuesta.BFEResultGet.Tipo_doc
                            bcbte_nro = CType(varRespuesta.BFEResultGet.Cbte_nro, Integer)
                            strbRespuestaCUIT = varRespuesta.BFEResultGet.Cuit.ToString()

                            ' Both this check and the next one test
                            ' CondicionIVAReceptorIdSpecified. When that flag is off,
                            ' bCanMisMonExt becomes "" and bCondicionIvaReceptor becomes 0,
                            ' instead of whatever the reply holds.
                            If varRespuesta.BFEResultGet.CondicionIVAReceptorIdSpecified Then
                                bCanMisMonExt = varRespuesta.BFEResultGet.CanMisMonExt
                            Else
                                bCanMisMonExt = ""
                            End If
                            If varRespuesta.BFEResultGet.CondicionIVAReceptorIdSpecified Then
                                bCondicionIvaReceptor = varRespuesta.BFEResultGet.CondicionIVAReceptorId
                            Else
                                bCondicionIvaReceptor = 0
                            End If

                            strbRespuestaCAE = varRespuesta.BFEResultGet.Cae
                            strbRespuestaFch_cbte = varRespuesta.BFEResultGet.Fecha_cbte_orig
                            strbRespuestafch_venc_cae = varRespuesta.BFEResultGet.Fch_venc_Cae 'CAEVencimiento
                            strbRespuestaObs = varRespuesta.BFEResultGet.Obs
                            strbRespuestaResultado = varRespuesta.BFEResultGet.Resultado

                            ibRespuestaCbte_numero = varRespuesta.BFEResultGet.Cbte_nro


                            ' Same QR rule as in test mode: it runs only when bQrArchivo is set,
                            ' and after the header fields are stored.
                            If Not bQrArchivo = "" Then
                                f1qrGenerar(100)
                            End If

                            ' An absent Items array gives False here as well, with the header data
                            ' already filled in.
                            If (varRespuesta.BFEResultGet.Items Is Nothing) Then
                                bItemCantidad = 0
                                ReDim abProductoItem(0 To 0)
                                bloqueoError = False
                            Else
                                ' Same sizing as in test mode: the count, with the loop stopping
                                ' before that value.
                                bItemCantidad = varRespuesta.BFEResultGet.Items.Length
                                bitem = bItemCantidad
                                ReDim abProductoItem(0 To bitem - 1)
                                ' As in test mode, the loop leaves the bITEM fields and IndiceItem
                                ' describing the last item.
                                For bitem = 0 To bItemCantidad - 1
                                    IndiceItem = bitem
                                    bITEMimp_bonif = varRespuesta.BFEResultGet.Items(bitem).Imp_bonif
                                    bITEMimp_total = varRespuesta.BFEResultGet.Items(bitem).Imp_total
                                    bITEMIva_id = varRespuesta.BFEResultGet.Items(bitem).Iva_id
                                    bITEMpro_codigo_ncm = varRespuesta.BFEResultGet.Items(bitem).Pro_codigo_ncm
                                    bITEMpro_codigo_sec = varRespuesta.BFEResultGet.Items(bitem).Pro_codigo_sec
                                    bITEMpro_ds = varRespuesta.BFEResultGet.Items(bitem).Pro_ds
                                    bITEMpro_precio_uni = varRespuesta.BFEResultGet.Items(bitem).Pro_precio_uni
                                    bITEMpro_qty = varRespuesta.BFEResultGet.Items(bitem).Pro_qty
                                    bITEMpro_umed = varRespuesta.BFEResultGet.Items(bitem).Pro_umed
                                Next bitem
                            End If

                        Else
                            ' No BFEResultGet gives False; previous header values are left in
                            ' place.
                            bloqueoError = False
                        End If

                        'grabo el xml de respuesta en el pedido para futura verificacion sin necesidad de repetir la solicitud
                        If ArchivoXMLRecibido <> "" Then
                            Try
                                ' The serializer is built for the production response type, so
                                ' files from the two modes differ in root type.
                                Dim ser As New System.Xml.Serialization.XmlSerializer(GetType(bAFIP1.BFEGetCMPResponse))
                                Dim tw As New IO.StreamWriter(ArchivoXMLRecibido)
                                ser.Serialize(tw, varRespuesta)
                                tw.Close()
                            Catch ex As Exception
                                ' Save errors are recorded without affecting the returned value.
                                strArchivoXMLError = ex.Message
                            End Try

                        End If

                    End If
                End If
            Else
                ' The production branch without a ticket behaves like test mode: no call is made
                ' and False is returned.
                bloqueoError = False
            End If
        End If

        ' True means a result with items was obtained.
        Return bloqueoError
    End Function

#End Region

End Class
