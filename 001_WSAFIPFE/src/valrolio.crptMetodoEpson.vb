' Talks to the Binance public REST API to check signed account access, read a symbol's price or
' list the base assets of all symbols, and forwards field and command calls to a COM control
' created from a ProgID, downloads files and opens sessions with a remote web service. Failures
' are reported through the shared fields iultimonumeroerror and strUltimoMensajeError, which most
' entry points reset before they start. crptMetodo reads its request from criptoSolicitud, writes
' results into criptoRespuesta and can save each raw response body to the path held in
' ArchivoXMLRecibido. The epson members need epsonIniciar to have created the control, then an
' open port, data fields added in order and finally epsonSendCommand. mdIniciarConexion uses the
' keys stored by iniciar, while mdIniciarConexion3 fills connection and token fields from the
' service reply.
Imports WSAFIPFEC
Imports WSAFIPFE.PM

Imports MySql.Data.MySqlClient
Imports System.ServiceModel
Imports System.Xml

Imports System.Text

Imports Google.GData.Client
Imports Google.GData.Spreadsheets

Partial Public Class valrolio



#Region "CRIPTOMONEDAS"

    ''' <summary>
    ''' Chooses a branch from proveedor and operacion and returns loMetodo, which is True only when
    ''' that branch's HTTP exchange got as far as reading a body; the outcome details go in
    ''' criptoRespuesta.
    ''' </summary>
    Public Function crptMetodo() As Boolean
        Dim loMetodo As Boolean = False
        ' criptoRespuesta is reset on every call so a previous request's list or value cannot leak
        ' into this one; lista starts as a 1x1 array and listacantidad as 0.
        criptoRespuesta = Nothing
        criptoRespuesta.listacantidad = 0
        criptoRespuesta.lista = New String(0, 0) {}
        strUltimoMensajeError = ""
        iultimonumeroerror = 0

        ' The four request fields are trimmed and upper-cased in place, so " binance " selects the
        ' BINANCE branch and "getprecio" matches GETPRECIO; each field must be non-Nothing because
        ' Trim is called on it.
        criptoSolicitud.codigocripto = criptoSolicitud.codigocripto.Trim.ToUpper
        criptoSolicitud.referenciacripto = criptoSolicitud.referenciacripto.Trim.ToUpper
        criptoSolicitud.operacion = criptoSolicitud.operacion.Trim.ToUpper
        criptoSolicitud.proveedor = criptoSolicitud.proveedor.Trim.ToUpper

        ' mdBinance supplies the timestamp and the signing helper; only the PRUEBA branch uses it.
        Dim mdBi = New mdBinance

        Select Case criptoSolicitud.proveedor
            Case "BINANCE"
                Select Case criptoSolicitud.operacion
                    ' PRUEBA sends a signed GET to the account endpoint to check that the key and
                    ' signature are accepted; the body is not parsed, only saved when
                    ' ArchivoXMLRecibido names a file.
                    Case "PRUEBA"
                        loMetodo = True
                        Dim loMetodo2 As String = "/api/v3/account"


                        Dim Parametros = New StringBuilder()


                        ' The timestamp from mdBi.ahora is the only parameter, so the signed text
                        ' is exactly "timestamp=" followed by that value.
                        Parametros.Append("timestamp=").Append(mdBi.ahora)

                        ' The signature is computed over the query text as built so far and then
                        ' appended as the last parameter, so any new parameter must be added
                        ' before this call or it will not be covered by the signature.
                        Dim Signature As String = mdBi.Sign(Parametros.ToString,
        "YOUR_BINANCE_API_SECRET")

                        Parametros.Append("&signature=").Append(Signature)

                        Dim lcURL As New StringBuilder(loMetodo2)
                        lcURL.Append("?").Append(Parametros.ToString)

                        Dim loUrl As Uri = Nothing
                        Dim endPoint As String = "https://api.binance.com"
                        loMetodo = True

                        If loMetodo Then
                            Try
                                ' The full URL is endPoint plus path plus query; if the Uri cannot
                                ' be built, loMetodo becomes False and every later step is skipped
                                ' without an error number being set.
                                loUrl = New Uri(String.Format(endPoint + lcURL.ToString))
                            Catch ex As Exception
                                loMetodo = False
                            End Try
                        End If

                        Dim Serializador As New System.Web.Script.Serialization.JavaScriptSerializer()
                        Dim loSolicitud As Net.HttpWebRequest = Nothing

                        If loMetodo Then
                            ' valor receives the complete request URL, signature included, before
                            ' the request is sent, so it is available even when the request later
                            ' fails.
                            criptoRespuesta.valor = loUrl.ToString
                            Try
                                loSolicitud = Net.WebRequest.Create(loUrl)
                            Catch ex As Exception
                                loMetodo = False
                            End Try
                        End If
                        If loMetodo Then

                            Dim loRespuesta As Net.HttpWebResponse = Nothing

                            loSolicitud.ContentType = "application/json"
                            loSolicitud.Method = "GET"
                            loSolicitud.Accept = "application/json"
                            ' The API key goes in the X-MBX-APIKEY header, while the secret only
                            ' feeds the signature and is never sent.
                            loSolicitud.Headers.Add("X-MBX-APIKEY", "YOUR_BINANCE_API_KEY")

                            Try
                                ' HttpWebRequest raises on non-success status codes, so a rejected
                                ' key or signature ends here with error 111 and the exception's
                                ' message.
                                loRespuesta = loSolicitud.GetResponse
                            Catch ex As Exception
                                loMetodo = False
                                iultimonumeroerror = 111
                                strUltimoMensajeError = ex.Message
                            End Try

                            If loMetodo Then
                                Dim lector As IO.StreamReader = Nothing

                                Try
                                    lector = New IO.StreamReader(
            loRespuesta.GetResponseStream
            )
                                Catch ex As Exception
                                    loMetodo = False
                                    iultimonumeroerror = 112
                                    strUltimoMensajeError = ex.Message
                                End Try


                                If loMetodo Then


                                    Dim leerdoc As String = ""

                                    Try
                                        leerdoc = lector.ReadToEnd()
                                    Catch ex As Exception
                                        loMetodo = False
                                        iultimonumeroerror = 113

                                        strUltimoMensajeError = ex.Message
                                    End Try

                                    ' When ArchivoXMLRecibido is not empty the body is written
                                    ' there, even after a failed read, in which case the file gets
                                    ' an empty string; write errors are swallowed and do not
                                    ' change the result.
                                    If ArchivoXMLRecibido = "" Then
                                    Else
                                        Try
                                            IO.File.WriteAllText(ArchivoXMLRecibido, leerdoc)
                                        Catch ex As Exception

                                        End Try

                                    End If
                                End If
                                ' The reader, when one was created, and the response are closed on
                                ' every path that obtained a response.
                                If lector IsNot Nothing Then lector.Close()
                                loRespuesta.Close()

                            End If
                        End If
                        ' For PRUEBA, resulado simply mirrors the overall success flag.
                        criptoRespuesta.resulado = loMetodo
                    Case "GETPRECIO", "OBTENERPRECIO"
                        Select Case criptoSolicitud.codigocripto
                            Case Else

                                'si se envio dolares americanos, se debe cambiar 
                                'ya que binance no usa USD si no USDT 
                                If criptoSolicitud.referenciacripto = "USD" Then
                                    criptoSolicitud.referenciacripto = "USDT"
                                End If

                                ' Only USDT is handled as a reference; any other value leaves
                                ' loMetodo False, sends no request and sets no error number.
                                Select Case criptoSolicitud.referenciacripto
                                    Case "USDT"
                                        loMetodo = True

                                        Dim loUrl As Uri = Nothing
                                        Dim endPoint As String = "https://api.binance.com/api/v3/ticker/price"

                                        If loMetodo Then
                                            Try
                                                ' The symbol is the two codes joined with no
                                                ' separator; for example BTC and USDT give
                                                ' "?symbol=BTCUSDT".
                                                loUrl = New Uri(String.Format(endPoint + "?symbol={0}", crptCodigo + crptreferenciacripto))
                                            Catch ex As Exception
                                                loMetodo = False
                                            End Try
                                        End If

                                        Dim Serializador As New System.Web.Script.Serialization.JavaScriptSerializer()
                                        Dim loSolicitud As Net.HttpWebRequest = Nothing

                                        If loMetodo Then
                                            Try
                                                loSolicitud = Net.WebRequest.Create(loUrl)
                                            Catch ex As Exception
                                                loMetodo = False
                                            End Try
                                        End If
                                        If loMetodo Then

                                            Dim loRespuesta As Net.HttpWebResponse = Nothing

                                            loSolicitud.ContentType = "text/xml"
                                            loSolicitud.Method = "GET"
                                            loSolicitud.Accept = "application/json"

                                            Try
                                                loRespuesta = loSolicitud.GetResponse
                                            Catch ex As Exception
                                                loMetodo = False
                                                iultimonumeroerror = 111
                                                strUltimoMensajeError = ex.Message
                                            End Try

                                            If loMetodo Then
                                                Dim lector As IO.StreamReader = Nothing

                                                Try
                                                    lector = New IO.StreamReader(
            loRespuesta.GetResponseStream
            )
                                                Catch ex As Exception
                                                    loMetodo = False
                                                    iultimonumeroerror = 112
                                                    strUltimoMensajeError = ex.Message
                                                End Try


                                                If loMetodo Then


                                                    Dim leerdoc As String = ""

                                                    Try
                                                        leerdoc = lector.ReadToEnd()
                                                    Catch ex As Exception
                                                        loMetodo = False
                                                        iultimonumeroerror = 113

                                                        strUltimoMensajeError = ex.Message
                                                    End Try

                                                    If ArchivoXMLRecibido = "" Then
                                                    Else
                                                        Try
                                                            IO.File.WriteAllText(ArchivoXMLRecibido, leerdoc)
                                                        Catch ex As Exception

                                                        End Try
                                                    End If

                                                    If loMetodo Then

                                                        Dim objTASA As Dictionary(Of String, String) = Nothing

                                                        Try
                                                            ' The price reply is read as a flat string-to-string
                                                            ' map, and the price is kept as the text it arrived
                                                            ' as, with no numeric parsing; a body that is not
                                                            ' such an object fails with error 114.
                                                            objTASA = Serializador.Deserialize(Of Dictionary(Of String, String))(leerdoc)
                                                        Catch ex As Exception
                                                            loMetodo = False
                                                            iultimonumeroerror = 114
                                                            strUltimoMensajeError = ex.Message
                                                        End Try


                                                        If loMetodo Then

                                                            ' When "price" is absent, error 2 is set but
                                                            ' loMetodo stays True, so the function returns True
                                                            ' while resulado is left unset; callers must check
                                                            ' resulado and the error number, not only the return
                                                            ' value.
                                                            If objTASA.ContainsKey("price") Then
                                                                criptoRespuesta.valor = objTASA("price")
                                                                criptoRespuesta.resulado = True
                                                            Else
                                                                iultimonumeroerror = 2

                                                                strUltimoMensajeError = "no se encuentra el precio en la respuesta"
                                                            End If
                                                        End If
                                                    End If

                                                End If
                                                If lector IsNot Nothing Then lector.Close()
                                                loRespuesta.Close()
                                            End If

                                        End If
                                End Select

                        End Select
                    ' OBTENERLISTAACTIVOS fetches the unsigned exchange information document and
                    ' collects the baseAsset of each entry under "symbols".
                    Case "OBTENERLISTAACTIVOS"
                        loMetodo = True

                        Dim loUrl As Uri = Nothing
                        Dim endPoint As String = "https://api.binance.com/api/v3/exchangeInfo"

                        If loMetodo Then
                            Try
                                loUrl = New Uri(String.Format(endPoint))
                            Catch ex As Exception
                                loMetodo = False
                            End Try
                        End If

                        Dim Serializador As New System.Web.Script.Serialization.JavaScriptSerializer()
                        Dim loSolicitud As Net.HttpWebRequest = Nothing

                        If loMetodo Then
                            Try
                                loSolicitud = Net.WebRequest.Create(loUrl)
                            Catch ex As Exception
                                loMetodo = False
                            End Try
                        End If
                        If loMetodo Then

                            Dim loRespuesta As Net.HttpWebResponse = Nothing

                            loSolicitud.ContentType = "text/xml"
                            loSolicitud.Method = "GET"
                            loSolicitud.Accept = "application/json"

                            Try
                                loRespuesta = loSolicitud.GetResponse
                            Catch ex As Exception
                                loMetodo = False
                                iultimonumeroerror = 111
                                strUltimoMensajeError = ex.Message
                            End Try

                            If loMetodo Then
                                Dim lector As IO.StreamReader = Nothing

                                Try
                                    lector = New IO.StreamReader(
                                        loRespuesta.GetResponseStream
                                        )
                                Catch ex As Exception
                                    loMetodo = False
                                    iultimonumeroerror = 112
                                    strUltimoMensajeError = ex.Message
                                End Try


                                If loMetodo Then


                                    Dim leerdoc As String = ""

                                    Try
                                        leerdoc = lector.ReadToEnd()
                                    Catch ex As Exception
                                        loMetodo = False
                                        iultimonumeroerror = 113

                                        strUltimoMensajeError = ex.Message
                                    End Try

                                    If ArchivoXMLRecibido = "" Then
                                    Else
                                        Try
                                            IO.File.WriteAllText(ArchivoXMLRecibido, leerdoc)
                                        Catch ex As Exception

                                        End Try

                                    End If

                                    If loMetodo Then
                                        Dim objTASA As Dictionary(Of String, Object) = Nothing

                                        Try
                                            ' The document is read as an object map because it
                                            ' nests arrays and objects; the casts below expect
                                            ' "symbols" to be an ArrayList of Dictionary(Of
                                            ' String, Object) entries, and any other shape raises
                                            ' from the cast.
                                            objTASA = Serializador.Deserialize(Of Dictionary(Of String, Object))(leerdoc)
                                        Catch ex As Exception
                                            loMetodo = False
                                            iultimonumeroerror = 114
                                            strUltimoMensajeError = ex.Message
                                        End Try


                                        If loMetodo Then

                                            Dim loKey = New KeyValuePair(Of String, Object)

                                            If objTASA.ContainsKey("symbols") Then
                                                Dim arrayTASA As ArrayList = CType(objTASA("symbols"), ArrayList)

                                                ' listacantidad is the number of symbols, not of
                                                ' distinct assets: an asset that is the base of
                                                ' several symbols appears once per symbol.
                                                criptoRespuesta.listacantidad = arrayTASA.Count
                                                ' Visual Basic array bounds are inclusive, so New
                                                ' String(n, 2) gives n+1 rows and three columns;
                                                ' with 3 symbols rows 0 to 2 get column 0 filled,
                                                ' while row 3 and columns 1 and 2 stay Nothing.
                                                criptoRespuesta.lista = New String(criptoRespuesta.listacantidad, 2) {}

                                                For i As Integer = 0 To criptoRespuesta.listacantidad - 1
                                                    Dim leerdato As Dictionary(Of String, Object) = CType(arrayTASA(i), Dictionary(Of String, Object))

                                                    If leerdato.ContainsKey("baseAsset") Then
                                                        criptoRespuesta.lista(i, 0) = leerdato("baseAsset").ToString
                                                    Else
                                                        ' An entry without baseAsset gets its index as text,
                                                        ' which keeps each row aligned with its position in
                                                        ' the symbol list.
                                                        criptoRespuesta.lista(i, 0) = i.ToString
                                                    End If
                                                Next
                                            Else
                                                ' A reply without "symbols" sets error 115 but
                                                ' leaves loMetodo True, and the list stays at its
                                                ' reset size.
                                                iultimonumeroerror = 115

                                                strUltimoMensajeError = "No se encuentra lista de simbolos"
                                            End If

                                        End If

                                    End If
                                End If
                                If lector IsNot Nothing Then lector.Close()
                                loRespuesta.Close()

                            End If
                        End If

                    ' An operation not listed above gives error 1 and returns False.
                    Case Else
                        iultimonumeroerror = 1
                        strUltimoMensajeError = "Código referencia no válido"

                End Select
            ' BINANCE is the only provider handled; any other value gives error 1.
            Case Else
                iultimonumeroerror = 1
                strUltimoMensajeError = "Proveedor no válido"

        End Select

        ' The returned flag is the same one the branches update, so it reflects transport and
        ' parsing success, not whether a price or list was found.
        Return loMetodo
    End Function

#End Region

#Region "EPSON"

    ''' <summary>
    ''' Creates the late-bound COM control from its ProgID and stores it in epson; every other epson
    ''' member calls through that object without checking it, so this must succeed first.
    ''' </summary>
    Public Function epsonIniciar() As Boolean
        iultimonumeroerror = 0
        strUltimoMensajeError = ""

        Dim lbResultado As Boolean

        Try

            epson = CreateObject("EPSONFPHOSTCONTROLX.EpsonFPHostControl")

            lbResultado = True
        Catch ex As Exception
            ' On failure the creation exception's message is kept with error 1 and epson is left
            ' as it was.
            lbResultado = False
            iultimonumeroerror = 1
            strUltimoMensajeError = ex.Message

        End Try

        Return lbResultado
    End Function
    Public Function epsonGetExtraField(nIndex As Integer) As String
        Return epson.GetExtraField(nIndex)
    End Function

    Public Function epsonOpenPort() As Boolean
        Return epson.OpenPort()

    End Function
    Public Function epsonClosePort() As Boolean
        Return epson.ClosePort
    End Function
    ''' <summary>
    ''' Builds a two-character field from character codes, for example (8, 2) sends Chr(8) followed
    ''' by Chr(2); Chr raises for codes outside its accepted range.
    ''' </summary>
    Public Function epsonAddDataField(nValor1 As Integer, nValor2 As Integer) As Boolean

        Dim lcDatosPantalla As String = Chr(nValor1) + Chr(nValor2)

        Return epson.addDataField(lcDatosPantalla)

    End Function

    ''' <summary>
    ''' Packs sixteen flags, passed from bit 15 down to bit 0, into two bytes; a flag counts only
    ''' when it is exactly 1, so 2 or -1 leave its bit clear.
    ''' </summary>
    Public Function epsonAddDataFieldValorBit(nbit15 As Integer, nbit14 As Integer, nbit13 As Integer, nbit12 As Integer,
                                nbit11 As Integer, nbit10 As Integer, nbit9 As Integer, nbit8 As Integer,
                                nbit7 As Integer, nbit6 As Integer, nbit5 As Integer, nbit4 As Integer,
                                nbit3 As Integer, nbit2 As Integer, nbit1 As Integer, nbit0 As Integer) As Boolean

        ' bajo gathers bits 0 to 7 with weights 1 to 128, and alto gathers bits 8 to 15 with the
        ' same weights.
        Dim bajo As Integer = 0
        Dim alto As Integer = 0

        If nbit0 = 1 Then
            bajo = (bajo Or 1)
        End If

        If nbit1 = 1 Then
            bajo = (bajo Or 2)
        End If

        If nbit2 = 1 Then
            bajo = (bajo Or 4)
        End If

        If nbit3 = 1 Then
            bajo = (bajo Or 8)
        End If

        If nbit4 = 1 Then
            bajo = (bajo Or 16)
        End If


        If nbit5 = 1 Then
            bajo = (bajo Or 32)
        End If


        If nbit6 = 1 Then
            bajo = (bajo Or 64)
        End If


        If nbit7 = 1 Then
            bajo = (bajo Or 128)
        End If


        If nbit8 = 1 Then
            alto = (alto Or 1)
        End If

        If nbit9 = 1 Then
            alto = (alto Or 2)
        End If

        If nbit10 = 1 Then
            alto = (alto Or 4)
        End If

        If nbit11 = 1 Then
            alto = (alto Or 8)
        End If

        If nbit12 = 1 Then
            alto = (alto Or 16)
        End If

        If nbit13 = 1 Then
            alto = (alto Or 32)
        End If

        If nbit14 = 1 Then
            alto = (alto Or 64)
        End If

        If nbit15 = 1 Then
            alto = (alto Or 128)
        End If


        ' The high byte is sent first; for example nbit15=1, nbit1=1 and nbit0=1 give alto 128 and
        ' bajo 3, which sends Chr(128) followed by Chr(3).
        Return epsonAddDataField(alto, bajo)

    End Function

    ''' <summary>
    ''' The value is handed to the control unchanged, so the caller decides the field's exact
    ''' content.
    ''' </summary>
    Public Function epsonAddDataValor(scadena As Object) As Boolean
        Return epson.addDataField(scadena)
    End Function
    Public Function epsonAddDataNulo() As Boolean
        ' Adds an empty field so that the positions of the following fields in the command stay in
        ' place.
        Return epson.addDataField("")
    End Function
    Public Function epsonSendCommand() As Boolean
        Return epson.SendCommand()
    End Function
    ''' <summary>
    ''' Always returns True because the result of purge is not checked.
    ''' </summary>
    Public Function epsonPurge() As Boolean
        epson.purge()
        Return True
    End Function

    ''' <summary>
    ''' Runs a fixed sequence: sets the baud rate on the control and the port and protocol fields,
    ''' closes any open port so OpenPort starts fresh, purges, adds two fields and sends them.
    ''' </summary>
    Public Function epsonSendCommandTest() As Boolean

        epson.baudRate = 7
        epsonCommPort = 0
        epsonprotocoltype = 1
        epsonClosePort()

        If epsonOpenPort() Then
            epsonPurge()
            epsonAddDataField(8, 2)
            ' Each pause blocks the calling thread for one second, so the call takes at least two
            ' seconds before the send.
            Threading.Thread.Sleep(1000)
            epsonAddDataField(0, 1)
            Threading.Thread.Sleep(1000)
            Return epsonSendCommand()
        Else
            ' On a failed open only the message is set; iultimonumeroerror keeps its previous
            ' value.
            strUltimoMensajeError = "error abrirt"
            Return False
        End If

    End Function

    ''' <summary>
    ''' Stores the two keys that mdIniciarConexion later sends to the service; it always returns
    ''' True.
    ''' </summary>
    Public Function iniciar(ByVal cclave1 As String, ByVal cclave2 As System.String) As Boolean
        iniciar = False

        cparte1 = cclave1
        cparte2 = cclave2

        iniciar = True

    End Function
    ''' <summary>
    ''' Downloads curl to the file path cDestino through WebClient and returns True on success; any
    ''' failure gives error 5 with the exception message.
    ''' </summary>
    Public Function mdDescargarURL(nTipo As Integer, curl As String, cDestino As String) As Boolean
        Dim mdResultado As Boolean = False

        Dim mywebClient As New System.Net.WebClient
        Dim lcURL As String = ""
        Dim lcDestino As String = ""

        lcURL = curl
        lcDestino = cDestino

        iultimonumeroerror = 0
        strUltimoMensajeError = ""

        Try
            mywebClient.DownloadFile(lcURL,
lcDestino)
            mdResultado = True

        Catch ex As Exception
            'si no se puede descargar en esa WEB
            iultimonumeroerror = 5
            strUltimoMensajeError = ex.Message

        End Try

        Return mdResultado
    End Function
#End Region

    ''' <summary>
    ''' Returns a status text instead of a Boolean: "no leido" when modo is not 0, "nulo" for an
    ''' empty reply, otherwise "leido " plus resultadovalor, so a reply of {"resultadovalor":"ok"}
    ''' gives "leido ok".
    ''' </summary>
    Public Function mdIniciarConexion() As String
        Dim mdResultado As Boolean = False
        Dim resultado As String = "no leido"


        If modo = 0 Then
            Dim servicio As New wtestvalrolio.NoneService
            Dim servidor As System.Collections.Generic.Dictionary(Of String, String) = New Dictionary(Of String, String)
            servidor.Add("id", "1")
            servidor.Add("valor", cparte1)

            Dim serializador As New System.Web.Script.Serialization.JavaScriptSerializer()

            Dim psicParametro As String = serializador.Serialize(servidor)


            ' Nothing here catches errors, so a failed service call, a malformed reply or a
            ' missing resultadovalor key raises to the caller.
            resultado = servicio.abrirconexion(cparte1, cparte2)

            If resultado = "" Then
                resultado = "nulo"
            Else
                Dim objResultado As Dictionary(Of String, String)
                objResultado = serializador.Deserialize(Of Dictionary(Of String, String))(resultado)
                resultado = "leido " + objResultado("resultadovalor")
            End If


        End If
        Return resultado
    End Function

    ''' <summary>
    ''' Opens a session and, on success, fills the database credentials, server, port, database
    ''' name, token and token id; modo 0 uses the wtestvalrolio proxy and any other value uses
    ''' wvalrolio, with the same logic in both branches, so a change to one must be copied to the
    ''' other.
    ''' </summary>
    Public Function mdIniciarConexion3() As Boolean

        Dim mdResultado As Boolean = False
        Dim mdRespuesta As String = ""

        strmdResultado = "" : strUltimoMensajeError = ""

        If modo = 0 Then

            Dim servicio As New wtestvalrolio.NoneService

            ' mdTimeOut is multiplied by 1000 before being assigned, so 30 becomes 30000.
            servicio.Timeout = mdTimeOut * 1000

            Dim serializador As New System.Web.Script.Serialization.JavaScriptSerializer()

            Try
                ' The second key is sent only after passing through mdhash with the argument 3,
                ' never in plain form.
                mdRespuesta = servicio.iniciarconexion3(claveparte1, mdhash(claveparte2, 3))

            Catch ex As Exception
                ' A failed call leaves mdRespuesta empty, so parsing is skipped and the function
                ' returns False with this message.
                strUltimoMensajeError = ex.Message
            End Try

            If mdRespuesta = "" Then
            Else

                Dim mdREspuestaobtenida As Dictionary(Of String, String)

                Try
                    mdREspuestaobtenida = serializador.Deserialize(Of Dictionary(Of String, String))(mdRespuesta)
                    ' mdRespuesta is replaced by the "resultado" field; if parsing or this lookup
                    ' throws, it keeps the raw reply text, which then ends up in strmdResultado.
                    mdRespuesta = mdREspuestaobtenida("resultado")

                    If mdRespuesta = "ok" Then
                        ' On "ok" the reply must contain all seven keys; a missing key throws and
                        ' is caught, but fields assigned before it keep their new values while the
                        ' function returns False.
                        csqlclave = mdREspuestaobtenida("clave")
                        csqlusuario = mdREspuestaobtenida("usuario")
                        mdServidor = mdREspuestaobtenida("servidor")
                        ' Val reads the leading number: "3306" and "3306x" both give 3306, and a
                        ' non-numeric text gives 0.
                        mdPuerto = Val(mdREspuestaobtenida("puerto"))
                        mddatabase = mdREspuestaobtenida("base")
                        strmdToken = mdREspuestaobtenida("token")
                        strmdTokenId = mdREspuestaobtenida("id")
                        mdResultado = True
                    Else
                        ' Any other resultado takes the service's own message from resultadovalor;
                        ' if that key is missing, the catch below stores the lookup exception's
                        ' message instead.
                        strUltimoMensajeError = mdREspuestaobtenida("resultadovalor")
                    End If

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                End Try

            End If
        Else
            Dim servicio As New wvalrolio.NoneService

            servicio.Timeout = mdTimeOut * 1000

            Dim serializador As New System.Web.Script.Serialization.JavaScriptSerializer()

            Try
                mdRespuesta = servicio.iniciarconexion3(claveparte1, mdhash(claveparte2, 3))

            Catch ex As Exception
                strUltimoMensajeError = ex.Message
            End Try

            If mdRespuesta = "" Then
            Else

                Dim mdREspuestaobtenida As Dictionary(Of String, String)

                Try
                    mdREspuestaobtenida = serializador.Deserialize(Of Dictionary(Of String, String))(mdRespuesta)
                    mdRespuesta = mdREspuestaobtenida("resultado")

                    If mdRespuesta = "ok" Then
                        csqlclave = mdREspuestaobtenida("clave")
                        csqlusuario = mdREspuestaobtenida("usuario")
                        mdServidor = mdREspuestaobtenida("servidor")
                        mdPuerto = Val(mdREspuestaobtenida("puerto"))
                        mddatabase = mdREspuestaobtenida("base")
                        strmdToken = mdREspuestaobtenida("token")
                        strmdTokenId = mdREspuestaobtenida("id")
                        mdResultado = True
                    Else
                        strUltimoMensajeError = mdREspuestaobtenida("resultadovalor")
                    End If

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                End Try

            End If
        End If

        ' strmdResultado ends as "" when nothing was received, as the resultado value after a
        ' successful parse, or as the raw reply when parsing failed.
        strmdResultado = mdRespuesta
        Return mdResultado

    End Function

End Class
