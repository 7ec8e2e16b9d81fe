Imports WSAFIPFE

' Taxpayer registry (padron A4, A5, A10, A13, parameters A100) and VAT perception regime
' (wsrgiva) through the real Factura class in test mode, against the stand-in (stubs/start) and
' the taxpayers of stubs/data/padron.json. Each test logs in with a certificate of its own, since
' the login service gives one ticket per certificate and service.
Public Class FacturaPadronTests

    ''' <summary>
    ''' CUITs looked up across the tests, one for each kind of taxpayer. Inexistente is one the
    ''' service does not know.
    ''' </summary>
    Private Const Inscripto As String = "20111111112"
    Private Const Monotributista As String = "27222222228"
    Private Const Sociedad As String = "30700000016"
    Private Const Inactivo As String = "20333333334"
    Private Const Inexistente As String = "20999999995"

    ' A session with the registry version chosen and its access ticket.
    Private Function Sesion(version As Integer) As Factura
        Dim fe As Factura = Certificados.FacturaEnTest()
        fe.p1Version = version
        Assert.True(fe.p1ObtenerTicketAcceso(), fe.UltimoMensajeError)
        Return fe
    End Function

    ''' <summary>
    ''' A new file name in the temp folder on each call, from a GUID without hyphens, so responses
    ''' of different tests never share a file.
    ''' </summary>
    Private Function ArchivoTemporal() As String
        Return Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".xml")
    End Function

    <Fact>
    Public Sub p1GetPersona_A10_LeeLaPersonaYSusDomicilios()
        Dim fe As Factura = Sesion(0)

        Assert.True(fe.p1GetPersona(Inscripto), fe.UltimoMensajeError)
        ' The method name passed to p1LeerPropiedad is given as "p1getpersona" and as "getPersona"
        ' in these tests. Both read the same response.
        Assert.Equal("GOMEZ", fe.p1LeerPropiedad("p1getpersona", "persona.apellido", "", 0, 0))
        Assert.Equal("2", fe.p1LeerPropiedad("p1getpersona", "persona.domicilio.itemcantidad", "", 0, 0))
        ' Index 1 is the second of the two addresses.
        Assert.Equal("QUILMES", fe.p1LeerPropiedad("getPersona", "persona.domicilio.localidad", "", 1, 0))
        Assert.Equal("AGENCIA Nro 13", fe.p1LeerPropiedad("p1getpersona", "persona.dependencia.descripcionDependencia", "", 0, 0))
        Assert.Equal("620100", fe.p1LeerPropiedad("p1getpersona", "persona.idActividadPrincipal", "", 0, 0))
    End Sub

    <Fact>
    Public Sub p1GetPersona_CuitInexistente_DaError6YNoDejaLaPersonaAnterior()
        Dim fe As Factura = Sesion(0)
        Assert.True(fe.p1GetPersona(Inscripto), fe.UltimoMensajeError)

        ' A missing CUIT fails with error 6 and the service's message.
        Assert.False(fe.p1GetPersona(Inexistente))
        Assert.Equal(6, fe.UltimoNumeroError)
        Assert.Contains("No existe persona con ese Id", fe.UltimoMensajeError)
        ' The earlier person is no longer readable: the read gives "" and sets error 199.
        Assert.Equal("", fe.p1LeerPropiedad("p1getpersona", "persona.apellido", "", 0, 0))
        Assert.Equal(199, fe.UltimoNumeroError)
    End Sub

    <Fact>
    Public Sub p1GetPersona_SinTicket_ElServicioLoRechaza()
        ' No login, so the call goes out without token and sign, and the service's refusal comes
        ' back as error 6.
        Dim fe As Factura = Certificados.FacturaEnTest()

        Assert.False(fe.p1GetPersona(Inscripto))
        Assert.Equal(6, fe.UltimoNumeroError)
        Assert.Contains("token y sign", fe.UltimoMensajeError)
    End Sub

    <Fact>
    Public Sub p4GetPersona_VerificaImpuestoPorCodigoYEstado()
        Dim fe As Factura = Sesion(4)

        Assert.True(fe.p1GetPersona(Inscripto), fe.UltimoMensajeError)
        ' Tax 30 is active and the state matches regardless of case. Tax 20 is in BAJA, so it
        ' fails against ACTIVO and passes against BAJA.
        Assert.True(fe.p1VerificarImpuesto2(30, "activo"))
        Assert.False(fe.p1VerificarImpuesto2(20, "ACTIVO"))
        Assert.True(CBool(fe.p1VerificarImpuesto(20, "BAJA")))
        ' p4LeerPropiedad and p1LeerPropiedad read the same response. The email below is read
        ' through p4LeerPropiedad with the p1 method name.
        Assert.Equal("3", fe.p4LeerPropiedad("getpersona", "persona.impuesto.itemcantidad", "", 0, 0))
        Assert.Equal("SERVICIOS DE ASESORAMIENTO, DIRECCION Y GESTION EMPRESARIAL N.C.P.",
                     fe.p1LeerPropiedad("p1getpersona", "persona.actividad.descripcionActividad", "", 1, 0))
        Assert.Equal("jgomez@example.com", fe.p4LeerPropiedad("p1getpersona", "persona.email.direccion", "", 0, 0))
    End Sub

    <Fact>
    Public Sub p5GetPersona_ImpuestosActivosDelRegimenGeneralODelMonotributo()
        Dim fe As Factura = Sesion(5)

        Assert.True(fe.p1GetPersona(Inscripto), fe.UltimoMensajeError)
        ' An empty state asks only whether the tax is active. For the registered taxpayer 11 is
        ' and 20 is not, while for the single-tax payer it is the reverse with 20 and 30.
        Assert.True(fe.p1VerificarImpuesto2(11, ""))
        Assert.False(fe.p1VerificarImpuesto2(20, ""))
        Assert.Equal("SAN NICOLAS", fe.p5LeerPropiedad("getPersona", "datosGenerales.domicilioFiscal.localidad", "", 0, 0))

        Assert.True(fe.p1GetPersona(Monotributista), fe.UltimoMensajeError)
        Assert.True(CBool(fe.p1VerificarImpuesto(20, "")))
        Assert.False(fe.p5VerificarImpuesto2(30, ""))
        Assert.Equal("D LOCACIONES DE SERVICIO",
                     fe.p1LeerPropiedad("p1getpersona", "datosMonotributo.categoriaMonotributo.descripcionCategoria", "", 0, 0))
    End Sub

    <Fact>
    Public Sub p5GetPersona_ClaveInactiva_DevuelveErrorConstancia()
        Dim fe As Factura = Sesion(55)

        Assert.True(fe.p1GetPersona(Inactivo), fe.UltimoMensajeError)
        ' The inactive CUIT still returns True; its fault comes as an errorConstancia list with
        ' one entry. No tax then verifies.
        Assert.Equal("1", fe.p5LeerPropiedad("getpersona", "errorConstancia.error.itemcantidad", "", 0, 0))
        Assert.Contains("INACTIVO", fe.p5LeerPropiedad("getpersona", "errorConstancia.error", "", 0, 0))
        Assert.False(fe.p1VerificarImpuesto2(30, ""))
    End Sub

    <Fact>
    Public Sub p52GetPersona_LeeLaSociedadYUnaConsultaFallidaNoDejaSusImpuestos()
        Dim fe As Factura = Sesion(52)

        Assert.True(fe.p1GetPersona(Sociedad), fe.UltimoMensajeError)
        Assert.Equal("EL EJEMPLO SOCIEDAD ANONIMA", fe.p1LeerPropiedad("p52getpersona", "datosGenerales.razonSocial", "", 0, 0))
        Assert.True(fe.p1VerificarImpuesto2(10, ""))
        Assert.True(CBool(fe.p52VerificarImpuesto(30, "")))

        ' The failed query also clears the society's taxes: tax 10, true above, is now false.
        Assert.False(fe.p52GetPersona(Inexistente))
        Assert.Equal(6, fe.UltimoNumeroError)
        Assert.False(fe.p52VerificarImpuesto2(10, ""))
    End Sub

    <Fact>
    Public Sub p52GetPersona_SinTicket_NoLlamaYDaError66()
        Dim fe As Factura = Certificados.FacturaEnTest()

        ' Without a ticket this call fails with 66, not the 6 p1GetPersona gets from the service.
        Assert.False(fe.p52GetPersona(Sociedad))
        Assert.Equal(66, fe.UltimoNumeroError)
    End Sub

    <Fact>
    Public Sub p1GetPersona_TicketDeOtroServicio_ElServicioLoRechaza()
        Dim fe As Factura = Sesion(4)
        ' The ticket was issued for version 4; switching to 5 sends it to a service it was not
        ' issued for.
        fe.p1Version = 5

        Assert.False(fe.p1GetPersona(Inscripto))
        Assert.Equal(6, fe.UltimoNumeroError)
        Assert.Contains("no corresponde al servicio", fe.UltimoMensajeError)
    End Sub

    <Fact>
    Public Sub p13GetPersona_GuardaLaRespuestaDelA13()
        Dim fe As Factura = Sesion(13)
        Dim archivo As String = ArchivoTemporal()
        ' Set before the query, so the raw XML response is written to this file.
        fe.ArchivoXMLRecibido = archivo

        Assert.True(fe.p1GetPersona(Monotributista), fe.UltimoMensajeError)
        Dim xml As String = File.ReadAllText(archivo)
        Assert.Contains("<apellido>PEREZ</apellido>", xml)
        Assert.Contains("<idPersona>27222222228</idPersona>", xml)
        Assert.Equal("12", fe.p1LeerPropiedad("p1getpersona", "persona.mesCierre", "", 0, 0))
        Assert.Equal("ROSARIO", fe.p1LeerPropiedad("getPersona", "persona.domicilio.localidad", "", 0, 0))

        ' p13GetPersona fails on the missing CUIT with the same message as through p1GetPersona.
        Assert.False(fe.p13GetPersona(Inexistente))
        Assert.Contains("No existe persona con ese Id", fe.UltimoMensajeError)
    End Sub

    <Fact>
    Public Sub p100GetPersona_LeeLaColeccionDeParametrosPorNombre()
        Dim fe As Factura = Sesion(100)

        ' In version 100 the lookup key is a parameter name, not a CUIT. The response is a list of
        ' three items.
        Assert.True(fe.p1GetPersona("SUPA.TIPO_EMPRESA_JURIDICA"), fe.UltimoMensajeError)
        Assert.Equal("3", fe.p100LeerPropiedad("getpersona", "lista.itemcantidad", "", 0, 0))
        ' Index 1 reads the second item, and the attribute list read below belongs to item 0.
        Assert.Equal("SOCIEDAD DE RESPONSABILIDAD LIMITADA", fe.p100LeerPropiedad("getpersona", "lista.description", "", 1, 0))
        Assert.Equal("2", fe.p100LeerPropiedad("getpersona", "lista.atributo.itemcantidad", "", 0, 0))
        Assert.Equal("SA", fe.p100LeerPropiedad("getpersona", "lista.atributo.value", "", 0, 0))

        Assert.False(fe.p100GetPersona("SUPA.NO_EXISTE"))
        Assert.Equal(6, fe.UltimoNumeroError)
    End Sub

    <Fact>
    Public Sub p100GetPersona_LeeLosMetadatosYUnaPropiedadDeLaRespuesta()
        Dim fe As Factura = Sesion(100)

        Assert.True(fe.p100GetPersona("SUPA.TIPO_EMPRESA_JURIDICA"), fe.UltimoMensajeError)
        Assert.Equal("standin-padron", fe.p100LeerPropiedad("getpersona", "metadata.servidor", "", 0, 0))
        ' The whole parameterCollection can be read as one non-empty value.
        Assert.NotEqual("", fe.p100LeerPropiedad("getpersona", "parameterCollection", "", 0, 0))
        Assert.Equal(0, fe.UltimoNumeroError)
    End Sub

    <Fact>
    Public Sub rpConsultarCUIT_GuardaLaConstanciaConLaLeyendaDelContribuyente()
        Dim fe As Factura = Certificados.FacturaEnTest()
        ' Before the ticket the query fails.
        Assert.False(fe.rpConsultarCUIT(Inscripto, 1))
        Assert.True(fe.rpObtenerTicketAcceso(), fe.UltimoMensajeError)
        Dim archivo As String = ArchivoTemporal()
        ' Every later query overwrites this file, so each read checks only the last response.
        fe.ArchivoXMLRecibido = archivo

        Assert.True(fe.rpConsultarCUIT(Inscripto, 1), fe.UltimoMensajeError)
        Assert.Contains("<descripcionLeyenda>SUJETO A PERCEPCION DE IVA</descripcionLeyenda>", File.ReadAllText(archivo))

        Assert.True(fe.rpConsultarCUIT(Sociedad, 2), fe.UltimoMensajeError)
        Assert.Contains("<vigencia>2099-12-31</vigencia>", File.ReadAllText(archivo))

        ' Service errors such as 101 and 103 come inside the saved response while the call itself
        ' still returns True.
        Assert.True(fe.rpConsultarCUIT(Inexistente, 1), fe.UltimoMensajeError)
        Assert.Contains("<codigoError>101</codigoError>", File.ReadAllText(archivo))

        Assert.True(fe.rpConsultarCUIT(Inscripto, 9), fe.UltimoMensajeError)
        Assert.Contains("<codigoError>103</codigoError>", File.ReadAllText(archivo))
    End Sub

End Class
