' Fetches one already-issued voucher from the remote invoicing web service, identified by point of
' sale, voucher type and number, and copies the reply into this Factura's fields for callers to
' read afterwards. The public xFEGetCMPS takes this path when xVersion is 1 and otherwise calls
' xFEGetCMP. Each branch needs xTicketValido plus cuit, xtoken and xsign from earlier calls,
' builds the auth request and the query, calls FEXGetCMP, then reads the header, items, permits
' and associated vouchers, counting each list first and then filling it. The Boolean result says
' only whether a reply with a result block and an item list came back; service errors and events
' go to their own fields, and the raw reply can be saved as XML. Test and production branches run
' the same steps, except that only production sets the service URL and timeout.
Option Strict Off
Option Explicit On

Imports System.Web.Services.Protocols
Imports System.Security.Cryptography.X509Certificates
Imports System.IO
Imports WSAFIPFE.xAFIP1
Imports System.Web
Imports System.Net.Mail
Imports Google.GData.Spreadsheets
Imports Google.GData.Client
Imports MySql.Data.MySqlClient
Imports System.Xml.Serialization


Partial Public Class Factura

    '------------------------------------------------------------------------------------'

    Friend Function xFEGetCMP1S(nPuntoVenta As Integer, nTipoComprobante As Integer, cNumeroComprobante As String) As Boolean
        '-------------------------------------------------------------------------'
        Dim excepcion As Exception
        '-------------------------------------------------------------------------'

        strxerrmsg = ""
        ' The service error code and message are cleared first, so a call that stops early
        ' (invalid ticket, failed auth block) does not show the previous call's service error;
        ' iUltimoNumeroError is not cleared here and is set only on the paths below.
        ixerrcode = 0
        ' The result starts True and each failure path turns it False; the auth block's outcome is
        ' tested through this same value, so a failure there also skips the service call.
        xFEGetCMP1S = True


        '-------------------------------------------------------------------------'
        If Me.Modo = modoFiscal.Test Then
            '----------------------------------------- 
            If Me.xTicketValido Then

                '----------------------- EMPIEZA PRUEBA -----------------------'
                Dim ta As New xAFIP1.ClsFEXAuthRequest
                ' The Try covers the three assignments together; if any of them throws, code 520
                ' and the exception message are recorded and the result turns False.
                Try
                    ta.Cuit = Me.cuit
                    ta.Token = Me.xtoken
                    ta.Sign = Me.xsign
                Catch excepcion
                    Me.iUltimoNumeroError = 520
                    Me.strUltimoMensajeError = excepcion.Message
                    xFEGetCMP1S = False
                End Try
                ' The service is only contacted when the auth request was filled without an
                ' exception.
                If xFEGetCMP1S Then
                    Dim SERVICIO As New xAFIP1.Service
                    ' An empty ProxyUserName leaves the service object's Proxy unchanged; any
                    ' other value installs proxydatos, so that proxy object has to be prepared
                    ' before this method runs.
                    If Me.ProxyUserName = "" Then
                    Else
                        SERVICIO.Proxy = Me.proxydatos
                    End If
                    '-----------------------------------------------------------------------'

                    Dim oCmp As New xAFIP1.ClsFEXGetCMP

                    ' CLng throws on an empty or non-numeric string, and nothing in this method
                    ' catches it, so the exception reaches the caller before any request is sent.
                    oCmp.Cbte_nro = CLng(cNumeroComprobante)
                    oCmp.Punto_vta = nPuntoVenta
                    ' CShort narrows the type to 16 bits, so a type above 32767 overflows and
                    ' throws here.
                    oCmp.Cbte_tipo = CShort(nTipoComprobante)

                    ' In this test branch neither Url nor Timeout is assigned, so the call uses
                    ' the service object's built-in values; a transport error or SOAP fault comes
                    ' out of this call as an exception that is not caught here.
                    Dim eRespuesta As xAFIP1.FEXGetCMPResponse = SERVICIO.FEXGetCMP(ta, oCmp)

                    ' A Nothing reply records code 519 and the fixed message and returns False
                    ' without touching any of the answer fields.
                    If eRespuesta Is Nothing Then
                        xFEGetCMP1S = False
                        strUltimoMensajeError = "sin respuesta "
                        iUltimoNumeroError = 519
                    Else
                        ' ErrMsg is copied to both strUltimoMensajeError and strxerrmsg, so even a
                        ' successful call replaces the last error message with whatever the reply
                        ' carries.
                        Me.strUltimoMensajeError = eRespuesta.FEXErr.ErrMsg
                        Me.ixerrcode = eRespuesta.FEXErr.ErrCode
                        Me.strxerrmsg = eRespuesta.FEXErr.ErrMsg

                        ' Event code and message are kept apart from the error fields, so a caller
                        ' can read service notices after a successful call too.
                        Me.ixEventCode = eRespuesta.FEXEvents.EventCode
                        Me.strxEventMsg = eRespuesta.FEXEvents.EventMsg

                        ' Once any reply exists iUltimoNumeroError returns to 0; problems reported
                        ' by the service are read from ixerrcode and strxerrmsg instead.
                        Me.iUltimoNumeroError = 0
                        Me.bItemCantidad = 0

                        ' The answer fields are blanked before anything is copied, so if
                        ' FEXResultGet is missing no CAE, result or dates from an earlier call
                        ' remain readable.
                        Me.strxRespuestaCAE = ""
                        Me.strxRespuestaMotivos_obs = ""
                        Me.strxRespuestaReproceso = ""
                        Me.strxRespuestaResultado = ""
                        Me.strxRespuestaMonedaCtzFecha = ""
                        Me.strxRespuestaFch_vence_cae = ""
                        Me.strxRespuestaFch_cbte = 0

                        ' No result block means False; the caller then has only the blanked answer
                        ' fields and the error and event fields just copied.
                        If eRespuesta.FEXResultGet Is Nothing Then
                            xFEGetCMP1S = False
                        Else

                            ' The number, type and point of sale are each copied twice, into the
                            ' x* fields and into the ixRespuesta* fields, so both sets describe
                            ' the fetched voucher.
                            Me.strxRespuestaCAE = eRespuesta.FEXResultGet.Cae
                            Me.ixRespuestaCbte_numero = eRespuesta.FEXResultGet.Cbte_nro
                            Me.xCliente = eRespuesta.FEXResultGet.Cliente
                            Me.xCuit_pais_cliente = eRespuesta.FEXResultGet.Cuit_pais_cliente
                            Me.xDomicilio_cliente = eRespuesta.FEXResultGet.Domicilio_cliente
                            Me.xDst_cmp = eRespuesta.FEXResultGet.Dst_cmp
                            Me.strxFecha_cbte = eRespuesta.FEXResultGet.Fecha_cbte
                            Me.strxFecha_pago = eRespuesta.FEXResultGet.Fecha_pago
                            ' Fecha_cbte goes to both strxFecha_cbte and strxRespuestaFch_cbte,
                            ' replacing the 0 written just above.
                            Me.strxRespuestaFch_cbte = eRespuesta.FEXResultGet.Fecha_cbte
                            Me.strxRespuestaFch_vence_cae = eRespuesta.FEXResultGet.Fch_venc_Cae
                            Me.strxRespuestaFch_cbte_cae = eRespuesta.FEXResultGet.Fecha_cbte_cae
                            Me.xForma_pago = eRespuesta.FEXResultGet.Forma_pago
                            Me.ixRespuestaId = eRespuesta.FEXResultGet.Id
                            Me.xId_impositivo = eRespuesta.FEXResultGet.Id_impositivo
                            Me.xIdioma_cbte = CInt(eRespuesta.FEXResultGet.Idioma_cbte)
                            Me.xImp_total = Convert.ToDouble(eRespuesta.FEXResultGet.Imp_total)
                            Me.xIncoTerms = eRespuesta.FEXResultGet.Incoterms
                            Me.xMoneda_ctz = Convert.ToDouble(eRespuesta.FEXResultGet.Moneda_ctz)
                            Me.xMoneda_id = eRespuesta.FEXResultGet.Moneda_Id
                            Me.xCanMisMonExt = eRespuesta.FEXResultGet.CanMisMonExt
                            Me.strxRespuestaMotivos_obs = eRespuesta.FEXResultGet.Motivos_Obs
                            Me.xObs = eRespuesta.FEXResultGet.Obs
                            Me.xObs_comerciales = eRespuesta.FEXResultGet.Obs_comerciales
                            Me.xPermiso_existente = eRespuesta.FEXResultGet.Permiso_existente
                            Me.xPunto_vta = eRespuesta.FEXResultGet.Punto_vta
                            Me.strxRespuestaResultado = eRespuesta.FEXResultGet.Resultado
                            Me.xtipo_cbte = eRespuesta.FEXResultGet.Cbte_tipo
                            Me.xtipo_expo = eRespuesta.FEXResultGet.Tipo_expo
                            Me.ixRespuestaTipo_cbte = eRespuesta.FEXResultGet.Cbte_tipo
                            Me.ixRespuestaPunto_vta = eRespuesta.FEXResultGet.Punto_vta


                            '-----------------------------------------------------------------------------------------------------'
                            If eRespuesta.FEXResultGet.Items Is Nothing Then
                                '-----------------------------------------------'
                                Me.xItemCantidad = 0
                                ' With no item list the array is left with a single slot while
                                ' xItemCantidad is 0, and the result is False; permits and
                                ' associated vouchers are only read in the Else below, so their
                                ' counts and arrays keep whatever an earlier call stored.
                                ReDim Me.axItems(0)
                                xFEGetCMP1S = False
                            Else
                                Dim i As Integer
                                Dim iCantidad As Integer = 0

                                iCantidad = 0
                                If eRespuesta.FEXResultGet.Items Is Nothing Then
                                Else
                                    ' First pass only counts: an entry whose Pro_codigo is set
                                    ' adds one, and a Nothing entry throws on that read, which the
                                    ' empty Catch swallows, so null entries are simply not
                                    ' counted.
                                    For i = 0 To eRespuesta.FEXResultGet.Items.Length - 1
                                        Try
                                            If eRespuesta.FEXResultGet.Items(i).Pro_codigo Is Nothing Then

                                            Else
                                                iCantidad = iCantidad + 1
                                            End If
                                        Catch excepcion
                                        End Try
                                    Next
                                End If
                                '-----------------------------------------------------------------------------------------------------'
                                '-----------------------------------------------------------------------------------------------------'
                                Dim iDimension As Integer
                                ' The count fixes the array size: for a reply of 3 items where one
                                ' has no product code, iCantidad is 2 and axItems is redimensioned
                                ' to indexes 0..1; with no kept items this is ReDim (-1), an empty
                                ' array of length 0.
                                Me.xItemCantidad = iCantidad
                                iDimension = Me.xItemCantidad
                                ReDim Me.axItems(iDimension - 1)

                                ' Walks every response position and skips entries without a product
                                ' code. xIndiceItem is set first on each kept entry, before its fields.
                                Dim j As Integer = 0
                                For i = 0 To eRespuesta.FEXResultGet.Items.Length - 1
                                    ' The explicit Nothing test drops the same entries the
                                    ' counting pass lost to its caught exception, so j ends equal
                                    ' to xItemCantidad; in the 3-item example j takes 0 and then
                                    ' 1.
                                    If eRespuesta.FEXResultGet.Items(i) Is Nothing OrElse eRespuesta.FEXResultGet.Items(i).Pro_codigo Is Nothing Then Continue For
                                    Me.xIndiceItem = j
                                    j = j + 1
                                    Me.xITEMPro_codigo = eRespuesta.FEXResultGet.Items(i).Pro_codigo
                                    Me.xITEMPro_ds = eRespuesta.FEXResultGet.Items(i).Pro_ds
                                    Me.xITEMPro_precio_uni = Convert.ToDouble(eRespuesta.FEXResultGet.Items(i).Pro_precio_uni)
                                    Me.xITEMPro_qty = Convert.ToDouble(eRespuesta.FEXResultGet.Items(i).Pro_qty)
                                    Me.xITEMPro_precio_item = Convert.ToDouble(eRespuesta.FEXResultGet.Items(i).Pro_total_item)
                                    Me.xITEMPro_umed = eRespuesta.FEXResultGet.Items(i).Pro_umed
                                    Me.xITEMPro_bonificacion = Convert.ToDouble(eRespuesta.FEXResultGet.Items(i).Pro_bonificacion)

                                Next
                                '-----------------------------------------------------------------------------------------------------'
                                '-----------------------------------------------------------------------------------------------------'

                                iCantidad = 0
                                ' Permits use the same count-then-fill scheme keyed on Id_permiso;
                                ' a Nothing list counts as 0.
                                If eRespuesta.FEXResultGet.Permisos Is Nothing Then
                                Else
                                    For i = 0 To eRespuesta.FEXResultGet.Permisos.Length - 1
                                        Try
                                            If eRespuesta.FEXResultGet.Permisos(i).Id_permiso Is Nothing Then

                                            Else
                                                iCantidad = iCantidad + 1
                                            End If
                                        Catch excepcion
                                        End Try
                                    Next
                                End If


                                '----------------------------------------------------'
                                Me.xPermisoCantidad = iCantidad
                                iDimension = Me.xPermisoCantidad
                                ' Zero permits gives ReDim axPermisos(-1), an empty array.
                                ReDim Me.axPermisos(iDimension - 1)


                                ' xIndiceItem is reused as the running index for permits,
                                ' restarting at 0, so after a non-empty permit list it holds the
                                ' last permit's index rather than the last item's.
                                j = 0
                                ' A Nothing list makes the upper bound -1, so the loop body never
                                ' runs and Permisos(i) is never read.
                                For i = 0 To If(eRespuesta.FEXResultGet.Permisos Is Nothing, -1, eRespuesta.FEXResultGet.Permisos.Length - 1)
                                    If eRespuesta.FEXResultGet.Permisos(i) Is Nothing OrElse eRespuesta.FEXResultGet.Permisos(i).Id_permiso Is Nothing Then Continue For
                                    Me.xIndiceItem = j
                                    j = j + 1
                                    Me.xPERMISO_id_permiso = eRespuesta.FEXResultGet.Permisos(i).Id_permiso
                                    Me.xPERMISO_dst_merc = eRespuesta.FEXResultGet.Permisos(i).Dst_merc

                                Next
                                '----------------------------------------------------'

                                '-----------------------------------------------------------------------------------------------------
                                iCantidad = 0
                                If eRespuesta.FEXResultGet.Cmps_asoc Is Nothing Then
                                    iCantidad = 0
                                Else
                                    ' Every non-Nothing entry is counted whatever its Cbte_nro,
                                    ' including entries numbered 0; a Nothing entry throws on the
                                    ' Cbte_nro read and the empty Catch leaves it out.
                                    For i = 0 To eRespuesta.FEXResultGet.Cmps_asoc.Length - 1
                                        Try
                                            If eRespuesta.FEXResultGet.Cmps_asoc(i).Cbte_nro = 0 Then
                                                iCantidad = iCantidad + 1
                                            Else
                                                iCantidad = iCantidad + 1
                                            End If
                                        Catch excepcion
                                        End Try
                                    Next
                                End If
                                '----------------------------------------------------'
                                Me.xCmps_asocCantidad = iCantidad
                                iDimension = Me.xCmps_asocCantidad
                                ' As with items and permits, a count of 0 redimensions the array
                                ' to length 0.
                                ReDim Me.axCmps_asocs(iDimension - 1)


                                j = 0
                                ' The bound is -1 when the count is 0, which covers both a Nothing
                                ' list and a list holding only Nothing entries; otherwise every
                                ' position is visited and Nothing entries are skipped, so j ends
                                ' at xCmps_asocCantidad.
                                For i = 0 To If(xCmps_asocCantidad = 0, -1, eRespuesta.FEXResultGet.Cmps_asoc.Length - 1)
                                    If eRespuesta.FEXResultGet.Cmps_asoc(i) Is Nothing Then Continue For
                                    Me.xIndiceItem = j
                                    j = j + 1
                                    ' The voucher number is stored as text through ToString, while
                                    ' point of sale and type are copied unchanged.
                                    Me.xCMPS_ASOC_cbte_nroS = eRespuesta.FEXResultGet.Cmps_asoc(i).Cbte_nro.ToString
                                    Me.xCMPS_ASOC_cbte_punto_venta = eRespuesta.FEXResultGet.Cmps_asoc(i).Cbte_punto_vta
                                    Me.xCMPS_ASOC_cbte_tipo = eRespuesta.FEXResultGet.Cmps_asoc(i).Cbte_tipo

                                Next

                                '----------------------------------------------------'

                            End If

                            '-----------------------------------------------------------------------------------------------------'
                        End If
                        '--------------------------------------------'

                        '**************************************
                        If Not Me.ArchivoXMLRecibido = "" Then
                            ' When ArchivoXMLRecibido names a file, the whole reply, including
                            ' FEXErr and FEXEvents, is written there as XML; this runs whether or
                            ' not a result block or items were present.
                            Try
                                Dim serializer As XmlSerializer = New XmlSerializer(GetType(xAFIP1.FEXGetCMPResponse))
                                ' StreamWriter given a path creates the file or overwrites an
                                ' existing one, so the file only ever holds the latest reply.
                                Dim fileF As System.IO.StreamWriter = New System.IO.StreamWriter(Me.ArchivoXMLRecibido)

                                serializer.Serialize(fileF, eRespuesta)
                                fileF.Close()
                            Catch excepcion
                                ' A failure while creating or writing the file only fills
                                ' strArchivoXMLError; the method's result is not changed by it.
                                Me.strArchivoXMLError = excepcion.Message

                            End Try

                        End If

                    End If
                End If
                '----------------------- TERMINA PRUEBA -----------------------'

            Else
                ' Without a valid ticket nothing is sent and the result is False; only the service
                ' error fields cleared at the start are touched.
                xFEGetCMP1S = False
            End If

        Else

            '------------------------------------------' 
            If Me.xTicketValido Then

                ' Production branch: the auth request and its 520 failure handling are the same as
                ' in the test branch.
                Dim ta As New xAFIP1.ClsFEXAuthRequest
                Try
                    ta.Cuit = Me.cuit
                    ta.Token = Me.xtoken
                    ta.Sign = Me.xsign
                Catch excepcion
                    Me.iUltimoNumeroError = 520
                    Me.strUltimoMensajeError = excepcion.Message
                    xFEGetCMP1S = False
                End Try
                If xFEGetCMP1S Then
                    Dim SERVICIO As New xAFIP1.Service
                    ' As in test mode, proxydatos is installed only when a proxy user name is set.
                    If Me.ProxyUserName = "" Then
                    Else
                        SERVICIO.Proxy = Me.proxydatos
                    End If

                    ' Production calls go to xDireccionServicioURL1, which must already hold the
                    ' endpoint; the test branch never sets Url.
                    SERVICIO.Url = xDireccionServicioURL1

                    ' A TimeOut of 0 keeps the service object's default; any other value goes to
                    ' Timeout, which SoapHttpClientProtocol reads as milliseconds.
                    If Me.TimeOut = 0 Then
                    Else
                        SERVICIO.Timeout = Me.TimeOut
                    End If

                    '-----------------------------------------------------------------------'

                    Dim oCmp As New xAFIP1.ClsFEXGetCMP

                    ' Same conversions as in the test branch: a non-numeric number or a type above
                    ' 32767 throws before the request leaves.
                    oCmp.Cbte_nro = CLng(cNumeroComprobante)
                    oCmp.Punto_vta = nPuntoVenta
                    oCmp.Cbte_tipo = CShort(nTipoComprobante)

                    ' Transport errors and SOAP faults surface here as exceptions and are not
                    ' caught in this method.
                    Dim eRespuesta As xAFIP1.FEXGetCMPResponse = SERVICIO.FEXGetCMP(ta, oCmp)

                    ' An empty reply again records 519 and returns False, leaving the answer
                    ' fields as they were.
                    If eRespuesta Is Nothing Then
                        xFEGetCMP1S = False
                        strUltimoMensajeError = "sin respuesta "
                        iUltimoNumeroError = 519
                    Else
                        ' From here the reply handling matches the test branch: error and event
                        ' fields are copied, iUltimoNumeroError is reset to 0 and the answer
                        ' fields are blanked before the result block is read.
                        Me.strUltimoMensajeError = eRespuesta.FEXErr.ErrMsg
                        Me.ixerrcode = eRespuesta.FEXErr.ErrCode
                        Me.strxerrmsg = eRespuesta.FEXErr.ErrMsg

                        Me.ixEventCode = eRespuesta.FEXEvents.EventCode
                        Me.strxEventMsg = eRespuesta.FEXEvents.EventMsg

                        Me.iUltimoNumeroError = 0
                        Me.bItemCantidad = 0

                        Me.strxRespuestaCAE = ""
                        Me.strxRespuestaMotivos_obs = ""
                        Me.strxRespuestaReproceso = ""
                        Me.strxRespuestaResultado = ""
                        Me.strxRespuestaMonedaCtzFecha = ""
                        Me.strxRespuestaFch_vence_cae = ""
                        Me.strxRespuestaFch_cbte = 0

                        ' A missing result block returns False with only the error and event
                        ' fields filled.
                        If eRespuesta.FEXResultGet Is Nothing Then
                            xFEGetCMP1S = False
                        Else

                            ' Header fields are copied exactly as in the test branch, including
                            ' the double copies of number, type and point of sale.
                            Me.strxRespuestaCAE = eRespuesta.FEXResultGet.Cae
                            Me.ixRespuestaCbte_numero = eRespuesta.FEXResultGet.Cbte_nro
                            Me.xCliente = eRespuesta.FEXResultGet.Cliente
                            Me.xCuit_pais_cliente = eRespuesta.FEXResultGet.Cuit_pais_cliente
                            Me.xDomicilio_cliente = eRespuesta.FEXResultGet.Domicilio_cliente
                            Me.xDst_cmp = eRespuesta.FEXResultGet.Dst_cmp
                            Me.strxFecha_cbte = eRespuesta.FEXResultGet.Fecha_cbte
                            Me.strxFecha_pago = eRespuesta.FEXResultGet.Fecha_pago
                            Me.strxRespuestaFch_cbte = eRespuesta.FEXResultGet.Fecha_cbte
                            Me.strxRespuestaFch_vence_cae = eRespuesta.FEXResultGet.Fch_venc_Cae
                            Me.strxRespuestaFch_cbte_cae = eRespuesta.FEXResultGet.Fecha_cbte_cae
                            Me.xForma_pago = eRespuesta.FEXResultGet.Forma_pago
                            Me.ixRespuestaId = eRespuesta.FEXResultGet.Id
                            Me.xId_impositivo = eRespuesta.FEXResultGet.Id_impositivo
                            Me.xIdioma_cbte = CInt(eRespuesta.FEXResultGet.Idioma_cbte)
                            Me.xImp_total = Convert.ToDouble(eRespuesta.FEXResultGet.Imp_total)
                            Me.xIncoTerms = eRespuesta.FEXResultGet.Incoterms
                            Me.xMoneda_ctz = Convert.ToDouble(eRespuesta.FEXResultGet.Moneda_ctz)
                            Me.xMoneda_id = eRespuesta.FEXResultGet.Moneda_Id
                            Me.xCanMisMonExt = eRespuesta.FEXResultGet.CanMisMonExt
                            Me.strxRespuestaMotivos_obs = eRespuesta.FEXResultGet.Motivos_Obs
                            Me.xObs = eRespuesta.FEXResultGet.Obs
                            Me.xObs_comerciales = eRespuesta.FEXResultGet.Obs_comerciales
                            Me.xPermiso_existente = eRespuesta.FEXResultGet.Permiso_existente
                            Me.xPunto_vta = eRespuesta.FEXResultGet.Punto_vta
                            Me.strxRespuestaResultado = eRespuesta.FEXResultGet.Resultado
                            Me.xtipo_cbte = eRespuesta.FEXResultGet.Cbte_tipo
                            Me.xtipo_expo = eRespuesta.FEXResultGet.Tipo_expo
                            Me.ixRespuestaTipo_cbte = eRespuesta.FEXResultGet.Cbte_tipo
                            Me.ixRespuestaPunto_vta = eRespuesta.FEXResultGet.Punto_vta


                            '-----------------------------------------------------------------------------------------------------'
                            If eRespuesta.FEXResultGet.Items Is Nothing Then
                                '-----------------------------------------------'
                                Me.xItemCantidad = 0
                                ' No item list: one-slot array, count 0, result False, and permits
                                ' and associated vouchers keep their earlier state.
                                ReDim Me.axItems(0)
                                xFEGetCMP1S = False
                            Else
                                Dim i As Integer
                                Dim iCantidad As Integer = 0

                                iCantidad = 0
                                If eRespuesta.FEXResultGet.Items Is Nothing Then
                                Else
                                    ' Counting pass for items; Nothing entries throw on the
                                    ' Pro_codigo read and are silently left out.
                                    For i = 0 To eRespuesta.FEXResultGet.Items.Length - 1
                                        Try
                                            If eRespuesta.FEXResultGet.Items(i).Pro_codigo Is Nothing Then

                                            Else
                                                iCantidad = iCantidad + 1
                                            End If
                                        Catch excepcion
                                        End Try
                                    Next
                                End If
                                '-----------------------------------------------------------------------------------------------------'
                                '-----------------------------------------------------------------------------------------------------'
                                Dim iDimension As Integer
                                Me.xItemCantidad = iCantidad
                                iDimension = Me.xItemCantidad
                                ' Array sized from the count; 0 kept items yields an empty array.
                                ReDim Me.axItems(iDimension - 1)

                                Dim j As Integer = 0
                                For i = 0 To eRespuesta.FEXResultGet.Items.Length - 1
                                    ' Skips exactly the entries the counting pass skipped, so
                                    ' indexes 0..xItemCantidad-1 are each written once.
                                    If eRespuesta.FEXResultGet.Items(i) Is Nothing OrElse eRespuesta.FEXResultGet.Items(i).Pro_codigo Is Nothing Then Continue For
                                    Me.xIndiceItem = j
                                    j = j + 1
                                    Me.xITEMPro_codigo = eRespuesta.FEXResultGet.Items(i).Pro_codigo
                                    Me.xITEMPro_ds = eRespuesta.FEXResultGet.Items(i).Pro_ds
                                    Me.xITEMPro_precio_uni = Convert.ToDouble(eRespuesta.FEXResultGet.Items(i).Pro_precio_uni)
                                    Me.xITEMPro_qty = Convert.ToDouble(eRespuesta.FEXResultGet.Items(i).Pro_qty)
                                    Me.xITEMPro_precio_item = Convert.ToDouble(eRespuesta.FEXResultGet.Items(i).Pro_total_item)
                                    Me.xITEMPro_umed = eRespuesta.FEXResultGet.Items(i).Pro_umed
                                    Me.xITEMPro_bonificacion = Convert.ToDouble(eRespuesta.FEXResultGet.Items(i).Pro_bonificacion)

                                Next
                                '-----------------------------------------------------------------------------------------------------'
                                '-----------------------------------------------------------------------------------------------------'

                                iCantidad = 0
                                ' Permits counted by Id_permiso, with a Nothing list giving 0.
                                If eRespuesta.FEXResultGet.Permisos Is Nothing Then
                                Else
                                    For i = 0 To eRespuesta.FEXResultGet.Permisos.Length - 1
                                        Try
                                            If eRespuesta.FEXResultGet.Permisos(i).Id_permiso Is Nothing Then

                                            Else
                                                iCantidad = iCantidad + 1
                                            End If
                                        Catch excepcion
                                        End Try
                                    Next
                                End If


                                '----------------------------------------------------'
                                Me.xPermisoCantidad = iCantidad
                                iDimension = Me.xPermisoCantidad
                                ReDim Me.axPermisos(iDimension - 1)


                                j = 0
                                ' Upper bound -1 for a Nothing list, so no permit is read;
                                ' xIndiceItem restarts at 0 for permits.
                                For i = 0 To If(eRespuesta.FEXResultGet.Permisos Is Nothing, -1, eRespuesta.FEXResultGet.Permisos.Length - 1)
                                    If eRespuesta.FEXResultGet.Permisos(i) Is Nothing OrElse eRespuesta.FEXResultGet.Permisos(i).Id_permiso Is Nothing Then Continue For
                                    Me.xIndiceItem = j
                                    j = j + 1
                                    Me.xPERMISO_id_permiso = eRespuesta.FEXResultGet.Permisos(i).Id_permiso
                                    Me.xPERMISO_dst_merc = eRespuesta.FEXResultGet.Permisos(i).Dst_merc

                                Next
                                '----------------------------------------------------'

                                '-----------------------------------------------------------------------------------------------------
                                iCantidad = 0
                                If eRespuesta.FEXResultGet.Cmps_asoc Is Nothing Then
                                    iCantidad = 0
                                Else
                                    ' Every non-Nothing associated voucher counts, whatever its
                                    ' number.
                                    For i = 0 To eRespuesta.FEXResultGet.Cmps_asoc.Length - 1
                                        Try
                                            If eRespuesta.FEXResultGet.Cmps_asoc(i).Cbte_nro = 0 Then
                                                iCantidad = iCantidad + 1
                                            Else
                                                iCantidad = iCantidad + 1
                                            End If
                                        Catch excepcion
                                        End Try
                                    Next
                                End If
                                '----------------------------------------------------'
                                Me.xCmps_asocCantidad = iCantidad
                                iDimension = Me.xCmps_asocCantidad
                                ReDim Me.axCmps_asocs(iDimension - 1)


                                j = 0
                                ' Loop skipped when nothing was counted; otherwise Nothing entries
                                ' are passed over and j ends at xCmps_asocCantidad.
                                For i = 0 To If(xCmps_asocCantidad = 0, -1, eRespuesta.FEXResultGet.Cmps_asoc.Length - 1)
                                    If eRespuesta.FEXResultGet.Cmps_asoc(i) Is Nothing Then Continue For
                                    Me.xIndiceItem = j
                                    j = j + 1
                                    Me.xCMPS_ASOC_cbte_nroS = eRespuesta.FEXResultGet.Cmps_asoc(i).Cbte_nro.ToString
                                    Me.xCMPS_ASOC_cbte_punto_venta = eRespuesta.FEXResultGet.Cmps_asoc(i).Cbte_punto_vta
                                    Me.xCMPS_ASOC_cbte_tipo = eRespuesta.FEXResultGet.Cmps_asoc(i).Cbte_tipo

                                Next

                                '----------------------------------------------------'

                            End If

                            '-----------------------------------------------------------------------------------------------------'
                        End If
                        '--------------------------------------------'

                        '**************************************
                        If Not Me.ArchivoXMLRecibido = "" Then
                            ' The raw reply is saved whenever ArchivoXMLRecibido is set,
                            ' overwriting any earlier file.
                            Try
                                Dim serializer As XmlSerializer = New XmlSerializer(GetType(xAFIP1.FEXGetCMPResponse))
                                Dim fileF As System.IO.StreamWriter = New System.IO.StreamWriter(Me.ArchivoXMLRecibido)

                                serializer.Serialize(fileF, eRespuesta)
                                fileF.Close()
                            Catch excepcion
                                ' Save failures are reported only through strArchivoXMLError.
                                Me.strArchivoXMLError = excepcion.Message

                            End Try

                        End If

                    End If
                End If

            Else
                ' Invalid ticket in production also returns False without contacting the service.
                xFEGetCMP1S = False
            End If

        End If


    End Function


    ''' <summary>
    ''' Public entry point: xVersion 1 uses xFEGetCMP1S; any other value falls through to xFEGetCMP,
    ''' which takes the voucher number as Long.
    ''' </summary>
    Public Function xFEGetCMPS(nPuntoVenta As Integer, nTipoComprobante As Integer, cNumeroComprobante As String) As Boolean
        '---------------------------------------------------'
        If Me.xVersion = 1 Then
            Return xFEGetCMP1S(nPuntoVenta, nTipoComprobante, cNumeroComprobante)
        Else
        End If

        ' The number is converted here, so for other versions a non-numeric string throws in this
        ' method before xFEGetCMP runs.
        Return xFEGetCMP(nPuntoVenta, nTipoComprobante, CLng(cNumeroComprobante))
        '-----------------------------------------------------------------------'
    End Function

End Class
