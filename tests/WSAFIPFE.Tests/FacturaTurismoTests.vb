Imports WSAFIPFE

' Tourism invoice (wsct) through the real Factura class against the stand-in
' (stubs/server/Wsct.cs): authorize a voucher, last number, query by number and a code list.
Public Class FacturaTurismoTests
    Implements IClassFixture(Of FacturaTurismoTests.Sesion)

    ''' <summary>
    ''' Every test here uses point of sale 4 and voucher type 195, through CargarComprobante and the
    ''' last-number queries.
    ''' </summary>
    Private Const PtoVta As Integer = 4
    Private Const Tipo As Integer = 195

    ' One session a run: the login service gives one ticket per certificate and service.
    Public Class Sesion
        Public ReadOnly Fe As Factura = Certificados.FacturaEnTest()
        ''' <summary>
        ''' The tourism service needs its own ticket from tObtenerTicketAcceso; the f1 ticket of
        ''' FacturaTests does not serve here.
        ''' </summary>
        Public ReadOnly TicketObtenido As Boolean = Fe.tObtenerTicketAcceso()
    End Class

    Private ReadOnly s As Sesion

    Public Sub New(sesion As Sesion)
        s = sesion
    End Sub

    ''' <summary>
    ''' Wraps tCargarPropiedad so that a field that fails to load stops the test. The message names
    ''' the field, and the last argument is always 0.
    ''' </summary>
    Private Sub Cargar(cTexto As String, cValor As String, Optional nIndice As Integer = 0)
        Assert.True(s.Fe.tCargarPropiedad(cTexto, cValor, nIndice, 0), cTexto & ": " & s.Fe.UltimoMensajeError)
    End Sub

    ' One night's lodging for a non-resident tourist: 1000 taxed plus 21% VAT.
    Private Sub CargarComprobante(numero As Long, total As String)
        ' "LIMPIAR" goes first so fields from the shared session's previous voucher do not leak
        ' into this one.
        Cargar("LIMPIAR", "")
        Cargar("codigoTipoComprobante", Tipo.ToString)
        Cargar("numeroPuntoVenta", PtoVta.ToString)
        Cargar("numeroComprobante", numero.ToString)
        Cargar("fechaEmision", Date.Today.ToString("yyyyMMdd"))
        ' Each "Specified" flag is set to "T" next to the value it goes with; the same holds for
        ' importeGravado below.
        Cargar("fechaEmisionSpecified", "T")
        Cargar("codigoTipoDocumento", "94")
        Cargar("numeroDocumento", "AB123456")
        Cargar("idImpositivo", "X99")
        Cargar("codigoRelacionEmisorReceptor", "1")
        Cargar("importeGravado", "1000")
        Cargar("importeGravadoSpecified", "T")
        Cargar("importeTotal", total)
        Cargar("codigoMoneda", "PES")
        ' Item and VAT subtotal counts are loaded before their fields. The item is 1000 taxed plus
        ' 210 VAT, which is 1210. A total of "1210" therefore adds up, and "1300" does not.
        Cargar("items.itemcantidad", "1")
        Cargar("items.tipo", "1")
        Cargar("items.codigo", "ALOJ")
        Cargar("items.descripcion", "Alojamiento una noche")
        Cargar("items.codigoAlicuotaIVA", "5")
        Cargar("items.importeIVA", "210")
        Cargar("items.importeItem", "1210")
        Cargar("subtotalesIVA.itemcantidad", "1")
        Cargar("subtotalesIVA.codigo", "5")
        Cargar("subtotalesIVA.importe", "210")
    End Sub

    ''' <summary>
    ''' Reads one field from the last stored response of the method named in cMetodo, using an empty
    ''' third argument and a fixed last argument of 0.
    ''' </summary>
    Private Function Leer(cMetodo As String, cTexto As String, Optional nIndice As Integer = 0) As String
        Return s.Fe.tLeerPropiedad(cMetodo, cTexto, "", nIndice, 0)
    End Function

    <Fact>
    Public Sub tAutorizarComprobante_AutorizaElSiguiente_YSeConsultaPorNumero()
        Assert.True(s.TicketObtenido, s.Fe.UltimoMensajeError)
        ' tConsultarultimocomprobante returns text, so it is converted to Long before adding one.
        Dim numero As Long = CLng(s.Fe.tConsultarultimocomprobante(PtoVta, Tipo)) + 1
        CargarComprobante(numero, "1210")

        Assert.True(s.Fe.tAutorizarComprobante(), s.Fe.UltimoMensajeError)
        ' An authorized voucher comes back with an empty error list.
        Assert.Equal(0, s.Fe.TErrorItemCantidad)
        Assert.Equal("A", Leer("tAutorizarComprobante", "resultado"))
        Dim cae As String = Leer("tAutorizarComprobante", "comprobanteResponse.CAE")
        Assert.Matches("^\d{14}$", cae)
        ' The last number must now equal the one just authorized.
        Assert.Equal(numero.ToString, s.Fe.tConsultarultimocomprobante(PtoVta, Tipo))

        ' The voucher is queried by number, and its codigoAutorizacion must equal the CAE returned
        ' by the authorization.
        Assert.True(s.Fe.tconsultarComprobanteTipoPVentaNro(PtoVta, Tipo, numero.ToString), s.Fe.UltimoMensajeError)
        Assert.Equal(cae, Leer("tconsultarComprobanteTipoPVentaNro", "comprobante.codigoAutorizacion"))
        Assert.Equal("1", Leer("tconsultarComprobanteTipoPVentaNro", "items.itemcantidad"))
        Assert.Equal("ALOJ", Leer("tconsultarComprobanteTipoPVentaNro", "items.codigo", 0))
    End Sub

    <Fact>
    Public Sub tAutorizarComprobante_TotalQueNoSuma_SeRechazaSinConsumirElNumero()
        Assert.True(s.TicketObtenido, s.Fe.UltimoMensajeError)
        Dim ultimo As Long = CLng(s.Fe.tConsultarultimocomprobante(PtoVta, Tipo))
        ' The items sum to 1210, but the total is 1300.
        CargarComprobante(ultimo + 1, "1300")

        ' The call still returns True. The rejection shows only in "resultado" and in the error
        ' list.
        Assert.True(s.Fe.tAutorizarComprobante(), s.Fe.UltimoMensajeError)
        Assert.Equal("R", Leer("tAutorizarComprobante", "resultado"))
        ' Index 0 makes tErrorCodigo read the first error.
        s.Fe.IndiceItem = 0
        Assert.Equal(1, s.Fe.TErrorItemCantidad)
        Assert.Equal("2014", s.Fe.tErrorCodigo)
        ' A rejected voucher must not move the last number.
        Assert.Equal(ultimo.ToString, s.Fe.tConsultarultimocomprobante(PtoVta, Tipo))
    End Sub

    <Fact>
    Public Sub tconsultarComprobanteTipoPVentaNro_Inexistente_DevuelveElError()
        Assert.True(s.TicketObtenido, s.Fe.UltimoMensajeError)

        ' A query for a number never issued returns True. The failure is read from the error list,
        ' whose first code is "2030".
        Assert.True(s.Fe.tconsultarComprobanteTipoPVentaNro(PtoVta, Tipo, "99999"))
        s.Fe.IndiceItem = 0
        Assert.Equal("2030", s.Fe.tErrorCodigo)
    End Sub

    <Fact>
    Public Sub tConsultarTiposComprobantes_DevuelveLaLista()
        Assert.True(s.TicketObtenido, s.Fe.UltimoMensajeError)

        Assert.True(s.Fe.tConsultarTiposComprobantes(), s.Fe.UltimoMensajeError)
        ' itemcantidad gives the size of the list, and each codigo is then read at index 0 to
        ' cantidad - 1.
        Dim cantidad As Integer = CInt(Leer("tConsultarTiposComprobantes", "itemcantidad"))
        Assert.True(cantidad > 0)
        Dim codigos As New List(Of String)
        For i As Integer = 0 To cantidad - 1
            codigos.Add(Leer("tConsultarTiposComprobantes", "codigo", i))
        Next
        Assert.Contains(Tipo.ToString, codigos)
    End Sub

    <Fact>
    Public Sub tConsultarCotizacion_NoBorraLasCondicionesDeIVA()
        Assert.True(s.TicketObtenido, s.Fe.UltimoMensajeError)
        Assert.True(s.Fe.tConsultarCondicionesIVA(), s.Fe.UltimoMensajeError)
        Dim condiciones As String = Leer("tConsultarCondicionesIVA", "itemcantidad")
        Assert.NotEqual("0", condiciones)

        ' The exchange-rate query runs between two reads of the stored IVA conditions. The count
        ' must stay the same, so the rate call must not overwrite another method's stored
        ' response. The service answers 1025.5 for DOL.
        Assert.Equal(1025.5D, CDec(s.Fe.tConsultarCotizacion("DOL", Date.Today.ToString("yyyyMMdd"))))
        Assert.Equal(condiciones, Leer("tConsultarCondicionesIVA", "itemcantidad"))
    End Sub

    <Fact>
    Public Sub tRestaurarTicketAcceso_TicketGuardadoConError_DevuelveFalso()
        Dim otra As New Factura
        otra.iniciar(Factura.modoFiscal.Test, Certificados.Cuit, "", "")
        ' The saved ticket of a session that never logged in has its stored error number changed
        ' from 0 to 3. The restore must then return False and report 3. If the text held no
        ' "<lastErrorNumero>0<", the Replace would change nothing and this test would fail.
        Dim guardado As String = otra.tGuardarTicketAcceso().Replace("<lastErrorNumero>0<", "<lastErrorNumero>3<")

        Assert.False(otra.tRestaurarTicketAcceso(guardado))
        Assert.Equal(3, otra.UltimoNumeroError)
    End Sub

End Class
