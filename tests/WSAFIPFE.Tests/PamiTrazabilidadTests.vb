Imports WSAFIPFE

' Traceability jobs of pami (JOBS 25) that run on this machine. The SOAP jobs (a*, p*, pq*, s*)
' reach their services through WCF channels with a username-over-transport security binding,
' which Mono's System.ServiceModel cannot build (SecurityBindingElement.CanBuildChannelFactory
' throws NotImplementedException), so here they are tested up to the rules they check before
' the channel; stubs/server/Trazabilidad.cs answers them where WCF runs. The SENASA QR job needs
' no server.
Public Class PamiTrazabilidadTests

    Private Shared Function EnTest() As pami
        Dim p As New pami()
        Assert.True(p.iniciar(0, "9999999999918", "1111", ""))
        p.TUsuario = "testwservice"
        p.TPassword = "testwservicepsw"
        Return p
    End Function

    Private Shared Function Temporal(extension As String) As String
        Return Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & extension)
    End Function

    Private Shared Sub Senasa(p As pami, servidor As String)
        Assert.True(p.senasaCargarPropiedad("limpiar", "", 0, 0))
        Assert.True(p.senasaCargarPropiedad("URLSERVIDOR", servidor, 0, 0))
        Assert.True(p.senasaCargarPropiedad("URLMETODO", "/movimientos", 0, 0))
        Assert.True(p.senasaCargarPropiedad("TIPOMETODO", "GET", 0, 0))
        Assert.True(p.senasaCargarPropiedad("PARAMETROS.userTaxId", "20111111112", 0, 0))
    End Sub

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

    <Fact>
    Public Sub senasaEjecutar_QREnArchivoImposible_Error8()
        Dim p = EnTest()
        Senasa(p, "QR")
        Assert.True(p.senasaCargarPropiedad("qrArchivo", Path.Combine(Temporal(""), "no", "existe.png"), 0, 0))

        Assert.False(p.senasaEjecutar())
        Assert.Equal(8, p.UltimoNumeroError)
    End Sub

    <Fact>
    Public Sub senasaEjecutar_WoocommerceSinLicencia_RechazaAunEnModoTest()
        Dim p = EnTest()
        Senasa(p, "WOOCOMMERCE")
        Assert.True(p.senasaCargarPropiedad("URL", "http://127.0.0.1:9/api", 0, 0))

        Assert.False(p.senasaEjecutar())
        Assert.Equal(5, p.UltimoNumeroError)
        Assert.StartsWith("licencia no valida", p.UltimoMensajeError)
    End Sub

    <Fact>
    Public Sub senasaEjecutar_ServicioDesconocido_Error5()
        Dim p = EnTest()
        Senasa(p, "OTRO")

        Assert.False(p.senasaEjecutar())
        Assert.Equal(5, p.UltimoNumeroError)
        Assert.Equal("servicio inválido OTRO", p.UltimoMensajeError)
    End Sub

    <Fact>
    Public Sub senasaEjecutar_AgrotrazaEnModoFiscalSinLicencia_NoEnvia()
        Dim p As New pami()
        Assert.False(p.iniciar(1, "usuario", "clave", Temporal(".lic")))
        Senasa(p, "AGROTRAZA")

        Assert.False(p.senasaEjecutar())
        Assert.StartsWith("Licencia no válida. CUIT(id):", p.UltimoMensajeError)
    End Sub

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

End Class
