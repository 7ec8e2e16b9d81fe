Public Class CfeurTests

    <Fact>
    Public Sub CargarDato_LeerDato_DevuelveElUltimoValorDelCampo()
        Dim c As New WSAFIPFE.cfeur()

        Assert.True(c.CargarDato("Serie", "A"))
        Assert.True(c.CargarDato(" serie ", "B"))

        Assert.Equal("B", c.LeerDato("SERIE"))
        Assert.Equal("", c.LeerDato("HNro"))
    End Sub

End Class
