Imports WSAFIPFE

' Electronic waybill (wscpe, truck) through the real Factura class against the stand-in: authorize,
' query, confirm arrival and definitively (first generation and cpeVersion 20), divert, annul,
' the province list, the address query and the rail query by operative number.
Public Class FacturaCpeTests
    Implements IClassFixture(Of FacturaCpeTests.Sesion)

    ''' <summary>
    ''' Every waybill below is requested with this CUIT as applicant, destination and addressee, so
    ''' the same ticket can also confirm arrival and definitive receipt.
    ''' </summary>
    Public Const Cuit As String = Certificados.Cuit
    Private Const Sucursal As Integer = 1
    Private Const Automotor As Integer = 74

    ' One session a run: the login service gives one ticket per certificate and service.
    Public Class Sesion
        Public ReadOnly Fe As Factura = Certificados.FacturaEnTest()
        ''' <summary>
        ''' Field initializers run in order, so Fe exists before the ticket is asked for. xUnit
        ''' builds this fixture once per class, so every test shares this one Factura and its
        ''' ticket.
        ''' </summary>
        Public ReadOnly TicketObtenido As Boolean = Fe.cpeObtenerTicketAcceso()
    End Class

    Private ReadOnly fe As Factura

    ''' <summary>
    ''' xUnit creates a new test class instance for each test but passes the same Sesion. That is
    ''' why the version goes back to 0 here, after a previous test may have left it at 20, 220 or
    ''' 240.
    ''' </summary>
    Public Sub New(sesion As Sesion)
        ' If the login failed, every test fails here with the library's last message instead of at
        ' a later service call.
        Assert.True(sesion.TicketObtenido, sesion.Fe.UltimoMensajeError)
        fe = sesion.Fe
        fe.cpeVersion = 0
    End Sub

    ''' <summary>
    ''' Loads one field of the cpeAutorizar request at the given repeat index. The test stops at the
    ''' first field the library refuses.
    ''' </summary>
    Private Sub Cargar(cTexto As String, cValor As String, Optional nIndice As Integer = 0)
        Assert.True(fe.CPECargarPropiedad("cpeAutorizar", cTexto, cValor, nIndice), fe.UltimoMensajeError)
    End Sub

    ' A truck waybill from Santa Fe, with this CUIT as destination and addressee; the next
    ' order number unless one is given.
    Private Function Autorizar(Optional nroOrden As Long = 0) As Boolean
        ' With no number given, it uses the last one the service reports plus one. For example, if
        ' the last is "41", it sends 42. CLng throws if the reply is not numeric.
        If nroOrden = 0 Then nroOrden = CLng(fe.cpeconsultarUltNroOrdenS(Automotor, Sucursal.ToString())) + 1
        ' LIMPIAR goes first, before any field of the request is loaded.
        Cargar("LIMPIAR", "")
        Cargar("cabecera.tipoCP", Automotor.ToString())
        Cargar("cabecera.cuitSolicitante", Cuit)
        Cargar("cabecera.sucursal", Sucursal.ToString())
        Cargar("cabecera.nroOrden", nroOrden.ToString())
        Cargar("origen.operador.codProvincia", "12")
        Cargar("origen.operador.codLocalidad", "5544")
        Cargar("origen.operador.planta", "1938")
        Cargar("correspondeRetiroProductor", "F")
        Cargar("esSolicitanteCampo", "F")
        Cargar("datosCarga.codGrano", "23")
        Cargar("datosCarga.cosecha", "2425")
        ' Net load is gross minus tare: 30000 - 10000 = 20000. The full test reads pesoBruto back
        ' as "30000".
        Cargar("datosCarga.pesoBruto", "30000")
        Cargar("datosCarga.pesoTara", "10000")
        Cargar("destino.cuit", Cuit)
        Cargar("destino.codProvincia", "12")
        Cargar("destino.codLocalidad", "3058")
        Cargar("destino.planta", "1")
        Cargar("destino.esDestinoCampo", "F")
        Cargar("destinatario.cuit", Cuit)
        Cargar("transporte.cuitTransportista", "20333333334")
        ' The same field at indices 0 and 1 loads two domains into the repeated element.
        Cargar("transporte.dominio", "AB123CD", 0)
        Cargar("transporte.dominio", "AC456DE", 1)
        ' Departure is one hour ahead, as a 14-digit yyyyMMddHHmmss text.
        Cargar("transporte.fechaHoraPartida", Date.Now.AddHours(1).ToString("yyyyMMddHHmmss"))
        Cargar("transporte.kmRecorrer", "250")
        Cargar("transporte.cuitChofer", "20333333334")
        Cargar("transporte.mercaderiaFumigada", "F")
        ' True only says the call completed. Service rejections come back as error items, as the
        ' skipped-number test shows (True with one item).
        Return fe.cpeAutorizar()
    End Function

    ''' <summary>
    ''' Loads the waybill key (type, branch, order number) that the arrival, definitive, annul and
    ''' divert requests share. cMetodo picks which request's fields are filled.
    ''' </summary>
    Private Sub CargarCartaPorte(cMetodo As String, nroOrden As String)
        Assert.True(fe.CPECargarPropiedad(cMetodo, "LIMPIAR", "", 0))
        Assert.True(fe.CPECargarPropiedad(cMetodo, "cartaPorte.tipoCPE", Automotor.ToString(), 0), fe.UltimoMensajeError)
        Assert.True(fe.CPECargarPropiedad(cMetodo, "cartaPorte.sucursal", Sucursal.ToString(), 0), fe.UltimoMensajeError)
        Assert.True(fe.CPECargarPropiedad(cMetodo, "cartaPorte.nroOrden", nroOrden, 0), fe.UltimoMensajeError)
    End Sub

    ''' <summary>
    ''' Error codes are read by item index, so index 0 is set first to get the first error.
    ''' </summary>
    Private Function PrimerError() As String
        fe.IndiceItem = 0
        Return fe.cpeErrorCodigo
    End Function

    ''' <summary>
    ''' Runs once with the first generation (0) and once with cpeVersion 20.
    ''' </summary>
    <Theory, InlineData(0), InlineData(20)>
    Public Sub cpeAutorizar_ConsultarYConfirmar_LaCartaDePortePasaDeActivaAConfirmadaYDefinitiva(version As Integer)
        fe.cpeVersion = version
        Assert.True(Autorizar(), fe.UltimoMensajeError)
        Assert.Equal(0, fe.cpeErrorItemCantidad)
        ' Reads the response of the last call under the method's name. The trailing "", 0, 0 are
        ' the same in every read here, except the fourth, which selects a list item.
        Dim ctg As String = fe.CPELeerPropiedad("cpeAutorizar", "cabecera.nroCTG", "", 0, 0)
        Dim nroOrden As String = fe.CPELeerPropiedad("cpeAutorizar", "cabecera.nroOrden", "", 0, 0)
        Assert.Matches("^\d{11}$", ctg)
        ' The state moves AC → CF (arrival) → CN (definitive); the annul test adds AN.
        Assert.Equal("AC", fe.CPELeerPropiedad("cpeAutorizar", "cabecera.estado", "", 0, 0))
        ' After a successful authorization, the last order number is the one just used.
        Assert.Equal(nroOrden, fe.cpeconsultarUltNroOrdenS(Automotor, Sucursal.ToString()))

        Assert.True(fe.cpeConsultarPorCTG(Cuit, ctg), fe.UltimoMensajeError)
        Assert.Equal("AC", fe.CPELeerPropiedad("cpeConsultar", "cabecera.estado", "", 0, 0))
        Assert.Equal("30000", fe.CPELeerPropiedad("cpeConsultar", "datosCarga.pesoBruto", "", 0, 0))

        CargarCartaPorte("cpeConfirmarArribo", nroOrden)
        Assert.True(fe.CPECargarPropiedad("cpeConfirmarArribo", "cuitSolicitante", Cuit, 0))
        Assert.True(fe.cpeConfirmarArribo(), fe.UltimoMensajeError)
        Assert.Equal(0, fe.cpeErrorItemCantidad)
        ' Arrival and later operations return the waybill under the "cartaporte" section, not
        ' under the method name.
        Assert.Equal("CF", fe.CPELeerPropiedad("cartaporte", "cabecera.estado", "", 0, 0))
        Assert.Equal(ctg, fe.CPELeerPropiedad("cartaporte", "cabecera.nroCTG", "", 0, 0))

        CargarCartaPorte("cpeConfirmacionDefinitiva", nroOrden)
        ' The discharge weight (29900) may differ from the loaded 30000.
        Assert.True(fe.CPECargarPropiedad("cpeConfirmacionDefinitiva", "pesoBrutoDescarga", "29900", 0))
        Assert.True(fe.CPECargarPropiedad("cpeConfirmacionDefinitiva", "pesoTaraDescarga", "10000", 0))
        Assert.True(fe.cpeConfirmacionDefinitiva(), fe.UltimoMensajeError)
        Assert.Equal(0, fe.cpeErrorItemCantidad)
        Assert.Equal("CN", fe.CPELeerPropiedad("cartaporte", "cabecera.estado", "", 0, 0))
    End Sub

    <Fact>
    Public Sub cpeAutorizar_NumeroQueNoSigue_LoRechazaConError()
        ' If the last number is 41, siguiente is 42.
        Dim siguiente As Long = CLng(fe.cpeconsultarUltNroOrdenS(Automotor, Sucursal.ToString())) + 1

        ' Sends 43, skipping 42. The call still returns True, but with one error, code 1012.
        Assert.True(Autorizar(siguiente + 1), fe.UltimoMensajeError)
        Assert.Equal(1, fe.cpeErrorItemCantidad)
        Assert.Equal("1012", PrimerError())
        ' A rejected number does not advance the counter: the last stays 41, that is siguiente -
        ' 1.
        Assert.Equal((siguiente - 1).ToString(), fe.cpeconsultarUltNroOrdenS(Automotor, Sucursal.ToString()))
    End Sub

    <Fact>
    Public Sub cpeAnular_AnulaLaActivaYNoUnaYaAnulada()
        Assert.True(Autorizar(), fe.UltimoMensajeError)
        Dim nroOrden As String = fe.CPELeerPropiedad("cpeAutorizar", "cabecera.nroOrden", "", 0, 0)

        CargarCartaPorte("cpeAnular", nroOrden)
        Assert.True(fe.CPECargarPropiedad("cpeAnular", "anulacionMotivo", "1", 0))
        Assert.True(fe.CPECargarPropiedad("cpeAnular", "anulacionObservaciones", "error de carga", 0))
        Assert.True(fe.cpeAnular(), fe.UltimoMensajeError)
        Assert.Equal(0, fe.cpeErrorItemCantidad)
        Assert.Equal("AN", fe.CPELeerPropiedad("cartaporte", "cabecera.estado", "", 0, 0))
        Assert.Equal("error de carga", fe.CPELeerPropiedad("cartaporte", "cabecera.anulacionObservaciones", "", 0, 0))

        ' The annul request is still loaded, so this repeats it on a waybill already in state AN.
        ' That gives 5002.
        Assert.True(fe.cpeAnular(), fe.UltimoMensajeError)
        Assert.Equal("5002", PrimerError())

        ' Arrival on the annulled waybill is refused with 3002.
        CargarCartaPorte("cpeConfirmarArribo", nroOrden)
        Assert.True(fe.CPECargarPropiedad("cpeConfirmarArribo", "cuitSolicitante", Cuit, 0))
        Assert.True(fe.cpeConfirmarArribo(), fe.UltimoMensajeError)
        Assert.Equal("3002", PrimerError())
    End Sub

    <Fact>
    Public Sub cpeDesvio_CambiaElDestinoDeLaActiva()
        Assert.True(Autorizar(), fe.UltimoMensajeError)
        Dim ctg As String = fe.CPELeerPropiedad("cpeAutorizar", "cabecera.nroCTG", "", 0, 0)
        Dim nroOrden As String = fe.CPELeerPropiedad("cpeAutorizar", "cabecera.nroOrden", "", 0, 0)

        CargarCartaPorte("cpeDesvio", nroOrden)
        ' Each pair is a field name and its value: a new destination (province 3, locality 9999,
        ' plant 2) and 400 km.
        For Each campo As String() In {New String() {"cuitSolicitante", Cuit}, New String() {"destino.cuit", Cuit},
                                        New String() {"destino.codProvincia", "3"}, New String() {"destino.codLocalidad", "9999"},
                                        New String() {"destino.planta", "2"}, New String() {"destino.esDestinoCampo", "F"},
                                        New String() {"transporte.fechaHoraPartida", Date.Now.ToString("yyyyMMddHHmmss")},
                                        New String() {"transporte.kmRecorrer", "400"}}
            Assert.True(fe.CPECargarPropiedad("cpeDesvio", campo(0), campo(1), 0), fe.UltimoMensajeError)
        Next
        Assert.True(fe.cpeDesvio(), fe.UltimoMensajeError)
        Assert.Equal(0, fe.cpeErrorItemCantidad)
        ' A diversion keeps the waybill active (AC). It does not confirm it.
        Assert.Equal("AC", fe.CPELeerPropiedad("cartaporte", "cabecera.estado", "", 0, 0))

        ' A fresh query shows the new province and distance, not the 12 and 250 from
        ' authorization.
        Assert.True(fe.cpeConsultarPorCTG(Cuit, ctg), fe.UltimoMensajeError)
        Assert.Equal("3", fe.CPELeerPropiedad("cpeConsultar", "destino.codProvincia", "", 0, 0))
        Assert.Equal("400", fe.CPELeerPropiedad("cpeConsultar", "transporte.kmRecorrer", "", 0, 0))
    End Sub

    <Theory, InlineData(0), InlineData(20)>
    Public Sub cpeconsultarPorDestino_LaListaSeLeeConElNombreEnPlural(version As Integer)
        fe.cpeVersion = version
        Assert.True(Autorizar(), fe.UltimoMensajeError)
        ' The date range runs from today to tomorrow in yyyyMMdd, so it covers the waybill just
        ' authorized.
        Assert.True(fe.cpeconsultarPorDestino("1", Date.Today.ToString("yyyyMMdd"), Date.Today.AddDays(1).ToString("yyyyMMdd")), fe.UltimoMensajeError)

        ' The item count can be read under both the singular and the plural list name, and both
        ' must agree.
        Dim cantidad As String = fe.CPELeerPropiedad("cpeconsultarPorDestino", "cartaPorte.itemcantidad", "", 0, 0)
        Assert.True(CInt(cantidad) > 0)
        Assert.Equal(cantidad, fe.CPELeerPropiedad("cpeconsultarPorDestino", "cartaPortes.itemcantidad", "", 0, 0))
    End Sub

    <Fact>
    Public Sub cpeConsultarPorCTG_Inexistente_DaError()
        ' An 11-digit number that was never issued. The call returns True with error 2000, not
        ' False.
        Assert.True(fe.cpeConsultarPorCTG(Cuit, "99999999999"), fe.UltimoMensajeError)
        Assert.Equal("2000", PrimerError())
    End Sub

    <Fact>
    Public Sub cpeConsultarProvincia_DevuelveLaLista()
        Assert.True(fe.cpeConsultarProvincia(), fe.UltimoMensajeError)
        Dim cantidad As Integer = CInt(fe.CPELeerPropiedad("cpeconsultarprovincia", "provincia.itemcantidad", "", 0, 0))
        Assert.True(cantidad > 20)
        ' First throws if no province has code 12. The fourth argument walks the list by index.
        Dim santaFe As Integer = Enumerable.Range(0, cantidad).First(Function(i) fe.CPELeerPropiedad("cpeconsultarprovincia", "provincia.codigo", "", i, 0) = "12")
        Assert.Equal("SANTA FE", fe.CPELeerPropiedad("cpeconsultarprovincia", "provincia.descripcion", "", santaFe, 0))
    End Sub

    <Fact>
    Public Sub cpeconsultarCPEPPendientesDeResolucion_Version220_LeeLaConfirmada()
        Assert.True(Autorizar(), fe.UltimoMensajeError)
        Dim ctg As String = fe.CPELeerPropiedad("cpeAutorizar", "cabecera.nroCTG", "", 0, 0)
        CargarCartaPorte("cpeConfirmarArribo", fe.CPELeerPropiedad("cpeAutorizar", "cabecera.nroOrden", "", 0, 0))
        Assert.True(fe.CPECargarPropiedad("cpeConfirmarArribo", "cuitSolicitante", Cuit, 0))
        Assert.True(fe.cpeConfirmarArribo(), fe.UltimoMensajeError)

        ' The version changes only after the arrival was confirmed with version 0. The pending
        ' query then runs with 220.
        fe.cpeVersion = 220
        Assert.True(fe.cpeconsultarCPEPPendientesDeResolucion("1"), fe.UltimoMensajeError)
        ' The count and items are read under a section name whose case differs from the method's.
        Dim cantidad As Integer = CInt(fe.CPELeerPropiedad("cpeconsultarcpePPendientesDeResolucion", "cartaporte.itemcantidad", "", 0, 0))
        Assert.Contains(ctg, Enumerable.Range(0, cantidad).Select(Function(i) fe.CPELeerPropiedad("cpeconsultarcpePPendientesDeResolucion", "cartaporte.nroCTG", "", i, 0)))
    End Sub

    ' Versions 220, 221 and 240 ask the cpe2 service, not the first-generation address.
    <Fact>
    Public Sub cpeconsultarUltNroOrden2S_Version240_PreguntaAlServicioCpe2()
        Dim ultimo As String = fe.cpeconsultarUltNroOrdenS(Automotor, Sucursal.ToString())
        Dim direccion As String = fe.cpeDireccionServicioTestURL
        fe.cpeVersion = 240
        ' The first-generation test address is broken on purpose. If version 240 still used it,
        ' the call would fail, so matching the earlier result proves cpe2 was asked.
        fe.cpeDireccionServicioTestURL = direccion & "/no-existe"
        Try
            Assert.Equal(ultimo, fe.cpeconsultarUltNroOrden2S(Automotor, Sucursal.ToString(), ""))
            Assert.Equal(0, fe.UltimoNumeroError)
        Finally
            ' The address is restored even on failure, because the session is shared with later
            ' tests.
            fe.cpeDireccionServicioTestURL = direccion
        End Try
    End Sub

    <Fact>
    Public Sub cpeConfirmacionDefinitiva_Version221_DiceQueNoEstaSoportada()
        ' This leaves error 199 set beforehand, so the 0 checked below shows the unsupported call
        ' cleared it.
        Assert.False(fe.CPECargarPropiedad("cpeAutorizar", "cabecera.noExiste", "1", 0))
        fe.cpeVersion = 221
        Assert.False(fe.cpeConfirmacionDefinitiva())
        Assert.Equal(0, fe.UltimoNumeroError)
        Assert.StartsWith("no soprtado", fe.UltimoMensajeError)
    End Sub

    <Theory, InlineData(0), InlineData(20)>
    Public Sub cpeConsultarDomicilioPorCUIT_ConGuiones_DaError66SinExcepcion(version As Integer)
        fe.cpeVersion = version
        Assert.True(fe.cpeConsultarDomicilioPorCUIT(Cuit), fe.UltimoMensajeError)
        ' A CUIT with hyphens returns False with error 66 rather than throwing. The plain CUIT
        ' above succeeds under both versions.
        Assert.False(fe.cpeConsultarDomicilioPorCUIT("20-11111111-2"))
        Assert.Equal(66, fe.UltimoNumeroError)
    End Sub

    <Theory, InlineData(0), InlineData(20)>
    Public Sub cpeconsultarPorDestino_FechaConGuiones_DaError55SinExcepcion(version As Integer)
        fe.cpeVersion = version
        ' Dates must be yyyyMMdd. Hyphenated dates give 55 without an exception.
        Assert.False(fe.cpeconsultarPorDestino("1", "2024-01-15", "2024-01-16"))
        Assert.Equal(55, fe.UltimoNumeroError)
    End Sub

    <Fact>
    Public Sub cpeconsultaCPEFerroviariaPorNroOperativo_Version0_DaError99SinConsultar()
        ' With version 0 this query is refused locally with 99. With version 1 it reaches the
        ' service, which reports 2000 for the unknown number.
        Assert.False(fe.cpeconsultaCPEFerroviariaPorNroOperativo("1"))
        Assert.Equal(99, fe.UltimoNumeroError)

        fe.cpeVersion = 1
        Assert.True(fe.cpeconsultaCPEFerroviariaPorNroOperativo("1"), fe.UltimoMensajeError)
        Assert.Equal("2000", PrimerError())
    End Sub

    <Fact>
    Public Sub cpeContingencia_VersionQueNoCorresponde_DaError99()
        ' With version 0, both contingency calls give 99. Closing contingency emission still gives
        ' 99 with version 220.
        Assert.False(fe.cpeInformarContingencia())
        Assert.Equal(99, fe.UltimoNumeroError)
        Assert.False(fe.cpeCerrarContingencia())
        Assert.Equal(99, fe.UltimoNumeroError)
        fe.cpeVersion = 220
        Assert.False(fe.cpeCerrarEmisionContingencia())
        Assert.Equal(99, fe.UltimoNumeroError)
    End Sub

    <Fact>
    Public Sub CPECargarPropiedad_CampoInexistente_DaError199()
        ' An unknown field name is refused when loaded (False, 199), before any call to the
        ' service.
        Assert.False(fe.CPECargarPropiedad("cpeAutorizar", "cabecera.noExiste", "1", 0))
        Assert.Equal(199, fe.UltimoNumeroError)
    End Sub

End Class
