' Fetches one already-issued export voucher from the web service, identified by point of sale,
' voucher type and number, and loads its header, items, permits and linked vouchers into the
' class's state. When xVersion is 1 the work goes to xFEGetCMP1. Otherwise Modo picks between the
' xAFIPTest and xAFIP proxy types, and both branches follow the same steps: build the auth request
' from cuit, xtoken and xsign, call FEXGetCMP, then copy the reply field by field. Each list is
' read in two passes: the first counts usable entries and sizes axItems, axPermisos or
' axCmps_asocs, and the second sets xIndiceItem to the next slot before assigning the per-entry
' properties. The Boolean result tells whether a reply carrying result data and an item list came
' back.
Imports System.Net.Mail
Imports System.IO
Imports System.Web.Services
Imports System.Xml.XPath
Imports System.Xml.Serialization



Imports Google.GData.Client
Imports Google.GData.Spreadsheets




Partial Public Class Factura
    '///FECAESolicitarResult': Es el tipo de dato de retorno del método FECAESolicitar.

    '///FEEventosType': Evento/Reproceso.

    '///FEDetalleResponse:

    '///FECAEResponse:

    '///FECompRecuperarResponse:

    '///FEXGetCMPResponse':

    Public Function xFEGetCMP(ByVal nPuntoVenta As Integer, ByVal nTipoComprobante As Integer, ByVal nNumeroComprobante As Integer) As Boolean
        ' When xVersion is 1, xFEGetCMP1's result is returned before the error fields below are
        ' reset, so this method itself leaves ixerrcode and strxerrmsg untouched on that path.
        If xVersion = 1 Then
            Return xFEGetCMP1(nPuntoVenta, nTipoComprobante, nNumeroComprobante)
        End If
        ' The service error code and message are cleared so that a failure before the call (no
        ' ticket, bad cuit) reads as code 0 with empty text rather than values left from a
        ' previous call.
        ixerrcode = 0
        strxerrmsg = ""
        ' bResultado starts True and is only ever set False. It stays True only if the ticket is
        ' valid, the auth request builds, a reply arrives, the reply has FEXResultGet, and its
        ' Items is not Nothing.
        Dim bResultado As Boolean = True
        Dim i As Integer
        ' iCantidad is reused as the counter for each of the three lists. iTope is first the array
        ' size and is then reset to serve as the running slot counter.
        Dim iCantidad As Integer = 1
        Dim iTope As Integer
        ' Test mode uses the xAFIPTest proxy types; any other Modo value falls through to the
        ' xAFIP branch further down.
        If Modo = modoFiscal.Test Then
            ' Without a valid ticket no request is sent and the method returns False without
            ' setting iUltimoNumeroError.
            If xTicketValido Then
                Dim oAuthTest As New xAFIPTest.ClsFEXAuthRequest
                Try
                    ' CLng throws if cuit is not numeric text or does not fit in a Long. The Catch
                    ' records error 520 with the exception text, and the bResultado check below
                    ' then skips the service call.
                    oAuthTest.Cuit = CLng(cuit)
                    oAuthTest.Token = xtoken
                    oAuthTest.Sign = xsign
                Catch exAuth As Exception
                    iUltimoNumeroError = 520
                    strUltimoMensajeError = exAuth.Message
                    bResultado = False
                End Try
                If bResultado Then
                    ' In this branch only the proxy is applied to the service object; Url and
                    ' Timeout are not assigned, unlike the production branch.
                    Dim oServicioTest As New xAFIPTest.Service
                    ' The proxy is assigned only when ProxyUserName is non-empty; with an empty
                    ' name the service's Proxy property is left unassigned.
                    If ProxyUserName = "" Then
                    Else
                        oServicioTest.Proxy = proxydatos()
                    End If
                    Dim oCmpTest As New xAFIPTest.ClsFEXGetCMP
                    oCmpTest.Cbte_nro = nNumeroComprobante
                    ' CShort narrows point of sale and type to 16 bits, so values outside
                    ' -32768..32767 raise OverflowException. That exception is not caught in this
                    ' method.
                    oCmpTest.Punto_vta = CShort(nPuntoVenta)
                    oCmpTest.Tipo_cbte = CShort(nTipoComprobante)
                    ' The call is synchronous and not wrapped in Try, so transport or SOAP
                    ' exceptions reach the caller instead of becoming an error number.
                    Dim oRespuestaTest As xAFIPTest.FEXGetCMPResponse = oServicioTest.FEXGetCMP(oAuthTest, oCmpTest)
                    ' A Nothing reply is recorded as error 519 with the fixed text "sin respuesta
                    ' ".
                    If oRespuestaTest Is Nothing Then
                        bResultado = False
                        strUltimoMensajeError = "sin respuesta "
                        iUltimoNumeroError = 519
                    Else
                        ' The service's ErrMsg is copied into strUltimoMensajeError while
                        ' iUltimoNumeroError is set to 0 just below. After any reply the local
                        ' number is therefore 0, even when the message carries text from the
                        ' service.
                        strUltimoMensajeError = oRespuestaTest.FEXErr.ErrMsg
                        ixerrcode = oRespuestaTest.FEXErr.ErrCode
                        strxerrmsg = oRespuestaTest.FEXErr.ErrMsg
                        ixEventCode = oRespuestaTest.FEXEvents.EventCode
                        strxEventMsg = oRespuestaTest.FEXEvents.EventMsg
                        iUltimoNumeroError = 0
                        bItemCantidad = 0
                        ' The response strings are blanked before reading, so a reply without
                        ' FEXResultGet leaves them empty (and strxRespuestaFch_cbte as "0" from
                        ' CStr(0)) rather than holding data from an earlier voucher.
                        strxRespuestaCAE = ""
                        strxRespuestaMotivos_obs = ""
                        strxRespuestaReproceso = ""
                        strxRespuestaResultado = ""
                        strxRespuestaMonedaCtzFecha = ""
                        strxRespuestaFch_vence_cae = ""
                        strxRespuestaFch_cbte = CStr(0)
                        ' If FEXResultGet is missing, none of the voucher fields or lists are
                        ' copied and the result is False, though the raw reply is still saved as
                        ' XML below.
                        If oRespuestaTest.FEXResultGet IsNot Nothing Then
                            strxRespuestaCAE = oRespuestaTest.FEXResultGet.Cae
                            ixRespuestaCbte_numero = oRespuestaTest.FEXResultGet.Cbte_nro
                            xCliente = oRespuestaTest.FEXResultGet.Cliente
                            xCuit_pais_cliente = oRespuestaTest.FEXResultGet.Cuit_pais_cliente
                            xDomicilio_cliente = oRespuestaTest.FEXResultGet.Domicilio_cliente
                            xDst_cmp = oRespuestaTest.FEXResultGet.Dst_cmp
                            strxFecha_cbte = oRespuestaTest.FEXResultGet.Fecha_cbte
                            strxRespuestaFch_cbte = oRespuestaTest.FEXResultGet.Fecha_cbte
                            strxRespuestaFch_vence_cae = oRespuestaTest.FEXResultGet.Fch_venc_Cae
                            strxRespuestaFch_cbte_cae = oRespuestaTest.FEXResultGet.Fecha_cbte_cae
                            xForma_pago = oRespuestaTest.FEXResultGet.Forma_pago
                            ixRespuestaId = oRespuestaTest.FEXResultGet.Id
                            xId_impositivo = oRespuestaTest.FEXResultGet.Id_impositivo
                            ' Idioma_cbte is turned into text with CStr before storing.
                            xIdioma_cbte = CStr(oRespuestaTest.FEXResultGet.Idioma_cbte)
                            xImp_total = oRespuestaTest.FEXResultGet.Imp_total
                            xIncoTerms = oRespuestaTest.FEXResultGet.Incoterms
                            xMoneda_ctz = oRespuestaTest.FEXResultGet.Moneda_ctz
                            xMoneda_id = oRespuestaTest.FEXResultGet.Moneda_Id
                            strxRespuestaMotivos_obs = oRespuestaTest.FEXResultGet.Motivos_Obs
                            xObs = oRespuestaTest.FEXResultGet.Obs
                            xObs_comerciales = oRespuestaTest.FEXResultGet.Obs_comerciales
                            xPermiso_existente = oRespuestaTest.FEXResultGet.Permiso_existente
                            xPunto_vta = oRespuestaTest.FEXResultGet.Punto_vta
                            strxRespuestaResultado = oRespuestaTest.FEXResultGet.Resultado
                            xtipo_cbte = oRespuestaTest.FEXResultGet.Tipo_cbte
                            xtipo_expo = oRespuestaTest.FEXResultGet.Tipo_expo
                            ' Tipo_cbte and Punto_vta are stored twice: in the x-prefixed fields
                            ' above and in these ixRespuesta fields.
                            ixRespuestaTipo_cbte = oRespuestaTest.FEXResultGet.Tipo_cbte
                            ixRespuestaPunto_vta = oRespuestaTest.FEXResultGet.Punto_vta
                            ' With no Items list, xItemCantidad becomes 0 and axItems gets one
                            ' slot (ReDim (0) allocates index 0). The result is False, and
                            ' Permisos and Cmps_asoc are not read, so their counts and arrays keep
                            ' whatever they held before.
                            If oRespuestaTest.FEXResultGet.Items Is Nothing Then
                                xItemCantidad = 0
                                ReDim axItems(0)
                                bResultado = False
                            Else
                                iCantidad = 0
                                If oRespuestaTest.FEXResultGet.Items Is Nothing Then
                                Else
                                    ' Count pass: a Nothing entry throws NullReferenceException on
                                    ' .Pro_codigo and the empty Catch swallows it. Only entries
                                    ' with a non-null Pro_codigo are counted. Example: three
                                    ' entries where the middle one has Pro_codigo Nothing give
                                    ' iCantidad 2.
                                    For i = 0 To oRespuestaTest.FEXResultGet.Items.Length - 1
                                        Try
                                            If oRespuestaTest.FEXResultGet.Items(i).Pro_codigo IsNot Nothing Then
                                                iCantidad = iCantidad + 1
                                            End If
                                        Catch exItem As Exception
                                        End Try
                                    Next
                                End If
                                xItemCantidad = iCantidad
                                iTope = xItemCantidad
                                ' The array is sized as count minus one. A count of 2 gives
                                ' axItems(1) with two slots, and a count of 0 gives axItems(-1),
                                ' an empty array. Without Preserve, any earlier contents are
                                ' discarded.
                                ReDim axItems(iTope - 1)
                                iTope = 0
                                ' This pass skips exactly the entries the count pass left out, so
                                ' iTope ends equal to xItemCantidad and slots 0..count-1 are each
                                ' used once. In the three-entry example, xIndiceItem takes 0 and
                                ' then 1.
                                For i = 0 To oRespuestaTest.FEXResultGet.Items.Length - 1
                                    If oRespuestaTest.FEXResultGet.Items(i) Is Nothing OrElse oRespuestaTest.FEXResultGet.Items(i).Pro_codigo Is Nothing Then Continue For
                                    ' xIndiceItem is set to the next slot before the entry's fields
                                    ' are copied into the item properties.
                                    xIndiceItem = iTope
                                    iTope = iTope + 1
                                    xITEMPro_codigo = oRespuestaTest.FEXResultGet.Items(i).Pro_codigo
                                    xITEMPro_ds = oRespuestaTest.FEXResultGet.Items(i).Pro_ds
                                    xITEMPro_precio_uni = oRespuestaTest.FEXResultGet.Items(i).Pro_precio_uni
                                    xITEMPro_qty = oRespuestaTest.FEXResultGet.Items(i).Pro_qty
                                    ' The service's Pro_total_item is stored in
                                    ' xITEMPro_precio_item; the names differ on the two sides.
                                    xITEMPro_precio_item = oRespuestaTest.FEXResultGet.Items(i).Pro_total_item
                                    xITEMPro_umed = oRespuestaTest.FEXResultGet.Items(i).Pro_umed
                                Next
                                ' Permits are counted the same way, keyed on a non-null
                                ' Id_permiso.
                                iCantidad = 0
                                If oRespuestaTest.FEXResultGet.Permisos Is Nothing Then
                                Else
                                    For i = 0 To oRespuestaTest.FEXResultGet.Permisos.Length - 1
                                        Try
                                            If oRespuestaTest.FEXResultGet.Permisos(i).Id_permiso IsNot Nothing Then
                                                iCantidad = iCantidad + 1
                                            End If
                                        Catch exPermiso As Exception
                                        End Try
                                    Next
                                End If
                                xPermisoCantidad = iCantidad
                                iTope = xPermisoCantidad
                                ' When no permit qualifies, the count is 0 and ReDim (-1) leaves
                                ' axPermisos empty.
                                ReDim axPermisos(iTope - 1)
                                iTope = 0
                                ' The If gives an upper bound of -1 when the count is 0, so the
                                ' loop body never runs. This also means Permisos.Length is not
                                ' read when Permisos itself is Nothing.
                                For i = 0 To If(xPermisoCantidad = 0, -1, oRespuestaTest.FEXResultGet.Permisos.Length - 1)
                                    ' Entries without Id_permiso are skipped so slot numbers stay
                                    ' in step with the count pass.
                                    If oRespuestaTest.FEXResultGet.Permisos(i) Is Nothing OrElse oRespuestaTest.FEXResultGet.Permisos(i).Id_permiso Is Nothing Then Continue For
                                    ' xIndiceItem is set to the next slot before the permit is copied.
                                    xIndiceItem = iTope
                                    iTope = iTope + 1
                                    xPERMISO_id_permiso = oRespuestaTest.FEXResultGet.Permisos(i).Id_permiso
                                    xPERMISO_dst_merc = oRespuestaTest.FEXResultGet.Permisos(i).Dst_merc
                                Next
                                iCantidad = 0
                                ' A missing Cmps_asoc list leaves the count at 0, and the loop
                                ' bound further down then keeps the copy loop from running.
                                If oRespuestaTest.FEXResultGet.Cmps_asoc Is Nothing Then
                                    iCantidad = 0
                                Else
                                    For i = 0 To oRespuestaTest.FEXResultGet.Cmps_asoc.Length - 1
                                        Try
                                            ' Both branches add 1, so Cbte_nro does not affect the
                                            ' count. Only a Nothing entry is left out, because
                                            ' reading its Cbte_nro throws and the exception is
                                            ' swallowed.
                                            If oRespuestaTest.FEXResultGet.Cmps_asoc(i).Cbte_nro = 0 Then
                                                iCantidad = iCantidad + 1
                                            Else
                                                iCantidad = iCantidad + 1
                                            End If
                                        Catch exCmp As Exception
                                        End Try
                                    Next
                                End If
                                xCmps_asocCantidad = iCantidad
                                iTope = xCmps_asocCantidad
                                ' Example: two linked vouchers, one of them Nothing, give
                                ' xCmps_asocCantidad 1 and axCmps_asocs(0) with a single slot.
                                ReDim axCmps_asocs(iTope - 1)
                                iTope = 0
                                ' Same -1 bound as the permit loop, so a Nothing list is never
                                ' indexed.
                                For i = 0 To If(xCmps_asocCantidad = 0, -1, oRespuestaTest.FEXResultGet.Cmps_asoc.Length - 1)
                                    ' Only Nothing entries are skipped here, matching the count
                                    ' pass above.
                                    If oRespuestaTest.FEXResultGet.Cmps_asoc(i) Is Nothing Then Continue For
                                    ' xIndiceItem is set to the next slot before the linked voucher
                                    ' is copied. The voucher number is kept as text.
                                    xIndiceItem = iTope
                                    iTope = iTope + 1
                                    xCMPS_ASOC_cbte_nroS = oRespuestaTest.FEXResultGet.Cmps_asoc(i).Cbte_nro.ToString()
                                    xCMPS_ASOC_cbte_punto_venta = oRespuestaTest.FEXResultGet.Cmps_asoc(i).Cbte_punto_vta
                                    xCMPS_ASOC_cbte_tipo = oRespuestaTest.FEXResultGet.Cmps_asoc(i).CBte_tipo
                                Next
                            End If
                        Else
                            ' No FEXResultGet in the reply: the method reports False, but the
                            ' error and event fields copied above are still valid.
                            bResultado = False
                        End If
                        ' When ArchivoXMLRecibido names a file, the whole reply is serialized to
                        ' it with XmlSerializer. StreamWriter on a path overwrites an existing
                        ' file. Any failure is kept in strArchivoXMLError and does not change the
                        ' result.
                        If ArchivoXMLRecibido <> "" Then
                            Try
                                Dim oSerializadorTest As New XmlSerializer(GetType(xAFIPTest.FEXGetCMPResponse))
                                Using oEscritorTest As New StreamWriter(ArchivoXMLRecibido)
                                    oSerializadorTest.Serialize(oEscritorTest, oRespuestaTest)
                                End Using
                            Catch exXml As Exception
                                strArchivoXMLError = exXml.Message
                            End Try
                        End If
                    End If
                End If
            Else
                ' Test mode without a valid ticket returns False without contacting the service.
                bResultado = False
            End If
        ElseIf xTicketValido Then
            ' Production branch: same steps as the test branch but with the xAFIP proxy types and
            ' with the service URL and timeout taken from the class's settings.
            Dim oAuth As New xAFIP.ClsFEXAuthRequest
            Try
                ' A non-numeric or out-of-range cuit records error 520 with the conversion
                ' message, and the service call is skipped.
                oAuth.Cuit = CLng(cuit)
                oAuth.Token = xtoken
                oAuth.Sign = xsign
            Catch exAuth As Exception
                iUltimoNumeroError = 520
                strUltimoMensajeError = exAuth.Message
                bResultado = False
            End Try
            If bResultado Then
                Dim oServicio As New xAFIP.Service
                If ProxyUserName = "" Then
                Else
                    oServicio.Proxy = proxydatos()
                End If
                ' The endpoint is always taken from xDireccionServicioURL in this branch, so that
                ' value must be set before calling.
                oServicio.Url = xDireccionServicioURL
                ' A TimeOut of 0 leaves the service object's own timeout in place; any other value
                ' replaces it, in milliseconds as the web service proxy's Timeout property
                ' expects.
                If TimeOut <> 0 Then
                    oServicio.Timeout = TimeOut
                End If
                Dim oCmp As New xAFIP.ClsFEXGetCMP
                oCmp.Cbte_nro = nNumeroComprobante
                oCmp.Punto_vta = CShort(nPuntoVenta)
                oCmp.Tipo_cbte = CShort(nTipoComprobante)
                ' As in the test branch, exceptions from this call are not caught here and
                ' propagate to the caller.
                Dim oRespuesta As xAFIP.FEXGetCMPResponse = oServicio.FEXGetCMP(oAuth, oCmp)
                ' A missing reply is recorded as error 519.
                If oRespuesta Is Nothing Then
                    bResultado = False
                    strUltimoMensajeError = "sin respuesta "
                    iUltimoNumeroError = 519
                Else
                    ' After a reply, iUltimoNumeroError is 0 while strUltimoMensajeError holds the
                    ' service's ErrMsg, which may be non-empty.
                    strUltimoMensajeError = oRespuesta.FEXErr.ErrMsg
                    ixerrcode = oRespuesta.FEXErr.ErrCode
                    strxerrmsg = oRespuesta.FEXErr.ErrMsg
                    ixEventCode = oRespuesta.FEXEvents.EventCode
                    strxEventMsg = oRespuesta.FEXEvents.EventMsg
                    iUltimoNumeroError = 0
                    ' Response fields are reset before the copy so stale values from a previous
                    ' lookup cannot survive a partial reply.
                    bItemCantidad = 0
                    strxRespuestaCAE = ""
                    strxRespuestaMotivos_obs = ""
                    strxRespuestaReproceso = ""
                    strxRespuestaResultado = ""
                    strxRespuestaMonedaCtzFecha = ""
                    strxRespuestaFch_vence_cae = ""
                    strxRespuestaFch_cbte = CStr(0)
                    ' Everything below depends on FEXResultGet; without it, the fields stay at the
                    ' blank values just set and the result is False.
                    If oRespuesta.FEXResultGet IsNot Nothing Then
                        strxRespuestaCAE = oRespuesta.FEXResultGet.Cae
                        ixRespuestaCbte_numero = oRespuesta.FEXResultGet.Cbte_nro
                        xCliente = oRespuesta.FEXResultGet.Cliente
                        xCuit_pais_cliente = oRespuesta.FEXResultGet.Cuit_pais_cliente
                        xDomicilio_cliente = oRespuesta.FEXResultGet.Domicilio_cliente
                        xDst_cmp = oRespuesta.FEXResultGet.Dst_cmp
                        strxFecha_cbte = oRespuesta.FEXResultGet.Fecha_cbte
                        strxRespuestaFch_cbte = oRespuesta.FEXResultGet.Fecha_cbte
                        strxRespuestaFch_vence_cae = oRespuesta.FEXResultGet.Fch_venc_Cae
                        strxRespuestaFch_cbte_cae = oRespuesta.FEXResultGet.Fecha_cbte_cae
                        xForma_pago = oRespuesta.FEXResultGet.Forma_pago
                        ixRespuestaId = oRespuesta.FEXResultGet.Id
                        xId_impositivo = oRespuesta.FEXResultGet.Id_impositivo
                        xIdioma_cbte = CStr(oRespuesta.FEXResultGet.Idioma_cbte)
                        xImp_total = oRespuesta.FEXResultGet.Imp_total
                        xIncoTerms = oRespuesta.FEXResultGet.Incoterms
                        xMoneda_ctz = oRespuesta.FEXResultGet.Moneda_ctz
                        xMoneda_id = oRespuesta.FEXResultGet.Moneda_Id
                        strxRespuestaMotivos_obs = oRespuesta.FEXResultGet.Motivos_Obs
                        xObs = oRespuesta.FEXResultGet.Obs
                        xObs_comerciales = oRespuesta.FEXResultGet.Obs_comerciales
                        xPermiso_existente = oRespuesta.FEXResultGet.Permiso_existente
                        xPunto_vta = oRespuesta.FEXResultGet.Punto_vta
                        strxRespuestaResultado = oRespuesta.FEXResultGet.Resultado
                        xtipo_cbte = oRespuesta.FEXResultGet.Tipo_cbte
                        xtipo_expo = oRespuesta.FEXResultGet.Tipo_expo
                        ixRespuestaTipo_cbte = oRespuesta.FEXResultGet.Tipo_cbte
                        ixRespuestaPunto_vta = oRespuesta.FEXResultGet.Punto_vta
                        ' Missing Items: one empty slot in axItems, count 0, result False, and
                        ' permits and linked vouchers are left as they were.
                        If oRespuesta.FEXResultGet.Items Is Nothing Then
                            xItemCantidad = 0
                            ReDim axItems(0)
                            bResultado = False
                        Else
                            iCantidad = 0
                            If oRespuesta.FEXResultGet.Items Is Nothing Then
                            Else
                                ' Entries that are Nothing or lack Pro_codigo are not counted; the
                                ' thrown NullReferenceException for a Nothing entry is swallowed.
                                For i = 0 To oRespuesta.FEXResultGet.Items.Length - 1
                                    Try
                                        If oRespuesta.FEXResultGet.Items(i).Pro_codigo IsNot Nothing Then
                                            iCantidad = iCantidad + 1
                                        End If
                                    Catch exItem As Exception
                                    End Try
                                Next
                            End If
                            xItemCantidad = iCantidad
                            iTope = xItemCantidad
                            ' A count of 0 gives an empty axItems because ReDim (-1) allocates no
                            ' elements.
                            ReDim axItems(iTope - 1)
                            iTope = 0
                            ' The skip test matches the count pass, so iTope never passes the
                            ' array's last index.
                            For i = 0 To oRespuesta.FEXResultGet.Items.Length - 1
                                If oRespuesta.FEXResultGet.Items(i) Is Nothing OrElse oRespuesta.FEXResultGet.Items(i).Pro_codigo Is Nothing Then Continue For
                                ' Slots fill densely from 0 regardless of gaps in the reply. For
                                ' example, if qualifying entries sit at reply positions 0 and 2,
                                ' they get slots 0 and 1.
                                xIndiceItem = iTope
                                iTope = iTope + 1
                                xITEMPro_codigo = oRespuesta.FEXResultGet.Items(i).Pro_codigo
                                xITEMPro_ds = oRespuesta.FEXResultGet.Items(i).Pro_ds
                                xITEMPro_precio_uni = oRespuesta.FEXResultGet.Items(i).Pro_precio_uni
                                xITEMPro_qty = oRespuesta.FEXResultGet.Items(i).Pro_qty
                                xITEMPro_precio_item = oRespuesta.FEXResultGet.Items(i).Pro_total_item
                                xITEMPro_umed = oRespuesta.FEXResultGet.Items(i).Pro_umed
                            Next
                            iCantidad = 0
                            If oRespuesta.FEXResultGet.Permisos Is Nothing Then
                            Else
                                For i = 0 To oRespuesta.FEXResultGet.Permisos.Length - 1
                                    Try
                                        If oRespuesta.FEXResultGet.Permisos(i).Id_permiso IsNot Nothing Then
                                            iCantidad = iCantidad + 1
                                        End If
                                    Catch exPermiso As Exception
                                    End Try
                                Next
                            End If
                            xPermisoCantidad = iCantidad
                            iTope = xPermisoCantidad
                            ' Sized from the count pass; a count of 0 leaves axPermisos empty.
                            ReDim axPermisos(iTope - 1)
                            iTope = 0
                            ' A bound of -1 when the count is 0 prevents reading Length on a
                            ' Nothing Permisos list.
                            For i = 0 To If(xPermisoCantidad = 0, -1, oRespuesta.FEXResultGet.Permisos.Length - 1)
                                If oRespuesta.FEXResultGet.Permisos(i) Is Nothing OrElse oRespuesta.FEXResultGet.Permisos(i).Id_permiso Is Nothing Then Continue For
                                xIndiceItem = iTope
                                iTope = iTope + 1
                                xPERMISO_id_permiso = oRespuesta.FEXResultGet.Permisos(i).Id_permiso
                                xPERMISO_dst_merc = oRespuesta.FEXResultGet.Permisos(i).Dst_merc
                            Next
                            iCantidad = 0
                            If oRespuesta.FEXResultGet.Cmps_asoc Is Nothing Then
                                iCantidad = 0
                            Else
                                ' Every non-Nothing linked voucher counts, whatever its Cbte_nro.
                                For i = 0 To oRespuesta.FEXResultGet.Cmps_asoc.Length - 1
                                    Try
                                        If oRespuesta.FEXResultGet.Cmps_asoc(i).Cbte_nro = 0 Then
                                            iCantidad = iCantidad + 1
                                        Else
                                            iCantidad = iCantidad + 1
                                        End If
                                    Catch exCmp As Exception
                                    End Try
                                Next
                            End If
                            xCmps_asocCantidad = iCantidad
                            iTope = xCmps_asocCantidad
                            ReDim axCmps_asocs(iTope - 1)
                            iTope = 0
                            ' A bound of -1 for a count of 0 keeps a Nothing Cmps_asoc list from
                            ' being indexed.
                            For i = 0 To If(xCmps_asocCantidad = 0, -1, oRespuesta.FEXResultGet.Cmps_asoc.Length - 1)
                                If oRespuesta.FEXResultGet.Cmps_asoc(i) Is Nothing Then Continue For
                                xIndiceItem = iTope
                                iTope = iTope + 1
                                ' The linked voucher number is stored as text through ToString,
                                ' while point of sale and type are assigned directly.
                                xCMPS_ASOC_cbte_nroS = oRespuesta.FEXResultGet.Cmps_asoc(i).Cbte_nro.ToString()
                                xCMPS_ASOC_cbte_punto_venta = oRespuesta.FEXResultGet.Cmps_asoc(i).Cbte_punto_vta
                                xCMPS_ASOC_cbte_tipo = oRespuesta.FEXResultGet.Cmps_asoc(i).CBte_tipo
                            Next
                        End If
                    Else
                        bResultado = False
                    End If
                    ' The raw reply is written even when FEXResultGet or Items was missing, so the
                    ' file shows what the service actually returned. Write failures only set
                    ' strArchivoXMLError.
                    If ArchivoXMLRecibido <> "" Then
                        Try
                            Dim oSerializador As New XmlSerializer(GetType(xAFIP.FEXGetCMPResponse))
                            Using oEscritor As New StreamWriter(ArchivoXMLRecibido)
                                oSerializador.Serialize(oEscritor, oRespuesta)
                            End Using
                        Catch exXml As Exception
                            strArchivoXMLError = exXml.Message
                        End Try
                    End If
                End If
            End If
        Else
            ' Outside test mode, an invalid ticket returns False without a service call and
            ' without setting iUltimoNumeroError.
            bResultado = False
        End If
        ' False here can mean no ticket, a bad cuit (520), no reply (519), or a reply without
        ' result data or items. The error fields set above tell these cases apart.
        Return bResultado
    End Function
End Class
