Imports WSAFIPFE

' Fiscal bonus invoice (wsbfe and wsbfev1) through the real Factura class in test mode, against
' the stand-in (stubs/server/Wsbfe.cs), with an access ticket for "wsbfe".
Public Class FacturaWsbfeTests
    Implements IClassFixture(Of FacturaWsbfeTests.Sesion)

    Public Class Sesion
        Public ReadOnly Fe As Factura = Certificados.FacturaEnTest()
        ''' <summary>
        ''' The fiscal bonus service uses its own ticket, requested once through
        ''' bObtenerTicketAcceso.
        ''' </summary>
        Public ReadOnly TicketObtenido As Boolean = Fe.bObtenerTicketAcceso()
    End Class

    Private ReadOnly s As Sesion

    Public Sub New(sesion As Sesion)
        s = sesion
    End Sub

    ' An invoice of 121 (100 net + 21 VAT) with two items of 50, dated today.
    Private Shared Sub CargarBono(fe As Factura)
        fe.bTipo_Doc = 80
        fe.bNro_doc = "20111111112"
        fe.bZona = 1
        fe.bFecha_cbte = Date.Today.ToString("yyyyMMdd")
        fe.bImp_moneda_id = "PES"
        fe.bImp_moneda_ctz = 1
        fe.bImp_neto = 100
        fe.bimpto_liq = 21
        fe.bImp_total = 121
        fe.bItemCantidad = 2
        For i As Integer = 0 To 1
            fe.IndiceItem = i
            fe.bITEMpro_codigo_ncm = "8471.30.12"
            fe.bITEMpro_ds = "Computadora portatil " & (i + 1)
            fe.bITEMpro_qty = 1
            fe.bITEMpro_umed = 7
            fe.bITEMpro_precio_uni = 50
            fe.bITEMimp_total = 50
            fe.bITEMIva_id = 5
        Next
    End Sub

    Private Function SiguienteId() As String
        ' BFEGetLastId returns text, and the last id plus one is a request id not used before.
        Return (CLng(s.Fe.BFEGetLastId()) + 1).ToString
    End Function

    <Fact>
    Public Sub bObtenerTicketAcceso_DevuelveTokenYSign()
        Assert.True(s.TicketObtenido, s.Fe.UltimoMensajeError)
        Assert.NotEmpty(s.Fe.btoken)
        Assert.True(s.Fe.bTicketEsValido)
    End Sub

    <Fact>
    Public Sub bRegistrar_AutorizaElSiguienteYbFEGetCMPLoDevuelve()
        Assert.True(s.TicketObtenido, s.Fe.UltimoMensajeError)
        ' The last number of point of sale 2, type 1 is read first, so the expected new number is
        ' ultimo + 1.
        Dim ultimo As Integer = s.Fe.BFEGetLastCMP(2, 1)
        CargarBono(s.Fe)

        Assert.True(s.Fe.bRegistrar(2, 1, SiguienteId()), s.Fe.berrmsg)
        Dim cae As String = s.Fe.bRespuestaCAE
        Assert.Matches("^\d{14}$", cae)
        Assert.Equal("A", s.Fe.bRespuestaResultado)
        Assert.Equal(Date.Today.AddDays(10).ToString("yyyyMMdd"), s.Fe.bRespuestaFch_venc_cae)
        Assert.Equal(ultimo + 1, s.Fe.bRespuestaCbte_numero)
        Assert.Equal(ultimo + 1, s.Fe.BFEGetLastCMP(2, 1))

        ' The total is cleared so that only bFEGetCMP can put back the 121 stored by the service.
        s.Fe.bImp_total = 0
        Assert.True(s.Fe.bFEGetCMP(2, 1, ultimo + 1))
        Assert.Equal(cae, s.Fe.bRespuestaCAE)
        Assert.Equal(121.0, s.Fe.bImp_total)
        Assert.Equal("20111111112", s.Fe.bNro_doc)
        Assert.Equal(2, s.Fe.bItemCantidad)
        s.Fe.IndiceItem = 1
        Assert.Equal("Computadora portatil 2", s.Fe.bITEMpro_ds)
    End Sub

    <Fact>
    Public Sub bFEAutorize_NumeroQueNoSigue_LoRechaza()
        Assert.True(s.TicketObtenido, s.Fe.UltimoMensajeError)
        Dim ultimo As Integer = s.Fe.BFEGetLastCMP(3, 6)
        CargarBono(s.Fe)

        ' ultimo + 2 skips a number: the result is "R", the error is 1013, and the last number
        ' stays at ultimo.
        Assert.False(s.Fe.bFEAutorize(3, 6, SiguienteId(), ultimo + 2))
        Assert.Equal("R", s.Fe.bRespuestaResultado)
        Assert.Equal(1013, s.Fe.berrcode)
        Assert.Equal(ultimo, s.Fe.BFEGetLastCMP(3, 6))
    End Sub

    <Fact>
    Public Sub bRegistrar_ElMismoIdOtraVez_ReprocesaYConOtrosDatosLoRechaza()
        Assert.True(s.TicketObtenido, s.Fe.UltimoMensajeError)
        Dim ultimo As Integer = s.Fe.BFEGetLastCMP(4, 1)
        Dim id As String = SiguienteId()
        CargarBono(s.Fe)
        Assert.True(s.Fe.bRegistrar(4, 1, id), s.Fe.berrmsg)
        Dim cae As String = s.Fe.bRespuestaCAE

        ' Sending the same id and number again returns True with reprocess flag "S" and the same
        ' CAE.
        Assert.True(s.Fe.bFEAutorize(4, 1, id, ultimo + 1), s.Fe.berrmsg)
        Assert.Equal("S", s.Fe.bRespuestaReproceso)
        Assert.Equal(cae, s.Fe.bRespuestaCAE)

        ' The new amounts still add up (50 + 10.5 = 60.5), but they differ from the first request
        ' with this id, so it is rejected with 1010.
        s.Fe.bImp_neto = 50
        s.Fe.bimpto_liq = 10.5
        s.Fe.bImp_total = 60.5
        Assert.False(s.Fe.bRegistrar(4, 1, id))
        Assert.Equal(1010, s.Fe.berrcode)
    End Sub

    <Fact>
    Public Sub bRegistrar_TotalQueNoSumaSusImportes_LoRechaza()
        Assert.True(s.TicketObtenido, s.Fe.UltimoMensajeError)
        CargarBono(s.Fe)
        ' The total is 120 instead of 121, so it is rejected with 1020 and the CAE reads "NULL".
        s.Fe.bImp_total = 120

        Assert.False(s.Fe.bRegistrar(5, 1, SiguienteId()))
        Assert.Equal(1020, s.Fe.berrcode)
        Assert.Equal("NULL", s.Fe.bRespuestaCAE)
    End Sub

    <Fact>
    Public Sub BFEgetpararmopcionales_SinTicket_DevuelveFalse()
        Dim fe As New Factura
        fe.iniciar(Factura.modoFiscal.Test, Certificados.Cuit, "", "")
        ' Without a ticket, the optional-parameters query returns False.
        Assert.False(fe.BFEgetpararmopcionales())
    End Sub

    <Fact>
    Public Sub BFEGetLastCMP_ConTokenAjeno_DevuelveCeroYElErrorDelServicio()
        Assert.True(s.TicketObtenido, s.Fe.UltimoMensajeError)
        Dim token As String = s.Fe.btoken
        Try
            ' A token that was never issued makes the query return 0 and error 1000. Finally puts
            ' back the real token, since later tests share this session.
            s.Fe.btoken = Convert.ToBase64String(New Byte(95) {})
            Assert.Equal(0, s.Fe.BFEGetLastCMP(2, 1))
            Assert.Equal(1000, s.Fe.berrcode)
        Finally
            s.Fe.btoken = token
        End Try
    End Sub

    <Fact>
    Public Sub BFEGetPARAM_ListasDelServicio()
        Assert.True(s.TicketObtenido, s.Fe.UltimoMensajeError)

        Assert.True(s.Fe.BFEGetPARAM_Tipo_cbte(), s.Fe.berrmsg)
        ' The type list has 9 entries, and the one at index 3 is 6, "Factura B". Each list is read
        ' by setting IndiceItem after loading it.
        Assert.Equal(9, s.Fe.bTipo_CbteItemCantidad)
        s.Fe.IndiceItem = 3
        Assert.Equal(6, s.Fe.bTipo_cbteId)
        Assert.Equal("Factura B", s.Fe.bTipo_cbteDS)

        Assert.True(s.Fe.BFEGetPARAM_MON(), s.Fe.berrmsg)
        Assert.True(s.Fe.BFEGetPARAM_TipoIva(), s.Fe.berrmsg)
        s.Fe.IndiceItem = 5
        ' Index 5 of the VAT types has id 6 and no end date, which reads "NULL".
        Assert.Equal(6, s.Fe.bTipoIvaId)
        Assert.Equal("NULL", s.Fe.bTipoIvaVig_hasta)

        Assert.True(s.Fe.BFEGetPARAM_TipoDoc(), s.Fe.berrmsg)
        s.Fe.IndiceItem = 3
        Assert.Equal(96, s.Fe.bTipoDocID)
        Assert.True(s.Fe.BFEGetPARAM_UMed(), s.Fe.berrmsg)
        Assert.True(s.Fe.BFEGetPARAM_Zonas(), s.Fe.berrmsg)
        s.Fe.IndiceItem = 0
        Assert.Equal(1, s.Fe.bZonaId)
        Assert.True(s.Fe.BFEGetPARAM_NCM(), s.Fe.berrmsg)
        Assert.Equal("8471.30.12", s.Fe.bProductoNCM_codigo)
    End Sub

    <Fact>
    Public Sub BFEGetPARAMCondicionIva_SoloLasDeLaClase()
        Assert.True(s.TicketObtenido, s.Fe.UltimoMensajeError)

        ' Class "B" returns two conditions, and the second has id 5; they are read through the
        ' bTipoDoc fields.
        Assert.True(s.Fe.BFEGetPARAMCondicionIva("B"), s.Fe.berrmsg)
        Assert.Equal(2, s.Fe.bTipoDocItemCantidad)
        s.Fe.IndiceItem = 1
        Assert.Equal(5, s.Fe.bTipoDocID)
        Assert.Equal(1050.5, s.Fe.BFEGetCotizacion("DOL", Date.Today.ToString("yyyyMMdd")))
        ' An unknown currency with an empty date gives 0 and a nonzero error code.
        Assert.Equal(0.0, s.Fe.BFEGetCotizacion("XXX", ""))
        Assert.NotEqual(0, s.Fe.berrcode)
    End Sub

    <Fact>
    Public Sub BDummy_InformaElEstadoDeLosServidores()
        Assert.True(s.Fe.BDummy(), s.Fe.UltimoMensajeError)
        Assert.Equal("OK", s.Fe.BRespuetaDummyAppServer)
        Assert.Equal("OK", s.Fe.BRespuestaDummyDbServer)
    End Sub

    ' Version 1 (wsbfev1) with the same "wsbfe" ticket; its own session, since bVersion is kept.
    <Fact>
    Public Sub bVersion1_AutorizaConCondicionIvaYCotizacionYLasDevuelve()
        Dim fe As Factura = Certificados.FacturaEnTest()
        Assert.True(fe.bObtenerTicketAcceso(), fe.UltimoMensajeError)
        ' Version 1 is switched on after the login, so it uses the same wsbfe ticket. It stays set
        ' on this Factura, which is why this test uses its own object.
        fe.bVersion = 1
        Assert.True(fe.BDummy(), fe.UltimoMensajeError)
        Dim ultimo As Integer = fe.BFEGetLastCMP(6, 6)
        Dim id As String = (CLng(fe.BFEGetLastId()) + 1).ToString
        CargarBono(fe)
        fe.bTipo_Doc = 96
        fe.bNro_doc = "30111222"
        fe.bCondicionIvaReceptor = 5
        fe.bImp_moneda_ctz = 1

        Assert.True(fe.bRegistrar(6, 6, id), fe.berrmsg)
        Assert.Equal(ultimo + 1, fe.BFEGetLastCMP(6, 6))

        ' Both values are cleared so the query must bring back 5 and 1.
        fe.bCondicionIvaReceptor = 0
        fe.bImp_moneda_ctz = 0
        Assert.True(fe.bFEGetCMP(6, 6, ultimo + 1))
        Assert.Equal(5, fe.bCondicionIvaReceptor)
        Assert.Equal(1.0, fe.bImp_moneda_ctz)
        Assert.Equal(2, fe.bItemCantidad)
        fe.IndiceItem = 1
        Assert.Equal("Computadora portatil 2", fe.bITEMpro_ds)
        Assert.True(fe.BFEgetpararmopcionales(), fe.berrmsg)
        ' The optional-parameters query returns three currencies.
        Assert.Equal(3, fe.bMonedaItemCantidad)
    End Sub

    ' Version 1: a number never issued is answered with error 1030 and no event.
    <Fact>
    Public Sub bVersion1_bFEGetCMPDeUnNumeroNoEmitido_DevuelveElErrorDelServicio()
        Assert.True(s.TicketObtenido, s.Fe.UltimoMensajeError)
        ' Finally puts bVersion back to 0, because the session is shared and the other tests
        ' expect version 0.
        Try
            s.Fe.bVersion = 1
            Dim ultimo As Integer = s.Fe.BFEGetLastCMP(7, 1)
            Assert.False(s.Fe.bFEGetCMP(7, 1, ultimo + 1))
            Assert.Equal(1030, s.Fe.berrcode)
            Assert.Equal("No existe el comprobante para los parametros ingresados.", s.Fe.berrmsg)
        Finally
            s.Fe.bVersion = 0
        End Try
    End Sub

End Class
