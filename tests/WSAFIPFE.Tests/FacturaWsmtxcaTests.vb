Imports WSAFIPFE

' Invoice with item detail (wsmtxca, fx* methods) through the real Factura class against the
' stand-in (stubs/server/Wsmtxca.cs): one access ticket for "wsmtxca" a run, vouchers with CAE and
' with CAEA, the VAT adjustments, the CAEA reports and the lists.
Public Class FacturaWsmtxcaTests
    Implements IClassFixture(Of FacturaWsmtxcaTests.Sesion)

    ' Points of sale of stubs/data/wsmtxca.json: 1 and 2 issue with CAE, 3 and 4 with CAEA.
    Private Const PtoCAE As Integer = 1
    Private Const PtoCAEA As Integer = 3
    ''' <summary>
    ''' Voucher type code 1; fxConsultarTiposComprobante returns it as its first entry, described
    ''' "Factura A".
    ''' </summary>
    Private Const FacturaA As Integer = 1

    ''' <summary>
    ''' xUnit builds one Sesion for the whole class and hands it to each test's constructor, so
    ''' every test shares the Factura, its ticket and the fortnight's CAEA. Field initializers run
    ''' in order: the ticket is asked for first, then the CAEA with it, then the answer is copied
    ''' out.
    ''' </summary>
    Public Class Sesion
        Public ReadOnly Fe As Factura = Certificados.FacturaEnTest()
        Public ReadOnly TicketObtenido As Boolean = Fe.fxObtenerTicketAcceso()
        ' The CAEA of the fortnight holding today, asked for once a run.
        Public ReadOnly Periodo As Integer = CInt(Date.Today.ToString("yyyyMM"))
        ''' <summary>
        ''' Periodo is the year and month as one six-digit integer; Orden is 1 for days 1 to 15 and
        ''' 2 from day 16, so a run on the 16th asks for the second fortnight.
        ''' </summary>
        Public ReadOnly Orden As Integer = If(Date.Today.Day <= 15, 1, 2)
        ''' <summary>
        ''' AndAlso skips the CAEA request when no ticket was obtained, leaving CAEAObtenido False.
        ''' </summary>
        Public ReadOnly CAEAObtenido As Boolean = TicketObtenido AndAlso Fe.fxSolicitarCAEA(Periodo, Orden)
        ''' <summary>
        ''' Copied at once because fxRespuestaCAEA lives on the shared object and later calls
        ''' overwrite it; a repeated request, for one, leaves it empty.
        ''' </summary>
        Public ReadOnly CAEA As String = Fe.fxRespuestaCAEA
    End Class

    Private ReadOnly s As Sesion
    ''' <summary>
    ''' Alias of the shared Factura: whatever a test sets stays set for the tests that run after it,
    ''' which is why each load sets every field it relies on.
    ''' </summary>
    Private ReadOnly fe As Factura

    Public Sub New(sesion As Sesion)
        s = sesion
        fe = sesion.Fe
        ' Runs before every test, so none proceeds without a ticket; the failure shows the
        ' library's last error message.
        Assert.True(s.TicketObtenido, fe.UltimoMensajeError)
    End Sub

    ' A Factura A for 100 + 21% VAT with one item, as a caller loads it.
    Private Sub CargarComprobante(pto As Integer, numero As Integer)
        ' The methods only ever raise the ...NO flags, so a caller reusing the object lowers them.
        fe.fxCodigoAutorizacionNO = False
        fe.fxCodigoTipoAutorizacionNO = False
        fe.fxFechaServicioDesdeNO = False
        fe.fxFechaServicioHastaNO = False
        fe.fxFechaVencimientoNO = False
        fe.fxFechaVencimientoPagoNO = False
        fe.fxCodigoTipoComprobante = FacturaA
        fe.fxNumeroPuntoVenta = pto
        fe.fxNumeroComprobante = numero
        fe.fxFechaEmision = Date.Today.ToString("yyyyMMdd")
        fe.fxCodigoConcepto = 1
        fe.fxCodigoTipoDocumento = 80
        fe.fxNumeroDocumento = "20111111112"
        fe.fxCondicionIvaReceptor = 1
        fe.fxCodigoMoneda = "PES"
        fe.fxCotizacionMoneda = 1
        ' The figures add up: 100 + 0 + 0 gives the subtotal of 100, and 100 + 21 of VAT + 0 of
        ' other taxes gives the total of 121.
        fe.fxImporteGravado = 100
        fe.fxImporteNoGravado = 0
        fe.fxImporteExento = 0
        fe.fxImporteOtrosTributos = 0
        fe.fxImporteSubTotal = 100
        fe.fxImporteTotal = 121
        fe.fxObservaciones = "Prueba"
        ' Dates not given ("" keeps the 20010101 marker) and no authorization: left out.
        fe.fxFechaServicioDesde = ""
        fe.fxFechaServicioHasta = ""
        fe.fxFechaVencimiento = ""
        fe.fxFechaVencimientoPago = ""
        ' Raised on every load, unlike the flags lowered at the top.
        fe.fxfechaHoraGenNO = True
        fe.fxCodigoAutorizacion = ""
        fe.fxCodigoTipoAutorizacion = ""
        ' Reset to 0 on every load, so Asociar, which raises it to 1, must be called after this
        ' method.
        fe.fxComprobantesAsociadosItemCantidad = 0
        ' Each list is sized first, then fxIndiceItem picks entry 0 before its values are written;
        ' the index is set again for the items because one cursor serves all the lists.
        fe.fxSubTotalesItemCantidad = 1
        fe.fxIndiceItem = 0
        fe.fxSubTotalesIvaCodigo = 5
        fe.fxSubTotalesIvaImporte = 21
        fe.fxItemsItemCantidad = 1
        fe.fxIndiceItem = 0
        fe.fxItemCodigo = "P001"
        fe.fxItemCodigoMtx = "7790001000016"
        fe.fxItemDescripcion = "Producto de prueba"
        fe.fxItemUnidadesMtx = 1
        fe.fxItemCantidad = 1
        fe.fxItemCodigoUnidadMedida = 7
        fe.fxItemPrecioUnitario = 100
        fe.fxItemImporteBonificacion = 0
        fe.fxItemCodigoCondicionIva = 5
        ' The item repeats the header figures: 1 unit × 100 − 0 discount = 100, plus 21 of VAT =
        ' 121.
        fe.fxItemImporteIva = 21
        fe.fxItemImporteItem = 121
    End Sub

    ' Loads the voucher under the CAEA of the session (or another one).
    Private Sub CargarComprobanteCAEA(pto As Integer, numero As Integer, caea As String)
        ' CargarComprobante blanks the authorization fields, so the type "A" and the CAEA code
        ' must be written after it.
        CargarComprobante(pto, numero)
        fe.fxCodigoTipoAutorizacion = "A"
        fe.fxCodigoAutorizacion = caea
    End Sub

    ''' <summary>
    ''' Links one Factura A at the given point and number as the associated voucher; calling it
    ''' again overwrites the same entry 0. The CUIT flag is raised so the CUIT is left out.
    ''' </summary>
    Private Sub Asociar(pto As Integer, numero As Integer)
        fe.fxComprobantesAsociadosItemCantidad = 1
        fe.fxIndiceItem = 0
        fe.fxComprobanteAsosiadoCodigoTipoComprobante = FacturaA
        fe.fxComprobanteAsosiadoNumeroPuntoVenta = pto
        fe.fxComprobanteAsosiadoNumeroComprobante = numero
        fe.fxComprobanteAsosiadoCUITNO = True
    End Sub

    ''' <summary>
    ''' Authorizes the next CAE voucher of point 1: with 7 as the last authorized it loads and
    ''' authorizes 8 and returns 8. fxRespuestaCAE still holds the new CAE afterwards, and callers
    ''' read it.
    ''' </summary>
    Private Function Autorizar() As Integer
        Dim numero As Integer = fe.fxConsultarUltimoComprobanteAutorizado(PtoCAE, FacturaA) + 1
        CargarComprobante(PtoCAE, numero)
        Assert.True(fe.fxAutorizarComprobante(), fe.UltimoMensajeError & " " & fe.fxErrorMsg1)
        Return numero
    End Function

    ''' <summary>
    ''' Numbers must follow on: with last n, n + 1 is approved with a 14-digit CAE expiring ten days
    ''' from today and becomes the new last; n + 3 then skips n + 2 and is refused with error 103
    ''' and a CAE of "0".
    ''' </summary>
    <Fact>
    Public Sub fxAutorizarComprobante_AutorizaElSiguienteYLoRechazaSiNoSigue()
        Dim ultimo As Integer = fe.fxConsultarUltimoComprobanteAutorizado(PtoCAE, FacturaA)
        ' Zero means the query raised no error, so ultimo is a real number.
        Assert.Equal(0, fe.UltimoNumeroError)

        CargarComprobante(PtoCAE, ultimo + 1)
        Assert.True(fe.fxAutorizarComprobante(), fe.UltimoMensajeError & " " & fe.fxErrorMsg1)
        Assert.Equal("A", fe.fxRespuestaResultado)
        Assert.Matches("^\d{14}$", fe.fxRespuestaCAE)
        Assert.Equal(ultimo + 1, fe.fxRespuestaNumeroComprobante)
        Assert.Equal(Date.Today.AddDays(10).ToString("yyyyMMdd"), fe.fxRespuestaFechaVencimientoCAE)
        Assert.Equal(ultimo + 1, fe.fxConsultarUltimoComprobanteAutorizado(PtoCAE, FacturaA))

        CargarComprobante(PtoCAE, ultimo + 3)
        Assert.False(fe.fxAutorizarComprobante())
        Assert.Equal("R", fe.fxRespuestaResultado)
        Assert.Equal("0", fe.fxRespuestaCAE)
        Assert.Equal(103, fe.fxErrorCode1)
    End Sub

    ''' <summary>
    ''' Point 3 issues with CAEA, so asking for a CAE there is refused with 102.
    ''' </summary>
    <Fact>
    Public Sub fxAutorizarComprobante_PuntoDeVentaCAEA_LoRechaza()
        CargarComprobante(PtoCAEA, fe.fxConsultarUltimoComprobanteAutorizado(PtoCAEA, FacturaA) + 1)

        Assert.False(fe.fxAutorizarComprobante())
        Assert.Equal(102, fe.fxErrorCode1)
    End Sub

    ''' <summary>
    ''' Consulting reloads the voucher into the object's fields: the authorization type comes back
    ''' "E" though the load left it blank, and the CAE, amounts and item match what was authorized.
    ''' A number 1000 above was never issued and gives 100.
    ''' </summary>
    <Fact>
    Public Sub fxConsultarComprobante_DevuelveLoAutorizadoYSinComprobanteDaError()
        Dim numero As Integer = Autorizar()
        Dim cae As String = fe.fxRespuestaCAE

        Assert.True(fe.fxConsultarComprobante(PtoCAE, FacturaA, numero), fe.UltimoMensajeError)
        Assert.Equal(cae, fe.fxRespuestaCAE)
        Assert.Equal("E", fe.fxCodigoTipoAutorizacion)
        Assert.Equal(121, fe.fxImporteTotal)
        Assert.Equal("20111111112", fe.fxNumeroDocumento)
        Assert.Equal(1, fe.fxItemsItemCantidad)
        ' Items are read through the same cursor, so it is placed on entry 0 first.
        fe.fxIndiceItem = 0
        Assert.Equal("7790001000016", fe.fxItemCodigoMtx)

        Assert.False(fe.fxConsultarComprobante(PtoCAE, FacturaA, numero + 1000))
        Assert.Equal(100, fe.UltimoNumeroError)
    End Sub

    ''' <summary>
    ''' A token the service does not know: the query returns 0 instead of a number, and the SOAP
    ''' fault lands as error 13 with one error item. Finally puts the real token back, since the
    ''' object is shared with the other tests.
    ''' </summary>
    <Fact>
    Public Sub fxConsultarUltimoComprobanteAutorizado_TicketAjeno_DaErrorSOAP()
        Dim token As String = fe.fxtoken
        Try
            fe.fxtoken = "no es un token"
            Assert.Equal(0, fe.fxConsultarUltimoComprobanteAutorizado(PtoCAE, FacturaA))
            Assert.Equal(13, fe.UltimoNumeroError)
            Assert.Equal(1, fe.fxErrorItemCantidad)
        Finally
            fe.fxtoken = token
        End Try
    End Sub

    ''' <summary>
    ''' Both methods keep the fault as error 13: the consult returns False and the quote returns the
    ''' string "0", still reporting 13 with one error item after the earlier call.
    ''' </summary>
    <Fact>
    Public Sub fxConsultarComprobanteYCotizacion_TicketAjeno_ConservanElErrorSOAP()
        Dim token As String = fe.fxtoken
        Try
            fe.fxtoken = "no es un token"
            Assert.False(fe.fxConsultarComprobante(PtoCAE, FacturaA, 1))
            Assert.Equal(13, fe.UltimoNumeroError)

            Assert.Equal("0", fe.fxConsultarCotizacion("DOL", Date.Today.ToString("yyyyMMdd")))
            Assert.Equal(13, fe.UltimoNumeroError)
            Assert.Equal(1, fe.fxErrorItemCantidad)
        Finally
            fe.fxtoken = token
        End Try
    End Sub

    ''' <summary>
    ''' The session's request must have given a 14-digit CAEA; asking again for the same period and
    ''' fortnight is refused with 203 and clears fxRespuestaCAEA.
    ''' </summary>
    <Fact>
    Public Sub fxSolicitarCAEA_OtorgaLaQuincenaYNoLaRepite()
        Assert.True(s.CAEAObtenido)
        Assert.Matches("^\d{14}$", s.CAEA)

        Assert.False(fe.fxSolicitarCAEA(s.Periodo, s.Orden))
        Assert.Equal(203, fe.UltimoNumeroError)
        Assert.Equal("", fe.fxRespuestaCAEA)

        Assert.True(fe.fxConsultarCAEA(s.CAEA), fe.UltimoMensajeError)
        Assert.Equal(s.Periodo, fe.fxRespuestaCAEAPeriodo)
        Assert.Equal(s.Orden, fe.fxRespuestaCAEAOrden)
        ' The fortnight starts on day 1 for Orden 1 and on day 16 for Orden 2, in the current
        ' month.
        Assert.Equal(New Date(Date.Today.Year, Date.Today.Month, If(s.Orden = 1, 1, 16)).ToString("yyyyMMdd"), fe.fxRespuestaCAEAFechaDesde)

        Dim hoy As String = Date.Today.ToString("yyyyMMdd")
        ' A range from today to today falls only in the current fortnight, so one CAEA is found
        ' and it is the session's.
        Assert.True(fe.fxConsultarCAEAEntreFechas(hoy, hoy), fe.UltimoMensajeError)
        Assert.Equal(1, fe.fxCAEAItemCantidad)
        fe.fxIndiceItem = 0
        Assert.Equal(s.CAEA, fe.fxRespuestaCAEA)
    End Sub

    ''' <summary>
    ''' Informs voucher last + 1 at point 3 under the session CAEA; afterwards only point 4 remains
    ''' uninformed for that CAEA, and declaring the CAEA unused at point 3 is refused with 302 now
    ''' that a voucher was informed there.
    ''' </summary>
    <Fact>
    Public Sub fxInformarComprobanteCAEA_InformaConElCAEAYQuedaPendienteElOtroPunto()
        Assert.True(s.CAEAObtenido)
        Dim numero As Integer = fe.fxConsultarUltimoComprobanteAutorizado(PtoCAEA, FacturaA) + 1
        CargarComprobanteCAEA(PtoCAEA, numero, s.CAEA)

        Assert.True(fe.fxInformarComprobanteCAEA(), fe.UltimoMensajeError & " " & fe.fxErrorMsg1)
        Assert.Equal("A", fe.fxRespuestaResultado)
        Assert.Equal(s.CAEA, fe.fxRespuestaCAEA)
        Assert.Equal(numero, fe.fxRespuestaNumeroComprobante)

        Assert.True(fe.fxconsultarPtosVtaCAEANoInformados(s.CAEA), fe.UltimoMensajeError)
        Assert.Equal(1, fe.FxRespuestaCAEAItemCantidad)
        fe.fxIndiceItem = 0
        Assert.Equal(4, fe.FxRespuestaDetalleCAEANumeroPuntoventa)

        Assert.False(fe.fxInformarCAEANoUtilizadoPtoVta(s.CAEA, PtoCAEA))
        Assert.Equal(302, fe.UltimoNumeroError)
    End Sub

    ''' <summary>
    ''' A well-formed 14-digit code that was never granted: the voucher is refused with "R" and
    ''' error 107.
    ''' </summary>
    <Fact>
    Public Sub fxInformarComprobanteCAEA_CAEANoOtorgado_LoRechaza()
        CargarComprobanteCAEA(PtoCAEA, fe.fxConsultarUltimoComprobanteAutorizado(PtoCAEA, FacturaA) + 1, "12345678901234")

        Assert.False(fe.fxInformarComprobanteCAEA())
        Assert.Equal("R", fe.fxRespuestaResultado)
        Assert.Equal(107, fe.fxErrorCode1)
    End Sub

    ''' <summary>
    ''' Asks for the fortnight after the current one: from Orden 1 it is order 2 of this month, from
    ''' Orden 2 it is order 1 of next month, as only the year and month of desde are used. Declaring
    ''' it unused works once, a second time gives 303, and the pending-points query then fails with
    ''' 304.
    ''' </summary>
    <Fact>
    Public Sub fxInformarCAEANoUtilizado_UnaVezYNoQuedanPuntosPendientes()
        ' The CAEA of the next fortnight, with no voucher informed yet.
        Dim desde As Date = If(s.Orden = 1, Date.Today, Date.Today.AddMonths(1))
        Assert.True(fe.fxSolicitarCAEA(CInt(desde.ToString("yyyyMM")), If(s.Orden = 1, 2, 1)), fe.UltimoMensajeError)
        Dim caea As String = fe.fxRespuestaCAEA

        Assert.True(fe.fxInformarCAEANoUtilizado(caea), fe.UltimoMensajeError)
        Assert.Equal("A", fe.fxRespuestaResultado)

        Assert.False(fe.fxInformarCAEANoUtilizado(caea))
        Assert.Equal("R", fe.fxRespuestaResultado)
        Assert.Equal(303, fe.UltimoNumeroError)

        Assert.False(fe.fxconsultarPtosVtaCAEANoInformados(caea))
        Assert.Equal(304, fe.UltimoNumeroError)
    End Sub

    ''' <summary>
    ''' Proxy on localhost port 9: the call fails before any reply and reports 516 with a non-empty
    ''' message.
    ''' </summary>
    <Fact>
    Public Sub fxInformarCAEANoUtilizadoPtoVta_SinConexion_DaElMensajeDelError516()
        ' A proxy on a port where nothing listens: the call fails before any answer.
        fe.ProxyHost = "localhost"
        fe.ProxyPort = 9
        fe.ProxyUserName = "usuario"
        Try
            Assert.False(fe.fxInformarCAEANoUtilizadoPtoVta("12345678901234", PtoCAEA))
        Finally
            fe.ProxyUserName = ""
        End Try
        Assert.Equal(516, fe.UltimoNumeroError)
        Assert.NotEqual("", fe.UltimoMensajeError)
    End Sub

    ''' <summary>
    ''' An adjustment needs an authorized associated voucher: pointing at ajustado + 1000 is refused
    ''' with 108, then re-pointing the same loaded voucher at ajustado is approved with a 14-digit
    ''' CAE. The refused try does not move the last number, so the loaded number is still the next
    ''' one.
    ''' </summary>
    <Fact>
    Public Sub fxAutorizarAjusteIva_ExigeElComprobanteAsociadoAutorizado()
        Dim ajustado As Integer = Autorizar()

        CargarComprobante(PtoCAE, fe.fxConsultarUltimoComprobanteAutorizado(PtoCAE, FacturaA) + 1)
        Asociar(PtoCAE, ajustado + 1000)
        Assert.False(fe.fxAutorizarAjusteIva())
        Assert.Equal(108, fe.fxErrorCode1)

        Asociar(PtoCAE, ajustado)
        Assert.True(fe.fxAutorizarAjusteIva(), fe.UltimoMensajeError & " " & fe.fxErrorMsg1)
        Assert.Equal("A", fe.fxRespuestaResultado)
        Assert.Matches("^\d{14}$", fe.fxRespuestaCAE)
    End Sub

    ''' <summary>
    ''' First informs voucher n under the session CAEA, then voucher n + 1 as an adjustment tied to
    ''' n; with last 4, voucher 5 is informed and 6 adjusts it, and the reply echoes the CAEA and 6.
    ''' </summary>
    <Fact>
    Public Sub fxInformarAjusteIvaCAEA_InformaElAjusteDeUnComprobanteCAEA()
        Assert.True(s.CAEAObtenido)
        Dim ajustado As Integer = fe.fxConsultarUltimoComprobanteAutorizado(PtoCAEA, FacturaA) + 1
        CargarComprobanteCAEA(PtoCAEA, ajustado, s.CAEA)
        Assert.True(fe.fxInformarComprobanteCAEA(), fe.UltimoMensajeError & " " & fe.fxErrorMsg1)

        CargarComprobanteCAEA(PtoCAEA, ajustado + 1, s.CAEA)
        Asociar(PtoCAEA, ajustado)
        Assert.True(fe.fxInformarAjusteIvaCAEA(), fe.UltimoMensajeError & " " & fe.fxErrorMsg1)
        Assert.Equal(s.CAEA, fe.fxRespuestaCAEA)
        Assert.Equal(ajustado + 1, fe.fxRespuestaNumeroComprobante)
    End Sub

    ''' <summary>
    ''' Each list call refills one shared list and count: 9 voucher types with code 1 first,
    ''' currencies with "DOL" as the second code of entry 1, 2 CAEA points with 3 first, and a
    ''' non-empty list of receiver VAT conditions for 6.
    ''' </summary>
    <Fact>
    Public Sub fxConsultarListas_DevuelvenLasTablasDelServicio()
        Assert.True(fe.fxConsultarTiposComprobante(), fe.UltimoMensajeError)
        Assert.Equal(9, fe.fxListaItemCantidad)
        fe.fxIndiceItem = 0
        Assert.Equal(1, fe.fxListaCodigo)
        Assert.Equal("Factura A", fe.fxListaDescripcion)

        Assert.True(fe.fxConsultarMonedas(), fe.UltimoMensajeError)
        fe.fxIndiceItem = 1
        Assert.Equal("DOL", fe.fxListaCodigo2)

        Assert.True(fe.fxConsultarPuntosVentaCAEA(), fe.UltimoMensajeError)
        Assert.Equal(2, fe.fxListaItemCantidad)
        fe.fxIndiceItem = 0
        Assert.Equal(PtoCAEA, fe.fxListaCodigo)

        Assert.True(fe.fxConsultarCondicionIvaReceptor(6), fe.UltimoMensajeError)
        Assert.True(fe.fxListaItemCantidad > 0)
    End Sub

    ''' <summary>
    ''' A fresh GUID file name in the temp folder; ArchivoXMLRecibido is cleared in Finally so later
    ''' calls on the shared object stop writing there, and the file is read after that.
    ''' </summary>
    <Fact>
    Public Sub fxConsultarTipoActividad_GuardaLasActividadesEnElArchivoRecibido()
        ' The activities come back in the list and in the received XML file.
        Dim archivo As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".xml")
        fe.ArchivoXMLRecibido = archivo
        Try
            Assert.True(fe.fxConsultarTipoActividad(), fe.UltimoMensajeError)
        Finally
            fe.ArchivoXMLRecibido = ""
        End Try
        Assert.Contains("<codigo>620100</codigo>", File.ReadAllText(archivo))
        Assert.True(fe.fxListaItemCantidad > 0)
        fe.fxIndiceItem = 0
        Assert.Equal(620100, fe.fxListaCodigo)
    End Sub

    <Fact>
    Public Sub fxConsultarCotizacion_DevuelveLaDeLaMonedaYSinMonedaDaError()
        ' The quote comes back as a string and CDec turns it into 1050.5; an unknown currency
        ' returns "0" with one error, code 105.
        Assert.Equal(1050.5D, CDec(fe.fxConsultarCotizacion("DOL", Date.Today.ToString("yyyyMMdd"))))

        Assert.Equal("0", fe.fxConsultarCotizacion("XXX", Date.Today.ToString("yyyyMMdd")))
        Assert.Equal(1, fe.fxErrorItemCantidad)
        Assert.Equal(105, fe.fxErrorCode1)
    End Sub

    <Fact>
    Public Sub fxDummy_InformaLosServidores()
        Assert.True(fe.fxDummy(), fe.UltimoMensajeError)
        Assert.Equal("OK", fe.fxRespuestaDummyAuthServer)
    End Sub

End Class
