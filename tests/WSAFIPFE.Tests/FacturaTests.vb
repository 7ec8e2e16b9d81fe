Imports WSAFIPFE

' Session start needs no server. The access ticket and invoice tests talk to the stand-in
' (stubs/start, which .ci/run starts first) through the real Factura class, with a test
' certificate made by stubs/mkcert for each run.
Public Class FacturaTests
    Implements IClassFixture(Of FacturaTests.Sesion)

    ''' <summary>
    ''' FacturaUtilidadesTests reads this value as its own Cuit, so both classes issue documents for
    ''' the same taxpayer as the certificate that Certificados prepares.
    ''' </summary>
    Public Const Cuit As String = Certificados.Cuit

    ' One session a run: the login service gives one ticket per certificate and service.
    Public Class Sesion
        ''' <summary>
        ''' The field initializers run in order when xUnit builds the one shared Sesion. Certificado
        ''' reads the path of this Factura, and the ticket is requested once before any test of the
        ''' class. A failed login leaves TicketObtenido False, and each server test then fails at
        ''' its first assert, showing UltimoMensajeError.
        ''' </summary>
        Public ReadOnly Fe As Factura = Certificados.FacturaEnTest()
        Public ReadOnly Certificado As String = Fe.RutaArchivoCertificado
        Public ReadOnly TicketObtenido As Boolean = Fe.f1ObtenerTicketAcceso()
    End Class

    ''' <summary>
    ''' All tests that use s share one Factura, so invoice fields and the server's last numbers
    ''' carry over between tests. That is why each invoice test reloads through CargarFactura and
    ''' reads the last number first.
    ''' </summary>
    Private ReadOnly s As Sesion

    Public Sub New(sesion As Sesion)
        s = sesion
    End Sub

    <Fact>
    Public Sub iniciar_TestSigueSinLicenciaYFiscalNo()
        Dim fe As New Factura
        ' A new GUID name gives a license path that cannot exist yet, so both calls below run
        ' without a license.
        Dim licencia As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".lic")

        ' Test mode starts without a license, but fiscal mode with the same missing file returns
        ' False. Its message ends with a space and the license path.
        Assert.True(fe.iniciar(Factura.modoFiscal.Test, Cuit, "", licencia))
        Assert.False(fe.iniciar(Factura.modoFiscal.Fiscal, Cuit, "", licencia))
        Assert.EndsWith(" " & licencia, fe.UltimoMensajeError)
    End Sub

    <Fact>
    Public Sub f1ObtenerTicketAcceso_DevuelveTokenYSign()
        Assert.True(s.TicketObtenido, s.Fe.UltimoMensajeError)
        Assert.NotEmpty(s.Fe.f1token)
        Assert.NotEmpty(s.Fe.f1sign)
    End Sub

    <Fact>
    Public Sub f1ObtenerTicketAcceso_SinCertificado_DaError()
        Dim fe As New Factura
        ' A certificate path that does not exist, so the ticket request must fail and leave a
        ' nonzero error number.
        fe.iniciar(Factura.modoFiscal.Test, Cuit, Path.Combine(Path.GetTempPath(), "no-existe.p12"), "")

        Assert.False(fe.f1ObtenerTicketAcceso())
        Assert.NotEqual(0, fe.UltimoNumeroError)
    End Sub

    ''' <summary>
    ''' Every call sets the same values except the number. The header is point of sale 3, type 6,
    ''' one record. The receiver is document type 99, number "0". The amounts are 100 net plus 21
    ''' VAT, giving a total of 121, with one VAT line of id 5 on a base of 100. f1IndiceItem is
    ''' reset to 0 so the detail fields go to the first record.
    ''' </summary>
    Private Sub CargarFactura(numero As Integer)
        s.Fe.F1CabeceraCantReg = 1
        s.Fe.F1CabeceraPtoVta = 3
        s.Fe.F1CabeceraCbteTipo = 6
        s.Fe.f1IndiceItem = 0
        s.Fe.F1DetalleConcepto = 1
        s.Fe.F1DetalleDocTipo = 99
        s.Fe.F1DetalleDocNro = "0"
        s.Fe.F1DetalleCbteDesde = numero
        s.Fe.F1DetalleCbteHasta = numero
        s.Fe.F1DetalleCbteFch = Date.Today.ToString("yyyyMMdd")
        s.Fe.F1DetalleImpTotal = 121
        s.Fe.F1DetalleImpNeto = 100
        s.Fe.F1DetalleImpIva = 21
        s.Fe.F1DetalleMonId = "PES"
        s.Fe.F1DetalleMonCotiz = 1
        s.Fe.F1DetalleCondicionIvaReceptor = 5
        s.Fe.F1DetalleIvaItemCantidad = 1
        s.Fe.F1DetalleIvaId = 5
        s.Fe.F1DetalleIvaBaseImp = 100
        s.Fe.F1DetalleIvaImporte = 21
    End Sub

    <Fact>
    Public Sub F1CAESolicitar_AutorizaElNumeroSiguienteYLoRechazaSiNoSigue()
        Assert.True(s.TicketObtenido, s.Fe.UltimoMensajeError)
        ' The last authorized number is read from the server first, so the test works however many
        ' invoices earlier tests or runs have authorized.
        Dim ultimo As Integer = s.Fe.F1CompUltimoAutorizado(3, 6)

        CargarFactura(ultimo + 1)
        Assert.True(s.Fe.F1CAESolicitar(), s.Fe.UltimoMensajeError)
        ' The index is set back to 0 before the response detail is read.
        s.Fe.f1IndiceItem = 0
        Assert.Equal("A", s.Fe.F1RespuestaResultado)
        Assert.Matches("^\d{14}$", s.Fe.F1RespuestaDetalleCae)
        ' The CAE expiry is expected ten days after today.
        Assert.Equal(Date.Today.AddDays(10).ToString("yyyyMMdd"), s.Fe.F1RespuestaDetalleCAEFchVto)
        Assert.Equal(ultimo + 1, s.Fe.F1CompUltimoAutorizado(3, 6))

        ' The last number is now ultimo + 1, so ultimo + 3 skips one. The detail comes back with
        ' result "R", an empty CAE and observation code 10016.
        CargarFactura(ultimo + 3)
        s.Fe.F1CAESolicitar()
        s.Fe.f1IndiceItem = 0
        Assert.Equal("R", s.Fe.F1RespuestaDetalleResultado)
        Assert.Equal("", s.Fe.F1RespuestaDetalleCae)
        Assert.Equal(10016, CInt(s.Fe.F1RespuestaDetalleObservacionCode))
    End Sub

    <Fact>
    Public Sub f1qrGenerar_TrasElCAE_GuardaElQRDelComprobanteAutorizado()
        Assert.True(s.TicketObtenido, s.Fe.UltimoMensajeError)
        Dim archivo As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".bmp")
        ' The next free number for point of sale 3, type 6, so authorization succeeds and
        ' f1qrGenerar(0) has a CAE to encode.
        CargarFactura(s.Fe.F1CompUltimoAutorizado(3, 6) + 1)
        s.Fe.F1DetalleQRArchivo = archivo

        Assert.True(s.Fe.F1CAESolicitar(), s.Fe.UltimoMensajeError)
        Assert.True(s.Fe.f1qrGenerar(0), s.Fe.ArchivoQRError)
        Assert.True(File.Exists(archivo))
        ' The QR text is JSON that ends with codAut set to the CAE just received.
        Assert.Contains("""codAut"":" & s.Fe.F1RespuestaDetalleCae & "}", s.Fe.f1qrTexto)
    End Sub

    <Fact>
    Public Sub f1GuardarTicketAcceso_SeRestauraEnOtraSesionYSirve()
        Assert.True(s.TicketObtenido, s.Fe.UltimoMensajeError)
        Dim fe As New Factura
        ' A second Factura with the same certificate but no ticket of its own.
        fe.iniciar(Factura.modoFiscal.Test, Cuit, s.Certificado, "")

        ' The text saved by the session object goes straight into the restore. Token and expiry
        ' must match, and the restored ticket must work for a real call, returning the same last
        ' number with no error.
        Assert.True(fe.f1RestaurarTicketAcceso(s.Fe.f1GuardarTicketAcceso()), fe.UltimoMensajeError)
        Assert.Equal(s.Fe.f1token, fe.f1token)
        Assert.Equal(s.Fe.f1TicketHoraVencimiento, fe.f1TicketHoraVencimiento)
        Assert.Equal(s.Fe.F1CompUltimoAutorizado(3, 6), fe.F1CompUltimoAutorizado(3, 6))
        Assert.Equal(0, fe.UltimoNumeroError)
    End Sub

    <Fact>
    Public Sub f1RestaurarTicketAcceso_TextoQueNoEsTicket_DaError()
        Dim fe As New Factura
        fe.iniciar(Factura.modoFiscal.Test, Cuit, "", "")

        ' Text that is not a saved ticket gives error number 1 and leaves the ticket invalid.
        Assert.False(fe.f1RestaurarTicketAcceso("no es un ticket"))
        Assert.Equal(1, fe.UltimoNumeroError)
        Assert.False(fe.f1TicketValido)
    End Sub

End Class
