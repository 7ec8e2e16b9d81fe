''' <summary>
''' Exercises the generic REST calls of valrolio. Each call is set up the same way: a batch of
''' apiCargarPropiedad entries under a service prefix, opened by "limpiar", then apiEjecutar for
''' that prefix, then apiLeerPropiedad paths built from DICCIONARIO, LISTA and ITEMCANTIDAD steps to
''' read the parsed reply. Because each batch starts with the reset, one instance can run several
''' calls in a row. Failures are checked through UltimoNumeroError and UltimoMensajeError. The
''' messaging tests rely on order: a login fills the token file that the later send uses, while a
''' send with a fresh token file fails with 5. Token tests move state between instances through
''' apiGuardarToken and apiRestaurarToken, and the crypto tests set the crpt properties through
''' Cripto before calling crptMetodo.
''' </summary>
Public Class ValrolioApiTests

    ' The store's address is a setting of the call: it points at the stand-in on this machine.
    Private Const Tienda As String = "https://localhost/wp-json/wc/v3/"
    ''' <summary>
    ''' Key and secret joined by a colon and loaded as the authPass entry with authorization type 1;
    ''' the wrong-key test keeps the part before the colon and changes only the part after it.
    ''' </summary>
    Private Const ClaveTienda As String = "ck_prueba_tienda:cs_prueba_tienda"

    ''' <summary>
    ''' Builds a path in the temp folder from a dashless GUID plus the given extension, so tests do
    ''' not share a token or reply file; no file is created here.
    ''' </summary>
    Private Shared Function Temporal(extension As String) As String
        Return Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & extension)
    End Function

    ''' <summary>
    ''' Resets the settings and then loads a whole store call: server kind, base address, method
    ''' path (relative to the base, as "products/" &amp; id shows), HTTP verb and credentials. Tests
    ''' add datos or parametros entries after this call, because the reset at its start would wipe
    ''' anything loaded before it.
    ''' </summary>
    Private Shared Sub CargarTienda(v As WSAFIPFE.valrolio, metodo As String, tipo As String, clave As String)
        Assert.True(v.apiCargarPropiedad("limpiar", "", 0, 0))
        Assert.True(v.apiCargarPropiedad("woocommerce.URLSERVIDOR", "woocommerce", 0, 0))
        Assert.True(v.apiCargarPropiedad("woocommerce.URL", Tienda, 0, 0))
        Assert.True(v.apiCargarPropiedad("woocommerce.URLMETODO", metodo, 0, 0))
        Assert.True(v.apiCargarPropiedad("woocommerce.TIPOMETODO", tipo, 0, 0))
        Assert.True(v.apiCargarPropiedad("woocommerce.AUTORIZACIONTIPO", "1", 0, 0))
        Assert.True(v.apiCargarPropiedad("woocommerce.autorizacion.authPass", clave, 0, 0))
    End Sub

    ''' <summary>
    ''' The same reset-then-load pattern for the messaging service; the token file path is given
    ''' again in every batch so the send works against the file the login wrote.
    ''' </summary>
    Private Shared Sub CargarMensajeria(v As WSAFIPFE.valrolio, servidor As String, metodo As String, archivoToken As String)
        Assert.True(v.apiCargarPropiedad("limpiar", "", 0, 0))
        Assert.True(v.apiCargarPropiedad("teleprom.URLSERVIDOR", servidor, 0, 0))
        Assert.True(v.apiCargarPropiedad("teleprom.URLMETODO", metodo, 0, 0))
        Assert.True(v.apiCargarPropiedad("teleprom.ARCHIVOTOKEN", archivoToken, 0, 0))
    End Sub

    ' ---- JOBS 26: generic REST API calls ----

    <Fact>
    Public Sub apiEjecutar_TiendaCreaBuscaYLeeUnProducto()
        Dim v As New WSAFIPFE.valrolio()
        ' The random suffix makes the name unique per run, so the later search can expect exactly
        ' one match; the Ñ and ú check that non-ASCII text survives the round trip.
        Dim nombre As String = "Yerba Ñandú " & Guid.NewGuid().ToString("N")

        CargarTienda(v, "products", "POST", ClaveTienda)
        Assert.True(v.apiCargarPropiedad("woocommerce.datos.name", nombre, 0, 0))
        Assert.True(v.apiCargarPropiedad("woocommerce.datos.regular_price", "1250.50", 0, 0))
        Assert.True(v.apiEjecutar("woocommerce"), v.UltimoMensajeError)
        ' The id is kept in a variable because each apiEjecutar brings a new reply, and the next
        ' two calls need it after this reply is gone.
        Dim id As String = v.apiLeerPropiedad("", "DICCIONARIO.id", "", 0, 0)
        Assert.Equal(nombre, v.apiLeerPropiedad("", "DICCIONARIO.name", "", 0, 0))
        Assert.Equal("1250.50", v.apiLeerPropiedad("", "DICCIONARIO.price", "", 0, 0))

        CargarTienda(v, "products", "GET", ClaveTienda)
        ' The unique name as a search parameter narrows the list to the product just made, so
        ' ITEMCANTIDAD reads 1 and LISTA.id reads that item's id.
        Assert.True(v.apiCargarPropiedad("woocommerce.parametros.search", nombre, 0, 0))
        Assert.True(v.apiEjecutar("woocommerce"), v.UltimoMensajeError)
        Assert.Equal("1", v.apiLeerPropiedad("", "LISTA.ITEMCANTIDAD", "", 0, 0))
        Assert.Equal(id, v.apiLeerPropiedad("", "LISTA.id", "", 0, 0))

        ' The id goes into the method path to fetch one product, whose reply is a single object
        ' read under DICCIONARIO rather than LISTA.
        CargarTienda(v, "products/" & id, "GET", ClaveTienda)
        Assert.True(v.apiEjecutar("woocommerce"), v.UltimoMensajeError)
        Assert.Equal(nombre, v.apiLeerPropiedad("", "DICCIONARIO.name", "", 0, 0))
    End Sub

    <Fact>
    Public Sub apiEjecutar_TiendaConClaveErradaDaError111()
        Dim v As New WSAFIPFE.valrolio()
        ' Same key id with a different secret: the server refuses the credentials, and apiEjecutar
        ' returns false with 111.
        CargarTienda(v, "products", "GET", "ck_prueba_tienda:otra")

        Assert.False(v.apiEjecutar("woocommerce"))
        Assert.Equal("111", v.UltimoNumeroError)
    End Sub

    <Fact>
    Public Sub apiEjecutar_TiendaInalcanzableDaError113()
        Dim v As New WSAFIPFE.valrolio()
        CargarTienda(v, "products", "POST", ClaveTienda)
        ' The URL entry is loaded again after CargarTienda, replacing the base with one on port 1
        ' where no connection is made; that failure gives 113, apart from the 111 of a refused
        ' key.
        Assert.True(v.apiCargarPropiedad("woocommerce.URL", "https://localhost:1/wp-json/wc/v3/", 0, 0))
        Assert.True(v.apiCargarPropiedad("woocommerce.datos.name", "Yerba", 0, 0))

        Assert.False(v.apiEjecutar("woocommerce"))
        Assert.Equal("113", v.UltimoNumeroError)
    End Sub

    <Fact>
    Public Sub apiEjecutar_TiendaRespuesta400SeLeeComoJson()
        Dim v As New WSAFIPFE.valrolio()
        ' A unique SKU so that only the second product of this run clashes with the first.
        Dim sku As String = "SKU-" & Guid.NewGuid().ToString("N")

        CargarTienda(v, "products", "POST", ClaveTienda)
        Assert.True(v.apiCargarPropiedad("woocommerce.datos.name", "Primero", 0, 0))
        Assert.True(v.apiCargarPropiedad("woocommerce.datos.sku", sku, 0, 0))
        Assert.True(v.apiEjecutar("woocommerce"), v.UltimoMensajeError)

        ' A second product with the same SKU, which the server rejects with an error body carrying
        ' a code field.
        CargarTienda(v, "products", "POST", ClaveTienda)
        Assert.True(v.apiCargarPropiedad("woocommerce.datos.name", "Segundo", 0, 0))
        Assert.True(v.apiCargarPropiedad("woocommerce.datos.sku", sku, 0, 0))
        ' A 400 keeps the call good so that the body with the server's error can be read.
        Assert.True(v.apiEjecutar("woocommerce"), v.UltimoMensajeError)
        Assert.Equal("product_invalid_sku", v.apiLeerPropiedad("", "DICCIONARIO.code", "", 0, 0))
    End Sub

    <Fact>
    Public Sub apiEjecutar_MensajeriaIngresaYEnviaUnMensaje()
        Dim v As New WSAFIPFE.valrolio()
        ' The token file and the raw reply file each get their own fresh temp path.
        Dim archivoToken As String = Temporal(".xml")
        v.ArchivoXMLRecibido = Temporal(".json")

        CargarMensajeria(v, "http://servicio.example/", "login", archivoToken)
        Assert.True(v.apiCargarPropiedad("teleprom.USUARIO", "prueba", 0, 0))
        Assert.True(v.apiCargarPropiedad("teleprom.PASSWORD", "clave-prueba", 0, 0))
        Assert.True(v.apiEjecutar("teleprom"), v.UltimoMensajeError)
        ' Besides returning true, the login leaves the error number at 0.
        Assert.Equal("0", v.UltimoNumeroError.ToString())
        ' The login writes the token as XML into the token file.
        Assert.Contains("<token>", File.ReadAllText(archivoToken))

        ' A step between login and send, run with server "leerticket" and an empty method against
        ' the same token file; the test requires only that it succeeds.
        CargarMensajeria(v, "leerticket", "", archivoToken)
        Assert.True(v.apiEjecutar("teleprom"), v.UltimoMensajeError)

        CargarMensajeria(v, "http://servicio.example/api/", "mensajes", archivoToken)
        Assert.True(v.apiCargarPropiedad("teleprom.ID", "42", 0, 0))
        Assert.True(v.apiCargarPropiedad("teleprom.numero", "5491155550000", 0, 0))
        Assert.True(v.apiCargarPropiedad("teleprom.texto", "Su factura esta lista", 0, 0))
        Assert.True(v.apiEjecutar("teleprom"), v.UltimoMensajeError)
        ' The send reply is read through a nested path: the mensajes key, then its list, then a
        ' field of the item at index 0.
        Assert.Equal("ACEPTADO", v.apiLeerPropiedad("", "DICCIONARIO.mensajes.LISTA.estado", "", 0, 0))
        ' identificador echoes the ID entry loaded for the send.
        Assert.Equal("42", v.apiLeerPropiedad("", "DICCIONARIO.mensajes.LISTA.identificador", "", 0, 0))
    End Sub

    <Fact>
    Public Sub apiEjecutar_MensajeriaEscapaClaveYTexto()
        Dim v As New WSAFIPFE.valrolio()
        Dim archivoToken As String = Temporal(".xml")
        v.ArchivoXMLRecibido = Temporal(".json")

        CargarMensajeria(v, "http://servicio.example/", "login", archivoToken)
        Assert.True(v.apiCargarPropiedad("teleprom.USUARIO", "comillas", 0, 0))
        ' The password holds a double quote and a backslash, characters that must be escaped
        ' inside a JSON string; the login still succeeds.
        Assert.True(v.apiCargarPropiedad("teleprom.PASSWORD", "cla""ve\2", 0, 0))
        Assert.True(v.apiEjecutar("teleprom"), v.UltimoMensajeError)

        CargarMensajeria(v, "http://servicio.example/api/", "mensajes", archivoToken)
        Assert.True(v.apiCargarPropiedad("teleprom.ID", "43", 0, 0))
        Assert.True(v.apiCargarPropiedad("teleprom.numero", "5491155550000", 0, 0))
        ' An apostrophe and a line feed in the text; the send is still accepted.
        Assert.True(v.apiCargarPropiedad("teleprom.texto", "D'Angelo:" & vbLf & "su factura", 0, 0))
        Assert.True(v.apiEjecutar("teleprom"), v.UltimoMensajeError)
        Assert.Equal("ACEPTADO", v.apiLeerPropiedad("", "DICCIONARIO.mensajes.LISTA.estado", "", 0, 0))
    End Sub

    <Fact>
    Public Sub apiEjecutar_MensajeriaConClaveErradaDaError99()
        Dim v As New WSAFIPFE.valrolio()
        ' The token file is never written here, as only the login is attempted.
        CargarMensajeria(v, "http://servicio.example/", "login", Temporal(".xml"))
        Assert.True(v.apiCargarPropiedad("teleprom.USUARIO", "prueba", 0, 0))
        Assert.True(v.apiCargarPropiedad("teleprom.PASSWORD", "otra", 0, 0))

        ' A wrong password makes the login fail with 99.
        Assert.False(v.apiEjecutar("teleprom"))
        Assert.Equal("99", v.UltimoNumeroError)
    End Sub

    <Fact>
    Public Sub apiEjecutar_MensajeSinIngresarDaError5()
        Dim v As New WSAFIPFE.valrolio()
        ' No login came first, so the temp token file does not exist and the send fails with 5.
        CargarMensajeria(v, "http://servicio.example/api/", "mensajes", Temporal(".xml"))

        Assert.False(v.apiEjecutar("teleprom"))
        Assert.Equal("5", v.UltimoNumeroError)
    End Sub

    <Theory>
    <InlineData("valrolioticket")>
    <InlineData("valrolio")>
    <InlineData("valroliopdf")>
    Public Sub apiEjecutar_ServicioConTokenSinLicenciaRehusa(servidor As String)
        ' Each of the three server kinds checks a license before the call; without one,
        ' apiEjecutar refuses with this exact message, trailing space included, and leaves the
        ' error number at 0.
        Dim v As New WSAFIPFE.valrolio()
        Assert.True(v.apiCargarPropiedad("limpiar", "", 0, 0))
        Assert.True(v.apiCargarPropiedad("valrolio.URLSERVIDOR", servidor, 0, 0))
        Assert.True(v.apiCargarPropiedad("valrolio.URL", Tienda, 0, 0))

        Assert.False(v.apiEjecutar("valrolio"))
        Assert.Equal("licencia no valida ", v.UltimoMensajeError)
        Assert.Equal("0", v.UltimoNumeroError)
    End Sub

    ' The file route goes with the data; no authorization entry need come first, and a second
    ' route replaces the first.
    <Fact>
    Public Sub apiCargarPropiedad_RutaDelArchivoSinAutorizacionYOtraVez()
        Dim v As New WSAFIPFE.valrolio()
        Assert.True(v.apiCargarPropiedad("limpiar", "", 0, 0))
        Assert.True(v.apiCargarPropiedad("valrolio.rutaarchivo", Temporal(".pdf"), 0, 0))
        Assert.True(v.apiCargarPropiedad("valrolio.rutaarchivo", Temporal(".pdf"), 0, 0))
    End Sub

    ' Each parameter and authorization entry of a remito goes under its own name.
    <Fact>
    Public Sub apiCargarPropiedad_RemitoConDosParametrosYDosAutorizaciones()
        Dim v As New WSAFIPFE.valrolio()
        Assert.True(v.apiCargarPropiedad("limpiar", "", 0, 0))
        Assert.True(v.apiCargarPropiedad("aremito.parametros.a", "1", 0, 0))
        Assert.True(v.apiCargarPropiedad("aremito.parametros.b", "2", 0, 0))
        Assert.True(v.apiCargarPropiedad("aremito.autorizacion.authUser", "u", 0, 0))
        Assert.True(v.apiCargarPropiedad("aremito.autorizacion.authPass", "p", 0, 0))
    End Sub

    <Fact>
    Public Sub apiEjecutar_RemitoSinLicenciaDaError6()
        Dim v As New WSAFIPFE.valrolio()
        Assert.True(v.apiCargarPropiedad("limpiar", "", 0, 0))
        Assert.True(v.apiCargarPropiedad("aremito.URLSERVIDOR", "aremito", 0, 0))
        Assert.True(v.apiCargarPropiedad("aremito.URL", Tienda, 0, 0))
        ' Even with data loaded, the remito call stops at the license check with 6.
        Assert.True(v.apiCargarPropiedad("aremito.datos.fecha_emision", "2024-05-02", 0, 0))

        Assert.False(v.apiEjecutar("aremito"))
        Assert.Equal("6", v.UltimoNumeroError)
        ' Only the start of the message is checked, as more text follows it.
        Assert.StartsWith("Licencia no valida para token", v.UltimoMensajeError)
    End Sub

    <Fact>
    Public Sub apiEjecutar_ServicioDesconocidoDaError5()
        Dim v As New WSAFIPFE.valrolio()
        Assert.True(v.apiCargarPropiedad("limpiar", "", 0, 0))
        ' The settings name a server kind that is not known, and apiEjecutar under that name fails
        ' with 5, the same number as a send before login.
        Assert.True(v.apiCargarPropiedad("woocommerce.URLSERVIDOR", "otro", 0, 0))

        Assert.False(v.apiEjecutar("otro"))
        Assert.Equal("5", v.UltimoNumeroError)
    End Sub

    <Fact>
    Public Sub apiGuardarToken_SeRestauraYSigueVigente()
        Dim v As New WSAFIPFE.valrolio()
        ' A stamp five minutes old with a 3600-second life leaves 55 minutes, so ticketvigente
        ' reads SI.
        Dim sello As String = DateTime.UtcNow.AddMinutes(-5).ToString("yyyy-MM-ddTHH:mm:ssZ")
        Dim xml As String = "<?xml version=""1.0""?><valroliotoken><token>tk-1</token><segundos>3600</segundos>" &
            "<sello>" & sello & "</sello><dato>d</dato></valroliotoken>"

        Assert.True(v.apiRestaurarToken(xml, "valrolio"), v.UltimoMensajeError)
        Assert.Equal("tk-1", v.apiLeerPropiedad("", "valrolio.token", "", 0, 0))
        Assert.Equal("SI", v.apiLeerPropiedad("", "valrolio.ticketvigente", "", 0, 0))

        ' apiGuardarToken gives the token state of the prefix as text; a new instance restored
        ' from it sees the same token and validity.
        Dim guardado As String = v.apiGuardarToken("valrolio")
        Dim otro As New WSAFIPFE.valrolio()
        Assert.True(otro.apiRestaurarToken(guardado, "valrolio"), otro.UltimoMensajeError)
        Assert.Equal("tk-1", otro.apiLeerPropiedad("", "valrolio.token", "", 0, 0))
        Assert.Equal("SI", otro.apiLeerPropiedad("", "valrolio.ticketvigente", "", 0, 0))
    End Sub

    <Fact>
    Public Sub apiRestaurarToken_VencidoNoEstaVigenteYUnTextoErradoDaError1()
        Dim v As New WSAFIPFE.valrolio()
        ' Two hours old against 3600 seconds means expired by an hour: the restore still succeeds,
        ' but ticketvigente reads NO.
        Dim sello As String = DateTime.UtcNow.AddHours(-2).ToString("yyyy-MM-ddTHH:mm:ssZ")
        Dim xml As String = "<valroliotoken><token>tk-2</token><segundos>3600</segundos><sello>" & sello & "</sello></valroliotoken>"

        Assert.True(v.apiRestaurarToken(xml, "valrolio"), v.UltimoMensajeError)
        Assert.Equal("NO", v.apiLeerPropiedad("", "valrolio.ticketvigente", "", 0, 0))

        ' Text without the valroliotoken root is rejected with 1, and the token restored before
        ' stays in place.
        Assert.False(v.apiRestaurarToken("<otro/>", "valrolio"))
        Assert.Equal("1", v.UltimoNumeroError)
        Assert.Equal("tk-2", v.apiLeerPropiedad("", "valrolio.token", "", 0, 0))
    End Sub

    <Fact>
    Public Sub apiLeerPropiedad_ClaveQueNoEstaDaError44()
        Dim v As New WSAFIPFE.valrolio()
        Dim json As String = "{""a"":[{""b"":""x""},{""b"":""y""}]}"

        ' When the first argument is JSON text, that text is read instead of the last reply; the
        ' fourth argument picks the list item, so index 1 gives the second element, y.
        Assert.Equal("y", v.apiLeerPropiedad(json, "DICCIONARIO.a.LISTA.b", "", 1, 0))
        ' ITEMCANTIDAD counts the items of the list: 2.
        Assert.Equal("2", v.apiLeerPropiedad(json, "DICCIONARIO.a.LISTA.ITEMCANTIDAD", "", 0, 0))
        ' A missing key gives an empty string and sets 44 instead of throwing.
        Assert.Equal("", v.apiLeerPropiedad(json, "DICCIONARIO.c", "", 0, 0))
        Assert.Equal("44", v.UltimoNumeroError)
    End Sub

    ' ---- JOBS 27: crypto prices and account ----

    Private Shared Function Cripto(operacion As String, codigo As String, referencia As String) As WSAFIPFE.valrolio
        ' Builds a fresh instance with the given provider key, operation, asset code and reference
        ' currency, so no reply state carries over between tests.
        Dim v As New WSAFIPFE.valrolio()
        v.crptProveedor = "binance"
        v.crptOperacion = operacion
        v.crptCodigo = codigo
        v.crptreferenciacripto = referencia
        Return v
    End Function

    <Fact>
    Public Sub crptMetodo_ObtienePrecioEnDolares()
        Dim v = Cripto("getprecio", "btc", "usd")

        Assert.True(v.crptMetodo(), v.UltimoMensajeError)
        Assert.True(v.crptResuestaResultado)
        ' The price comes back as text with eight decimals.
        Assert.Equal("64250.12000000", v.crptResuestaValor)
    End Sub

    <Fact>
    Public Sub crptMetodo_SimboloDesconocidoDaError111()
        ' obtenerprecio is accepted as an operation name; the unknown asset code is what fails,
        ' with 111.
        Dim v = Cripto("obtenerprecio", "xyz", "usdt")

        Assert.False(v.crptMetodo())
        Assert.Equal("111", v.UltimoNumeroError)
    End Sub

    <Fact>
    Public Sub crptMetodo_ReferenciaQueNoEsDolarNoConsulta()
        ' A reference other than the dollar makes crptMetodo return false with no error number and
        ' crptResuestaResultado false, without querying.
        Dim v = Cripto("getprecio", "btc", "eur")

        Assert.False(v.crptMetodo())
        Assert.Equal("0", v.UltimoNumeroError)
        Assert.False(v.crptResuestaResultado)
    End Sub

    <Fact>
    Public Sub crptMetodo_ProveedorUOperacionDesconocidosDaError1()
        Dim v = Cripto("getprecio", "btc", "usd")
        ' The provider is changed after Cripto, so only the provider is unknown; that gives 1 and
        ' this message.
        v.crptProveedor = "otro"
        Assert.False(v.crptMetodo())
        Assert.Equal("1", v.UltimoNumeroError)
        Assert.Equal("Proveedor no válido", v.UltimoMensajeError)

        ' An unknown operation with a known provider also gives 1.
        v = Cripto("vender", "btc", "usd")
        Assert.False(v.crptMetodo())
        Assert.Equal("1", v.UltimoNumeroError)
    End Sub

    <Fact>
    Public Sub crptMetodo_ConsultaFirmadaDeLaCuenta()
        ' prueba with no code or reference runs a signed account query: crptResuestaValor holds
        ' the signed request path with its timestamp, and the raw reply, with its balances, goes
        ' to ArchivoXMLRecibido.
        Dim v = Cripto("prueba", "", "")
        v.ArchivoXMLRecibido = Temporal(".json")

        Assert.True(v.crptMetodo(), v.UltimoMensajeError)
        Assert.True(v.crptResuestaResultado)
        Assert.Contains("/api/v3/account?timestamp=", v.crptResuestaValor)
        Assert.Contains("""balances""", File.ReadAllText(v.ArchivoXMLRecibido))
    End Sub

    <Fact>
    Public Sub crptMetodo_ListaLosActivos()
        Dim v = Cripto("obtenerlistaactivos", "", "")

        Assert.True(v.crptMetodo(), v.UltimoMensajeError)
        Assert.Equal(4, v.crptResuestaListaCantidad)
        ' crptIndiceItem is set before reading crptResuestaListaValor1, which then gives ETH for
        ' index 1.
        v.crptIndiceItem = 1
        Assert.Equal("ETH", v.crptResuestaListaValor1)
    End Sub

    <Fact>
    Public Sub apiLeerPropiedad_CuentaUnaListaEnLaCuartaPosicion()
        Dim v As New WSAFIPFE.valrolio()
        ' The list sits under two dictionary keys, so LISTA is the fourth step of the path; the
        ' count is still 2.
        Dim json As String = "{""r"":{""a"":[{""b"":""x""},{""b"":""y""}]}}"

        Assert.Equal("2", v.apiLeerPropiedad(json, "DICCIONARIO.r.a.LISTA.ITEMCANTIDAD", "", 0, 0))
    End Sub

End Class
