Imports WSAFIPFE

' Access ticket of the COC service (wscoc, prefix oc): getting it from the login service, keeping
' it and restoring it in another session. Through the real Factura class against the stand-in.
Public Class FacturaCocTests

    <Fact>
    Public Sub ocObtenerTicketAcceso_ObtieneYGuardaElTicket()
        Dim fe As Factura = Certificados.FacturaEnTest()

        Assert.True(fe.ocObtenerTicketAcceso(), fe.UltimoMensajeError)
        Assert.True(fe.ocTicketValido)
        Assert.True(fe.ocTicketEsValido)
        Assert.NotEqual("", fe.octoken)

        Dim guardado As String = fe.ocGuardarTicketAcceso()
        Dim otra As Factura = Certificados.FacturaEnTest()
        Assert.True(otra.ocRestaurarTicketAcceso(guardado), otra.UltimoMensajeError)
        Assert.True(otra.ocTicketEsValido)
        Assert.Equal(fe.octoken, otra.octoken)
        Assert.Equal(fe.ocsign, otra.ocsign)
    End Sub

    <Fact>
    Public Sub ocObtenerTicketAcceso_NoTocaElTicketDeCtg()
        Dim fe As Factura = Certificados.FacturaEnTest()
        Assert.True(fe.g1ObtenerTicketAcceso(), fe.UltimoMensajeError)
        Dim tokenCtg As String = fe.g1token

        Assert.True(fe.ocObtenerTicketAcceso(), fe.UltimoMensajeError)
        Assert.Equal(tokenCtg, fe.g1token)
        Assert.True(fe.g1TicketValido)
        Assert.NotEqual(tokenCtg, fe.octoken)
    End Sub

End Class
