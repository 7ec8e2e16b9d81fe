''' <summary>
''' Checks two pami calls that need no service: without a valid licence, iniciar fails and
''' aEnviarMedicamento refuses with error 99; and senasaLeerPropiedad counts a two-element JSON
''' array through a LISTA.ITEMCANTIDAD path.
''' </summary>
Public Class PamiTests

    <Fact>
    Public Sub aEnviarMedicamento_SinLicenciaNoEnviaYDaError99()
        Dim p As New WSAFIPFE.pami()
        ' A fresh GUID file name, so no licence file exists there.
        Dim licencia As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".lic")

        Assert.False(p.iniciar(1, "usuario", "clave", licencia))
        p.aTransaccionItemCantidad = 1
        p.IndiceItem = 0
        p.aglnorigen = "7790001000001"

        Assert.False(p.aEnviarMedicamento())
        Assert.Equal(99, p.UltimoNumeroError)
    End Sub

    <Fact>
    Public Sub senasaLeerPropiedad_CuentaUnaListaEnLaCuartaPosicion()
        Dim p As New WSAFIPFE.pami()
        Dim json As String = "{""r"":{""a"":[{""b"":""x""},{""b"":""y""}]}}"

        Assert.Equal("2", p.senasaLeerPropiedad(json, "DICCIONARIO.r.a.LISTA.ITEMCANTIDAD", "", 0, 0))
    End Sub

End Class
