Imports WSAFIPFE

' Meat, flour and sugar shipping notes (wsremcarne, wsremharina, wsremazucar), chosen by rcVersion
' 0, 1 and 2: generating, emitting and cancelling a note, looking it up, the last number issued and
' the voucher types. Through the real Factura class against the stand-in, with one session holding a login
' ticket for each of the three services. Each test uses its own point of issue, so the numbers of
' one never follow on from another's.
Public Class FacturaRemitosTests
    Implements IClassFixture(Of FacturaRemitosTests.Sesion)

    ''' <summary>
    ''' The three values are what rcVersion is set to. Every helper and every test sets rcVersion
    ''' itself before loading or querying, because all tests share one Factura and it keeps
    ''' whichever version was set last.
    ''' </summary>
    Public Const Carne As Integer = 0
    Public Const Harina As Integer = 1
    Public Const Azucar As Integer = 2

    ''' <summary>
    ''' xUnit builds this fixture once for the class and passes the same instance to each test's
    ''' constructor, so all tests share one Factura and the tickets obtained here. The loop leaves
    ''' rcVersion at Azucar.
    ''' </summary>
    Public Class Sesion
        Public ReadOnly Fe As Factura = Certificados.FacturaEnTest()
        ''' <summary>
        ''' Ticket failures are collected here rather than asserted, so the loop still tries the
        ''' remaining versions and the messages are reported by the test-class constructor.
        ''' </summary>
        Public ReadOnly Errores As New List(Of String)

        Public Sub New()
            For Each version As Integer In {Carne, Harina, Azucar}
                Fe.rcVersion = version
                ' Each entry is the version number, a colon and the library's last message; for
                ' example, a failed flour ticket gives an entry beginning "1: ".
                If Not Fe.rcObtenerTicketAcceso() Then Errores.Add(version & ": " & Fe.UltimoMensajeError)
            Next
        End Sub
    End Class

    Private ReadOnly fe As Factura

    Public Sub New(sesion As Sesion)
        ' xUnit makes a new test-class instance for each test, so every test fails here first with
        ' the collected ticket messages, instead of failing later with a less clear service error.
        Assert.Empty(sesion.Errores)
        fe = sesion.Fe
    End Sub

    ''' <summary>
    ''' Today's date is built as eight digits, year then month then day, which is the form in which
    ''' the trip start dates are loaded. It is computed again on each read.
    ''' </summary>
    Private Shared ReadOnly Property Hoy As String
        Get
            Return Date.Today.ToString("yyyyMMdd")
        End Get
    End Property

    ''' <summary>
    ''' rcCargarPropiedad reports failure by returning False, so the assert makes the test fail with
    ''' the field path and UltimoMensajeError. The item index defaults to 0, and every caller here
    ''' relies on that default.
    ''' </summary>
    Private Sub Cargar(campo As String, valor As String, Optional indice As Integer = 0)
        Assert.True(fe.rcCargarPropiedad(campo, valor, indice, 0), campo & ": " & fe.UltimoMensajeError)
    End Sub

    ''' <summary>
    ''' The returned string alone cannot show failure, so success is judged by UltimoNumeroError
    ''' being 0 after the call. The first argument names the call whose answer is read (for example
    ''' "rcGenerarRemito"), and the second is a dotted path into that answer.
    ''' </summary>
    Private Function Leer(metodo As String, campo As String) As String
        Dim valor As String = fe.rcLeerPropiedad(metodo, campo, "", 0, 0)
        Assert.True(fe.UltimoNumeroError = 0, campo & ": " & fe.UltimoMensajeError)
        Return valor
    End Function

    ' A meat note of one item, with its trip, at the given point of issue.
    Private Sub CargarRemitoCarne(puntoEmision As Integer, fechaViaje As String)
        ' The version is set before LIMPIAR because field paths differ by kind: this note takes
        ' tipoComprobante and puntoEmisionSpecified, while the flour note takes tipoCmp and
        ' tipoCmpSpecified.
        fe.rcVersion = Carne
        ' LIMPIAR starts an empty note, so nothing loaded by an earlier test on the shared Factura
        ' carries over.
        Cargar("LIMPIAR", "")
        Cargar("tipoComprobante", "995")
        Cargar("tipoMovimiento", "ENV")
        Cargar("puntoEmision", puntoEmision.ToString())
        ' A field that has a ...Specified companion gets "V" loaded right after its value. The
        ' same pattern is used for the holder CUIT, the receiver CUIT and kilos.
        Cargar("puntoEmisionSpecified", "V")
        Cargar("cuitTitularMercaderia", Certificados.Cuit)
        Cargar("cuitTitularMercaderiaSpecified", "V")
        Cargar("tipoReceptor", "EM")
        Cargar("cuitReceptor", "30500010912")
        Cargar("cuitReceptorSpecified", "V")
        ' itemcantidad sets the number of goods items, and the fields after it fill item index 0.
        Cargar("mercaderias.itemcantidad", "1")
        Cargar("mercaderias.orden", "1")
        Cargar("mercaderias.codTipoProd", "1.1")
        Cargar("mercaderias.kilos", "1500.5")
        Cargar("mercaderias.kilosSpecified", "V")
        Cargar("viaje.cuitTransportista", "20222222223")
        ' The trip date is a parameter only so that the past-date test can pass yesterday; every
        ' other caller passes Hoy.
        Cargar("viaje.fechaInicioViaje", fechaViaje)
        Cargar("viaje.vehiculo.dominioVehiculo", "AB123CD")
    End Sub

    ' A flour note of one item, with its trip, at the given point of issue.
    Private Sub CargarRemitoHarina(puntoEmision As Integer)
        fe.rcVersion = Harina
        Cargar("LIMPIAR", "")
        Cargar("tipoMovimiento", "ENV")
        Cargar("tipoCmp", "993")
        Cargar("tipoCmpSpecified", "V")
        Cargar("tipoEmisor", "I")
        Cargar("puntoEmision", puntoEmision.ToString())
        Cargar("cuitTitular", Certificados.Cuit)
        ' With cuitPaisReceptor "0", the receiver is given under the nacional branch. The sugar
        ' export test instead puts a non-zero value here and fills the receptorextranjero branch.
        Cargar("receptor.cuitPaisReceptor", "0")
        Cargar("receptor.nacional.cuitReceptor", "30500010912")
        Cargar("mercaderias.itemcantidad", "1")
        Cargar("mercaderias.orden", "1")
        Cargar("mercaderias.codTipo", "1")
        Cargar("mercaderias.codTipoEmb", "1")
        Cargar("mercaderias.cantidadEmb", "40")
        Cargar("mercaderias.pesoNetoKg", "2000")
        Cargar("mercaderias.pesoNetoKgSpecified", "V")
        ' Unlike the meat helper, this helper always sets the trip to start today.
        Cargar("viaje.fechaInicioViaje", Hoy)
        Cargar("viaje.transportista.codPaisTransportista", "200")
        Cargar("viaje.transportista.nacional.cuitTransportista", "20222222223")
        Cargar("viaje.vehiculo.automotor.dominioVehiculo", "AB123CD")
    End Sub

    ' A sugar note of one item at the given point of issue.
    Private Sub CargarRemitoAzucar(puntoEmision As Integer)
        ' No voucher type and no trip are loaded for sugar. The sugar tests load the trip start
        ' date later, through the emitirremito fields, just before emitting.
        fe.rcVersion = Azucar
        Cargar("LIMPIAR", "")
        Cargar("esEntregaMostrador", "N")
        Cargar("puntoEmision", puntoEmision.ToString())
        Cargar("cuitTitularMercaderia", Certificados.Cuit)
        Cargar("cuitTitularMercaderiaSpecified", "V")
        Cargar("tipoTitularMercaderia", "1")
        Cargar("receptor.cuitPaisReceptor", "0")
        Cargar("receptor.item.receptornacional.cuitReceptor", "30500010912")
        Cargar("mercaderias.itemcantidad", "1")
        Cargar("mercaderias.orden", "1")
        Cargar("mercaderias.anioZafra", "2024")
        Cargar("mercaderias.cantidad", "300")
        Cargar("mercaderias.tipoProducto", "AZ")
        Cargar("mercaderias.unidadMedida", "KG")
        Cargar("mercaderias.tipoEmbalaje", "BOL")
    End Sub

    ' ---- Meat -------------------------------------------------------------------------------

    <Fact>
    Public Sub RemitoCarne_SeGeneraEmiteYConsulta()
        ' Point of issue 11 and request "1101" are used only by this test. The later last-number
        ' check at type 995, point 11 therefore sees only this note.
        CargarRemitoCarne(11, Hoy)
        ' rcGenerarRemito and rcEmitirRemito also return True when the service rejects the note,
        ' as the emit-twice test shows. The real outcome is the error count, which must be 0.
        Assert.True(fe.rcGenerarRemito("1101"), fe.UltimoMensajeError)
        Assert.Equal(0, fe.rcErrorItemCantidad)
        ' For meat, the code is read from the top-level field codRemito. Flour reads
        ' remitooutput.codRemito and sugar reads remitoDatosAutorizacion.codigoRemito.
        Dim codigo As String = Leer("rcGenerarRemito", "codRemito")

        Assert.True(fe.rcEmitirRemito(codigo), fe.UltimoMensajeError)
        Assert.Equal(0, fe.rcErrorItemCantidad)
        ' The result field is "A" after this accepted emit, and "R" after the rejected second emit
        ' and the refused cancel further below.
        Assert.Equal("A", Leer("rcEmitirRemito", "resultado"))
        Dim numero As String = Leer("rcEmitirRemito", "datosEmision.nroRemito")
        Dim autorizacion As String = Leer("rcEmitirRemito", "datosEmision.codAutorizacion")
        Assert.Equal(14, autorizacion.Length)

        ' The last-number query takes the voucher type and the point of issue and returns the
        ' number as a string, so it is compared with the field text that was read.
        Assert.Equal(numero, fe.rcconsultarUltimoRemitoEmitido(995, 11))
        ' The lookup goes by code here, with the other five arguments empty. The numbering test
        ' looks up by type, point and number instead, in the third to fifth arguments, with the
        ' code left empty.
        Assert.True(fe.rcConsultarRemito(codigo, "", "", "", "", ""), fe.UltimoMensajeError)
        Assert.Equal("EMITIDO", Leer("rcConsultarRemito", "remito.estado"))
        Assert.Equal(autorizacion, Leer("rcConsultarRemito", "remito.datosEmision.codAutorizacion"))
        Assert.Equal("1", Leer("rcConsultarRemito", "remito.mercaderias.itemcantidad"))

        ' In the meat version, the voucher-type list has one item, and its code is 995, the same
        ' type loaded in CargarRemitoCarne.
        Assert.True(fe.rcConsultartipoComprobante(), fe.UltimoMensajeError)
        Assert.Equal("1", Leer("rcConsultarTipoComprobante", "itemcantidad"))
        Assert.Equal("995", Leer("rcConsultarTipoComprobante", "codigo"))
    End Sub

    <Fact>
    Public Sub RemitoCarne_NumerosSiguenPorPuntoDeEmision()
        ' A point of issue on which nothing has been emitted reports "0" as its last number.
        Assert.Equal("0", fe.rcconsultarUltimoRemitoEmitido(995, 12))
        ' Each pass generates and emits one note on point 12, so the last number goes "1" and then
        ' "2". Numbering starts at 1 and is kept separately for each point.
        For i As Integer = 1 To 2
            CargarRemitoCarne(12, Hoy)
            ' The request argument may be empty; only the tests that check a repeated request pass
            ' a value.
            Assert.True(fe.rcGenerarRemito(""), fe.UltimoMensajeError)
            Assert.True(fe.rcEmitirRemito(Leer("rcGenerarRemito", "codRemito")), fe.UltimoMensajeError)
            Assert.Equal(i.ToString(), fe.rcconsultarUltimoRemitoEmitido(995, 12))
        Next
        Assert.True(fe.rcConsultarRemito("", "", "995", "12", "2", ""), fe.UltimoMensajeError)
        Assert.Equal("2", Leer("rcConsultarRemito", "remito.datosEmision.nroRemito"))
    End Sub

    <Fact>
    Public Sub RemitoCarne_EmitirDosVeces_CargaElErrorDelServicio()
        CargarRemitoCarne(13, Hoy)
        Assert.True(fe.rcGenerarRemito(""), fe.UltimoMensajeError)
        Dim codigo As String = Leer("rcGenerarRemito", "codRemito")
        Assert.True(fe.rcEmitirRemito(codigo), fe.UltimoMensajeError)

        ' The second emit of the same code still returns True, but it carries one error with
        ' service code 114 and result "R", and the last number stays "1".
        Assert.True(fe.rcEmitirRemito(codigo))
        Assert.Equal(1, fe.rcErrorItemCantidad)
        Assert.Equal("114", fe.rcErrorCodigo1)
        Assert.Equal("R", Leer("rcEmitirRemito", "resultado"))
        Assert.Equal("1", fe.rcconsultarUltimoRemitoEmitido(995, 13))
    End Sub

    <Fact>
    Public Sub RemitoCarne_ViajeConFechaPasada_NoSeEmite()
        ' With a trip dated yesterday, generation succeeds but emission returns code 112. No
        ' number is used, so point 14 still reports "0".
        CargarRemitoCarne(14, Date.Today.AddDays(-1).ToString("yyyyMMdd"))
        Assert.True(fe.rcGenerarRemito(""), fe.UltimoMensajeError)

        Assert.True(fe.rcEmitirRemito(Leer("rcGenerarRemito", "codRemito")))
        Assert.Equal("112", fe.rcErrorCodigo1)
        Assert.Equal("0", fe.rcconsultarUltimoRemitoEmitido(995, 14))
    End Sub

    <Fact>
    Public Sub RemitoCarne_MismoPedidoDosVeces_SeRechaza()
        CargarRemitoCarne(15, Hoy)
        Assert.True(fe.rcGenerarRemito("1501"), fe.UltimoMensajeError)
        Assert.Equal(0, fe.rcErrorItemCantidad)

        ' Generating again with the same request "1501" on the same point is refused with code
        ' 105.
        Assert.True(fe.rcGenerarRemito("1501"))
        Assert.Equal("105", fe.rcErrorCodigo1)
    End Sub

    <Fact>
    Public Sub RemitoCarne_AnularEmitido_QuedaAnulado_YUnoSinEmitirSeRechaza()
        CargarRemitoCarne(16, Hoy)
        Assert.True(fe.rcGenerarRemito(""), fe.UltimoMensajeError)
        Dim codigo As String = Leer("rcGenerarRemito", "codRemito")

        ' Cancelling a note that was only generated is refused with code 131 and result "R". Once
        ' the note is emitted, the same call succeeds with no errors, and the lookup then shows
        ' ANULADO.
        Assert.True(fe.rcAnularRemito(codigo), fe.UltimoMensajeError)
        Assert.Equal("131", fe.rcErrorCodigo1)
        Assert.Equal("R", Leer("rcAnularRemito", "resultado"))

        Assert.True(fe.rcEmitirRemito(codigo), fe.UltimoMensajeError)
        Assert.True(fe.rcAnularRemito(codigo), fe.UltimoMensajeError)
        Assert.Equal(0, fe.rcErrorItemCantidad)
        Assert.Equal("A", Leer("rcAnularRemito", "resultado"))
        Assert.True(fe.rcConsultarRemito(codigo, "", "", "", "", ""), fe.UltimoMensajeError)
        Assert.Equal("ANULADO", Leer("rcConsultarRemito", "remito.estado"))
    End Sub

    <Fact>
    Public Sub RemitoCarne_DatosEmision_SeCarga()
        ' Only the loading of datosEmision.nroRemito is checked, and nothing is sent. That is why
        ' the state test can reuse point 17 without the two clashing.
        CargarRemitoCarne(17, Hoy)
        Cargar("datosEmision.nroRemito", "5")
    End Sub

    <Fact>
    Public Sub RemitoCarne_SinTicketDelServicio_DaError66()
        ' This Factura never obtained an rc ticket. The query still returns "0", the same text as
        ' an empty point, so only UltimoNumeroError (66) tells the two cases apart.
        Dim otra As Factura = Certificados.FacturaEnTest()
        otra.rcVersion = Carne

        Assert.Equal("0", otra.rcconsultarUltimoRemitoEmitido(995, 1))
        Assert.Equal(66, otra.UltimoNumeroError)
    End Sub

    <Fact>
    Public Sub rcConsultarCodigoDomicilio_CuitConGuiones_DaError55EnLasTresVersiones()
        ' This Factura is started with no certificate and never obtains a ticket, yet a dashed
        ' CUIT gives 55 in each version rather than the 66 seen without a ticket.
        Dim otra As New Factura
        otra.iniciar(Factura.modoFiscal.Test, Certificados.Cuit, "", "")
        For Each version As Integer In {Carne, Harina, Azucar}
            otra.rcVersion = version
            Assert.False(otra.rcConsultarCodigoDomicilio("20-22222222-3"))
            Assert.Equal(55, otra.UltimoNumeroError)
        Next
    End Sub

    <Fact>
    Public Sub RemitoCarne_ConsultarEstado_LeeElRemitoYSusEstados()
        CargarRemitoCarne(17, Hoy)
        Assert.True(fe.rcGenerarRemito(""), fe.UltimoMensajeError)
        Dim codigo As String = Leer("rcGenerarRemito", "codRemito")

        ' After generation only, the state query returns the code under codRemito and one state
        ' under arrayestados. The flour note uses the same paths, while sugar uses estados.
        Assert.True(fe.rcConsultarRemitoEstado(codigo, "", "", "", "", ""), fe.UltimoMensajeError)
        Assert.Equal(codigo, Leer("rcConsultarRemitoEstado", "codRemito"))
        Assert.Equal("1", Leer("rcConsultarRemitoEstado", "arrayestados.itemcantidad"))
    End Sub

    ' ---- Flour ------------------------------------------------------------------------------

    <Fact>
    Public Sub RemitoHarina_SeGeneraEmiteYConsulta()
        CargarRemitoHarina(21)
        Assert.True(fe.rcGenerarRemito("2101"), fe.UltimoMensajeError)
        Assert.Equal(0, fe.rcErrorItemCantidad)
        Dim codigo As String = Leer("rcGenerarRemito", "remitooutput.codRemito")

        Assert.True(fe.rcEmitirRemito(codigo), fe.UltimoMensajeError)
        Assert.Equal(0, fe.rcErrorItemCantidad)
        ' The number is read under remitooutput.datosAutAFIP and is "1", since point 21 is used by
        ' no other test.
        Dim numero As String = Leer("rcEmitirRemito", "remitooutput.datosAutAFIP.nroRemito")
        Assert.Equal("1", numero)

        Assert.Equal(numero, fe.rcconsultarUltimoRemitoEmitido(993, 21))
        Assert.True(fe.rcConsultarRemito(codigo, "", "", "", "", ""), fe.UltimoMensajeError)
        ' The flour lookup names its state field estadoRemito, where meat and sugar use estado.
        Assert.Equal("EMITIDO", Leer("rcConsultarRemito", "remito.estadoRemito"))
        Assert.Equal(numero, Leer("rcConsultarRemito", "remito.datosAutAFIP.nroRemito"))

        Assert.True(fe.rcConsultartipoComprobante(), fe.UltimoMensajeError)
        Assert.Equal("1", Leer("rcConsultarTipoComprobante", "itemcantidad"))
        Assert.Equal("993", Leer("rcConsultarTipoComprobante", "codigo"))
    End Sub

    <Fact>
    Public Sub RemitoHarina_ConsultarEstado_LeeElRemitoYSusEstados()
        CargarRemitoHarina(22)
        Assert.True(fe.rcGenerarRemito(""), fe.UltimoMensajeError)
        Dim codigo As String = Leer("rcGenerarRemito", "remitooutput.codRemito")

        Assert.True(fe.rcConsultarRemitoEstado(codigo, "", "", "", "", ""), fe.UltimoMensajeError)
        Assert.Equal(codigo, Leer("rcConsultarRemitoEstado", "codRemito"))
        Assert.Equal("1", Leer("rcConsultarRemitoEstado", "arrayestados.itemcantidad"))
    End Sub

    ' ---- Sugar ------------------------------------------------------------------------------

    <Fact>
    Public Sub RemitoAzucar_SeGeneraEmiteYConsulta()
        CargarRemitoAzucar(31)
        Assert.True(fe.rcGenerarRemito("3101"), fe.UltimoMensajeError)
        Assert.Equal(0, fe.rcErrorItemCantidad)
        Dim codigo As String = Leer("rcGenerarRemito", "remitoDatosAutorizacion.codigoRemito")

        ' The code and today's trip date go into the emitirremito fields before emitting. No
        ' LIMPIAR is done here, so they are added to the note already loaded.
        Cargar("emitirremito.codigoRemito", codigo)
        Cargar("emitirremito.fechaInicioViaje", Hoy)
        Cargar("emitirremito.fechaInicioViajeSpecified", "V")
        Assert.True(fe.rcEmitirRemito(codigo), fe.UltimoMensajeError)
        Assert.Equal(0, fe.rcErrorItemCantidad)
        ' Sugar reports its number as nroComprobante under remitoDatosAutorizacion, and "1" since
        ' point 31 is used only here.
        Assert.Equal("1", Leer("rcEmitirRemito", "remitoDatosAutorizacion.nroComprobante"))

        Assert.True(fe.rcConsultarRemito(codigo, "", "", "", "", ""), fe.UltimoMensajeError)
        Assert.Equal("EMITIDO", Leer("rcConsultarRemito", "remito.estado"))
        Assert.Equal("1", Leer("rcConsultarRemito", "remito.datosAutorizacion.nroComprobante"))

        Assert.True(fe.rcConsultartipoComprobante(), fe.UltimoMensajeError)
        Assert.Equal("1", Leer("rcConsultarTipoComprobante", "itemcantidad"))
        ' In the sugar version, the voucher-type list has one item, with code 994.
        Assert.Equal("994", Leer("rcConsultarTipoComprobante", "codigo"))
    End Sub

    <Fact>
    Public Sub RemitoAzucar_ConsultarEstado_LeeSusEstados()
        CargarRemitoAzucar(34)
        Assert.True(fe.rcGenerarRemito("3401"), fe.UltimoMensajeError)
        Dim codigo As String = Leer("rcGenerarRemito", "remitoDatosAutorizacion.codigoRemito")

        Assert.True(fe.rcConsultarRemitoEstado(codigo, "", "", "", "", ""), fe.UltimoMensajeError)
        ' A sugar note that was generated but not yet emitted has one state, PENDIENTE_EMISION,
        ' read under estados rather than arrayestados.
        Assert.Equal("1", Leer("rcConsultarRemitoEstado", "estados.itemcantidad"))
        Assert.Equal("PENDIENTE_EMISION", Leer("rcConsultarRemitoEstado", "estados.estado"))
    End Sub

    <Fact>
    Public Sub RemitoAzucar_TramoConTransporteExtranjero_SeGenera()
        CargarRemitoAzucar(32)
        ' Adds one trip leg with a vehicle and a foreign carrier's name on top of the plain sugar
        ' note; only generation is checked.
        Cargar("viaje.tramo.itemcantidad", "1")
        Cargar("viaje.tramo.automotor.dominioVehiculo", "AB123CD")
        Cargar("viaje.tramo.automotor.transporteExtranjero.denomTransportista", "Transportes Andinos")
        Assert.True(fe.rcGenerarRemito("3201"), fe.UltimoMensajeError)
        Assert.Equal(0, fe.rcErrorItemCantidad)
    End Sub

    <Fact>
    Public Sub RemitoAzucar_ExportacionNoAceptada_QuedaRechazado()
        CargarRemitoAzucar(33)
        ' A non-zero country value replaces the "0" loaded by CargarRemitoAzucar, and the foreign
        ' receiver branch is filled in place of the national one.
        Cargar("receptor.cuitPaisReceptor", "55000002126")
        Cargar("receptor.item.receptorextranjero.denominacionReceptor", "Importadora del Pacifico")
        Assert.True(fe.rcGenerarRemito("3301"), fe.UltimoMensajeError)
        Dim codigo As String = Leer("rcGenerarRemito", "remitoDatosAutorizacion.codigoRemito")
        Cargar("emitirremito.codigoRemito", codigo)
        Cargar("emitirremito.fechaInicioViaje", Hoy)
        Cargar("emitirremito.fechaInicioViajeSpecified", "V")
        Assert.True(fe.rcEmitirRemito(codigo), fe.UltimoMensajeError)

        ' The first argument is the export state. "NO" leaves the note RECHAZADO, while "RECIBIDO"
        ' is refused with 66 (see the last test).
        Assert.True(fe.rcconfirmarExportacionMercaderia("NO", codigo, "24001EC01000123A"), fe.UltimoMensajeError)
        Assert.Equal(0, fe.rcErrorItemCantidad)
        Assert.True(fe.rcConsultarRemito(codigo, "", "", "", "", ""), fe.UltimoMensajeError)
        Assert.Equal("RECHAZADO", Leer("rcConsultarRemito", "remito.estado"))
    End Sub

    <Fact>
    Public Sub RemitoAzucar_Listas_SeLeePorIndice()
        fe.rcVersion = Azucar
        Assert.True(fe.rcConsultarPaises(), fe.UltimoMensajeError)
        ' For these lists, the fourth argument of rcLeerPropiedad is the item index: item 1 for
        ' countries and customs offices, item 0 for holder types. The method names used for
        ' reading begin with "ra".
        Assert.Equal("CHILE", fe.rcLeerPropiedad("raConsultarPaises", "nombre", "", 1, 0))
        ' The customs and holder-type queries take the session's rcSign and the CUIT as explicit
        ' arguments.
        Assert.True(fe.rcConsultarAduanas(fe.rcSign, Certificados.Cuit), fe.UltimoMensajeError)
        Assert.Equal("Rosario", fe.rcLeerPropiedad("raConsultarAduana", "descripcion", "", 1, 0))
        Assert.True(fe.rcConsultarTiposTitular(fe.rcSign, Certificados.Cuit), fe.UltimoMensajeError)
        Assert.Equal("1", fe.rcLeerPropiedad("raConsultarTiposTitular", "codigo", "", 0, 0))
        Assert.Equal(0, fe.UltimoNumeroError)
    End Sub

    ' ---- All three ------------------------------------------------------------------------

    ' A CUIT written with its dashes is no number: each kind's voucher-type query ends with error
    ' 55. With no CUIT at all, generating a meat note ends with False. Neither throws.
    <Fact>
    Public Sub Remitos_CuitConGuionesOVacio_DevuelveFalseSinExcepcion()
        Dim otra As New Factura()
        ' The CUIT is given with dashes. In each version, the voucher-type, contingency and emit
        ' calls all return False and set 55, whatever the call.
        otra.iniciar(Factura.modoFiscal.Test, "20-12345678-6", "", "")
        For Each version As Integer In {Carne, Harina, Azucar}
            otra.rcVersion = version
            Assert.False(otra.rcConsultartipoComprobante())
            Assert.Equal(55, otra.UltimoNumeroError)
            Assert.False(otra.rcConsultartipoContingencia())
            Assert.Equal(55, otra.UltimoNumeroError)
            Assert.False(otra.rcEmitirRemito("1"))
            Assert.Equal(55, otra.UltimoNumeroError)
        Next

        ' The same object is started again with an empty CUIT. Only the False result of generating
        ' a meat note is checked, not its error number.
        otra.iniciar(Factura.modoFiscal.Test, "", "", "")
        otra.rcVersion = Carne
        Assert.False(otra.rcGenerarRemito(""))
    End Sub

    ' A reception or export state that is neither a known code nor a number ends with error 66
    ' before anything is sent.
    <Fact>
    Public Sub Remitos_EstadoDesconocido_DaError66()
        Dim otra As New Factura()
        otra.iniciar(Factura.modoFiscal.Test, Certificados.Cuit, "", "")
        For Each version As Integer In {Carne, Harina, Azucar}
            otra.rcVersion = version
            ' "RECIBIDO" is refused with 66 in all three versions. The export confirmation after
            ' the loop runs once, with rcVersion still set to Azucar.
            Assert.False(otra.rcRegistrarRecepcion("RECIBIDO", "1", "1"))
            Assert.Equal(66, otra.UltimoNumeroError)
        Next
        Assert.False(otra.rcconfirmarExportacionMercaderia("RECIBIDO", "1", "1"))
        Assert.Equal(66, otra.UltimoNumeroError)
    End Sub

End Class
