Imports WSAFIPFE

' The export invoice service through the real Factura class, in both of its versions (xVersion 0:
' wsfex, xVersion 1: wsfexv1), against the stand-in (stubs/server/Wsfex.cs), with the access
' ticket of xObtenerTicketAcceso.
Public Class FacturaWsfexTests
    Implements IClassFixture(Of FacturaWsfexTests.Sesion)

    Private Const PuntoVenta As Integer = 2
    ''' <summary>
    ''' Type 19 is also the type code expected in the barcode.
    ''' </summary>
    Private Const FacturaE As Integer = 19

    ' One session a run: the login service gives one ticket per certificate and service.
    Public Class Sesion
        Public ReadOnly Fe As Factura = Certificados.FacturaEnTest()
        ''' <summary>
        ''' Two tickets are obtained: the export one for the x* calls, and the wsfe one used only by
        ''' the wrong-ticket test.
        ''' </summary>
        Public ReadOnly TicketObtenido As Boolean = Fe.xObtenerTicketAcceso()
        Public ReadOnly TicketWsfe As Boolean = Fe.ObtenerTicketAcceso()
    End Class

    Private ReadOnly s As Sesion

    Public Sub New(sesion As Sesion)
        s = sesion
    End Sub

    ''' <summary>
    ''' The fixture's Factura is shared by every theory case, so xVersion is set on each call.
    ''' Version 0 selects wsfex and 1 selects wsfexv1.
    ''' </summary>
    Private Function Fe(version As Integer) As Factura
        Assert.True(s.TicketObtenido, s.Fe.UltimoMensajeError)
        s.Fe.xVersion = version
        Return s.Fe
    End Function

    ' An export invoice of goods with one item of 2 x 500 dollars.
    Private Sub CargarFactura(fe As Factura)
        fe.xFecha_cbte = Date.Today.ToString("yyyyMMdd")
        fe.xtipo_expo = 1
        fe.xPermiso_existente = "N"
        fe.xPermisoCantidad = 0
        fe.xCmps_asocCantidad = 0
        fe.xDst_cmp = 225
        fe.xCliente = "Importadora del Plata SA"
        fe.xCuit_pais_cliente = 50000000024
        fe.xDomicilio_cliente = "Av. 18 de Julio 1000, Montevideo"
        fe.xId_impositivo = "RUT 210000000011"
        fe.xMoneda_id = "DOL"
        fe.xMoneda_ctz = 1050.5
        fe.xImp_total = 1000
        fe.xIncoTerms = "FOB"
        fe.xIdioma_cbte = "1"
        fe.xForma_pago = "Transferencia"
        fe.xItemCantidad = 1
        ' Selects the first item before the item properties are set.
        fe.xIndiceItem = 0
        fe.xITEMPro_codigo = "P-01"
        fe.xITEMPro_ds = "Vino tinto, caja de 6"
        fe.xITEMPro_qty = 2
        fe.xITEMPro_umed = 7
        fe.xITEMPro_precio_uni = 500
        fe.xITEMPro_precio_item = 1000
    End Sub

    <Theory>
    <InlineData(0)>
    <InlineData(1)>
    Public Sub xRegistrar_AutorizaElSiguienteYxFEGetCMPLoDevuelve(version As Integer)
        Dim f As Factura = Fe(version)
        Dim ultimo As Integer = f.xFEGetLastCMP(PuntoVenta, FacturaE)
        ' The next request id is the last one plus one. xRegistrar assigns the voucher number
        ' itself, so ultimo + 1 is expected.
        Dim id As Long = CLng(f.xFEGetLast_ID()) + 1

        CargarFactura(f)
        Assert.True(f.xRegistrar(PuntoVenta, FacturaE, id.ToString()), f.xerrcode & " " & f.xerrmsg & " " & f.UltimoMensajeError)
        Assert.Equal("A", f.xRespuestaResultado)
        Assert.Matches("^\d{14}$", f.xRespuestaCAE)
        Assert.Equal(ultimo + 1, f.xRespuestacbte_numero)
        Assert.Equal(id, f.xRespuestaId)
        Assert.Equal(CStr(ultimo + 1), f.xFEGetLastCMPS(PuntoVenta, FacturaE))
        Assert.Equal(id.ToString(), f.xFEGetLast_ID())
        ' The barcode must contain the CAE followed by an expiry ten days from today.
        Dim vence As String = Date.Today.AddDays(10).ToString("yyyyMMdd")
        Assert.Contains(f.xRespuestaCAE & vence, f.xCodigoDeBarraAFIP)

        Dim cae As String = f.xRespuestaCAE
        CargarFactura(f)
        ' Reloads the data and clears the customer name, so the assert on xCliente shows that
        ' xFEGetCMP overwrote it from the service.
        f.xCliente = ""
        Assert.True(f.xFEGetCMP(PuntoVenta, FacturaE, ultimo + 1), f.xerrcode & " " & f.xerrmsg)
        Assert.Equal(cae, f.xRespuestaCAE)
        Assert.Equal("Importadora del Plata SA", f.xCliente)
        Assert.Equal(1000, f.xImp_total)
        Assert.Equal(1, f.xItemCantidad)
        f.xIndiceItem = 0
        Assert.Equal("P-01", f.xITEMPro_codigo)
        ' The barcode is expected to start with CUIT, "19", point of sale 2 padded to "0002", the
        ' CAE and the expiry date.
        Assert.StartsWith(Certificados.Cuit & "19" & PuntoVenta.ToString("D4") & cae & vence, f.xCodigoDeBarraAFIP)
        Assert.True(f.xFEGetCMPS(PuntoVenta, FacturaE, CStr(ultimo + 1)), f.xerrcode & " " & f.xerrmsg)
    End Sub

    ' The first item goes without a product code; reading the voucher back keeps the coded one.
    <Theory>
    <InlineData(0)>
    <InlineData(1)>
    Public Sub xFEGetCMP_ItemSinCodigo_LeeElItemConCodigo(version As Integer)
        Dim f As Factura = Fe(version)
        Dim ultimo As Integer = f.xFEGetLastCMP(PuntoVenta, FacturaE)
        CargarFactura(f)
        f.xItemCantidad = 2
        For i As Integer = 0 To 1
            f.xIndiceItem = i
            f.xITEMPro_ds = "Vino tinto, caja de 6"
            f.xITEMPro_qty = 1
            f.xITEMPro_umed = 7
            f.xITEMPro_precio_uni = 500
            f.xITEMPro_precio_item = 500
        Next
        ' The loop leaves xIndiceItem at 1, so this code is set on the second item.
        f.xITEMPro_codigo = "P-02"
        Assert.True(f.xRegistrar(PuntoVenta, FacturaE, (CLng(f.xFEGetLast_ID()) + 1).ToString()), f.xerrcode & " " & f.xerrmsg & " " & f.UltimoMensajeError)

        Assert.True(f.xFEGetCMP(PuntoVenta, FacturaE, ultimo + 1), f.xerrcode & " " & f.xerrmsg)
        Assert.Equal(1, f.xItemCantidad)
        f.xIndiceItem = 0
        Assert.Equal("P-02", f.xITEMPro_codigo)
        Assert.True(f.xFEGetCMPS(PuntoVenta, FacturaE, CStr(ultimo + 1)), f.xerrcode & " " & f.xerrmsg)
        Assert.Equal(1, f.xItemCantidad)
        f.xIndiceItem = 0
        Assert.Equal("P-02", f.xITEMPro_codigo)
    End Sub

    <Theory>
    <InlineData(0)>
    <InlineData(1)>
    Public Sub xRegistrarConNumero_NumeroQueNoSigue_ErrorDelServicio(version As Integer)
        Dim f As Factura = Fe(version)
        Dim ultimo As Integer = f.xFEGetLastCMP(PuntoVenta, FacturaE)
        Dim id As Long = CLng(f.xFEGetLast_ID()) + 1

        CargarFactura(f)
        ' Skipping a number is refused with 1530 and no CAE, and the last number stays where it
        ' was.
        Assert.False(f.xRegistrarConNumero(PuntoVenta, FacturaE, id.ToString(), ultimo + 2))
        Assert.Equal(1530, f.xerrcode)
        Assert.Equal("", f.xRespuestaCAE)
        Assert.Equal(ultimo, f.xFEGetLastCMP(PuntoVenta, FacturaE))

        CargarFactura(f)
        ' Uses the number that follows and the same request id, but with a total of 999 that no
        ' longer matches the 1000 item. Error 1610 is expected.
        f.xImp_total = 999
        Assert.False(f.xRegistrarConNumeroS(PuntoVenta, FacturaE, id.ToString(), CStr(ultimo + 1)))
        Assert.Equal(1610, f.xerrcode)
    End Sub

    <Theory>
    <InlineData(0)>
    <InlineData(1)>
    Public Sub xFEGetPARAM_ListasYCotizacion(version As Integer)
        Dim f As Factura = Fe(version)

        Assert.True(f.xFEGetPARAM_MON(), f.xerrmsg & f.UltimoMensajeError)
        Assert.True(f.xMonedaItemCantidad > 1)
        ' Setting IndiceItem (not xIndiceItem) to 1 selects the second currency, expected to be
        ' DOL.
        f.IndiceItem = 1
        Assert.Equal("DOL", f.xMonedaId)
        Assert.True(f.xFEGetPARAM_tipo_cbte(), f.xerrmsg & f.UltimoMensajeError)
        Assert.Equal(3, f.xTipo_CbteItemCantidad)
        Assert.True(f.xFEGetPARAM_uMed(), f.xerrmsg & f.UltimoMensajeError)
        Assert.True(f.xUMedItemCantidad > 0)
        Assert.True(f.xFEGetPARAM_PtoVenta(), f.xerrmsg & f.UltimoMensajeError)
        Assert.True(f.xPtoVentaItemCantidad > 0)
        Assert.True(f.xFEGetPARAM_Idiomas(), f.xerrmsg & f.UltimoMensajeError)
        Assert.Equal(3, f.xIdiomaItemCantidad)
        Assert.True(f.xFEGetPARAM_Tipo_expo(), f.xerrmsg & f.UltimoMensajeError)
        Assert.Equal(3, f.xTipo_expoItemCantidad)
        Assert.True(f.xFEGetPARAM_IncoTerms(), f.xerrmsg & f.UltimoMensajeError)
        Assert.True(f.xIncoTermsItemCantidad > 0)
        Assert.True(f.xFEGetPARAM_DST_PAIS(), f.xerrmsg & f.UltimoMensajeError)
        Assert.True(f.xPaisItemCantidad > 0)
        Assert.True(f.xFEGetPARAM_DST_CUIT(), f.xerrmsg & f.UltimoMensajeError)
        Assert.True(f.xCuitItemCantidad > 0)
        Assert.True(f.xFEGetPARAM_DST_CUIT1(), f.xerrmsg & f.UltimoMensajeError)

        ' Both rate calls return 1050.5 for DOL. An unknown currency returns 0 with a nonzero
        ' xerrcode.
        Assert.Equal(1050.5, f.xFEGetPARAM_CTZ("DOL"))
        Assert.Equal(1050.5, f.xFEGetPARAM_CTZS("DOL"))
        Assert.Equal(0, f.xFEGetPARAM_CTZ("XXX"))
        Assert.NotEqual(0, f.xerrcode)
    End Sub

    <Theory>
    <InlineData(0)>
    <InlineData(1)>
    Public Sub xFEGetPARAM_IncoTerms_DejaLaListaDeIdiomas(version As Integer)
        Dim f As Factura = Fe(version)

        Assert.True(f.xFEGetPARAM_Idiomas(), f.xerrmsg & f.UltimoMensajeError)
        ' Loading IncoTerms after the languages must leave the language list at its three entries.
        Assert.True(f.xFEGetPARAM_IncoTerms(), f.xerrmsg & f.UltimoMensajeError)
        Assert.Equal(3, f.xIdiomaItemCantidad)
    End Sub

    <Fact>
    Public Sub xFEGetPARAM_Version1_ActividadesYMonedasConCotizacion()
        Dim f As Factura = Fe(1)

        Assert.True(f.xFEXGetPARAMActividades(), f.xerrmsg & f.UltimoMensajeError)
        Assert.True(f.xFEXGetPARAM_Actividades(), f.xerrmsg & f.UltimoMensajeError)
        Assert.Equal(3, f.xTipo_CbteItemCantidad)
        ' The call's own result is not asserted. Only a zero xerrcode and a non-empty currency
        ' list are checked.
        f.xFEXGetPARAM_MON_CON_COTIZACION(Date.Today.ToString("yyyyMMdd"))
        Assert.Equal(0, f.xerrcode)
        Assert.True(f.xMonedaItemCantidad > 0)
        Assert.Equal(1050.5, f.xFEGetPARAM_CTZ1("DOL"))
        Assert.Equal(1050.5, f.xFEGetPARAM_CTZ2("DOL", Date.Today.ToString("yyyyMMdd")))
    End Sub

    <Fact>
    Public Sub xFEGetPARAM_Version0_SinActividades()
        Dim f As Factura = Fe(0)

        ' Under version 0, both activity calls return False. CTZ2 returns 0 with error 13.
        Assert.False(f.xFEXGetPARAMActividades())
        Assert.False(f.xFEXGetPARAM_Actividades())
        Assert.Equal(0, f.xFEGetPARAM_CTZ2("DOL", Date.Today.ToString("yyyyMMdd")))
        Assert.Equal(13, f.UltimoNumeroError)
    End Sub

    <Theory>
    <InlineData(0)>
    <InlineData(1)>
    Public Sub xFEGetLastCMP_TicketDeOtroServicio_DevuelveCeroYElErrorDelServicio(version As Integer)
        ' Needs the wsfe ticket from the fixture. A separate Factura loads it as its export
        ' ticket, so the service receives a ticket for another service.
        Assert.True(s.TicketWsfe, s.Fe.UltimoMensajeError)
        Dim otra As New Factura
        otra.iniciar(Factura.modoFiscal.Test, Certificados.Cuit, "", "")
        otra.xVersion = version

        Assert.True(otra.xRestaurarTicketAcceso(s.Fe.GuardarTicketAcceso()), otra.UltimoMensajeError)
        Assert.Equal(0, otra.xFEGetLastCMP(PuntoVenta, FacturaE))
        ' The rejection comes back as 1000 in both xerrcode and UltimoNumeroError, and
        ' xFEGetLastCMP returns 0.
        Assert.Equal(1000, otra.xerrcode)
        Assert.Equal(1000, otra.UltimoNumeroError)
    End Sub

    <Theory>
    <InlineData(0)>
    <InlineData(1)>
    Public Sub xFECheck_PermisoYxDummy(version As Integer)
        Dim f As Factura = Fe(version)

        ' Permission checks are expected to return "OK", "NO", or an empty string with a nonzero
        ' xerrcode when the destination is 1 instead of 225.
        Assert.Equal("OK", f.xFECheck_Permiso("09052EC01006154G", 225))
        Assert.Equal("NO", f.xFECheck_Permiso("123", 225))
        Assert.Equal("", f.xFECheck_Permiso("09052EC01006154G", 1))
        Assert.NotEqual(0, f.xerrcode)
        Assert.True(f.xDummy(), f.UltimoMensajeError)
        Assert.Equal("OK", f.xRespuestaDummyAppServer)
    End Sub

End Class
