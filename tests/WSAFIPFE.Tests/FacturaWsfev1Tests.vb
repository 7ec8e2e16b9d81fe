Imports WSAFIPFE

' Electronic invoice v1 (wsfev1) beyond authorizing: looking an invoice up, the lists, exchange
' rates, the service check and batch sizes; and the anticipated CAE (CAEA): request, lookup,
' informing invoices and informing no activity. Through the real Factura class against the
' stand-in, with one session (one login ticket) for the whole class. Each test uses its own point
' of sale, so the numbers of one never follow on from another's.
Public Class FacturaWsfev1Tests
    Implements IClassFixture(Of FacturaWsfev1Tests.Sesion)

    Public Class Sesion
        ''' <summary>
        ''' One Factura and one wsfev1 ticket shared by every test in the class. Each test writes to
        ''' it through its own point of sale, from 11 to 24.
        ''' </summary>
        Public ReadOnly Fe As Factura = Certificados.FacturaEnTest()
        Public ReadOnly TicketObtenido As Boolean = Fe.f1ObtenerTicketAcceso()
    End Class

    Private ReadOnly fe As Factura

    ''' <summary>
    ''' Every test stops here if the shared login failed, with the library's error message.
    ''' </summary>
    Public Sub New(sesion As Sesion)
        Assert.True(sesion.TicketObtenido, sesion.Fe.UltimoMensajeError)
        fe = sesion.Fe
    End Sub

    ''' <summary>
    ''' Today in yyyyMMdd form. It is used for voucher dates, the associated period and the expected
    ''' exchange-rate date.
    ''' </summary>
    Private Shared ReadOnly Property Hoy As String
        Get
            Return Date.Today.ToString("yyyyMMdd")
        End Get
    End Property

    ''' <summary>
    ''' Loads one type 6 voucher for 121 (100 net, 21 VAT, one VAT item) at the given point of sale
    ''' and number. Passing number 0 clears out the number of an earlier load.
    ''' </summary>
    Private Sub CargarFactura(ptoVta As Integer, numero As Integer)
        fe.F1CabeceraCantReg = 1
        fe.F1CabeceraPtoVta = ptoVta
        fe.F1CabeceraCbteTipo = 6
        ' Two indexes: f1Indice selects the voucher detail and f1IndiceItem the VAT item within
        ' it. Both are reset to 0 before loading.
        fe.f1Indice = 0
        fe.f1IndiceItem = 0
        fe.F1DetalleConcepto = 1
        fe.F1DetalleDocTipo = 99
        fe.F1DetalleDocNro = "0"
        fe.F1DetalleCbteDesde = numero
        fe.F1DetalleCbteHasta = numero
        fe.F1DetalleCbteFch = Hoy
        fe.F1DetalleImpTotal = 121
        fe.F1DetalleImpNeto = 100
        fe.F1DetalleImpIva = 21
        fe.F1DetalleMonId = "PES"
        fe.F1DetalleMonCotiz = 1
        fe.F1DetalleCondicionIvaReceptor = 5
        fe.F1DetalleIvaItemCantidad = 1
        fe.F1DetalleIvaId = 5
        fe.F1DetalleIvaBaseImp = 100
        fe.F1DetalleIvaImporte = 21
    End Sub

    ' ---- Looking an invoice up ---------------------------------------------------------------

    <Fact>
    Public Sub F1CompConsultar_DevuelveElComprobanteAutorizado()
        Dim numero As Integer = fe.F1CompUltimoAutorizado(11, 6) + 1
        CargarFactura(11, numero)
        Assert.True(fe.F1CAESolicitar(), fe.UltimoMensajeError)
        fe.f1Indice = 0
        Dim cae As String = fe.F1RespuestaDetalleCae

        ' Reloads with number 0, so the asserts on F1DetalleCbteHasta and F1DetalleImpTotal below
        ' can pass only if F1CompConsultar filled them from the response.
        CargarFactura(11, 0)
        Assert.True(fe.F1CompConsultar(11, 6, numero), fe.UltimoMensajeError)
        fe.f1Indice = 0
        Assert.Equal("A", fe.F1RespuestaResultado)
        Assert.Equal(cae, fe.F1RespuestaDetalleCae)
        Assert.Equal("CAE", fe.F1RespuestaDetalleEmisionTipo)
        ' Code "E" is expected for a CAE voucher. The CAEA test expects "A" for the same property.
        Assert.Equal("E", fe.F1Detalleqrtipocodigo)
        Assert.Equal(numero, fe.F1RespuestaDetalleCbteDesde)
        Assert.Equal(numero, fe.F1DetalleCbteHasta)
        Assert.Equal(121.0, fe.F1DetalleImpTotal)
        Assert.Equal(1, fe.F1DetalleIvaItemCantidad)
        fe.f1IndiceItem = 0
        Assert.Equal(5, fe.F1DetalleIvaId)
    End Sub

    <Fact>
    Public Sub F1CompConsultarST_BuscaElNumeroDeLaCabeceraYElDetalle()
        Dim numero As Integer = fe.F1CompUltimoAutorizado(12, 6) + 1
        CargarFactura(12, numero)
        Assert.True(fe.F1CAESolicitar(), fe.UltimoMensajeError)
        fe.f1Indice = 0
        Dim cae As String = fe.F1RespuestaDetalleCae

        ' F1CompConsultarST takes no arguments and, as its name says, looks up the voucher from
        ' the header and detail left by CargarFactura(12, numero). F1CompConsultarS takes the
        ' number as text.
        Assert.True(fe.F1CompConsultarST(), fe.UltimoMensajeError)
        Assert.Equal(cae, fe.F1RespuestaDetalleCae)
        Assert.True(fe.F1CompConsultarS(12, 6, numero.ToString()), fe.UltimoMensajeError)
        Assert.Equal(cae, fe.F1RespuestaDetalleCae)
    End Sub

    <Fact>
    Public Sub F1CompConsultar_NumeroNoEmitido_DevuelveFalsoConElErrorDelServicio()
        ' Asks for a number five past the last authorized one, so it was never issued. The call is
        ' expected to return False with 602 and no records.
        Assert.False(fe.F1CompConsultar(13, 6, fe.F1CompUltimoAutorizado(13, 6) + 5))
        Assert.Equal(602, fe.f1ErrorCode1)
        Assert.Equal(0, fe.F1RespuestaCantidadReg)
    End Sub

    <Fact>
    Public Sub F1CompConsultar_SinTicket_NoConsultaYDaError15()
        ' FacturaEnTest without a ticket call fails with error 15, and nothing is sent.
        Dim sinTicket As Factura = Certificados.FacturaEnTest()

        Assert.False(sinTicket.F1CompConsultar(1, 6, 1))
        Assert.Equal(15, sinTicket.UltimoNumeroError)
    End Sub

    ' ---- Records per request and batches -----------------------------------------------------

    <Fact>
    Public Sub F1CompTotXRequest_DevuelveElMaximoDeRegistros()
        ' The service is expected to allow 250 records per request, with no error.
        Assert.Equal(250, fe.F1CompTotXRequest())
        Assert.Equal(0, fe.UltimoNumeroError)
    End Sub

    <Fact>
    Public Sub f1ExtenderLote_PermiteMasAlicuotasQueElLimiteInicial()
        Dim numero As Integer = fe.F1CompUltimoAutorizado(14, 6) + 1
        CargarFactura(14, numero)
        ' Sets a limit of 12 and extends the batch, then loads 12 VAT items on voucher 0. Each
        ' item is 100/12 base and 21/12 tax, so they add up to the 100 net and 21 VAT that
        ' CargarFactura set.
        fe.F1LimiteLote = 12
        Assert.True(fe.f1ExtenderLote(0))
        fe.f1Indice = 0
        fe.F1DetalleIvaItemCantidad = 12
        For i As Integer = 0 To 11
            fe.f1IndiceItem = i
            fe.F1DetalleIvaId = 5
            fe.F1DetalleIvaBaseImp = 100 / 12
            fe.F1DetalleIvaImporte = 21 / 12
        Next

        Assert.True(fe.F1CAESolicitar(), fe.UltimoMensajeError)
        ' Reading the voucher back must show all 12 VAT items.
        Assert.True(fe.F1CompConsultar(14, 6, numero), fe.UltimoMensajeError)
        fe.f1Indice = 0
        Assert.Equal(12, fe.F1DetalleIvaItemCantidad)
    End Sub

    <Fact>
    Public Sub F1CAESolicitar_PeriodoAsocSoloConFechaHasta_LaEnvia()
        ' A unique temporary path for the sent XML, so runs do not overwrite each other's file.
        Dim enviado As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".xml")
        CargarFactura(15, fe.F1CompUltimoAutorizado(15, 6) + 1)
        ' Only the end date of the associated period is set. The regex checks that PeriodoAsoc
        ' holds just FchHasta, with any whitespace between the tags.
        fe.F1DetallePeriodoAsocFchHasta = Hoy
        fe.ArchivoXMLEnviado = enviado
        Try
            ' The result is not asserted; only the XML written to ArchivoXMLEnviado is checked.
            fe.F1CAESolicitar()
            Assert.Matches("<PeriodoAsoc>\s*<FchHasta>" & Hoy & "</FchHasta>\s*</PeriodoAsoc>", File.ReadAllText(enviado))
        Finally
            ' Clears the file path and the period so later tests on the shared Factura neither
            ' write the file nor send the period.
            fe.ArchivoXMLEnviado = ""
            fe.F1DetallePeriodoAsocFchHasta = ""
        End Try
    End Sub

    ' ---- Lists, exchange rate and service check ----------------------------------------------

    <Fact>
    Public Sub f1ParamGet_CarganLasListasDelServicio()
        ' Each f1ParamGet* call fills its own list. Items are read one by one by setting
        ' f1IndiceItem, up to the matching ItemCantidad.
        Assert.True(fe.f1ParamGetTiposCbte(), fe.UltimoMensajeError)
        Assert.True(fe.f1TiposCbteItemCantidad > 0)
        Dim tipos As New List(Of Integer)
        For i As Integer = 0 To fe.f1TiposCbteItemCantidad - 1
            fe.f1IndiceItem = i
            tipos.Add(fe.f1TiposCbte_Id)
        Next
        Assert.Contains(6, tipos)

        Assert.True(fe.f1ParamGetTiposMoneda(), fe.UltimoMensajeError)
        Dim monedas As New List(Of String)
        For i As Integer = 0 To fe.f1TiposMonedaItemCantidad - 1
            fe.f1IndiceItem = i
            monedas.Add(fe.f1TiposMoneda_Id)
        Next
        Assert.Contains("DOL", monedas)

        Assert.True(fe.f1ParamGetTiposIva(), fe.UltimoMensajeError)
        Assert.True(fe.f1TiposIvaItemCantidad > 0)
        Assert.True(fe.f1ParamGetTiposDoc(), fe.UltimoMensajeError)
        Assert.True(fe.f1TiposDocItemCantidad > 0)
        Assert.True(fe.f1ParamGetTiposConcepto(), fe.UltimoMensajeError)
        Assert.Equal(3, fe.f1TiposConceptoItemCantidad)
        Assert.True(fe.f1ParamGetTiposTributo(), fe.UltimoMensajeError)
        Assert.True(fe.f1TiposTributoItemCantidad > 0)
        Assert.True(fe.f1ParamGetTiposOpcional(), fe.UltimoMensajeError)
        Assert.True(fe.f1TiposOpcionalItemCantidad > 0)
        Assert.True(fe.f1ParamGetPtosVenta(), fe.UltimoMensajeError)
        Assert.True(fe.f1PtosVentaItemCantidad > 0)
        Assert.True(fe.f1ParamgetActividades(), fe.UltimoMensajeError)
        Assert.True(fe.f1TiposActividadItemCantidad > 0)
        Assert.True(fe.f1ParamGetTiposPaises(), fe.UltimoMensajeError)
        Assert.True(fe.f1TiposOpcionalItemCantidad > 0)
        ' After every list call, no error number is expected.
        Assert.Equal(0, fe.UltimoNumeroError)
    End Sub

    <Fact>
    Public Sub f1ParamGetCondicionIva_FiltraPorClaseDeComprobante()
        ' An empty class returns all VAT conditions, giving the count the filtered list is
        ' compared against.
        Assert.True(fe.f1ParamGetCondicionIva(""), fe.UltimoMensajeError)
        Dim todas As Integer = fe.f1CondicionivaItemCantidad

        ' Class "A" must return only entries whose class contains "A". These must include 1,
        ' exclude 5 and be fewer than the full list.
        Assert.True(fe.f1ParamGetCondicionIva("A"), fe.UltimoMensajeError)
        Dim claseA As New List(Of Integer)
        For i As Integer = 0 To fe.f1CondicionivaItemCantidad - 1
            fe.f1IndiceItem = i
            claseA.Add(fe.f1CondicionIvaid)
            Assert.Contains("A", fe.f1CondicionClase)
        Next
        Assert.Contains(1, claseA)
        Assert.DoesNotContain(5, claseA)
        Assert.True(claseA.Count < todas)
    End Sub

    <Fact>
    Public Sub f1ParamGet_SinTicket_DevuelveFalso()
        ' A Factura without a ticket returns False and leaves the list empty.
        Dim sinTicket As Factura = Certificados.FacturaEnTest()

        Assert.False(sinTicket.f1ParamGetTiposCbte())
        Assert.Equal(0, sinTicket.f1TiposCbteItemCantidad)
    End Sub

    <Fact>
    Public Sub f1ParamGet_FirmaAjena_DejaElErrorDelServicio()
        ' The signature is saved and restored in Finally because the Factura is shared.
        Dim sign As String = fe.f1sign
        Try
            ' With a bad signature each list call still returns True. The list is empty and error
            ' 600 is recorded.
            fe.f1sign = "x"
            Assert.True(fe.f1ParamGetTiposCbte(), fe.UltimoMensajeError)
            Assert.Equal(0, fe.f1TiposCbteItemCantidad)
            Assert.Equal(600, fe.UltimoNumeroError)
            ' Each AddressOf binds a list method to the shared fe, so the loop calls seven more
            ' list readers against the same bad signature.
            For Each leer As Func(Of Boolean) In New Func(Of Boolean)() {AddressOf fe.f1ParamGetTiposMoneda, AddressOf fe.f1ParamGetTiposIva,
                    AddressOf fe.f1ParamGetTiposDoc, AddressOf fe.f1ParamGetTiposConcepto, AddressOf fe.f1ParamGetTiposTributo,
                    AddressOf fe.f1ParamGetTiposOpcional, AddressOf fe.f1ParamGetTiposPaises}
                Assert.True(leer(), fe.UltimoMensajeError)
                Assert.Equal(600, fe.UltimoNumeroError)
            Next
        Finally
            fe.f1sign = sign
        End Try
    End Sub

    <Fact>
    Public Sub F1ParamGetCotizacion_DevuelveLaCotizacionDeLaMoneda()
        ' F1ParamGetCotizacion returns the rate and fills the currency id and rate date. With no
        ' date given, the date is expected to be today.
        Assert.Equal(1050.5, fe.F1ParamGetCotizacion("DOL"))
        Assert.Equal("DOL", fe.f1RespuestaMonedaId)
        Assert.Equal(Hoy, fe.f1RespuestaMonedaFchCotiz)

        ' F1ParamGetCotizacion2 takes a currency code and a date, and the response is expected to
        ' echo that date.
        Assert.Equal(1130.25, fe.F1ParamGetCotizacion2("060", "20240115"))
        Assert.Equal("20240115", fe.f1RespuestaMonedaFchCotiz)
    End Sub

    <Fact>
    Public Sub F1ParamGetCotizacion2_MonedaDesconocida_DevuelveCeroYError()
        ' An unknown currency returns 0. Two separate error fields are set: UltimoNumeroError 101
        ' and the service code 602 in f1ErrorCode1.
        Assert.Equal(0.0, fe.F1ParamGetCotizacion2("XXX", Hoy))
        Assert.Equal(101, fe.UltimoNumeroError)
        Assert.Equal(602, fe.f1ErrorCode1)
    End Sub

    <Fact>
    Public Sub f1Dummy_InformaElEstadoDeLosServidores()
        ' Built without a ticket, because f1Dummy is expected to work without one and to report
        ' all three servers.
        Dim sinTicket As New Factura
        sinTicket.iniciar(Factura.modoFiscal.Test, Certificados.Cuit, "", "")

        Assert.True(sinTicket.f1Dummy(), sinTicket.UltimoMensajeError)
        Assert.Equal("OK", sinTicket.f1RespuetaDummyAppServer)
        Assert.Equal("OK", sinTicket.f1RespuestaDummyDbServer)
        Assert.Equal("OK", sinTicket.f1RespuestaDummyAuthServer)
    End Sub

    ' ---- Anticipated CAE (CAEA) --------------------------------------------------------------

    Private Shared ReadOnly Property Periodo As Integer
        Get
            ' The period is the current year and month as an integer in yyyyMM form.
            Return CInt(Date.Today.ToString("yyyyMM"))
        End Get
    End Property

    Private Shared ReadOnly Property Orden As Integer
        Get
            ' Days 1 to 15 are fortnight 1 and the rest fortnight 2. This matches the start day
            ' "01" or "16" expected in FchVigDesde.
            Return If(Date.Today.Day <= 15, 1, 2)
        End Get
    End Property

    ''' <summary>
    ''' Requests the CAEA for the current fortnight. Because a repeat request returns the code
    ''' already granted, several tests can call this in the same run.
    ''' </summary>
    Private Function Caea() As String
        Assert.True(fe.F1CAEASolicitar(Periodo, Orden), fe.UltimoMensajeError)
        Return fe.f1RespuestaCAEA
    End Function

    <Fact>
    Public Sub F1CAEASolicitar_OtorgaElCAEADeLaQuincenaYSiYaExisteLoConsulta()
        Assert.True(fe.F1CAEASolicitar(Periodo, Orden), fe.UltimoMensajeError)
        Dim codigo As String = fe.f1RespuestaCAEA
        Assert.Matches("^\d{14}$", codigo)
        Assert.Equal(Periodo, fe.f1RespuestaCAEAPeriodo)
        Assert.Equal(Orden, fe.f1RespuestaCAEAOrden)
        Assert.Equal(Date.Today.ToString("yyyyMM") & If(Orden = 1, "01", "16"), fe.f1RespuestaCAEAFchVigDesde)

        ' The same fortnight again: the service refuses (15008) and the library looks the granted
        ' one up instead.
        Assert.True(fe.F1CAEASolicitar(Periodo, Orden), fe.UltimoMensajeError)
        Assert.Equal(codigo, fe.f1RespuestaCAEA)
        ' The service's refusal of the repeat request is not left behind as error items.
        Assert.Equal(0, fe.f1ErrorItemCantidad)

        Assert.True(fe.F1CAEAConsultar(Periodo, Orden), fe.UltimoMensajeError)
        Assert.Equal(codigo, fe.f1RespuestaCAEA)
    End Sub

    <Fact>
    Public Sub F1CAEAConsultar_NoOtorgado_DevuelveFalso()
        ' A fortnight that was never granted returns False with an empty CAEA and code 602.
        Assert.False(fe.F1CAEAConsultar(209912, 2))
        Assert.Equal("", fe.f1RespuestaCAEA)
        Assert.Equal(602, fe.f1ErrorCode1)
    End Sub

    <Fact>
    Public Sub F1CAEARegInformativo_InformaElComprobanteConElCAEA()
        ' The voucher carries the CAEA in F1DetalleCAEA instead of asking for a CAE, on point of
        ' sale 21.
        Dim codigo As String = Caea()
        Dim numero As Integer = fe.F1CompUltimoAutorizado(21, 6) + 1
        CargarFactura(21, numero)
        fe.F1DetalleCAEA = codigo

        Assert.True(fe.F1CAEARegInformativo(), fe.UltimoMensajeError)
        fe.f1Indice = 0
        Assert.Equal("A", fe.F1RespuestaResultado)
        Assert.Equal("A", fe.F1RespuestaDetalleResultado)
        Assert.Equal(codigo, fe.F1RespuestaDetalleCAEA)
        ' Informing the voucher advances the last authorized number to it.
        Assert.Equal(numero, fe.F1CompUltimoAutorizado(21, 6))

        Assert.True(fe.F1CompConsultar(21, 6, numero), fe.UltimoMensajeError)
        fe.f1Indice = 0
        ' Looking the voucher up shows it was issued under a CAEA, with code "A".
        Assert.Equal("CAEA", fe.F1RespuestaDetalleEmisionTipo)
        Assert.Equal(codigo, fe.F1RespuestaDetalleCAEA)
        Assert.Equal("A", fe.F1Detalleqrtipocodigo)
    End Sub

    <Fact>
    Public Sub F1CAEARegInformativo_CAEANoOtorgado_SeRechaza()
        Caea()
        CargarFactura(22, fe.F1CompUltimoAutorizado(22, 6) + 1)
        ' Informs the voucher with a code that was not granted. The call's result is not asserted;
        ' only the detail result "R" and observation 1502 are checked.
        fe.F1DetalleCAEA = "12345678901234"

        fe.F1CAEARegInformativo()
        fe.f1Indice = 0
        Assert.Equal("R", fe.F1RespuestaDetalleResultado)
        Assert.Equal(1502, CInt(fe.F1RespuestaDetalleObservacionCode))
    End Sub

    <Fact>
    Public Sub F1CAEASinMovimiento_InformaYConsultaElPuntoDeVentaSinComprobantes()
        Dim codigo As String = Caea()

        ' Informs that point of sale 23 issued nothing under this CAEA. The lookup is then
        ' expected to list exactly that one point of sale.
        Assert.True(fe.F1CAEASinMovimientoInformar(23, codigo), fe.UltimoMensajeError)
        Assert.Equal("A", fe.F1RespuestaResultado)

        Assert.True(fe.F1CAEASinMovimientoConsultar(codigo, 23), fe.UltimoMensajeError)
        Assert.Equal(1, fe.F1RespuestaCAEAItemCantidad)
        fe.f1IndiceItem = 0
        Assert.Equal(codigo, fe.F1RespuestaDetalleCAEACAEA)
        Assert.Equal(23, fe.F1RespuestaDetalleCAEAPtoVta)

        ' The same point of sale again is refused, and the call still returns True.
        Assert.True(fe.F1CAEASinMovimientoInformar(23, codigo))
        Assert.Equal("R", fe.F1RespuestaResultado)
        ' The refusal is expected to record code 1502 in f1ErrorCode1.
        Assert.Equal(1502, fe.f1ErrorCode1)
    End Sub

    <Fact>
    Public Sub F1CAEASinMovimientoConsultar_SinInformes_DevuelveFalso()
        Dim codigo As String = Caea()

        ' Point of sale 24 was never informed, so the lookup returns False with no items and code
        ' 602.
        Assert.False(fe.F1CAEASinMovimientoConsultar(codigo, 24))
        Assert.Equal(0, fe.F1RespuestaCAEAItemCantidad)
        Assert.Equal(602, fe.f1ErrorCode1)
    End Sub

End Class
