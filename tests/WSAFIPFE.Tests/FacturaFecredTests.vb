Imports WSAFIPFE

' MiPyME credit invoice (wsfecred) through the real Factura class against the stand-in, whose
' data (stubs/data/wsfecred.json) holds credit invoices issued to and by this test CUIT: the
' obligation and minimum amount queries, the account query and list, acceptance and rejection.
Public Class FacturaFecredTests
    Implements IClassFixture(Of FacturaFecredTests.Sesion)

    Public Const Cuit As String = Certificados.Cuit

    ' One session a run: the login service gives one ticket per certificate and service.
    Public Class Sesion
        Public ReadOnly Fe As Factura = Certificados.FacturaEnTest()
        ''' <summary>
        ''' VB initializes fields in declaration order, so the login uses Fe. xUnit creates this
        ''' object once for all tests of the class.
        ''' </summary>
        Public ReadOnly TicketObtenido As Boolean = Fe.fecObtenerTicketAcceso()
    End Class

    Private ReadOnly fe As Factura

    ''' <summary>
    ''' Runs before every test. A failed login then fails each test with the login's message instead
    ''' of letting later calls fail for lack of a ticket.
    ''' </summary>
    Public Sub New(sesion As Sesion)
        Assert.True(sesion.TicketObtenido, sesion.Fe.UltimoMensajeError)
        fe = sesion.Fe
    End Sub

    ''' <summary>
    ''' Queries one account and reads its state from the reply stored under the name
    ''' fecconsultarCtaCte. The fourth argument picks a list item, as in the loop over
    ''' arrayComprobantes, and is 0 here because the path names a single value.
    ''' </summary>
    Private Function Estado(codCtaCte As String) As String
        Assert.True(fe.fecconsultarCtasCte(codCtaCte), fe.UltimoMensajeError)
        Return fe.fecLeerPropiedad("fecconsultarCtaCte", "ctacte.estadoctacte.estado", "", 0, 0)
    End Function

    Private Sub CargarAceptacion(codCtaCte As String, saldo As String)
        ' LIMPIAR first discards properties left on the shared instance by earlier calls, such as
        ' a rejection reason, so only the four values below are sent.
        Assert.True(fe.fecCargarPropiedad("LIMPIAR", "", 0, 0))
        Assert.True(fe.fecCargarPropiedad("idctacte.codctacte", codCtaCte, 0, 0), fe.UltimoMensajeError)
        Assert.True(fe.fecCargarPropiedad("saldoAceptado", saldo, 0, 0), fe.UltimoMensajeError)
        Assert.True(fe.fecCargarPropiedad("codMoneda", "PES", 0, 0), fe.UltimoMensajeError)
        Assert.True(fe.fecCargarPropiedad("cotizacionMonedaUlt", "1", 0, 0), fe.UltimoMensajeError)
    End Sub

    <Fact>
    Public Sub fecAceptarCtaCte_ElCompradorAceptaElSaldoYLaCuentaQuedaAceptada()
        Assert.Equal("Modificable", Estado("1001"))
        Assert.Equal(2500000D, CDec(fe.fecLeerPropiedad("fecconsultarCtaCte", "ctacte.saldo", "", 0, 0)))

        CargarAceptacion("1001", "2400000.00")
        ' 2400000 differs from the queried balance of 2500000. The call still returns True, and
        ' the refusal shows as fecErrorCodigo1 1403.
        Assert.True(fe.fecAceptarCtaCte(), fe.UltimoMensajeError)
        Assert.Equal("1403", fe.fecErrorCodigo1)

        CargarAceptacion("1001", "2500000.00")
        ' With the full balance the reply carries no errors and echoes the account. A fresh query
        ' then shows the account Aceptada with an express acceptance.
        Assert.True(fe.fecAceptarCtaCte(), fe.UltimoMensajeError)
        Assert.Equal(0, fe.fecErrorItemCantidad)
        Assert.Equal("1001", fe.fecLeerPropiedad("fecAceptarCtaCte", "idctacte", "", 0, 0))
        Assert.Equal("Aceptada", Estado("1001"))
        Assert.Equal("Expresa", fe.fecLeerPropiedad("fecconsultarCtaCte", "ctacte.factura.tipoAcep", "", 0, 0))

        ' The properties of the successful call are still loaded, so this repeats it exactly. An
        ' account already accepted is refused with 1402.
        Assert.True(fe.fecAceptarCtaCte(), fe.UltimoMensajeError)
        Assert.Equal("1402", fe.fecErrorCodigo1)
    End Sub

    <Fact>
    Public Sub fecRechazoCtaCte_RechazaConUnMotivoDeLaLista()
        Assert.True(fe.fecCargarPropiedad("LIMPIAR", "", 0, 0))
        Assert.True(fe.fecCargarPropiedad("idctacte.codctacte", "1002", 0, 0), fe.UltimoMensajeError)
        ' ITEMCANTIDAD declares one reason, whose code and justification follow at item 0.
        Assert.True(fe.fecCargarPropiedad("motivoRechazo.ITEMCANTIDAD", "1", 0, 0), fe.UltimoMensajeError)
        Assert.True(fe.fecCargarPropiedad("motivoRechazo.codMotivo", "9", 0, 0), fe.UltimoMensajeError)
        Assert.True(fe.fecCargarPropiedad("motivoRechazo.justificacion", "precio distinto al pactado", 0, 0), fe.UltimoMensajeError)
        ' Reason 9 is refused with 1406 and the account stays Modificable, so a refused rejection
        ' changes nothing.
        Assert.True(fe.fecRechazoCtaCte(), fe.UltimoMensajeError)
        Assert.Equal("1406", fe.fecErrorCodigo1)
        Assert.Equal("Modificable", Estado("1002"))

        ' There is no LIMPIAR here: only the reason code is replaced, and the account, count and
        ' justification loaded above go out again with it.
        Assert.True(fe.fecCargarPropiedad("motivoRechazo.codMotivo", "4", 0, 0), fe.UltimoMensajeError)
        Assert.True(fe.fecRechazoCtaCte(), fe.UltimoMensajeError)
        Assert.Equal(0, fe.fecErrorItemCantidad)
        Assert.Equal("Rechazada", Estado("1002"))
        ' Rejecting the account also marks the invoice inside it as Rechazado.
        Assert.Equal("Rechazado", fe.fecLeerPropiedad("fecconsultarCtaCte", "ctacte.factura.estado.estado", "", 0, 0))
    End Sub

    <Fact>
    Public Sub fecAceptarCtaCte_NiVencidaNiEmitidaPorUnoMismo()
        ' Past its acceptance deadline the invoice was accepted tacitly.
        Assert.Equal("Aceptada", Estado("1003"))
        CargarAceptacion("1003", "4100000.00")
        Assert.True(fe.fecAceptarCtaCte(), fe.UltimoMensajeError)
        ' An account accepted tacitly is refused with the same 1402 as an explicit repeat.
        Assert.Equal("1402", fe.fecErrorCodigo1)

        ' Only the buyer accepts; this CUIT issued 1004.
        CargarAceptacion("1004", "5200000.00")
        Assert.True(fe.fecAceptarCtaCte(), fe.UltimoMensajeError)
        ' The issuer's attempt is refused with 1401 and leaves the state unchanged. That is why
        ' 1004 is the one Modificable account in the state query further down.
        Assert.Equal("1401", fe.fecErrorCodigo1)
        Assert.Equal("Modificable", Estado("1004"))
    End Sub

    <Fact>
    Public Sub fecCargarPropiedad_TipoCancelacionParcial_SeCarga()
        Assert.True(fe.fecCargarPropiedad("LIMPIAR", "", 0, 0))
        ' Only checks that the value Parcial is accepted when loaded; no request follows.
        Assert.True(fe.fecCargarPropiedad("tipoCancelacion", "Parcial", 0, 0), fe.UltimoMensajeError)
    End Sub

    <Fact>
    Public Sub fecconsultarCtasCte_Inexistente_DaError()
        ' An unknown account still returns True. The failure shows as UltimoNumeroError 199, and
        ' the balance reads back as an empty string.
        Assert.True(fe.fecconsultarCtasCte("999999"), fe.UltimoMensajeError)
        Assert.True(fe.fecLeerPropiedad("fecconsultarCtaCte", "ctacte.saldo", "", 0, 0) = "")
        Assert.Equal(199, fe.UltimoNumeroError)
    End Sub

    <Fact>
    Public Sub fecconsultarCtasCte_FacturaSinMotivosDeRechazo_CuentaCero()
        Assert.True(fe.fecconsultarCtasCte("1003"), fe.UltimoMensajeError)
        ' An invoice with no rejection reasons reads its list count as "0". Unlike the unknown
        ' account, this leaves UltimoNumeroError at 0.
        Assert.Equal("0", fe.fecLeerPropiedad("fecconsultarCtaCte", "ctacte.factura.arrayMotivosRechazo.itemcantidad", "", 0, 0))
        Assert.Equal(0, fe.UltimoNumeroError)
    End Sub

    <Fact>
    Public Sub fecinformarFacturaAgtDptoCltv_SeLeeLaCuentaInformada()
        Assert.True(fe.fecCargarPropiedad("LIMPIAR", "", 0, 0))
        Assert.True(fe.fecCargarPropiedad("idctacte.codctacte", "1005", 0, 0), fe.UltimoMensajeError)
        Assert.True(fe.fecCargarPropiedad("ctacomitente.cuitAgente", "30755555559", 0, 0), fe.UltimoMensajeError)
        Assert.True(fe.fecCargarPropiedad("ctacomitente.idCuenta", "4455", 0, 0), fe.UltimoMensajeError)
        ' The reply is stored under fecinformarFacturaAgtDptoCltv and echoes the account code
        ' sent.
        Assert.True(fe.fecinformarFacturaAgtDptoCltv(), fe.UltimoMensajeError)
        Assert.Equal(0, fe.fecErrorItemCantidad)
        Assert.Equal("1005", fe.fecLeerPropiedad("fecinformarFacturaAgtDptoCltv", "idctacte", "", 0, 0))

        ' The informed account is found by its state.
        Assert.True(fe.fecconsultarCtasCtes("Emisor", "", "Emision", Date.Today.AddDays(-60).ToString("yyyyMMdd"), Date.Today.ToString("yyyyMMdd"), "InformadaAgDpto"), fe.UltimoMensajeError)
        ' Item index 0 is the first account the state query returns for the last 60 days as
        ' issuer.
        Assert.Equal("1005", fe.fecLeerPropiedad("fecconsultarCtasCtes", "arrayInfosCtaCte.codCtaCte", "", 0, 0))
    End Sub

    <Fact>
    Public Sub fecconsultarObligadoRecepcion_ConsultaLaCuitPedida()
        Assert.True(fe.fecconsultarObligadoRecepcion("30733333337"), fe.UltimoMensajeError)
        ' The same query answers S for one CUIT and N for this test CUIT itself, so the CUIT
        ' argument, not the caller, decides the answer.
        Assert.Equal("S", fe.fecLeerPropiedad("fecconsultarObligadoRecepcion", "respuesta", "", 0, 0))

        Assert.True(fe.fecconsultarObligadoRecepcion(Cuit), fe.UltimoMensajeError)
        Assert.Equal("N", fe.fecLeerPropiedad("fecconsultarObligadoRecepcion", "respuesta", "", 0, 0))
    End Sub

    ' Outside test mode no request is sent, so the call does not report success.
    <Fact>
    Public Sub fecconsultarObligadoRecepcion_EnModoFiscal_NoSeEnviaYDaFalso()
        Dim fiscal As New Factura
        ' iniciar in Fiscal mode with a license path under a fresh Guid name, where no file is
        ' expected, returns False. The query is then called on this instance regardless.
        Assert.False(fiscal.iniciar(Factura.modoFiscal.Fiscal, Cuit, "", IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".lic")))
        Assert.False(fiscal.fecconsultarObligadoRecepcion(Cuit))
        Assert.Contains("no soportado", fiscal.UltimoMensajeError)
    End Sub

    <Fact>
    Public Sub fecconsultarMontoObligadoRecepcion_SegunLaFechaDeEmision()
        ' Dates go as yyyyMMdd. For one CUIT, the earlier issue date gives N with a threshold of
        ' 195000 and the later one gives S with 3958316.
        Assert.True(fe.fecconsultarMontoObligadoRecepcion("30744444443", "20210331"), fe.UltimoMensajeError)
        Assert.Equal("N", fe.fecLeerPropiedad("fecconsultarMontoObligadoRecepcion", "obligado", "", 0, 0))
        Assert.Equal(195000D, CDec(fe.fecLeerPropiedad("fecconsultarMontoObligadoRecepcion", "montoDesde", "", 0, 0)))

        Assert.True(fe.fecconsultarMontoObligadoRecepcion("30744444443", "20240415"), fe.UltimoMensajeError)
        Assert.Equal("S", fe.fecLeerPropiedad("fecconsultarMontoObligadoRecepcion", "obligado", "", 0, 0))
        Assert.Equal(3958316D, CDec(fe.fecLeerPropiedad("fecconsultarMontoObligadoRecepcion", "montoDesde", "", 0, 0)))
    End Sub

    <Fact>
    Public Sub fecconsultarComprobantes_ListaLosRecibidosEnElRango()
        Dim desde As String = Date.Today.AddDays(-10).ToString("yyyyMMdd")
        Dim hasta As String = Date.Today.ToString("yyyyMMdd")
        Assert.True(fe.fecconsultarComprobantes("Receptor", "", "", "", "Emision", desde, hasta, "", ""), fe.UltimoMensajeError)

        ' The count comes back as a string. The next line reads codCtaCte for each item index from
        ' 0 to count - 1 through the fourth argument.
        Dim cantidad As Integer = CInt(fe.fecLeerPropiedad("fecconsultarComprobantes", "arrayComprobantes.itemcantidad", "", 0, 0))
        Dim cuentas As List(Of String) = Enumerable.Range(0, cantidad).Select(Function(i) fe.fecLeerPropiedad("fecconsultarComprobantes", "arrayComprobantes.codCtaCte", "", i, 0)).ToList()
        Assert.Contains("1001", cuentas)
        Assert.Contains("1002", cuentas)
        Assert.DoesNotContain("1003", cuentas)
        ' As Receptor, 1004 cannot appear, since this CUIT issued it.
        Assert.DoesNotContain("1004", cuentas)
    End Sub

    <Fact>
    Public Sub fecconsultarCtasCtes_EstadoModificable_SoloLasModificables()
        ' Of the two accounts this CUIT issued, 1004 stays Modificable; 1005 is past its
        ' acceptance deadline.
        Dim desde As String = Date.Today.AddDays(-60).ToString("yyyyMMdd")
        Dim hasta As String = Date.Today.ToString("yyyyMMdd")
        Assert.True(fe.fecconsultarCtasCtes("Emisor", "", "Emision", desde, hasta, "Modificable"), fe.UltimoMensajeError)

        Assert.Equal("1", fe.fecLeerPropiedad("fecconsultarCtasCtes", "arrayInfosCtaCte.itemcantidad", "", 0, 0))
        Assert.Equal("1004", fe.fecLeerPropiedad("fecconsultarCtasCtes", "arrayInfosCtaCte.codCtaCte", "", 0, 0))
    End Sub

    <Fact>
    Public Sub fecconsultarTiposMotivosRechazo_DevuelveLaLista()
        Assert.True(fe.fecconsultarTiposMotivosRechazo(), fe.UltimoMensajeError)
        Assert.Equal("4", fe.fecLeerPropiedad("fecconsultarTiposMotivosRechazo", "itemcantidad", "", 0, 0))
        ' Index 3 is the last of the four reasons.
        Assert.Equal("Diferencias de precio o cantidad", fe.fecLeerPropiedad("fecconsultarTiposMotivosRechazo", "descripcion", "", 3, 0))
    End Sub

    <Fact>
    Public Sub fecconsultarTiposMotivosRechazo_SinTicket_DaError()
        Dim otra As New Factura
        ' iniciar in Test mode with two empty arguments and no fecObtenerTicketAcceso call, so
        ' this instance holds no wsfecred ticket.
        otra.iniciar(Factura.modoFiscal.Test, Cuit, "", "")

        ' Without a ticket the call itself returns False with UltimoNumeroError 66, unlike the
        ' unknown-account query, which returns True.
        Assert.False(otra.fecconsultarTiposMotivosRechazo())
        Assert.Equal(66, otra.UltimoNumeroError)
    End Sub

End Class
