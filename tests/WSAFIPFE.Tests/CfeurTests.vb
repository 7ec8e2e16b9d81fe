''' <summary>
''' Checks cfeur's field store and licensing. CargarDato keys are matched ignoring case and
''' surrounding spaces, the last value loaded wins, and a field never loaded reads as "", 0D, 0 or
''' Date.MinValue, depending on the reader. With no license file, iniciar fails in mode 0 but
''' succeeds in mode 1. ActivarLicencia then fails with a message that starts with "fallo conexión-"
''' and leaves no file behind.
''' </summary>
Public Class CfeurTests

    <Fact>
    Public Sub CargarDato_LeerDato_DevuelveElUltimoValorDelCampo()
        Dim c As New WSAFIPFE.cfeur()

        Assert.True(c.CargarDato("Serie", "A"))
        Assert.True(c.CargarDato(" serie ", "B"))

        Assert.Equal("B", c.LeerDato("SERIE"))
        Assert.Equal("", c.LeerDato("HNro"))
    End Sub

    <Fact>
    Public Sub iniciar_SinLicenciaSoloSigueEnModo1YActivarRechaza()
        Dim c As New WSAFIPFE.cfeur()
        Dim licencia As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".lic")

        Assert.False(c.iniciar(0, "211234560018", "", licencia))
        Assert.True(c.iniciar(1, "211234560018", "", licencia))
        Assert.False(c.ActivarLicencia("211234560018", licencia, "usuario@example.com", "clave"))
        Assert.StartsWith("fallo conexión-", c.UltimoMensajeError)
        Assert.False(File.Exists(licencia))
    End Sub

    <Fact>
    Public Sub LeerDatoDecimalEnteroYFecha_CampoNoCargado_DanCeroYFechaVacia()
        Dim c As New WSAFIPFE.cfeur()
        Assert.True(c.CargarDato("Serie", "A"))

        Assert.Equal(0D, c.LeerDatoDecimal("NA"))
        Assert.Equal(0, c.LeerDatoEntero("TCFE"))
        Assert.Equal(Date.MinValue, c.LeerDatoFecha("FA"))
    End Sub

End Class
