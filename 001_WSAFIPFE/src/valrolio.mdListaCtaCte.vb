Imports MySql.Data.MySqlClient
Imports System.Security.Cryptography
Imports System.IO
Imports System.Text
Imports System.Net.Mail

Imports QRCoder

Partial Public Class valrolio

    ''' <summary>
    ''' Calls miacceso on one of two NoneService proxies picked by modo: the value 1 picks wvalrolio
    ''' and any other value picks wtestvalrolio. The reply is returned as it comes, and a failed
    ''' call returns the exception message in its place, so callers get a string either way and
    ''' cannot tell the two apart by type.
    ''' </summary>
    Public Function prueba(ByVal iSumando1 As Integer, ByVal iSumando2 As Integer) As String
        Dim strRetorno As String = ""
        ' prueba2 tests modo = 0 the other way round, so both methods agree only for 0 and 1; with
        ' modo = 2, for example, prueba goes to wtestvalrolio while prueba2 goes to wvalrolio.
        If modo = 1 Then
            Dim d As New wvalrolio.NoneService()
            Try
                strRetorno = d.miacceso(iSumando1, iSumando2)
            Catch ex As Exception
                strRetorno = ex.Message()
            End Try
        Else
            Dim d As New wtestvalrolio.NoneService()
            Try
                strRetorno = d.miacceso(iSumando1, iSumando2)
            Catch ex As Exception
                strRetorno = ex.Message()
            End Try
        End If
        Return strRetorno
    End Function
    ''' <summary>
    ''' Declared with no As clause, so it returns Object holding the decrypted string. When
    ''' decryption fails, that string is empty and iultimonumeroerror is 7, as set by
    ''' mddesencriptar.
    ''' </summary>
    Public Function prueba3(ByVal ctexto As String)
        Dim cResultado As String = ""
        cResultado = mddesencriptar(ctexto, claveparte1())
        Return cResultado
    End Function
    ''' <summary>
    ''' Encrypts cdatos with AES in CBC mode and returns the ciphertext as Base64. On any failure it
    ''' returns an empty string with error 7. mddesencriptar reverses it only when given the same
    ''' key text, because both methods derive the key bytes the same way.
    ''' </summary>
    Friend Function mdencriptar(ByVal cdatos As String, ByVal cclave As String) As String
        Dim alg As SymmetricAlgorithm = New AesManaged()
        Dim cclavelocal As String
        Dim cResultado As String = ""
        ' The error state is cleared first, so a caller such as prueba2 can read
        ' iultimonumeroerror right after the call to know whether this call failed.
        iultimonumeroerror = 0
        strUltimoMensajeError = ""

        cclavelocal = cclave.Trim
        ' PadRight only lengthens the key. "abc" becomes "abc" plus thirteen x characters, which
        ' is 16 ASCII bytes and gives AES-128. A trimmed key of 20 characters stays 20 bytes,
        ' which AES does not accept; CreateEncryptor then throws, and the call ends with error 7
        ' and an empty result.
        cclavelocal = cclavelocal.PadRight(16, "x")

        Try
            Dim binarykey As Byte() = System.Text.Encoding.ASCII.GetBytes(cclavelocal)
            alg.Mode = CipherMode.CBC

            ' The same byte array is passed as both key and IV. mddesencriptar does the same, so
            ' the two must be changed together or old ciphertext will no longer decrypt.
            Using encryptor As ICryptoTransform = alg.CreateEncryptor(binarykey, binarykey)
                Using memStream As System.IO.MemoryStream = New System.IO.MemoryStream()
                    Using encStream As System.Security.Cryptography.CryptoStream = New System.Security.Cryptography.CryptoStream(memStream, encryptor, System.Security.Cryptography.CryptoStreamMode.Write)

                        ' Writing with ASCII turns any character outside ASCII into '?', so such
                        ' characters do not come back from mddesencriptar even though it decodes
                        ' as UTF-8.
                        Using sw As StreamWriter = New StreamWriter(encStream, System.Text.Encoding.ASCII)
                            sw.Write(cdatos)
                        End Using

                        ' The array is read only after the StreamWriter's End Using. Disposing the
                        ' writer closes the CryptoStream, which writes the final padded block;
                        ' reading earlier would lose that block.
                        Dim enc1 As String = Convert.ToBase64String(memStream.ToArray())
                        cResultado = enc1

                    End Using
                End Using
            End Using
        Catch ex As Exception
            ' The message is left empty here, so callers that show strUltimoMensajeError after an
            ' encryption failure show nothing.
            iultimonumeroerror = 7
            strUltimoMensajeError = ""
        End Try
        Return cResultado
    End Function
    ''' <summary>
    ''' Decodes the Base64 text, decrypts it with the key derived as in mdencriptar, and reads the
    ''' bytes as UTF-8. It has no As clause and returns Object. Bad Base64, a wrong key or a corrupt
    ''' final block throws inside the Try, giving error 7 with the exception message and an empty
    ''' result.
    ''' </summary>
    Friend Function mddesencriptar(ByVal cdatos As String, ByVal cclave As String)
        Dim cclavelocal As String
        Dim cResultado As String = ""
        iultimonumeroerror = 0
        strUltimoMensajeError = ""
        cclavelocal = cclave.Trim
        cclavelocal = cclavelocal.PadRight(16, "x")


        Try
            Dim alg As SymmetricAlgorithm = New AesManaged()
            Dim cbuffer2 As Byte()
            Dim binarykey As Byte() = System.Text.Encoding.ASCII.GetBytes(cclavelocal)
            alg.Mode = CipherMode.CBC
            cbuffer2 = Convert.FromBase64String(cdatos)
            Using ct As System.Security.Cryptography.ICryptoTransform = alg.CreateDecryptor(binarykey, binarykey)
                Using cStream As System.IO.MemoryStream = New System.IO.MemoryStream()
                    Using ecStreams As System.Security.Cryptography.CryptoStream = New System.Security.Cryptography.CryptoStream(cStream, ct, System.Security.Cryptography.CryptoStreamMode.Write)
                        ' The whole buffer is written in one call. The End Using that follows
                        ' flushes the last block and strips its padding, which is why ToArray is
                        ' called only after that point.
                        ecStreams.Write(cbuffer2, 0, cbuffer2.Length)
                    End Using
                    Dim farray As Byte() = cStream.ToArray()
                    Dim plainText As String = System.Text.Encoding.UTF8.GetString(farray)
                    cResultado = plainText
                End Using
            End Using
        Catch ex As Exception
            iultimonumeroerror = 7
            strUltimoMensajeError = ex.Message
        End Try
        Return cResultado
    End Function
    ''' <summary>
    ''' Returns the MD5 digest of the UTF-8 bytes of cdatos as Base64. The digest is 16 bytes, so
    ''' the result is always 24 characters and ends in "==". There is no Try here, so any exception
    ''' reaches the caller.
    ''' </summary>
    Public Function mdhash(ByVal cdatos As String, ByVal nversion As Integer) As String
        Dim cResultado As String = ""


        Dim ByteSourceText As Byte() = System.Text.Encoding.UTF8.GetBytes(cdatos)
        Dim Md5 = New System.Security.Cryptography.MD5CryptoServiceProvider()
        Dim ByteHash As Byte() = Md5.ComputeHash(ByteSourceText)
        cResultado = Convert.ToBase64String(ByteHash)

        Return cResultado
    End Function
    ''' <summary>
    ''' Encrypts ctexto with the trimmed key and sends the key and ciphertext to abrirconexion3 on
    ''' the proxy chosen by modo. An empty reply becomes "nulo". Any other reply is parsed as a flat
    ''' JSON object, and its "resultadovalor" entry is returned. If nothing is sent, the initial
    ''' "sin respuesta" is replaced by the error text.
    ''' </summary>
    Public Function prueba2(ByVal ctexto As String) As String
        Dim nx As Integer = 0
        Dim clocal As String
        Dim cresp As String
        cresp = "sin respuesta"
        If modo = 0 Then
            Dim dp2 As New wtestvalrolio.NoneService
            clocal = mdencriptar(ctexto, claveparte1.Trim)
            ' This relies on mdencriptar resetting iultimonumeroerror on entry. When encryption
            ' fails, strUltimoMensajeError is empty, so the method returns an empty string.
            If iultimonumeroerror = 0 Then
                cresp = dp2.abrirconexion3(claveparte1.Trim, clocal)
                Dim serializer2 As New System.Web.Script.Serialization.JavaScriptSerializer()
                If cresp = "" Then
                    cresp = "nulo"
                Else
                    ' Nothing here is caught. A reply that is not a JSON object of string values,
                    ' or one without a "resultadovalor" key, throws to the caller.
                    Dim diccionario2 As Dictionary(Of String, String) = serializer2.Deserialize(Of Dictionary(Of String, String))(cresp)
                    cresp = diccionario2("resultadovalor")
                End If
            Else
                cresp = strUltimoMensajeError
            End If
        Else
            Dim dp2 As New wvalrolio.NoneService
            clocal = mdencriptar(ctexto, claveparte1.Trim)
            If iultimonumeroerror = 0 Then
                cresp = dp2.abrirconexion3(claveparte1.Trim, clocal)
                Dim serializer2 As New System.Web.Script.Serialization.JavaScriptSerializer()
                If cresp = "" Then
                    cresp = "nulo"
                Else
                    Dim diccionario2 As Dictionary(Of String, String) = serializer2.Deserialize(Of Dictionary(Of String, String))(cresp)
                    cresp = diccionario2("resultadovalor")
                End If
            Else
                cresp = strUltimoMensajeError
            End If
        End If

        Return cresp
    End Function
    ''' <summary>
    ''' Inserts one row into sms and returns its new id as a string. It returns "0" when the
    ''' connection does not open, when the insert fails (error 102) or when reading the id fails
    ''' (error 103); the last case leaves the row inserted.
    ''' </summary>
    Public Function mdsmsInsertar(ByVal cTexto As String, ByVal cOrigen As String, ByVal cDestino As String, ByVal ntipodestino As Integer) As String
        Dim bExito As Boolean
        Dim cConsulta As String
        Dim cResultado As String = "0"
        bExito = False
        iultimonumeroerror = 0
        strUltimoMensajeError = ""
        Dim adesde As DateTime = DateTime.Now
        If mdAbrirConexion() = True Then

            cConsulta = "INSERT sms (texto, origen, destino, tipodestino) values (@texto,@origen,@destino, @tipodestino)"
            Dim command As MySqlCommand = New MySqlCommand(cConsulta, mdConexion)
            command.Parameters.AddWithValue("@texto", cTexto)
            command.Parameters.AddWithValue("@origen", cOrigen)
            command.Parameters.AddWithValue("@destino", cDestino)
            command.Parameters.AddWithValue("@tipodestino", ntipodestino)

            Try
                command.ExecuteNonQuery()
                bExito = True
            Catch ex As Exception
                strUltimoMensajeError = ex.Message
                iultimonumeroerror = 102
                bExito = False
            End Try

            If bExito = True Then
                Try
                    Dim comand As MySqlCommand
                    ' @@IDENTITY is per session in MySQL. It must run on the same open mdConexion
                    ' as the INSERT and before mdCerrarConexion; on a new connection it would not
                    ' return this row's id.
                    comand = New MySqlCommand("SELECT @@IDENTITY", mdConexion)
                    Dim IDAgregado As Long = comand.ExecuteScalar
                    cResultado = IDAgregado.ToString
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iultimonumeroerror = 103
                    bExito = False
                End Try
            End If
            mdCerrarConexion()
        End If
        Return cResultado
    End Function
    ''' <summary>
    ''' Draws an eight-character code from cazar and stores it split in two: four letters go to
    ''' codigo and four digits to subcodigo. It returns the new vinculo id, or "0" on the same
    ''' failures as mdsmsInsertar. Only when the id is read does strmdvinculovalor1 receive the
    ''' address built from area and code.
    ''' </summary>
    Public Function mdVinculoBreve(ByVal cURL As String, ByVal cArea As String, ByVal cNombre As String, ByVal nAutorizado As Integer, ByVal nTipo As Integer) As String
        Dim bExito As Boolean
        Dim cConsulta As String
        Dim cResultado As String = "0"
        Dim strId As String
        bExito = False
        iultimonumeroerror = 0
        strUltimoMensajeError = ""

        '''''''''''Limpiar codigo
        Dim adesde As DateTime = DateTime.Now
        ' Cleared before any work, so after a failed call strmdvinculovalor1 is empty instead of
        ' keeping the previous call's value.
        strmdvinculovalor1 = ""
        ' cazar always returns four letters followed by four digits. For "kbaw0042", codigo is
        ' "kbaw" and subcodigo is "0042", so both Substring calls stay in range.
        strId = cazar()
        cNombre = cNombre.Trim
        cArea = cArea.Trim
        If mdAbrirConexion() = True Then


            cConsulta = "INSERT vinculo (url, area, codigo, subcodigo, nombre, autorizado) values (@url,@area,@codigo, @subcodigo, @nombre, @autorizado)"
            Dim command As MySqlCommand = New MySqlCommand(cConsulta, mdConexion)
            command.Parameters.AddWithValue("@url", cURL)
            command.Parameters.AddWithValue("@area", cArea)
            command.Parameters.AddWithValue("@codigo", strId.Substring(0, 4))
            command.Parameters.AddWithValue("@subcodigo", strId.Substring(4, 4))
            command.Parameters.AddWithValue("@nombre", cNombre)
            command.Parameters.AddWithValue("@autorizado", nAutorizado)

            Try
                command.ExecuteNonQuery()
                bExito = True
            Catch ex As Exception
                strUltimoMensajeError = ex.Message
                iultimonumeroerror = 102
                bExito = False
            End Try

            If bExito = True Then
                Try
                    Dim comand As MySqlCommand
                    comand = New MySqlCommand("SELECT @@IDENTITY", mdConexion)
                    Dim IDAgregado As Long = comand.ExecuteScalar
                    cResultado = IDAgregado.ToString
                    ' The trimmed cArea is used here, the same value that was stored in the row.
                    strmdvinculovalor1 = "www.enlacesbreves.example/" & cArea & "/" & strId.Substring(0, 4) & "/" & strId.Substring(4, 4)
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iultimonumeroerror = 103
                    bExito = False
                End Try
            End If
            mdCerrarConexion()
        End If
        Return cResultado
    End Function
    ''' <summary>
    ''' Builds a code of four lowercase letters from cadena followed by a number from 0 to 9999
    ''' padded to four digits. The letters are redrawn as a group until they form none of the words
    ''' in palabras.
    ''' </summary>
    Public Function cazar() As String
        Dim cadena As String
        Dim cadenaok As String
        Dim Aleat2 As System.Random
        Dim Aleat3 As System.Random
        Dim indice2, indice3, indice4, indice5 As Integer
        Dim palabras As String()
        Dim iNumeroRandom As Integer

        ' The comparison against this list is exact and ordinal, and both the list and cadena are
        ' lowercase, so each entry must be written in lowercase to take effect.
        palabras = New String() {"puta", "loca", "teta", "puto", "culo", "roto", "pija", "tota", "orto",
                    "rota", "chot", "culi", "seno", "pene", "bich", "fuck", "bola", "bulo", "orto", "cula", "coge", "cogi",
                   "caca", "caga", "cago", "cage", "coja", "rata", "sexo", "sexa", "paja", "pedo", "peda", "pito", "cola",
                   "orta", "mier", "anal", "anos", "coje", "coji", "porn", "asex"}

        ' The alphabet holds 23 characters, so each letter index falls in 0 to 22. That gives 23^4
        ' = 279,841 letter groups, each combined with 10,000 numbers.
        cadena = "abcdefghijklmnopqrsutwz"
        ' Each Random is seeded from a new Guid's hash instead of the clock. Calls made in quick
        ' succession therefore do not repeat the same sequence.
        Aleat2 = New Random(Guid.NewGuid().GetHashCode())
        ' The upper bound of Next is exclusive, so the number ranges from 0 to 9999 and always
        ' fits in four digits.
        iNumeroRandom = Aleat2.Next(0, 10000)

        Aleat3 = New Random(Guid.NewGuid().GetHashCode())
        indice2 = Aleat3.Next(0, cadena.Length)
        indice3 = Aleat3.Next(0, cadena.Length)
        indice4 = Aleat3.Next(0, cadena.Length)
        indice5 = Aleat3.Next(0, cadena.Length)


        cadenaok = ""
        ' The loop ends on the first group that is not in palabras. A rejected group clears
        ' cadenaok, which forces another pass with four new indexes.
        While cadenaok = ""
            cadenaok = cadena.Substring(indice2, 1) & cadena.Substring(indice3, 1) & cadena.Substring(indice4, 1) & cadena.Substring(indice5, 1)
            If Array.IndexOf(palabras, cadenaok) >= 0 Then
                cadenaok = ""
                indice2 = Aleat3.Next(0, cadena.Length)
                indice3 = Aleat3.Next(0, cadena.Length)
                indice4 = Aleat3.Next(0, cadena.Length)
                indice5 = Aleat3.Next(0, cadena.Length)
            End If
        End While
        ' PadLeft fills with zeros on the left: 42 becomes "0042" and 7 becomes "0007", so the
        ' result is always eight characters.
        Return cadenaok & iNumeroRandom.ToString.PadLeft(4, "0")
    End Function
    ''' <summary>
    ''' Reads the row of smsaenviar whose id is cid and returns the column named by ccampo as text.
    ''' It returns an empty string when the connection fails, no row matches or a read fails (error
    ''' 102).
    ''' </summary>
    Public Function mdsmsConsultar(ByVal cid As String, ByVal ccampo As String) As String
        iultimonumeroerror = ""
        strUltimoMensajeError = ""
        strmdResultado = ""
        Dim lnComplete As Boolean = False
        If mdAbrirConexion() = True Then
            Try
                Dim strConsulta As String
                strConsulta = "select smsaenviar.* from smsaenviar where smsaenviar.id = @id"
                Dim commandMB As MySqlCommand = New MySqlCommand(strConsulta, mdConexion)
                ' CInt runs inside the Try, so a cid that is not numeric ends as error 102 with an
                ' empty result.
                commandMB.Parameters.AddWithValue("@id", CInt(cid))
                Dim readerArt As MySqlDataReader = commandMB.ExecuteReader
                If readerArt.Read() Then
                    Select Case ccampo
                        ' The match is case-sensitive. "estado" is read as Int16 and converted to
                        ' text, while "Estado" or any other name goes through GetString on that
                        ' column.
                        Case "estado".ToLower
                            strmdResultado = strmdResultado & readerArt.GetInt16("estado").ToString
                        Case Else
                            strmdResultado = strmdResultado & readerArt.GetString(ccampo)
                    End Select
                    lnComplete = True
                End If
                readerArt.Close()
            Catch ex As Exception
                strUltimoMensajeError = ex.Message
                iultimonumeroerror = 102
            End Try
            mdCerrarConexion()
        End If
        Return strmdResultado
    End Function
    ''' <summary>
    ''' Sets estado on the sms row whose id is cid. It returns True once the UPDATE runs, even if no
    ''' row matched, because the affected count is not checked. A failed connection returns False
    ''' with error 101, and a bad cid or a failed command returns False with error 102.
    ''' </summary>
    Public Function mdsmsActualizar(ByVal cid As String, ByVal nnuevoestado As Integer) As Boolean
        Dim bExito As Boolean
        Dim cQuery As String
        bExito = False
        iultimonumeroerror = 0
        strUltimoMensajeError = ""
        If mdAbrirConexion() = True Then
            cQuery = "UPDATE sms SET estado = @estado where id = @id"
            Try
                Dim command As MySqlCommand = New MySqlCommand(cQuery, mdConexion)
                command.Parameters.AddWithValue("@estado", nnuevoestado)
                command.Parameters.AddWithValue("@id", CInt(cid))
                command.ExecuteNonQuery()
                bExito = True
            Catch ex As Exception
                strUltimoMensajeError = ex.Message
                iultimonumeroerror = 102
                bExito = False
            End Try
            mdCerrarConexion()
        End If
        Return bExito
    End Function
    ''' <summary>
    ''' Adds one line to listactacte. Dates arrive as eight digits in the form yyyyMMdd; an empty or
    ''' Nothing string (in VB, Nothing = "" is True) becomes DateTime.Now with its time of day,
    ''' while a parsed date has a time of midnight.
    ''' </summary>
    Public Function mdListaCtaCteInsertar(ByVal cIdentificador As String, ByVal nUserId As String, ByVal dFecha As String, ByVal dFechaOrigen As String,
                                          ByVal cComprobante As String, ByVal cReferencia As String, ByVal cDetalle As String, ByVal mTotal As String) As Boolean
        Dim bExito As Boolean
        Dim cConsulta As String
        Dim dFechaLocal As DateTime
        Dim dFechaOrigenLocal As DateTime
        bExito = False
        iultimonumeroerror = 0
        strUltimoMensajeError = ""


        If dFecha = "" Then
            dFechaLocal = DateTime.Now
        Else
            ' ParseExact runs before the connection opens and outside any Try, so a badly formed
            ' date throws to the caller instead of setting an error number.
            dFechaLocal = DateTime.ParseExact(dFecha, "yyyyMMdd", Nothing)
        End If

        If dFechaOrigen = "" Then
            dFechaOrigenLocal = DateTime.Now
        Else
            dFechaOrigenLocal = DateTime.ParseExact(dFechaOrigen, "yyyyMMdd", Nothing)
        End If


        If mdAbrirConexion() = True Then
            cConsulta = "INSERT listactacte (identificador, userid, fecha, fecha2, comprobante, referencia, detalle, total) values (@identificador,@userid,@fecha, @fecha2, @comprobante, @referencia,@detalle,@total)"
            Try
                Dim command As MySqlCommand = New MySqlCommand(cConsulta, mdConexion)
                command.Parameters.AddWithValue("@identificador", cIdentificador)
                ' CInt and CDbl run inside the Try, so a user id or total that cannot be converted
                ' ends as error 102. CDbl reads mTotal with the current culture's decimal
                ' separator.
                command.Parameters.AddWithValue("@userid", CInt(nUserId))
                command.Parameters.AddWithValue("@fecha", dFechaLocal)
                command.Parameters.AddWithValue("@fecha2", dFechaOrigenLocal)
                command.Parameters.AddWithValue("@comprobante", cComprobante)
                command.Parameters.AddWithValue("@referencia", cReferencia)
                command.Parameters.AddWithValue("@detalle", cDetalle)
                command.Parameters.AddWithValue("@total", CDbl(mTotal))

                command.ExecuteNonQuery()
                bExito = True
            Catch ex As Exception
                strUltimoMensajeError = ex.Message
                iultimonumeroerror = 102
                bExito = False
            End Try
            mdCerrarConexion()
        End If
        Return bExito
    End Function
    ''' <summary>
    ''' Same as mdListaCtaCteInsertar, with the empresa column added; nEmpresa must also convert
    ''' with CInt or the call ends as error 102.
    ''' </summary>
    Public Function mdListaCtaCteInsertarv2(ByVal cIdentificador As String, ByVal nUserId As String, ByVal dFecha As String, ByVal dFechaOrigen As String,
                                          ByVal cComprobante As String, ByVal cReferencia As String, ByVal cDetalle As String, ByVal mTotal As String, ByVal nEmpresa As String) As Boolean
        Dim bExito As Boolean
        Dim cConsulta As String
        Dim dFechaLocal As DateTime
        Dim dFechaOrigenLocal As DateTime
        bExito = False
        iultimonumeroerror = 0
        strUltimoMensajeError = ""


        If dFecha = "" Then
            dFechaLocal = DateTime.Now
        Else
            dFechaLocal = DateTime.ParseExact(dFecha, "yyyyMMdd", Nothing)
        End If

        If dFechaOrigen = "" Then
            dFechaOrigenLocal = DateTime.Now
        Else
            dFechaOrigenLocal = DateTime.ParseExact(dFechaOrigen, "yyyyMMdd", Nothing)
        End If


        If mdAbrirConexion() = True Then
            cConsulta = "INSERT listactacte (identificador, userid, fecha, fecha2, comprobante, referencia, detalle, total, empresa) values (@identificador,@userid,@fecha, @fecha2, @comprobante, @referencia,@detalle,@total,@empresa)"
            Try
                Dim command As MySqlCommand = New MySqlCommand(cConsulta, mdConexion)
                command.Parameters.AddWithValue("@identificador", cIdentificador)
                command.Parameters.AddWithValue("@userid", CInt(nUserId))
                command.Parameters.AddWithValue("@fecha", dFechaLocal)
                command.Parameters.AddWithValue("@fecha2", dFechaOrigenLocal)
                command.Parameters.AddWithValue("@comprobante", cComprobante)
                command.Parameters.AddWithValue("@referencia", cReferencia)
                command.Parameters.AddWithValue("@detalle", cDetalle)
                command.Parameters.AddWithValue("@total", CDbl(mTotal))
                command.Parameters.AddWithValue("@empresa", CInt(nEmpresa))

                command.ExecuteNonQuery()
                bExito = True
            Catch ex As Exception
                strUltimoMensajeError = ex.Message
                iultimonumeroerror = 102
                bExito = False
            End Try
            mdCerrarConexion()
        End If
        Return bExito
    End Function
    ''' <summary>
    ''' Reads the whole file at cFile and stores it as Base64 text in a new archivo row for the
    ''' user, identifier and company. The Base64 text is 4/3 the file's size, so a 3000-byte file is
    ''' stored as 4000 characters.
    ''' </summary>
    Public Function mdListaCtaCteInsertarArchivo(ByVal cIdentificador As String, ByVal nUserId As String, ByVal nEmpresa As String, ByVal nTipo As Integer,
                                                 ByVal cFile As String) As Boolean
        Dim bExito As Boolean
        Dim cConsulta As String

        Dim newarchivo() As Byte = New Byte(0) {}
        bExito = False
        iultimonumeroerror = 0
        strUltimoMensajeError = ""

        Try
            'levantar el stream
            Dim fs As FileStream = New FileStream(cFile, FileMode.Open, FileAccess.Read)
            Dim br As BinaryReader = New BinaryReader(fs)
            'levantar el buffer
            newarchivo = New Byte(CInt(fs.Length) - 1) {}
            br.Read(newarchivo, 0, CInt(fs.Length))
            fs.Close()
            bExito = True
        Catch ex As Exception
            strUltimoMensajeError = ex.Message
            iultimonumeroerror = 102
            bExito = False
        End Try

        ' The insert runs only when both the file read and the connection succeeded. If the read
        ' failed, the method returns False with the read's error 102.
        If bExito And mdAbrirConexion() = True Then
            cConsulta = "INSERT archivo (userid, identificador, empresa, archivo) values (@userid,@identificador,@empresa,@archivo)"
            Try
                Dim command As MySqlCommand = New MySqlCommand(cConsulta, mdConexion)
                command.Parameters.AddWithValue("@identificador", cIdentificador)
                command.Parameters.AddWithValue("@userid", CInt(nUserId))
                command.Parameters.AddWithValue("@empresa", CInt(nEmpresa))
                command.Parameters.AddWithValue("@archivo", Convert.ToBase64String(newarchivo))

                command.ExecuteNonQuery()
                bExito = True
            Catch ex As Exception
                strUltimoMensajeError = ex.Message
                iultimonumeroerror = 102
                bExito = False
            End Try
            mdCerrarConexion()
        End If
        Return bExito
    End Function
    ''' <summary>
    ''' Replaces the lines for one identifier and user. It deletes every listactacte row for that
    ''' pair and then inserts the single new line, so after success the pair has just that line. The
    ''' dates follow the same rules as mdListaCtaCteInsertar and are parsed before the connection
    ''' opens.
    ''' </summary>
    Public Function mdListaCtaCteActualizar(ByVal cIdentificador As String, ByVal nUserId As String, ByVal dFecha As String, ByVal dFechaOrigen As String,
                                          ByVal cComprobante As String, ByVal cReferencia As String, ByVal cDetalle As String, ByVal mTotal As String) As Boolean
        Dim bExito As Boolean
        Dim cConsulta As String
        Dim dFechaLocal As DateTime
        Dim dFechaOrigenLocal As DateTime
        bExito = False
        iultimonumeroerror = 0
        strUltimoMensajeError = ""


        If dFecha = "" Then
            dFechaLocal = DateTime.Now
        Else
            dFechaLocal = DateTime.ParseExact(dFecha, "yyyyMMdd", Nothing)
        End If

        If dFechaOrigen = "" Then
            dFechaOrigenLocal = DateTime.Now
        Else
            dFechaOrigenLocal = DateTime.ParseExact(dFechaOrigen, "yyyyMMdd", Nothing)
        End If


        If mdAbrirConexion() = True Then
            ' The delete and the insert are one transaction: closing the connection without
            ' the commit rolls the delete back, so a failed insert keeps the old lines.
            Dim transaccion As MySqlTransaction = mdConexion.BeginTransaction()
            ' mdListaCtaCteBorrar uses the already open mdConexion and does not close it, which is
            ' why it must come after the connection opens and before the insert. If it fails, the
            ' insert is skipped and its error 102 is returned with False.
            If mdListaCtaCteBorrar(cIdentificador, nUserId) Then
                cConsulta = "INSERT listactacte (identificador, userid, fecha, fecha2, comprobante, referencia, detalle, total) values (@identificador,@userid,@fecha, @fecha2, @comprobante, @referencia,@detalle,@total)"
                Try
                    Dim command As MySqlCommand = New MySqlCommand(cConsulta, mdConexion)
                    command.Parameters.AddWithValue("@identificador", cIdentificador)
                    command.Parameters.AddWithValue("@userid", CInt(nUserId))
                    command.Parameters.AddWithValue("@fecha", dFechaLocal)
                    command.Parameters.AddWithValue("@fecha2", dFechaOrigenLocal)
                    command.Parameters.AddWithValue("@comprobante", cComprobante)
                    command.Parameters.AddWithValue("@referencia", cReferencia)
                    command.Parameters.AddWithValue("@detalle", cDetalle)
                    command.Parameters.AddWithValue("@total", CDbl(mTotal))

                    command.ExecuteNonQuery()
                    ' A bad nUserId has already failed in mdListaCtaCteBorrar, but a bad mTotal
                    ' fails here after the delete. In both cases the call ends without reaching
                    ' Commit.
                    transaccion.Commit()
                    bExito = True
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iultimonumeroerror = 102
                    bExito = False
                End Try
            End If
            mdCerrarConexion()
        End If
        Return bExito
    End Function
    ''' <summary>
    ''' Same replacement as mdListaCtaCteActualizar, limited to one company. mdListaCtaCteBorrarv2
    ''' deletes only the rows matching identifier, user and empresa, and the new line is inserted
    ''' with that empresa, so lines of the same identifier and user under other companies are kept.
    ''' </summary>
    Public Function mdListaCtaCteActualizarv2(ByVal cIdentificador As String, ByVal nUserId As String, ByVal dFecha As String, ByVal dFechaOrigen As String,
                                          ByVal cComprobante As String, ByVal cReferencia As String, ByVal cDetalle As String, ByVal mTotal As String, ByVal nEmpresa As String) As Boolean
        Dim bExito As Boolean
        Dim cConsulta As String
        Dim dFechaLocal As DateTime
        Dim dFechaOrigenLocal As DateTime
        bExito = False
        iultimonumeroerror = 0
        strUltimoMensajeError = ""

        If dFecha = "" Then
            dFechaLocal = DateTime.Now
        Else
            dFechaLocal = DateTime.ParseExact(dFecha, "yyyyMMdd", Nothing)
        End If

        If dFechaOrigen = "" Then
            dFechaOrigenLocal = DateTime.Now
        Else
            dFechaOrigenLocal = DateTime.ParseExact(dFechaOrigen, "yyyyMMdd", Nothing)
        End If


        If mdAbrirConexion() = True Then
            ' The delete and the insert are one transaction: closing the connection without
            ' the commit rolls the delete back, so a failed insert keeps the old lines.
            Dim transaccion As MySqlTransaction = mdConexion.BeginTransaction()
            If mdListaCtaCteBorrarv2(cIdentificador, nUserId, nEmpresa) Then
                cConsulta = "INSERT listactacte (identificador, userid, fecha, fecha2, comprobante, referencia, detalle, total, empresa) values (@identificador,@userid,@fecha, @fecha2, @comprobante, @referencia,@detalle,@total,@empresa)"
                Try
                    Dim command As MySqlCommand = New MySqlCommand(cConsulta, mdConexion)
                    command.Parameters.AddWithValue("@identificador", cIdentificador)
                    command.Parameters.AddWithValue("@userid", CInt(nUserId))
                    command.Parameters.AddWithValue("@fecha", dFechaLocal)
                    command.Parameters.AddWithValue("@fecha2", dFechaOrigenLocal)
                    command.Parameters.AddWithValue("@comprobante", cComprobante)
                    command.Parameters.AddWithValue("@referencia", cReferencia)
                    command.Parameters.AddWithValue("@detalle", cDetalle)
                    command.Parameters.AddWithValue("@total", CDbl(mTotal))
                    command.Parameters.AddWithValue("@empresa", CInt(nEmpresa))

                    command.ExecuteNonQuery()
                    transaccion.Commit()
                    bExito = True
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iultimonumeroerror = 102
                    bExito = False
                End Try
            End If
            mdCerrarConexion()
        End If
        Return bExito
    End Function


End Class
