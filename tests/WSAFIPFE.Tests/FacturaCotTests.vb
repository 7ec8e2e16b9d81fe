Imports System.Security.Cryptography
Imports WSAFIPFE

' Provincial transport note (rtCargarPropiedad, rtPresentar, rtLeerPropiedad) through the real
' Factura class against the stand-in (stubs/server/Cot.cs): the note is loaded, written to the
' TB_ file and posted with the CUIT as user and the third argument of iniciar as password.
Public Class FacturaCotTests

    Private Const Clave As String = "cot-test"
    Private Const DestinatarioCuit As String = "20111111112"

    ' Its own folder for each test's TB_ file, ending in a separator as rtPresentar asks.
    Private ReadOnly Carpeta As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))).FullName & Path.DirectorySeparatorChar

    ''' <summary>
    ''' Test mode with an empty fourth argument needs no license or certificate; asserting iniciar
    ''' here makes a start failure show its message.
    ''' </summary>
    Private Shared Function FacturaCot(clave As String) As Factura
        Dim fe As New Factura
        Assert.True(fe.iniciar(Factura.modoFiscal.Test, Certificados.Cuit, clave, ""), fe.UltimoMensajeError)
        Return fe
    End Function

    ''' <summary>
    ''' Each load is asserted, so a rejected field names itself and the library's message in the
    ''' failure.
    ''' </summary>
    Private Shared Sub Cargar(fe As Factura, cTexto As String, cValor As String, Optional nSubIndice As Integer = 0)
        Assert.True(fe.rtCargarPropiedad(cTexto, cValor, 0, nSubIndice), cTexto & ": " & fe.UltimoMensajeError)
    End Sub

    ' One note of two boxes of goods from Buenos Aires to Santa Fe, leaving today.
    Private Shared Function CargarRemito(fe As Factura, Optional remitos As Integer = 1) As String
        Dim codigo As String = Guid.NewGuid().ToString("N").Substring(0, 12).ToUpper
        Dim hoy As String = Date.Today.ToString("yyyyMMdd")
        ' LIMPIAR drops anything loaded earlier, so each note starts empty.
        Cargar(fe, "LIMPIAR", "")
        ' A count above 1 makes rtPresentar refuse with error 90, "modo lote no soportado", before
        ' anything is sent.
        Cargar(fe, "cabecera.cantidad", remitos.ToString)
        ' Planta and puerta appear side by side in the TB_ file name as "_001002_".
        Cargar(fe, "cabecera.planta", "001")
        Cargar(fe, "cabecera.puerta", "002")
        Cargar(fe, "cabecera.version", "1")
        Cargar(fe, "remito.FECHA_EMISION", hoy)
        Cargar(fe, "remito.CODIGO_UNICO", codigo)
        Cargar(fe, "remito.FECHA_SALIDA_TRANSPORTE", hoy)
        Cargar(fe, "remito.HORA_SALIDA_TRANSPORTE", "0830")
        Cargar(fe, "remito.SUJETO_GENERADOR", "E")
        Cargar(fe, "remito.DESTINATARIO_CONSUMIDOR_FINAL", "0")
        Cargar(fe, "remito.DESTINATARIO_CUIT", DestinatarioCuit)
        Cargar(fe, "remito.DESTINATARIO_RAZON_SOCIAL", "Cliente SA")
        Cargar(fe, "remito.DESTINO_DOMICILIO_CALLE", "San Martin")
        Cargar(fe, "remito.DESTINO_DOMICILIO_NUMERO", "100")
        Cargar(fe, "remito.DESTINO_DOMICILIO_LOCALIDAD", "Rosario")
        Cargar(fe, "remito.DESTINO_DOMICILIO_PROVINCIA", "S")
        Cargar(fe, "remito.ORIGEN_CUIT", Certificados.Cuit)
        Cargar(fe, "remito.ORIGEN_RAZON_SOCIAL", "Emisor SA")
        Cargar(fe, "remito.ORIGEN_DOMICILIO_CALLE", "Belgrano")
        Cargar(fe, "remito.ORIGEN_DOMICILIO_NUMERO", "200")
        Cargar(fe, "remito.ORIGEN_DOMICILIO_LOCALIDAD", "La Plata")
        Cargar(fe, "remito.ORIGEN_DOMICILIO_PROVINCIA", "B")
        Cargar(fe, "remito.PATENTE_VEHICULO", "AB123CD")
        Cargar(fe, "remito.IMPORTE", "15000.50")
        ' Setting this to 0 makes rtPresentar refuse the note with error 90.
        Cargar(fe, "remito.item.itemcantidad", "1")
        Cargar(fe, "remito.item.CODIGO_UNICO_PRODUCTO", "123456")
        Cargar(fe, "remito.item.RENTAS_CODIGO_UNIDAD_MEDIDA", "3")
        Cargar(fe, "remito.item.CANTIDAD", "2")
        Cargar(fe, "remito.item.PROPIO_DESCRIPCION_PRODUCTO", "Cajas")
        Return codigo
    End Function

    ''' <summary>
    ''' Reads from the answer of rtPresentar; nIndice picks among repeated elements, such as error
    ''' codes 108 at 0 and 122 at 1.
    ''' </summary>
    Private Shared Function Leer(fe As Factura, cTexto As String, Optional nIndice As Integer = 0) As String
        Return fe.rtLeerPropiedad("rtPresentar", cTexto, "", nIndice, 0)
    End Function

    <Fact>
    Public Sub rtPresentar_RemitoValido_DevuelveElCOT()
        Dim fe As Factura = FacturaCot(Clave)
        Dim codigo As String = CargarRemito(fe)

        ' rtPresentar returns True whenever the service answered, even when it rejects the note,
        ' so rtProcesado1 and the error fields carry the verdict.
        Assert.True(fe.rtPresentar(Carpeta), fe.UltimoMensajeError)
        Assert.Equal(0, fe.UltimoNumeroError)
        Assert.Equal("SI", fe.rtProcesado1)
        Assert.Matches("^\d{10}$", fe.rtCOT)
        Assert.Equal(fe.rtCOT, Leer(fe, "validacionesremitos.cot"))
        Assert.Equal(codigo, Leer(fe, "validacionesremitos.numerounico"))
        Assert.Equal("1", Leer(fe, "validacionesremitos.itemcantidad"))
        ' The stand-in names and hashes the file it received: the TB_ file rtPresentar wrote.
        Dim archivo As String = "TB_" & Certificados.Cuit & "_001002_" & Date.Today.ToString("yyyyMMdd") & "_1.txt"
        ' Expected name: TB_, the CUIT, planta and puerta, the date as yyyyMMdd and _1.txt, for
        ' example TB_20123456786_001002_yyyyMMdd_1.txt.
        Assert.Equal(archivo, Leer(fe, "nombreArchivo"))
        ' SHA-1 of the written file as lowercase hex with the dashes removed, so "0A-1B" becomes
        ' "0a1b".
        Dim sha As String = BitConverter.ToString(SHA1.Create().ComputeHash(File.ReadAllBytes(Path.Combine(Carpeta, archivo)))).Replace("-", "").ToLower
        Assert.Equal(sha, fe.rtCodigoIntegridad)
        Assert.Contains("<TBCOMPROBANTE>", fe.rtRespuesta)
    End Sub

    <Fact>
    Public Sub rtPresentar_CodigoUnicoRepetido_NoProcesaElRemito()
        Dim fe As Factura = FacturaCot(Clave)
        Dim codigo As String = CargarRemito(fe)
        Assert.True(fe.rtPresentar(Carpeta), fe.UltimoMensajeError)
        Dim cot As String = fe.rtCOT

        Assert.True(fe.rtPresentar(Carpeta), fe.UltimoMensajeError)
        Assert.Equal("NO", fe.rtProcesado1)
        Assert.True(String.IsNullOrEmpty(fe.rtCOT))
        Assert.Equal("102", fe.rtErrorCodigo1)
        Assert.Contains(cot, fe.rtErrorDescripcion1)
        Assert.Equal("1", Leer(fe, "validacionesremitos.errores.itemcantidad"))
        Assert.Equal("102", Leer(fe, "validacionesremitos.errores.codigo"))
    End Sub

    <Fact>
    Public Sub rtPresentar_VariosErrores_SeLeenPorIndice()
        Dim fe As Factura = FacturaCot(Clave)
        CargarRemito(fe)
        Cargar(fe, "remito.DESTINATARIO_CUIT", "20111111113")
        Cargar(fe, "remito.item.RENTAS_CODIGO_UNIDAD_MEDIDA", "99")

        Assert.True(fe.rtPresentar(Carpeta), fe.UltimoMensajeError)
        Assert.Equal("NO", fe.rtProcesado1)
        Assert.Equal("2", Leer(fe, "validacionesremitos.errores.itemcantidad"))
        Assert.Equal("108", Leer(fe, "validacionesremitos.errores.codigo", 0))
        Assert.Equal("122", Leer(fe, "validacionesremitos.errores.codigo", 1))
        Assert.Contains("RENTAS_CODIGO_UNIDAD_MEDIDA", Leer(fe, "validacionesremitos.errores.descripcion", 1))
    End Sub

    <Fact>
    Public Sub rtPresentar_ClaveIncorrecta_DevuelveElErrorDelServicio()
        ' A wrong password still gives True from rtPresentar, but with error 10, type SEGURIDAD,
        ' no COT and UltimoNumeroError 199.
        Dim fe As Factura = FacturaCot("otra")
        CargarRemito(fe)

        Assert.True(fe.rtPresentar(Carpeta), fe.UltimoMensajeError)
        Assert.Equal("10", fe.rtErrorCodigo1)
        Assert.Equal("Usuario o clave incorrectos", fe.rtErrorDescripcion1)
        Assert.Equal("SEGURIDAD", fe.rtErrorTipo1)
        Assert.Equal("", fe.rtCOT)
        Assert.Equal("", Leer(fe, "numeroComprobante"))
        Assert.Equal(199, fe.UltimoNumeroError)
    End Sub

    <Fact>
    Public Sub rtPresentar_DosRemitos_ModoLoteNoSoportado()
        Dim fe As Factura = FacturaCot(Clave)
        CargarRemito(fe, 2)

        ' The count of 2 is refused before posting, so rtRespuesta stays "".
        Assert.False(fe.rtPresentar(Carpeta))
        Assert.Equal(90, fe.UltimoNumeroError)
        Assert.Equal("modo lote no soportado", fe.UltimoMensajeError)
        Assert.Equal("", fe.rtRespuesta)
    End Sub

    <Fact>
    Public Sub rtPresentar_RemitoSinProducto_NoSePresenta()
        Dim fe As Factura = FacturaCot(Clave)
        CargarRemito(fe)
        Cargar(fe, "remito.item.itemcantidad", "0")

        Assert.False(fe.rtPresentar(Carpeta))
        Assert.Equal(90, fe.UltimoNumeroError)
        Assert.Equal("", fe.rtRespuesta)
    End Sub

    <Fact>
    Public Sub rtPresentar_ModoFiscalSinLicencia_SeNiega()
        Dim fe As New Factura
        ' Fiscal mode with a missing license file fails in iniciar, and rtPresentar then refuses
        ' with 6, "licencia no válida", without sending.
        Assert.False(fe.iniciar(Factura.modoFiscal.Fiscal, Certificados.Cuit, Clave, Carpeta & "sin.lic"))
        CargarRemito(fe)

        Assert.False(fe.rtPresentar(Carpeta))
        Assert.Equal(6, fe.UltimoNumeroError)
        Assert.StartsWith("licencia no válida", fe.UltimoMensajeError)
        Assert.Equal("", fe.rtRespuesta)
    End Sub

    <Fact>
    Public Sub rtCargarPropiedad_CampoInexistente_Error199()
        Dim fe As Factura = FacturaCot(Clave)
        CargarRemito(fe)

        ' An unknown field returns False with 199, and the message holds the name with its dot
        ' removed and upper-cased: "remito.NO_EXISTE" becomes "REMITONO_EXISTE".
        Assert.False(fe.rtCargarPropiedad("remito.NO_EXISTE", "1", 0, 0))
        Assert.Equal(199, fe.UltimoNumeroError)
        Assert.Contains("REMITONO_EXISTE", fe.UltimoMensajeError)
    End Sub

End Class
