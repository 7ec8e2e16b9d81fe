Imports WSAFIPFE

' Trust registry (sire: sriCargarPropiedad, sriEmitir, sriAnular, sriLeerPropiedad) through the
' real Factura class against the stand-in (stubs/server/Sire.cs), with a "sire-ws" ticket.
Public Class FacturaSireTests
    Implements IClassFixture(Of FacturaSireTests.Sesion)

    ''' <summary>
    ''' The same code is given when emitting and when cancelling. Cancelling with "0000" is refused
    ''' with [304].
    ''' </summary>
    Private Const CodigoSeguridad As String = "4321"

    ' One session a run: the login service gives one ticket per certificate and service.
    Public Class Sesion
        ''' <summary>
        ''' The field initializers create the Factura and obtain the ticket once. The result is kept
        ''' rather than asserted, so each test reports it together with the last message.
        ''' </summary>
        Public ReadOnly Fe As Factura = Certificados.FacturaEnTest()
        Public ReadOnly TicketObtenido As Boolean = Fe.sriObtenerTicketAcceso()
    End Class

    Private ReadOnly s As Sesion

    Public Sub New(sesion As Sesion)
        s = sesion
    End Sub

    Private Sub Cargar(cTexto As String, cValor As String)
        Assert.True(s.Fe.sriCargarPropiedad(cTexto, cValor, 0, 0), cTexto & ": " & s.Fe.UltimoMensajeError)
    End Sub

    ' An income tax withholding of 120.50 on a base of 6025 for an invoice of today.
    Private Sub CargarCertificado(retencion As String)
        ' The retention date and the invoice date are both today.
        Dim hoy As String = Date.Today.ToString("yyyyMMdd")
        Cargar("LIMPIAR", "")
        Cargar("certificado.version", "1")
        ' A new trace code is used on every load. Reusing one is refused with [230].
        Cargar("certificado.codigoTrazabilidad", Guid.NewGuid().ToString("N"))
        Cargar("certificado.impuesto", "217")
        Cargar("certificado.regimen", "78")
        Cargar("certificado.fechaRetencion", hoy)
        Cargar("certificado.condicion", "1")
        Cargar("certificado.condicionNO", "0")
        Cargar("certificado.imposibilidadRetencion", "F")
        ' The retention amount is the parameter. 120.50 on the base of 6025 passes, while 7000,
        ' which is more than the base, is refused with [219].
        Cargar("certificado.importeRetencion", retencion)
        Cargar("certificado.importeBaseCalculo", "6025")
        Cargar("certificado.tipoComprobante", "1")
        Cargar("certificado.fechaComprobante", hoy)
        Cargar("certificado.numeroComprobante", "0001-00000123")
        Cargar("certificado.importeComprobante", "7290.25")
        Cargar("certificado.cuitRetenido", "20111111112")
    End Sub

    Private Function Emitir() As String
        CargarCertificado("120.50")
        Assert.True(s.Fe.sriEmitir(CodigoSeguridad), s.Fe.UltimoMensajeError)
        Assert.Equal(0, s.Fe.UltimoNumeroError)
        ' An empty field path reads back the certificate number given by the call named
        ' "sriEmitir". The test also reads the same number under the name "emitir".
        Return s.Fe.sriLeerPropiedad("sriEmitir", "", "", 0, 0)
    End Function

    Private Sub CargarAnulacion(numero As String)
        Cargar("LIMPIAR", "")
        Cargar("certificadoanulacion.version", "1")
        Cargar("certificadoanulacion.codigoTrazabilidad", Guid.NewGuid().ToString("N"))
        Cargar("certificadoanulacion.impuesto", "217")
        Cargar("certificadoanulacion.numeroCertificado", numero)
        Cargar("certificadoanulacion.motivoAnulacion", "1")
    End Sub

    <Fact>
    Public Sub sriEmitir_CertificadoValido_DevuelveSuNumero()
        Assert.True(s.TicketObtenido, s.Fe.UltimoMensajeError)

        Dim numero As String = Emitir()
        ' The number is the current year followed by exactly eight digits, and a second emission
        ' gets a different number.
        Assert.Matches("^" & Date.Today.Year & "\d{8}$", numero)
        Assert.Equal(numero, s.Fe.sriLeerPropiedad("emitir", "", "", 0, 0))
        Assert.NotEqual(numero, Emitir())
    End Sub

    <Fact>
    Public Sub sriAnular_CertificadoEmitido_LoAnulaUnaSolaVez()
        Assert.True(s.TicketObtenido, s.Fe.UltimoMensajeError)
        Dim numero As String = Emitir()

        CargarAnulacion(numero)
        Assert.True(s.Fe.sriAnular(CodigoSeguridad), s.Fe.UltimoMensajeError)
        Assert.Equal(0, s.Fe.UltimoNumeroError)
        Assert.Equal(numero, s.Fe.sriLeerPropiedad("sriAnular", "", "", 0, 0))

        ' Cancelling the same number again returns False with 99 and [303]. Reading under "anular"
        ' then gives an empty string.
        CargarAnulacion(numero)
        Assert.False(s.Fe.sriAnular(CodigoSeguridad))
        Assert.Equal(99, s.Fe.UltimoNumeroError)
        Assert.Contains("[303]", s.Fe.UltimoMensajeError)
        Assert.Equal("", s.Fe.sriLeerPropiedad("anular", "", "", 0, 0))
    End Sub

    <Fact>
    Public Sub sriAnular_OtroCodigoDeSeguridad_SeRechaza()
        Assert.True(s.TicketObtenido, s.Fe.UltimoMensajeError)
        Dim numero As String = Emitir()

        CargarAnulacion(numero)
        ' The return value is ignored here; the refusal is judged by 99 and [304] in the message.
        s.Fe.sriAnular("0000")
        Assert.Equal(99, s.Fe.UltimoNumeroError)
        Assert.Contains("[304]", s.Fe.UltimoMensajeError)
    End Sub

    <Fact>
    Public Sub sriEmitir_RetencionMayorQueLaBase_SeRechazaSinNumero()
        Assert.True(s.TicketObtenido, s.Fe.UltimoMensajeError)
        CargarCertificado("7000")

        Assert.False(s.Fe.sriEmitir(CodigoSeguridad))
        Assert.Equal(99, s.Fe.UltimoNumeroError)
        Assert.Contains("[219]", s.Fe.UltimoMensajeError)
        Assert.Equal("", s.Fe.sriLeerPropiedad("sriEmitir", "", "", 0, 0))
    End Sub

    <Fact>
    Public Sub sriEmitir_CodigoDeTrazabilidadRepetido_SeRechaza()
        Assert.True(s.TicketObtenido, s.Fe.UltimoMensajeError)
        CargarCertificado("100")
        Cargar("certificado.codigoTrazabilidad", "T-" & Guid.NewGuid().ToString("N"))
        ' The second sriEmitir sends the same loaded certificate, with the same trace code,
        ' without reloading it. It gets 99 with [230].
        Assert.True(s.Fe.sriEmitir(CodigoSeguridad))
        Assert.Equal(0, s.Fe.UltimoNumeroError)

        s.Fe.sriEmitir(CodigoSeguridad)
        Assert.Equal(99, s.Fe.UltimoNumeroError)
        Assert.Contains("[230]", s.Fe.UltimoMensajeError)
    End Sub

    <Fact>
    Public Sub sriEmitir_SinTicket_Codigo15()
        Dim fe As New Factura
        fe.iniciar(Factura.modoFiscal.Test, Certificados.Cuit, "", "")
        fe.sriCargarPropiedad("LIMPIAR", "", 0, 0)

        ' Without an sri ticket, sriEmitir returns False with 15 and the exact message "Ticket
        ' inválido".
        Assert.False(fe.sriEmitir(CodigoSeguridad))
        Assert.Equal(15, fe.UltimoNumeroError)
        Assert.Equal("Ticket inválido", fe.UltimoMensajeError)
    End Sub

    <Fact>
    Public Sub sriCargarPropiedad_SinLimpiarOPropiedadInexistente_Error199()
        Dim fe As New Factura
        fe.iniciar(Factura.modoFiscal.Test, Certificados.Cuit, "", "")
        ' Loading before any LIMPIAR gives 199. An unknown path gives 199 too, and the message
        ' shows the path upper-cased with the dot removed.
        Assert.False(fe.sriCargarPropiedad("certificado.impuesto", "217", 0, 0))
        Assert.Equal(199, fe.UltimoNumeroError)

        Assert.True(fe.sriCargarPropiedad("LIMPIAR", "", 0, 0))
        Assert.False(fe.sriCargarPropiedad("certificado.noExiste", "1", 0, 0))
        Assert.Equal(199, fe.UltimoNumeroError)
        Assert.Contains("CERTIFICADONOEXISTE", fe.UltimoMensajeError)
    End Sub

    <Fact>
    Public Sub sriObtenerTicketAcceso_ModoFiscalSinLicencia_SeNiega()
        Dim fe As New Factura
        ' In fiscal mode without a licence, the sri ticket request returns False, sriTicketValido
        ' stays False and a message is set.
        Assert.False(fe.iniciar(Factura.modoFiscal.Fiscal, Certificados.Cuit, Certificados.Nuevo(), Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".lic")))
        fe.ArchivoCertificadoPassword = Certificados.Clave

        Assert.False(fe.sriObtenerTicketAcceso())
        Assert.False(fe.sriTicketValido)
        Assert.NotEmpty(fe.UltimoMensajeError)
    End Sub

End Class
