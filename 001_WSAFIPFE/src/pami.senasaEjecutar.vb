' Runs one request described by the shared xSenasa2022 object and reports success as a Boolean,
' choosing the path by its upper-cased cURLservidor: "QR" renders a QR code image of a URL to a
' file, "AGROTRAZA" checks the licence and calls the SENASA web service, and the two store labels
' send authenticated JSON requests. Each web path builds a query string from parametros, joins it
' to a base URL, may send datos as a body, and reads the reply text. Failures go into the shared
' iUltimoNumeroError and strUltimoMensajeError fields, and the local ok flag gates every later
' step, so the first failure stops the rest. When ArchivoXMLEnviado holds a path, the outgoing
' request is logged there and the reply is written to ArchivoXMLRecibido, with any file error kept
' in ArchivoXMLError instead of failing the call.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports System.Xml
Imports System.Web.Services
Imports System.ServiceModel
Imports System.Security.Cryptography.X509Certificates
Imports Google.GData.Spreadsheets
Imports Google.GData.Client
Imports MySql.Data.MySqlClient
Imports System.IO

Partial Public Class pami

    ''' <summary>
    ''' Returns True only when no step cleared ok. Callers set up xSenasa2022 beforehand and read
    ''' the reply from xSenasaRespuesta2022.resultado afterwards, except on the "WOOCOMMERCE222"
    ''' path, which shows the reply in a message box instead.
    ''' </summary>
    Public Function senasaEjecutar() As Boolean

        '   METODOS Y FUNCIONES  SENASA


        Dim qrImagen As System.Drawing.Bitmap

        ' A fresh response object is created on every call, so a result from an earlier call never
        ' carries into this one, even when this call fails before any reply is read.
        xSenasaRespuesta2022 = New senasarespuesta2022
        xSenasaRespuesta2022.lista = New ArrayList

        ' Clears the shared file-error text; the log writes below report their failures into
        ' ArchivoXMLError instead.
        strArchivoError = ""
        Dim ok As Boolean
        Dim cURL As String = ""

        Dim licencia2022 As Date

        Dim direccion As Uri = Nothing

        ok = True

        ' Resets the shared error state so that after a successful call the number is 0 and the
        ' message is empty; some licence failures below set only the message, which leaves the
        ' number at 0.
        iUltimoNumeroError = 0
        strUltimoMensajeError = ""
        ' Fixed cutoff for the older licence kind: it is accepted on the SENASA path up to this
        ' day and refused after it.
        licencia2022 = Date.ParseExact("20260113", "yyyyMMdd", Nothing)
        Dim xml As String = ""

        ' The label is compared in upper case, so "qr" or "Agrotraza" select the same branches;
        ' any other value falls to Case Else and fails with error 5.
        Select Case xSenasa2022.cURLservidor.ToUpper
            Case "QR"
                ''' identifica formato
                Dim formato As System.Drawing.Imaging.ImageFormat
                ' Maps the numeric qrFormato setting onto an image format. For example, 8 gives
                ' PNG and 6 gives JPEG, while 0, a negative value or anything above 10 falls back
                ' to BMP.
                Select Case xSenasa2022.qrFormato
                    Case 1
                        ' BMP
                        formato = Drawing.Imaging.ImageFormat.Bmp
                    Case 2
                        ' EMF
                        formato = Drawing.Imaging.ImageFormat.Emf
                    Case 3
                        'EXIF
                        formato = Drawing.Imaging.ImageFormat.Exif
                    Case 4
                        'GIF
                        formato = Drawing.Imaging.ImageFormat.Gif
                    Case 5
                        ' ICO
                        formato = Drawing.Imaging.ImageFormat.Icon
                    Case 6
                        formato = Drawing.Imaging.ImageFormat.Jpeg
                    Case 7
                        formato = Drawing.Imaging.ImageFormat.MemoryBmp
                    Case 8
                        formato = Drawing.Imaging.ImageFormat.Png
                    Case 9
                        formato = Drawing.Imaging.ImageFormat.Tiff
                    Case 10
                        formato = Drawing.Imaging.ImageFormat.Wmf
                    Case Else
                        formato = Drawing.Imaging.ImageFormat.Bmp
                End Select
                Dim cURLmetodo As String = xSenasa2022.cURLmetodo
                Dim strParameters As New Text.StringBuilder
                Dim isFirstParam As Boolean = True
                ' The pairs are joined as key=value separated by "&", in the collection's
                ' enumeration order and without escaping, so pairs a=1 and b=2 give "a=1&b=2"; a
                ' Nothing collection leaves the text empty.
                If xSenasa2022.parametros Is Nothing Then
                Else
                    For Each de As KeyValuePair(Of String, String) In xSenasa2022.parametros
                        If isFirstParam Then
                            strParameters.Append(de.Key + "=").Append(de.Value)
                            isFirstParam = False
                        Else
                            strParameters.Append("&" + de.Key + "=").Append(de.Value)
                        End If
                    Next
                End If
                ' The encoded text is cURLmetodo, then "?", then the parameters, for example
                ' "metodo?a=1&b=2". The "?" is added even when there are no parameters, which
                ' gives "metodo?".
                Dim strBuilderUrl As New Text.StringBuilder(cURLmetodo)
                strBuilderUrl.Append("?").Append(strParameters.ToString())
                Try
                    Dim qrGenerator As New QRCoder.QRCodeGenerator()

                    ' QRCoder encodes the text with the error-correction level taken from
                    ' qrtolerancia; the two False arguments leave UTF-8 forcing and the byte-order
                    ' mark off.
                    Dim qrCodeData As QRCoder.QRCodeData = qrGenerator.CreateQrCode(strBuilderUrl.ToString(), xSenasa2022.qrtolerancia, False, False)
                    Dim qrCode As New QRCoder.QRCode(qrCodeData)
                    ' GetGraphic renders the code with qrresolucion pixels per module, so a larger
                    ' value gives a proportionally larger image.
                    qrImagen = qrCode.GetGraphic(xSenasa2022.qrresolucion)
                    ' The file is written only after rendering succeeds, and then each QRCoder
                    ' object is disposed. If anything throws, the dispose calls are skipped and
                    ' the catch records error 8 with the exception message.
                    qrImagen.Save(xSenasa2022.qrArchivo, formato)
                    qrImagen.Dispose()
                    qrCode.Dispose()
                    qrCodeData.Dispose()
                    qrGenerator.Dispose()

                Catch ex As Exception
                    iUltimoNumeroError = 8
                    strUltimoMensajeError = ex.Message
                    ok = False
                End Try
            Case "AGROTRAZA"

                ' Modo 0 selects the test service address and skips every licence check. Any other
                ' value uses the production address and must pass the nested checks below.
                If Modo = 0 Then
                    cURL = wsagrotrazaTest
                Else
                    cURL = wsagrotraza

                    ' The checks run from the outside in. The licence date must be valid for
                    ' today, then senasaLicenciaValida2 must hold, and only then is the licence
                    ' info at index 32 examined. Each failed level clears ok and sets the
                    ' "Licencia no válida" message.
                    If LicenciaFechaValida(DateTime.Today) Then
                        If senasaLicenciaValida2 Then
                            If getLicenciaInfo(32, 0) = "SI" Then ''' funciones wssenasadi2022
                                ' The extra check against index 33 applies only to POST requests;
                                ' GET requests pass with the index 32 entitlement alone.
                                If Not IsNothing(xSenasa2022) And xSenasa2022.cTipoMetodo = "POST" Then ''' para qr y post no se necesita. tiene que controlar el usuario
                                    If getLicenciaInfo(33, 0) <> "SI" Then ''' funciones wssenasadi2022  se usa para get de info no requiere ws2 ni 3
                                        ok = False
                                        strUltimoMensajeError = "Licencia no válida. CUIT(id):" + LicenciaDatos.Trim() + " vto.:" + LicenciaHastaS + " falta WSSENASA2022b"
                                    End If
                                End If

                            Else
                                ' Without the index 32 entitlement, the older licence kind still
                                ' works until the licencia2022 cutoff. After the cutoff, or
                                ' without a valid older licence, the call fails with error 5.
                                If senasaLicenciaValida Then
                                    If Today > licencia2022 Then
                                        iUltimoNumeroError = 5
                                        strUltimoMensajeError = "licencia no valida  debe tener licencia WSENASA2022"
                                        ok = False
                                    End If
                                Else
                                    iUltimoNumeroError = 5
                                    strUltimoMensajeError = "Licencia no válida. CUIT(id):" + LicenciaDatos.Trim() + " vto.:" + LicenciaHastaS
                                    ok = False
                                End If
                            End If

                        Else
                            strUltimoMensajeError = "Licencia no válida. CUIT(id):" + LicenciaDatos.Trim() + " vto.:" + LicenciaHastaS
                            ok = False
                        End If

                    Else
                        strUltimoMensajeError = "Licencia no válida. CUIT(id):" + LicenciaDatos.Trim() + " vto.:" + LicenciaHastaS
                        ok = False
                    End If
                End If

                ' Everything from here on runs only when the licence checks left ok set, so a
                ' refused licence never reaches the network or the log file.
                If ok Then
                    ' carga archivos
                    If ArchivoXMLEnviado <> "" Then
                        Try
                            ' WriteAllText starts the log afresh on each call. The following lines
                            ' append, one per line, the base URL, the method path, the HTTP
                            ' method, the parameters and the datos.
                            System.IO.File.WriteAllText(ArchivoXMLEnviado, cURL + vbCrLf)

                            System.IO.File.AppendAllText(ArchivoXMLEnviado, xSenasa2022.cURLmetodo + vbCrLf)
                            System.IO.File.AppendAllText(ArchivoXMLEnviado, xSenasa2022.cTipoMetodo + vbCrLf)
                            System.IO.File.AppendAllText(ArchivoXMLEnviado, "parametros" + vbCrLf)
                            For Each de As KeyValuePair(Of String, String) In xSenasa2022.parametros

                                ' The authPass value is never written; only its length is logged
                                ' after an asterisk, so an eight-character value appears as
                                ' "authPass=*8".
                                If de.Key = "authPass" Then
                                    System.IO.File.AppendAllText(ArchivoXMLEnviado, de.Key + "=*" + de.Value.Length.ToString + vbCrLf)
                                Else

                                    System.IO.File.AppendAllText(ArchivoXMLEnviado, de.Key + "=" + de.Value + vbCrLf)
                                End If

                            Next
                            System.IO.File.AppendAllText(ArchivoXMLEnviado, "datos" + vbCrLf)
                            For Each de As KeyValuePair(Of String, String) In xSenasa2022.datos
                                System.IO.File.AppendAllText(ArchivoXMLEnviado, de.Key + "=" + de.Value + vbCrLf)
                            Next

                        Catch ex As Exception
                            ' A failure while writing the log is kept in ArchivoXMLError and does
                            ' not clear ok, so logging problems never stop the request.
                            ArchivoXMLError = ex.Message
                        End Try

                    End If
                    ' Uses the same joining as the QR branch: key=value pairs separated by "&", no
                    ' escaping, and a "?" always appended. The full URL is therefore the service
                    ' address, then cURLmetodo, "?" and the parameters.
                    Dim strParameters As New Text.StringBuilder
                    ''' parametros
                    Dim cURLmetodo As String = xSenasa2022.cURLmetodo
                    Dim isFirstParam As Boolean = True
                    If xSenasa2022.parametros Is Nothing Then
                    Else
                        For Each de As KeyValuePair(Of String, String) In xSenasa2022.parametros
                            If isFirstParam Then
                                strParameters.Append(de.Key + "=").Append(de.Value)
                                isFirstParam = False
                            Else
                                strParameters.Append("&" + de.Key + "=").Append(de.Value)
                            End If
                        Next
                    End If

                    Dim strBuilderUrl As New Text.StringBuilder(cURLmetodo)

                    strBuilderUrl.Append("?").Append(strParameters.ToString())


                    If ok Then
                        Try
                            ' The joined URL is passed to Uri as is. If it is not a valid URI, the
                            ' catch sets ok to False without an error number or message.
                            direccion = New Uri(cURL + strBuilderUrl.ToString)
                        Catch ex As Exception
                            ok = False
                        End Try
                    End If




                    Dim escriptor As New System.Web.Script.Serialization.JavaScriptSerializer
                    Dim request As System.Net.HttpWebRequest = Nothing


                    If ok Then
                        Try
                            ' HttpWebRequest.Create returns a WebRequest, which Option Strict Off
                            ' converts to HttpWebRequest at run time. Any failure here, such as an
                            ' unsupported scheme, clears ok without an error number.
                            request = System.Net.HttpWebRequest.Create(direccion)

                        Catch ex As Exception
                            ok = False
                        End Try

                    End If

                    If ok Then
                        Dim response As System.Net.HttpWebResponse = Nothing

                        ' METHOD CONSTRUCT METODO
                        request.Method = xSenasa2022.cTipoMetodo

                        ' POST bodies are sent as URL-encoded form data. Other methods declare an
                        ' HTML text type, although no body is written for them.
                        If xSenasa2022.cTipoMetodo = "POST" Then
                            request.ContentType = "application/x-www-form-urlencoded"
                        Else
                            request.ContentType = "text/html;charset=UTF-8"
                        End If


                        ' The reply is requested as JSON; it is stored as raw text in resultado
                        ' and is not parsed here.
                        request.Accept = "application/json"

                        ' One Try covers both writing the body and getting the response, so a
                        ' failure in either lands in the same handlers below.
                        Try
                        '''''''  POST
                        If xSenasa2022.cTipoMetodo = "POST" And Not xSenasa2022.datos Is Nothing Then
                            '''' parametros
                            Dim isFirstParam2 As Boolean = True


                            ' Each datos value is escaped with Uri.EscapeDataString while keys are
                            ' used as given; for example, a value "a b" under key k becomes
                            ' "k=a%20b".
                            Dim datos As String = ""
                            For Each de As KeyValuePair(Of String, String) In xSenasa2022.datos
                                If isFirstParam2 Then
                                    datos = de.Key + "=" + Uri.EscapeDataString(de.Value)
                                    isFirstParam2 = False
                                Else
                                    datos += "&" + de.Key + "=" + Uri.EscapeDataString(de.Value)
                                End If

                            Next

                            ' ContentLength must equal the byte count and be set before
                            ' GetRequestStream. The Using block closes the stream so the body is
                            ' complete before GetResponse.
                            Dim toBytes As Byte() = System.Text.Encoding.ASCII.GetBytes(datos)
                            request.ContentLength = toBytes.Length
                            Using newStream As System.IO.Stream = request.GetRequestStream()
                                newStream.Write(toBytes, 0, toBytes.Length)
                            End Using
                        End If

                            ' GetResponse throws a WebException for HTTP error statuses, so the
                            ' reply to such errors is recovered from the exception below.
                            response = request.GetResponse()

                        Catch wbex As Net.WebException
                            ' A WebException that carries a 400 Bad Request reply counts as
                            ' success: its response is kept and its body read below, so the
                            ' service's error description reaches resultado. Any other status, or
                            ' no reply at all (for example a connection failure), fails with error
                            ' 111.
                            Try
                                Dim wcResponse = wbex.Response
                                If (wcResponse Is Nothing) Then ''' no esta soportando parametro
                                    ok = False
                                    iUltimoNumeroError = 111
                                    strUltimoMensajeError = wbex.Message
                                Else
                                    response = wcResponse
                                    If response.StatusCode <> Net.HttpStatusCode.BadRequest Then
                                        ok = False
                                        iUltimoNumeroError = 111
                                        strUltimoMensajeError = wbex.Message
                                    End If
                                End If
                            Catch exf As Exception
                                ' If inspecting the exception's response itself throws, the call
                                ' fails with error 2.
                                ok = False
                                iUltimoNumeroError = 2
                                strUltimoMensajeError = exf.Message

                            End Try

                        Catch exf As Exception
                            ' Errors other than WebException while sending, such as a failure
                            ' building the body, give error 112.
                            ok = False
                            iUltimoNumeroError = 112
                            strUltimoMensajeError = exf.Message

                        End Try


                        ' Only a normal response or a kept 400 reply reaches this point, so
                        ' response is not Nothing here.
                        If ok Then
                            '''' datos  para JSON sigue la rutina

                            Dim strReader As System.IO.StreamReader = Nothing
                            ' Opening the stream and reading it are guarded separately, and both
                            ' report error 113.
                            Try
                                strReader = New System.IO.StreamReader(response.GetResponseStream)
                            Catch ex As Exception
                                ok = False
                                iUltimoNumeroError = 113
                                strUltimoMensajeError = ex.Message
                            End Try
                            If ok Then
                                Try
                                    xml = strReader.ReadToEnd()
                                Catch ex As Exception
                                    ok = False
                                    iUltimoNumeroError = 113
                                    strUltimoMensajeError = ex.Message
                                End Try


                                ' resultado is assigned even when ReadToEnd failed, and in that
                                ' case it holds the empty text set at the start of the method.
                                xSenasaRespuesta2022.resultado = xml

                                ' The reply file is written only when the request log path is set;
                                ' ArchivoXMLRecibido itself is not checked. A write failure goes
                                ' to ArchivoXMLError without clearing ok.
                                If ArchivoXMLEnviado <> "" Then
                                    Try


                                        System.IO.File.WriteAllText(ArchivoXMLRecibido, xml)


                                    Catch ex As Exception
                                        ArchivoXMLError = ex.Message
                                    End Try

                                End If

                            End If
                        End If
                        ' The response is closed in both outcomes, including a 400 reply taken
                        ' from the exception, which releases the connection.
                        If response IsNot Nothing Then response.Close()
                    End If
                End If

            ' This branch has its own licence rule: LicenciaCodigo, compared in lower case, must
            ' match one of two fixed values. Otherwise error 5 is set and ok is cleared, but the
            ' log file is still written.
            Case "WOOCOMMERCE222"
                Dim mensaje As String = ""
                Dim response As System.Net.HttpWebResponse = Nothing

                If LicenciaCodigo.ToLower = "usuario.uno@correo.example" Or LicenciaCodigo.ToLower = "usuario.dos@correo.example" Then
                Else
                    iUltimoNumeroError = 5
                    strUltimoMensajeError = "licencia no valida licencia actual para " + LicenciaDatos

                    ok = False

                End If
                ' Unlike the SENASA branch, the base URL comes from xSenasa2022.cURL rather than a
                ' fixed service address.
                cURL = xSenasa2022.cURL

                ' The log keeps the SENASA branch's layout and adds an "autorizacion" section.
                ' Each section is skipped when its collection is Nothing, and authPass is again
                ' logged only as its length.
                If ArchivoXMLEnviado <> "" Then
                    Try
                        System.IO.File.WriteAllText(ArchivoXMLEnviado, cURL + vbCrLf)

                        System.IO.File.AppendAllText(ArchivoXMLEnviado, xSenasa2022.cURLmetodo + vbCrLf)
                        System.IO.File.AppendAllText(ArchivoXMLEnviado, xSenasa2022.cTipoMetodo + vbCrLf)
                        System.IO.File.AppendAllText(ArchivoXMLEnviado, "parametros" + vbCrLf)

                        If Not xSenasa2022.parametros Is Nothing Then
                            For Each de As KeyValuePair(Of String, String) In xSenasa2022.parametros

                                If de.Key = "authPass" Then
                                    System.IO.File.AppendAllText(ArchivoXMLEnviado, de.Key + "=*" + de.Value.Length.ToString + vbCrLf)
                                Else

                                    System.IO.File.AppendAllText(ArchivoXMLEnviado, de.Key + "=" + de.Value + vbCrLf)
                                End If

                            Next
                        End If
                        System.IO.File.AppendAllText(ArchivoXMLEnviado, "autorizacion" + vbCrLf)
                        If Not xSenasa2022.autorizacion Is Nothing Then
                            For Each de As KeyValuePair(Of String, String) In xSenasa2022.autorizacion

                                If de.Key = "authPass" Then
                                    System.IO.File.AppendAllText(ArchivoXMLEnviado, de.Key + "=*" + de.Value.Length.ToString + vbCrLf)
                                Else

                                    System.IO.File.AppendAllText(ArchivoXMLEnviado, de.Key + "=" + de.Value + vbCrLf)
                                End If

                            Next

                        End If
                        System.IO.File.AppendAllText(ArchivoXMLEnviado, "datos" + vbCrLf)
                        If Not xSenasa2022.datos Is Nothing Then
                            For Each de As KeyValuePair(Of String, String) In xSenasa2022.datos
                                System.IO.File.AppendAllText(ArchivoXMLEnviado, de.Key + "=" + de.Value + vbCrLf)
                            Next

                        End If

                    Catch ex As Exception
                        ArchivoXMLError = ex.Message
                    End Try

                End If

                Dim strParameters As New Text.StringBuilder
                ''' parametros
                Dim cURLmetodo As String = xSenasa2022.cURLmetodo
                Dim isFirstParam As Boolean = True
                If xSenasa2022.parametros Is Nothing Then
                Else
                    For Each de As KeyValuePair(Of String, String) In xSenasa2022.parametros
                        If isFirstParam Then
                            strParameters.Append(de.Key + "=").Append(de.Value)
                            isFirstParam = False
                        Else
                            strParameters.Append("&" + de.Key + "=").Append(de.Value)
                        End If
                    Next
                End If

                Dim strBuilderUrl As New Text.StringBuilder(cURLmetodo)

                ' Here the "?" is added only when parameters exist, so with none the URL is just
                ' the base followed by cURLmetodo.
                If strParameters.ToString = "" Then
                Else
                    strBuilderUrl.Append("?").Append(strParameters.ToString())
                End If


                If ok Then
                    Try
                        direccion = New Uri(cURL + strBuilderUrl.ToString)
                    Catch ex As Exception
                        ok = False
                    End Try
                End If

                Dim escriptor As New System.Web.Script.Serialization.JavaScriptSerializer
                Dim request As System.Net.HttpWebRequest = Nothing

                If ok Then
                    Try
                        request = System.Net.HttpWebRequest.Create(direccion)
                    Catch ex As Exception
                        ok = False
                    End Try

                End If


                If ok Then
                    ' A fixed credential text is Base64-encoded with the system default encoding
                    ' and sent as a Basic Authorization header on every request of this branch.
                    ' The autorizacion collection is only logged here and is not used for the
                    ' header.
                    Dim credencialBasica As String = "<usuario>:<clave>"
                    credencialBasica = Convert.ToBase64String(System.Text.Encoding.Default.GetBytes(credencialBasica))
                    request.Headers.Add("Authorization: Basic " + credencialBasica)

                    Try
                    ' The method and body are set only when datos is present: datos is serialized
                    ' to JSON and sent as UTF-8. When datos is Nothing, the request keeps
                    ' HttpWebRequest's default GET method and has no body.
                    If xSenasa2022.datos Is Nothing Then

                    Else

                        request.Method = xSenasa2022.cTipoMetodo
                        Dim toBytes As Byte()
                        Dim mensajeArmado As String = ""

                        Dim js As System.Web.Script.Serialization.JavaScriptSerializer = New System.Web.Script.Serialization.JavaScriptSerializer()
                        mensajeArmado = js.Serialize(xSenasa2022.datos)
                        toBytes = System.Text.Encoding.UTF8.GetBytes(mensajeArmado)
                        request.ContentLength = toBytes.Length

                        Using newStream As System.IO.Stream = request.GetRequestStream()
                            newStream.Write(toBytes, 0, toBytes.Length)
                        End Using
                    End If

                        response = request.GetResponse()

                    Catch wbex As Net.WebException
                        ' Error handling follows the SENASA branch, with a 400 reply read as a
                        ' result. Messages go to the local mensaje, and neither an error number
                        ' nor the shared message is set.
                        Try
                            Dim wcResponse = wbex.Response
                            If (wcResponse Is Nothing) Then ''' no esta soportando parametro
                                ok = False
                                mensaje = wbex.Message
                            Else
                                response = wcResponse
                                If response.StatusCode <> Net.HttpStatusCode.BadRequest Then
                                    ok = False
                                    mensaje = wbex.Message
                                End If
                            End If
                        Catch exf As Exception
                            ok = False
                            mensaje = exf.Message
                        End Try

                    Catch exf As Exception
                        ok = False
                        mensaje = exf.Message

                    End Try

                End If


                ' A read failure here also fills mensaje, which the message box below then shows.
                If ok Then
                    '''' datos  para JSON sigue la rutina

                    Dim strReader As System.IO.StreamReader = Nothing
                    Try
                        strReader = New System.IO.StreamReader(response.GetResponseStream)
                    Catch ex As Exception
                        ok = False
                        mensaje = ex.Message
                    End Try
                    If ok Then
                        Try
                            xml = strReader.ReadToEnd()
                        Catch ex As Exception
                            ok = False
                            mensaje = ex.Message
                        End Try
                    End If
                End If
                If response IsNot Nothing Then response.Close()


                ' The outcome is shown to the user in a message box rather than stored in
                ' xSenasaRespuesta2022. After a licence refusal mensaje is still empty, so the box
                ' reads just "error: ".
                If ok Then

                    MsgBox(xml)
                Else
                    MsgBox("error: " + mensaje)
                End If

                '' ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''WOOCOMERCE''''''''''''''''''''''
            Case "WOOCOMMERCE" ''''''''  WOO 2023

                ' This branch accepts a different pair of fixed LicenciaCodigo values, compared in
                ' lower case, and on refusal records error 5 in the shared fields.
                If LicenciaCodigo.ToLower = "usuario.uno@correo.example" Or LicenciaCodigo.ToLower = "usuario.tres@correo.example" Then
                Else
                    iUltimoNumeroError = 5
                    strUltimoMensajeError = "licencia no valida licencia actual para " + LicenciaDatos

                    ok = False

                End If
                cURL = xSenasa2022.cURL
                If ArchivoXMLEnviado <> "" Then
                    Try
                        System.IO.File.WriteAllText(ArchivoXMLEnviado, cURL + vbCrLf)
                        System.IO.File.AppendAllText(ArchivoXMLEnviado, xSenasa2022.cURLmetodo + vbCrLf)
                        System.IO.File.AppendAllText(ArchivoXMLEnviado, xSenasa2022.cTipoMetodo + vbCrLf)
                        System.IO.File.AppendAllText(ArchivoXMLEnviado, "parametros" + vbCrLf)

                        If Not xSenasa2022.parametros Is Nothing Then
                            For Each de As KeyValuePair(Of String, String) In xSenasa2022.parametros
                                If de.Key = "authPass" Then
                                    System.IO.File.AppendAllText(ArchivoXMLEnviado, de.Key + "=*" + de.Value.Length.ToString + vbCrLf)
                                Else
                                    System.IO.File.AppendAllText(ArchivoXMLEnviado, de.Key + "=" + de.Value + vbCrLf)
                                End If
                            Next
                        End If
                        System.IO.File.AppendAllText(ArchivoXMLEnviado, "autorizacion" + vbCrLf)

                        If Not xSenasa2022.autorizacion Is Nothing Then
                            For Each de As KeyValuePair(Of String, String) In xSenasa2022.autorizacion
                                If de.Key = "authPass" Then
                                    System.IO.File.AppendAllText(ArchivoXMLEnviado, de.Key + "=*" + de.Value.Length.ToString + vbCrLf)
                                Else
                                    System.IO.File.AppendAllText(ArchivoXMLEnviado, de.Key + "=" + de.Value + vbCrLf)
                                End If
                            Next
                        End If
                        System.IO.File.AppendAllText(ArchivoXMLEnviado, "datos" + vbCrLf)
                        If Not xSenasa2022.datos Is Nothing Then
                            For Each de As KeyValuePair(Of String, String) In xSenasa2022.datos

                                System.IO.File.AppendAllText(ArchivoXMLEnviado, de.Key + "=" + de.Value + vbCrLf)
                            Next

                        End If


                    Catch ex As Exception
                        ArchivoXMLError = ex.Message
                    End Try


                End If

                Dim strParameters As New Text.StringBuilder
                ''' parametros
                Dim cURLmetodo As String = xSenasa2022.cURLmetodo
                Dim isFirstParam As Boolean = True
                If xSenasa2022.parametros Is Nothing Then
                Else
                    For Each de As KeyValuePair(Of String, String) In xSenasa2022.parametros
                        If isFirstParam Then
                            strParameters.Append(de.Key + "=").Append(de.Value)
                            isFirstParam = False
                        Else
                            strParameters.Append("&" + de.Key + "=").Append(de.Value)
                        End If
                    Next
                End If
                Dim strBuilderUrl As New Text.StringBuilder(cURLmetodo)

                ' As in the branch above, the "?" is added only when there are parameters.
                If strParameters.ToString = "" Then
                Else
                    strBuilderUrl.Append("?").Append(strParameters.ToString())
                End If


                If ok Then
                    Try
                        direccion = New Uri(cURL + strBuilderUrl.ToString)
                    Catch ex As Exception
                        ok = False
                    End Try

                End If


                Dim escriptor As New System.Web.Script.Serialization.JavaScriptSerializer
                Dim request As System.Net.HttpWebRequest = Nothing
                If ok Then
                    Try
                        request = System.Net.HttpWebRequest.Create(direccion)
                    Catch ex As Exception
                        ok = False
                    End Try
                End If

                If ok Then
                    Dim response As System.Net.HttpWebResponse = Nothing

                    ' METHOD CONSTRUCT METODO
                    request.Method = xSenasa2022.cTipoMetodo
                    ' content type
                    If xSenasa2022.cTipoMetodo = "POST" Or xSenasa2022.cTipoMetodo = "PUT" Then
                        ' POST and PUT send JSON, and other methods declare an HTML text type. A
                        ' tipocontenido that is not Nothing then overrides either choice.
                        request.ContentType = "application/json"
                    Else

                        request.ContentType = "text/html;charset=UTF-8"

                    End If
                    request.Accept = "application/json"

                    '''''''  POST
                    'con  Woo Commerce

                    If xSenasa2022.tipocontenido Is Nothing Then
                    Else
                        request.ContentType = xSenasa2022.tipocontenido

                    End If
                    Dim tipoAutorizacion As Integer = 0
                    'autorizacion
                    Select Case xSenasa2022.autorizaciontipo
                        ' Only autorizaciontipo 1 adds a header; any other value sends the request
                        ' without authorization.
                        Case 1
                            Try

                                ' The trimmed authPass entry is Base64-encoded with the system
                                ' default encoding. Basic authentication expects "user:password",
                                ' so that entry must hold the whole pair. Any failure reading it,
                                ' such as a missing entry, clears ok and sets the message without
                                ' an error number, and no request is sent.
                                Dim credencialBasica As String = xSenasa2022.autorizacion.Item("authPass").ToString.Trim
                                credencialBasica = Convert.ToBase64String(System.Text.Encoding.Default.GetBytes(credencialBasica))
                                request.Headers.Add("Authorization: Basic " + credencialBasica)
                            Catch exf As Exception
                                ok = False
                                strUltimoMensajeError = exf.Message

                            End Try

                    End Select


                    ' The body is written only for POST or PUT with datos present; other methods
                    ' go out without a body even when datos is set.
                    If ok Then
                        Try
                    'authorizacion
                    If (xSenasa2022.cTipoMetodo = "POST" Or xSenasa2022.cTipoMetodo = "PUT") And Not xSenasa2022.datos Is Nothing Then
                        Dim js As System.Web.Script.Serialization.JavaScriptSerializer = New System.Web.Script.Serialization.JavaScriptSerializer()
                        Dim mensajeArmado As String = js.Serialize(xSenasa2022.datos)
                        ' The JSON text is sent as UTF-8 bytes. ContentLength must match the byte
                        ' count and be set before GetRequestStream.
                        Dim toBytes As Byte() = System.Text.Encoding.UTF8.GetBytes(mensajeArmado)
                        request.ContentLength = toBytes.Length
                        Using newStream As System.IO.Stream = request.GetRequestStream()
                            newStream.Write(toBytes, 0, toBytes.Length)
                        End Using
                    End If

                            response = request.GetResponse()

                        Catch wbex As Net.WebException
                            ' As in the SENASA branch, a 400 reply is kept and read, other web
                            ' failures give error 111, a failure while inspecting the exception
                            ' gives 2, and other send errors give 112.
                            Try
                                Dim wcResponse = wbex.Response
                                If (wcResponse Is Nothing) Then ''' no esta soportando parametro
                                    ok = False
                                    iUltimoNumeroError = 111
                                    strUltimoMensajeError = wbex.Message
                                Else
                                    response = wcResponse
                                    If response.StatusCode <> Net.HttpStatusCode.BadRequest Then
                                        ok = False
                                        iUltimoNumeroError = 111
                                        strUltimoMensajeError = wbex.Message
                                    End If
                                End If
                            Catch exf As Exception
                                ok = False
                                iUltimoNumeroError = 2
                                strUltimoMensajeError = exf.Message
                            End Try
                        Catch exf As Exception
                            ok = False
                            iUltimoNumeroError = 112
                            strUltimoMensajeError = exf.Message
                        End Try
                    End If


                    ' Reading follows the SENASA branch: each of the two steps reports error 113
                    ' on failure.
                    If ok Then
                        '''' datos  para JSON sigue la rutina

                        Dim strReader As System.IO.StreamReader = Nothing

                        Try
                            strReader = New System.IO.StreamReader(response.GetResponseStream)
                        Catch ex As Exception
                            ok = False
                            iUltimoNumeroError = 113
                            strUltimoMensajeError = ex.Message
                        End Try
                        If ok Then
                            Try
                                xml = strReader.ReadToEnd()
                            Catch ex As Exception
                                ok = False
                                iUltimoNumeroError = 113
                                strUltimoMensajeError = ex.Message
                            End Try

                            ' resultado receives the text read, which stays empty when ReadToEnd
                            ' failed.
                            xSenasaRespuesta2022.resultado = xml

                            ' As above, the reply file depends on the request log path being set,
                            ' and a write failure does not clear ok.
                            If ArchivoXMLEnviado <> "" Then
                                Try
                                    System.IO.File.WriteAllText(ArchivoXMLRecibido, xml)
                                Catch ex As Exception
                                    ArchivoXMLError = ex.Message
                                End Try
                            End If
                        End If

                    End If
                    ' Close runs whenever a response was obtained, including a 400 reply taken
                    ' from the exception.
                    If response IsNot Nothing Then response.Close()

                End If

            ' An unknown service label fails with error 5, and the message names the label as
            ' given, before upper-casing.
            Case Else
                ok = False
                iUltimoNumeroError = 5
                strUltimoMensajeError = "servicio inválido " + xSenasa2022.cURLservidor

        End Select


        ' ok is the only return value. Details of a failure are available only through
        ' iUltimoNumeroError and strUltimoMensajeError, or on the "WOOCOMMERCE222" path through
        ' the message box.
        Return ok
    End Function



End Class
