Imports WSAFIPFE

' Depositary notices (wDigDepFiel): the service check, the notice that a file (legajo) was
' digitized and the notice that it was received and accepted. Through the real Factura class
' against the stand-in, with one session (one login ticket) for the whole class. Each test uses a
' file number of its own.
Public Class FacturaDepositarioTests
    Implements IClassFixture(Of FacturaDepositarioTests.Sesion)

    ''' <summary>
    ''' xUnit's class fixture shares one instance among all tests of the class. VB runs field
    ''' initializers in textual order, so Fe exists before TicketObtenido logs in with it, and that
    ''' login happens once rather than per test.
    ''' </summary>
    Public Class Sesion
        Public ReadOnly Fe As Factura = Certificados.FacturaEnTest()
        Public ReadOnly TicketObtenido As Boolean = Fe.dObtenerTicketAcceso()
    End Class

    Private ReadOnly fe As Factura

    ''' <summary>
    ''' xUnit builds the test class anew for every test, so this check runs before each one. If the
    ''' shared login failed, each test fails with the login's own message.
    ''' </summary>
    Public Sub New(sesion As Sesion)
        Assert.True(sesion.TicketObtenido, sesion.Fe.UltimoMensajeError)
        fe = sesion.Fe
    End Sub

    Private Shared Function NuevoLegajo() As String
        ' Eight uppercase hex characters from a new Guid follow the fixed prefix, giving a
        ' 16-character file number. The session's server state outlives each test, so a fresh
        ' number keeps the duplicate rejection (code 10) away from unrelated tests.
        Return "24001IC0" & Guid.NewGuid().ToString("N").Substring(0, 8).ToUpper()
    End Function

    ' A digitization notice of two document families (3 + 2 documents) sent by this CUIT as PSAD.
    Private Sub CargarAviso(legajo As String, cantidadTotal As Integer)
        fe.dTipoAgente = "PSAD"
        fe.dRol = "PSAD"
        fe.dNroLegajo = legajo
        fe.dCuitDeclarante = "30500010912"
        fe.dCuitPSad = Certificados.Cuit
        fe.dCuitIE = "30500010912"
        fe.dCuitATA = "20222222223"
        fe.dCodigo = "DIG-" & legajo
        fe.dURL = "https://archivo.example/legajos/" & legajo
        fe.dTicket = "T-" & legajo
        fe.dHashing = "9f86d081884c7d659a2feaa0c55ad015a3bf4f1b2b0b822cd15d6c15b0f00a08"
        fe.dFamiliaItemCantidad = 2
        ' dIndiceItem selects which family the following dFamiliaCodigo and dFamiliaCantidad write
        ' to, so the index must be set before each family's values.
        fe.dIndiceItem = 0
        fe.dFamiliaCodigo = "01"
        fe.dFamiliaCantidad = 3
        fe.dIndiceItem = 1
        fe.dFamiliaCodigo = "02"
        fe.dFamiliaCantidad = 2
        ' The families add up to 3 + 2 = 5, so only 5 makes the notice consistent.
        fe.dCantidadTotal = cantidadTotal
    End Sub

    <Fact>
    Public Sub dAvisoDigitYdAvisoRecepAcept_InformanElLegajo()
        Assert.True(fe.dDummy(), fe.UltimoMensajeError)
        Assert.Equal("OK", fe.dRespuetaDummyAppServer)

        Dim legajo As String = NuevoLegajo()
        CargarAviso(legajo, 5)
        ' True only says a reply came back. The service's verdict is in dRespuestaCodError, where
        ' 0 means accepted.
        Assert.True(fe.dAvisoDigit(), fe.UltimoMensajeError)
        Assert.Equal(0, fe.dRespuestaCodError)

        fe.dFechaHoraAcept = Date.Now.AddMinutes(-1)
        ' The acceptance refers to the file just digitized, which is why it gets 0 here while the
        ' test below gets 12 for a file never digitized.
        Assert.True(fe.dAvisoRecepAcept(), fe.UltimoMensajeError)
        Assert.Equal(0, fe.dRespuestaCodError)
        Assert.Equal("OK", fe.dRespuestaDescError)
    End Sub

    <Fact>
    Public Sub dAvisoDigit_TotalDistintoDeLasFamilias_LoRechaza()
        CargarAviso(NuevoLegajo(), 6)

        Assert.True(fe.dAvisoDigit(), fe.UltimoMensajeError)
        Assert.Equal(9, fe.dRespuestaCodError)
    End Sub

    <Fact>
    Public Sub dAvisoDigit_MismoLegajoDosVeces_LoRechaza()
        Dim legajo As String = NuevoLegajo()
        CargarAviso(legajo, 5)
        Assert.True(fe.dAvisoDigit(), fe.UltimoMensajeError)
        Assert.Equal(0, fe.dRespuestaCodError)

        Assert.True(fe.dAvisoDigit(), fe.UltimoMensajeError)
        Assert.Equal(10, fe.dRespuestaCodError)
    End Sub

    <Fact>
    Public Sub dAvisoRecepAcept_LegajoSinDigitalizar_LoRechaza()
        CargarAviso(NuevoLegajo(), 5)
        fe.dFechaHoraAcept = Date.Now

        Assert.True(fe.dAvisoRecepAcept(), fe.UltimoMensajeError)
        Assert.Equal(12, fe.dRespuestaCodError)
    End Sub

    <Fact>
    Public Sub dAvisoDigit_SinTicket_ElServicioRechazaLaAutenticacion()
        Dim sinTicket As Factura = Certificados.FacturaEnTest()
        ' This Factura never requested a ticket. CargarAvisoEn fills a consistent notice (one
        ' family, one document, total 1), so the only ground for rejection is authentication, code
        ' 1.
        CargarAvisoEn(sinTicket)

        Assert.True(sinTicket.dAvisoDigit(), sinTicket.UltimoMensajeError)
        Assert.Equal(1, sinTicket.dRespuestaCodError)
    End Sub

    Private Shared Sub CargarAvisoEn(otra As Factura)
        otra.dTipoAgente = "PSAD"
        otra.dRol = "PSAD"
        otra.dNroLegajo = NuevoLegajo()
        otra.dCuitDeclarante = "30500010912"
        otra.dCuitPSad = Certificados.Cuit
        otra.dCodigo = "DIG"
        otra.dURL = "https://archivo.example/legajo"
        otra.dHashing = "00"
        otra.dFamiliaItemCantidad = 1
        otra.dIndiceItem = 0
        otra.dFamiliaCodigo = "01"
        otra.dFamiliaCantidad = 1
        otra.dCantidadTotal = 1
    End Sub

    ' ---- Grain type list (wsoncca) -----------------------------------------------------------

    <Fact>
    Public Sub oObtenerTicketAcceso_ObtieneElTicketDeWsoncca()
        Dim otra As Factura = Certificados.FacturaEnTest()

        ' A separate instance keeps this login apart from the session's Factura.
        Assert.True(otra.oObtenerTicketAcceso(), otra.UltimoMensajeError)
        Assert.True(otra.oTicketValido)
    End Sub

End Class
