Imports WSAFIPFE

' Invoice check (wscdc, cc* methods) through the real Factura class against the stand-in
' (stubs/server/Wscdc.cs), which checks a voucher against those the stand-in invoice services
' issued: one session a run with a ticket for "wscdc" and one for "wsfe" to issue the voucher.
Public Class FacturaWscdcTests
    Implements IClassFixture(Of FacturaWscdcTests.Sesion)

    ' A point of sale of its own, so the numbers do not cross the other wsfev1 tests run alongside.
    Private Const PtoVta As Integer = 71
    ''' <summary>
    ''' Type 6 is sent both as F1CabeceraCbteTipo when issuing and as ccTipo when checking, so the
    ''' voucher checked is the one just issued.
    ''' </summary>
    Private Const FacturaB As Integer = 6

    ''' <summary>
    ''' xUnit builds this fixture once for the class and shares it with every test. Field
    ''' initializers run in order, so Fe exists before either ticket call. The ticket results are
    ''' stored rather than asserted here, so a failed login is reported in each test's constructor
    ''' together with UltimoMensajeError.
    ''' </summary>
    Public Class Sesion
        Public ReadOnly Fe As Factura = Certificados.FacturaEnTest()
        Public ReadOnly TicketObtenido As Boolean = Fe.ccObtenerTicketAcceso()
        Public ReadOnly TicketFacturaObtenido As Boolean = Fe.f1ObtenerTicketAcceso()
    End Class

    Private ReadOnly fe As Factura

    ''' <summary>
    ''' Runs before every test and stops it early if either ticket is missing. The cc* calls need
    ''' the wscdc ticket, and Emitir needs the wsfev1 one.
    ''' </summary>
    Public Sub New(sesion As Sesion)
        fe = sesion.Fe
        Assert.True(sesion.TicketObtenido, fe.UltimoMensajeError)
        Assert.True(sesion.TicketFacturaObtenido, fe.UltimoMensajeError)
    End Sub

    ' Issues a Factura B for 121 to a final consumer through wsfev1 and returns its number.
    Private Function Emitir() As Integer
        ' Numbers must follow on, so the next one is the last authorized plus one. Because this
        ' point of sale is used only here, the number still follows on across repeated runs.
        Dim numero As Integer = fe.F1CompUltimoAutorizado(PtoVta, FacturaB) + 1
        fe.F1CabeceraCantReg = 1
        fe.F1CabeceraPtoVta = PtoVta
        fe.F1CabeceraCbteTipo = FacturaB
        ' Selects the first detail item, so the per-item properties below fill item 0.
        fe.f1IndiceItem = 0
        fe.F1DetalleConcepto = 1
        fe.F1DetalleDocTipo = 99
        fe.F1DetalleDocNro = "0"
        fe.F1DetalleCbteDesde = numero
        fe.F1DetalleCbteHasta = numero
        ' The date has the same yyyyMMdd form that CargarConsulta uses, so issue date and checked
        ' date agree when both run on the same day.
        fe.F1DetalleCbteFch = Date.Today.ToString("yyyyMMdd")
        ' The total is 100 net plus 21 VAT. The check test sends 121 to match this voucher and 120
        ' to differ from it.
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
        Assert.True(fe.F1CAESolicitar(), fe.UltimoMensajeError)
        ' Resets the index before the response is read, because response properties are read at
        ' the current item.
        fe.f1IndiceItem = 0
        ' After this, F1RespuestaDetalleCae still holds the issued CAE, and the caller reads it
        ' right after Emitir returns.
        Assert.Equal("A", fe.F1RespuestaDetalleResultado)
        Return numero
    End Function

    ' The voucher data a caller sends to be checked.
    Private Sub CargarConsulta(numero As Integer, cae As String, total As Double)
        ' Mode "CAE" is the default here. The unknown-mode test overwrites it after this call.
        fe.ccModo = "CAE"
        fe.cccuitEmisor = Certificados.Cuit
        fe.ccPtoVta = PtoVta
        fe.ccTipo = FacturaB
        ' ccNro takes text, so the number is converted.
        fe.ccNro = numero.ToString()
        fe.ccFecha = Date.Today.ToString("yyyyMMdd")
        fe.ccImpTotal = total
        fe.cccodAutorizacion = cae
        fe.ccdocTipoReceptor = "99"
        fe.ccdocNroReceptor = "0"
    End Sub

    <Fact>
    Public Sub ccComprobanteConstatar_ApruebaLoEmitidoYObservaOtroImporte()
        Dim numero As Integer = Emitir()
        ' Reads the CAE from the response left by Emitir, before any other call replaces it.
        Dim cae As String = fe.F1RespuestaDetalleCae

        ' The first check sends the issued total, so it is expected to pass with no errors and no
        ' observations.
        CargarConsulta(numero, cae, 121)
        Assert.True(fe.ccComprobanteConstatar(), fe.UltimoMensajeError)
        Assert.Equal(0, fe.ccErrorItemCantidad)
        Assert.Equal("A", fe.ccRespuestaResultado)
        Assert.Equal(0, fe.ccRespuestaObservacionItemCantidad)

        ' The second check sends the same voucher with total 120. It is expected to be rejected
        ' with exactly one observation, code 106.
        CargarConsulta(numero, cae, 120)
        ' The call still returns True, because rejection shows only in ccRespuestaResultado and
        ' the observations.
        Assert.True(fe.ccComprobanteConstatar(), fe.UltimoMensajeError)
        Assert.Equal("R", fe.ccRespuestaResultado)
        Assert.Equal(1, fe.ccRespuestaObservacionItemCantidad)
        Assert.Equal(106, fe.ccRespuestaObservacionCode1)
    End Sub

    <Fact>
    Public Sub ccComprobanteConstatar_ComprobanteNoEmitido_LoRechaza()
        ' Adding 1000 to the last authorized number gives a number that was never issued on this
        ' point of sale.
        Dim numero As Integer = fe.F1CompUltimoAutorizado(PtoVta, FacturaB) + 1000
        CargarConsulta(numero, "71234567890123", 121)

        Assert.True(fe.ccComprobanteConstatar(), fe.UltimoMensajeError)
        Assert.Equal("R", fe.ccRespuestaResultado)
        ' An unissued voucher is rejected with observation 102.
        Assert.Equal(102, fe.ccRespuestaObservacionCode1)
    End Sub

    <Fact>
    Public Sub ccComprobanteConstatar_ModoDesconocido_DejaElError()
        ' Loads an otherwise complete query, then replaces the mode with one the service does not
        ' know.
        CargarConsulta(1, "71234567890123", 121)
        fe.ccModo = "XYZ"

        ' The call succeeds, and the service's complaint arrives as an error item. ccIndiceItem 0
        ' selects the first one, expected as code 500 naming CbteModo.
        Assert.True(fe.ccComprobanteConstatar(), fe.UltimoMensajeError)
        Assert.Equal(1, fe.ccErrorItemCantidad)
        fe.ccIndiceItem = 0
        Assert.Equal(500, fe.ccErrorCode)
        Assert.Contains("CbteModo", fe.ccErrorMsg)
    End Sub

    <Fact>
    Public Sub ccComprobanteTipoConsultar_TicketAjeno_DejaElErrorDeToken()
        ' The token is saved and restored in Finally because the fixture's Factura is shared.
        ' Otherwise later tests would keep sending the wsfev1 token.
        Dim token As String = fe.cctoken
        Try
            ' Sends the wsfev1 token where the wscdc one belongs. The call returns True, leaves no
            ' list items and records error 600.
            fe.cctoken = fe.f1token
            Assert.True(fe.ccComprobanteTipoConsultar(), fe.UltimoMensajeError)
            Assert.Equal(0, fe.ccListaItemCantidad)
            fe.ccIndiceItem = 0
            Assert.Equal(600, fe.ccErrorCode)
        Finally
            fe.cctoken = token
        End Try
    End Sub

    <Fact>
    Public Sub ccConsultar_DevuelvenLasListasDelServicio()
        ' Each cc*Consultar call refills the same ccLista* properties, so ccIndiceItem is set
        ' again before each read.
        Assert.True(fe.ccComprobanteModalidadConsultar(), fe.UltimoMensajeError)
        Assert.Equal(3, fe.ccListaItemCantidad)
        fe.ccIndiceItem = 0
        Assert.Equal("CAE", fe.ccListaCod)

        Assert.True(fe.ccComprobanteTipoConsultar(), fe.UltimoMensajeError)
        Assert.True(fe.ccListaItemCantidad > 0)
        fe.ccIndiceItem = 0
        Assert.Equal("1", fe.ccListaId)
        Assert.Equal("Factura A", fe.ccListaDesc)

        Assert.True(fe.ccDocumentosTipoConsultar(), fe.UltimoMensajeError)
        fe.ccIndiceItem = 0
        Assert.Equal("80", fe.ccListaId)

        Assert.True(fe.ccOpcionalesTipoConsultar(), fe.UltimoMensajeError)
        Assert.True(fe.ccListaItemCantidad > 0)
    End Sub

    <Fact>
    Public Sub ccDummy_InformaLosServidores()
        ' Only the database server status is checked here.
        Assert.True(fe.ccDummy(), fe.UltimoMensajeError)
        Assert.Equal("OK", fe.ccRespuestaDummyDbServer)
    End Sub

End Class
