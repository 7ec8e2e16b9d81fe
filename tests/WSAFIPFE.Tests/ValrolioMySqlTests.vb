Imports System.Security.Cryptography
Imports System.Text
Imports MySql.Data.MySqlClient

' The valrolio MySQL store: the session (iniciar, mdIniciarConexion3) through the valrolio test
' service's stand-in, then the sms, account and link jobs on the MariaDB that stubs/mariadb starts.
Public Class ValrolioMySqlTests

    ''' <summary>
    ''' The account and password the session accepts; the wrong-password tests keep this account and
    ''' change only the password.
    ''' </summary>
    Private Const Usuario As String = "cuentaprueba"
    Private Const Clave As String = "clavedeprueba"

    ' A valrolio in test mode whose session gave it the store's connection data.
    Private Function Conectado() As WSAFIPFE.valrolio
        ' Sets modo to 0 and starts the session. mdIniciarConexion3 fills mdServidor, mdPuerto,
        ' mddatabase, sqlusuario and sqlclave, which the md methods and Consultar then use; if it
        ' fails, the test stops here with its error message.
        Dim v As New WSAFIPFE.valrolio()
        v.modo = 0
        v.iniciar(Usuario, Clave)
        Assert.True(v.mdIniciarConexion3(), v.UltimoMensajeError)
        Return v
    End Function

    ' Runs a query of the test's own on the store, with the connection data the session gave.
    Private Function Consultar(v As WSAFIPFE.valrolio, consulta As String, ParamArray valores() As Object) As Object
        ' Builds the connection from the fields the session filled, so the checks read the same
        ' database the methods under test wrote to.
        Dim cadena As New MySqlConnectionStringBuilder() With {.Server = v.mdServidor, .Port = CUInt(v.mdPuerto), .Database = v.mddatabase, .UserID = v.sqlusuario, .Password = v.sqlclave}
        Using conexion As New MySqlConnection(cadena.ConnectionString)
            conexion.Open()
            Using comando As New MySqlCommand(consulta, conexion)
                ' Values bind by position as @p0, @p1 and so on, matching the names the queries
                ' use.
                For i As Integer = 0 To valores.Length - 1
                    comando.Parameters.AddWithValue("@p" & i, valores(i))
                Next
                ' ExecuteScalar gives the first column of the first row, enough for the COUNT and
                ' single-field checks; callers convert it with CLng, CDec or CDate.
                Return comando.ExecuteScalar()
            End Using
        End Using
    End Function

    <Fact>
    Public Sub mdIniciarConexion3_EntregaLosDatosDeLaBase()
        Dim v As WSAFIPFE.valrolio = Conectado()

        Assert.Equal("ok", v.mdResultado)
        Assert.Equal("127.0.0.1", v.mdServidor)
        Assert.Equal(3306, v.mdPuerto)
        Assert.Equal("valrolio_prueba", v.mddatabase)
        Assert.Equal("valrolio", v.sqlusuario)
        ' The session also hands out a non-empty token and a positive token id.
        Assert.NotEqual("", v.mdToken)
        Assert.True(CInt(v.mdTokenId) > 0)
    End Sub

    <Fact>
    Public Sub mdIniciarConexion3_ClaveIncorrectaNoConecta()
        Dim v As New WSAFIPFE.valrolio()
        v.modo = 0
        v.iniciar(Usuario, "otra clave")

        ' With a wrong password the session reports "error" and leaves sqlusuario empty, so no
        ' database login data is handed out.
        Assert.False(v.mdIniciarConexion3())
        Assert.Equal("error", v.mdResultado)
        Assert.Equal("clave incorrecta", v.UltimoMensajeError)
        Assert.Equal("", v.sqlusuario)
    End Sub

    <Fact>
    Public Sub mdIniciarConexion_YPrueba_LlamanAlServicio()
        Dim v As New WSAFIPFE.valrolio()
        v.modo = 0
        v.iniciar(Usuario, Clave)

        ' mdIniciarConexion returns "leido" followed by the server address, or by the error
        ' message when the password is wrong.
        Assert.Equal("leido 127.0.0.1", v.mdIniciarConexion())
        Assert.Equal("5", v.prueba(2, 3))
        Assert.Equal("texto de prueba", v.prueba2("texto de prueba"))
        ' iniciar can be called again on the same instance to change the password.
        v.iniciar(Usuario, "otra clave")
        Assert.Equal("leido clave incorrecta", v.mdIniciarConexion())
    End Sub

    <Fact>
    Public Sub prueba3_DescifraConLaPrimeraClave()
        Dim v As New WSAFIPFE.valrolio()
        v.iniciar(Usuario, Clave)
        ' Encrypts with AES using the account name, padded with x from 12 to 16 ASCII bytes, as
        ' both key and IV, then hands the Base64 text to prueba3, which must give back the plain
        ' text.
        Dim clave16 As Byte() = Encoding.ASCII.GetBytes(Usuario.PadRight(16, "x"c))
        Dim cifrado As String
        Using aes As Aes = Aes.Create()
            Using cifrador As ICryptoTransform = aes.CreateEncryptor(clave16, clave16)
                Dim datos As Byte() = Encoding.ASCII.GetBytes("hola")
                cifrado = Convert.ToBase64String(cifrador.TransformFinalBlock(datos, 0, datos.Length))
            End Using
        End Using

        Assert.Equal("hola", v.prueba3(cifrado))
    End Sub

    <Fact>
    Public Sub mdsms_InsertaConsultaYActualiza()
        Dim v As WSAFIPFE.valrolio = Conectado()

        ' mdsmsInsertar returns the new row id as text, and the second id is larger than the
        ' first.
        Dim id1 As String = v.mdsmsInsertar("su turno es mañana", "consultorio", "1155550000", 2)
        Assert.True(CInt(id1) > 0, v.UltimoMensajeError)
        Dim id2 As String = v.mdsmsInsertar("su pedido está listo", "comercio", "1144440000", 1)
        Assert.True(CInt(id2) > CInt(id1), v.UltimoMensajeError)

        ' A new message starts at estado 0; mdsmsConsultar reads one named field of one row as
        ' text.
        Assert.Equal("0", v.mdsmsConsultar(id1, "estado"))
        Assert.Equal("1155550000", v.mdsmsConsultar(id1, "destino"))
        Assert.Equal("su turno es mañana", v.mdsmsConsultar(id1, "texto"))
        Assert.Equal("0", v.mdsmsConsultar(id2, "estado"))
        Assert.Equal("1144440000", v.mdsmsConsultar(id2, "destino"))
        Assert.Equal("su pedido está listo", v.mdsmsConsultar(id2, "texto"))

        ' Setting id2 to 3 leaves id1 at 0, so the update touches only the given row.
        Assert.True(v.mdsmsActualizar(id2, 3))
        Assert.Equal("3", v.mdsmsConsultar(id2, "estado"))
        Assert.Equal("0", v.mdsmsConsultar(id1, "estado"))
    End Sub

    <Fact>
    Public Sub mdsmsConsultar_IdInexistenteOCampoDesconocido()
        Dim v As WSAFIPFE.valrolio = Conectado()

        ' A missing id gives an empty string with no error number, while an unknown field gives an
        ' empty string with 102, so only UltimoNumeroError tells the two apart.
        Assert.Equal("", v.mdsmsConsultar("999999", "estado"))
        Assert.Equal("", v.UltimoNumeroError)

        Dim id As String = v.mdsmsInsertar("texto", "origen", "destino", 1)
        Assert.Equal("", v.mdsmsConsultar(id, "nocampo"))
        Assert.Equal("102", v.UltimoNumeroError)
    End Sub

    <Fact>
    Public Sub mdsms_SinServidorDaError101()
        Dim v As WSAFIPFE.valrolio = Conectado()
        ' Changing mdPuerto after the session makes the next calls connect to port 1 and fail:
        ' insert returns "0", update returns false, both with 101.
        v.mdPuerto = 1

        Assert.Equal("0", v.mdsmsInsertar("texto", "origen", "destino", 1))
        Assert.Equal("101", v.UltimoNumeroError)
        Assert.False(v.mdsmsActualizar("1", 1))
        Assert.Equal("101", v.UltimoNumeroError)
    End Sub

    <Fact>
    Public Sub mdListaCtaCte_InsertaYActualizaReemplazandoLasLineas()
        Dim v As WSAFIPFE.valrolio = Conectado()
        Dim cliente As String = Guid.NewGuid().ToString("N")

        ' Dates go in as eight-digit year-month-day text and are stored in fecha as a date; the
        ' second line leaves both dates empty and is still accepted.
        Assert.True(v.mdListaCtaCteInsertar(cliente, "7", "20240131", "20240115", "FC A 0001-00000010", "ref 1", "venta", "1500.50"), v.UltimoMensajeError)
        Assert.True(v.mdListaCtaCteInsertar(cliente, "7", "", "", "FC A 0001-00000011", "ref 2", "venta", "200"))
        Assert.Equal(2L, CLng(Consultar(v, "SELECT COUNT(*) FROM listactacte WHERE identificador = @p0 AND userid = 7", cliente)))
        Assert.Equal(New Date(2024, 1, 31), CDate(Consultar(v, "SELECT fecha FROM listactacte WHERE identificador = @p0 AND referencia = 'ref 1'", cliente)))

        ' The update replaces every earlier line of that client and user with the new one, so the
        ' count drops from 2 to 1 and the total becomes -1700.50.
        Assert.True(v.mdListaCtaCteActualizar(cliente, "7", "20240201", "20240201", "RC 0001-00000001", "ref 3", "pago", "-1700.50"))
        Assert.Equal(1L, CLng(Consultar(v, "SELECT COUNT(*) FROM listactacte WHERE identificador = @p0 AND userid = 7", cliente)))
        Assert.Equal(-1700.5D, CDec(Consultar(v, "SELECT total FROM listactacte WHERE identificador = @p0", cliente)))
    End Sub

    <Fact>
    Public Sub mdListaCtaCteActualizarv2_SoloReemplazaLasLineasDeEsaEmpresa()
        Dim v As WSAFIPFE.valrolio = Conectado()
        Dim cliente As String = Guid.NewGuid().ToString("N")

        ' The last argument is the empresa. The update for empresa 1 replaces only that line (100
        ' becomes 300), and empresa 2's 200 stays, leaving 2 lines.
        Assert.True(v.mdListaCtaCteInsertarv2(cliente, "7", "20240131", "20240131", "FC B 1", "r1", "venta", "100", "1"), v.UltimoMensajeError)
        Assert.True(v.mdListaCtaCteInsertarv2(cliente, "7", "20240131", "20240131", "FC B 2", "r2", "venta", "200", "2"))
        Assert.True(v.mdListaCtaCteActualizarv2(cliente, "7", "20240201", "20240201", "FC B 3", "r3", "venta", "300", "1"))

        Assert.Equal(2L, CLng(Consultar(v, "SELECT COUNT(*) FROM listactacte WHERE identificador = @p0", cliente)))
        Assert.Equal(300D, CDec(Consultar(v, "SELECT total FROM listactacte WHERE identificador = @p0 AND empresa = 1", cliente)))
        Assert.Equal(200D, CDec(Consultar(v, "SELECT total FROM listactacte WHERE identificador = @p0 AND empresa = 2", cliente)))
    End Sub

    ' An update whose insert fails keeps the lines it would have replaced.
    <Fact>
    Public Sub mdListaCtaCteActualizar_TotalNoNumericoConservaLasLineas()
        Dim v As WSAFIPFE.valrolio = Conectado()
        Dim cliente As String = Guid.NewGuid().ToString("N")
        Assert.True(v.mdListaCtaCteInsertarv2(cliente, "7", "", "", "FC A 1", "r1", "venta", "100", "1"), v.UltimoMensajeError)

        Assert.False(v.mdListaCtaCteActualizarv2(cliente, "7", "", "", "FC A 2", "r2", "venta", "cien", "1"))
        Assert.False(v.mdListaCtaCteActualizar(cliente, "7", "", "", "FC A 2", "r2", "venta", "cien"))
        ' "cien" is not numeric, so both update versions return false with 102.
        Assert.Equal("102", v.UltimoNumeroError)
        Assert.Equal(100D, CDec(Consultar(v, "SELECT total FROM listactacte WHERE identificador = @p0", cliente)))
    End Sub

    <Fact>
    Public Sub mdListaCtaCte_UsuarioNoNumericoDaError102()
        Dim v As WSAFIPFE.valrolio = Conectado()

        ' The user id must be numeric; "siete" gives 102 for insert and update alike.
        Assert.False(v.mdListaCtaCteInsertar("x", "siete", "", "", "FC A 1", "r", "venta", "1"))
        Assert.Equal("102", v.UltimoNumeroError)
        Assert.False(v.mdListaCtaCteActualizar("x", "siete", "", "", "FC A 1", "r", "venta", "1"))
        Assert.Equal("102", v.UltimoNumeroError)
    End Sub

    <Fact>
    Public Sub mdListaCtaCteInsertarArchivo_GuardaElArchivoEnBase64()
        Dim v As WSAFIPFE.valrolio = Conectado()
        Dim cliente As String = Guid.NewGuid().ToString("N")
        Dim archivo As String = Path.GetTempFileName()
        File.WriteAllBytes(archivo, New Byte() {1, 2, 3, 250})

        ' The file's bytes are stored in the archivo table as Base64 text; the four bytes written
        ' give eight characters.
        Assert.True(v.mdListaCtaCteInsertarArchivo(cliente, "7", "1", 0, archivo), v.UltimoMensajeError)
        Assert.Equal("AQID+g==", Consultar(v, "SELECT archivo FROM archivo WHERE identificador = @p0", cliente))

        ' A path that does not exist fails with 102 and adds no row, leaving the count at 1.
        Assert.False(v.mdListaCtaCteInsertarArchivo(cliente, "7", "1", 0, archivo & ".no"))
        Assert.Equal("102", v.UltimoNumeroError)
        Assert.Equal(1L, CLng(Consultar(v, "SELECT COUNT(*) FROM archivo WHERE identificador = @p0", cliente)))
    End Sub

    <Fact>
    Public Sub mdVinculoBreve_GuardaElVinculoConSuCodigo()
        Dim v As WSAFIPFE.valrolio = Conectado()

        ' Group and name are passed with spaces around them, which are trimmed before storing.
        Dim id As String = v.mdVinculoBreve("https://tienda.example/producto/123", " ventas ", " Producto 123 ", 1, 0)

        Assert.True(CInt(id) > 0, v.UltimoMensajeError)
        ' mdvinculovalor1 splits on slashes into four parts: part 0 is not checked, part 1 is the
        ' trimmed group, and parts 2 and 3 match the stored codigo and subcodigo.
        Dim partes As String() = v.mdvinculovalor1.Split("/"c)
        Assert.Equal(4, partes.Length)
        Assert.Equal("ventas", partes(1))
        Assert.Equal(partes(2), Consultar(v, "SELECT codigo FROM vinculo WHERE id = @p0", CInt(id)))
        Assert.Equal(partes(3), Consultar(v, "SELECT subcodigo FROM vinculo WHERE id = @p0", CInt(id)))
        Assert.Equal("Producto 123", Consultar(v, "SELECT nombre FROM vinculo WHERE id = @p0", CInt(id)))
    End Sub

    <Fact>
    Public Sub cazar_CuatroLetrasSinPalabrasVedadasYCuatroCifras()
        Dim v As New WSAFIPFE.valrolio()
        ' Two hundred draws: each code must be four lowercase letters then four digits, and no
        ' drawn letters may form one of the listed words.
        For i As Integer = 1 To 200
            Dim codigo As String = v.cazar()
            Assert.Matches("^[a-z]{4}[0-9]{4}$", codigo)
            Assert.DoesNotContain(codigo.Substring(0, 4), {"puto", "culo", "orto", "pene", "sexo", "pedo", "pito", "porn"})
        Next
    End Sub

    <Fact>
    Public Sub mdDescargarURL_GuardaLoDescargadoODaError5()
        Dim v As New WSAFIPFE.valrolio()
        Dim destino As String = Path.GetTempFileName()

        ' mdDescargarURL saves the body found at the address into the destination file; the local
        ' server answers the root with a fixed line.
        Assert.True(v.mdDescargarURL(0, "http://localhost:8000/", destino), v.UltimoMensajeError)
        Assert.Equal("stand-in up" & vbLf, File.ReadAllText(destino))

        ' A path the server does not serve fails with 5.
        Assert.False(v.mdDescargarURL(0, "http://localhost:8000/no/existe", destino))
        Assert.Equal("5", v.UltimoNumeroError)
    End Sub

End Class
