Imports System.Globalization
Imports System.ServiceModel
Imports System.Net
Imports System.IO
Imports System.Xml.Serialization
Imports System.Security.Cryptography
Imports System.Text
Imports System.Web
Imports System.Web.Script.Serialization
Imports QRCoder


Partial Public Class valrolio

#Region "api"

   ''' <summary>
   ''' Runs one outside call chosen by xApiEnvio.cURLservidor, matched upper-cased, and returns
   ''' True only if every step succeeded. Error numbers used below: 111 HTTP error or no reply,
   ''' 112 other request failure, 113 stream open, read or write, 2 server-reported error or
   ''' failure while handling an error reply, 222 reply not JSON, 223 token fields missing or
   ''' invalid, 3 file read, 33 no token, 5 unknown service or token file read, 6 token file or
   ''' license, 80 SMS send, 99 login call. A license rejection returns with number 0 and only a
   ''' message.
   ''' </summary>
   Public Function apiEjecutar(ByVal cAPI As String) As Boolean

      ' A fresh apirespuesta with an empty lista is built on every call, so nothing from a
      ' previous call, such as resultado, url or telepromtoken, survives into this one. Callers
      ' read those fields from xApiRespuesta after the method returns, and which of them is filled
      ' depends on the case chosen below.
      xApiRespuesta = New apirespuesta
      xApiRespuesta.lista = New ArrayList

      ' ok starts True and is the one flag the steps below share. Almost every later step runs
      ' only while ok is still True, so the first failing step sets the error number and message
      ' and the remaining steps are skipped. The value of ok at the end is what the method
      ' returns.
      Dim ok As Boolean
      ok = True
      Dim curl As String
      curl = ""
      Dim uri As Uri = Nothing

      ' Both error fields are cleared before any case runs, so a fully successful call ends with
      ' number 0 and an empty message. Some failure paths set only the message and leave the
      ' number at 0, so callers should test the return value rather than the number alone.
      iultimonumeroerror = 0
      strUltimoMensajeError = ""
      Dim respuesta As String
      respuesta = ""
      Dim datosJson As String
      datosJson = ""


      ' Every branch is compared against the upper-cased cURLservidor. Cases written with
      ' .ToUpper, and those already in capitals, therefore match regardless of case, so
      ' "valrolioticket" and "ValrolioTicket" both reach the first case. A value that matches none
      ' of them falls to Case Else.
      Select Case xApiEnvio.cURLservidor.ToUpper
         ' Gets a token. It signs the JSON of parametros with claveparte1, sends the signature and
         ' the data in the query string, and on a reply whose error is empty stores token,
         ' segundos and sello in xvalroliotoken for the VALROLIO and VALROLIOPDF cases to use.
         Case "VALROLIOTICKET" 'valrolio version 1

            ' Any other license code returns at once, before anything is logged or sent.
            If LicenciaCodigo.ToLower.Trim = "usuario.autorizado@example.com" Then
            Else
               strUltimoMensajeError = "licencia no valida " & LicenciaCodigo
               iultimonumeroerror = 0
               ok = False
               Return ok
            End If

            ' In the signed cases the request address comes from cURL, not from cURLservidor,
            ' which here only selects the branch. The final address is cURL, then cURLmetodo, then
            ' the query string.
            curl = xApiEnvio.cURL
            ' The stored token is dropped before anything is sent, so a failed ticket call leaves
            ' no token from an earlier success. VALROLIO and VALROLIOPDF stop with error 33 while
            ' xvalroliotoken is Nothing, so a ticket call must succeed before either of them runs.
            xvalroliotoken = Nothing

            ' grabar los datos del APIenvio 
            If ArchivoXMLEnviado = "" Then
            Else
               Try
                  ' WriteAllText starts a new send log for each call, and the rest is appended.
                  ' An "authPass" value is logged only as "*" and its length, e.g. a
                  ' 12-character value shows "authPass=*12". Log failures go to ArchivoXMLError
                  ' and never change ok.
                  File.WriteAllText(ArchivoXMLEnviado, curl & vbCrLf)
                  File.AppendAllText(ArchivoXMLEnviado, xApiEnvio.cURLmetodo & vbCrLf)

                  File.AppendAllText(ArchivoXMLEnviado, xApiEnvio.cTipoMetodo & vbCrLf)
                  File.AppendAllText(ArchivoXMLEnviado, "parametros" & vbCrLf)
                  If xApiEnvio.parametros Is Nothing Then
                  Else
                     For Each xdato As KeyValuePair(Of String, String) In xApiEnvio.parametros
                        If xdato.Key = "authPass" Then
                           File.AppendAllText(ArchivoXMLEnviado, xdato.Key & "=*" & xdato.Value.Length.ToString & vbCrLf)
                        Else
                           File.AppendAllText(ArchivoXMLEnviado, xdato.Key & "=" & xdato.Value & vbCrLf)
                        End If
                     Next
                  End If
                  File.AppendAllText(ArchivoXMLEnviado, "autorizacion" & vbCrLf)
                  If xApiEnvio.autorizacion Is Nothing Then
                  Else
                     For Each xdato As KeyValuePair(Of String, String) In xApiEnvio.autorizacion
                        If xdato.Key = "authPass" Then
                           File.AppendAllText(ArchivoXMLEnviado, xdato.Key & "=*" & xdato.Value.Length.ToString & vbCrLf)
                        Else
                           File.AppendAllText(ArchivoXMLEnviado, xdato.Key & "=" & xdato.Value & vbCrLf)
                        End If
                     Next
                  End If

                  File.AppendAllText(ArchivoXMLEnviado, "datos" & vbCrLf)
                  If xApiEnvio.datos Is Nothing Then
                  Else
                     For Each xdato As KeyValuePair(Of String, String) In xApiEnvio.datos
                        File.AppendAllText(ArchivoXMLEnviado, xdato.Key & "=" & xdato.Value & vbCrLf)
                     Next
                  End If
               Catch ex As Exception
                  ArchivoXMLError = ex.Message
               End Try
            End If


            ' metodo is the path that follows cURL. The query string built below is attached to
            ' it, not to cURL.
            Dim metodo As String
            metodo = xApiEnvio.cURLmetodo

            Dim sbUrl As StringBuilder = New StringBuilder
            Dim primero As Boolean
            ' primero starts False, so every parameter gets a leading "&". That is what is
            ' needed here, because usuario and datos are always written first.
            primero = False


            ' convierte a byte[0]
            Dim bDatos As Byte()

            Dim originalmessage As String
            Dim hmac As HMACSHA256
            Dim hash As Byte()
            Dim usuarioHashed As String


            Dim diccionarioDatos As New Dictionary(Of String, String)()
            Dim jsSerializer As New JavaScriptSerializer()
            ' The signed message is the JSON of parametros ("null" when it is Nothing). The
            ' HMAC key is claveparte1 as UTF-8. The same bytes go Base64-encoded in "datos", so
            ' the payload always matches the signature in "usuario".
            originalmessage = jsSerializer.Serialize(xApiEnvio.parametros)
            Dim k As Object = claveparte1
            Dim g As Byte() = System.Text.Encoding.UTF8.GetBytes(k)
            ' bDatos serves twice. It is the HMAC input and, Base64-encoded, the datos value, so
            ' the receiver can decode datos and recompute the signature over identical bytes. For
            ' example, parametros holding only a=1 serializes to {"a":"1"}, and those 9 bytes are
            ' both signed and sent.
            bDatos = System.Text.Encoding.UTF8.GetBytes(originalmessage)

            ' The 32-byte SHA-256 digest is Base64-encoded into a 44-character string, which
            ' becomes the usuario value.
            hmac = New HMACSHA256(g)
            hash = hmac.ComputeHash(bDatos)
            usuarioHashed = Convert.ToBase64String(hash)

            ' Both Base64 values are URL-encoded because Base64 may contain "+", "/" and "=". An
            ' unencoded "+" would be read as a space on the other side, and the decoded signature
            ' or data would then differ from what was sent.
            sbUrl.Append("usuario=").Append(HttpUtility.UrlEncode(usuarioHashed))
            sbUrl.Append("&datos=").Append(HttpUtility.UrlEncode(Convert.ToBase64String(bDatos)))

            If xApiEnvio.parametros Is Nothing Then
            Else
               ' Keys and values are appended as they stand, without URL encoding, so they must
               ' already be valid in a query string.
               For Each kvp As KeyValuePair(Of String, String) In xApiEnvio.parametros
                  If primero Then
                     sbUrl.Append(kvp.Key & "=").Append(kvp.Value)
                     primero = False
                  Else
                     sbUrl.Append("&" & kvp.Key & "=").Append(kvp.Value)
                  End If
               Next
            End If

            ' stb starts with metodo. Because sbUrl always holds usuario and datos in this case,
            ' "?" and the query are always appended, giving cURL, cURLmetodo, "?usuario=…&datos=…"
            ' and then any parameters.
            Dim stb As New StringBuilder(metodo)
            If sbUrl.ToString = "" Then
            Else
               stb.Append("?").Append(sbUrl.ToString)
            End If
            ' Nothing earlier in this case sets ok False, so the address is always built here. If
            ' building it fails, uri stays Nothing and every later step is skipped.
            If ok Then
               Try
                  ' The joined URL is used as a format string, so a brace in it throws. The
                  ' catch sets ok False with no error number or message.
                  uri = New Uri(String.Format(curl & stb.ToString))
               Catch ex As Exception
                  ok = False
               End Try
            End If

            Dim httpWebRequest As HttpWebRequest
            Dim js1 As JavaScriptSerializer
            js1 = New JavaScriptSerializer
            httpWebRequest = Nothing


            If ok Then
               Try
                  ' WebRequest.Create picks the request class from the address scheme. For http or
                  ' https it returns an HttpWebRequest. For any other scheme the result cannot be
                  ' converted to HttpWebRequest, and that conversion failure also lands in this
                  ' catch.
                  httpWebRequest = WebRequest.Create(uri)
               Catch ex As Exception
                  ok = False
               End Try
            End If

            If ok Then
               Dim httpResponse As HttpWebResponse = Nothing
               ' No body is written in this case. The signed data travels only in the query
               ' string.
               httpWebRequest.Method = xApiEnvio.cTipoMetodo


               ' The comparison is case-sensitive, so "post" gets the text/html content type.
               If xApiEnvio.cTipoMetodo = "POST" Or xApiEnvio.cTipoMetodo = "PUT" Then
                  httpWebRequest.ContentType = "application/json"
               Else
                  httpWebRequest.ContentType = "text/html;charset=UTF-8"
               End If

               ' Accept asks for JSON because the reply below is parsed as a JSON object.
               httpWebRequest.Accept = "application/json"

               ' A non-Nothing tipocontenido always overrides the content type chosen above.
               If xApiEnvio.tipocontenido Is Nothing Then
               Else
                  httpWebRequest.ContentType = xApiEnvio.tipocontenido
               End If


               If ok Then
                  Try
                     ' GetResponse throws a WebException for any status outside the 2xx range as
                     ' well as for network failures, so the status checks happen in the catch
                     ' rather than after this line.
                     httpResponse = httpWebRequest.GetResponse()
                  Catch wex As WebException
                     Try
                        Dim webResponse As WebResponse
                        webResponse = wex.Response
                        ' With no response at all there is no status to inspect. Exit Try skips
                        ' the status check below.
                        If webResponse Is Nothing Then
                           ok = False
                           iultimonumeroerror = 111
                           strUltimoMensajeError = wex.Message
                           Exit Try
                        End If
                        ' A 400 keeps ok True so the body is read and its "error" field
                        ' reported as error 2. Any other status stops with 111.
                        httpResponse = webResponse
                        ' This is the same response object the body is later read from, so a 400
                        ' reply flows into the reader below exactly as a success would.
                        If httpResponse.StatusCode = HttpStatusCode.BadRequest Then
                           ' sigue porque puede traer el mensaje de error en formato json
                        Else
                           ok = False
                           iultimonumeroerror = 111
                           strUltimoMensajeError = wex.Message
                        End If
                     Catch ex As Exception
                        ok = False
                        iultimonumeroerror = 2
                        strUltimoMensajeError = ex.Message
                     End Try
                  Catch ex As Exception
                     ' Reached for failures that are not WebException, such as an invalid
                     ' method name.
                     ok = False
                     iultimonumeroerror = 112
                     strUltimoMensajeError = ex.Message
                  End Try
               End If


               ' ok is True here either after a 2xx reply or after a 400 whose body is read for
               ' its error field.
               If ok Then
                  Dim streamReader As StreamReader = Nothing


                  Try
                     streamReader = New StreamReader(httpResponse.GetResponseStream())
                  Catch ex As Exception
                     ok = False
                     iultimonumeroerror = 113
                     strUltimoMensajeError = ex.Message
                  End Try

                  If ok Then
                     Try
                        respuesta = streamReader.ReadToEnd()
                     Catch ex As Exception
                        ok = False
                        iultimonumeroerror = 113
                        strUltimoMensajeError = ex.Message
                     End Try
                     ' Both are closed even when ReadToEnd failed, so the connection is released
                     ' before the empty-body check below. The reader was opened to reach this
                     ' point, so neither Close call acts on Nothing.
                     streamReader.Close()
                     httpResponse.Close()

                     ' If the read failed, respuesta is still "", so the next check replaces
                     ' the message with "respuesta vacia" while error 113 stays. An empty body
                     ' on a good reply sets only the message and keeps number 0.
                     xApiRespuesta.resultado = respuesta

                     If xApiRespuesta.resultado = "" Then
                        ok = False
                        strUltimoMensajeError = "respuesta vacia"
                     Else
                        Dim objectResponse As Dictionary(Of String, Object) = Nothing
                        Try
                           ' The reply must be a JSON object. Its values arrive as Object, strings
                           ' as String and numbers as numeric types, so each field is converted
                           ' when it is assigned below.
                           objectResponse = js1.Deserialize(Of Dictionary(Of String, Object))(respuesta)
                        Catch ex As Exception
                           iultimonumeroerror = 222
                           strUltimoMensajeError = "respuesta formato erroneo" & ex.Message
                           ok = False
                        End Try
                        If Not objectResponse Is Nothing Then
                           Dim cerror As String
                           ' The reply must carry an "error" key. Success replies also need
                           ' "token", "segundos" and "sello".
                           cerror = objectResponse("error")
                           ' Nothing and "" both count as success, since VB compares Nothing
                           ' equal to an empty string.
                           If cerror = "" Then

                              ' The token object exists before its fields are read. A 223
                              ' failure sets it back to Nothing.
                              xvalroliotoken = New valroliotoken

                              Try
                                 xvalroliotoken.token = objectResponse("token").ToString
                                 ' segundos is converted from whatever numeric type the serializer
                                 ' produced into the field's type. A value that cannot be
                                 ' converted throws into the 223 catch, and the token is
                                 ' discarded.
                                 xvalroliotoken.segundos = objectResponse("segundos")
                                 Dim sello As String
                                 ' sello must match yyyy-MM-ddTHH:mm:ss exactly, with no
                                 ' fractional seconds or zone suffix, or the parse below throws
                                 ' into the 223 catch. The "T" is matched literally.
                                 ' AssumeUniversal reads the stamp as UTC, and because
                                 ' AdjustToUniversal is not given, the result is converted to
                                 ' local time.
                                 sello = objectResponse("sello")

                                 ' 2019-10 - 08T23:18: 21
                                 ' 2019-10-08T23:13:26

                                 xvalroliotoken.sello = DateTime.ParseExact(sello, "yyyy-MM-ddTHH:mm:ss", CultureInfo.InvariantCulture, DateTimeStyles.AssumeUniversal)

                              Catch ex As Exception
                                 xvalroliotoken = Nothing
                                 iultimonumeroerror = 223
                                 strUltimoMensajeError = "respuesta datos erroneo" & ex.Message
                                 ok = False
                              End Try


                           Else
                              iultimonumeroerror = 2
                              strUltimoMensajeError = cerror
                              ok = False
                           End If
                        End If
                     End If


                     ' The reply is logged only when a send log path is set.
                     If ArchivoXMLEnviado = "" Then
                     Else
                        Try
                           ' In this case the reply is written only after parsing, and only when
                           ' the body was read. The file is overwritten on each call.
                           File.WriteAllText(ArchivoXMLRecibido, respuesta)
                        Catch ex As Exception
                           ArchivoXMLError = ex.Message
                        End Try
                     End If


                  End If
               End If
            End If
         ' Sends datos as a JSON body to cURL and cURLmetodo, signed with the token from a
         ' previous ticket call. The same license test as the ticket case runs first. The steps
         ' are: log the request, build the body with any file, require the token, sign sello,
         ' build the address, write the body, then read a JSON reply and keep its url.
         Case "VALROLIO"

            If LicenciaCodigo.ToLower.Trim = "usuario.autorizado@example.com" Then
            Else
               strUltimoMensajeError = "licencia no valida " & LicenciaCodigo
               iultimonumeroerror = 0
               ok = False
               Return ok
            End If

            ' As in the ticket case, the address base is cURL.
            curl = xApiEnvio.cURL

            Dim httpWebRequest As HttpWebRequest
            httpWebRequest = Nothing
            Dim js As JavaScriptSerializer
            js = New JavaScriptSerializer()

            Dim parametrosjson As String
            parametrosjson = ""

            ' sello is the current UTC time to the second in invariant form. It is put in the
            ' body and signed with the token, so each request carries a fresh signature.
            Dim fecharegistro1 As DateTime = DateTime.UtcNow

            Dim sello As String
            ' The format matches the one ticket replies are parsed with. The invariant culture
            ' keeps the separators as "-" and ":" whatever the machine's regional settings are.
            sello = fecharegistro1.ToString("yyyy-MM-ddTHH:mm:ss", CultureInfo.InvariantCulture)

            ' grabar los datos del APIenvio 
            If ArchivoXMLEnviado = "" Then
            Else
               Try
                  File.WriteAllText(ArchivoXMLEnviado, curl & vbCrLf)
                  File.AppendAllText(ArchivoXMLEnviado, xApiEnvio.cURLmetodo & vbCrLf)
                  File.AppendAllText(ArchivoXMLEnviado, xApiEnvio.cTipoMetodo & vbCrLf)
                  File.AppendAllText(ArchivoXMLEnviado, "parametros" & vbCrLf)
                  If xApiEnvio.parametros Is Nothing Then
                  Else
                     For Each xdato As KeyValuePair(Of String, String) In xApiEnvio.parametros
                        If xdato.Key = "authPass" Then
                           File.AppendAllText(ArchivoXMLEnviado, xdato.Key & "=*" & xdato.Value.Length.ToString & vbCrLf)
                        Else
                           File.AppendAllText(ArchivoXMLEnviado, xdato.Key & "=" & xdato.Value & vbCrLf)
                        End If
                     Next
                  End If
                  File.AppendAllText(ArchivoXMLEnviado, "autorizacion" & vbCrLf)
                  If xApiEnvio.autorizacion Is Nothing Then
                  Else
                     For Each xdato As KeyValuePair(Of String, String) In xApiEnvio.autorizacion
                        If xdato.Key = "authPass" Then
                           File.AppendAllText(ArchivoXMLEnviado, xdato.Key & "=*" & xdato.Value.Length.ToString & vbCrLf)
                        Else
                           File.AppendAllText(ArchivoXMLEnviado, xdato.Key & "=" & xdato.Value & vbCrLf)
                        End If
                     Next
                  End If
                  File.AppendAllText(ArchivoXMLEnviado, "datos" & vbCrLf)
                  If xApiEnvio.datos Is Nothing Then
                  Else
                     For Each xdato As KeyValuePair(Of String, String) In xApiEnvio.datos
                        File.AppendAllText(ArchivoXMLEnviado, xdato.Key & "=" & xdato.Value & vbCrLf)
                     Next
                  End If
               Catch ex As Exception
                  ArchivoXMLError = ex.Message
               End Try
            End If

            Dim metodo As String
            metodo = xApiEnvio.cURLmetodo

            Dim sbUrl As StringBuilder = New StringBuilder
            Dim primero As Boolean
            primero = False

            ' datos is the body being built. It starts empty and receives the copied entries and
            ' the file fields in loop order, and then sello.
            Dim datos As Dictionary(Of String, String)
            datos = New Dictionary(Of String, String)
            Dim dataarchivo() As Byte
            dataarchivo = Nothing

            If xApiEnvio.datos Is Nothing Then
            Else
               ' Dictionary.Add throws on duplicates, so datos must not hold "archivo1",
               ' "extension" or "sello", nor more than one RUTAARCHIVO. A failed read sets
               ' error 3, but the loop still runs to the end.
               For Each xdato As KeyValuePair(Of String, String) In xApiEnvio.datos
                  ' A RUTAARCHIVO key, in any case and with spaces trimmed, names a file. The
                  ' file is sent Base64-encoded as "archivo1", with "extension" upper-cased and
                  ' keeping the dot, e.g. a path ending "factura.pdf" gives ".PDF". Every other
                  ' key is copied unchanged.
                  If xdato.Key.ToUpper.Trim = "RUTAARCHIVO" Then
                     Try
                        dataarchivo = File.ReadAllBytes(xdato.Value)
                     Catch ex As Exception
                        iultimonumeroerror = 3
                        strUltimoMensajeError = ex.Message
                        ok = False
                     End Try
                     ' Nothing earlier in this case sets ok False, so False here can only come
                     ' from this file read, and a failed read adds neither archivo1 nor extension.
                     If ok Then
                        datos.Add("archivo1", Convert.ToBase64String(dataarchivo))
                        ' Path.GetExtension returns an empty string for a path without an
                        ' extension, so a file named just "factura" is sent with extension "".
                        datos.Add("extension", Path.GetExtension(xdato.Value).ToUpper)
                     End If
                  Else
                     datos.Add(xdato.Key, xdato.Value)
                  End If
               Next
            End If

            ' sello is added last and is the same string signed below, so the receiver can
            ' recompute the usuario signature from the body's sello and the token.
            datos.Add("sello", sello)

            ' This check runs after the file has been read, so a missing token still costs the
            ' file read.
            If xvalroliotoken Is Nothing Then
               ok = False
               iultimonumeroerror = 33
               strUltimoMensajeError = "sin token"
            End If

            If ok Then
               Dim jsa As JavaScriptSerializer
               jsa = New JavaScriptSerializer()

               ' The body is a flat JSON object whose values are all strings, with keys such as
               ' any copied datos keys, archivo1, extension and sello.
               parametrosjson = js.Serialize(datos)


               Dim kt As Object = xvalroliotoken.token
               ' The token text in UTF-8 is the HMAC key for this request. The ticket case keys
               ' its signature with claveparte1 instead.
               Dim gt As Byte() = System.Text.Encoding.UTF8.GetBytes(kt)

               If xApiEnvio.parametros Is Nothing Then
               Else
                  ' primero is False here too. When parametros is not empty, the query
                  ' therefore begins "?&", e.g. "?&a=1&usuario=…".
                  For Each xdato As KeyValuePair(Of String, String) In xApiEnvio.parametros
                     If primero Then
                        sbUrl.Append(xdato.Key & "=").Append(xdato.Value)
                        primero = False
                     Else
                        sbUrl.Append("&" & xdato.Key & "=").Append(xdato.Value)
                     End If
                  Next
               End If

               Dim hmac1 As HMACSHA256
               Dim hash1 As Byte()
               Dim usuarioHashed1 As String

               hmac1 = New HMACSHA256(gt)
               ' The signature covers only sello, not the body: usuario =
               ' Base64(HMAC-SHA256(token, sello)), URL-encoded.
               hash1 = hmac1.ComputeHash(Encoding.UTF8.GetBytes(sello))

               usuarioHashed1 = Convert.ToBase64String(hash1)
               If sbUrl.Length > 0 Then sbUrl.Append("&")
               ' usuario is always the last query item. With no parametros the query is just
               ' "usuario=" followed by the encoded 44-character signature.
               sbUrl.Append("usuario=").Append(HttpUtility.UrlEncode(usuarioHashed1))

               Dim u2 As New StringBuilder(metodo)

               ' sbUrl always holds usuario at this point, so this test is never true here and "?"
               ' is always added.
               If sbUrl.ToString = "" Then
               Else
                  u2.Append("?").Append(sbUrl.ToString)
               End If

               If ok Then
                  Try
                     ' As in the ticket case, the joined text passes through String.Format, so a
                     ' brace in cURL, cURLmetodo or a parameter makes this throw. uri then stays
                     ' Nothing and the request steps are skipped.
                     uri = New Uri(String.Format(curl & u2.ToString))
                  Catch ex As Exception
                     ok = False
                  End Try
               End If
            End If

            If ok Then
               Try
                  httpWebRequest = WebRequest.Create(uri)
               Catch ex As Exception
                  ok = False
               End Try
            End If

            If ok Then
               Dim httpResponse As HttpWebResponse = Nothing
               httpWebRequest.Method = xApiEnvio.cTipoMetodo

               If xApiEnvio.cTipoMetodo = "POST" Or xApiEnvio.cTipoMetodo = "PUT" Then
                  httpWebRequest.ContentType = "application/json"
               Else
                  httpWebRequest.ContentType = "text/html;charset=UTF-8"
               End If

               httpWebRequest.Accept = "application/json"

               If xApiEnvio.tipocontenido Is Nothing Then
               Else
                  httpWebRequest.ContentType = xApiEnvio.tipocontenido
               End If

               ' The JSON goes in UTF-8. ContentLength must equal the byte count written.
               Dim byteDATA As Byte() = System.Text.Encoding.UTF8.GetBytes(parametrosjson)
               ' The body is written whatever cTipoMetodo holds. With GET the request stream
               ' cannot be opened, and that ends in the catch below as error 113, so this case
               ' needs a method that carries a body, such as POST.
               httpWebRequest.ContentLength = byteDATA.Length
               Try
                  Using stream As Stream = httpWebRequest.GetRequestStream()
                     stream.Write(byteDATA, 0, byteDATA.Length)
                  End Using
               Catch ex As Exception
                  ok = False
                  iultimonumeroerror = 113
                  strUltimoMensajeError = ex.Message
               End Try

               If ok Then
                  Try
                     ' From here the reply handling matches the ticket case. A 400 keeps going so
                     ' that its JSON error can be read, and other failures stop with 111, 112 or
                     ' 2.
                     httpResponse = httpWebRequest.GetResponse()
                  Catch wex As WebException
                     Try
                        Dim webResponse As WebResponse
                        webResponse = wex.Response
                        If webResponse Is Nothing Then
                           ok = False
                           iultimonumeroerror = 111
                           strUltimoMensajeError = wex.Message
                           Exit Try
                        End If
                        httpResponse = webResponse
                        If httpResponse.StatusCode = HttpStatusCode.BadRequest Then
                           ' sigue porque puede traer el mensaje de error en formato json
                        Else
                           ok = False
                           iultimonumeroerror = 111
                           strUltimoMensajeError = wex.Message
                        End If
                     Catch ex As Exception
                        ok = False
                        iultimonumeroerror = 2
                        strUltimoMensajeError = ex.Message
                     End Try
                  Catch ex As Exception
                     ok = False
                     iultimonumeroerror = 112
                     strUltimoMensajeError = ex.Message
                  End Try
               End If

               If ok Then
                  Dim streamReader As StreamReader = Nothing

                  Try
                     streamReader = New StreamReader(httpResponse.GetResponseStream())
                  Catch ex As Exception
                     ok = False
                     iultimonumeroerror = 113
                     strUltimoMensajeError = ex.Message
                  End Try

                  If ok Then
                     Try
                        respuesta = streamReader.ReadToEnd()
                     Catch ex As Exception
                        ok = False
                        iultimonumeroerror = 113
                        strUltimoMensajeError = ex.Message
                     End Try

                     streamReader.Close()
                     httpResponse.Close()
                     ' resultado keeps the raw reply text even when the parse or error check below
                     ' fails, so the caller can show what the server sent.
                     xApiRespuesta.resultado = respuesta

                     If xApiRespuesta.resultado = "" Then
                        ok = False
                        strUltimoMensajeError = "respuesta vacia"
                     Else

                        ' Unlike the ticket case, the reply is logged before parsing, so
                        ' malformed replies are also kept.
                        If ArchivoXMLEnviado = "" Then
                        Else
                           Try
                              File.WriteAllText(ArchivoXMLRecibido, respuesta)
                           Catch ex As Exception
                              ArchivoXMLError = ex.Message
                           End Try
                        End If

                        Dim objectResponse As Dictionary(Of String, Object) = Nothing
                        Try
                           ' Any JSON object is accepted here. The "error" and "url" keys are
                           ' looked up below, and a body that is not an object ends as 222.
                           objectResponse = js.Deserialize(Of Dictionary(Of String, Object))(respuesta)
                        Catch ex As Exception
                           iultimonumeroerror = 222
                           strUltimoMensajeError = "respuesta formato erroneo" & ex.Message
                           ok = False
                        End Try

                        If Not objectResponse Is Nothing Then
                           Dim cerror As String
                           cerror = objectResponse("error")
                           If cerror = "" Then
                              ' On success only the "url" of the reply is kept, and it must be
                              ' present.
                              xApiRespuesta.url = objectResponse("url")
                           Else
                              iultimonumeroerror = 2
                              strUltimoMensajeError = cerror
                              ok = False
                           End If
                        End If
                     End If

                  End If
               End If
            End If
         ' Uploads a file as the raw request body, signed the same way as VALROLIO, and keeps the
         ' url from the JSON reply. It differs in three ways: the body is the Base64 text of the
         ' RUTAARCHIVO file instead of JSON, POST and PUT default to text/plain, and the query
         ' adds tipocomando from the tag entry of datos.
         Case "VALROLIOPDF" 'valrolio version 1

            If LicenciaCodigo.ToLower.Trim = "usuario.autorizado@example.com" Then
            Else
               strUltimoMensajeError = "licencia no valida " & LicenciaCodigo
               iultimonumeroerror = 0
               ok = False
               Return ok
            End If

            curl = xApiEnvio.cURL

            Dim httpWebRequest As HttpWebRequest

            httpWebRequest = Nothing
            Dim js As JavaScriptSerializer

            js = New JavaScriptSerializer()

            Dim cadenaarchivo As String
            ' cadenaarchivo stays "" unless a RUTAARCHIVO read succeeds, and whatever it holds
            ' becomes the whole body.
            cadenaarchivo = ""

            Dim fecharegistro1 As DateTime = DateTime.UtcNow

            Dim sello As String
            sello = fecharegistro1.ToString("yyyy-MM-ddTHH:mm:ss", CultureInfo.InvariantCulture)

            ' grabar los datos del APIenvio 
            If ArchivoXMLEnviado = "" Then
            Else
               Try
                  File.WriteAllText(ArchivoXMLEnviado, curl & vbCrLf)
                  File.AppendAllText(ArchivoXMLEnviado, xApiEnvio.cURLmetodo & vbCrLf)
                  File.AppendAllText(ArchivoXMLEnviado, xApiEnvio.cTipoMetodo & vbCrLf)
                  File.AppendAllText(ArchivoXMLEnviado, "parametros" & vbCrLf)
                  If xApiEnvio.parametros Is Nothing Then
                  Else
                     For Each xdato As KeyValuePair(Of String, String) In xApiEnvio.parametros
                        If xdato.Key = "authPass" Then
                           File.AppendAllText(ArchivoXMLEnviado, xdato.Key & "=*" & xdato.Value.Length.ToString & vbCrLf)
                        Else
                           File.AppendAllText(ArchivoXMLEnviado, xdato.Key & "=" & xdato.Value & vbCrLf)
                        End If
                     Next
                  End If
                  File.AppendAllText(ArchivoXMLEnviado, "autorizacion" & vbCrLf)
                  If xApiEnvio.autorizacion Is Nothing Then
                  Else
                     For Each xdato As KeyValuePair(Of String, String) In xApiEnvio.autorizacion
                        If xdato.Key = "authPass" Then
                           File.AppendAllText(ArchivoXMLEnviado, xdato.Key & "=*" & xdato.Value.Length.ToString & vbCrLf)
                        Else
                           File.AppendAllText(ArchivoXMLEnviado, xdato.Key & "=" & xdato.Value & vbCrLf)
                        End If
                     Next
                  End If
                  File.AppendAllText(ArchivoXMLEnviado, "datos" & vbCrLf)
                  If xApiEnvio.datos Is Nothing Then
                  Else
                     For Each xdato As KeyValuePair(Of String, String) In xApiEnvio.datos
                        File.AppendAllText(ArchivoXMLEnviado, xdato.Key & "=" & xdato.Value & vbCrLf)
                     Next
                  End If
               Catch ex As Exception
                  ArchivoXMLError = ex.Message
               End Try
            End If

            Dim metodo As String
            metodo = xApiEnvio.cURLmetodo

            Dim sbUrl As StringBuilder = New StringBuilder
            Dim primero As Boolean
            primero = False

            Dim datos As Dictionary(Of String, String)
            datos = New Dictionary(Of String, String)
            Dim dataarchivo() As Byte
            dataarchivo = Nothing

            If xApiEnvio.datos Is Nothing Then
            Else
               For Each xdato As KeyValuePair(Of String, String) In xApiEnvio.datos
                  If xdato.Key.ToUpper.Trim = "RUTAARCHIVO" Then
                     Try
                        ' A failed read sets error 3 and ok False. As in VALROLIO, the loop goes
                        ' on copying the remaining keys.
                        dataarchivo = File.ReadAllBytes(xdato.Value)
                     Catch ex As Exception
                        iultimonumeroerror = 3
                        strUltimoMensajeError = ex.Message
                        ok = False
                     End Try
                     If ok Then
                        datos.Add("archivo1", Convert.ToBase64String(dataarchivo))
                        ' The request body is the raw Base64 of the file, not JSON. Base64 is
                        ' plain ASCII, so the ASCII encoding below changes nothing. With no
                        ' RUTAARCHIVO the body is empty.
                        cadenaarchivo = Convert.ToBase64String(dataarchivo)
                        datos.Add("extension", Path.GetExtension(xdato.Value).ToUpper)
                     End If
                  Else
                     datos.Add(xdato.Key, xdato.Value)
                  End If
               Next
            End If

            ' sello is the UTC stamp taken above, and it is also the text signed into usuario.
            datos.Add("sello", sello)

            ' The token check comes after the file read, so error 33 overwrites an earlier error 3
            ' when both the file and the token are missing.
            If xvalroliotoken Is Nothing Then
               ok = False
               iultimonumeroerror = 33
               strUltimoMensajeError = "sin token"
            End If

            If ok Then
               Dim jsa As JavaScriptSerializer
               jsa = New JavaScriptSerializer()


               Dim kt As Object = xvalroliotoken.token
               ' The token text in UTF-8 keys the HMAC, exactly as in VALROLIO.
               Dim gt As Byte() = System.Text.Encoding.UTF8.GetBytes(kt)

               If xApiEnvio.parametros Is Nothing Then
               Else
                  For Each xdato As KeyValuePair(Of String, String) In xApiEnvio.parametros
                     If primero Then
                        sbUrl.Append(xdato.Key & "=").Append(xdato.Value)
                        primero = False
                     Else
                        sbUrl.Append("&" & xdato.Key & "=").Append(xdato.Value)
                     End If
                  Next
               End If

               Dim hmac1 As HMACSHA256
               Dim hash1 As Byte()
               Dim usuarioHashed1 As String

               hmac1 = New HMACSHA256(gt)
               hash1 = hmac1.ComputeHash(Encoding.UTF8.GetBytes(sello))

               usuarioHashed1 = Convert.ToBase64String(hash1)
               If sbUrl.Length > 0 Then sbUrl.Append("&")
               ' With no parametros the query becomes "usuario=" and the encoded signature, then
               ' "&tipocomando=" and the tag value.
               sbUrl.Append("usuario=").Append(HttpUtility.UrlEncode(usuarioHashed1))

               ' xApiEnvio.datos must hold a "tag" key, and its value is appended unencoded.
               sbUrl.Append("&tipocomando=").Append(xApiEnvio.datos("tag"))

               Dim u2 As New StringBuilder(metodo)

               ' usuario and tipocomando are always present, so "?" is always added.
               If sbUrl.ToString = "" Then
               Else
                  u2.Append("?").Append(sbUrl.ToString)
               End If

               If ok Then
                  Try
                     uri = New Uri(String.Format(curl & u2.ToString))
                  Catch ex As Exception
                     ok = False
                  End Try
               End If
            End If

            If ok Then
               Try
                  httpWebRequest = WebRequest.Create(uri)
               Catch ex As Exception
                  ok = False
               End Try
            End If

            If ok Then
               Dim httpResponse As HttpWebResponse = Nothing
               httpWebRequest.Method = xApiEnvio.cTipoMetodo

               If xApiEnvio.cTipoMetodo = "POST" Or xApiEnvio.cTipoMetodo = "PUT" Then
                  ' For POST and PUT the Base64 body is sent as text/plain unless tipocontenido
                  ' overrides it.
                  httpWebRequest.ContentType = "text/plain"
               Else
                  httpWebRequest.ContentType = "text/html;charset=UTF-8"
               End If

               httpWebRequest.Accept = "application/json"

               If xApiEnvio.tipocontenido Is Nothing Then
               Else
                  httpWebRequest.ContentType = xApiEnvio.tipocontenido
               End If

               Dim byteDATA As Byte() = System.Text.Encoding.ASCII.GetBytes(cadenaarchivo)
               ' ContentLength is the Base64 length, which is four characters for every three file
               ' bytes, rounded up. For example, a 10-byte file gives 16.
               httpWebRequest.ContentLength = byteDATA.Length

               ' A failure while writing the body is caught here as error 113.
               Try
                  Using stream As Stream = httpWebRequest.GetRequestStream()
                     stream.Write(byteDATA, 0, byteDATA.Length)
                  End Using
               Catch ex As Exception
                  ok = False
                  iultimonumeroerror = 113
                  strUltimoMensajeError = ex.Message
               End Try

               If ok Then
                  Try
                     ' GetResponse can throw as in the other cases, and a 400 is still read for
                     ' its JSON error.
                     httpResponse = httpWebRequest.GetResponse()
                  Catch wex As WebException
                     Try
                        Dim webResponse As WebResponse
                        webResponse = wex.Response
                        If webResponse Is Nothing Then
                           ok = False
                           iultimonumeroerror = 111
                           strUltimoMensajeError = wex.Message
                           Exit Try
                        End If
                        httpResponse = webResponse
                        If httpResponse.StatusCode = HttpStatusCode.BadRequest Then
                           ' sigue porque puede traer el mensaje de error en formato json
                        Else
                           ok = False
                           iultimonumeroerror = 111
                           strUltimoMensajeError = wex.Message
                        End If
                     Catch ex As Exception
                        ok = False
                        iultimonumeroerror = 2
                        strUltimoMensajeError = ex.Message
                     End Try
                  Catch ex As Exception
                     ok = False
                     iultimonumeroerror = 112
                     strUltimoMensajeError = ex.Message
                  End Try
               End If

               If ok Then
                  Dim streamReader As StreamReader = Nothing

                  Try
                     streamReader = New StreamReader(httpResponse.GetResponseStream())
                  Catch ex As Exception
                     ok = False
                     iultimonumeroerror = 113
                     strUltimoMensajeError = ex.Message
                  End Try

                  If ok Then
                     Try
                        respuesta = streamReader.ReadToEnd()
                     Catch ex As Exception
                        ok = False
                        iultimonumeroerror = 113
                        strUltimoMensajeError = ex.Message
                     End Try

                     streamReader.Close()
                     httpResponse.Close()
                     xApiRespuesta.resultado = respuesta

                     If xApiRespuesta.resultado = "" Then
                        ok = False
                        strUltimoMensajeError = "respuesta vacia"
                     Else

                        ' The reply is logged before parsing, as in VALROLIO, so a malformed reply
                        ' is still on disk when the call fails with 222.
                        If ArchivoXMLEnviado = "" Then
                        Else
                           Try
                              File.WriteAllText(ArchivoXMLRecibido, respuesta)
                           Catch ex As Exception
                              ArchivoXMLError = ex.Message
                           End Try
                        End If


                        Dim objectResponse As Dictionary(Of String, Object) = Nothing
                        Try
                           objectResponse = js.Deserialize(Of Dictionary(Of String, Object))(respuesta)
                        Catch ex As Exception
                           iultimonumeroerror = 222
                           strUltimoMensajeError = "respuesta formato erroneo" & ex.Message
                           ok = False
                        End Try

                        If Not objectResponse Is Nothing Then
                           Dim cerror As String
                           cerror = objectResponse("error")
                           If cerror = "" Then
                              ' Besides the raw text in resultado, url is the only value taken
                              ' from the reply.
                              xApiRespuesta.url = objectResponse("url")
                           Else
                              iultimonumeroerror = 2
                              strUltimoMensajeError = cerror
                              ok = False
                           End If
                        End If
                     End If


                  End If
               End If
            End If
         ' Makes no network call. It only loads the token that the login case stored as XML in
         ' telepromarchivotoken. Any failure, including a missing file, gives error 6.
         Case "leerticket".ToUpper

            Dim streamReader As StreamReader
            Try
               ' StreamReader reads the file as UTF-8 by default, and the reader is closed right
               ' after reading, before any parsing.
               streamReader = New StreamReader(xApiEnvio.telepromarchivotoken)
               datosJson = streamReader.ReadToEnd
               streamReader.Close()

               Dim xserializado3 As XmlSerializer
               xserializado3 = New XmlSerializer(GetType(telepromtoken))

               ' The text is turned back into bytes with ASCII, so any character outside ASCII
               ' becomes "?" before the XML is read.
               Dim encoding12 As New System.Text.ASCIIEncoding()
               Dim byteArray As Byte() = encoding12.GetBytes(datosJson)
               Dim memoryStream3 As New MemoryStream(byteArray)

               ' XmlSerializer returns Object, and the result goes into
               ' xApiRespuesta.telepromtoken. XML that does not match telepromtoken throws into
               ' the error 6 catch.
               xApiRespuesta.telepromtoken = xserializado3.Deserialize(memoryStream3)

            Catch ex As Exception
               ok = False
               iultimonumeroerror = 6
               strUltimoMensajeError = ex.Message

            End Try

         ' The login call. cURLservidor must equal this base URL, ignoring case, and cURLmetodo
         ' is appended to form the full address.
         Case "http://servicio.example/".ToUpper
            ' The address is cURLservidor as given, not upper-cased, followed by cURLmetodo.
            curl = xApiEnvio.cURLservidor & xApiEnvio.cURLmetodo

            ' grabar los datos del APIenvio 
            If ArchivoXMLEnviado = "" Then
            Else
               Try
                  File.WriteAllText(ArchivoXMLEnviado, curl & vbCrLf)
                  File.AppendAllText(ArchivoXMLEnviado, xApiEnvio.cURLmetodo & vbCrLf)
                  File.AppendAllText(ArchivoXMLEnviado, xApiEnvio.cTipoMetodo & vbCrLf)
                  File.AppendAllText(ArchivoXMLEnviado, "archivotoken:" & xApiEnvio.telepromarchivotoken & vbCrLf)
                  ' The password is logged only by its length.
                  File.AppendAllText(ArchivoXMLEnviado, "teleprompassword:*" & xApiEnvio.teleprompassord.Length.ToString & vbCrLf)
                  File.AppendAllText(ArchivoXMLEnviado, "telepromusuario:*" & xApiEnvio.telepromusuario & vbCrLf)
               Catch ex As Exception
                  ArchivoXMLError = ex.Message
               End Try
            End If

            Dim js2 As JavaScriptSerializer
            js2 = New JavaScriptSerializer()

            Dim request As HttpWebRequest
            request = HttpWebRequest.Create(curl)
            ' The login is always a JSON POST, whatever cTipoMetodo says. cTipoMetodo is only
            ' logged.
            request.ContentType = "application/json"
            request.Method = "POST"
            request.Accept = "application/json"
            Dim datoslogin As Dictionary(Of String, String)
            datoslogin = New Dictionary(Of String, String)
            datoslogin.Add("usernamme", xApiEnvio.telepromusuario)
            datoslogin.Add("password", xApiEnvio.teleprompassord)

            Dim js As JavaScriptSerializer
            js = New JavaScriptSerializer()
            Dim json As String = js.Serialize(datoslogin)

            ' The user and password are inserted JavaScript-escaped between double quotes.
            json = "{'username': ""marcador1"", 'password': ""marcador2""}"
            ' JavaScriptStringEncode escapes characters that would end or break a quoted string.
            ' For example, a password a"b becomes a\"b, and a backslash becomes two backslashes.
            json = json.Replace("marcador1", HttpUtility.JavaScriptStringEncode(xApiEnvio.telepromusuario))
            json = json.Replace("marcador2", HttpUtility.JavaScriptStringEncode(xApiEnvio.teleprompassord))


            Try
               ' StreamWriter writes UTF-8 without a byte order mark. Close flushes the text and
               ' closes the request stream, which has to happen before GetResponse sends the
               ' request.
               Dim postReqWriter = New StreamWriter(request.GetRequestStream)
               postReqWriter.Write(json)
               postReqWriter.Close()

               Dim response As HttpWebResponse
               ' There is no special 400 handling here. Any non-2xx status throws a WebException
               ' and ends as error 99 below, with no reply text kept.
               response = request.GetResponse()
               Dim streamReader As StreamReader

               streamReader = New StreamReader(response.GetResponseStream)

               respuesta = streamReader.ReadToEnd
               streamReader.Close()
               response.Close()

               ' The JSON reply must map onto telepromtoken. It is re-serialized as XML and
               ' overwrites telepromarchivotoken, which leerticket and the SMS case read back.
               xApiRespuesta.telepromtoken = js2.Deserialize(Of telepromtoken)(respuesta)

               ' grabar en el archivo DBC el token
               Dim xserializado As XmlSerializer
               xserializado = New XmlSerializer(GetType(telepromtoken))

               Dim encoding1 As New System.Text.ASCIIEncoding()

               Dim newMemoryStream As New MemoryStream()

               xserializado.Serialize(newMemoryStream, xApiRespuesta.telepromtoken)
               ' The position is reset to 0 after serializing. Without it, ReadToEnd would start
               ' at the end of the stream and return an empty string, and an empty token file
               ' would be written.
               newMemoryStream.Position = 0
               Dim archivoRespuestaSer12 As New StreamReader(newMemoryStream)
               Dim cadena1 As String
               cadena1 = archivoRespuestaSer12.ReadToEnd

               Try
                  ' StreamWriter creates the file or replaces its content, and WriteLine adds a
                  ' line break after the XML.
                  Dim archivoEnviado As New StreamWriter(xApiEnvio.telepromarchivotoken)
                  archivoEnviado.WriteLine(cadena1)
                  archivoEnviado.Close()

               Catch ex As Exception
                  ' A failure to store the token sets error 6 but keeps ok True, and the token
                  ' is still returned in xApiRespuesta.
                  iultimonumeroerror = 6
                  strUltimoMensajeError = ex.Message

               End Try

            Catch ex As Exception
               ' Any failure in the call or in reading the reply ends here as error 99, and the
               ' reply is not logged.
               strUltimoMensajeError = ex.Message
               iultimonumeroerror = 99
               ok = False
            End Try

         ' Sends one SMS message using the bearer token saved by the login case. The token file is
         ' read and parsed first, and then a single JSON message is posted. The raw reply is
         ' returned in resultado and written to ArchivoXMLRecibido. Errors are 5 for reading the
         ' file, 6 for parsing it or writing the reply, and 80 for sending.
         Case "http://servicio.example/api/".ToUpper
            curl = xApiEnvio.cURLservidor & xApiEnvio.cURLmetodo

            ' grabar los datos del APIenvio 
            If ArchivoXMLEnviado = "" Then
            Else
               Try
                  File.WriteAllText(ArchivoXMLEnviado, curl & vbCrLf)
                  File.AppendAllText(ArchivoXMLEnviado, xApiEnvio.cURLmetodo & vbCrLf)
                  File.AppendAllText(ArchivoXMLEnviado, xApiEnvio.cTipoMetodo & vbCrLf)
                  File.AppendAllText(ArchivoXMLEnviado, "archivotoken:" & xApiEnvio.telepromarchivotoken & vbCrLf)
                  File.AppendAllText(ArchivoXMLEnviado, "telepromid:*" & xApiEnvio.telepromid & vbCrLf)
                  File.AppendAllText(ArchivoXMLEnviado, "telepromnumero:*" & xApiEnvio.telepromnumero & vbCrLf)
                  File.AppendAllText(ArchivoXMLEnviado, "telepromtexto:*" & xApiEnvio.telepromtexto & vbCrLf)
               Catch ex As Exception
                  ArchivoXMLError = ex.Message
               End Try
            End If

            ' Declarar el toke para enviarmensaje

            Try
               Dim tokenArchivo As StreamReader

               ' The SMS case needs the token file written by a prior login call. A missing or
               ' unreadable file gives error 5, and invalid XML gives error 6.
               tokenArchivo = New StreamReader(xApiEnvio.telepromarchivotoken)
               ' datosJson holds the XML text of the token file here.
               datosJson = tokenArchivo.ReadToEnd

               tokenArchivo.Close()

            Catch ex As Exception
               ok = False
               iultimonumeroerror = 5
               strUltimoMensajeError = ex.Message

            End Try

            If ok Then

               Try
                  Dim xserializado As XmlSerializer
                  xserializado = New XmlSerializer(GetType(telepromtoken))

                  Dim encoding As New System.Text.ASCIIEncoding()
                  Dim byteArray1 As Byte() = encoding.GetBytes(datosJson)
                  Dim memoryStream As New MemoryStream(byteArray1)

                  ' The parsed token is stored on xApiEnvio.teleprom, the input object, and stays
                  ' there after the call. Only its token field is used below.
                  xApiEnvio.teleprom = xserializado.Deserialize(memoryStream)

               Catch ex As Exception
                  ok = False
                  iultimonumeroerror = 6
                  strUltimoMensajeError = ex.Message
               End Try
            End If


            If ok Then
               Dim js2 As JavaScriptSerializer
               js2 = New JavaScriptSerializer()

               Dim request As HttpWebRequest
               request = HttpWebRequest.Create(curl)
               request.ContentType = "application/json"
               request.Method = "POST"
               request.Accept = "application/json"
               ' The header value is "Bearer " followed by the stored token. Any non-2xx status,
               ' such as a rejected token, throws into the error 80 catch.
               request.Headers.Add("authorization", "Bearer " & xApiEnvio.teleprom.token)

               ' The template uses single-quoted JSON. id and phone are inserted unescaped, so
               ' neither may contain a single quote or a backslash; the text is JavaScript-escaped.
               Dim json As String = "{'origen':'SMS_CORTO', 'mensajes':[{'identificador':'xxxxid','telefono':'xxxxnumero','mensaje':'xxxxmensaje'}]}"


               json = json.Replace("xxxxid", xApiEnvio.telepromid)
               json = json.Replace("xxxxnumero", xApiEnvio.telepromnumero)
               ' The message text is escaped, so, for example, a line break becomes \n and
               ' multi-line text stays inside one JSON string.
               json = json.Replace("xxxxmensaje", HttpUtility.JavaScriptStringEncode(xApiEnvio.telepromtexto))

               Try
                  Dim postReqWriter = New StreamWriter(request.GetRequestStream)
                  postReqWriter.Write(json)
                  postReqWriter.Close()

                  Dim response As HttpWebResponse
                  response = request.GetResponse()

                  Dim streamReader As StreamReader

                  streamReader = New StreamReader(response.GetResponseStream)
                  ' The reply is kept raw and not checked, so any 2xx reply counts as success.
                  xApiRespuesta.resultado = streamReader.ReadToEnd
                  streamReader.Close()
                  response.Close()

               Catch ex As Exception
                  strUltimoMensajeError = ex.Message
                  iultimonumeroerror = 80
                  ok = False
               End Try

               ' The reply is written to ArchivoXMLRecibido whether or not a send log path is
               ' set. A write failure overwrites the error number and message, including an
               ' earlier 80, but does not change ok.
               Try
                  ' After a failed send, resultado has not been assigned by this call, so the file
                  ' gets only a line break. The file is replaced on each call.
                  Dim archivoEnviado As New StreamWriter(ArchivoXMLRecibido)
                  archivoEnviado.WriteLine(xApiRespuesta.resultado)
                  archivoEnviado.Close()

               Catch ex As Exception
                  iultimonumeroerror = 6
                  strUltimoMensajeError = ex.Message
               End Try
            End If
         ' A plain call with no license check and no signing. parametros form the query after
         ' cURLservidor and cURLmetodo, POST sends datos as a form-encoded body, and the reply is
         ' returned raw.
         Case "nousar".ToUpper
            ' Here the address base is cURLservidor itself.
            curl = xApiEnvio.cURLservidor

            ' grabar los datos del APIenvio 
            If ArchivoXMLEnviado = "" Then
            Else
               Try
                  File.WriteAllText(ArchivoXMLEnviado, curl & vbCrLf)
                  File.AppendAllText(ArchivoXMLEnviado, xApiEnvio.cURLmetodo & vbCrLf)
                  File.AppendAllText(ArchivoXMLEnviado, xApiEnvio.cTipoMetodo & vbCrLf)
                  File.AppendAllText(ArchivoXMLEnviado, "parametros" & vbCrLf)
                  ' These loops don't test for Nothing. A missing list stops the log at that
                  ' point, with the exception in ArchivoXMLError. Values under "password" are
                  ' masked as well.
                  For Each xdato As KeyValuePair(Of String, String) In xApiEnvio.parametros
                     If xdato.Key = "authPass" Or xdato.Key = "password" Then
                        File.AppendAllText(ArchivoXMLEnviado, xdato.Key & "=*" & xdato.Value.Length.ToString & vbCrLf)
                     Else
                        File.AppendAllText(ArchivoXMLEnviado, xdato.Key & "=" & xdato.Value & vbCrLf)
                     End If
                  Next
                  File.AppendAllText(ArchivoXMLEnviado, "datos" & vbCrLf)
                  For Each xdato As KeyValuePair(Of String, String) In xApiEnvio.datos
                     File.AppendAllText(ArchivoXMLEnviado, xdato.Key & "=" & xdato.Value & vbCrLf)
                  Next
               Catch ex As Exception
                  ArchivoXMLError = ex.Message
               End Try
            End If

            Dim metodo As String
            metodo = xApiEnvio.cURLmetodo

            Dim sbUrl As StringBuilder = New StringBuilder
            Dim primero As Boolean
            ' primero starts True here, so the first parameter has no leading "&". For example,
            ' a=1 then b=2 give "a=1&b=2".
            primero = True
            If xApiEnvio.parametros Is Nothing Then
            Else
               For Each kvp As KeyValuePair(Of String, String) In xApiEnvio.parametros
                  If primero Then
                     sbUrl.Append(kvp.Key & "=").Append(kvp.Value)
                     primero = False
                  Else
                     sbUrl.Append("&" & kvp.Key & "=").Append(kvp.Value)
                  End If
               Next
            End If

            Dim stb As New StringBuilder(metodo)
            ' "?" is always appended, even with no parameters.
            stb.Append("?").Append(sbUrl.ToString)
            If ok Then
               Try
                  uri = New Uri(String.Format(curl & stb.ToString))
               Catch ex As Exception
                  ok = False
               End Try
            End If

            Dim js As JavaScriptSerializer
            js = New JavaScriptSerializer
            Dim httpWebRequest As HttpWebRequest
            httpWebRequest = Nothing
            If ok Then

               Try
                  httpWebRequest = WebRequest.Create(uri)
               Catch ex As Exception
                  ok = False
               End Try
            End If

            If ok Then

               Dim httpResponse As HttpWebResponse = Nothing
               httpWebRequest.Method = xApiEnvio.cTipoMetodo
               ' Only the exact upper-case "POST" gets the form content type, and tipocontenido is
               ' not consulted in this case.
               If xApiEnvio.cTipoMetodo = "POST" Then
                  httpWebRequest.ContentType = "application/x-www-form-urlencoded"
               Else
                  httpWebRequest.ContentType = "text/html;charset=UTF-8"
               End If
               httpWebRequest.Accept = "application/json"

               ' The body is sent only for POST with datos present. With GET, or with POST but no
               ' datos, no body is written and ContentLength stays unset.
               If xApiEnvio.cTipoMetodo = "POST" And (Not xApiEnvio.datos Is Nothing) Then
                  primero = True
                  Dim datosTxt As String
                  datosTxt = ""
                  For Each xdato As KeyValuePair(Of String, String) In xApiEnvio.datos
                     If primero Then
                        ' Values are percent-escaped but keys are not, e.g. a value "a b" is
                        ' sent as "a%20b".
                        datosTxt = xdato.Key & "=" & Uri.EscapeDataString(xdato.Value)
                        primero = False
                     Else
                        ' Each later pair is joined with "&". A value "x&y" is sent as "x%26y", so
                        ' it cannot split into two pairs.
                        datosTxt = datosTxt & "&" & xdato.Key & "=" & Uri.EscapeDataString(xdato.Value)
                     End If
                  Next

                  ' EscapeDataString leaves only ASCII in the values, so ASCII is enough for them.
                  ' A non-ASCII character in a key becomes "?".
                  Dim byteDATA As Byte() = System.Text.Encoding.ASCII.GetBytes(datosTxt)
                  httpWebRequest.ContentLength = byteDATA.Length
                  Try
                     Using stream As Stream = httpWebRequest.GetRequestStream()
                        stream.Write(byteDATA, 0, byteDATA.Length)
                     End Using
                  Catch ex As Exception
                     ok = False
                     iultimonumeroerror = 113
                     strUltimoMensajeError = ex.Message
                  End Try
               End If

               If ok Then
                  Try
                     httpResponse = httpWebRequest.GetResponse()
                  Catch wex As WebException
                     ' There is no Nothing check here. Without a response, reading StatusCode
                     ' throws and lands in the inner catch as error 2 rather than 111.
                     Dim webResponse As WebResponse
                     webResponse = wex.Response
                     Try
                        httpResponse = webResponse
                        If httpResponse.StatusCode = HttpStatusCode.BadRequest Then
                           ' sigue porque puede traer el mensaje de error en formato json
                        Else
                           ok = False
                           iultimonumeroerror = 111
                           strUltimoMensajeError = wex.Message
                        End If
                     Catch ex As Exception
                        ok = False
                        iultimonumeroerror = 2
                        strUltimoMensajeError = ex.Message
                     End Try
                  Catch ex As Exception
                     ok = False
                     iultimonumeroerror = 112
                     strUltimoMensajeError = ex.Message
                  End Try
               End If

               If ok Then
                  Dim streamReader As StreamReader = Nothing

                  Try
                     streamReader = New StreamReader(httpResponse.GetResponseStream())
                  Catch ex As Exception
                     ok = False
                     iultimonumeroerror = 113
                     strUltimoMensajeError = ex.Message
                  End Try
                  If ok Then
                     Try
                        respuesta = streamReader.ReadToEnd()
                     Catch ex As Exception
                        ok = False
                        iultimonumeroerror = 113
                        strUltimoMensajeError = ex.Message
                     End Try
                     streamReader.Close()
                     httpResponse.Close()

                     ' The reply is returned raw and not parsed, so an empty or error body
                     ' still leaves ok True.
                     xApiRespuesta.resultado = respuesta


                     If ArchivoXMLEnviado = "" Then
                     Else
                        Try
                           ' The reply is logged only when the send log path is set, and it
                           ' replaces the previous reply file.
                           File.WriteAllText(ArchivoXMLRecibido, respuesta)
                        Catch ex As Exception
                           ArchivoXMLError = ex.Message
                        End Try
                     End If

                  End If
               End If

            End If

         ' A generic REST call. parametros form the query, an optional Basic Authorization header
         ' comes from autorizacion, and POST or PUT send datos as a JSON body. Unlike the signed
         ' cases, there is no license check and no token, and the raw reply is returned unparsed.
         Case "WOOCOMMERCE"

            ' Preferido: Usar HTTPS
            ' Si tu hosting y configuración SSL soportan HTTPS, úsalo para conectar con la API REST. Apache/Nginx maneja las conexiones HTTPS.
            ' URL: https://...
            ' Token: De registro
            ' Usuario:
            ' Password: X

            ' grabar los datos del APIenvio 
            curl = xApiEnvio.cURL

            If ArchivoXMLEnviado = "" Then
            Else
               Try
                  File.WriteAllText(ArchivoXMLEnviado, curl & vbCrLf)
                  File.AppendAllText(ArchivoXMLEnviado, xApiEnvio.cURLmetodo & vbCrLf)
                  File.AppendAllText(ArchivoXMLEnviado, xApiEnvio.cTipoMetodo & vbCrLf)
                  File.AppendAllText(ArchivoXMLEnviado, "parametros" & vbCrLf)
                  If xApiEnvio.parametros Is Nothing Then
                  Else
                     For Each xdato As KeyValuePair(Of String, String) In xApiEnvio.parametros
                        If xdato.Key = "authPass" Then
                           File.AppendAllText(ArchivoXMLEnviado, xdato.Key & "=*" & xdato.Value.Length.ToString & vbCrLf)
                        Else
                           File.AppendAllText(ArchivoXMLEnviado, xdato.Key & "=" & xdato.Value & vbCrLf)
                        End If
                     Next
                  End If
                  File.AppendAllText(ArchivoXMLEnviado, "autorizacion" & vbCrLf)
                  If xApiEnvio.autorizacion Is Nothing Then
                  Else
                     For Each xdato As KeyValuePair(Of String, String) In xApiEnvio.autorizacion
                        If xdato.Key = "authPass" Then
                           File.AppendAllText(ArchivoXMLEnviado, xdato.Key & "=*" & xdato.Value.Length.ToString & vbCrLf)
                        Else
                           File.AppendAllText(ArchivoXMLEnviado, xdato.Key & "=" & xdato.Value & vbCrLf)
                        End If
                     Next
                  End If
                  File.AppendAllText(ArchivoXMLEnviado, "datos" & vbCrLf)
                  If xApiEnvio.datos Is Nothing Then
                  Else
                     For Each xdato As KeyValuePair(Of String, String) In xApiEnvio.datos
                        File.AppendAllText(ArchivoXMLEnviado, xdato.Key & "=" & xdato.Value & vbCrLf)
                     Next
                  End If
               Catch ex As Exception
                  ArchivoXMLError = ex.Message
               End Try
            End If

            Dim metodo As String
            metodo = xApiEnvio.cURLmetodo

            Dim sbUrl As StringBuilder = New StringBuilder
            Dim primero As Boolean
            ' primero starts True, so the query has no leading "&". With no parametros, the
            ' address is cURL plus cURLmetodo with no "?".
            primero = True
            If xApiEnvio.parametros Is Nothing Then
            Else
               For Each kvp As KeyValuePair(Of String, String) In xApiEnvio.parametros
                  If primero Then
                     sbUrl.Append(kvp.Key & "=").Append(kvp.Value)
                     primero = False
                  Else
                     sbUrl.Append("&" & kvp.Key & "=").Append(kvp.Value)
                  End If
               Next
            End If

            Dim stb As New StringBuilder(metodo)
            If sbUrl.ToString = "" Then
            Else
               stb.Append("?").Append(sbUrl.ToString)
            End If
            If ok Then
               Try
                  uri = New Uri(String.Format(curl & stb.ToString))
               Catch ex As Exception
                  ok = False
               End Try
            End If

            Dim js As JavaScriptSerializer
            js = New JavaScriptSerializer
            Dim httpWebRequest As HttpWebRequest
            httpWebRequest = Nothing

            If ok Then
               Try
                  httpWebRequest = WebRequest.Create(uri)
               Catch ex As Exception
                  ok = False
               End Try
            End If

            If ok Then
               Dim httpResponse As HttpWebResponse = Nothing
               httpWebRequest.Method = xApiEnvio.cTipoMetodo
               'Json
               If xApiEnvio.cTipoMetodo = "POST" Or xApiEnvio.cTipoMetodo = "PUT" Then
                  httpWebRequest.ContentType = "application/json"
               Else
                  httpWebRequest.ContentType = "text/html;charset=UTF-8"
               End If
               httpWebRequest.Accept = "application/json"
               If xApiEnvio.tipocontenido Is Nothing Then
               Else
                  httpWebRequest.ContentType = xApiEnvio.tipocontenido
               End If


               ' Authentication is chosen after the content type is set and before the body is
               ' written, because headers must be in place before the request stream opens.
               Select Case xApiEnvio.autorizaciontipo
                  Case 1
                     ' Basic authentication
                     Try
                        Dim credencialBasica As String
                        ' authPass must already hold "user:password", since the whole trimmed
                        ' value is Base64-encoded. For example, "ck:cs" becomes "Y2s6Y3M=". The
                        ' bytes come from the system ANSI code page.
                        credencialBasica = xApiEnvio.autorizacion.Item("authPass").ToString.Trim
                        credencialBasica = Convert.ToBase64String(System.Text.Encoding.[Default].GetBytes(credencialBasica))
                        ' The Add overload that takes a single "Name: value" string splits it at
                        ' the colon. This adds an Authorization header whose value is "Basic "
                        ' followed by the Base64 text.
                        httpWebRequest.Headers.Add("Authorization: Basic " & credencialBasica)
                     Catch ex As Exception
                        ' A missing authPass entry, or autorizacion being Nothing, ends here with
                        ' ok False and only a message, and the number stays 0.
                        ok = False
                        strUltimoMensajeError = ex.Message
                     End Try
                  ' Type 2 and any other value add no Authorization header.
                  Case 2
                     ' Oauth authentication
                  Case Else
               End Select

               ' Only POST or PUT with datos send a body. The datos dictionary serializes to an
               ' object like {"sku":"A1","name":"x"}, so every value in the body is a string.
               If (xApiEnvio.cTipoMetodo = "POST" Or xApiEnvio.cTipoMetodo = "PUT") And (Not xApiEnvio.datos Is Nothing) Then
                  Dim js1 As JavaScriptSerializer
                  js1 = New JavaScriptSerializer()
                  ' The body is the flat JSON of datos, with every value a string.
                  Dim json2 As String = js1.Serialize(xApiEnvio.datos)

                  Dim byteDATA As Byte() = System.Text.Encoding.UTF8.GetBytes(json2)
                  ' ContentLength is the UTF-8 byte count, which can exceed the character count:
                  ' an accented character takes two bytes.
                  httpWebRequest.ContentLength = byteDATA.Length
                  Try
                     Using stream As Stream = httpWebRequest.GetRequestStream()
                        stream.Write(byteDATA, 0, byteDATA.Length)
                     End Using
                  Catch ex As Exception
                     ok = False
                     iultimonumeroerror = 113
                     strUltimoMensajeError = ex.Message
                  End Try
               End If

               If ok Then
                  Try
                     httpResponse = httpWebRequest.GetResponse()
                  Catch wex As WebException
                     Try
                        Dim webResponse As WebResponse
                        webResponse = wex.Response
                        If webResponse Is Nothing Then
                           ok = False
                           iultimonumeroerror = 111
                           strUltimoMensajeError = wex.Message
                           Exit Try
                        End If
                        httpResponse = webResponse
                        If httpResponse.StatusCode = HttpStatusCode.BadRequest Then
                           ' sigue porque puede traer el mensaje de error en formato json
                        Else
                           ok = False
                           iultimonumeroerror = 111
                           strUltimoMensajeError = wex.Message
                        End If
                     Catch ex As Exception
                        ok = False
                        iultimonumeroerror = 2
                        strUltimoMensajeError = ex.Message
                     End Try
                  Catch ex As Exception
                     ok = False
                     iultimonumeroerror = 112
                     strUltimoMensajeError = ex.Message
                  End Try
               End If

               If ok Then
                  Dim streamReader As StreamReader = Nothing

                  Try
                     streamReader = New StreamReader(httpResponse.GetResponseStream())
                  Catch ex As Exception
                     ok = False
                     iultimonumeroerror = 113
                     strUltimoMensajeError = ex.Message
                  End Try
                  If ok Then
                     Try
                        respuesta = streamReader.ReadToEnd()
                     Catch ex As Exception
                        ok = False
                        iultimonumeroerror = 113
                        strUltimoMensajeError = ex.Message
                     End Try
                     streamReader.Close()
                     httpResponse.Close()

                     ' As in the case above, the reply is not parsed, so only transport errors
                     ' make the call fail.
                     xApiRespuesta.resultado = respuesta
                     If ArchivoXMLEnviado = "" Then
                     Else
                        Try
                           File.WriteAllText(ArchivoXMLRecibido, respuesta)
                        Catch ex As Exception
                           ArchivoXMLError = ex.Message
                        End Try
                     End If
                  End If
               End If

            End If
         ' Sends the xAremito record as JSON after two license checks, the second judged on its
         ' fecha_emision. The send log records the record with its token masked, and then the real
         ' claveparte1 is put into the token before the body is built. A failed license check
         ' gives error 6 with part of the key in the message. The reply is returned raw.
         Case "AREMITO"

            curl = xApiEnvio.cURL

            ' This default date stays whenever fecha_emision is missing or not in yyyy-MM-dd
            ' form, and the license date check is then judged on it.
            Dim fecha1 As DateTime = New DateTime(2000, 1, 1)

            Try
               ' Any extra text in fecha_emision, such as a time part, fails the exact match and
               ' keeps the default.
               fecha1 = DateTime.ParseExact(xAremito.fecha_emision, "yyyy-MM-dd", Nothing)
            Catch ex As Exception

            End Try

            ' And evaluates both license checks every time.
            If LicenciaValidaARemito And LicenciaFechaValida(fecha1) Then


               ' grabar los datos del APIenvio 

               Try
                  ' This log is not gated on ArchivoXMLEnviado. An empty path throws and only
                  ' sets ArchivoXMLError.
                  File.WriteAllText(ArchivoXMLEnviado, curl & vbCrLf)
                  File.AppendAllText(ArchivoXMLEnviado, xApiEnvio.cURLmetodo & vbCrLf)
                  File.AppendAllText(ArchivoXMLEnviado, xApiEnvio.cTipoMetodo & vbCrLf)
                  File.AppendAllText(ArchivoXMLEnviado, "parametros" & vbCrLf)
                  If xApiEnvio.parametros Is Nothing Then
                  Else
                     For Each xdato As KeyValuePair(Of String, String) In xApiEnvio.parametros
                        If xdato.Key = "authPass" Then
                           File.AppendAllText(ArchivoXMLEnviado, xdato.Key & "=*" & xdato.Value.Length.ToString & vbCrLf)
                        Else
                           File.AppendAllText(ArchivoXMLEnviado, xdato.Key & "=" & xdato.Value & vbCrLf)
                        End If
                     Next
                  End If
                  File.AppendAllText(ArchivoXMLEnviado, "datos" & vbCrLf)
                  Dim j2 As JavaScriptSerializer
                  j2 = New JavaScriptSerializer
                  ' The log shows only "*" and the last five characters of claveparte1, or all
                  ' of it if shorter. The real value is set afterwards, so the masking depends
                  ' on this order.
                  xAremito.token = "*" & Right(claveparte1, 5)
                  ' xAremito is serialized whole into the log, so every field except the masked
                  ' token appears as it is.
                  File.AppendAllText(ArchivoXMLEnviado, j2.Serialize(xAremito) & vbCrLf)
               Catch ex As Exception
                  ArchivoXMLError = ex.Message
               End Try

               'acá va a guardar el token para que conste la licencia del ap que está grabando los datos
               If Not xAremito Is Nothing Then xAremito.token = claveparte1


               Dim metodo As String
               metodo = xApiEnvio.cURLmetodo

               Dim sbUrl As StringBuilder = New StringBuilder
               Dim primero As Boolean
               ' primero starts True, so the first parameter has no leading "&".
               primero = True
               If xApiEnvio.parametros Is Nothing Then
               Else
                  For Each kvp As KeyValuePair(Of String, String) In xApiEnvio.parametros
                     If primero Then
                        sbUrl.Append(kvp.Key & "=").Append(kvp.Value)
                        primero = False
                     Else
                        sbUrl.Append("&" & kvp.Key & "=").Append(kvp.Value)
                     End If
                  Next
               End If

               Dim stb As New StringBuilder(metodo)
               If sbUrl.ToString = "" Then
               Else
                  stb.Append("?").Append(sbUrl.ToString)
               End If

               If ok Then
                  Try
                     ' Unlike the other cases, a failure to build the address records the
                     ' exception message, though the number stays 0.
                     uri = New Uri(String.Format(curl & stb.ToString))
                  Catch ex As Exception
                     ok = False
                     strUltimoMensajeError = ex.Message
                  End Try
               End If

               Dim js As JavaScriptSerializer
               js = New JavaScriptSerializer
               Dim httpWebRequest As HttpWebRequest
               httpWebRequest = Nothing
               If ok Then
                  Try
                     httpWebRequest = WebRequest.Create(uri)
                  Catch ex As Exception
                     ok = False
                     strUltimoMensajeError = ex.Message
                  End Try
               End If

               If ok Then
                  Dim httpResponse As HttpWebResponse = Nothing
                  httpWebRequest.Method = xApiEnvio.cTipoMetodo
                  'Json
                  If xApiEnvio.cTipoMetodo = "POST" Or xApiEnvio.cTipoMetodo = "PUT" Then
                     httpWebRequest.ContentType = "application/json"
                  Else
                     httpWebRequest.ContentType = "text/html;charset=UTF-8"
                  End If
                  httpWebRequest.Accept = "application/json"
                  If xApiEnvio.tipocontenido Is Nothing Then
                  Else
                     httpWebRequest.ContentType = xApiEnvio.tipocontenido
                  End If

                  ' The body is written only for POST or PUT with a record present. With GET the
                  ' request carries no body.
                  If (xApiEnvio.cTipoMetodo = "POST" Or xApiEnvio.cTipoMetodo = "PUT") And (Not xAremito Is Nothing) Then

                     Dim js1 As JavaScriptSerializer = New JavaScriptSerializer()
                     Dim json2 As String = js1.Serialize(xAremito)

                     ' The whole xAremito, token included, is the body, in UTF-8 as JSON is.
                     Dim byteDATA As Byte() = System.Text.Encoding.UTF8.GetBytes(json2)
                     httpWebRequest.ContentLength = byteDATA.Length
                     Try
                        Using stream As Stream = httpWebRequest.GetRequestStream()
                           stream.Write(byteDATA, 0, byteDATA.Length)
                        End Using
                     Catch ex As Exception
                        ok = False
                        iultimonumeroerror = 113
                        strUltimoMensajeError = ex.Message
                     End Try
                  End If

                  If ok Then
                     Try
                        httpResponse = httpWebRequest.GetResponse()
                     Catch wex As WebException
                        Try
                           Dim webResponse As WebResponse
                           webResponse = wex.Response
                           If webResponse Is Nothing Then
                              ok = False
                              iultimonumeroerror = 111
                              strUltimoMensajeError = wex.Message
                              Exit Try
                           End If
                           httpResponse = webResponse
                           If httpResponse.StatusCode = HttpStatusCode.BadRequest Then
                              ' sigue porque puede traer el mensaje de error en formato json
                           Else
                              ok = False
                              iultimonumeroerror = 111
                              strUltimoMensajeError = wex.Message
                           End If
                        Catch ex As Exception
                           ok = False
                           iultimonumeroerror = 2
                           strUltimoMensajeError = ex.Message
                        End Try
                     Catch ex As Exception
                        ok = False
                        iultimonumeroerror = 112
                        strUltimoMensajeError = ex.Message
                     End Try
                  End If

                  If ok Then
                     Dim streamReader As StreamReader = Nothing

                     Try
                        streamReader = New StreamReader(httpResponse.GetResponseStream())
                     Catch ex As Exception
                        ok = False
                        iultimonumeroerror = 113
                        strUltimoMensajeError = ex.Message
                     End Try
                     If ok Then
                        Try
                           respuesta = streamReader.ReadToEnd()
                        Catch ex As Exception
                           ok = False
                           iultimonumeroerror = 113
                           strUltimoMensajeError = ex.Message
                        End Try
                        streamReader.Close()
                        httpResponse.Close()

                        ' The reply is not parsed, so any 2xx or 400 reply that is read without
                        ' error counts as success.
                        xApiRespuesta.resultado = respuesta
                        If ArchivoXMLEnviado = "" Then
                        Else
                           Try
                              File.WriteAllText(ArchivoXMLRecibido, respuesta)
                           Catch ex As Exception
                              ArchivoXMLError = ex.Message
                           End Try
                        End If
                     End If
                  End If
               End If

            Else
               ok = False
               ' Number 6 is also used for token file errors in other cases, so the message is
               ' what marks a license failure.
               iultimonumeroerror = 6
               ' The message shows only the last four characters of the trimmed key, next to
               ' the license expiry and data.
               strUltimoMensajeError = "Licencia no valida para token: *" & Right(claveparte1.Trim, 4) & " vto.: " & LicenciaFecha.ToString & " token licencia: " & LicenciaDatos
            End If

         Case Else
            ' Number 5 is shared with the SMS token file read failure, so the message is needed
            ' to tell them apart.
            ok = False
            iultimonumeroerror = 5
            strUltimoMensajeError = "servicio inválido " & xApiEnvio.cURLservidor
      End Select

      ' ok carries the outcome of whichever case ran, and the error fields say why it is False.
      Return ok

   End Function
#End Region

End Class
