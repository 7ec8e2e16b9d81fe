' Reads values out of the JSON text of API replies, and saves and restores the class's valrolio
' token as XML text. apiLeerPropiedad takes either JSON passed in or the resultado of the last
' reply held in xApiRespuesta. It splits a dotted path and walks it through nested lists and
' dictionaries, reporting failures through iultimonumeroerror and strUltimoMensajeError rather
' than by throwing. apiGuardarToken turns the held xvalroliotoken into an XML string, and
' apiRestaurarToken parses such a string back into xvalroliotoken, so text saved by one can be
' restored by the other. The ticketvigente query checks the held token's sello and segundos
' against the current UTC time.
Imports System.Xml.XPath
Imports System.Xml
Imports System.IO
Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Cryptography

Imports System.Web
'--------------------------------
Imports System.Web.Services
Imports System.ServiceModel
Partial Public Class valrolio

    ' VARIABLES RECIBIDAS DESDE APIS
    ''' <summary>
    ''' Reads one value from a JSON reply by a dotted path of up to five segments. When cMetodo is
    ''' not empty it is the JSON text itself; when empty, the last API reply is read. Returns ""
    ''' when nothing is found, with the error code and message set.
    ''' </summary>
    Public Function apiLeerPropiedad(ByVal cMetodo As String, ByVal cTexto As String, ByVal cValor As String, ByVal nIndice As Integer, ByVal nSubIndice As Integer) As String
        Dim cSeek1 As String = ""
        Dim cSeek2 As String = ""
        Dim cValroLio As String
        Dim cRespuesta As String
        Dim cSeek3 As String = ""
        Dim cSeek4 As String = ""
        Dim cSeek5 As String = ""

        Dim nPosicion As Integer

        ' An empty cMetodo means the JSON is the resultado of the last reply; if no reply is held,
        ' cValroLio stays unset.
        If cMetodo = "" Then
            If Not (xApiRespuesta Is Nothing) Then
                cValroLio = xApiRespuesta.resultado
            End If
        Else
            cValroLio = cMetodo
        End If
        Dim js As New System.Web.Script.Serialization.JavaScriptSerializer()

        ' LINEAS LOCALES
        cTexto = cTexto.Trim()
        cRespuesta = ""

        ' REINICIO EL ULTIMO NUMERO DE ERROR
        iultimonumeroerror = 0
        strUltimoMensajeError = ""

        ' DEBE SER EL CODIGO DE LA API DE CARACTER LOCAL SINO NO GENERO RESPUESTA
        cMetodo = cMetodo.Trim()

        ' HAGO UNA PRIMERA PASADA PARA GENERAR LOS INDICES
        Dim bReturn As Boolean = True
        ' The path is cut at each dot into at most five segments: "DICCIONARIO.items.x.precio"
        ' gives cSeek1 to cSeek4 and leaves cSeek5 empty, while "a.b.c.d.e.f" gives cSeek5 "e" and
        ' drops "f". Only the whole path is trimmed, not each segment.
        nPosicion = cTexto.IndexOf(".")
        If nPosicion >= 0 Then
            cSeek1 = cTexto.Substring(0, nPosicion)
            cTexto = cTexto.Substring((nPosicion + 1))
        Else
            cSeek1 = cTexto
            cTexto = ""
        End If
        '-------------------------------
        nPosicion = cTexto.IndexOf(".")
        If nPosicion >= 0 Then
            cSeek2 = cTexto.Substring(0, nPosicion)
            cTexto = cTexto.Substring((nPosicion + 1))
        Else
            cSeek2 = cTexto
            cTexto = ""
        End If
        '---
        nPosicion = cTexto.IndexOf(".")
        If nPosicion >= 0 Then
            cSeek3 = cTexto.Substring(0, nPosicion)
            cTexto = cTexto.Substring((nPosicion + 1))
        Else
            cSeek3 = cTexto
            cTexto = ""
        End If
        '---
        nPosicion = cTexto.IndexOf(".")
        If nPosicion >= 0 Then
            cSeek4 = cTexto.Substring(0, nPosicion)
            cTexto = cTexto.Substring((nPosicion + 1))
        Else
            cSeek4 = cTexto
            cTexto = ""
        End If
        '---
        nPosicion = cTexto.IndexOf(".")
        If nPosicion >= 0 Then
            cSeek5 = cTexto.Substring(0, nPosicion)
            cTexto = cTexto.Substring((nPosicion + 1))
        Else
            cSeek5 = cTexto
            cTexto = ""
        End If
        '---------------------------
        Dim cLlave As String
        Dim cLlaveSiguiente As String
        Dim dArray As Dictionary(Of String, Object) = Nothing
        Dim aArray As ArrayList = Nothing
        Dim indice As Integer
        Dim nNivel As Integer
        Dim elemento As Integer
        Dim lEsLista As Integer ' 0 NO ES LISTA NI DICCIONARIO - 1 ES UNA LISTA - 2 ES UN DICCIONARIO

        ' The first segment is matched without regard to case; "resultado" returns the raw reply
        ' text without parsing it.
        Select Case cSeek1.ToUpper()
            Case "resultado".ToUpper()
                cRespuesta = xApiRespuesta.resultado

            Case "valrolio".ToUpper()
                Select Case cSeek2.ToUpper()
                    Case "url".ToUpper
                        cRespuesta = xApiRespuesta.url

                    Case "token".ToUpper
                        cRespuesta = xvalroliotoken.token

                    Case "sello".ToUpper
                        cRespuesta = xvalroliotoken.sello.ToString()

                    ' Example: a sello 100 seconds old with segundos 3600 gives 100 <= 3600, so
                    ' "SI"; with no token held the answer stays "NO".
                    Case "ticketvigente".ToUpper
                        cRespuesta = "NO"
                        If xvalroliotoken Is Nothing Then
                        Else
                            If DateDiff(DateInterval.Second, System.TimeZoneInfo.ConvertTimeToUtc(xvalroliotoken.sello), DateTime.UtcNow) <= xvalroliotoken.segundos Then
                                cRespuesta = "SI"
                            End If
                        End If
                End Select

            Case Else
                '---------------------------
                cLlave = ""
                aArray = Nothing
                dArray = Nothing

                Dim aTemporal As ArrayList = Nothing
                Dim dTemporal As Dictionary(Of String, Object) = Nothing

                '-----------
                indice = 0
                nNivel = 0
                cLlaveSiguiente = ""
                elemento = 0
                lEsLista = 0
                ' Each pass takes one segment (elemento 1 to 5) plus the following one as
                ' lookahead. The loop ends on an empty segment, after the fifth, on ITEMCANTIDAD
                ' or on a caught error. lEsLista names the kind of the current node: aArray when
                ' 1, dArray when 2, a plain value when 0.
                Do
                    aTemporal = Nothing
                    dTemporal = Nothing

                    elemento = elemento + 1
                    Select Case elemento
                        Case 1
                            cLlave = cSeek1
                            cLlaveSiguiente = cSeek2

                        Case 2
                            cLlave = cSeek2
                            cLlaveSiguiente = cSeek3

                        Case 3
                            cLlave = cSeek3
                            cLlaveSiguiente = cSeek4

                        Case 4
                            cLlave = cSeek4
                            cLlaveSiguiente = cSeek5

                        Case 5
                            cLlave = cSeek5
                            cLlaveSiguiente = ""

                        Case Else
                            Exit Do
                    End Select

                    If cLlave = "" Then
                        Exit Do
                    End If

                    Select Case cLlave.ToUpper()

                        ' PARA COMENZAR ES NECESARIO DEFINIR SI ES LISTA O UN DICCIONARIO DENTRO DE PASADA 1 
                        Case "LISTA"

                            ' LISTA and DICCIONARIO parse the JSON only as the first segment; at
                            ' later positions they parse nothing and are handled by the branches
                            ' below.
                            If elemento = 1 Then
                                Try
                                    aArray = js.Deserialize(Of ArrayList)(cValroLio)
                                    lEsLista = 1
                                Catch ex As Exception
                                    iultimonumeroerror = 2
                                    strUltimoMensajeError = "error en lista: " & cLlave & " posición: " & elemento.ToString() & ex.Message
                                    Exit Do
                                End Try
                            End If

                        Case "DICCIONARIO"
                            If elemento = 1 Then
                                Try
                                    dArray = js.Deserialize(Of Dictionary(Of String, Object))(cValroLio)
                                    lEsLista = 2
                                Catch ex As Exception
                                    iultimonumeroerror = 2
                                    strUltimoMensajeError = "error en diccionario: " & cLlave & " posición: " & elemento.ToString() & " " & ex.Message
                                    Exit Do
                                End Try
                            End If


                        ' A first segment other than LISTA or DICCIONARIO leaves lEsLista at 0 and
                        ' records error 3. The loop is not left here, so each later segment
                        ' records the same error while cRespuesta keeps its last value.
                        Case Else
                            ' EL SELECTOR DEBE SER O UN DICCIONARIO O UNA LISTA
                            If lEsLista = 0 Then
                                ' ALGO SALIO ERRADO
                                iultimonumeroerror = 3
                                strUltimoMensajeError = "error en selector debe ser lista o diccionario" & cLlave & " posición: " & elemento.ToString()
                            End If

                    End Select

                    If UltimoNumeroError = 0 Then
                        ' The first list step uses nIndice and every deeper list step uses
                        ' nSubIndice; nNivel counts list steps only, since dictionary steps never
                        ' raise it.
                        If lEsLista = 1 Then
                            ' TOMO EL INDICE EN EL PRIMER NIVEL Y EL SUBINDICE EN LOS SIGUIENTES
                            If nNivel = 0 Then
                                indice = nIndice
                            Else
                                indice = nSubIndice
                            End If

                            Try
                                Select Case cLlave.ToUpper   ' LISTA
                                    Case "ITEMCANTIDAD"
                                        cRespuesta = aArray.Count.ToString()
                                        Exit Do
                                    Case "DICCIONARIO"
                                        ' DICCIONARIO inside a list is skipped with Continue Do,
                                        ' leaving the current node and nNivel unchanged.
                                        Continue Do

                                    Case "ESDICCIONARIO"
                                        cRespuesta = "NO"

                                    Case "ESLISTA"
                                        cRespuesta = "SI"

                                    Case Else
                                        ' ATRIBUTO DE LA LISTA
                                        If cLlaveSiguiente.ToUpper() = "ITEMCANTIDAD" Then
                                            ' Lookahead: when the next segment is ITEMCANTIDAD,
                                            ' the length of the current list is returned instead
                                            ' of stepping into it, so "LISTA.ITEMCANTIDAD" gives
                                            ' the length of the top list.
                                            cRespuesta = aArray.Count.ToString()
                                            Exit Do
                                        End If

                                        ' In a list step the segment's name is not used as a key;
                                        ' any name but the reserved words picks element indice.
                                        ' With "LISTA.nombre" and nIndice 0, step 1 returns
                                        ' aArray(0).ToString() and moves into element 0, and step
                                        ' 2 reads "nombre" from it.
                                        If aArray.Count > 0 Then
                                            cRespuesta = aArray(indice).ToString()
                                        Else
                                            cRespuesta = ""

                                        End If

                                End Select

                                ' The chosen element becomes the current node when it is a list or
                                ' a dictionary. A plain element sets lEsLista to 0 unless the
                                ' segment was LISTA or DICCIONARIO, so no further segment can walk
                                ' past a value.
                                If aArray.Count > 0 Then
                                    If TypeOf aArray(indice) Is System.Collections.ArrayList Then
                                        lEsLista = 1
                                        aArray = CType(aArray(indice), System.Collections.ArrayList)

                                    ElseIf TypeOf aArray(indice) Is Dictionary(Of String, Object) Then
                                        lEsLista = 2
                                        dArray = CType(aArray(indice), Dictionary(Of String, Object))

                                    ElseIf (cLlave.ToUpper() = "LISTA" Or cLlave.ToUpper() = "DICCIONARIO") Then

                                    Else
                                        lEsLista = 0
                                    End If
                                End If

                            Catch ex As Exception
                                ' An indice outside the list, or any other failure in the step,
                                ' records error 44 and ends the walk; cRespuesta keeps whatever an
                                ' earlier step set.
                                iultimonumeroerror = 44
                                strUltimoMensajeError = "error de datos en lista " & cLlave & ex.Message
                                Exit Do
                            End Try

                            nNivel = nNivel + 1

                        ElseIf lEsLista = 2 Then
                            Try
                                Select Case cLlave.ToUpper   'DICCIONARIO 
                                    Case "ITEMCANTIDAD"
                                        cRespuesta = dArray.Count.ToString()
                                        Exit Do

                                    Case "LISTA"
                                        ' LISTA and DICCIONARIO inside a dictionary are skipped
                                        ' without a lookup, so a path that opens with DICCIONARIO
                                        ' parses the JSON and then starts looking up keys at the
                                        ' second segment.
                                        Continue Do

                                    Case "ESDICCIONARIO"
                                        cRespuesta = "SI"

                                    Case "ESLISTA"
                                        cRespuesta = "NO"

                                    Case "DICCIONARIO"
                                        Continue Do

                                    Case Else

                                        If cLlaveSiguiente.ToUpper() = "ITEMCANTIDAD" Then
                                            cRespuesta = dArray.Count.ToString()
                                            Exit Do
                                        End If

                                        ' The key is looked up as written, not upper-cased; a
                                        ' missing key throws and lands in the Catch as error 44. A
                                        ' nested list or dictionary yields its type name here, not
                                        ' JSON text.
                                        cRespuesta = dArray(cLlave).ToString()
                                End Select
                                ' Stepping into the value found follows the same rule as in a
                                ' list: a list or dictionary becomes the current node, and a plain
                                ' value sets lEsLista to 0.
                                If TypeOf dArray(cLlave) Is System.Collections.ArrayList Then
                                    lEsLista = 1
                                    aArray = CType(dArray(cLlave), System.Collections.ArrayList)
                                ElseIf TypeOf dArray(cLlave) Is Dictionary(Of String, Object) Then
                                    lEsLista = 2
                                    dArray = CType(dArray(cLlave), Dictionary(Of String, Object))
                                Else
                                    If (cLlave.ToUpper() = "LISTA" Or cLlave.ToUpper() = "DICCIONARIO") Then

                                    Else
                                        lEsLista = 0
                                    End If
                                End If

                            Catch ex As Exception
                                iultimonumeroerror = 44
                                strUltimoMensajeError = "error de datos en diccionario " & cLlave & ex.Message
                                Exit Do
                            End Try
                            '---------------------------
                        Else
                            ' Once the walk has reached a plain value, ESLISTA and ESDICCIONARIO
                            ' both answer "NO".
                            If cLlave.ToUpper() = "ESLISTA" Or cLlave.ToUpper() = "ESDICCIONARIO" Then
                                cRespuesta = "NO"

                            End If

                        End If
                        ' FINALIZA LA IDENTIFICACION DEL DICCIONARIO Y O LISTA
                    End If

                Loop
        End Select

        ' The result is "" unless some step set it; after an error it can hold the value found by
        ' an earlier step.
        Return cRespuesta
    End Function

    ''' <summary>
    ''' Serializes a copy of the current token to XML text for the "valrolio" API. Any other API
    ''' name returns "".
    ''' </summary>
    Public Function apiGuardarToken(ByVal cApi As String) As String
        Dim cRespuesta As String = ""

        Select Case cApi.ToUpper().Trim()

            Case "valrolio".ToUpper()
                ' ASIGNAR VALORES
                Dim xvalroliotoken As New valroliotoken
                ' The local token shadows the field of the same name, so the held token is read
                ' through Me and copied field by field before serialization.
                xvalroliotoken.dato = Me.xvalroliotoken.dato
                xvalroliotoken.segundos = Me.xvalroliotoken.segundos
                xvalroliotoken.sello = Me.xvalroliotoken.sello
                xvalroliotoken.token = Me.xvalroliotoken.token

                strUltimoMensajeError = ""
                iultimonumeroerror = 0

                Dim Serializer = New System.Xml.Serialization.XmlSerializer(GetType(valroliotoken))
                Dim Converter As New System.Text.ASCIIEncoding()
                Dim ms = New System.IO.MemoryStream()

                Serializer.Serialize(ms, xvalroliotoken)

                ' The serializer leaves the stream at its end; rewinding to 0 lets ReadToEnd
                ' return the whole XML rather than "".
                ms.Position = 0

                Dim sr = New StreamReader(ms)

                cRespuesta = sr.ReadToEnd()

        End Select

        Return cRespuesta
    End Function

    ''' <summary>
    ''' Parses XML text made by apiGuardarToken back into xvalroliotoken for the valrolio API and
    ''' returns True on success. Any other API name returns False and leaves the error state as it
    ''' was.
    ''' </summary>
    Public Function apiRestaurarToken(ByVal strTicket As String, ByVal cApi As String) As Boolean
        Dim lRespuesta As Boolean
        Dim xvalrolioticket As New valroliotoken
        lRespuesta = False

        Dim Converter As System.Text.ASCIIEncoding
        Dim Serializer As System.Xml.Serialization.XmlSerializer
        Dim ms As MemoryStream
        Dim byteInfo As Byte()

        Select Case cApi.Trim().ToUpper()
            Case "valrolio".ToUpper()
                Try
                    ' ---------------------------------------------
                    Serializer = New System.Xml.Serialization.XmlSerializer(GetType(valroliotoken))
                    Converter = New System.Text.ASCIIEncoding()
                    '------------------------------
                    byteInfo = Converter.GetBytes(strTicket)
                    '-----------------------------------------------
                    ms = New MemoryStream(byteInfo)
                    ' DTDs are prohibited and no resolver is set, so text carrying a DOCTYPE fails
                    ' to parse and ends in the Catch with error 1.
                    Dim xr As XmlReader = XmlReader.Create(ms, New XmlReaderSettings() With {.DtdProcessing = DtdProcessing.Prohibit, .XmlResolver = Nothing})
                    xvalrolioticket = CType(Serializer.Deserialize(xr), valroliotoken)
                    '----------------------------
                    If xvalroliotoken Is Nothing Then
                        xvalroliotoken = New valroliotoken
                    End If

                    xvalroliotoken.dato = xvalrolioticket.dato
                    xvalroliotoken.segundos = xvalrolioticket.segundos
                    ' The stamp is kept in UTC; ConvertTimeToUtc returns a value already marked
                    ' UTC unchanged, so the conversion in ticketvigente does not shift a restored
                    ' stamp a second time.
                    xvalroliotoken.sello = System.TimeZoneInfo.ConvertTimeToUtc(xvalrolioticket.sello)
                    xvalroliotoken.token = xvalrolioticket.token
                    iultimonumeroerror = 0
                    lRespuesta = True
                Catch ex As Exception
                    ' Any failure in parsing or copying is reported as error 1 with the
                    ' exception's message, and the function returns False.
                    strUltimoMensajeError = ex.Message
                    iultimonumeroerror = 1
                    lRespuesta = False
                End Try
        End Select

        Return lRespuesta
    End Function
End Class
