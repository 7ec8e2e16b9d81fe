' Traceability jobs of pami (JOBS 25) through the class as a caller uses it, in test mode, against
' the stand-in (stubs/server/Trazabilidad*.cs and Agrotraza.cs, data in stubs/data/trazabilidad.json):
' one test a family (a*, p*, pq*, s*/ss*, AGROTRAZA), a refused service password, and the rules the
' class checks before it sends. Under Mono the WCF clients send the user-name header through
' pamiCabeceraUsuario. The SENASA movements are loaded pending when the stand-in starts.
Public Class PamiTrazabilidadTests

    ''' <summary>
    ''' The two agent codes: the sender, and the receiver of the transfers below, which logs in with
    ''' its own password "2222".
    ''' </summary>
    Private Const Drogueria As String = "9999999999918", Farmacia As String = "9999999999925"

    ''' <summary>
    ''' Builds a pami in mode 0 with no licence file, which iniciar must accept, and sets the web
    ''' service user and password; the defaults make it the sender. Tests that need a refused
    ''' password change TPassword afterwards.
    ''' </summary>
    Private Shared Function EnTest(Optional agente As String = Drogueria, Optional clave As String = "1111") As pami
        Dim p As New pami()
        Assert.True(p.iniciar(0, agente, clave, ""))
        p.TUsuario = "testwservice"
        p.TPassword = "testwservicepsw"
        Return p
    End Function

    ''' <summary>
    ''' A unique path in the temp folder; the file is not created here.
    ''' </summary>
    Private Shared Function Temporal(extension As String) As String
        Return Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & extension)
    End Function

    ''' <summary>
    ''' "limpiar" comes first so the properties that follow start from empty, then the server, path,
    ''' GET and tax id are set; tests add their own properties after it.
    ''' </summary>
    Private Shared Sub Senasa(p As pami, servidor As String)
        Assert.True(p.senasaCargarPropiedad("limpiar", "", 0, 0))
        Assert.True(p.senasaCargarPropiedad("URLSERVIDOR", servidor, 0, 0))
        Assert.True(p.senasaCargarPropiedad("URLMETODO", "/movimientos", 0, 0))
        Assert.True(p.senasaCargarPropiedad("TIPOMETODO", "GET", 0, 0))
        Assert.True(p.senasaCargarPropiedad("PARAMETROS.userTaxId", "20111111112", 0, 0))
    End Sub

    ''' <summary>
    ''' Writes entry indice of the transaction list, so the caller sets aTransaccionItemCantidad
    ''' first. Date, time, lot, expiry and remito are fixed; the serial and event are the caller's.
    ''' </summary>
    Private Shared Sub Medicamento(p As pami, indice As Integer, gtin As String, serie As String, evento As String)
        p.IndiceItem = indice
        p.aglnorigen = Drogueria
        p.aglndestino = Farmacia
        p.agtin = gtin
        p.aidevento = evento
        p.afevento = "15/12/2025"
        p.ahevento = "10:00"
        p.alote = "L-2025-01"
        p.anumeroserial = serie
        p.avencimiento = "01/01/2028"
        p.anremito = "R0001-00000001"
    End Sub

    ''' <summary>
    ''' Sender and receiver are two objects. The GUID-based serials, suffixed 1 and 2, are new on
    ''' every run, so they never repeat an earlier transfer.
    ''' </summary>
    <Fact>
    Public Sub aEnviarMedicamento_DosMedicamentos_QuedanPendientesDelDestino()
        Dim p = EnTest()
        Dim serie = Guid.NewGuid().ToString("N")
        p.aTransaccionItemCantidad = 2
        Medicamento(p, 0, "07795368000121", serie & "1", "1")
        Medicamento(p, 1, "07795368000138", serie & "2", "1")

        Assert.True(p.aEnviarMedicamento(), p.UltimoMensajeError)
        Assert.True(p.aRespuestaResultado)
        Dim codigo = p.aRespuestaCodigoTransaccion
        Assert.NotEqual("", codigo)

        ' The receiver filters by the sender's transaction code: one input entry, then the query
        ' replaces the list with its 2 results.
        Dim destino = EnTest(Farmacia, "2222")
        destino.aTransaccionItemCantidad = 1
        destino.IndiceItem = 0
        destino.aidglobal = codigo
        Assert.True(destino.agetTransaccionesNoConfirmadas(), destino.UltimoMensajeError)
        Assert.Equal(2, destino.aTransaccionItemCantidad)
        destino.IndiceItem = 1
        Assert.Equal(serie & "2", destino.anumeroserial)
        Assert.Equal("07795368000138", destino.agtin)
    End Sub

    ''' <summary>
    ''' A wrong service password fails the call with error 1 and an authentication message, and no
    ''' transaction code is left.
    ''' </summary>
    <Fact>
    Public Sub aEnviarMedicamento_ClaveDelServicioErronea_Rechazado()
        Dim p = EnTest()
        p.TPassword = "otra"
        p.aTransaccionItemCantidad = 1
        Medicamento(p, 0, "07795368000121", Guid.NewGuid().ToString("N"), "1")

        Assert.False(p.aEnviarMedicamento())
        Assert.Equal(1, p.UltimoNumeroError)
        Assert.StartsWith("Error de autenticacion", p.UltimoMensajeError)
        Assert.Equal("", p.aRespuestaCodigoTransaccion)
    End Sub

    <Fact>
    Public Sub pInformarProducto_Dispensa_DaCodigoYLaMismaSerieSeRechaza()
        Dim p = EnTest()
        p.aTransaccionItemCantidad = 1
        Medicamento(p, 0, "07795368000138", Guid.NewGuid().ToString("N"), "111")
        ' Raised so aidmotivodevolucion, aidObraSocial and aidTipoDocumento are left out.
        p.aidmotivodevolucionNO = True
        p.aidObraSocialNO = True
        p.aidTipoDocumentoNO = True

        Assert.True(p.pInformarProducto(), p.UltimoMensajeError)
        Assert.True(p.aRespuestaResultado)
        Assert.NotEqual("", p.aRespuestaCodigoTransaccion)

        ' The same serial again: the call itself succeeds, so the method returns True, but the
        ' service's verdict is false with code "3016"; the return value and aRespuestaResultado
        ' report different things.
        Assert.True(p.pInformarProducto(), p.UltimoMensajeError)
        Assert.False(p.aRespuestaResultado)
        Assert.Equal("3016", p.aErrorCodigo1)
    End Sub

    ''' <summary>
    ''' With zero rows the call still returns True and the service answers code "3001".
    ''' </summary>
    <Fact>
    Public Sub pInformarProducto_SinFilas_RechazadoYElArchivoEnviadoQuedaLibre()
        Dim p = EnTest()
        p.ArchivoXMLEnviado = Temporal(".xml")
        p.aTransaccionItemCantidad = 0

        Assert.True(p.pInformarProducto(), p.UltimoMensajeError)
        Assert.Equal("3001", p.aErrorCodigo1)
        ' Writing and then deleting the sent-XML file checks that the class no longer holds it
        ' open.
        File.WriteAllText(p.ArchivoXMLEnviado, "")
        File.Delete(p.ArchivoXMLEnviado)
    End Sub

    <Fact>
    Public Sub pqEnviarTransaccion_Precursor_DaCodigoYElRegistroSeConsulta()
        Dim p = EnTest()
        p.pqTransaccionItemCantidad = 1
        p.IndiceItem = 0
        p.pqCodProducto = "7790001000011"
        p.pqfOperacion = "15/12/2025"
        p.pqglnOrigen = Drogueria
        p.pqGlnDestino = Farmacia
        p.pqidEvento = "1"
        p.pqmEntregaParcial = "false"
        p.pqNDocumento = "0"

        Assert.True(p.pqEnviarTransaccion(), p.UltimoMensajeError)
        Assert.True(p.pqRespuestaResultado)
        Assert.NotEqual("", p.pqRespuestaCodigoTransaccion)

        ' The same object is reused for the operator query: one entry holding the name filter,
        ' replaced by 2 results whose second has RNPQ-1002.
        p.pqTransaccionItemCantidad = 1
        p.IndiceItem = 0
        p.pqrazonsocial = "de prueba"
        Assert.True(p.pqGetOperadores(), p.UltimoMensajeError)
        Assert.Equal(2, p.pqTransaccionItemCantidad)
        p.IndiceItem = 1
        Assert.Equal("RNPQ-1002", p.pqRNQP)
    End Sub

    ''' <summary>
    ''' Relies on the movements loaded as PENDIENTE at start: lists the sender's transactions,
    ''' checks each is addressed to it, takes the first pending id, confirms it with quantity 5 and
    ''' lists again to find it CONFIRMADA.
    ''' </summary>
    <Fact>
    Public Sub ssendConfirmaTransacc_MovimientoPendiente_QuedaConfirmado()
        Dim p = EnTest()
        p.sTransaccionItemCantidad = 10
        p.IndiceItem = 0
        p.sglndestino = Drogueria
        Assert.True(p.sGetTransacciones(), p.UltimoMensajeError)
        Dim id = ""
        For i = 0 To p.sTransaccionItemCantidad - 1
            p.IndiceItem = i
            Assert.Equal(Drogueria, p.sglndestino)
            If id = "" AndAlso p.sdestadotransaccion = "PENDIENTE" Then id = p.sidtransaccion
        Next
        Assert.NotEqual("", id)

        ' The confirmation is a list of one entry holding the chosen id.
        p.sTransaccionItemCantidad = 1
        p.IndiceItem = 0
        p.spidstransac = id
        p.sfoperacion = "15/12/2025"
        p.sncantidad = 5
        Assert.True(p.ssendConfirmaTransacc(), p.UltimoMensajeError)
        Assert.True(p.sRespuestaResultado)

        ' The listing replaced the list, so count, index and destination are set again before
        ' querying.
        p.sTransaccionItemCantidad = 10
        p.IndiceItem = 0
        p.sglndestino = Drogueria
        Assert.True(p.sGetTransacciones(), p.UltimoMensajeError)
        Dim estado = ""
        For i = 0 To p.sTransaccionItemCantidad - 1
            p.IndiceItem = i
            If p.sidtransaccion = id Then estado = p.sdestadotransaccion
        Next
        Assert.Equal("CONFIRMADA", estado)
    End Sub

    ''' <summary>
    ''' Registers a movement by POST with a random 8-character lot, then lists by that lot with GET
    ''' and expects just that one movement.
    ''' </summary>
    <Fact>
    Public Sub senasaEjecutar_Agrotraza_RegistraYListaElMovimiento()
        Dim p = EnTest()
        Dim lote = "A-" & Guid.NewGuid().ToString("N").Substring(0, 8)
        Agrotraza(p, "POST")
        Assert.True(p.senasaCargarPropiedad("DATOS.gtin", "7798000100017", 0, 0))
        Assert.True(p.senasaCargarPropiedad("DATOS.lote", lote, 0, 0))
        Assert.True(p.senasaCargarPropiedad("DATOS.cantidad", "12.5", 0, 0))
        Assert.True(p.senasaCargarPropiedad("DATOS.cuitDestino", "27222222223", 0, 0))
        Assert.True(p.senasaCargarPropiedad("DATOS.fecha", "15/12/2025", 0, 0))

        Assert.True(p.senasaEjecutar(), p.UltimoMensajeError)
        ' The answer is read back through the "resultado" path and searched as text.
        Assert.Contains("""estado"":""REGISTRADO""", p.senasaLeerPropiedad("", "resultado", "", 0, 0))

        Agrotraza(p, "GET")
        Assert.True(p.senasaCargarPropiedad("PARAMETROS.lote", lote, 0, 0))
        Assert.True(p.senasaEjecutar(), p.UltimoMensajeError)
        Dim lista = p.senasaLeerPropiedad("", "resultado", "", 0, 0)
        ' The trailing comma matters: without it the movement's own "cantidad":12.5 would also
        ' match, so only a count of exactly 1 passes.
        Assert.Contains("""cantidad"":1,", lista)
        Assert.Contains("""lote"":""" & lote & """", lista)
    End Sub

    ''' <summary>
    ''' Same order as Senasa, with the service's user and password added as parameters and the HTTP
    ''' method chosen by the caller.
    ''' </summary>
    Private Shared Sub Agrotraza(p As pami, metodo As String)
        Assert.True(p.senasaCargarPropiedad("limpiar", "", 0, 0))
        Assert.True(p.senasaCargarPropiedad("URLSERVIDOR", "AGROTRAZA", 0, 0))
        Assert.True(p.senasaCargarPropiedad("URLMETODO", "/movimientos", 0, 0))
        Assert.True(p.senasaCargarPropiedad("TIPOMETODO", metodo, 0, 0))
        Assert.True(p.senasaCargarPropiedad("PARAMETROS.authUser", "agroprueba", 0, 0))
        Assert.True(p.senasaCargarPropiedad("PARAMETROS.authPass", "agroclave", 0, 0))
        Assert.True(p.senasaCargarPropiedad("PARAMETROS.userTaxId", "20111111112", 0, 0))
    End Sub

    ''' <summary>
    ''' Asks the QR service to write the code image to a fresh file with format 8 and resolution 4,
    ''' then compares the file's first four bytes with a fixed signature and deletes it.
    ''' </summary>
    <Fact>
    Public Sub senasaEjecutar_QR_GuardaLaImagenDelCodigo()
        Dim p = EnTest()
        Dim archivo = Temporal(".png")
        Senasa(p, "qr")
        Assert.True(p.senasaCargarPropiedad("PARAMETROS.lote", "L-2025-01", 0, 0))
        Assert.True(p.senasaCargarPropiedad("qrFormato", "8", 0, 0))
        Assert.True(p.senasaCargarPropiedad("qrresolucion", "4", 0, 0))
        Assert.True(p.senasaCargarPropiedad("qrArchivo", archivo, 0, 0))

        Assert.True(p.senasaEjecutar(), p.UltimoMensajeError)

        Dim png = File.ReadAllBytes(archivo)
        Assert.Equal(New Byte() {&H89, &H50, &H4E, &H47}, png.Take(4).ToArray())
        File.Delete(archivo)
    End Sub

    ''' <summary>
    ''' The path sits in a folder that was never created, so writing the image fails with 8. "QR"
    ''' here and "qr" above both reach the QR service, since this is error 8 rather than the 5 of an
    ''' unknown service.
    ''' </summary>
    <Fact>
    Public Sub senasaEjecutar_QREnArchivoImposible_Error8()
        Dim p = EnTest()
        Senasa(p, "QR")
        Assert.True(p.senasaCargarPropiedad("qrArchivo", Path.Combine(Temporal(""), "no", "existe.png"), 0, 0))

        Assert.False(p.senasaEjecutar())
        Assert.Equal(8, p.UltimoNumeroError)
    End Sub

    ''' <summary>
    ''' Test mode does not lift the licence check for this server name: the call fails with 5 and a
    ''' licence message.
    ''' </summary>
    <Fact>
    Public Sub senasaEjecutar_WoocommerceSinLicencia_RechazaAunEnModoTest()
        Dim p = EnTest()
        Senasa(p, "WOOCOMMERCE")
        Assert.True(p.senasaCargarPropiedad("URL", "http://127.0.0.1:9/api", 0, 0))

        Assert.False(p.senasaEjecutar())
        Assert.Equal(5, p.UltimoNumeroError)
        Assert.StartsWith("licencia no valida", p.UltimoMensajeError)
    End Sub

    ''' <summary>
    ''' A name that matches no service gives 5 and a message ending in that name.
    ''' </summary>
    <Fact>
    Public Sub senasaEjecutar_ServicioDesconocido_Error5()
        Dim p = EnTest()
        Senasa(p, "OTRO")

        Assert.False(p.senasaEjecutar())
        Assert.Equal(5, p.UltimoNumeroError)
        Assert.Equal("servicio inválido OTRO", p.UltimoMensajeError)
    End Sub

    ''' <summary>
    ''' Mode 1 with a licence path where no file exists: iniciar fails, and AGROTRAZA then refuses
    ''' to send, with a message starting with the licence text and the CUIT label.
    ''' </summary>
    <Fact>
    Public Sub senasaEjecutar_AgrotrazaEnModoFiscalSinLicencia_NoEnvia()
        Dim p As New pami()
        Assert.False(p.iniciar(1, "usuario", "clave", Temporal(".lic")))
        Senasa(p, "AGROTRAZA")

        Assert.False(p.senasaEjecutar())
        Assert.StartsWith("Licencia no válida. CUIT(id):", p.UltimoMensajeError)
    End Sub

    ''' <summary>
    ''' The check runs before anything is sent: entry 1 holds "cuatro", so the call fails with 1,
    ''' names the value, leaves aIndiceItem on 1 and gives no transaction code.
    ''' </summary>
    <Fact>
    Public Sub aEnviarConfirmaTransacc_IdNoNumerico_NoEnviaYSenalaElItem()
        Dim p = EnTest()
        p.aTransaccionItemCantidad = 2
        p.IndiceItem = 0
        p.afOperacion = "15/12/2025"
        p.apIdsTransac = "4000000001"
        p.IndiceItem = 1
        p.afOperacion = "15/12/2025"
        p.apIdsTransac = "cuatro"

        Assert.False(p.aEnviarConfirmaTransacc())
        Assert.Equal(1, p.UltimoNumeroError)
        Assert.Contains("cuatro", p.UltimoMensajeError)
        Assert.Equal(1, p.aIndiceItem)
        Assert.Equal("", p.aRespuestaCodigoTransaccion)
    End Sub

    ''' <summary>
    ''' Here the id is a direct argument, checked the same way: a non-numeric one fails with 1 and
    ''' is named in the message.
    ''' </summary>
    <Fact>
    Public Sub aEnviarAlertaYCancelacTransacc_IdNoNumerico_Error1()
        Dim p = EnTest()

        Assert.False(p.aEnviarAlertaTransacc("uno"))
        Assert.Equal(1, p.UltimoNumeroError)
        Assert.Contains("uno", p.UltimoMensajeError)

        Assert.False(p.aEnviarCancelacTransacc("dos"))
        Assert.Equal(1, p.UltimoNumeroError)
        Assert.Contains("dos", p.UltimoMensajeError)
    End Sub

    ''' <summary>
    ''' The receiver finds the sender's pending transfer by its code and raises an alert on the id
    ''' of the first result; the answer carries no errors.
    ''' </summary>
    <Fact>
    Public Sub aEnviarAlertaTransacc_ElDestinoAlertaElPendiente()
        Dim p = EnTest()
        p.aTransaccionItemCantidad = 1
        Medicamento(p, 0, "07795368000121", Guid.NewGuid().ToString("N"), "1")
        Assert.True(p.aEnviarMedicamento(), p.UltimoMensajeError)

        Dim destino = EnTest(Farmacia, "2222")
        destino.aTransaccionItemCantidad = 1
        destino.IndiceItem = 0
        destino.aidglobal = p.aRespuestaCodigoTransaccion
        Assert.True(destino.agetTransaccionesNoConfirmadas(), destino.UltimoMensajeError)
        destino.IndiceItem = 0

        Assert.True(destino.aEnviarAlertaTransacc(destino.aIdTransaccion), destino.UltimoMensajeError)
        Assert.True(destino.aRespuestaResultado)
        Assert.Equal(0, destino.aErrorItemCantidad)
    End Sub

    ''' <summary>
    ''' A GTIN query fills one entry and one page; on the same object a wrong password then fails
    ''' with 1 and an authentication message. Count, index and GTIN are set again because the first
    ''' call's answer now fills the list.
    ''' </summary>
    <Fact>
    Public Sub pqgetCatalogoElectronicoByGTIN_DaLasPaginasYUnFalloDelServicioDaError1()
        Dim p = EnTest()
        p.pqTransaccionItemCantidad = 1
        p.IndiceItem = 0
        p.pqGTIN = "7790001000011"
        Assert.True(p.pqgetCatalogoElectronicoByGTIN(), p.UltimoMensajeError)
        Assert.Equal(1, p.pqTransaccionItemCantidad)
        Assert.Equal(1, p.pqCantPaginas)

        p.TPassword = "otra"
        p.pqTransaccionItemCantidad = 1
        p.IndiceItem = 0
        p.pqGTIN = "7790001000011"
        Assert.False(p.pqgetCatalogoElectronicoByGTIN())
        Assert.Equal(1, p.UltimoNumeroError)
        Assert.StartsWith("Error de autenticacion", p.UltimoMensajeError)
    End Sub

End Class
