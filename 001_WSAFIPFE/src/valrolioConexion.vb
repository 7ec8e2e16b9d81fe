Imports MySql.Data.MySqlClient

Partial Public Class valrolio

    ''' <summary>
    ''' Opens mdConexion with the server, port, base, user and key that mdIniciarConexion3 left,
    ''' mdcTimeOut as the connect timeout and mdTimeOut as the command timeout (seconds). A
    ''' failure gives error 101 with the driver's message.
    ''' </summary>
    Friend Function mdAbrirConexion() As Boolean
        Dim cadena As New MySqlConnectionStringBuilder()
        cadena.Server = mdServidor
        cadena.Port = CUInt(mdPuerto)
        cadena.Database = mddatabase
        cadena.UserID = sqlusuario
        cadena.Password = sqlclave
        cadena.ConnectionTimeout = CUInt(mdcTimeOut)
        cadena.DefaultCommandTimeout = CUInt(mdTimeOut)

        Try
            mdConexion = New MySqlConnection(cadena.ConnectionString)
            mdConexion.Open()
            intContadorConexion = intContadorConexion + 1
            Return True
        Catch ex As Exception
            iultimonumeroerror = 101
            strUltimoMensajeError = ex.Message
            Return False
        End Try
    End Function

    Friend Sub mdCerrarConexion()
        If mdConexion IsNot Nothing Then
            mdConexion.Close()
        End If
    End Sub

    ''' <summary>
    ''' Deletes the account lines of one identifier and user on the open connection, so that
    ''' mdListaCtaCteActualizar can insert them again. A failure gives error 102.
    ''' </summary>
    Friend Function mdListaCtaCteBorrar(ByVal cIdentificador As String, ByVal nUserId As String) As Boolean
        Try
            Dim command As New MySqlCommand("DELETE FROM listactacte WHERE identificador = @identificador AND userid = @userid", mdConexion)
            command.Parameters.AddWithValue("@identificador", cIdentificador)
            command.Parameters.AddWithValue("@userid", CInt(nUserId))
            command.ExecuteNonQuery()
            Return True
        Catch ex As Exception
            strUltimoMensajeError = ex.Message
            iultimonumeroerror = 102
            Return False
        End Try
    End Function

    Friend Function mdListaCtaCteBorrarv2(ByVal cIdentificador As String, ByVal nUserId As String, ByVal nEmpresa As String) As Boolean
        Try
            Dim command As New MySqlCommand("DELETE FROM listactacte WHERE identificador = @identificador AND userid = @userid AND empresa = @empresa", mdConexion)
            command.Parameters.AddWithValue("@identificador", cIdentificador)
            command.Parameters.AddWithValue("@userid", CInt(nUserId))
            command.Parameters.AddWithValue("@empresa", CInt(nEmpresa))
            command.ExecuteNonQuery()
            Return True
        Catch ex As Exception
            strUltimoMensajeError = ex.Message
            iultimonumeroerror = 102
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Loads the licence file through Factura.SCActivador, as pami and cfeur do: the first format,
    ''' then the J format. On failure no licence stays loaded.
    ''' </summary>
    Public Function LeerLicencia(ByVal textoRutaArchivoLicencia As String) As Boolean
        Dim bResultado As Boolean = False
        oLicencia = Nothing
        Try
            Dim mispermisos As Factura.SCActivador = New Factura.SCActivador
            If mispermisos.LeerLicencia(textoRutaArchivoLicencia) Then
                oLicencia = mispermisos.licencia
                bResultado = True
            ElseIf mispermisos.LeerLicenciaJ(textoRutaArchivoLicencia) Then
                oLicencia = mispermisos.licencia
                bResultado = True
            Else
                strUltimoMensajeError = mispermisos.UltimoMensajeError
                iultimonumeroerror = mispermisos.UltimoNumeroError
            End If
        Catch ex As Exception
            iultimonumeroerror = 6
            strUltimoMensajeError = ex.Message
        End Try
        Return bResultado
    End Function

End Class
