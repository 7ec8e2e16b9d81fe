Imports WSAFIPFEC
Imports System.Xml
Imports System.Web.Services.Protocols
Imports System.IO
Imports System.Text
Imports System.Xml.Serialization


Partial Public Class Factura

    ''' <summary>
    ''' Marks a web-service proxy method so that the SOAP framework runs GetRawResponseSoapExtension
    ''' on its messages; AttributeUsage limits the attribute to methods.
    ''' </summary>
    <AttributeUsage(AttributeTargets.Method)> _
    Public Class GetRawResponseSoapExtensionAttribute
        Inherits SoapExtensionAttribute

        ''' <summary>
        ''' Backing value for Priority; it stays 0 until the framework or a caller sets it.
        ''' </summary>
        Private myPriority As Int32

        Public Sub New()
            MyBase.New()
        End Sub

        Public Sub f()

        End Sub

        ''' <summary>
        ''' The SOAP framework reads this type to know which extension class to create for each call
        ''' of a method that carries the attribute.
        ''' </summary>
        Public Overrides ReadOnly Property ExtensionType() As Type
            Get
                Return GetType(GetRawResponseSoapExtension)
            End Get
        End Property

        ''' <summary>
        ''' Priority orders this extension among the other extensions on the same method; here the
        ''' value is only stored and returned.
        ''' </summary>
        Public Overrides Property Priority() As Int32
            Get
                Return myPriority
            End Get
            Set(ByVal Value As Int32)
                myPriority = Value
            End Set
        End Property
    End Class

    Partial Public Class GetRawResponseSoapExtension
        Inherits SoapExtension

        ''' <summary>
        ''' Swaps the message stream that the SOAP pipeline sees. The flags are tested in order and
        ''' the first true one wins. Each response branch reads the whole incoming stream into a
        ''' string, may keep it and write it to disk, and returns a fresh MemoryStream holding the
        ''' same text as UTF-8, so later readers start at position 0 of a copy. When no response
        ''' flag is set, either the intervenido branch runs or the stream is returned unchanged.
        ''' </summary>
        Public Overrides Function ChainStream(ByVal Stream As System.IO.Stream) As System.IO.Stream
            Dim archivo As String = ""
            ' Reset on every call, so the flag is True only after a call in which the etapa 0
            ' branch below replaced the stream.
            IntervenidoYRecibido = False

            If IsResponseSRI Then

                ' Primero grabo el response a disco
                Dim cs As New IO.StreamReader(Stream)
                Dim xml As String
                ' ReadToEnd consumes the incoming stream, which then can't be read again; that is
                ' why a new stream must be returned below.
                xml = cs.ReadToEnd

                Try
                    ' The raw text goes to the caller object before the disk write, so it is kept
                    ' even when no file is configured; an exception here is only recorded in
                    ' miOrigen and processing continues.
                    sriLLamador.ultimoxmlrecibido = xml
                Catch ex As Exception

                    miOrigen = "chainstream error 3 " & ex.Message
                End Try

                ' The target path is looked up by the current method name, so each method can log
                ' to its own file.
                archivo = ListaMetodos.Item(cmetodo)

                ' In VB a Nothing string compares equal to "", so both an empty path and a missing
                ' path skip the write.
                If archivo <> "" Then
                    Try
                        ' WriteAllText overwrites any earlier file, so only the last response for
                        ' that method is kept; a failure is only noted in miOrigen, and the
                        ' response still reaches the caller.
                        System.IO.File.WriteAllText(archivo, xml)
                    Catch ex As Exception
                        miOrigen = "error archivo" & ex.Message
                    End Try
                End If

                ' GetBytes emits no byte-order mark, so the replacement stream holds only the text
                ' that ReadToEnd decoded.
                Dim cx As Byte() = System.Text.Encoding.UTF8.GetBytes(xml)
                Dim flujoRespuesta As New System.IO.MemoryStream(cx)
                Return flujoRespuesta

            End If

            ' Same sequence as the branch above, but the text is stored on sriTestLLamador.
            If IsResponseSRITest Then


                ' Primero grabo el response a disco
                Dim cs As New IO.StreamReader(Stream)
                Dim xml As String
                xml = cs.ReadToEnd

                Try
                    sriTestLLamador.ultimoxmlrecibido = xml
                Catch ex As Exception
                    miOrigen = "chainstream error 3 " & ex.Message
                End Try

                archivo = ListaMetodos.Item(cmetodo)
                If archivo <> "" Then


                    Try
                        System.IO.File.WriteAllText(archivo, xml)
                    Catch ex As Exception
                        miOrigen = "error archivo" & ex.Message
                    End Try
                End If

                Dim cx As Byte() = System.Text.Encoding.UTF8.GetBytes(xml)
                Dim flujoRespuesta As New System.IO.MemoryStream(cx)
                Return flujoRespuesta

            End If

            ' Same sequence again, storing the text on cpeTestLLamador.
            If IsResponseCPETest Then
                ' Primero grabo el response a disco
                Dim cs As New IO.StreamReader(Stream)
                Dim xml As String
                xml = cs.ReadToEnd

                Try
                    cpeTestLLamador.ultimoxmlrecibido = xml
                Catch ex As Exception
                    miOrigen = "chainstream error 3 " & ex.Message
                End Try


                archivo = ListaMetodos.Item(cmetodo)
                If archivo <> "" Then


                    Try
                        System.IO.File.WriteAllText(archivo, xml)
                    Catch ex As Exception
                        miOrigen = "error archivo" & ex.Message
                    End Try
                End If


                Dim cx As Byte() = System.Text.Encoding.UTF8.GetBytes(xml)
                Dim flujoRespuesta As New System.IO.MemoryStream(cx)
                Return flujoRespuesta

            End If

            ' Same sequence, storing the text on cpe2TestLLamador.
            If IsResponseCPE2Test Then
                ' Primero grabo el response a disco
                Dim cs As New IO.StreamReader(Stream)
                Dim xml As String
                xml = cs.ReadToEnd

                Try
                    cpe2TestLLamador.ultimoxmlrecibido = xml
                Catch ex As Exception
                    miOrigen = "chainstream error 3 " & ex.Message
                End Try

                archivo = ListaMetodos.Item(cmetodo)
                If archivo <> "" Then


                    Try
                        System.IO.File.WriteAllText(archivo, xml)
                    Catch ex As Exception
                        miOrigen = "error archivo" & ex.Message
                    End Try
                End If


                Dim cx As Byte() = System.Text.Encoding.UTF8.GetBytes(xml)
                Dim flujoRespuesta As New System.IO.MemoryStream(cx)
                Return flujoRespuesta

            End If


            ' Same sequence, storing the text on cpeLLamador.
            If IsResponseCPE Then


                ' Primero grabo el response a disco
                Dim cs As New IO.StreamReader(Stream)
                Dim xml As String
                xml = cs.ReadToEnd

                Try
                    cpeLLamador.ultimoxmlrecibido = xml
                Catch ex As Exception
                    miOrigen = "chainstream error 3 " & ex.Message
                End Try

                archivo = ListaMetodos.Item(cmetodo)
                If archivo <> "" Then


                    Try
                        System.IO.File.WriteAllText(archivo, xml)
                    Catch ex As Exception
                        miOrigen = "error archivo" & ex.Message
                    End Try
                End If

                Dim cx As Byte() = System.Text.Encoding.UTF8.GetBytes(xml)
                Dim flujoRespuesta As New System.IO.MemoryStream(cx)
                Return flujoRespuesta

            End If

            ' Same sequence, storing the text on cpe2LLamador.
            If IsResponseCPE2 Then


                ' Primero grabo el response a disco
                Dim cs As New IO.StreamReader(Stream)
                Dim xml As String
                xml = cs.ReadToEnd

                Try
                    cpe2LLamador.ultimoxmlrecibido = xml
                Catch ex As Exception
                    miOrigen = "chainstream error 3 " & ex.Message
                End Try

                archivo = ListaMetodos.Item(cmetodo)
                If archivo <> "" Then


                    Try
                        System.IO.File.WriteAllText(archivo, xml)
                    Catch ex As Exception
                        miOrigen = "error archivo" & ex.Message
                    End Try
                End If

                Dim cx As Byte() = System.Text.Encoding.UTF8.GetBytes(xml)
                Dim flujoRespuesta As New System.IO.MemoryStream(cx)
                Return flujoRespuesta

            End If
            ' Only re-buffers the response; for this flag nothing is stored on a caller object and
            ' nothing is written to disk.
            If IsResponseRAzucarTest Then
                ' Primero grabo el response a disco
                Dim cs As New IO.StreamReader(Stream)
                Dim xml As String
                xml = cs.ReadToEnd

                Dim cx As Byte() = System.Text.Encoding.UTF8.GetBytes(xml)
                Dim flujoRespuesta As New System.IO.MemoryStream(cx)
                Return flujoRespuesta

            End If

            If IsResponseGeneral Then

                Dim cs As New IO.StreamReader(Stream)
                Dim xml As String
                xml = cs.ReadToEnd

                archivo = ListaMetodos.Item("TODOS")

                If archivo <> "" Then
                    Try
                        System.IO.File.WriteAllText(archivo, xml)
                    Catch ex As Exception
                        miOrigen = "error archivo" & ex.Message
                    End Try
                End If

                If archivo <> "" Then
                    Try
                        ' A companion file, named by appending "2" to the same path, records which
                        ' method and service produced the response; for example resp.xml gets
                        ' resp.xml2 beside it.
                        System.IO.File.WriteAllText(archivo & "2", "metodo: " & cmetodo & " servicio: " & cclase)

                    Catch ex As Exception
                        miOrigen = "error archivo2" & ex.Message
                    End Try
                End If

                Dim cx As Byte() = System.Text.Encoding.UTF8.GetBytes(xml)
                Dim flujoRespuesta As New System.IO.MemoryStream(cx)
                Return flujoRespuesta

            End If

            ' Reached only when no response flag matched; intervenido is cleared first, so the
            ' interception applies to a single call.
            If intervenido Then
                intervenido = False
                ' When etapa is not 0, the flag is still cleared and the original stream falls
                ' through unchanged.
                If etapa = 0 Then
                    isRquest = False

                    'Este objeto request va a ser enviado al servidor.
                    'Revisar este objeto por propiedades adicionales del request
                    'del WebService que está siendo llamado.

                    savedstream = Stream
                    ' The original stream is kept in savedstream and an empty MemoryStream is
                    ' handed back, so whatever the pipeline writes next lands in chainedstream
                    ' instead of the original.
                    chainedstream = New System.IO.MemoryStream

                    intervenido = False
                    IntervenidoYRecibido = True
                    Return chainedstream

                End If
            End If
            ' Nothing matched, so the pipeline keeps the stream it passed in.
            Return Stream
        End Function

    End Class


    Partial Public Class SCActivador
        ''' <summary>
        ''' Holds the connection settings decoded by TestConexion; ConectarPermisos and activar read
        ''' Mail, PassWord, Documento and Hoja from it, so they depend on TestConexion having
        ''' succeeded first.
        ''' </summary>
        Private oConexion As SCConexion
        Private oPermisos As SCPermisos
        ''' <summary>
        ''' Each public method clears these two fields on entry and fills them on failure; callers
        ''' read them through UltimoNumeroError and UltimoMensajeError.
        ''' </summary>
        Private iUltimoNumeroError As Integer
        Private strUltimoMensajeError As String
        ''' <summary>
        ''' Stays empty until TestConexion succeeds; ConectarPermisos treats an empty value as a
        ''' sign that the test never ran.
        ''' </summary>
        Private strMail As String
        ''' <summary>
        ''' Filled by LeerLicencia or LeerLicenciaJ.
        ''' </summary>
        Private oLicencia As SClicencia
        Private oLicenciaJava As SCLicenciaJava

        Public ReadOnly Property licencia() As SClicencia
            Get
                licencia = oLicencia
            End Get
        End Property
        Public ReadOnly Property licenciajava() As SCLicenciaJava
            Get
                licenciajava = oLicenciaJava
            End Get
        End Property

        Public ReadOnly Property Mail() As String
            Get
                Mail = strMail
            End Get
        End Property

        Public ReadOnly Property Permisos() As SCPermisos
            Get
                Permisos = oPermisos
            End Get
        End Property

        Public ReadOnly Property UltimoMensajeError() As String
            Get
                UltimoMensajeError = strUltimoMensajeError
            End Get
        End Property

        Public ReadOnly Property UltimoNumeroError() As Integer
            Get
                UltimoNumeroError = iUltimoNumeroError
            End Get
        End Property

        Public ReadOnly Property Conexion() As SCConexion
            Get
                Conexion = oConexion
            End Get
        End Property

        ''' <summary>
        ''' Always returns True; this method makes no connection.
        ''' </summary>
        Public Function conectar() As Boolean
            Dim bResultado As Boolean = True
            conectar = bResultado
        End Function

        ''' <summary>
        ''' First step of the activation sequence. It opens the "Acceso" document with the given
        ''' credentials, reads cell (2,1) of the "test" sheet, unpacks that text with SCSeguridad
        ''' and deserializes it as SCConexion. The error code shows which stage failed: 2 for the
        ''' document, 3 for the sheet, 4 for the cell range, 22 for unpacking or deserializing.
        ''' </summary>
        Public Function TestConexion(ByVal strMail As String, ByVal strPassWord As String) As Boolean

            iUltimoNumeroError = 0
            strUltimoMensajeError = ""

            Dim oGoogle As New SCGoogle
            Dim bResultado As Boolean = False
            ' Cleared before the attempt, so a failed test leaves Mail empty and ConectarPermisos
            ' will then refuse to run.
            Me.strMail = ""


            If oGoogle.Conectar(strMail, strPassWord, "Acceso") Then

                If oGoogle.ConectarHoja("test") Then
                    If oGoogle.conectarCelda(1, 1, 1, 2) Then

                        Dim strTexto As String = oGoogle.CeldaValue(2, 1)
                        Try

                            Dim oSeg As New SCSeguridad
                            Dim strDatos As String

                            strDatos = oSeg.DesEmpaquetarString(strTexto)

                            Dim oXmlZ As XmlSerializer = New XmlSerializer(GetType(SCConexion))
                            ' ASCIIEncoding turns every non-ASCII character into "?", so the
                            ' unpacked text must be plain ASCII for the deserializer to see the
                            ' same XML.
                            Dim oASCII_EncodingZ As ASCIIEncoding = New ASCIIEncoding
                            Dim oByteArrayZ As Byte() = oASCII_EncodingZ.GetBytes(strDatos)
                            Dim oMemoryStreamZ As MemoryStream = New MemoryStream(oByteArrayZ)

                            oConexion = CType(oXmlZ.Deserialize(oMemoryStreamZ), SCConexion)

                            Me.strMail = strMail.Replace("@", ".")
                            bResultado = True

                        Catch ex As Exception
                            iUltimoNumeroError = 22
                            strUltimoMensajeError = ex.Message
                        End Try
                    Else
                        iUltimoNumeroError = 4
                        strUltimoMensajeError = oGoogle.UltimoMensajeError
                    End If

                Else
                    iUltimoNumeroError = 3
                    strUltimoMensajeError = oGoogle.UltimoMensajeError
                End If

            Else
                iUltimoNumeroError = 2
                strUltimoMensajeError = oGoogle.UltimoMensajeError
            End If
            TestConexion = bResultado

        End Function

        ''' <summary>
        ''' Second step. Using the account from the decoded Conexion, it opens the sheet named in
        ''' Conexion.Hoja and looks up the row whose codigo equals the stored mail form. Exactly one
        ''' match is required; zero or several matches give "sin codigo de acceso". Every failure
        ''' after the Mail check is reported as error 10 with the underlying message.
        ''' </summary>
        Public Function ConectarPermisos() As Boolean

            iUltimoNumeroError = 0
            strUltimoMensajeError = ""

            Dim oGoogle As New SCGoogle
            Dim bResultado As Boolean = False

            Dim strError As String = ""

            ' Mail is set only after TestConexion has deserialized oConexion, so an empty Mail
            ' means the Conexion values below are not ready.
            If Me.Mail = "" Then
                iUltimoNumeroError = 100
                strUltimoMensajeError = "no se ejecutó el test de conexión"
            Else

                ' Uses the account stored in the decoded SCConexion, not the credentials passed to
                ' TestConexion.
                If oGoogle.Conectar(Me.Conexion.Mail, Me.Conexion.PassWord, Me.Conexion.Documento) Then

                    If oGoogle.ConectarHoja(Me.Conexion.Hoja) Then

                        ' strMail here is the field, that is, the dotted form set by TestConexion.
                        If oGoogle.conectarConsulta("codigo=" & strMail.Trim) Then

                            If oGoogle.CeldaCountConsulta(True) = 1 Then

                                ' Columns 1 to 6 of the single row map in order to Codigo, Valor,
                                ' Hasta, Fecha, Limite and Usado; activar and DescargarLicencia
                                ' read these values later.
                                oPermisos = New SCPermisos
                                oPermisos.Codigo = oGoogle.CeldaValueconsulta(1, 1)
                                oPermisos.Valor = oGoogle.CeldaValueconsulta(1, 2)
                                oPermisos.Hasta = oGoogle.CeldaValueconsulta(1, 3)
                                oPermisos.Fecha = oGoogle.CeldaValueconsulta(1, 4)
                                oPermisos.Limite = oGoogle.CeldaValueconsulta(1, 5)
                                oPermisos.Usado = oGoogle.CeldaValueconsulta(1, 6)
                                bResultado = True

                            Else
                                strError = "sin codigo de acceso"
                            End If
                        Else
                            strError = oGoogle.UltimoMensajeError
                        End If
                    Else
                        strError = oGoogle.UltimoMensajeError
                    End If
                Else
                    strError = oGoogle.UltimoMensajeError
                End If

                If bResultado = False Then
                    iUltimoNumeroError = 10
                    strUltimoMensajeError = strError
                End If
            End If
            ConectarPermisos = bResultado


        End Function

        ''' <summary>
        ''' Third step: records one activation of strDatos in the "actividad" sheet. It queries by
        ''' codigo and datos. With no match, a new row is added if Usado is below Limite. With a
        ''' match, the row's fifth column is incremented and its second column is set to
        ''' Permisos.Fecha. Conexion (from TestConexion) and Permisos (from ConectarPermisos) must
        ''' already be loaded.
        ''' </summary>
        Public Function activar(ByVal strDatos As String) As Boolean
            Dim bResultado As Boolean = False
            Dim bOk As Boolean = True
            Dim oGoogle As SCGoogle
            Dim iUso As Integer = 0

            iUltimoNumeroError = 0
            strUltimoMensajeError = ""

            oGoogle = New SCGoogle

            If oGoogle.Conectar(Me.Conexion.Mail, Me.Conexion.PassWord, Me.Conexion.Documento) Then

                If oGoogle.ConectarHoja("actividad") Then

                    If bOk Then bOk = oGoogle.conectarConsulta("codigo=" & Me.Mail.Trim & " AND datos=" & strDatos.ToString)
                    If bOk Then
                        If oGoogle.CeldaCountConsulta(True) = 0 Then
                            iUso = 0
                        Else
                            ' The fifth column of the first match holds the use count; a row whose
                            ' count is 0 takes the same path as no row at all.
                            iUso = oGoogle.CeldaValueconsulta(1, 5)
                        End If
                    End If

                    ' If the query failed, iUso stays 0 and this branch still runs; the If bOk
                    ' guards then skip the writes, but the limit check can still set error 66.
                    If iUso = 0 Then
                        ' For example, Limite 3 with Usado 3 gives error 66, while Usado 2 lets a
                        ' new row be written; Usado itself is not changed here.
                        If Me.Permisos.Usado >= Me.Permisos.Limite Then
                            bOk = False
                            iUltimoNumeroError = 66
                            strUltimoMensajeError = "Limite de activaciones (" & Me.Permisos.Limite.ToString & ") superado"
                        Else

                            ' Each column value is staged only if every earlier step succeeded,
                            ' and AgregarFila then commits them together as one new row.
                            If bOk Then bOk = oGoogle.AgregarValorColumna("primera", Me.Permisos.Fecha)
                            If bOk Then bOk = oGoogle.AgregarValorColumna("ultima", Me.Permisos.Fecha)
                            If bOk Then bOk = oGoogle.AgregarValorColumna("version", "4")
                            If bOk Then bOk = oGoogle.AgregarValorColumna("codigo", Me.Mail)
                            If bOk Then bOk = oGoogle.AgregarValorColumna("cantidad", "1")
                            If bOk Then bOk = oGoogle.AgregarValorColumna("datos", strDatos)
                            If bOk Then bOk = oGoogle.AgregarValorColumna("limite", Me.Permisos.Limite.ToString)

                            If bOk Then bOk = oGoogle.AgregarFila
                        End If
                    Else

                        If bOk Then
                            ' For example, a stored count of 2 is written back as 3 in column 5.
                            iUso += 1
                            bOk = oGoogle.ModificarValorColumna(1, 5, iUso.ToString)
                        End If

                        If bOk Then bOk = oGoogle.ModificarValorColumna(1, 2, Me.Permisos.Fecha)
                        If bOk Then bOk = oGoogle.ModificarFila(1)

                    End If
                    If bOk Then
                        bResultado = True
                    Else
                        ' Error 66 was set above and is kept; any other failure takes its number
                        ' and message from oGoogle.
                        If iUltimoNumeroError <> 66 Then
                            iUltimoNumeroError = oGoogle.UltimoNumeroError
                            strUltimoMensajeError = oGoogle.UltimoMensajeError
                        End If

                    End If
                Else
                    iUltimoNumeroError = oGoogle.UltimoNumeroError
                    strUltimoMensajeError = oGoogle.UltimoMensajeError
                End If

            Else
                iUltimoNumeroError = oGoogle.UltimoNumeroError
                strUltimoMensajeError = oGoogle.UltimoMensajeError

            End If
            activar = bResultado


        End Function

        ''' <summary>
        ''' Builds a license from Mail and the loaded Permisos, serializes it to XML text, and hands
        ''' that text to SCSeguridad.Empaquetar to write to strRutaArchivo. TestConexion and
        ''' ConectarPermisos must run first, since both Mail and Permisos are copied. With no As
        ''' clause, the return value is an Object holding a Boolean.
        ''' </summary>
        Public Function DescargarLicencia(ByVal strDatos As String, ByVal strRutaArchivo As String)

            Dim bResultado As Boolean = False

            Dim oLic As New SClicencia
            Dim strPasoLicencia As String = ""

            oLic.Codigo = Me.Mail
            oLic.Datos = strDatos
            oLic.Fecha = Me.Permisos.Fecha
            oLic.Hasta = Me.Permisos.Hasta
            oLic.valor = Me.Permisos.Valor
            oLic.Limite = Me.Permisos.Limite
            oLic.Usado = Me.Permisos.Usado

            iUltimoNumeroError = 0
            strUltimoMensajeError = ""

            ' paso 1 obtener un STRING a partir del objeto licencia
            Try
                Dim oXml As XmlSerializer
                Dim oASCII_Encoding As ASCIIEncoding
                Dim oMemoryStream As MemoryStream
                Dim oStr As StreamReader

                oXml = New XmlSerializer(GetType(SClicencia))
                oASCII_Encoding = New ASCIIEncoding
                oMemoryStream = New MemoryStream

                oXml.Serialize(oMemoryStream, oLic)
                ' Rewinds after serializing; otherwise the reader would start at the end of the
                ' stream and read nothing.
                oMemoryStream.Position = 0
                oStr = New StreamReader(oMemoryStream)
                strPasoLicencia = oStr.ReadToEnd()
            Catch ex As Exception
                ' Step 2 still runs after this error and packages an empty string; code 555
                ' survives only if Empaquetar then succeeds, otherwise Empaquetar's own error
                ' replaces it.
                iUltimoNumeroError = 555
                strUltimoMensajeError = ex.Message
            End Try

            ' paso 2 grabar el string a un archivo
            Dim oSeg As New SCSeguridad

            If oSeg.Empaquetar(strPasoLicencia, strRutaArchivo) Then

                bResultado = True
            Else
                iUltimoNumeroError = oSeg.UltimoNumeroError
                strUltimoMensajeError = oSeg.UltimoMensajeError
            End If
            DescargarLicencia = bResultado


        End Function

        ''' <summary>
        ''' Fetches the page at strURL, or at a built-in address when strURL is empty. It returns
        ''' the text between the first two occurrences of the marker "0123456789", minus one
        ''' character after the first marker and one before the second. Example:
        ''' "ab0123456789:7.3;0123456789" gives l 2, m 17, start 13, length 3, result "7.3". Any
        ''' failure, including a missing marker that makes the length negative, is recorded as error
        ''' 1, and "2" is returned.
        ''' </summary>
        Public Function TestConexionAlternativo(ByVal strURL As String) As String

            Dim strVersion As String = "2"

            If strURL = "" Then strURL = "http://versiones-activador.example/"

            Dim bResultado As Boolean = False

            Try
                Dim request As System.Net.WebRequest
                request = System.Net.WebRequest.Create(strURL)

                Dim response As System.Net.WebResponse
                response = request.GetResponse()

                Dim readStream As StreamReader
                readStream = New StreamReader(response.GetResponseStream())

                Dim stringDocument As String
                stringDocument = readStream.ReadToEnd()

                Dim l As Integer
                ' The search starts at index 1, so a marker at the very start of the page is
                ' skipped, and the next occurrence counts as the first.
                l = stringDocument.IndexOf("0123456789", 1)
                Dim m As Integer
                m = stringDocument.IndexOf("0123456789", l + 1)
                strVersion = stringDocument.Substring(l + 11, m - l - 11 - 1)

                readStream.Close()
                response.Close()

                bResultado = True
            Catch ex As Exception
                iUltimoNumeroError = 1
                strUltimoMensajeError = ex.Message
            End Try



            TestConexionAlternativo = strVersion
        End Function

        ''' <summary>
        ''' Unpacks the file with SCSeguridad.DesEmpaquetar and deserializes the XML into oLicencia.
        ''' An empty unpacked string counts as failure and carries SCSeguridad's error. A
        ''' deserialization error becomes 556 and leaves the previous oLicencia in place.
        ''' </summary>
        Public Function LeerLicencia(ByVal strRutaArchivo As String) As Boolean

            Dim bResultado As Boolean = False
            Dim strPasoLicencia As String = ""

            iUltimoNumeroError = 0
            strUltimoMensajeError = ""

            Dim oSeg As New SCSeguridad
            strPasoLicencia = oSeg.DesEmpaquetar(strRutaArchivo)

            If strPasoLicencia = "" Then
                iUltimoNumeroError = oSeg.UltimoNumeroError
                strUltimoMensajeError = oSeg.UltimoMensajeError
            Else
                Try
                    Dim oXmlZ As XmlSerializer = New XmlSerializer(GetType(SClicencia))
                    Dim oASCII_EncodingZ As ASCIIEncoding = New ASCIIEncoding
                    Dim oByteArrayZ As Byte() = oASCII_EncodingZ.GetBytes(strPasoLicencia)
                    Dim oMemoryStreamZ As MemoryStream = New MemoryStream(oByteArrayZ)

                    oLicencia = CType(oXmlZ.Deserialize(oMemoryStreamZ), SClicencia)

                    bResultado = True

                Catch ex As Exception
                    iUltimoNumeroError = 556
                    strUltimoMensajeError = ex.Message
                End Try
            End If

            LeerLicencia = bResultado

        End Function

        ''' <summary>
        ''' JSON counterpart of LeerLicencia. The text from DesEmpaquetarJ is deserialized as
        ''' SCLicenciaJava, kept in oLicenciaJava, and copied field by field into a new SClicencia
        ''' for oLicencia, so both properties describe the same license.
        ''' </summary>
        Public Function LeerLicenciaJ(ByVal strRutaArchivo As String) As Boolean

            Dim bResultado As Boolean = False
            Dim strPasoLicencia As String = ""

            iUltimoNumeroError = 0
            strUltimoMensajeError = ""

            Dim oSeg As New SCSeguridad
            strPasoLicencia = oSeg.DesEmpaquetarJ(strRutaArchivo)

            If strPasoLicencia = "" Then
                iUltimoNumeroError = oSeg.UltimoNumeroError
                strUltimoMensajeError = oSeg.UltimoMensajeError
            Else

                Try

                    Dim oJSer As System.Web.Script.Serialization.JavaScriptSerializer
                    oJSer = New System.Web.Script.Serialization.JavaScriptSerializer

                    Dim oRes As Factura.SClicencia = New Factura.SClicencia

                    Dim oLj As Factura.SCLicenciaJava

                    oLj = oJSer.Deserialize(Of Factura.SCLicenciaJava)(strPasoLicencia)

                    ' Assigned before the date parsing, so a bad date leaves licenciajava updated
                    ' while licencia keeps its previous value.
                    oLicenciaJava = oLj

                    oRes.Codigo = oLj.codigo
                    oRes.Datos = oLj.datos
                    ' Each date must be exactly eight digits: year, month, day. A Nothing provider
                    ' means the current culture is used, and any other shape throws and ends as
                    ' error 556.
                    oRes.Fecha = Date.ParseExact(oLj.fecha, "yyyyMMdd", Nothing)
                    oRes.Hasta = Date.ParseExact(oLj.hasta, "yyyyMMdd", Nothing)
                    oRes.Limite = oLj.limite
                    oRes.Usado = oLj.usado
                    oRes.valor = oLj.valor

                    oLicencia = oRes

                    bResultado = True
                Catch ex As Exception
                    iUltimoNumeroError = 556
                    strUltimoMensajeError = ex.Message

                End Try
            End If

            LeerLicenciaJ = bResultado
        End Function

        Partial Friend Class SCGoogle
            ''' <summary>
            ''' Connection state is held as query, feed and entry triples, one triple each for the
            ''' document, the worksheet, the cell range and the list query.
            ''' </summary>
            Private gGoogleConexion As Google.GData.Spreadsheets.SpreadsheetsService
            Private gGoogleQueryDocumento As Google.GData.Spreadsheets.SpreadsheetQuery
            Private gGoogleFeedDocumento As Google.GData.Spreadsheets.SpreadsheetFeed
            Private gGoogleEntryDocumento As Google.GData.Spreadsheets.SpreadsheetEntry

            Private gGoogleQueryHoja As Google.GData.Spreadsheets.WorksheetQuery
            Private gGoogleFeedHoja As Google.GData.Spreadsheets.WorksheetFeed
            Private gGoogleEntryHoja As Google.GData.Spreadsheets.WorksheetEntry

            Private gGoogleQueryCelda As Google.GData.Spreadsheets.CellQuery
            Private gGoogleFeedCelda As Google.GData.Spreadsheets.CellFeed
            Private gGoogleEntryCelda As Google.GData.Spreadsheets.CellEntry


            Private gGoogleQueryConsulta As Google.GData.Spreadsheets.ListQuery
            Private gGoogleFeedConsulta As Google.GData.Spreadsheets.ListFeed
            Private gGoogleEntryConsulta As Google.GData.Spreadsheets.ListEntry

            Private gGoogleNuevaFila As Google.GData.Spreadsheets.ListEntry

            ''' <summary>
            ''' Error state of this helper; SCActivador copies it into its own fields when a call
            ''' returns False.
            ''' </summary>
            Private iUltimoNumeroError As Integer
            Private strUltimoMensajeError As String
            Private iContador As Integer
            Private oLote As Google.GData.Client.AtomFeed




            Private Property GoogleNuevaFila() As Google.GData.Spreadsheets.ListEntry
                Get
                    Return gGoogleNuevaFila
                End Get
                Set(ByVal value As Google.GData.Spreadsheets.ListEntry)
                    gGoogleNuevaFila = value
                End Set
            End Property
            Private Property GoogleEntryConsulta() As Google.GData.Spreadsheets.ListEntry
                Get
                    Return gGoogleEntryConsulta
                End Get
                Set(ByVal value As Google.GData.Spreadsheets.ListEntry)
                    gGoogleEntryConsulta = value
                End Set
            End Property
            Private Property GoogleFeedConsulta() As Google.GData.Spreadsheets.ListFeed
                Get
                    Return gGoogleFeedConsulta
                End Get
                Set(ByVal value As Google.GData.Spreadsheets.ListFeed)
                    gGoogleFeedConsulta = value
                End Set
            End Property

        End Class
    End Class

#Region "<<AFIP ARBA Estructuras>>"
    ''' <summary>
    ''' Fixed-layout transfer structure: a header, an array of remitos each carrying its own items,
    ''' and a footer. Every field is a string except the header's CUIT_EMPRESA.
    ''' </summary>
    Public Class rtarba
        Public Class rtheader
            Public TIPO_REGISTRO As String
            Public CUIT_EMPRESA As Int64
            Public planta As String
            Public puerta As String
            Public version As String
        End Class

        Public Class rtremitoitem
            Public TIPO_REGISTRO As String
            Public CODIGO_UNICO_PRODUCTO As String
            Public RENTAS_CODIGO_UNIDAD_MEDIDA As String
            Public CANTIDAD As String
            Public PROPIO_CODIGO_PRODUCTO As String
            Public PROPIO_DESCRIPCION_PRODUCTO As String
            Public PROPIO_DESCRIPCION_UNIDAD_MEDIDA As String
            Public CANTIDAD_AJUSTADA As String

        End Class
        Public Class rtremito
            Public TIPO_REGISTRO As String
            Public FECHA_EMISION As String
            Public CODIGO_UNICO As String
            Public FECHA_SALIDA_TRANSPORTE As String
            Public HORA_SALIDA_TRANSPORTE As String
            Public SUJETO_GENERADOR As String
            Public DESTINATARIO_CONSUMIDOR_FINAL As String
            Public DESTINATARIO_TIPO_DOCUMENTO As String
            Public DESTINATARIO_DOCUMENTO As String
            Public DESTINATARIO_CUIT As String
            Public DESTINATARIO_RAZON_SOCIAL As String
            Public DESTINATARIO_TENEDOR As String
            Public DESTINO_DOMICILIO_CALLE As String
            Public DESTINO_DOMICILIO_NUMERO As String
            Public DESTINO_DOMICILIO_COMPLE As String
            Public DESTINO_DOMICILIO_PISO As String
            Public DESTINO_DOMICILIO_DTO As String
            Public DESTINO_DOMICILIO_BARRIO As String
            Public DESTINO_DOMICILIO_CODIGOPOSTAL As String
            Public DESTINO_DOMICILIO_LOCALIDAD As String
            Public DESTINO_DOMICILIO_PROVINCIA As String
            Public PROPIO_DESTINO_DOMICILIO_CODIGO As String
            Public ENTREGA_DOMICILIO_ORIGEN As String
            Public ORIGEN_CUIT As String
            Public ORIGEN_RAZON_SOCIAL As String
            Public EMISOR_TENEDOR As String
            Public ORIGEN_DOMICILIO_CALLE As String
            Public ORIGEN_DOMICILIO_NUMERO As String
            Public ORIGEN_DOMICILIO_COMPLE As String
            Public ORIGEN_DOMICILIO_PISO As String
            Public ORIGEN_DOMICILIO_DTO As String
            Public ORIGEN_DOMICILIO_BARRIO As String
            Public ORIGEN_DOMICILIO_CODIGOPOSTAL As String
            Public ORIGEN_DOMICILIO_LOCALIDAD As String
            Public ORIGEN_DOMICILIO_PROVINCIA As String
            Public TRANSPORTISTA_CUIT As String
            Public TIPO_RECORRIDO As String
            Public RECORRIDO_LOCALIDAD As String
            Public RECORRIDO_CALLE As String
            Public RECORRIDO_RUTA As String
            Public PATENTE_VEHICULO As String
            Public PATENTE_ACOPLADO As String
            Public PRODUCTO_NO_TERM_DEV As String
            Public IMPORTE As String
            ''' <summary>
            ''' Items belong to each remito; the array stays Nothing until assigned.
            ''' </summary>
            Public items() As rtremitoitem
        End Class

        Public Class rtpie
            Public TIPO_REGISTRO As String
            Public CANTIDAD_TOTAL_REMITOS As String
        End Class


        Public cabecera As New rtheader
        ''' <summary>
        ''' Stays Nothing until the caller allocates it, whereas cabecera and pie are created
        ''' together with the object.
        ''' </summary>
        Public remito() As rtremito
        Public pie As New rtpie

        ''' <summary>
        ''' Only the record-type codes are preset; every other field starts as Nothing, or 0 for
        ''' CUIT_EMPRESA.
        ''' </summary>
        Public Sub New()
            cabecera.TIPO_REGISTRO = "01"
            pie.TIPO_REGISTRO = "04"
        End Sub
    End Class
#End Region
End Class
