Imports WSAFIPFE

' Session start and licence (iniciar2, LeerLicencia, VerificarLicencia, getLicenciaInfo, the
' activation, which the stand-in spreadsheet service always refuses) and access tickets other than
' f1's (ObtenerTicketAcceso / logincms with the session's NombreServicio, rp, and keeping them).
' No licence file is made here: the licence checks are tested only where they refuse.
Public Class FacturaSesionTests

    Private Const Cuit As String = Certificados.Cuit

    ''' <summary>
    ''' Only a unique path under the temp folder is built; no file is created. Licence paths
    ''' therefore point to nothing unless a test writes the file itself.
    ''' </summary>
    Private Shared Function Temporal(extension As String) As String
        Return Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & extension)
    End Function

    ' A Factura left in fiscal mode by an iniciar that found no licence, as a caller that goes on
    ' after the False has it.
    Private Shared Function FacturaFiscalSinLicencia() As Factura
        Dim fe As New Factura
        ' In fiscal mode, with a new certificate and a licence path that does not exist, iniciar
        ' returns False. The object is still returned and used, and the certificate password is
        ' set afterwards.
        Assert.False(fe.iniciar(Factura.modoFiscal.Fiscal, Cuit, Certificados.Nuevo(), Temporal(".lic")))
        fe.ArchivoCertificadoPassword = Certificados.Clave
        Return fe
    End Function

    ' ---- Session start and licence -----------------------------------------------------------

    <Fact>
    Public Sub iniciar2_CeroEsTestYOtroValorEsFiscal()
        Dim fe As New Factura
        Dim licencia As String = Temporal(".lic")

        ' A first argument of 0 gives Test mode and True. A value of 1 gives Fiscal mode and
        ' False, because the licence file is missing, and the message ends with a space and that
        ' path. A blank fourth argument gives a message that names it.
        Assert.True(fe.iniciar2(0, Cuit, "", licencia))
        Assert.Equal(Factura.modoFiscal.Test, fe.Modo)
        Assert.False(fe.iniciar2(1, Cuit, "", licencia))
        Assert.Equal(Factura.modoFiscal.Fiscal, fe.Modo)
        Assert.EndsWith(" " & licencia, fe.UltimoMensajeError)
        Assert.False(fe.iniciar2(2, Cuit, "", "  "))
        Assert.Contains("(4to argumento método iniciar está vacio)", fe.UltimoMensajeError)
    End Sub

    <Fact>
    Public Sub LeerLicencia_ArchivoQueFalta_DevuelveFalsoConError()
        Dim fe As New Factura

        ' A missing file gives False, a non-zero error and a message. LicenciaValida is False and
        ' LicenciaDatos is empty.
        Assert.False(fe.LeerLicencia(Temporal(".lic")))
        Assert.NotEqual(0, fe.UltimoNumeroError)
        Assert.NotEmpty(fe.UltimoMensajeError)
        Assert.False(fe.LicenciaValida)
        Assert.Equal("", fe.LicenciaDatos)
    End Sub

    <Fact>
    Public Sub LeerLicencia_ArchivoQueNoEsLicencia_DevuelveFalso()
        Dim fe As New Factura
        Dim archivo As String = Temporal(".lic")
        ' 3000 "x" characters: a file that exists but cannot be read as a licence.
        File.WriteAllText(archivo, New String("x"c, 3000))

        Assert.False(fe.LeerLicencia(archivo))
        Assert.NotEqual(0, fe.UltimoNumeroError)
        Assert.False(fe.LicenciaValida)
    End Sub

    <Fact>
    Public Sub VerificarLicencia_GuardaLosDatosDeConexionQueNoSonUnaLicencia()
        Dim fe As New Factura
        Dim archivo As String = Temporal(".dat")

        ' VerificarLicencia returns True and writes the file, but the user name does not appear in
        ' it as plain text, and LeerLicencia refuses the file as a licence.
        Assert.True(fe.VerificarLicencia("usuario@example.com", "clave", "Licencias", "hoja1", archivo))
        Assert.True(File.Exists(archivo))
        Assert.DoesNotContain("usuario", File.ReadAllText(archivo))
        Assert.False(fe.LeerLicencia(archivo))
        Assert.False(fe.LicenciaValida)
    End Sub

    <Fact>
    Public Sub VerificarLicencia_CarpetaQueNoExiste_DevuelveFalso()
        Dim fe As New Factura

        ' The target folder does not exist, so VerificarLicencia returns False.
        Assert.False(fe.VerificarLicencia("usuario@example.com", "clave", "Licencias", "hoja1", Path.Combine(Temporal(""), "x.dat")))
    End Sub

    <Fact>
    Public Sub getLicenciaInfo_SinLicencia_TodoEsNO()
        Dim fe As New Factura
        fe.iniciar(Factura.modoFiscal.Test, Cuit, "", Temporal(".lic"))

        ' With no licence, every index from 0 to 31 with a second argument of 0, and also index 1
        ' with a second argument of 1, reads "NO".
        For indice As Integer = 0 To 31
            Assert.Equal("NO", fe.getLicenciaInfo(indice, 0))
        Next
        Assert.Equal("NO", fe.getLicenciaInfo(1, 1))
    End Sub

    ' ---- Activation: the spreadsheet service refuses ----------------------------------------

    <Fact>
    Public Sub ActivarLicencia_ElServicioRechaza_NoGuardaLicencia()
        Dim fe As New Factura
        Dim licencia As String = Temporal(".lic")

        ' The refusal is reported with a message starting "fallo conexión-" and a non-zero number,
        ' and no licence file is written.
        Assert.False(fe.ActivarLicencia(Cuit, licencia, "usuario@example.com", "clave"))
        Assert.StartsWith("fallo conexión-", fe.UltimoMensajeError)
        Assert.NotEqual(0, fe.UltimoNumeroError)
        Assert.False(File.Exists(licencia))
    End Sub

    <Fact>
    Public Sub ActivarLicenciaSiNoExiste_SinLicenciaYConRechazo_DevuelveFalso()
        Dim fe As New Factura
        Dim licencia As String = Temporal(".lic")

        Assert.False(fe.ActivarLicenciaSiNoExiste(Cuit, licencia, "usuario@example.com", "clave"))
        Assert.StartsWith("fallo conexión-", fe.UltimoMensajeError)
        ' A second call with an empty user and key also returns False, and still no file is
        ' written.
        Assert.False(fe.ActivarLicenciaSiNoExiste(Cuit, licencia, "", ""))
        Assert.False(File.Exists(licencia))
    End Sub

    <Fact>
    Public Sub IniciarYActivar_SinLicenciaYConRechazo_DevuelveFalsoYQuedaIniciada()
        Dim fe As New Factura
        Dim licencia As String = Temporal(".lic")

        ' IniciarYActivar returns False, but the session is still started: Fiscal mode from the 1,
        ' and the CUIT stored. Calling it again with 0 switches to Test mode.
        Assert.False(fe.IniciarYActivar(1, Cuit, "", licencia, "usuario@example.com", "clave"))
        Assert.False(File.Exists(licencia))
        Assert.Equal(Factura.modoFiscal.Fiscal, fe.Modo)
        Assert.Equal(Cuit, fe.cuit)
        Assert.False(fe.LicenciaValida)
        Assert.False(fe.IniciarYActivar(0, Cuit, "", licencia, "", ""))
        Assert.Equal(Factura.modoFiscal.Test, fe.Modo)
    End Sub

    ' ---- The licence keeps fiscal mode closed -------------------------------------------------

    <Fact>
    Public Sub FiscalSinLicencia_NoPideNiRestauraTickets()
        Dim fe As Factura = FacturaFiscalSinLicencia()

        ' Without a licence in fiscal mode, ObtenerTicketAcceso gives 55 with a message starting
        ' "Licencia no válida", while f1ObtenerTicketAcceso gives 199.
        Assert.False(fe.ObtenerTicketAcceso())
        Assert.Equal(55, fe.UltimoNumeroError)
        Assert.StartsWith("Licencia no válida", fe.UltimoMensajeError)
        Assert.False(fe.f1ObtenerTicketAcceso())
        Assert.Equal(199, fe.UltimoNumeroError)

        Dim enTest As Factura = Certificados.FacturaEnTest()
        Assert.True(enTest.ObtenerTicketAcceso(), enTest.UltimoMensajeError)
        ' Even a ticket that is valid, saved from a Test session, is not restored into the
        ' unlicensed fiscal session: the call gives 55 and TicketValido stays False.
        Assert.False(fe.RestaurarTicketAcceso(enTest.GuardarTicketAcceso()))
        Assert.Equal(55, fe.UltimoNumeroError)
        Assert.False(fe.TicketValido)
    End Sub

    ' ---- Access tickets -----------------------------------------------------------------------

    <Fact>
    Public Sub ObtenerTicketAcceso_PideElTicketDelServicioDeLaSesion()
        Dim fe As Factura = Certificados.FacturaEnTest()

        ' NombreServicio starts as "wsfe", and that name is sent in the login request, as
        ' XMLRequest shows.
        Assert.Equal("wsfe", fe.NombreServicio)
        Assert.True(fe.ObtenerTicketAcceso(), fe.UltimoMensajeError)
        Assert.True(fe.TicketValido)
        Assert.NotEmpty(fe.token)
        Assert.NotEmpty(fe.sign)
        Assert.Contains("<service>wsfe</service>", fe.XMLRequest)

        ' It is a wsfe ticket: the invoice service takes it.
        Dim otra As New Factura
        otra.iniciar(Factura.modoFiscal.Test, Cuit, "", "")
        ' The saved ticket is restored into another session through the f1 method. A result of 250
        ' from F1CompTotXRequest shows that the invoice service accepts it.
        Assert.True(otra.f1RestaurarTicketAcceso(fe.GuardarTicketAcceso()), otra.UltimoMensajeError)
        Assert.Equal(250, otra.F1CompTotXRequest())
    End Sub

    <Fact>
    Public Sub logincms_ConTicketVigente_ElServicioLoRechaza()
        Dim fe As Factura = Certificados.FacturaEnTest()
        fe.NombreServicio = "wsfex"

        ' The second logincms for "wsfex" fails because a ticket for that service is still in
        ' force. The token from the first call is kept.
        Assert.True(fe.logincms(), fe.UltimoMensajeError)
        Dim token As String = fe.token
        Assert.Contains("<service>wsfex</service>", fe.XMLRequest)

        Assert.False(fe.logincms())
        Assert.Contains("ya posee un TA valido", fe.UltimoMensajeError)
        Assert.Equal(token, fe.token)
    End Sub

    <Fact>
    Public Sub ObtenerTicketAcceso_ServicioNoAutorizado_DaError()
        Dim fe As Factura = Certificados.FacturaEnTest()
        fe.NombreServicio = "wsnoexiste"

        ' A service the certificate is not authorised for fails with a non-zero number and "no
        ' autorizado" in the message.
        Assert.False(fe.ObtenerTicketAcceso())
        Assert.NotEqual(0, fe.UltimoNumeroError)
        Assert.Contains("no autorizado", fe.UltimoMensajeError)
    End Sub

    <Fact>
    Public Sub GuardarTicketAcceso_SeRestauraEnOtraSesion()
        Dim fe As Factura = Certificados.FacturaEnTest()
        Assert.True(fe.ObtenerTicketAcceso(), fe.UltimoMensajeError)
        Dim otra As New Factura
        otra.iniciar(Factura.modoFiscal.Test, Cuit, "", "")

        Assert.True(otra.RestaurarTicketAcceso(fe.GuardarTicketAcceso()), otra.UltimoMensajeError)
        Assert.True(otra.TicketValido)
        Assert.Equal(fe.token, otra.token)
        Assert.Equal(fe.sign, otra.sign)
        ' Text that is not a saved ticket gives False with error 1 and clears TicketValido, which
        ' was True from the previous restore.
        Assert.False(otra.RestaurarTicketAcceso("no es un ticket"))
        Assert.Equal(1, otra.UltimoNumeroError)
        Assert.False(otra.TicketValido)
    End Sub

    <Fact>
    Public Sub rpObtenerTicketAcceso_SeGuardaYRestauraSinTocarElDeF1()
        Dim fe As Factura = Certificados.FacturaEnTest()
        ' The rp ticket is for "wsrgiva" and lives apart from the f1 one: f1TicketValido stays
        ' False after the rp login, and also after the rp restore in the other session.
        Assert.True(fe.rpObtenerTicketAcceso(), fe.UltimoMensajeError)
        Assert.True(fe.rpTicketValido)
        Assert.Contains("<service>wsrgiva</service>", fe.XMLRequest)
        Assert.False(fe.f1TicketValido)

        Dim otra As New Factura
        otra.iniciar(Factura.modoFiscal.Test, Cuit, "", "")
        Assert.True(otra.rpRestaurarTicketAcceso(fe.rpGuardarTicketAcceso()), otra.UltimoMensajeError)
        Assert.True(otra.rpTicketValido)
        Assert.False(otra.f1TicketValido)
        Assert.Equal(fe.rptoken, otra.rptoken)
    End Sub

End Class
