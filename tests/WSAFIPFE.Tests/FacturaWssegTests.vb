Imports WSAFIPFE

' Surety insurance invoice (wsseg) through the real Factura class in test mode, against the
' stand-in (stubs/server/Wsseg.cs), with an access ticket for "wsseg".
Public Class FacturaWssegTests
    Implements IClassFixture(Of FacturaWssegTests.Sesion)

    ''' <summary>
    ''' xUnit shares one Sesion across the class: its Factura and the wsseg ticket, which is
    ''' requested as the field is initialized, right after the Factura is built.
    ''' </summary>
    Public Class Sesion
        Public ReadOnly Fe As Factura = Certificados.FacturaEnTest()
        Public ReadOnly TicketObtenido As Boolean = Fe.sObtenerTicketAcceso()
    End Class

    Private ReadOnly s As Sesion

    ''' <summary>
    ''' The constructor only keeps the session; each test that calls the service asserts the ticket
    ''' itself.
    ''' </summary>
    Public Sub New(sesion As Sesion)
        s = sesion
    End Sub

    ' A policy invoice of 1210 (1000 net + 210 VAT) with two items of 500, dated today.
    Private Sub CargarPoliza()
        ' The figures add up: neto 1000 + VAT 210 + other provincial taxes 0 = total 1210, and the
        ' two items of 500 make up the 1000 neto.
        s.Fe.sTipo_Doc = 80
        s.Fe.sNro_doc = "30999999995"
        s.Fe.sFecha_cbte = Date.Today.ToString("yyyyMMdd")
        s.Fe.sImp_moneda_id = "PES"
        s.Fe.sImp_moneda_ctz = 1
        s.Fe.sImp_neto = 1000
        s.Fe.simpto_liq = 210
        s.Fe.sImp_otrib_prov = 0
        s.Fe.sImp_total = 1210
        s.Fe.sItemCantidad = 2
        ' IndiceItem selects the entry each item property writes; i + 1 gives the policies PC-1001
        ' and PC-1002.
        For i As Integer = 0 To 1
            s.Fe.IndiceItem = i
            s.Fe.sItemPoliza = "PC-100" & (i + 1)
            s.Fe.sItemEndoso = "0"
            s.Fe.sItemds = "Seguro de caucion"
            s.Fe.sItemqty = 1
            s.Fe.sItemprecio_uni = 500
            s.Fe.sItemimp_total = 500
            s.Fe.sItemimp_valor_aseg = 50000
            s.Fe.sItemimp_moneda_vaseg = "1"
            s.Fe.sItemIva_id = 5
        Next
    End Sub

    ''' <summary>
    ''' Next request id: the last id the service reports, read as a Long, plus 1, so "41" gives
    ''' "42".
    ''' </summary>
    Private Function SiguienteId() As String
        Return (CLng(s.Fe.SEGGetLastId()) + 1).ToString
    End Function

    <Fact>
    Public Sub sObtenerTicketAcceso_DevuelveTokenYSign()
        Assert.True(s.TicketObtenido, s.Fe.UltimoMensajeError)
        Assert.NotEmpty(s.Fe.stoken)
        Assert.True(s.Fe.sTicketEsValido)
    End Sub

    <Fact>
    Public Sub sRegistrar_AutorizaElSiguienteYSEGGetCMPLoDevuelve()
        Assert.True(s.TicketObtenido, s.Fe.UltimoMensajeError)
        ' Last voucher number for the pair (2, 1), taken before registering so the new one is
        ' ultimo + 1.
        Dim ultimo As Integer = s.Fe.SEGGetLastCMP(2, 1)
        CargarPoliza()

        Assert.True(s.Fe.sRegistrar(2, 1, SiguienteId()), s.Fe.serrmsg)
        Dim cae As String = s.Fe.sRespuestaCAE
        Assert.Matches("^\d{14}$", cae)
        Assert.Equal("A", s.Fe.sRespuestaResultado)
        Assert.Equal(ultimo + 1, s.Fe.SEGGetLastCMP(2, 1))

        ' Overwritten before the consult, so reading back 30999999995 shows SEGGetCMP reloaded it
        ' from the service.
        s.Fe.sNro_doc = "0"
        Assert.True(s.Fe.SEGGetCMP(2, 1, ultimo + 1))
        Assert.Equal(cae, s.Fe.sRespuestaCAE)
        Assert.Equal("30999999995", s.Fe.sNro_doc)
        Assert.Equal(1210.0, s.Fe.sImp_total)
        Assert.Equal(2, s.Fe.sItemCantidad)
        s.Fe.IndiceItem = 1
        Assert.Equal("PC-1002", s.Fe.sItemPoliza)

        ' A number 1000 past the last was never registered and gives serrcode 1030.
        Assert.False(s.Fe.SEGGetCMP(2, 1, ultimo + 1000))
        Assert.Equal(1030, s.Fe.serrcode)
    End Sub

    ''' <summary>
    ''' Adding 15 of other provincial taxes while the total stays 1210 gives 1000 + 210 + 15 = 1225,
    ''' not 1210, so the voucher is refused with 1020 and the last number does not move.
    ''' </summary>
    <Fact>
    Public Sub SEGAutorize_TotalQueNoSumaSusImportes_LoRechaza()
        Assert.True(s.TicketObtenido, s.Fe.UltimoMensajeError)
        Dim ultimo As Integer = s.Fe.SEGGetLastCMP(3, 6)
        CargarPoliza()
        s.Fe.sImp_otrib_prov = 15

        Assert.False(s.Fe.SEGAutorize(3, 6, SiguienteId(), ultimo + 1))
        Assert.Equal("R", s.Fe.sRespuestaResultado)
        Assert.Equal(1020, s.Fe.serrcode)
        Assert.Equal(ultimo, s.Fe.SEGGetLastCMP(3, 6))
    End Sub

    <Fact>
    Public Sub sRegistrarConNumero_ConTokenAjeno_LoRechazaElServicio()
        Assert.True(s.TicketObtenido, s.Fe.UltimoMensajeError)
        Dim token As String = s.Fe.stoken
        Try
            ' New Byte(95) gives 96 bytes, so this is a well-formed Base64 token the service did
            ' not issue; it is refused with 1000, and Finally restores the real token for the
            ' other tests.
            s.Fe.stoken = Convert.ToBase64String(New Byte(95) {})
            CargarPoliza()
            Assert.False(s.Fe.sRegistrarConNumero(4, 1, "1", 1))
            Assert.Equal(1000, s.Fe.serrcode)
        Finally
            s.Fe.stoken = token
        End Try
    End Sub

    <Fact>
    Public Sub SEGGetLastId_ConTokenAjeno_DejaElErrorEnserrmsg()
        Assert.True(s.TicketObtenido, s.Fe.UltimoMensajeError)
        ' A first call with the real token shows the service answers before the token is swapped.
        Assert.True(s.Fe.SEGGetPARAM_MON(), s.Fe.serrmsg)
        Dim token As String = s.Fe.stoken
        Try
            s.Fe.stoken = Convert.ToBase64String(New Byte(95) {})
            ' Its return value is not used; the error is read from serrcode and serrmsg.
            s.Fe.SEGGetLastId()
            Assert.Equal(1000, s.Fe.serrcode)
            Assert.StartsWith("ValidacionDeToken", s.Fe.serrmsg)
        Finally
            s.Fe.stoken = token
        End Try
    End Sub

    <Fact>
    Public Sub SEGGetPARAM_ListasDelServicio()
        Assert.True(s.TicketObtenido, s.Fe.UltimoMensajeError)

        Assert.True(s.Fe.SEGGetPARAM_MON(), s.Fe.serrmsg)
        Assert.Equal(3, s.Fe.sMonedaItemCantidad)
        Assert.True(s.Fe.SEGGetPARAM_TipoIva(), s.Fe.serrmsg)
        ' Index 5 is the sixth VAT type, id 6, whose end of validity comes back as the text
        ' "NULL".
        s.Fe.IndiceItem = 5
        Assert.Equal(6, s.Fe.sTipoIvaId)
        Assert.Equal("NULL", s.Fe.sTipoIvaVig_hasta)

        Assert.True(s.Fe.SEGGetPARAM_Tipo_cbte(), s.Fe.berrmsg)
        s.Fe.IndiceItem = 3
        Assert.Equal(6, s.Fe.sTipo_cpteId)
        Assert.True(s.Fe.SEGGetPARAM_TipoDoc(), s.Fe.serrmsg)
        s.Fe.IndiceItem = 0
        Assert.Equal(80, s.Fe.sTipoDocID)
    End Sub

    <Fact>
    Public Sub SDummy_InformaElEstadoDeLosServidores()
        Assert.True(s.Fe.SDummy(), s.Fe.UltimoMensajeError)
        Assert.Equal("OK", s.Fe.sRespuetaDummyAppServer)
        Assert.Equal("OK", s.Fe.sRespuestaDummyAuthServer)
    End Sub

End Class
