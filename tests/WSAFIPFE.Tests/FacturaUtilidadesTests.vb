Imports WSAFIPFE

' Utility jobs of Factura: the QR and barcode of an invoice and the packing utilities, which need
' no server, and traffic capture, against the stand-in. The packing utilities live in the Friend
' class SCActivador.SCSeguridad, so the tests make the real instance by reflection and call it
' late bound.
Public Class FacturaUtilidadesTests

    ''' <summary>
    ''' Reuses the taxpayer of FacturaTests, which is the certificate's CUIT.
    ''' </summary>
    Private Const Cuit As String = FacturaTests.Cuit

    Private Shared Function Seguridad() As Object
        ' GetNestedType with NonPublic finds the Friend nested class, and CreateInstance with True
        ' allows a non-public constructor. Returning Object is what makes the calls in the tests
        ' below late bound.
        Return Activator.CreateInstance(GetType(Factura.SCActivador).GetNestedType("SCSeguridad", Reflection.BindingFlags.NonPublic), True)
    End Function

    Private Shared Function Temporal(extension As String) As String
        ' Each call gives a new, unused path in the temp folder.
        Return Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & extension)
    End Function

    <Fact>
    Public Sub CodigoDeBarraAFIP_AgregaElDigitoVerificador()
        Dim fe As New Factura

        ' The code is the CUIT followed by the type padded to 2 digits ("01"), the point of sale
        ' padded to 4 digits ("0003"), the 14-digit CAE and the date, then one check digit, which
        ' is 4 here.
        Assert.Equal("2012345678601000312345678901234202401154", fe.CodigoDeBarraAFIP(Cuit, 1, 3, "12345678901234", "20240115"))
    End Sub

    <Fact>
    Public Sub CodigoDeBarraAFIP_SumaMultiploDeDiezDaCeroYDatosCortosVacio()
        Dim fe As New Factura

        ' Changing the CAE to end in 32 gives a check digit of 0. A CAE of only three digits gives
        ' no code at all.
        Assert.Equal("2012345678601000312345678901232202401150", fe.CodigoDeBarraAFIP(Cuit, 1, 3, "12345678901232", "20240115"))
        Assert.Equal("", fe.CodigoDeBarraAFIP(Cuit, 1, 3, "123", "20240115"))
    End Sub

    <Fact>
    Public Sub f1qrGenerar_CAEA_GuardaElQRDelComprobante()
        Dim fe As New Factura
        ' Test mode with no certificate: the QR is built only from the loaded fields, with no
        ' server call.
        fe.iniciar(Factura.modoFiscal.Test, Cuit, "", "")
        fe.F1CabeceraCantReg = 1
        fe.F1CabeceraPtoVta = 3
        fe.F1CabeceraCbteTipo = 6
        fe.F1DetalleDocTipo = 99
        fe.F1DetalleDocNro = "0"
        fe.F1DetalleCbteDesde = 7
        fe.F1DetalleCbteFch = "20240115"
        fe.F1DetalleImpTotal = 121
        fe.F1DetalleMonIdS = "PES"
        fe.F1DetalleMonCotiz = 1
        fe.F1Detalleqrtipocodigo = "A"
        fe.qrVersion = 1
        fe.f1detalleqrformato = 8
        fe.f1detalleqrresolucion = 4
        ' The expected image below is a PNG at 4 pixels per module. These format and resolution
        ' settings must therefore produce the same output.
        fe.F1DetalleQRArchivo = Temporal(".png")

        ' No CAE was received, so codAut in the JSON below is 0.
        Assert.True(fe.f1qrGenerar(1), fe.ArchivoQRError)

        ' Field order and formatting matter: the date 20240115 becomes "2024-01-15", and the
        ' numbers are written without quotes or decimals.
        Dim json As String = "{""ver"":1,""fecha"":""2024-01-15"",""cuit"":" & Cuit & ",""ptoVta"":3,""tipoCmp"":6,""nroCmp"":7,""importe"":121,""moneda"":""PES"",""ctz"":1,""tipoDocRec"":99,""nroDocRec"":0,""tipoCodAut"":""A"",""codAut"":0}"
        ' The JSON is encoded as ASCII, turned into Base64 and placed in the p parameter of the QR
        ' URL.
        Dim texto As String = "https://www.afip.gob.ar/fe/qr/?p=" & Convert.ToBase64String(Text.Encoding.ASCII.GetBytes(json))
        Dim esperado As String = Temporal(".png") ' tolerance 2 (Q) is what New sets
        ' The expected image is rebuilt with QRCoder at ECC level Q and scale 4. The comparison is
        ' byte for byte, so any difference in text, error-correction level, scale or image format
        ' fails it.
        Using qr As Drawing.Bitmap = New QRCoder.QRCode(New QRCoder.QRCodeGenerator().CreateQrCode(texto, QRCoder.QRCodeGenerator.ECCLevel.Q)).GetGraphic(4)
            qr.Save(esperado, Drawing.Imaging.ImageFormat.Png)
        End Using
        Assert.Equal(File.ReadAllBytes(esperado), File.ReadAllBytes(fe.F1DetalleQRArchivo))
    End Sub

    <Fact>
    Public Sub f1qrGenerar_BonoFiscal_LlevaLaCotizacionDeLaMoneda()
        Dim fe As New Factura
        fe.iniciar(Factura.modoFiscal.Test, Cuit, "", "")
        fe.bFecha_cbte = "20240115"
        fe.bTipo_cbte = 1
        fe.bPunto_vta = 3
        fe.bImp_total = 1210
        fe.bImp_moneda_id = "DOL"
        fe.bImp_moneda_ctz = 900.5
        fe.bTipo_Doc = 80
        fe.bNro_doc = "20111111112"
        fe.bQrArchivo = Temporal(".bmp")

        ' The argument 100 makes f1qrGenerar use the b fields of the fiscal bonus instead of the
        ' F1 fields, writing to bQrArchivo and bqrTexto.
        Assert.True(fe.f1qrGenerar(100), fe.ArchivoQRError)
        Assert.True(File.Exists(fe.bQrArchivo))
        ' The total 1210 is written without decimals, and the rate 900.5 keeps a decimal point
        ' regardless of culture.
        Assert.Contains("""importe"":1210,""moneda"":""DOL"",""ctz"":900.5,", fe.bqrTexto)
    End Sub

    <Fact>
    Public Sub f1qrLeerYQRPropio_SinLicencia2020_SeRechazan()
        Dim fe As New Factura
        Dim texto64 As String = Convert.ToBase64String(Text.Encoding.ASCII.GetBytes("{""ver"":1,""cuit"":" & Cuit & "}"))

        fe.iniciar(Factura.modoFiscal.Test, Cuit, "", "")
        ' In test mode, both reading a QR and f1qrGenerar(99) refuse with a message that mentions
        ' "modo real".
        Assert.False(fe.f1qrLeer(1, texto64))
        Assert.Contains("modo real", fe.UltimoMensajeError)
        Assert.False(fe.f1qrGenerar(99))
        Assert.Contains("modo real", fe.UltimoMensajeError)

        ' In fiscal mode, a license path that does not exist makes the read fail with "Falta
        ' licencia 2020".
        fe.iniciar(Factura.modoFiscal.Fiscal, Cuit, "", Temporal(".lic"))
        Assert.False(fe.f1qrLeer(1, texto64))
        Assert.Contains("Falta licencia 2020", fe.UltimoMensajeError)
    End Sub

    ' The SOAP client keeps the extension list of a proxy class from that class's first use in the
    ' domain, so capture is tried in a domain of its own, and the call after switching it off goes
    ' through a proxy class not used before there.
    <Fact>
    Public Sub registrarTrafico_CapturaHastaQueSeApaga()
        ' The new domain gets the current setup information so it loads the same assemblies.
        ' Values cross between domains only through SetData and GetData, because the Shared
        ' callback runs inside the other domain.
        Dim dominio As AppDomain = AppDomain.CreateDomain("captura", Nothing, AppDomain.CurrentDomain.SetupInformation)
        dominio.SetData("archivo", Temporal(".xml"))
        ' DoCallBack returns only after CapturarYApagar finishes, so every value it stores is
        ' ready for the asserts below.
        dominio.DoCallBack(AddressOf CapturarYApagar)

        Assert.True(dominio.GetData("capturando"))
        Assert.Contains("FECompUltimoAutorizadoResponse", dominio.GetData("capturado"))
        Assert.True(dominio.GetData("apagado"))
        Assert.False(dominio.GetData("capturadoAlApagar"))
    End Sub

    Private Shared Sub CapturarYApagar()
        Dim archivo As String = AppDomain.CurrentDomain.GetData("archivo")
        Dim fe As Factura = Certificados.FacturaEnTest()
        fe.f1ObtenerTicketAcceso()
        AppDomain.CurrentDomain.SetData("capturando", fe.capturarTrafico(archivo, "TODOS", "TODOS", False))
        fe.registrarTrafico(True)
        ' This query's response must appear in the captured file.
        fe.F1CompUltimoAutorizado(5, 6)
        AppDomain.CurrentDomain.SetData("capturado", File.ReadAllText(archivo))

        ' The file is deleted first, so if capture were still on after switching it off, the next
        ' call would create it again.
        File.Delete(archivo)
        AppDomain.CurrentDomain.SetData("apagado", fe.registrarTrafico(False))
        fe.xDummy()
        AppDomain.CurrentDomain.SetData("capturadoAlApagar", File.Exists(archivo))
    End Sub

    ' Under capture the response reaches the client through the extension's copy of it: accented
    ' text of the service must come back whole.
    <Fact>
    Public Sub registrarTrafico_LaRespuestaCapturadaConservaLosAcentos()
        Dim dominio As AppDomain = AppDomain.CreateDomain("acentos", Nothing, AppDomain.CurrentDomain.SetupInformation)
        dominio.SetData("archivo", Temporal(".xml"))
        dominio.DoCallBack(AddressOf CapturarTiposCbte)

        ' The descriptions cross back as a String array. An encoding lost in the captured copy
        ' would break the "é".
        Assert.Contains("Nota de Débito A", CType(dominio.GetData("descripciones"), String()))
    End Sub

    Private Shared Sub CapturarTiposCbte()
        Dim fe As Factura = Certificados.FacturaEnTest()
        fe.f1ObtenerTicketAcceso()
        fe.capturarTrafico(AppDomain.CurrentDomain.GetData("archivo"), "TODOS", "TODOS", False)
        fe.registrarTrafico(True)
        fe.f1ParamGetTiposCbte()
        Dim descripciones As New List(Of String)
        ' f1IndiceItem selects which type f1TiposCbte_Desc reads, so it is set before each read.
        For i As Integer = 0 To fe.f1TiposCbteItemCantidad - 1
            fe.f1IndiceItem = i
            descripciones.Add(fe.f1TiposCbte_Desc)
        Next
        AppDomain.CurrentDomain.SetData("descripciones", descripciones.ToArray())
    End Sub

    <Fact>
    Public Sub GenerarClaveYArmarClave_ClaveDeOchoDeLasPosicionesPotenciaDeDos()
        Dim seg As Object = Seguridad()
        ' 300 letters cycling from A to Z: the character at position i is letter i Mod 26.
        Dim datos As String = String.Concat(Enumerable.Range(0, 300).Select(Function(i) ChrW(AscW("A"c) + i Mod 26)))

        ' The characters are taken at zero-based positions 2, 4, 8, 16, 32, 64, 128 and 256. Their
        ' values mod 26 are 2, 4, 8, 16, 6, 12, 24 and 22, which spell C, E, I, Q, G, M, Y, W.
        Assert.Equal("CEIQGMYW", seg.GenerarClave(datos))
        Dim hash As String = seg.ArmarClave()
        ' ArmarClave returns 1368 characters, and two calls give different text.
        Assert.Equal(1368, hash.Length)
        Assert.NotEqual(hash, seg.ArmarClave())
    End Sub

    <Fact>
    Public Sub Comprimir_DesComprimir_DevuelveElTexto()
        Dim seg As Object = Seguridad()
        ' The eight-character key comes from GenerarClave applied to a fresh ArmarClave text.
        Dim clave As String = seg.GenerarClave(seg.ArmarClave())

        Dim cifrado As String = seg.Comprimir("Factura B 0003-00000007", clave)
        ' The result is Base64 whose bytes differ from the plain text, and only DesComprimir with
        ' the same key gets it back.
        Assert.NotEqual("Factura B 0003-00000007", Text.Encoding.ASCII.GetString(Convert.FromBase64String(cifrado)))
        Assert.Equal("Factura B 0003-00000007", seg.DesComprimir(cifrado, clave))
    End Sub

    <Fact>
    Public Sub ComprimirYDesComprimir_ConFallas_DevuelvenVacioYError()
        Dim seg As Object = Seguridad()

        ' A five-character key gives an empty result and error 2. Text that is not Base64 gives an
        ' empty result and error 5.
        Assert.Equal("", seg.Comprimir("texto", "corta"))
        Assert.Equal(2, seg.UltimoNumeroError)
        Assert.Equal("", seg.DesComprimir("no es base 64!", "12345678"))
        Assert.Equal(5, seg.UltimoNumeroError)
    End Sub

    <Fact>
    Public Sub Archivar_DesArchivar_DevuelveElTexto()
        Dim seg As Object = Seguridad()
        Dim archivo As String = Temporal(".bin")

        ' Archiving with an eight-character key round-trips. A path never written gives an empty
        ' result and error 5.
        Assert.True(seg.Archivar("Factura B 0003-00000007", archivo, "12345678"))
        Assert.Equal("Factura B 0003-00000007", seg.DesArchivar(archivo, "12345678"))
        Assert.Equal("", seg.DesArchivar(Temporal(".bin"), "12345678"))
        Assert.Equal(5, seg.UltimoNumeroError)
    End Sub

    <Fact>
    Public Sub Empaquetar_DesEmpaquetar_DevuelveElTextoDelArchivo()
        Dim seg As Object = Seguridad()
        Dim archivo As String = Temporal(".txt")

        ' DesEmpaquetar reads the file back, while DesEmpaquetarString takes the file's text
        ' directly; both must give the original text.
        Assert.True(seg.Empaquetar("Factura B 0003-00000007", archivo))
        Assert.Equal("Factura B 0003-00000007", seg.DesEmpaquetar(archivo))
        Assert.Equal("Factura B 0003-00000007", seg.DesEmpaquetarString(File.ReadAllText(archivo)))
    End Sub

    <Fact>
    Public Sub DesEmpaquetarJ_FirmaQueNoCoincide_Rechaza()
        Dim seg As Object = Seguridad()
        Dim archivo As String = Temporal(".lic")
        ' The file holds a Base64 JSON part, then a 44-character block ending in "=", then 1024
        ' more characters. Since the block does not match the content, DesEmpaquetarJ returns an
        ' empty result and error 11.
        File.WriteAllText(archivo, Convert.ToBase64String(Text.Encoding.ASCII.GetBytes("{}")) & New String("A"c, 43) & "=" & New String("B"c, 1024))

        Assert.Equal("", seg.DesEmpaquetarJ(archivo))
        Assert.Equal(11, seg.UltimoNumeroError)
    End Sub

End Class
