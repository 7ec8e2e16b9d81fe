' Fetches one export-voucher record from the AFIP WSFEX service by point of sale, voucher type and
' number, and copies the reply into the Factura instance's shared fields. xFEGetCMP1 chooses
' between two near-identical paths on Modo. The Test path calls the service at whatever address
' the xAFIP1.Service client already uses. The other path first sets the URL from
' xDireccionServicioURL1 and an optional timeout. Either path needs xTicketValido, cuit, xtoken
' and xsign set beforehand; it fills error, event, header, item, permit and associated-voucher
' fields, may dump the raw reply to an XML file, and returns whether a record with an item array
' arrived.
Option Strict Off
Option Explicit On

Imports WSAFIPFEC
Imports System.Security.Cryptography
Imports System.Web


Imports System.Net.Security
Imports System.Security.Cryptography.X509Certificates

Imports System.ServiceModel
Imports System.ServiceModel.Channels
Imports System.Xml.Serialization
Imports System.IO

Imports Google
Imports Google.GData.Spreadsheets
Imports Google.GData.Client

Imports MySql.Data.MySqlClient


Imports System.Threading

Partial Public Class Factura





    ''' <summary>
    ''' COMPROBANTE RECUPERADO DE LA AFIP SERVICIO WSFEX
    ''' Parametros nPuntoVenta,nTipoComprobante,nNumeroComprobante ingresar el valor correspondiente,
    ''' esta funcion es usada cuando no se contiene en memoria el cae y la falatura no fue generada.
    ''' </summary>
    ''' <param name="nPuntoVenta">Punto de venta del Comprobante </param>
    ''' <param name="nTipoComprobante">Tipo de Comprobante </param>
    ''' <param name="nNumeroComprobante">Numero del Comprobante </param>
    ''' <returns>Valor Lógico </returns>
    ''' <remarks>No 5XX error de AFIP</remarks>
    Friend Function xFEGetCMP1(ByVal nPuntoVenta As Integer, ByVal nTipoComprobante As Integer, ByVal nNumeroComprobante As Integer) As Boolean
        ' Clearing the service error code and message first means that a run which fails before
        ' any reply leaves 0 and an empty string here, not values from a previous call.
        ixerrcode = 0
        strxerrmsg = ""
        ' xComp starts True, and each failed precondition or missing part of the reply turns it
        ' False; it is the value returned at the end.
        Dim xComp As Boolean = True
        Dim j As Integer
        Dim n1 As Integer
        ' n1 is reused as the counter for items, then permits, then associated vouchers; each
        ' section resets it before it counts.
        n1 = 1
        ' The Test branch and the other branch run the same steps; only the other branch sets
        ' oServicio.Url and oServicio.Timeout before the call.
        If Modo = modoFiscal.Test Then
            ' Without a valid ticket no request is sent, and the function returns False with the
            ' error fields left as cleared above.
            If xTicketValido = True Then
                Dim oAuth1 As New xAFIP1.ClsFEXAuthRequest
                ' A failure while filling the credentials records error 520 with the exception
                ' text, and through xComp it stops the request from being sent.
                Try
                    oAuth1.Cuit = cuit
                    oAuth1.Token = xtoken
                    oAuth1.Sign = xsign
                Catch ex As Exception
                    iUltimoNumeroError = 520
                    strUltimoMensajeError = ex.Message
                    xComp = False
                End Try

                If xComp = True Then
                    Dim oServicio As New xAFIP1.Service
                    ' An empty ProxyUserName keeps the client's default connection; otherwise the
                    ' proxy built by proxydatos is attached.
                    If ProxyUserName = "" Then

                    Else
                        oServicio.Proxy = proxydatos()
                    End If

                    ' The request names the voucher to fetch by its three keys, taken straight
                    ' from the parameters.
                    Dim oget As New xAFIP1.ClsFEXGetCMP
                    oget.Cbte_nro = nNumeroComprobante
                    oget.Punto_vta = nPuntoVenta
                    oget.Cbte_tipo = nTipoComprobante

                    ' The call is synchronous and sits outside any Try, so an exception it raises
                    ' reaches the caller instead of setting the error fields.
                    Dim oResp As xAFIP1.FEXGetCMPResponse = oServicio.FEXGetCMP(oAuth1, oget)
                    ' A Nothing reply is recorded as error 519 with the message "sin respuesta ".
                    If oResp Is Nothing Then
                        xComp = False
                        strUltimoMensajeError = "sin respuesta "
                        iUltimoNumeroError = 519
                    Else
                        ' The service's own error and event codes are kept while
                        ' iUltimoNumeroError is set to 0. An error reported by AFIP is therefore
                        ' visible only through ixerrcode and strxerrmsg, and it does not change
                        ' the returned value.
                        strUltimoMensajeError = oResp.FEXErr.ErrMsg
                        ixerrcode = oResp.FEXErr.ErrCode
                        strxerrmsg = oResp.FEXErr.ErrMsg
                        ixEventCode = oResp.FEXEvents.EventCode
                        strxEventMsg = oResp.FEXEvents.EventMsg
                        iUltimoNumeroError = 0 '0 = codigo predeterminado

                        ' These response fields are cleared before copying so that a reply without
                        ' FEXResultGet does not leave data from an earlier voucher in them.
                        bItemCantidad = 0
                        strxRespuestaCAE = ""
                        strxRespuestaMotivos_obs = ""
                        strxRespuestaReproceso = ""
                        strxRespuestaResultado = ""

                        strxRespuestaMonedaCtzFecha = ""

                        strxRespuestaFch_vence_cae = ""
                        strxRespuestaFch_cbte = 0

                        ' Header values are copied as they arrive. Fecha_cbte fills both
                        ' strxFecha_cbte and strxRespuestaFch_cbte, and Cbte_tipo and Punto_vta
                        ' also fill the ixRespuesta fields.
                        If Not oResp.FEXResultGet Is Nothing Then
                            strxRespuestaCAE = oResp.FEXResultGet.Cae
                            ixRespuestaCbte_numero = oResp.FEXResultGet.Cbte_nro
                            xCliente = oResp.FEXResultGet.Cliente
                            xCuit_pais_cliente = oResp.FEXResultGet.Cuit_pais_cliente
                            xDomicilio_cliente = oResp.FEXResultGet.Domicilio_cliente
                            xDst_cmp = oResp.FEXResultGet.Dst_cmp
                            strxFecha_cbte = oResp.FEXResultGet.Fecha_cbte
                            strxFecha_pago = oResp.FEXResultGet.Fecha_pago
                            strxRespuestaFch_cbte = oResp.FEXResultGet.Fecha_cbte
                            strxRespuestaFch_vence_cae = oResp.FEXResultGet.Fch_venc_Cae
                            strxRespuestaFch_cbte_cae = oResp.FEXResultGet.Fecha_cbte_cae
                            xForma_pago = oResp.FEXResultGet.Forma_pago
                            ixRespuestaId = oResp.FEXResultGet.Id
                            xId_impositivo = oResp.FEXResultGet.Id_impositivo
                            xIdioma_cbte = oResp.FEXResultGet.Idioma_cbte
                            xImp_total = oResp.FEXResultGet.Imp_total
                            xIncoTerms = oResp.FEXResultGet.Incoterms
                            xMoneda_ctz = oResp.FEXResultGet.Moneda_ctz
                            xMoneda_id = oResp.FEXResultGet.Moneda_Id
                            xCanMisMonExt = oResp.FEXResultGet.CanMisMonExt
                            strxRespuestaMotivos_obs = oResp.FEXResultGet.Motivos_Obs
                            xObs = oResp.FEXResultGet.Obs
                            xObs_comerciales = oResp.FEXResultGet.Obs_comerciales
                            xPermiso_existente = oResp.FEXResultGet.Permiso_existente
                            xPunto_vta = oResp.FEXResultGet.Punto_vta
                            strxRespuestaResultado = oResp.FEXResultGet.Resultado
                            xtipo_cbte = oResp.FEXResultGet.Cbte_tipo
                            xtipo_expo = oResp.FEXResultGet.Tipo_expo
                            '
                            ixRespuestaTipo_cbte = oResp.FEXResultGet.Cbte_tipo
                            ixRespuestaPunto_vta = oResp.FEXResultGet.Punto_vta
                            'ITEMS
                            If oResp.FEXResultGet.Items Is Nothing Then
                                xItemCantidad = 0
                                ReDim axItems(0)
                                xComp = False
                            Else
                                n1 = 0
                                If oResp.FEXResultGet.Items Is Nothing Then

                                Else
                                    For j = 0 To oResp.FEXResultGet.Items.Length - 1
                                        Try
                                            ' Only entries with a non-Nothing Pro_codigo are
                                            ' counted, and an element that throws on access is
                                            ' skipped by the empty Catch. With three entries where
                                            ' one has no code, the count is 2. The count sizes the
                                            ' array below.
                                            If (oResp.FEXResultGet.Items(j).Pro_codigo Is Nothing) Then

                                            Else
                                                n1 = n1 + 1
                                            End If
                                        Catch ex As Exception

                                        End Try
                                    Next
                                End If

                                ' xItemCantidad is the filtered count, not Items.Length, so
                                ' entries without a product code never take a slot.
                                xItemCantidad = n1

                                Dim n As Integer
                                n = xItemCantidad
                                ' The upper bound n - 1 sizes axItems to exactly the counted
                                ' entries; a count of 0 gives a bound of -1, which in VB yields an
                                ' empty array.
                                ReDim axItems(n - 1)
                                n = 0
                                ' The copy pass applies the same filter as the counting pass, so n
                                ' ends equal to xItemCantidad. For entries A, one without a code,
                                ' and B, A is written with xIndiceItem 0 and B with xIndiceItem 1.
                                For j = 0 To oResp.FEXResultGet.Items.Length - 1
                                    If oResp.FEXResultGet.Items(j) Is Nothing OrElse oResp.FEXResultGet.Items(j).Pro_codigo Is Nothing Then Continue For
                                    ' xIndiceItem is set before the xITEM members are assigned, so
                                    ' while they are written it holds the position of the entry
                                    ' whose values follow.
                                    xIndiceItem = n
                                    n = n + 1
                                    xITEMPro_codigo = oResp.FEXResultGet.Items(j).Pro_codigo
                                    xITEMPro_ds = oResp.FEXResultGet.Items(j).Pro_ds
                                    xITEMPro_precio_uni = oResp.FEXResultGet.Items(j).Pro_precio_uni
                                    xITEMPro_qty = oResp.FEXResultGet.Items(j).Pro_qty
                                    xITEMPro_precio_item = oResp.FEXResultGet.Items(j).Pro_total_item
                                    xITEMPro_umed = oResp.FEXResultGet.Items(j).Pro_umed
                                    xITEMPro_bonificacion = oResp.FEXResultGet.Items(j).Pro_bonificacion
                                Next
                                'PERMISOS
                                n1 = 0

                                ' A Nothing permit array leaves the count at 0.
                                If oResp.FEXResultGet.Permisos Is Nothing Then

                                Else
                                    For j = 0 To oResp.FEXResultGet.Permisos.Length - 1
                                        Try
                                            ' Permits are counted like items. Only entries with a
                                            ' non-Nothing Id_permiso count, and that count sizes
                                            ' the array below.
                                            If (oResp.FEXResultGet.Permisos(j).Id_permiso Is Nothing) Then

                                            Else
                                                n1 = n1 + 1
                                            End If
                                        Catch ex As Exception

                                        End Try
                                    Next
                                End If

                                xPermisoCantidad = n1

                                Dim n2 As Integer
                                n2 = xPermisoCantidad
                                ' As with items, a count of 0 gives a bound of -1 and an empty
                                ' axPermisos.
                                ReDim axPermisos(n2 - 1)
                                n2 = 0
                                ' When no permit was counted, the upper bound is forced to -1 so
                                ' the loop body never runs. This also keeps Permisos.Length from
                                ' being read when Permisos is Nothing.
                                For j = 0 To If(xPermisoCantidad = 0, -1, oResp.FEXResultGet.Permisos.Length - 1)
                                    If oResp.FEXResultGet.Permisos(j) Is Nothing OrElse oResp.FEXResultGet.Permisos(j).Id_permiso Is Nothing Then Continue For
                                    ' xIndiceItem is shared with the item loop. From here it
                                    ' carries the permit position, so after this loop it no longer
                                    ' holds the last item index.
                                    xIndiceItem = n2
                                    n2 = n2 + 1
                                    xPERMISO_id_permiso = oResp.FEXResultGet.Permisos(j).Id_permiso
                                    xPERMISO_dst_merc = oResp.FEXResultGet.Permisos(j).Dst_merc
                                Next
                                n1 = 0

                                ' VOUCHER ASOCIADO
                                If oResp.FEXResultGet.Cmps_asoc Is Nothing Then
                                    n1 = 0
                                Else
                                    ' Both branches of the Cbte_nro test add one, so every
                                    ' readable element is counted, including those numbered 0.
                                    ' Only a Nothing element, whose property access throws, is
                                    ' left out by the Catch. Entries numbered 0, then 15, then a
                                    ' Nothing entry give a count of 2.
                                    For j = 0 To oResp.FEXResultGet.Cmps_asoc.Length - 1
                                        Try
                                            If (oResp.FEXResultGet.Cmps_asoc(j).Cbte_nro = 0) Then
                                                n1 = n1 + 1
                                                Continue For
                                            Else
                                                n1 = n1 + 1
                                            End If
                                        Catch ex As Exception

                                        End Try
                                    Next
                                End If

                                xCmps_asocCantidad = n1

                                Dim n3 As Integer
                                n3 = xCmps_asocCantidad
                                ' The bound n3 - 1 sizes axCmps_asocs to the counted vouchers, and
                                ' a count of 0 gives an empty array.
                                ReDim axCmps_asocs(n3 - 1)
                                n3 = 0
                                ' The same -1 guard as for permits keeps Cmps_asoc.Length from
                                ' being read when no voucher was counted. Only Nothing entries are
                                ' skipped, which matches the counting rule above.
                                For j = 0 To If(xCmps_asocCantidad = 0, -1, oResp.FEXResultGet.Cmps_asoc.Length - 1)
                                    If oResp.FEXResultGet.Cmps_asoc(j) Is Nothing Then Continue For
                                    xIndiceItem = n3
                                    n3 = n3 + 1
                                    ' The associated voucher number is stored in its string form.
                                    xCMPS_ASOC_cbte_nroS = oResp.FEXResultGet.Cmps_asoc(j).Cbte_nro.ToString
                                    xCMPS_ASOC_cbte_punto_venta = oResp.FEXResultGet.Cmps_asoc(j).Cbte_punto_vta
                                    xCMPS_ASOC_cbte_tipo = oResp.FEXResultGet.Cmps_asoc(j).Cbte_tipo
                                Next
                            End If

                        Else
                            ' A reply without FEXResultGet returns False but keeps the error and
                            ' event fields set above, so the caller can read why no record came
                            ' back.
                            xComp = False
                        End If

                        ' When ArchivoXMLRecibido names a file, the whole reply, including its
                        ' error and event parts, is serialized there whether or not FEXResultGet
                        ' was present. A failure is reported only in strArchivoXMLError and does
                        ' not affect the result.
                        If ArchivoXMLRecibido <> "" Then
                            Try
                                Dim myXmlSerializer As New XmlSerializer(GetType(xAFIP1.FEXGetCMPResponse))
                                ' A StreamWriter opened on a path creates the file or overwrites
                                ' an existing one, so each call keeps only the latest reply.
                                Dim myWriter As New StreamWriter(ArchivoXMLRecibido)
                                myXmlSerializer.Serialize(myWriter, oResp)
                                myWriter.Close()
                            Catch ex2 As Exception

                                strArchivoXMLError = ex2.Message
                            Finally
                            End Try
                        End If

                    End If

                End If

            Else
                ' With no valid ticket the Test path returns False without contacting the service.
                xComp = False
            End If

        Else
            ' From here the steps repeat the Test path, with the service address and timeout set
            ' before the call.
            If xTicketValido = True Then
                Dim oAuth1 As New xAFIP1.ClsFEXAuthRequest
                ' A failure while filling the credentials again records 520 and stops the request.
                Try
                    oAuth1.Cuit = cuit
                    oAuth1.Token = xtoken
                    oAuth1.Sign = xsign
                Catch ex As Exception
                    iUltimoNumeroError = 520
                    strUltimoMensajeError = ex.Message
                    xComp = False
                End Try

                If xComp = True Then
                    Dim oServicio As New xAFIP1.Service
                    ' The proxy rule matches the Test path: it is attached only when ProxyUserName
                    ' is not empty.
                    If ProxyUserName = "" Then

                    Else
                        oServicio.Proxy = proxydatos()
                    End If
                    ' This path sends the request to the address held in xDireccionServicioURL1
                    ' instead of the client's built-in one.
                    oServicio.Url = xDireccionServicioURL1
                    ' A TimeOut of 0 leaves the client's default timeout; any other value is
                    ' passed on unchanged.
                    If TimeOut <> 0 Then
                        oServicio.Timeout = TimeOut
                    End If

                    Dim oget As New xAFIP1.ClsFEXGetCMP
                    oget.Cbte_nro = nNumeroComprobante
                    oget.Punto_vta = nPuntoVenta
                    oget.Cbte_tipo = nTipoComprobante

                    ' As in the Test path, an exception from the call is not caught and goes to
                    ' the caller.
                    Dim oResp As xAFIP1.FEXGetCMPResponse = oServicio.FEXGetCMP(oAuth1, oget)
                    ' A Nothing reply again yields error 519.
                    If oResp Is Nothing Then
                        xComp = False
                        strUltimoMensajeError = "sin respuesta "
                        iUltimoNumeroError = 519
                    Else
                        ' AFIP's error and event codes are stored while iUltimoNumeroError is
                        ' reset to 0, so the returned value ignores them.
                        strUltimoMensajeError = oResp.FEXErr.ErrMsg
                        ixerrcode = oResp.FEXErr.ErrCode
                        strxerrmsg = oResp.FEXErr.ErrMsg
                        ixEventCode = oResp.FEXEvents.EventCode
                        strxEventMsg = oResp.FEXEvents.EventMsg
                        iUltimoNumeroError = 0 '0 = codigo predeterminado
                        ' The response fields are cleared so that an empty reply cannot show an
                        ' earlier voucher's data.
                        bItemCantidad = 0
                        strxRespuestaCAE = ""
                        strxRespuestaMotivos_obs = ""
                        strxRespuestaReproceso = ""
                        strxRespuestaResultado = ""

                        strxRespuestaMonedaCtzFecha = ""

                        strxRespuestaFch_vence_cae = ""
                        strxRespuestaFch_cbte = 0

                        ' Header fields are copied in the same way as in the Test path.
                        If Not oResp.FEXResultGet Is Nothing Then
                            strxRespuestaCAE = oResp.FEXResultGet.Cae
                            ixRespuestaCbte_numero = oResp.FEXResultGet.Cbte_nro
                            xCliente = oResp.FEXResultGet.Cliente
                            xCuit_pais_cliente = oResp.FEXResultGet.Cuit_pais_cliente
                            xDomicilio_cliente = oResp.FEXResultGet.Domicilio_cliente
                            xDst_cmp = oResp.FEXResultGet.Dst_cmp
                            strxFecha_cbte = oResp.FEXResultGet.Fecha_cbte
                            strxFecha_pago = oResp.FEXResultGet.Fecha_pago
                            strxRespuestaFch_cbte = oResp.FEXResultGet.Fecha_cbte
                            strxRespuestaFch_vence_cae = oResp.FEXResultGet.Fch_venc_Cae
                            strxRespuestaFch_cbte_cae = oResp.FEXResultGet.Fecha_cbte_cae
                            xForma_pago = oResp.FEXResultGet.Forma_pago
                            ixRespuestaId = oResp.FEXResultGet.Id
                            xId_impositivo = oResp.FEXResultGet.Id_impositivo
                            xIdioma_cbte = oResp.FEXResultGet.Idioma_cbte
                            xImp_total = oResp.FEXResultGet.Imp_total
                            xIncoTerms = oResp.FEXResultGet.Incoterms
                            xMoneda_ctz = oResp.FEXResultGet.Moneda_ctz
                            xMoneda_id = oResp.FEXResultGet.Moneda_Id
                            xCanMisMonExt = oResp.FEXResultGet.CanMisMonExt
                            strxRespuestaMotivos_obs = oResp.FEXResultGet.Motivos_Obs
                            xObs = oResp.FEXResultGet.Obs
                            xObs_comerciales = oResp.FEXResultGet.Obs_comerciales
                            xPermiso_existente = oResp.FEXResultGet.Permiso_existente
                            xPunto_vta = oResp.FEXResultGet.Punto_vta
                            strxRespuestaResultado = oResp.FEXResultGet.Resultado
                            xtipo_cbte = oResp.FEXResultGet.Cbte_tipo
                            xtipo_expo = oResp.FEXResultGet.Tipo_expo
                            '
                            ixRespuestaTipo_cbte = oResp.FEXResultGet.Cbte_tipo
                            ixRespuestaPunto_vta = oResp.FEXResultGet.Punto_vta
                            'ITEMS
                            If oResp.FEXResultGet.Items Is Nothing Then
                                xItemCantidad = 0
                                ReDim axItems(0)
                                xComp = False
                            Else
                                n1 = 0
                                If oResp.FEXResultGet.Items Is Nothing Then

                                Else
                                    ' Only items with a readable, non-Nothing Pro_codigo are
                                    ' counted, and a Nothing element is dropped by the empty
                                    ' Catch.
                                    For j = 0 To oResp.FEXResultGet.Items.Length - 1
                                        Try
                                            If (oResp.FEXResultGet.Items(j).Pro_codigo Is Nothing) Then

                                            Else
                                                n1 = n1 + 1
                                            End If
                                        Catch ex As Exception

                                        End Try
                                    Next
                                End If

                                xItemCantidad = n1

                                Dim n As Integer
                                n = xItemCantidad
                                ' A count of 0 makes the bound -1 and leaves axItems empty.
                                ReDim axItems(n - 1)
                                n = 0
                                ' The copy pass uses the same filter as the count, so written
                                ' positions run 0, 1, 2 without gaps.
                                For j = 0 To oResp.FEXResultGet.Items.Length - 1
                                    If oResp.FEXResultGet.Items(j) Is Nothing OrElse oResp.FEXResultGet.Items(j).Pro_codigo Is Nothing Then Continue For
                                    xIndiceItem = n
                                    n = n + 1
                                    xITEMPro_codigo = oResp.FEXResultGet.Items(j).Pro_codigo
                                    xITEMPro_ds = oResp.FEXResultGet.Items(j).Pro_ds
                                    xITEMPro_precio_uni = oResp.FEXResultGet.Items(j).Pro_precio_uni
                                    xITEMPro_qty = oResp.FEXResultGet.Items(j).Pro_qty
                                    xITEMPro_precio_item = oResp.FEXResultGet.Items(j).Pro_total_item
                                    xITEMPro_umed = oResp.FEXResultGet.Items(j).Pro_umed
                                    xITEMPro_bonificacion = oResp.FEXResultGet.Items(j).Pro_bonificacion
                                Next
                                'PERMISOS
                                n1 = 0

                                If oResp.FEXResultGet.Permisos Is Nothing Then

                                Else
                                    ' Permits are counted only when Id_permiso is not Nothing, and
                                    ' an unreadable element is skipped by the Catch.
                                    For j = 0 To oResp.FEXResultGet.Permisos.Length - 1
                                        Try
                                            If (oResp.FEXResultGet.Permisos(j).Id_permiso Is Nothing) Then

                                            Else
                                                n1 = n1 + 1
                                            End If
                                        Catch ex As Exception

                                        End Try
                                    Next
                                End If

                                xPermisoCantidad = n1

                                Dim n2 As Integer
                                n2 = xPermisoCantidad
                                ReDim axPermisos(n2 - 1)
                                n2 = 0
                                ' The -1 bound for a zero count stops the loop before
                                ' Permisos.Length could be read on a Nothing array.
                                For j = 0 To If(xPermisoCantidad = 0, -1, oResp.FEXResultGet.Permisos.Length - 1)
                                    If oResp.FEXResultGet.Permisos(j) Is Nothing OrElse oResp.FEXResultGet.Permisos(j).Id_permiso Is Nothing Then Continue For
                                    xIndiceItem = n2
                                    n2 = n2 + 1
                                    xPERMISO_id_permiso = oResp.FEXResultGet.Permisos(j).Id_permiso
                                    xPERMISO_dst_merc = oResp.FEXResultGet.Permisos(j).Dst_merc
                                Next
                                n1 = 0

                                ' VOUCHER ASOCIADO
                                If oResp.FEXResultGet.Cmps_asoc Is Nothing Then
                                    n1 = 0
                                Else
                                    ' Every readable associated voucher is counted, whatever its
                                    ' Cbte_nro; only Nothing elements are left out.
                                    For j = 0 To oResp.FEXResultGet.Cmps_asoc.Length - 1
                                        Try
                                            If (oResp.FEXResultGet.Cmps_asoc(j).Cbte_nro = 0) Then
                                                n1 = n1 + 1
                                                Continue For
                                            Else
                                                n1 = n1 + 1
                                            End If
                                        Catch ex As Exception

                                        End Try
                                    Next
                                End If

                                xCmps_asocCantidad = n1

                                Dim n3 As Integer
                                n3 = xCmps_asocCantidad
                                ReDim axCmps_asocs(n3 - 1)
                                n3 = 0
                                ' The copy skips Nothing entries and uses the same -1 guard as the
                                ' permits.
                                For j = 0 To If(xCmps_asocCantidad = 0, -1, oResp.FEXResultGet.Cmps_asoc.Length - 1)
                                    If oResp.FEXResultGet.Cmps_asoc(j) Is Nothing Then Continue For
                                    xIndiceItem = n3
                                    n3 = n3 + 1
                                    xCMPS_ASOC_cbte_nroS = oResp.FEXResultGet.Cmps_asoc(j).Cbte_nro.ToString
                                    xCMPS_ASOC_cbte_punto_venta = oResp.FEXResultGet.Cmps_asoc(j).Cbte_punto_vta
                                    xCMPS_ASOC_cbte_tipo = oResp.FEXResultGet.Cmps_asoc(j).Cbte_tipo
                                Next
                            End If

                        Else
                            ' A missing FEXResultGet makes the call return False while keeping the
                            ' error and event fields.
                            xComp = False
                        End If

                        ' The raw reply is saved in the same way as in the Test path, and a write
                        ' failure changes only strArchivoXMLError.
                        If ArchivoXMLRecibido <> "" Then
                            Try
                                Dim myXmlSerializer As New XmlSerializer(GetType(xAFIP1.FEXGetCMPResponse))
                                Dim myWriter As New StreamWriter(ArchivoXMLRecibido)
                                myXmlSerializer.Serialize(myWriter, oResp)
                                myWriter.Close()
                            Catch ex2 As Exception

                                strArchivoXMLError = ex2.Message
                            Finally
                            End Try
                        End If

                    End If

                End If

            Else
                ' Without a valid ticket this path also returns False without contacting the
                ' service.
                xComp = False
            End If
        End If
        ' True only when the ticket was valid, the credentials were set, a reply arrived, and both
        ' FEXResultGet and its item array were present. An item array with no usable codes still
        ' returns True.
        Return xComp
    End Function

End Class
