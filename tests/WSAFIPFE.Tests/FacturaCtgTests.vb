Imports WSAFIPFE

' Grain transport code (CTG): request, confirm, cancel, divert, query and the lists, through the
' real Factura class against the stand-in (stubs/server/Ctg.cs) in test mode. The certificate's
' CUIT requests each CTG and is also its destination, so it may confirm the arrival too.
Public Class FacturaCtgTests
    Implements IClassFixture(Of FacturaCtgTests.Sesion)

    Public Const Cuit As String = Certificados.Cuit
    ''' <summary>
    ''' Used as the addressee of each request. The change-of-destination test moves it to the
    ''' destination.
    ''' </summary>
    Public Const Destinatario As String = "30500010912"

    ' One session a run: the login service gives one ticket per certificate and service.
    Public Class Sesion
        Public ReadOnly Fe As Factura = Certificados.FacturaEnTest()
        Public ReadOnly TicketObtenido As Boolean = Fe.g1ObtenerTicketAcceso()
        ''' <summary>
        ''' The start point is 500000000 plus the clock ticks mod 100000000. For example, ticks
        ''' ending in 12345678 give 512345678, and the first waybill is 512345679. A later run
        ''' starts elsewhere, so it is unlikely to reuse an earlier run's numbers.
        ''' </summary>
        Private cartaPorte As Long = 500000000L + (DateTime.Now.Ticks Mod 100000000L)

        ''' <summary>
        ''' Each call gives the next unused waybill for this run, shared by all tests in the class
        ''' through the fixture.
        ''' </summary>
        Public Function NuevaCartaPorte() As String
            cartaPorte += 1
            Return cartaPorte.ToString()
        End Function
    End Class

    Private ReadOnly s As Sesion
    Private ReadOnly fe As Factura

    Public Sub New(sesion As Sesion)
        s = sesion
        fe = sesion.Fe
        ' The version is reset because tests below switch it to 1 or 4 on the shared Factura.
        fe.g1Version = 0
    End Sub

    ''' <summary>
    ''' Fills every property that g1SolicitarCTGInicial sends. Species "4" is the one listed as
    ''' SOJA, and 120 km is checked in the sent XML for version 1.
    ''' </summary>
    Private Sub CargarSolicitud(cartaPorte As String)
        fe.g1CTGCuitRepresentado = Cuit
        fe.g1CTGCartaPorte = cartaPorte
        fe.g1CTGCodigoEspecie = "4"
        fe.g1CTGCodigoCosecha = "2425"
        fe.g1CTGCodigoLocalidadOrigen = 2600
        fe.g1CTGCodigoLocalidadDestino = 2200
        fe.g1CTGCuitDestino = Cuit
        fe.g1CTGCuitDestinatario = Destinatario
        fe.g1CTGCuitTrasnportista = "20222222223"
        fe.g1CTGCuitCanjeadorNO = True
        fe.g1CTGPatente = "AB123CD"
        fe.g1CTGKmRecorridos = 120
        fe.g1CTGPesoNeto = "30000"
        fe.g1CTGCantHoras = 12
    End Sub

    ' Requests a CTG for a new waybill and returns the waybill; the number is in g1CTGRespuesta.
    Private Function Solicitar() As String
        Dim cartaPorte As String = s.NuevaCartaPorte()
        CargarSolicitud(cartaPorte)
        Assert.True(fe.g1SolicitarCTGInicial(), fe.UltimoMensajeError)
        Assert.Equal(0, fe.g1CTGRespuestaErrorItemCantidad)
        Return cartaPorte
    End Function

    ''' <summary>
    ''' The detail query fills a list. Item 0 is selected through g1IndiceItem before its state is
    ''' read.
    ''' </summary>
    Private Function Estado(ctg As String) As String
        Assert.True(fe.g1ConsultarDetalleCTG(Cuit, ctg), fe.UltimoMensajeError)
        fe.g1IndiceItem = 0
        Return fe.g1CTGConsultaEstado
    End Function

    <Fact>
    Public Sub g1SolicitarCTGInicial_OtorgaUnNumeroQueLaConsultaMuestraOtorgado()
        ' Each test checks the ticket itself, since the constructor does not.
        Assert.True(s.TicketObtenido, fe.UltimoMensajeError)
        Dim cartaPorte As String = Solicitar()
        Dim ctg As String = fe.g1CTGRespuesta

        Assert.Matches("^\d{11}$", ctg)
        Assert.Equal(cartaPorte, fe.g1CTGRespuestaCartaPorte)
        Assert.NotEmpty(fe.g1CTGRespuestaFechaEmision)
        Assert.Equal("Otorgado", Estado(ctg))
        Assert.Equal(cartaPorte, fe.g1CTGConsultaCartaPorte)
    End Sub

    <Fact>
    Public Sub g1SolicitarCTGInicial_CartaDePorteConCTGVigenteOEspecieDesconocida_DaErroresSinNumero()
        Assert.True(s.TicketObtenido, fe.UltimoMensajeError)
        Dim cartaPorte As String = Solicitar()

        ' The same waybill again: the call returns True, but the CTG is "0" with one error.
        CargarSolicitud(cartaPorte)
        Assert.True(fe.g1SolicitarCTGInicial(), fe.UltimoMensajeError)
        Assert.Equal("0", fe.g1CTGRespuesta)
        Assert.Equal(1, fe.g1CTGRespuestaErrorItemCantidad)
        Assert.Contains("ya tiene un CTG vigente", fe.g1CTGRespuestaError1)

        CargarSolicitud(s.NuevaCartaPorte())
        fe.g1CTGCodigoEspecie = "99"
        ' The return value is ignored. The rejection is read from the response fields.
        fe.g1SolicitarCTGInicial()
        Assert.Equal("0", fe.g1CTGRespuesta)
        Assert.Contains("especie 99", fe.g1CTGRespuestaError1)
    End Sub

    <Fact>
    Public Sub g1SolicitarCTGInicial_SinTicket_TraeElErrorDeAutenticacion()
        ' A separate Factura that never asked for a ticket. The request still returns True, and
        ' the authentication error comes back as the only error item.
        Dim sinTicket As New Factura
        sinTicket.iniciar(Factura.modoFiscal.Test, Cuit, "", "")
        sinTicket.g1CTGCuitRepresentado = Cuit

        Assert.True(sinTicket.g1SolicitarCTGInicial(), sinTicket.UltimoMensajeError)
        Assert.Equal("0", sinTicket.g1CTGRespuesta)
        Assert.Equal(1, sinTicket.g1CTGRespuestaErrorItemCantidad)
        Assert.Equal("No se informaron token y sign", sinTicket.g1CTGRespuestaError1)
    End Sub

    <Fact>
    Public Sub g1ConfirmarArriboYDefinitivo_CambianElEstadoEnOrden()
        Assert.True(s.TicketObtenido, fe.UltimoMensajeError)
        Dim cartaPorte As String = Solicitar()
        Dim ctg As String = fe.g1CTGRespuesta

        ' Definitive confirmation before arrival is refused and returns False, unlike the request
        ' errors above.
        Assert.False(fe.g1ConfirmarCTGDefinitivamente(Cuit, cartaPorte, ctg))
        Assert.Contains("solo se confirma definitivamente", fe.g1CTGRespuestaError1)

        fe.g1CTG = ctg
        fe.g1CTGCartaPorte = cartaPorte
        fe.g1CTGCantKilosCartaPore = "29950"
        fe.g1CTGEstablecimientoNO = True
        Assert.True(fe.g1ConfirmarArribo(), fe.UltimoMensajeError)
        Assert.Equal(0, fe.g1CTGRespuestaErrorItemCantidad)
        Assert.Equal(ctg, fe.g1CTGRespuesta)
        ' A confirmed arrival returns a non-zero operation code. The last test checks it goes back
        ' to "0" on a rejection.
        Assert.NotEqual("0", fe.g1CTGRespuestaCodigoOperacion)
        Assert.Equal("Confirmado", Estado(ctg))

        Assert.True(fe.g1ConfirmarDefinitivo(Cuit, cartaPorte, ctg), fe.UltimoMensajeError)
        Assert.Equal("Confirmado Definitivo", Estado(ctg))
    End Sub

    <Fact>
    Public Sub g1ConfirmarDefinitivo_Versiones1y4_GuardanLaRespuestaRecibida()
        Assert.True(s.TicketObtenido, fe.UltimoMensajeError)
        ' A unique temporary file, so parallel runs do not mix up their received XML.
        Dim recibido As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".xml")
        Try
            For Each version As Integer In {1, 4}
                ' Each round requests and confirms arrival with version 0. Only the definitive
                ' confirmation uses version 1 or 4.
                fe.g1Version = 0
                Dim cartaPorte As String = Solicitar()
                Dim ctg As String = fe.g1CTGRespuesta
                fe.g1CTG = ctg
                fe.g1CTGCartaPorte = cartaPorte
                fe.g1CTGEstablecimientoNO = True
                Assert.True(fe.g1ConfirmarArribo(), fe.UltimoMensajeError)

                fe.g1Version = version
                fe.ArchivoXMLRecibido = recibido
                Assert.True(fe.g1ConfirmarDefinitivo(Cuit, cartaPorte, ctg), fe.UltimoMensajeError)
                ' Recording stops before the file is read. The file is deleted at the end of each
                ' round, so the second check sees only version 4's response.
                fe.ArchivoXMLRecibido = ""
                Assert.Contains("<confirmarDefinitivoReturnType", File.ReadAllText(recibido))
                File.Delete(recibido)
            Next
        Finally
            fe.ArchivoXMLRecibido = ""
            fe.g1Version = 0
        End Try
    End Sub

    <Fact>
    Public Sub g2yg4ConsultarCTGPendientesResolucion_DanDestinoYFechaDeEmisionDeLosOtorgados()
        Assert.True(s.TicketObtenido, fe.UltimoMensajeError)
        Solicitar()
        Dim ctg As String = fe.g1CTGRespuesta

        ' Both pending queries fill the same g1CTGConsulta list that the loop reads. Here the
        ' state is lowercase "otorgado", unlike "Otorgado" in the detail query.
        For Each consultar As Func(Of Boolean) In {New Func(Of Boolean)(AddressOf fe.g2ConsultarCTGPendientesResolucion),
                                                   New Func(Of Boolean)(AddressOf fe.g4ConsultarCTGPendientesResolucion)}
            Assert.True(consultar(), fe.UltimoMensajeError)
            Dim hallado As Boolean = False
            For i As Integer = 0 To fe.g1CTGConsultaItemCantidad - 1
                fe.g1IndiceItem = i
                If fe.g1CTGConsultaCTG = ctg Then
                    hallado = True
                    Assert.Equal("otorgado", fe.g1CTGConsultaEstado)
                    Assert.Equal(Cuit, fe.g1CTGConsultaDestino)
                    ' Only the start is checked: dd/mm/yyyy, with possible text after it.
                    Assert.Matches("^\d{2}/\d{2}/\d{4}", fe.g1CTGConsultaFechaEmision)
                End If
            Next
            Assert.True(hallado)
        Next
    End Sub

    <Fact>
    Public Sub g1AnularCTG_LoAnulaYLuegoNoSeConfirmaNiSeAnulaOtraVez()
        Assert.True(s.TicketObtenido, fe.UltimoMensajeError)
        Dim cartaPorte As String = Solicitar()
        Dim ctg As String = fe.g1CTGRespuesta

        ' Waybill "1" does not match this CTG, so nothing is annulled and the call returns False.
        Assert.False(fe.g1AnularCTG(Cuit, "1", ctg))
        Assert.Contains("no corresponde al CTG", fe.g1CTGRespuestaError1)

        Assert.True(fe.g1AnularCTG(Cuit, cartaPorte, ctg), fe.UltimoMensajeError)
        Assert.Equal(ctg, fe.g1CTGRespuesta)
        Assert.Equal("Anulado", Estado(ctg))

        ' A second annul returns False. The arrival after it returns nothing checked here except
        ' one error item.
        Assert.False(fe.g1AnularCTG(Cuit, cartaPorte, ctg))
        Assert.Contains("esta Anulado", fe.g1CTGRespuestaError1)
        fe.g1CTG = ctg
        fe.g1CTGCartaPorte = cartaPorte
        fe.g1CTGEstablecimientoNO = True
        fe.g1ConfirmarArribo()
        Assert.Equal(1, fe.g1CTGRespuestaErrorItemCantidad)
    End Sub

    <Fact>
    Public Sub g1desviarCTGAOtroDestino_CambiaLaLocalidadDeDestino()
        Assert.True(s.TicketObtenido, fe.UltimoMensajeError)
        Dim cartaPorte As String = Solicitar()
        Dim ctg As String = fe.g1CTGRespuesta

        ' Diverts to locality 2000. The detail query then shows ROSARIO as destination.
        Assert.True(fe.g1desviarCTGAOtroDestino(Cuit, cartaPorte, ctg, 2000, Cuit), fe.UltimoMensajeError)
        Assert.True(fe.g1ConsultarDetalleCTG(Cuit, ctg), fe.UltimoMensajeError)
        fe.g1IndiceItem = 0
        Assert.Equal("ROSARIO", fe.g1CTGConsultaLocalidadDestino)

        ' Locality 1 is refused, and the error names it.
        Assert.False(fe.g1desviarCTGAOtroDestino(Cuit, cartaPorte, ctg, 1, Cuit))
        Assert.Contains("localidad de destino 1", fe.g1CTGRespuestaError1)
    End Sub

    <Fact>
    Public Sub g1cambiarDestinoDestinatarioCTGRechazado_EnviaElDestinoYElDestinatario()
        Assert.True(s.TicketObtenido, fe.UltimoMensajeError)
        Dim cartaPorte As String = Solicitar()
        Dim ctg As String = fe.g1CTGRespuesta
        ' The CTG must first be rejected, here for humidity, before its destination and addressee
        ' can change.
        Assert.True(fe.g1RechazarCTG(Cuit, cartaPorte, ctg, "humedad"), fe.UltimoMensajeError)

        ' The argument order puts Destinatario as destination and this CUIT as addressee. The
        ' asserts below check exactly that swap, and the state back at Otorgado.
        Assert.True(fe.g1cambiarDestinoDestinatarioCTGRechazado(Cuit, cartaPorte, ctg, 2000, Destinatario, Cuit), fe.UltimoMensajeError)
        Assert.Equal("Otorgado", Estado(ctg))
        Assert.Equal(Destinatario, fe.g1CTGConsultaCUITDestino)
        Assert.Equal(Cuit, fe.g1CTGConsultaCUITDestinatario)
    End Sub

    <Fact>
    Public Sub g1ConsultarCTG_ListaElCTGDeLaCartaDePorteYNadaParaOtra()
        Assert.True(s.TicketObtenido, fe.UltimoMensajeError)
        Dim cartaPorte As String = Solicitar()
        Dim ctg As String = fe.g1CTGRespuesta

        fe.g1CTGCuitRepresentado = Cuit
        fe.g1CTGCartaPorte = cartaPorte
        ' The NO flags are set again before each query below.
        fe.g1CTGNO = True
        fe.g1CTGCuitDestinoNO = True
        fe.g1CTGCuitSolicitanteNO = True
        Assert.True(fe.g1ConsultarCTG(), fe.UltimoMensajeError)
        Assert.Equal(1, fe.g1CTGConsultaItemCantidad)
        fe.g1IndiceItem = 0
        Assert.Equal(ctg, fe.g1CTGConsultaCTG)
        Assert.Equal("Otorgado", fe.g1CTGConsultaEstado)

        ' A waybill never used: False, an empty list and "No se encontraron CTG".
        fe.g1CTGCartaPorte = s.NuevaCartaPorte()
        fe.g1CTGNO = True
        fe.g1CTGCuitDestinoNO = True
        fe.g1CTGCuitSolicitanteNO = True
        Assert.False(fe.g1ConsultarCTG())
        Assert.Equal(0, fe.g1CTGConsultaItemCantidad)
        Assert.Contains("No se encontraron CTG", fe.g1CTGRespuestaError1)

        fe.g1CTGCartaPorte = cartaPorte
        fe.g1CTG = "1"
        fe.g1CTGNO = True
        fe.g1CTGCuitDestinoNO = True
        fe.g1CTGCuitSolicitanteNO = True
        ' g1CTGNO goes back to False, so CTG "1" is sent with the real waybill. No CTG matches
        ' both, so the list is empty.
        fe.g1CTGNO = False
        Assert.False(fe.g1ConsultarCTG())
        Assert.Equal(0, fe.g1CTGConsultaItemCantidad)
    End Sub

    <Fact>
    Public Sub g1ConsultarDetalleCTG_NumeroDesconocido_DaFalsoConElError()
        Assert.True(s.TicketObtenido, fe.UltimoMensajeError)

        ' Unlike the cpe query, an unknown CTG here returns False, with the message in the first
        ' error.
        Assert.False(fe.g1ConsultarDetalleCTG(Cuit, "99999999999"))
        Assert.Equal(0, fe.g1CTGConsultaItemCantidad)
        Assert.Equal("El CTG 99999999999 no existe", fe.g1CTGRespuestaError1)
    End Sub

    <Fact>
    Public Sub g1ConsultarProvinciasYEspecies_LeenLasListasDelServicio()
        Assert.True(s.TicketObtenido, fe.UltimoMensajeError)

        Assert.True(fe.g1ConsultarProvincias(), fe.UltimoMensajeError)
        Assert.True(fe.g1ProvinciaItemCantidad > 0)
        ' These lists are read through IndiceItem, not g1IndiceItem. Index 1 holds code 1.
        fe.IndiceItem = 1
        Assert.Equal(1, fe.g1ProvinciaCodigo)
        Assert.Equal("BUENOS AIRES", fe.g1ProvinciaDescripcion)

        Assert.True(fe.g1ConsultarEspecies(), fe.UltimoMensajeError)
        Assert.True(fe.g1EspecieItemCantidad > 0)
        Dim especies As New List(Of String)
        For i As Integer = 0 To fe.g1EspecieItemCantidad - 1
            fe.IndiceItem = i
            especies.Add(fe.g1EspecieCodigo & " " & fe.g1EspecieDescripcion)
        Next
        Assert.Contains("4 SOJA", especies)
    End Sub

    <Fact>
    Public Sub g1ObtenerLocalidadesTodas_ListaLocalidadesDeCadaProvincia()
        Assert.True(s.TicketObtenido, fe.UltimoMensajeError)
        Assert.True(fe.g1ConsultarProvincias(), fe.UltimoMensajeError)
        ' Sorted sets ignore order and repeats. The compare below therefore holds only if every
        ' listed province has at least one locality and no locality names an unlisted province.
        Dim provincias As New SortedSet(Of Integer)
        For i As Integer = 0 To fe.g1ProvinciaItemCantidad - 1
            fe.IndiceItem = i
            provincias.Add(fe.g1ProvinciaCodigo)
        Next

        Assert.True(fe.g1ObtenerLocalidadesTodas(), fe.UltimoMensajeError)
        Dim conLocalidades As New SortedSet(Of Integer)
        For i As Integer = 0 To fe.g1LocalidadTodasItemCantidad - 1
            fe.IndiceItem = i
            Assert.NotEqual(0, fe.g1LocalidadTodasCodigo)
            conLocalidades.Add(fe.g1LocalidadTodasCodigoProvincia)
        Next
        Assert.Equal(provincias.ToList(), conLocalidades.ToList())
    End Sub

    <Fact>
    Public Sub g1Version1y4_UsanLosServicios30y40SobreElMismoCTG()
        Assert.True(s.TicketObtenido, fe.UltimoMensajeError)
        Dim enviado As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".xml")
        ' Every request sent is written to this file. The checks below read it to see what version
        ' 1 and 4 put in the XML.
        fe.ArchivoXMLEnviado = enviado
        Try
            fe.g1Version = 1
            Dim cartaPorte As String = s.NuevaCartaPorte()
            CargarSolicitud(cartaPorte)
            ' Set only for this version 1 request. CargarSolicitud does not set it.
            fe.g1CTGCuitCorredorNO = True
            Assert.True(fe.g1SolicitarCTGInicial(), fe.UltimoMensajeError)
            Assert.Equal(0, fe.g1CTGRespuestaErrorItemCantidad)
            Dim ctg As String = fe.g1CTGRespuesta
            Assert.Contains("<kmARecorrer>120</kmARecorrer>", File.ReadAllText(enviado))

            fe.g1Version = 4
            ' Version 4 diverts to locality 7000. Its request carries an empty turno element.
            Assert.True(fe.g1desviarCTGAOtroDestino(Cuit, cartaPorte, ctg, 7000, Cuit), fe.UltimoMensajeError)
            Assert.Contains("<turno />", File.ReadAllText(enviado))
            Assert.True(fe.g1AnularCTG(Cuit, cartaPorte, ctg), fe.UltimoMensajeError)

            ' Back on version 0, the detail shows both the annulment and the earlier diversion to
            ' TANDIL, done on the same CTG.
            fe.g1Version = 0
            Assert.Equal("Anulado", Estado(ctg))
            Assert.Equal("TANDIL", fe.g1CTGConsultaLocalidadDestino)
        Finally
            ' Recording and the version are reset even on failure, because the Factura is shared.
            fe.ArchivoXMLEnviado = ""
            fe.g1Version = 0
        End Try
    End Sub

    <Fact>
    Public Sub g1ConfirmarArribo_RechazoTrasUnArribo_NoDejaElCodigoNiLaFechaAnteriores()
        Assert.True(s.TicketObtenido, fe.UltimoMensajeError)
        Try
            ' Each round requests with version 0 and confirms arrival with the version under test.
            For Each version As Integer In {0, 1, 4}
                fe.g1Version = 0
                Dim cartaPorte As String = Solicitar()
                fe.g1CTG = fe.g1CTGRespuesta
                fe.g1CTGCartaPorte = cartaPorte
                fe.g1CTGCantKilosCartaPore = "29950"
                fe.g1CTGEstablecimientoNO = True
                fe.g1Version = version
                Assert.True(fe.g1ConfirmarArribo(), version & " " & fe.UltimoMensajeError)
                Assert.NotEqual("0", fe.g1CTGRespuestaCodigoOperacion)

                ' A second arrival on the same CTG is rejected. The operation code and date must
                ' be reset to "0" and "", not left from the successful arrival just before.
                fe.g1ConfirmarArribo()
                Assert.Contains("solo se confirma el arribo", fe.g1CTGRespuestaError1)
                Assert.Equal("0", fe.g1CTGRespuestaCodigoOperacion)
                Assert.Equal("", fe.g1CTGRespuestaFecha)
            Next
        Finally
            fe.g1Version = 0
        End Try
    End Sub

End Class
