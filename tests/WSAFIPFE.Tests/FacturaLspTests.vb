Imports WSAFIPFE

' Livestock settlement (wslsp) through the real Factura class against the stand-in
' (stubs/server/Wslsp.cs): settle, adjust (a poultry settlement too), query by number, last number
' and a code list.
Public Class FacturaLspTests
    Implements IClassFixture(Of FacturaLspTests.Sesion)

    ''' <summary>
    ''' Point of sale and settlement type for every settlement in this class; the next number is
    ''' always read from the service for this pair.
    ''' </summary>
    Private Const PtoVta As Integer = 3
    Private Const Tipo As Integer = 186

    ' One session a run: the login service gives one ticket per certificate and service.
    Public Class Sesion
        Public ReadOnly Fe As Factura = Certificados.FacturaEnTest()
        Public ReadOnly TicketObtenido As Boolean = Fe.lspObtenerTicketAcceso()
    End Class

    ''' <summary>
    ''' The shared fixture, so state loaded or read by one test stays on the same Factura for the
    ''' next.
    ''' </summary>
    Private ReadOnly s As Sesion

    Public Sub New(sesion As Sesion)
        s = sesion
    End Sub

    ''' <summary>
    ''' Loads one request property on the shared Factura and fails the test at once if the load is
    ''' refused. The failure shows UltimoMensajeError.
    ''' </summary>
    Private Sub Cargar(cTexto As String, cValor As String, Optional nIndice As Integer = 0)
        Assert.True(s.Fe.lspCargarPropiedad(cTexto, cValor, nIndice, 0), s.Fe.UltimoMensajeError)
    End Sub

    ' A direct purchase of 4500 kg at 1250.50 with 10.5% VAT, less a 2000 commission with 21% VAT.
    Private Sub CargarLiquidacion(numero As Long)
        Dim hoy As String = Date.Today.ToString("yyyyMMdd")
        ' LIMPIAR goes first because the same Factura serves every test in the class.
        Cargar("LIMPIAR", "")
        Cargar("codOperacion", "1")
        Cargar("emisor.puntoVenta", PtoVta.ToString)
        Cargar("emisor.tipoComprobante", Tipo.ToString)
        Cargar("emisor.nroComprobante", numero.ToString)
        Cargar("emisor.codCaracter", "3")
        Cargar("emisor.fechaInicioActividades", "20100301")
        Cargar("emisor.iibb", "901-123456-7")
        Cargar("receptor.codCaracter", "1")
        Cargar("receptor.operador.cuit", "20222222223")
        Cargar("datosLiquidacion.fechaComprobante", hoy)
        Cargar("datosLiquidacion.fechaOperacion", hoy)
        Cargar("datosLiquidacion.lugarRealizacion", "Canuelas")
        Cargar("datosLiquidacion.codMotivo", "1")
        ' itemcantidad is loaded before the item's fields, as the count of entries the indexed
        ' fields fill.
        Cargar("itemDetalleLiquidacion.itemcantidad", "1")
        Cargar("itemDetalleLiquidacion.codCategoria", "1")
        Cargar("itemDetalleLiquidacion.tipoLiquidacion", "1")
        Cargar("itemDetalleLiquidacion.cantidad", "4500")
        Cargar("itemDetalleLiquidacion.precioUnitario", "1250.50")
        Cargar("itemDetalleLiquidacion.alicuotaIVA", "10.5")
        ' A "T" on each ...Specified entry goes with an optional number, and each optional number
        ' loaded here has one.
        Cargar("itemDetalleLiquidacion.alicuotaIVASpecified", "T")
        Cargar("gasto.itemcantidad", "1")
        Cargar("gasto.codGasto", "1")
        Cargar("gasto.descripcion", "Comision")
        Cargar("gasto.importe", "2000")
        Cargar("gasto.importeSpecified", "T")
        Cargar("gasto.alicuotaIVA", "21")
        Cargar("gasto.alicuotaIVASpecified", "T")
    End Sub

    ''' <summary>
    ''' Reads a field from the stored response of the method named in cMetodo, so results of
    ''' different calls can be read side by side.
    ''' </summary>
    Private Function Leer(cMetodo As String, cTexto As String, Optional nIndice As Integer = 0) As String
        Return s.Fe.lspLeerPropiedad(cMetodo, cTexto, "", nIndice, 0)
    End Function

    ''' <summary>
    ''' Settles the next number in the series and asserts that the service reported no errors. It
    ''' returns that number for the caller's queries.
    ''' </summary>
    Private Function Generar() As Long
        ' lspconsultarUltimoNro returns the number as a string, so CLng is needed before adding
        ' one.
        Dim numero As Long = CLng(s.Fe.lspconsultarUltimoNro(PtoVta, Tipo)) + 1
        CargarLiquidacion(numero)
        Assert.True(s.Fe.lspGenerarLiquidacion(), s.Fe.UltimoMensajeError)
        Assert.Equal(0, s.Fe.lspErrorItemCantidad)
        Return numero
    End Function

    <Fact>
    Public Sub lspGenerarLiquidacion_AutorizaYTotaliza_YSeConsultaPorNumero()
        Assert.True(s.TicketObtenido, s.Fe.UltimoMensajeError)
        Dim numero As Long = Generar()

        Dim cae As String = Leer("lspGenerarLiquidacion", "cabecera.cae")
        Assert.Matches("^\d{14}$", cae)
        Assert.Equal(5627250D, CDec(Leer("lspGenerarLiquidacion", "resumenTotales.importeBruto")))
        Assert.Equal(590861.25D, CDec(Leer("lspGenerarLiquidacion", "resumenTotales.importeIVASobreBruto")))
        Assert.Equal(6215691.25D, CDec(Leer("lspGenerarLiquidacion", "resumenTotales.importeTotalNeto")))
        ' After a successful settlement the last number is the one just used.
        Assert.Equal(numero.ToString, s.Fe.lspconsultarUltimoNro(PtoVta, Tipo))

        Assert.True(s.Fe.lspconsultarLiquidacionPorNroComprobante(PtoVta, Tipo, numero.ToString), s.Fe.UltimoMensajeError)
        Assert.Equal(cae, Leer("lspconsultarLiquidacionPorNroComprobante", "cabecera.cae"))
        Assert.Equal("20222222223", Leer("lspconsultarLiquidacionPorNroComprobante", "receptor.cuit"))
        Assert.Equal("1", Leer("lspconsultarLiquidacionPorNroComprobante", "itemDetalleLiquidacion.itemcantidad"))
    End Sub

    <Fact>
    Public Sub lspGenerarLiquidacion_NumeroQueNoSigue_DevuelveElErrorDelServicio()
        Assert.True(s.TicketObtenido, s.Fe.UltimoMensajeError)
        Dim ultimo As Long = CLng(s.Fe.lspconsultarUltimoNro(PtoVta, Tipo))
        CargarLiquidacion(ultimo + 5)

        ' Generation still returns True when the service rejects the number. The rejection is only
        ' visible through the error list.
        Assert.True(s.Fe.lspGenerarLiquidacion())
        ' IndiceItem selects which error lspErrorCodigo reads; 0 is the first and only one here.
        s.Fe.IndiceItem = 0
        Assert.Equal(1, s.Fe.lspErrorItemCantidad)
        Assert.Equal("2003", s.Fe.lspErrorCodigo)
        ' The rejected settlement leaves the series' last number unchanged.
        Assert.Equal(ultimo.ToString, s.Fe.lspconsultarUltimoNro(PtoVta, Tipo))
    End Sub

    <Fact>
    Public Sub lspconsultarLiquidacionPorNroComprobante_Inexistente_CuentaSoloSusErrores()
        Assert.True(s.TicketObtenido, s.Fe.UltimoMensajeError)
        ' Number 0 and type 1 make the generation fail with more than one error. This leaves a
        ' longer error list behind for the query below.
        CargarLiquidacion(0)
        Cargar("emisor.tipoComprobante", "1")
        s.Fe.lspGenerarLiquidacion()
        Assert.True(s.Fe.lspErrorItemCantidad > 1)

        ' The query of a missing number returns True but brings exactly one error, 2030. So the
        ' count reflects only this call and not the earlier generation.
        Assert.True(s.Fe.lspconsultarLiquidacionPorNroComprobante(PtoVta, Tipo, "999999"))
        s.Fe.IndiceItem = 0
        Assert.Equal(1, s.Fe.lspErrorItemCantidad)
        Assert.Equal("2030", s.Fe.lspErrorCodigo)

        ' The poultry query too, called twice.
        s.Fe.lspconsultarLiquidacionPorNroComprobanteAvicola(PtoVta, 192, "999999")
        Assert.True(s.Fe.lspconsultarLiquidacionPorNroComprobanteAvicola(PtoVta, 192, "999999"))
        Assert.Equal(1, s.Fe.lspErrorItemCantidad)
    End Sub

    <Fact>
    Public Sub lspAjustarLiquidacion_CreditoDeUnItem_SeNumeraEnSuTipo()
        Assert.True(s.TicketObtenido, s.Fe.UltimoMensajeError)
        Dim numero As Long = Generar()
        ' Adjustments are numbered in their own series, type 187, separately from settlements of
        ' type 186.
        Dim ajuste As Long = CLng(s.Fe.lspconsultarUltimoNro(PtoVta, 187)) + 1

        Assert.True(s.Fe.lspCargarPropiedadAjuste("LIMPIAR", "", 0, 0))
        Assert.True(s.Fe.lspCargarPropiedadAjuste("tipoAjuste", "C", 0, 0))
        Assert.True(s.Fe.lspCargarPropiedadAjuste("fechaComprobante", Date.Today.ToString("yyyyMMdd"), 0, 0))
        Assert.True(s.Fe.lspCargarPropiedadAjuste("emisor.puntoVenta", PtoVta.ToString, 0, 0))
        Assert.True(s.Fe.lspCargarPropiedadAjuste("emisor.nroComprobante", ajuste.ToString, 0, 0))
        Assert.True(s.Fe.lspCargarPropiedadAjuste("emisor.comprobanteAAjustar.tipoComprobante", Tipo.ToString, 0, 0))
        Assert.True(s.Fe.lspCargarPropiedadAjuste("emisor.comprobanteAAjustar.puntoVenta", PtoVta.ToString, 0, 0))
        ' The adjustment points at the settlement just generated by type, point of sale and
        ' number.
        Assert.True(s.Fe.lspCargarPropiedadAjuste("emisor.comprobanteAAjustar.nroComprobante", numero.ToString, 0, 0))
        Assert.True(s.Fe.lspCargarPropiedadAjuste("itemDetalleAjusteLiquidacion.itemcantidad", "1", 0, 0))
        ' nroItemAjustar 1 names the first item of that settlement.
        Assert.True(s.Fe.lspCargarPropiedadAjuste("itemDetalleAjusteLiquidacion.nroItemAjustar", "1", 0, 0))
        Assert.True(s.Fe.lspCargarPropiedadAjuste("itemDetalleAjusteLiquidacion.ajusteMonetario.precioUnitario", "50", 0, 0), s.Fe.UltimoMensajeError)

        Assert.True(s.Fe.lspAjustarLiquidacion(), s.Fe.UltimoMensajeError)
        Assert.Equal(0, s.Fe.lspErrorItemCantidad)
        Assert.Matches("^\d{14}$", Leer("lspAjustarLiquidacion", "cabecera.cae"))
        ' The response carries type 187 although only the adjusted settlement's type, 186, was
        ' loaded.
        Assert.Equal("187", Leer("lspAjustarLiquidacion", "emisor.tipoComprobante"))
        ' 50 a unit over the 4500 kg of the adjusted item gives 225000.
        Assert.Equal(225000D, CDec(Leer("lspAjustarLiquidacion", "resumenTotales.importeBruto")))
        Assert.Equal(ajuste.ToString, s.Fe.lspconsultarUltimoNro(PtoVta, 187))
    End Sub

    <Fact>
    Public Sub lspGenerarLiquidacionAvicola_AutorizaYSeConsultaPorNumero()
        Assert.True(s.TicketObtenido, s.Fe.UltimoMensajeError)
        ' Poultry settlements are numbered in series 192.
        Dim numero As Long = CLng(s.Fe.lspconsultarUltimoNro(PtoVta, 192)) + 1
        Dim hoy As String = Date.Today.ToString("yyyyMMdd")
        Dim fe As Factura = s.Fe
        ' Each pair is a property and its value, loaded in order with LIMPIAR first. The failure
        ' message names the property that was refused.
        For Each p As String() In {
                New String() {"LIMPIAR", ""}, New String() {"codOperacion", "1"},
                New String() {"emisor.puntoVenta", PtoVta.ToString}, New String() {"emisor.tipoComprobante", "192"},
                New String() {"emisor.nroComprobante", numero.ToString}, New String() {"emisor.codCaracter", "5"},
                New String() {"emisor.fechaInicioActividades", "20100301"},
                New String() {"receptor.codCaracter", "1"}, New String() {"receptor.tipoDoc", "80"},
                New String() {"receptor.nroDoc", "20222222223"}, New String() {"receptor.nombreApellido", "Granja Sur"},
                New String() {"datosLiquidacion.fechaComprobante", hoy}, New String() {"datosLiquidacion.fechaOperacion", hoy},
                New String() {"datosLiquidacion.codMotivo", "1"},
                New String() {"dte.itemcantidad", "1"}, New String() {"dte.nroDTE", "123456789"},
                New String() {"itemDetalleLiquidacion.itemcantidad", "1"},
                New String() {"itemDetalleLiquidacion.tipoLiquidacion", "1"},
                New String() {"itemDetalleLiquidacion.cantidad", "12000"},
                New String() {"itemDetalleLiquidacion.precioUnitario", "980"},
                New String() {"itemDetalleLiquidacion.alicuotaIVA", "10.5"},
                New String() {"itemDetalleLiquidacion.alicuotaIVASpecified", "T"}}
            Assert.True(fe.lspCargarPropiedadAvicola(p(0), p(1), 0, 0), p(0) & ": " & fe.UltimoMensajeError)
        Next

        Assert.True(fe.lspGenerarLiquidacionAvicola(), fe.UltimoMensajeError)
        Assert.Equal(0, fe.lspErrorItemCantidad)
        Dim cae As String = Leer("lspGenerarLiquidacionAvicola", "cabecera.cae")
        Assert.Matches("^\d{14}$", cae)
        ' The response echoes the loaded quantity, number and DTE, so the request values
        ' round-trip.
        Assert.Equal("12000", Leer("lspGenerarLiquidacionAvicola", "itemDetalleLiquidacion.cantidad"))
        Assert.Equal(numero.ToString, Leer("lspGenerarLiquidacionAvicola", "emisor.nroComprobante"))
        Assert.Equal("123456789", Leer("lspGenerarLiquidacionAvicola", "dte.nroDTE"))

        Assert.True(fe.lspconsultarLiquidacionPorNroComprobanteAvicola(PtoVta, 192, numero.ToString), fe.UltimoMensajeError)
        Assert.Equal(cae, Leer("lspconsultarLiquidacionPorNroComprobanteAvicola", "cabecera.cae"))
        ' A successful query leaves UltimoNumeroError at 0.
        Assert.Equal(0, fe.UltimoNumeroError)
    End Sub

    <Fact>
    Public Sub lspConsultarTipoComprobante_DevuelveLaLista()
        Assert.True(s.TicketObtenido, s.Fe.UltimoMensajeError)

        Assert.True(s.Fe.lspConsultarTipoComprobante(), s.Fe.UltimoMensajeError)
        ' The list's length is read as a string field named itemcantidad. Each entry is then read
        ' by its index, 0 to cantidad - 1.
        Dim cantidad As Integer = CInt(Leer("lspConsultarTipoComprobante", "itemcantidad"))
        Assert.True(cantidad > 0)
        Dim codigos As New List(Of String)
        For i As Integer = 0 To cantidad - 1
            codigos.Add(Leer("lspConsultarTipoComprobante", "codigo", i))
        Next
        ' The settlement type used by this class must be among the listed codes.
        Assert.Contains(Tipo.ToString, codigos)
    End Sub

    <Fact>
    Public Sub lspConsultarTributo_LeeLosCamposDeAmbasListas()
        Assert.True(s.TicketObtenido, s.Fe.UltimoMensajeError)

        Assert.True(s.Fe.lspConsultarTributo(), s.Fe.UltimoMensajeError)
        ' Index 1 reads the second entry of the tributo list. tributoPorcino is a second list in
        ' the same response, read at index 0.
        Assert.Equal("Retencion ganancias", Leer("lspConsultarTributo", "tributo.descripcion", 1))
        Assert.Equal("Retencion IVA", Leer("lspConsultarTributo", "tributoPorcino.descripcion"))
    End Sub

    ''' <summary>
    ''' Each call's response is stored under its method name. Later queries, including a failed
    ''' poultry lookup, must leave earlier responses readable unchanged.
    ''' </summary>
    <Fact>
    Public Sub lspConsultas_NoBorranLaRespuestaDeOtraConsulta()
        Assert.True(s.TicketObtenido, s.Fe.UltimoMensajeError)
        Generar()
        Dim cae As String = Leer("lspGenerarLiquidacion", "cabecera.cae")
        Assert.True(s.Fe.lspConsultarOperacion(), s.Fe.UltimoMensajeError)
        Dim operaciones As String = Leer("lspConsultarOperacion", "itemcantidad")
        Assert.NotEqual("0", operaciones)

        Assert.True(s.Fe.lspConsultarCaracteresParticipante(), s.Fe.UltimoMensajeError)
        Assert.True(s.Fe.lspconsultarLiquidacionPorNroComprobanteAvicola(PtoVta, 192, "999999"), s.Fe.UltimoMensajeError)
        ' Compared with the value read before the other two queries ran.
        Assert.Equal(operaciones, Leer("lspConsultarOperacion", "itemcantidad"))
        Assert.Equal(cae, Leer("lspGenerarLiquidacion", "cabecera.cae"))
    End Sub

    <Fact>
    Public Sub lspconsultarUltimoNro_TicketDeOtroServicio_DaErrorDeAutenticacion()
        ' A Factura of its own, so overwriting its ticket cannot affect the shared session.
        Dim fe As Factura = Certificados.FacturaEnTest()
        Assert.True(fe.lumObtenerTicketAcceso(), fe.UltimoMensajeError)
        ' The milk service's token and sign are put in place of the livestock ones.
        fe.lsptoken = fe.lumtoken
        fe.lspSign = fe.lumSign

        ' With the foreign ticket the last number comes back as "0", and the cause is error 1003.
        Assert.Equal("0", fe.lspconsultarUltimoNro(PtoVta, Tipo))
        fe.IndiceItem = 0
        Assert.Equal("1003", fe.lspErrorCodigo)
    End Sub

    <Fact>
    Public Sub lspGenerarAjusteAvicola_AjustaLaLiquidacionAvicolaConSuPropioNumero()
        Assert.True(s.TicketObtenido, s.Fe.UltimoMensajeError)
        Dim fe As Factura = s.Fe
        Dim numero As Long = CLng(fe.lspconsultarUltimoNro(PtoVta, 192)) + 1
        Dim hoy As String = Date.Today.ToString("yyyyMMdd")
        ' A shorter load than the poultry settlement test, without receptor.codCaracter, dte or
        ' datosLiquidacion.codMotivo, and it still generates.
        For Each p As String() In {
                New String() {"LIMPIAR", ""}, New String() {"emisor.puntoVenta", PtoVta.ToString},
                New String() {"emisor.tipoComprobante", "192"}, New String() {"emisor.nroComprobante", numero.ToString},
                New String() {"emisor.codCaracter", "5"}, New String() {"receptor.nroDoc", "20222222223"},
                New String() {"datosLiquidacion.fechaComprobante", hoy}, New String() {"itemDetalleLiquidacion.itemcantidad", "1"},
                New String() {"itemDetalleLiquidacion.cantidad", "12000"}, New String() {"itemDetalleLiquidacion.precioUnitario", "980"},
                New String() {"itemDetalleLiquidacion.alicuotaIVA", "10.5"}, New String() {"itemDetalleLiquidacion.alicuotaIVASpecified", "T"}}
            Assert.True(fe.lspCargarPropiedadAvicola(p(0), p(1), 0, 0), p(0) & ": " & fe.UltimoMensajeError)
        Next
        Assert.True(fe.lspGenerarLiquidacionAvicola(), fe.UltimoMensajeError)
        Dim caeLiquidacion As String = Leer("lspGenerarLiquidacionAvicola", "cabecera.cae")

        ' A credit of 20 a unit on its item, less a mortality penalty of 5000.
        Dim ajuste As Long = CLng(fe.lspconsultarUltimoNro(PtoVta, 193)) + 1
        For Each p As String() In {
                New String() {"LIMPIAR", ""}, New String() {"tipoAjuste", "C"}, New String() {"fechaComprobante", hoy},
                New String() {"emisor.puntoVenta", PtoVta.ToString}, New String() {"emisor.nroComprobante", ajuste.ToString},
                New String() {"emisor.comprobanteAAjustar.tipoComprobante", "192"},
                New String() {"emisor.comprobanteAAjustar.puntoVenta", PtoVta.ToString},
                New String() {"emisor.comprobanteAAjustar.nroComprobante", numero.ToString},
                New String() {"itemDetalleAjusteLiquidacion.itemcantidad", "1"},
                New String() {"itemDetalleAjusteLiquidacion.nroItemAjustar", "1"},
                New String() {"itemDetalleAjusteLiquidacion.ajusteMonetario.precioUnitario", "20"},
                New String() {"bonificacionPenalizacion.itemcantidad", "1"}, New String() {"bonificacionPenalizacion.codigo", "3"},
                New String() {"bonificacionPenalizacion.importe", "5000"}}
            Assert.True(fe.lspCargarPropiedadAjusteAvicola(p(0), p(1), 0, 0), p(0) & ": " & fe.UltimoMensajeError)
        Next

        Assert.True(fe.lspGenerarAjusteAvicola(), fe.UltimoMensajeError)
        Assert.Equal(0, fe.lspErrorItemCantidad)
        Dim cae As String = Leer("lspGenerarAjusteAvicola", "cabecera.cae")
        Assert.Matches("^\d{14}$", cae)
        ' The adjustment gets a CAE of its own, distinct from the settlement it adjusts.
        Assert.NotEqual(caeLiquidacion, cae)
        ' 20 a unit over 12000 units gives 240000.
        Assert.Equal(240000D, CDec(Leer("lspGenerarAjusteAvicola", "resumenTotales.importeBruto")))
        ' Adding 10.5% VAT gives 265200, and less the 5000 penalty that leaves 260200.
        Assert.Equal(260200D, CDec(Leer("lspGenerarAjusteAvicola", "resumenTotales.importeTotalNeto")))
        Assert.Equal(ajuste.ToString, fe.lspconsultarUltimoNro(PtoVta, 193))
    End Sub

End Class
