Imports WSAFIPFE

' The former electronic invoice service (wsfe) through the real Factura class, against the
' stand-in (stubs/server/Wsfe.cs), with the access ticket of ObtenerTicketAcceso.
Public Class FacturaWsfeTests
    Implements IClassFixture(Of FacturaWsfeTests.Sesion)

    ''' <summary>
    ''' This point of sale is used only in this class, so its voucher numbers are not shared with
    ''' other test classes.
    ''' </summary>
    Private Const PuntoVenta As Integer = 4

    ' One session a run: the login service gives one ticket per certificate and service.
    Public Class Sesion
        ''' <summary>
        ''' The Factura is shared by every test in the class. ObtenerTicketAcceso runs once, and its
        ''' result is checked in each test.
        ''' </summary>
        Public ReadOnly Fe As Factura = Certificados.FacturaEnTest()
        Public ReadOnly TicketObtenido As Boolean = Fe.ObtenerTicketAcceso()
    End Class

    ''' <summary>
    ''' The session is kept without asserting in the constructor, so the no-ticket test can run even
    ''' if login failed. Every other test asserts TicketObtenido itself.
    ''' </summary>
    Private ReadOnly s As Sesion

    Public Sub New(sesion As Sesion)
        s = sesion
    End Sub

    ''' <summary>
    ''' Splits the total at 21% VAT. For 121, net is 121/1.21 = 100 and tax is 21. For 50, net is
    ''' about 41.32 and tax about 8.68.
    ''' </summary>
    Private Sub CargarFactura(total As Double)
        s.Fe.FECabeceraCantReg = 1
        s.Fe.FECabeceraPresta_serv = 0
        ' Selects the first detail before the detail properties are set.
        s.Fe.indice = 0
        s.Fe.FEDetalleTipo_doc = Factura.TipoDocumento.CUIT
        s.Fe.FEDetalleNro_doc = "20111111112"
        s.Fe.FEDetalleFecha_cbte = Date.Today.ToString("yyyyMMdd")
        s.Fe.FEDetalleImp_neto = total / 1.21
        s.Fe.FEDetalleImpto_liq = total - total / 1.21
        s.Fe.FEDetalleImp_total = total
    End Sub

    <Fact>
    Public Sub Registrar_AutorizaElNumeroSiguienteYSuCAESeConsulta()
        Assert.True(s.TicketObtenido, s.Fe.UltimoMensajeError)
        Dim ultimo As Integer = s.Fe.RecuperaLastCPM(PuntoVenta, Factura.TipoComprobante.FacturaA)
        ' FEUltNroRequest returns the last request id as text. The next request must use that id
        ' plus one.
        Dim id As Long = CLng(s.Fe.FEUltNroRequest()) + 1

        CargarFactura(121)
        ' Registrar picks the voucher number itself, so the response is expected to carry ultimo +
        ' 1.
        Assert.True(s.Fe.Registrar(PuntoVenta, Factura.TipoComprobante.FacturaA, id.ToString()), s.Fe.UltimoMensajeError)
        s.Fe.indice = 0
        Assert.Equal("A", s.Fe.FERespuestaResultado)
        Assert.Equal(id.ToString(), s.Fe.FERespuestaId)
        Assert.Equal(ultimo + 1, s.Fe.FERespuestaDetalleCbt_desde)
        Assert.Matches("^\d{14}$", s.Fe.FERespuestaDetalleCae)
        ' The CAE is expected to expire ten days after today.
        Assert.Equal(Date.Today.AddDays(10).ToString("yyyyMMdd"), s.Fe.FERespuestaDetalleFecha_vto)
        ' The barcode is expected to start with CUIT, "01", the point of sale padded to four
        ' digits (4 becomes "0004"), the CAE and the expiry date. StartsWith allows trailing
        ' digits.
        Assert.StartsWith(Certificados.Cuit & "01" & PuntoVenta.ToString("D4") & s.Fe.FERespuestaDetalleCae & s.Fe.FERespuestaDetalleFecha_vto, s.Fe.feCodigoDeBarraAFIP)
        Assert.Equal(0, s.Fe.PerCode)
        ' Three lookups must now agree on the new last number and the last request id.
        Assert.Equal(ultimo + 1, s.Fe.FERecuperaLastCMPRequest(PuntoVenta, Factura.TipoComprobante.FacturaA))
        Assert.Equal(CStr(ultimo + 1), s.Fe.RecuperaLastCPMS(PuntoVenta, Factura.TipoComprobante.FacturaA))
        Assert.Equal(id.ToString(), s.Fe.FEUltNroRequest())

        Dim cae As String = s.Fe.FERespuestaDetalleCae
        Dim fecha As String = Date.Today.ToString("yyyyMMdd")
        ' A CAE lookup with the right total succeeds, and the same lookup with 120 fails.
        Assert.True(s.Fe.FEConsultaCAERequest(Certificados.Cuit, Factura.TipoComprobante.FacturaA, PuntoVenta, ultimo + 1, 121, cae, fecha))
        Assert.False(s.Fe.FEConsultaCAERequest(Certificados.Cuit, Factura.TipoComprobante.FacturaA, PuntoVenta, ultimo + 1, 120, cae, fecha))
    End Sub

    <Fact>
    Public Sub RegistrarConNumero_NumeroQueNoSigue_RechazaConMotivo11()
        Assert.True(s.TicketObtenido, s.Fe.UltimoMensajeError)
        Dim ultimo As Integer = s.Fe.RecuperaLastCPM(PuntoVenta, Factura.TipoComprobante.FacturaB)
        Dim id As Long = CLng(s.Fe.FEUltNroRequest()) + 1

        CargarFactura(50)
        ' Skipping a number (ultimo + 2) is rejected. The result is "R", the CAE is the text
        ' "NULL", motive "11" is expected, and the last number does not move.
        Assert.False(s.Fe.RegistrarConNumero(PuntoVenta, Factura.TipoComprobante.FacturaB, id.ToString(), ultimo + 2))
        s.Fe.indice = 0
        Assert.Equal("R", s.Fe.FERespuestaResultado)
        Assert.Equal("NULL", s.Fe.FERespuestaDetalleCae)
        Assert.Equal("11", s.Fe.FERespuestaDetalleMotivo)
        Assert.Equal(ultimo, s.Fe.RecuperaLastCPM(PuntoVenta, Factura.TipoComprobante.FacturaB))

        CargarFactura(50)
        ' A new request id (id + 1) with the number that does follow is accepted and advances the
        ' last number by one.
        Assert.True(s.Fe.RegistrarConNumero(PuntoVenta, Factura.TipoComprobante.FacturaB, (id + 1).ToString(), ultimo + 1), s.Fe.UltimoMensajeError)
        Assert.Equal(ultimo + 1, s.Fe.RecuperaLastCPM(PuntoVenta, Factura.TipoComprobante.FacturaB))
    End Sub

    <Fact>
    Public Sub Registrar_IdYaUsadoConOtroLote_DevuelveElErrorDelServicio()
        Assert.True(s.TicketObtenido, s.Fe.UltimoMensajeError)
        ' Reuses the last request id with new voucher data. The service is expected to answer with
        ' error 1000, a nonzero PerCode, and Permsg copied into UltimoMensajeError.
        Dim id As String = s.Fe.FEUltNroRequest()

        CargarFactura(10)
        Assert.False(s.Fe.Registrar(PuntoVenta, Factura.TipoComprobante.FacturaC, id))
        Assert.Equal(1000, s.Fe.UltimoNumeroError)
        Assert.NotEqual(0, s.Fe.PerCode)
        Assert.Equal(s.Fe.Permsg, s.Fe.UltimoMensajeError)
    End Sub

    <Fact>
    Public Sub Dummy_YFERecuperaQTYRequest_RespondenConElTicket()
        Assert.True(s.TicketObtenido, s.Fe.UltimoMensajeError)

        Assert.True(s.Fe.Dummy(), s.Fe.UltimoMensajeError)
        Assert.Equal("OK", s.Fe.RespuetaDummyAppServer)
        Assert.Equal("OK", s.Fe.RespuestaDummyDbServer)
        Assert.True(s.Fe.FERecuperaQTYRequest() > 0)
    End Sub

    <Fact>
    Public Sub SinTicket_NoSeEnviaNadaYSeInformaTicketInvalido()
        ' A new Factura is started with empty strings and never asks for a ticket, so it has none.
        Dim fe As New Factura
        fe.iniciar(Factura.modoFiscal.Test, Certificados.Cuit, "", "")
        fe.FECabeceraCantReg = 1

        Assert.False(fe.Registrar(PuntoVenta, Factura.TipoComprobante.FacturaA, ""))
        ' Error 15 is expected from both Registrar and RecuperaLastCPM, and RecuperaLastCPM
        ' returns 0. The CAE lookup also returns False.
        Assert.Equal(15, fe.UltimoNumeroError)
        Assert.Equal(0, fe.RecuperaLastCPM(PuntoVenta, Factura.TipoComprobante.FacturaA))
        Assert.Equal(15, fe.UltimoNumeroError)
        Assert.False(fe.FEConsultaCAERequest(Certificados.Cuit, Factura.TipoComprobante.FacturaA, PuntoVenta, 1, 121, "12345678901234", "20240101"))
    End Sub

End Class
