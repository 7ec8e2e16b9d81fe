Imports WSAFIPFE

' Grain settlement (wslpg) and grain certificates: authorize, adjust, cancel and query a
' settlement, a secondary settlement (lpgVersion 1), a list, the certificates' last order number
' and a certificate's authorization, through the real Factura class against the stand-in
' (stubs/server/Wslpg.cs) in test mode.
Public Class FacturaLpgTests
    Implements IClassFixture(Of FacturaLpgTests.Sesion)

    Public Const Cuit As String = Certificados.Cuit
    ''' <summary>
    ''' Settlements use point 3 and the certificate test uses point 4, which keeps the certificate
    ''' numbering of point 3 at 0 in the numbering test.
    ''' </summary>
    Public Const PtoEmision As String = "3"

    ' One session a run: the login service gives one ticket per certificate and service.
    Public Class Sesion
        Public ReadOnly Fe As Factura = Certificados.FacturaEnTest()
        ''' <summary>
        ''' Initialized after Fe, in declaration order, so the wslpg login runs once on the shared
        ''' instance.
        ''' </summary>
        Public ReadOnly TicketObtenido As Boolean = Fe.lpgObtenerTicketAcceso()
    End Class

    Private ReadOnly s As Sesion
    Private ReadOnly fe As Factura

    ''' <summary>
    ''' Unlike the other classes, the constructor does not assert the login. Each test that needs
    ''' the ticket checks s.TicketObtenido itself, so the no-ticket test still runs when the login
    ''' fails.
    ''' </summary>
    Public Sub New(sesion As Sesion)
        s = sesion
        fe = sesion.Fe
    End Sub

    ' A sale of 30 t of soybean at 250000 a tonne with 10.5 % VAT, numbered nroOrden.
    Private Sub CargarLiquidacion(nroOrden As Long, Optional f As Factura = Nothing)
        ' If returns f when it is given and the shared field otherwise. This local shadows the
        ' field, so every line below writes to the chosen instance.
        Dim fe As Factura = If(f, Me.fe)
        fe.lpgptoEmision = PtoEmision
        fe.lpgnroOrden = nroOrden.ToString()
        fe.lpgcuitComprador = Cuit
        fe.lpgnroActComprador = "40"
        fe.lpgnroIngBrutoComprador = Cuit
        fe.lpgcodTipoOperacion = "1"
        fe.lpgcodPuerto = "14"
        fe.lpgdesPuertoLocalidad = "ROSARIO"
        fe.lpgcodGrano = "23"
        fe.lpgcuitVendedor = "30500010912"
        fe.lpgnroIngBrutoVendedor = "30500010912"
        fe.lpgactuaCorredor = "N"
        fe.lpgliquidaCorredor = "N"
        fe.lpgprecioRefTn = 250000
        fe.lpgcodGradoRef = "G1"
        fe.lpgcodGradoEnt = "G1"
        fe.lpgfactorEnt = 100
        fe.lpgprecioFleteTn = 0
        fe.lpgalicIvaOperacion = 10.5
        fe.lpgcampaniaPPal = "2425"
        fe.lpgcodLocalidadProcedencia = "2000"
        fe.lpgcodProvProcedencia = "12"
        fe.lpgfechaPrecioOperacion = Date.Today.ToString("yyyyMMdd")
        ' With no certificates listed, the weight comes from lpgpesonetosincertificado. Its 30000
        ' is the 30 t above, as the version 1 test's pesoNetoEnTn of 30 with factor 1000 shows.
        fe.lpgcertificadosItemCantidad = 0
        fe.lpgpesonetosincertificado = "30000"
    End Sub

    ' Authorizes the next settlement of PtoEmision and returns its COE.
    Private Function Autorizar() As String
        ' Reading the last number just before loading keeps this right whatever other tests
        ' numbered first. The second read checks that authorizing took exactly that number.
        Dim ultimo As Integer = fe.lpgliquidacionUltimoNroOrdenConsultar(PtoEmision)
        CargarLiquidacion(ultimo + 1)
        Assert.True(fe.lpgliquidacionAutorizar(), fe.UltimoMensajeError)
        Assert.Equal(0, fe.lpgErrorItemCantidad)
        Assert.Equal(ultimo + 1, fe.lpgliquidacionUltimoNroOrdenConsultar(PtoEmision))
        Return fe.lpgRespuestaCoe
    End Function

    <Fact>
    Public Sub lpgliquidacionAutorizar_DaUnCOEQueLaConsultaMuestraActivo()
        Assert.True(s.TicketObtenido, fe.UltimoMensajeError)
        Dim coe As String = Autorizar()
        ' lpgnroOrden is saved before the query because the query returns its number in
        ' lpgRespuestanroOrden.
        Dim nroOrden As String = fe.lpgnroOrden

        Assert.Matches("^\d{12}$", coe)
        Assert.Equal("AC", fe.lpgRespuestaEstado)
        ' 30 t × 250000 = 7500000, and 10.5 % of it is 787500. Their sum, 8287500, is the net to
        ' pay.
        Assert.Equal(7500000.0, fe.lpgRespuestasubtotal)
        Assert.Equal(787500.0, fe.lpgRespuestaimporteiva)
        Assert.Equal(8287500.0, fe.lpgRespuestatotalNetoAPagar)

        ' The query by COE refills the same lpgRespuesta properties, so from here they come from
        ' the query, not from the authorization.
        Assert.True(fe.lpgliquidacionXCOEConsultar(coe), fe.UltimoMensajeError)
        Assert.Equal(0, fe.lpgErrorItemCantidad)
        Assert.Equal(coe, fe.lpgRespuestaCoe)
        Assert.Equal("AC", fe.lpgRespuestaEstado)
        Assert.Equal(nroOrden, fe.lpgRespuestanroOrden)
    End Sub

    <Fact>
    Public Sub lpgliquidacionAutorizar_Version1_AutorizaUnaSecundariaQueSuCOEMuestra()
        Assert.True(s.TicketObtenido, fe.UltimoMensajeError)
        ' The version lives on the shared instance. The Finally puts it back to 0 so a failed
        ' assert does not leave later tests sending version 1 requests.
        fe.lpgVersion = 1
        Try
            Dim ultimo As Integer = fe.lpgliquidacionUltimoNroOrdenConsultar(PtoEmision)
            CargarLiquidacion(ultimo + 1)
            fe.lpgprecioOperacion = 260000
            ' Factor 1000 turns the loaded 30000 into 30 t, read back below as pesoNetoEnTn "30",
            ' and 30 × 260000 gives the subtotal of 7800000.
            fe.lpgpesonetoFactor = 1000
            Assert.True(fe.lpgliquidacionAutorizar(), fe.UltimoMensajeError)
            Assert.Equal(0, fe.lpgErrorItemCantidad)
            Dim coe As String = fe.lpgRespuestaCoe
            Assert.Matches("^\d{12}$", coe)
            Assert.Equal(7800000.0, fe.lpgRespuestasubtotal)
            Assert.Equal(ultimo + 1, fe.lpgliquidacionUltimoNroOrdenConsultar(PtoEmision))

            Assert.True(fe.lpgliquidacionXCOEConsultar(coe), fe.UltimoMensajeError)
            Assert.Equal(coe, fe.lpgRespuestaCoe)
            Assert.Equal("AC", fe.lpgRespuestaEstado)
            Assert.Equal((ultimo + 1).ToString(), fe.lpgRespuestanroOrden)
            Assert.Equal("30", fe.lpgLeerRespuestaConsulta("liquidacion.pesoNetoEnTn", 0, 0))
        Finally
            fe.lpgVersion = 0
        End Try
    End Sub

    <Fact>
    Public Sub lpgliquidacionAutorizar_NumeroDeOrdenQueNoSigueOGranoDesconocido_DevuelveLosErrores()
        Assert.True(s.TicketObtenido, fe.UltimoMensajeError)
        Dim ultimo As Integer = fe.lpgliquidacionUltimoNroOrdenConsultar(PtoEmision)

        ' Two faults at once: the number skips one (ultimo + 2), and grain 999 is unknown.
        CargarLiquidacion(ultimo + 2)
        fe.lpgcodGrano = "999"
        Assert.True(fe.lpgliquidacionAutorizar(), fe.UltimoMensajeError)
        Assert.Equal(2, fe.lpgErrorItemCantidad)
        ' IndiceItem selects which error the lpgError properties read. The grain error 1103 comes
        ' first and the numbering error 1201 second.
        fe.IndiceItem = 0
        Assert.Equal("1103", fe.lpgErrorCodigo)
        fe.IndiceItem = 1
        Assert.Equal("1201", fe.lpgErrorCodigo)
        Assert.Contains("no es correlativo", fe.lpgErrorDescripcion)
        ' A rejected settlement does not take its number.
        Assert.Equal(ultimo, fe.lpgliquidacionUltimoNroOrdenConsultar(PtoEmision))
    End Sub

    ' A business error (errores) and a format error (erroresFormato) in one reply: both are kept, in that order.
    <Fact>
    Public Sub lpgliquidacionAutorizar_GranoDesconocidoYCuitDelVendedorMalFormada_DevuelveAmbasListas()
        Assert.True(s.TicketObtenido, fe.UltimoMensajeError)
        Dim ultimo As Integer = fe.lpgliquidacionUltimoNroOrdenConsultar(PtoEmision)

        CargarLiquidacion(ultimo + 1)
        fe.lpgcodGrano = "999"
        ' Ten digits instead of eleven. The format error carries the field name as its code.
        fe.lpgcuitVendedor = "3050001091"
        Assert.True(fe.lpgliquidacionAutorizar(), fe.UltimoMensajeError)
        Assert.Equal(2, fe.lpgErrorItemCantidad)
        fe.IndiceItem = 0
        ' lpgErrorTipo is 0 for the business error and 1 for the format error.
        Assert.Equal("1103 0", fe.lpgErrorCodigo & " " & fe.lpgErrorTipo)
        Assert.Contains("grano 999", fe.lpgErrorDescripcion)
        fe.IndiceItem = 1
        Assert.Equal("cuitVendedor 1", fe.lpgErrorCodigo & " " & fe.lpgErrorTipo)
        Assert.Equal(ultimo, fe.lpgliquidacionUltimoNroOrdenConsultar(PtoEmision))
    End Sub

    <Fact>
    Public Sub lpgliquidacionAutorizar_SinTicket_DevuelveElErrorDeAutenticacion()
        Dim sinTicket As New Factura
        sinTicket.iniciar(Factura.modoFiscal.Test, Cuit, "", "")

        CargarLiquidacion(1, sinTicket)
        ' The return value goes unchecked. The missing ticket is not a local error, since
        ' UltimoNumeroError stays 0, but comes back as service error 1000 in the error list.
        sinTicket.lpgliquidacionAutorizar()
        Assert.Equal(0, sinTicket.UltimoNumeroError)
        Assert.Equal(1, sinTicket.lpgErrorItemCantidad)
        sinTicket.IndiceItem = 0
        Assert.Equal("1000", sinTicket.lpgErrorCodigo)
    End Sub

    <Fact>
    Public Sub lpgliquidacionAjustarUnificado_AjustaElCOEConElNumeroSiguiente()
        Assert.True(s.TicketObtenido, fe.UltimoMensajeError)
        Dim coe As String = Autorizar()
        ' The adjustment takes the next number of the same point, after the settlement just
        ' authorized.
        Dim nroOrden As Integer = fe.lpgliquidacionUltimoNroOrdenConsultar(PtoEmision) + 1

        fe.lpgnroOrden = nroOrden.ToString()
        fe.lpgcoeAjustado = coe
        fe.lpgImputacion = -1
        fe.lpgdiferenciaPrecioOperacion = 1000
        fe.lpgdiferenciaPesoNeto = "30000"
        ' One credit item and no debit. The Finally puts the credit count back to 0 so later
        ' authorizations on the shared instance carry no credit.
        fe.lpgcreditoItemcantidad = 1
        fe.lpgdebitoItemcantidad = 0
        Try
            Assert.True(fe.lpgliquidacionAjustarUnificado(), fe.UltimoMensajeError)
        Finally
            fe.lpgcreditoItemcantidad = 0
        End Try
        Assert.Equal(0, fe.lpgErrorItemCantidad)
        Assert.Matches("^\d{12}$", fe.lpgRespuestaCoe)
        ' The adjustment gets a COE of its own and points back to the adjusted one, and its number
        ' advances the settlements' numbering.
        Assert.NotEqual(coe, fe.lpgRespuestaCoe)
        Assert.Equal(coe, fe.lpgRespuestacoeAjustado)
        Assert.Equal(nroOrden.ToString(), fe.lpgRespuestanroOrden)
        Assert.Equal(nroOrden, fe.lpgliquidacionUltimoNroOrdenConsultar(PtoEmision))

        ' Once adjusted, a settlement can no longer be annulled: R with error 1302.
        Assert.Equal("R", fe.lpgliquidacionAnular(coe))
        fe.IndiceItem = 0
        Assert.Equal("1302", fe.lpgErrorCodigo)
    End Sub

    ' A credit by amounts on the settlements of a contract goes out with the credit's own figures.
    <Fact>
    Public Sub lpgliquidacionAjustarContrato_EnviaLosImportesDelCredito()
        Assert.True(s.TicketObtenido, fe.UltimoMensajeError)
        fe.lpgnumerContrato = "4711"
        ' The Finally clears the contract number and credit count from the shared instance, also
        ' when Autorizar fails inside the Try.
        Try
            Autorizar()
            fe.lpgnroOrden = (fe.lpgliquidacionUltimoNroOrdenConsultar(PtoEmision) + 1).ToString()
            fe.lpgImputacion = -1
            fe.lpgimporteAjustarIva105 = 1000
            fe.lpgcreditoItemcantidad = 1
            fe.lpgdebitoItemcantidad = 0
            Assert.True(fe.lpgliquidacionAjustarContrato(), fe.UltimoMensajeError)
        Finally
            fe.lpgcreditoItemcantidad = 0
            fe.lpgnumerContrato = ""
        End Try
        Assert.Equal(0, fe.lpgErrorItemCantidad)
        ' The 1000 credited comes back as a subtotal of -1000.
        Assert.Equal(-1000.0, fe.lpgRespuestasubtotal)
    End Sub

    <Fact>
    Public Sub lpgliquidacionAnular_LaAnulaYNoDosVeces()
        Assert.True(s.TicketObtenido, fe.UltimoMensajeError)
        Dim coe As String = Autorizar()

        ' A marks an accepted annulment, after which the query shows state AN. Annulling the same
        ' COE again gives R with 1301.
        Assert.Equal("A", fe.lpgliquidacionAnular(coe))
        Assert.Equal(0, fe.lpgErrorItemCantidad)
        Assert.True(fe.lpgliquidacionXCOEConsultar(coe), fe.UltimoMensajeError)
        Assert.Equal("AN", fe.lpgRespuestaEstado)

        Assert.Equal("R", fe.lpgliquidacionAnular(coe))
        fe.IndiceItem = 0
        Assert.Equal("1301", fe.lpgErrorCodigo)
    End Sub

    ' Version 0 annuls a primary settlement, version 1 a secondary one; each saves the request sent.
    <Fact>
    Public Sub lpgAnularPorContradocumento_AnulaYGuardaLaSolicitudEnviada()
        Assert.True(s.TicketObtenido, fe.UltimoMensajeError)
        ' A fresh temp path is used. The file is read and deleted after each call, so the version
        ' 1 check reads only its own request.
        Dim enviado As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".xml")
        Try
            For Each version As Integer In {0, 1}
                fe.lpgVersion = version
                Dim ultimo As Integer = fe.lpgliquidacionUltimoNroOrdenConsultar(PtoEmision)
                CargarLiquidacion(ultimo + 1)
                If version = 1 Then
                    fe.lpgprecioOperacion = 260000
                    fe.lpgpesonetoFactor = 1000
                End If
                Assert.True(fe.lpgliquidacionAutorizar(), fe.UltimoMensajeError)
                Dim coe As String = fe.lpgRespuestaCoe

                ' Set just for the annulment and cleared right after, so no other call on the
                ' shared instance writes the file.
                fe.ArchivoXMLEnviado = enviado
                ' The contradocument is numbered ultimo + 2, the next number after the settlement
                ' it annuls.
                Assert.True(fe.lpgAnularPorContradocumento(coe, PtoEmision, (ultimo + 2).ToString()), fe.UltimoMensajeError)
                fe.ArchivoXMLEnviado = ""
                Assert.Equal(0, fe.lpgErrorItemCantidad)
                Assert.Contains("<coeAnular>" & coe & "</coeAnular>", File.ReadAllText(enviado))
                File.Delete(enviado)
            Next
        Finally
            fe.ArchivoXMLEnviado = ""
            fe.lpgVersion = 0
        End Try
    End Sub

    <Fact>
    Public Sub lpgliquidacionXCOEConsultar_COEDesconocido_DevuelveElError()
        Assert.True(s.TicketObtenido, fe.UltimoMensajeError)

        ' An unknown COE still returns True. The failure is the single service error 1300, the
        ' same code the version 1 queries by COE and by order number report below.
        Assert.True(fe.lpgliquidacionXCOEConsultar("999999999999"), fe.UltimoMensajeError)
        Assert.Equal(1, fe.lpgErrorItemCantidad)
        fe.IndiceItem = 0
        Assert.Equal("1300", fe.lpgErrorCodigo)
    End Sub

    <Fact>
    Public Sub lpgliquidacionXCOEConsultar_Version1_COEDesconocido_DevuelveElError()
        Assert.True(s.TicketObtenido, fe.UltimoMensajeError)
        fe.lpgVersion = 1
        Try
            Assert.True(fe.lpgliquidacionXCOEConsultar("999999999999"), fe.UltimoMensajeError)
        Finally
            fe.lpgVersion = 0
        End Try
        Assert.Equal(1, fe.lpgErrorItemCantidad)
        fe.IndiceItem = 0
        Assert.Equal("1300", fe.lpgErrorCodigo)
    End Sub

    <Fact>
    Public Sub lpgliquidacionXNroOrdenConsultar_Version1_NumeroDesconocido_DevuelveElError()
        Assert.True(s.TicketObtenido, fe.UltimoMensajeError)
        fe.lpgVersion = 1
        Try
            Assert.True(fe.lpgliquidacionXNroOrdenConsultar(PtoEmision, "999999"), fe.UltimoMensajeError)
        Finally
            fe.lpgVersion = 0
        End Try
        Assert.Equal(1, fe.lpgErrorItemCantidad)
        fe.IndiceItem = 0
        Assert.Equal("1300", fe.lpgErrorCodigo)
    End Sub

    <Fact>
    Public Sub lpgtipoGranoConsultar_LeeLaListaDelServicio()
        Assert.True(s.TicketObtenido, fe.UltimoMensajeError)

        Assert.True(fe.lpgtipoGranoConsultar(), fe.UltimoMensajeError)
        Assert.True(fe.lpgListaItemCantidad > 0)
        Dim granos As New List(Of String)
        ' IndiceItem also steps through list items, and each step reads one grain's code and
        ' description.
        For i As Integer = 0 To fe.lpgListaItemCantidad - 1
            fe.IndiceItem = i
            granos.Add(fe.lpgListaCodigo & " " & fe.lpgListaDescripcion)
        Next
        ' 23 is the grain code CargarLiquidacion sends.
        Assert.Contains("23 SOJA", granos)
    End Sub

    ' One list holds the localities of every province, each with its province's code.
    <Fact>
    Public Sub lpgObtenerLocalidadesTodas_DevuelveLasDeTodasLasProvincias()
        Assert.True(s.TicketObtenido, fe.UltimoMensajeError)

        Assert.True(fe.lpgObtenerLocalidadesTodas(), fe.UltimoMensajeError)
        ' Index 8 is the last of the nine. lpgListaOtros carries the province code, here 12, as in
        ' the settlements' lpgcodProvProcedencia.
        Assert.Equal(9, fe.lpgListaItemCantidad)
        fe.IndiceItem = 8
        Assert.Equal("2002 VENADO TUERTO 12", fe.lpgListaCodigo & " " & fe.lpgListaDescripcion & " " & fe.lpgListaOtros)
    End Sub

    <Fact>
    Public Sub cgConsultarUltimoNroOrden_LlevaSuPropiaNumeracion()
        Assert.True(s.TicketObtenido, fe.UltimoMensajeError)
        Autorizar()

        ' After an authorization, point 3 has a settlement number above 0. The certificate
        ' numbering of that point still reads 0, and so does the call under lpgVersion 2.
        ' UltimoNumeroError 0 shows these zeros are answers, not failures.
        Assert.True(fe.lpgliquidacionUltimoNroOrdenConsultar(PtoEmision) > 0)
        Assert.Equal(0, fe.cgConsultarUltimoNroOrden(PtoEmision))
        fe.lpgVersion = 2
        Try
            Assert.Equal(0, fe.lpgliquidacionUltimoNroOrdenConsultar(PtoEmision))
        Finally
            fe.lpgVersion = 0
        End Try
        Assert.Equal(0, fe.UltimoNumeroError)
    End Sub

    <Fact>
    Public Sub cgAutorizar_DaElCOEDelCertificadoQueLaConsultaMuestraYQueSeAnulaEnDosPasos()
        Assert.True(s.TicketObtenido, fe.UltimoMensajeError)
        Const Pto As String = "4"
        ' Certificates use point 4, and the next number is read just before loading.
        Dim nro As Integer = fe.cgConsultarUltimoNroOrden(Pto) + 1
        ' LIMPIAR comes first so nothing from earlier certificate calls is carried over. Each pair
        ' loads at index 0, and a failure names the property.
        For Each p As String() In {
                New String() {"LIMPIAR", ""}, New String() {"cabecera.tipoCertificado", "P"},
                New String() {"cabecera.ptoEmision", Pto}, New String() {"cabecera.nroOrden", nro.ToString()},
                New String() {"cabecera.nroIngBrutoDepositario", Cuit}, New String() {"cabecera.titularGrano", "T"},
                New String() {"cabecera.cuitDepositante", "30500010912"}, New String() {"cabecera.cuitDepositanteNO", "F"},
                New String() {"cabecera.codGrano", "23"}, New String() {"cabecera.campania", "2425"},
                New String() {"primaria.nroActDepositario", "44"}, New String() {"primaria.ctg.itemcantidad", "1"},
                New String() {"primaria.ctg.nroCTG", "10100001"}, New String() {"primaria.ctg.nroCartaDePorte", "500000001"},
                New String() {"primaria.ctg.pesoNetoConfirmadoDefinitivo", "30000"},
                New String() {"primaria.ctg.pesoNetoMermaSecado", "500"}}
            Assert.True(fe.cgCargarPropiedad(p(0), p(1), 0), p(0) & ": " & fe.UltimoMensajeError)
        Next

        Assert.True(fe.cgAutorizar(), fe.UltimoMensajeError)
        Assert.Equal(0, fe.lpgErrorItemCantidad)
        Dim coe As String = fe.lpgRespuestaCoe
        Assert.Matches("^\d{12}$", coe)
        ' The certified net weight is the 30000 confirmed minus the 500 drying shrinkage: 29500.
        Assert.Equal(29500D, CDec(fe.cgLeerPropiedadRespuesta("cgautorizar", "pesosResumen.pesoNetoCertificado", 0)))
        Assert.Equal(nro, fe.cgConsultarUltimoNroOrden(Pto))

        Assert.True(fe.cgConsultarXCOE(coe), fe.UltimoMensajeError)
        Assert.Equal(coe, fe.cgLeerPropiedad("cgConsultarXCOE", "autorizacion.coe", "", 0))
        Assert.Equal("AC", fe.cgLeerPropiedad("cgConsultarXCOE", "autorizacion.estado", "", 0))

        ' Annulling a certificate takes two steps: the request leaves it PA, and only the
        ' confirmation makes the query show AN.
        Assert.Equal("PA", fe.lpgSolicitarAnulacion(coe))
        Assert.True(fe.lpgConfirmarAnulacion(coe), fe.UltimoMensajeError)
        Assert.Equal(0, fe.lpgErrorItemCantidad)
        Assert.True(fe.cgConsultarXCOE(coe), fe.UltimoMensajeError)
        Assert.Equal("AN", fe.cgLeerPropiedad("cgConsultarXCOE", "autorizacion.estado", "", 0))
    End Sub

End Class
