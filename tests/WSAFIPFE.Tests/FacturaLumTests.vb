Imports WSAFIPFE

' Milk settlement (wslum) through the real Factura class against the stand-in
' (stubs/server/Wslum.cs): settle, query by number, last number and a code list.
Public Class FacturaLumTests
    Implements IClassFixture(Of FacturaLumTests.Sesion)

    ''' <summary>
    ''' Point of sale and type of the milk settlement series used by every test here.
    ''' </summary>
    Private Const PtoVta As Integer = 2
    Private Const Tipo As Integer = 183

    ' One session a run: the login service gives one ticket per certificate and service.
    Public Class Sesion
        Public ReadOnly Fe As Factura = Certificados.FacturaEnTest()
        Public ReadOnly TicketObtenido As Boolean = Fe.lumObtenerTicketAcceso()
    End Class

    ''' <summary>
    ''' The shared fixture: one Factura and one ticket for all tests of this class.
    ''' </summary>
    Private ReadOnly s As Sesion

    Public Sub New(sesion As Sesion)
        s = sesion
    End Sub

    Private Sub Cargar(cTexto As String, cValor As String, Optional nIndice As Integer = 0)
        ' Unlike the livestock tests, the failure message starts with the property name.
        Assert.True(s.Fe.lumCargarPropiedad(cTexto, cValor, nIndice, 0), cTexto & ": " & s.Fe.UltimoMensajeError)
    End Sub

    ' An optional number: its value and the flag that sends it.
    Private Sub CargarOpcional(cTexto As String, cValor As String, Optional nIndice As Integer = 0)
        Cargar(cTexto, cValor, nIndice)
        Cargar(cTexto & "Specified", "T", nIndice)
    End Sub

    ' 29500 net litres; 1050.5 kg of fat at 4200 and 990.25 kg of protein at 4800 for the home
    ' market; a 2% quality bonus, a 10000 penalty and a 1.5% gross income withholding.
    Private Sub CargarLiquidacion(numero As Long)
        Cargar("LIMPIAR", "")
        Cargar("liquidacion.puntoVenta", PtoVta.ToString)
        Cargar("liquidacion.nroComprobante", numero.ToString)
        Cargar("liquidacion.fechaComprobante", Date.Today.ToString("yyyyMMdd"))
        ' The period is the current year and month, yyyyMM, beside the full date above.
        Cargar("liquidacion.periodo", Date.Today.ToString("yyyyMM"))
        Cargar("liquidacion.tambero.cuit", "20222222223")
        Cargar("liquidacion.tambero.iibb", "901-765432-1")
        Cargar("liquidacion.tambo.nroTamboInterno", "1234")
        Cargar("liquidacion.tambo.nroRenspa", "01.001.0.00001/00")
        ' 30000 sent less 500 condemned gives the 29500 net litres checked later.
        CargarOpcional("balanceLitrosPorcentajesSolidos.litrosRemitidos", "30000")
        CargarOpcional("balanceLitrosPorcentajesSolidos.litrosDecomisados", "500")
        CargarOpcional("balanceLitrosPorcentajesSolidos.kgGrasa", "1050.5")
        CargarOpcional("balanceLitrosPorcentajesSolidos.kgProteina", "990.25")
        CargarOpcional("conceptosBasicosMercadoInterno.kgProduccionGB", "1050.5")
        CargarOpcional("conceptosBasicosMercadoInterno.precioPorKgProduccionGB", "4200")
        CargarOpcional("conceptosBasicosMercadoInterno.kgProduccionPR", "990.25")
        CargarOpcional("conceptosBasicosMercadoInterno.precioPorKgProduccionPR", "4800")
        ' The count of two entries is loaded before the entries at indices 0 and 1. One entry is a
        ' percentage, the other an amount.
        Cargar("bonificacionPenalizacion.itemcantidad", "2")
        Cargar("bonificacionPenalizacion.codigo", "BC01", 0)
        CargarOpcional("bonificacionPenalizacion.porcentaje", "2", 0)
        Cargar("bonificacionPenalizacion.codigo", "PC01", 1)
        CargarOpcional("bonificacionPenalizacion.importe", "10000", 1)
        Cargar("liquidacion.otrosimpuesto.itemcantidad", "1")
        Cargar("liquidacion.otrosimpuesto.codigo", "1", 0)
        ' The withholding's base equals the expected settlement total, 9338606.
        CargarOpcional("liquidacion.otrosimpuesto.baseImponible", "9338606", 0)
        CargarOpcional("liquidacion.otrosimpuesto.alicuota", "1.5", 0)
    End Sub

    Private Function Leer(cMetodo As String, cTexto As String, Optional nIndice As Integer = 0) As String
        Return s.Fe.lumLeerPropiedad(cMetodo, cTexto, "", nIndice, 0)
    End Function

    <Fact>
    Public Sub lumGenerarLiquidacion_AutorizaYTotaliza_YSeConsultaPorNumero()
        Assert.True(s.TicketObtenido, s.Fe.UltimoMensajeError)
        ' The next number is read from the service because the series carries over between runs
        ' and tests.
        Dim numero As Long = CLng(s.Fe.lumconsultarUltimoNro(PtoVta, Tipo)) + 1
        CargarLiquidacion(numero)

        Assert.True(s.Fe.lumGenerarLiquidacion(), s.Fe.UltimoMensajeError)
        Assert.Equal(0, s.Fe.lumErrorItemCantidad)
        Dim cae As String = Leer("lumGenerarLiquidacion", "liquidacion.encabezado.cae")
        Assert.Matches("^\d{14}$", cae)
        Assert.Equal(9165300D, CDec(Leer("lumGenerarLiquidacion", "liquidacion.resumenTotales.totalBasico")))
        Assert.Equal(9338606D, CDec(Leer("lumGenerarLiquidacion", "liquidacion.resumenTotales.totalLiquidacion")))
        ' Adding 10.5% of 9338606 (980553.63) and subtracting the 1.5% withholding (140079.09)
        ' gives 10179080.54.
        Assert.Equal(10179080.54D, CDec(Leer("lumGenerarLiquidacion", "liquidacion.resumenTotales.totalNetoLiquidacion")))
        Assert.Equal("29500", Leer("lumGenerarLiquidacion", "liquidacion.balanceLitrosPorcentajesSolidos.litrosNetosLiquidados"))
        Assert.Equal(numero.ToString, s.Fe.lumconsultarUltimoNro(PtoVta, Tipo))

        ' Unlike the livestock query, this one also takes the CUIT, here the test certificate's.
        Assert.True(s.Fe.lumconsultarLiquidacionPorNroComprobante(Certificados.Cuit, PtoVta, Tipo, numero.ToString), s.Fe.UltimoMensajeError)
        Assert.Equal(cae, Leer("lumconsultarLiquidacionPorNroComprobante", "liquidacion.encabezado.cae"))
        Assert.Equal("20222222223", Leer("lumconsultarLiquidacionPorNroComprobante", "liquidacion.tambero.cuit"))
        Assert.Equal("2", Leer("lumconsultarLiquidacionPorNroComprobante", "liquidacion.bonificacionPenalizacion.itemcantidad"))
    End Sub

    <Fact>
    Public Sub lumGenerarLiquidacion_NumeroQueNoSigue_DevuelveElErrorDelServicio()
        Assert.True(s.TicketObtenido, s.Fe.UltimoMensajeError)
        Dim ultimo As Long = CLng(s.Fe.lumconsultarUltimoNro(PtoVta, Tipo))
        ' A gap of one number is enough for the service to refuse it with 2003. The series' last
        ' number is then unchanged.
        CargarLiquidacion(ultimo + 2)

        Assert.True(s.Fe.lumGenerarLiquidacion())
        s.Fe.IndiceItem = 0
        Assert.Equal(1, s.Fe.lumErrorItemCantidad)
        Assert.Equal("2003", s.Fe.lumErrorCodigo)
        Assert.Equal(ultimo.ToString, s.Fe.lumconsultarUltimoNro(PtoVta, Tipo))
    End Sub

    <Fact>
    Public Sub lumconsultarUltimoNro_TipoQueNoEsDeLeche_DaCeroYElError()
        Assert.True(s.TicketObtenido, s.Fe.UltimoMensajeError)

        ' Type 1 is not in this service's series. The call returns "0", and the cause must be read
        ' from the error list.
        Assert.Equal("0", s.Fe.lumconsultarUltimoNro(PtoVta, 1))
        s.Fe.IndiceItem = 0
        Assert.Equal("2001", s.Fe.lumErrorCodigo)
    End Sub

    <Fact>
    Public Sub lumConsultarProvincia_DevuelveLaLista()
        Assert.True(s.TicketObtenido, s.Fe.UltimoMensajeError)

        Assert.True(s.Fe.lumConsultarProvincia(), s.Fe.UltimoMensajeError)
        ' The list length comes as the string field itemcantidad. Each description is then read by
        ' index.
        Dim cantidad As Integer = CInt(Leer("lumConsultarProvincia", "itemcantidad"))
        Assert.True(cantidad > 0)
        Dim provincias As New List(Of String)
        For i As Integer = 0 To cantidad - 1
            provincias.Add(Leer("lumConsultarProvincia", "descripcion", i))
        Next
        Assert.Contains("Cordoba", provincias)
    End Sub

    ' The remito count sent with an index that is not below it, as a caller looping over its
    ' remitos may send it.
    <Fact>
    Public Sub lumCargarPropiedad_CantidadDeRemitosConIndiceFuera_LaToma()
        ' No ticket is asserted here because only loading is exercised. Cargar asserts that each
        ' load, including the out-of-range index, returns True.
        Cargar("LIMPIAR", "")
        Cargar("remito.itemcantidad", "1", 1)
        Cargar("remito.nro", "4501", 0)
    End Sub

End Class
