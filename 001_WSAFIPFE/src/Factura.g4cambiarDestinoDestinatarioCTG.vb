' Calls the carta de porte CTG web service for the Factura class: one method changes the
' destination and recipient of a rejected CTG on the v4.0 service, and one queries CTGs, either by
' handing off to another version's method or by calling the v1.1 service itself. Each service call
' follows the same path. It resets the shared result fields, picks the test or production proxy
' classes from Modo, and fills auth from a CUIT plus gtoken and gsign, which must already be set.
' It can also write the request and response as XML files, then copies the response into the
' shared g1 fields and arrays. Success comes back as a Boolean, and failures are reported through
' iUltimoNumeroError, strUltimoMensajeError and, for SOAP faults, gstrErrorMensaje and
' gstrErrorCodigo.
Imports afipws4 = WSAFIPFE.g4AFIP
Imports afipw4 = WSAFIPFEC.G4Test
Imports afipw2 = WSAFIPFE.g2AFIP
Imports afipw2Test = WSAFIPFE.g2AFIPTest
Imports afipw1 = WSAFIPFE.g1AFIP
Imports afipw1Test = WSAFIPFE.g1AFIPTest
Imports afipw5 = WSAFIPFE.g5AFIP
Imports afipw5Test = WSAFIPFE.g5AFIPTest
Imports WSAFIPFEC
Imports Google.GData.Spreadsheets
Imports Google.GData.Client
Imports Google.GData.Extensions
Imports Google.GData.Extensions.Spreadsheets
Imports QRCoder
Imports System.Drawing.Imaging
Imports System.Web.Script.Serialization
Imports System.Security.Cryptography.X509Certificates
Imports System.Math

Partial Public Class Factura


    ''' <summary>
    ''' Changes the destination, recipient, destination locality, distance and turno of a rejected
    ''' CTG on the v4.0 service. It returns True only if the call completes and the response carries
    ''' datosResponse. Carta de porte, CTG, operation code and timestamp go into the shared g1
    ''' result fields, and any service errors go into ag1RespuestaCTGErrores.
    ''' </summary>
    Public Function g4cambiarDestinoDestinatarioCTGRechazado(strCUITRepresentado As String, strCartaPorte As String, strCTG As String, nCodigoLocalidad As Integer, strCUITDestino As String, strCUITDestinatario As String, nKMARecorrer As Integer, cTurno As String) As Boolean
        ' The function name is the success flag: it starts True, each failure path sets it False,
        ' and later steps check it before going on.
        g4cambiarDestinoDestinatarioCTGRechazado = True
        ' Clears every result field before the call, so a failed or partial call never shows
        ' values left by an earlier call.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        g1lRespuestaCTGCartaPorte = 0
        g1lRespuestaCTGCodigoOperacion = 0
        g1lRespuestaCTG = 0
        g1strRespuestaCTGFecha = ""
        g1strRespuestaCTGFechaEmision = ""
        g1strRespuestaCTGVigenciaDesde = ""
        g1strRespuestaCTGVigenciaHasta = ""
        g1iRespuestaCTGControlItemCantidad = 0
        g1iRespuestaCTGErrorItemCantidad = 0
        ' ReDim (0) leaves one empty element, not an empty array, so callers must go by the item
        ' counts rather than the array lengths.
        ReDim ag1RespuestaCTGControles(0)
        ReDim ag1RespuestaCTGErrores(0)

        ' Test mode uses the G4Test proxy classes and g4DireccionServicioTestURL; any other Modo
        ' value uses the production classes and g4DireccionServicioURL. Apart from that the two
        ' branches are line for line the same, so a change to one must be made in both.
        If Modo = modoFiscal.Test Then
            Dim auth As afipw4.authType = New afipw4.authType
            ' Any exception while filling the credentials records error 55 and skips the web call
            ' entirely.
            Try
                auth.cuitRepresentado = strCUITRepresentado
                auth.token = gtoken
                auth.sign = gsign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                g4cambiarDestinoDestinatarioCTGRechazado = False
            End Try
            If g4cambiarDestinoDestinatarioCTGRechazado Then
                Try

                    ' A new service object is built on each call, so its URL and proxy are set
                    ' again every time.
                    Dim request As afipw4.cambiarDestinoDestinatarioCTGRechazadoRequestType = New afipw4.cambiarDestinoDestinatarioCTGRechazadoRequestType
                    Dim datos As afipw4.datosCambiarDestinoDestinatarioCTGRechazadoType = New afipw4.datosCambiarDestinoDestinatarioCTGRechazadoType
                    Dim wscartaporte As afipw4.CTGService_v40 = New afipw4.CTGService_v40
                    wscartaporte.Url = g4DireccionServicioTestURL
                    ' A proxy is attached only when ProxyUserName is non-empty; otherwise the
                    ' service object keeps its default connection settings.
                    If ProxyUserName = "" Then
                    Else
                        wscartaporte.Proxy = proxydatos()
                    End If
                    request.auth = auth
                    ' Maps the parameters one to one onto the request data; nCodigoLocalidad
                    ' becomes codigoLocalidadDestino.
                    datos.cartaPorte = strCartaPorte
                    datos.codigoLocalidadDestino = nCodigoLocalidad
                    datos.ctg = strCTG
                    datos.cuitDestino = strCUITDestino
                    datos.kmARecorrer = nKMARecorrer
                    datos.cuitDestinatario = strCUITDestinatario
                    datos.turno = cTurno
                    request.datosCambiarDestinoDestinatarioCTGRechazado = datos
                    ' Writes the outgoing request as XML when a file path is set, overwriting any
                    ' file already there. If this fails, only strArchivoXMLError is set; the web
                    ' call still goes ahead and the result is not affected.
                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim serializer As New System.Xml.Serialization.XmlSerializer(GetType(afipw4.cambiarDestinoDestinatarioCTGRechazadoRequestType))
                            Using writer As New System.IO.StreamWriter(ArchivoXMLEnviado)
                                serializer.Serialize(writer, request)
                                writer.Close()
                            End Using
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    ' A SOAP fault from the service lands in the SoapException handler, and any
                    ' other failure of the call lands in the general handler with error 7.
                    Dim response As afipw4.operacionCTGReturnType = wscartaporte.cambiarDestinoDestinatarioCTGRechazado(request)
                    ' A null response records error 101. Exit Try then jumps past the response
                    ' dump and parsing to the end of the method.
                    If response Is Nothing Then
                        g4cambiarDestinoDestinatarioCTGRechazado = False
                        iUltimoNumeroError = 101
                        strUltimoMensajeError = "sin respuesta"
                        Exit Try
                    End If
                    ' The response dump is written only once a non-null response has arrived, and
                    ' it follows the same rule: failures only set strArchivoXMLError.
                    If ArchivoXMLRecibido <> "" Then
                        Try
                            Dim serializer2 As New System.Xml.Serialization.XmlSerializer(GetType(afipw4.operacionCTGReturnType))
                            Using writer2 As New System.IO.StreamWriter(ArchivoXMLRecibido)
                                serializer2.Serialize(writer2, response)
                                writer2.Close()
                            End Using
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If


                    ' A missing datosResponse marks failure without setting an error number or
                    ' message. The error list below is still read, so the service's reasons can be
                    ' found in ag1RespuestaCTGErrores.
                    If response.datosResponse Is Nothing Then
                        g4cambiarDestinoDestinatarioCTGRechazado = False
                    Else
                        ' Each value is turned into text and assigned to its field. fechaHora goes
                        ' into g1strRespuestaCTGFecha, while the emission date and validity fields
                        ' stay empty in this method.
                        g1lRespuestaCTGCartaPorte = response.datosResponse.cartaPorte.ToString
                        g1lRespuestaCTG = response.datosResponse.ctg.ToString
                        g1lRespuestaCTGCodigoOperacion = response.datosResponse.codigoOperacion.ToString
                        g1strRespuestaCTGFecha = response.datosResponse.fechaHora
                    End If


                    ' A response without arrayErrores keeps the count at its reset value of 0.
                    If response.arrayErrores IsNot Nothing Then g1iRespuestaCTGErrorItemCantidad = response.arrayErrores.Length
                    ' Worked example: with 3 errors the array is resized to (2), giving indices 0
                    ' to 2. With 0 errors the test is -1 >= 0, which is false, so the one-element
                    ' array from the reset stays as it is.
                    If g1iRespuestaCTGErrorItemCantidad - 1 >= 0 Then
                        ' ReDim without Preserve throws away the reset element, and each slot is
                        ' then filled in the order of the response.
                        ReDim ag1RespuestaCTGErrores(g1iRespuestaCTGErrorItemCantidad - 1)
                        For i = 0 To g1iRespuestaCTGErrorItemCantidad - 1
                            ag1RespuestaCTGErrores(i).descripcion = response.arrayErrores.ElementAt(i)
                        Next i
                    End If
                Catch exs As Web.Services.Protocols.SoapException
                    ' A SOAP fault records its message and code but leaves iUltimoNumeroError at
                    ' 0. A False result with number 0 therefore points to a service fault rather
                    ' than a local failure.
                    g4cambiarDestinoDestinatarioCTGRechazado = False
                    gstrErrorMensaje = exs.Message
                    gstrErrorCodigo = exs.Code.ToString
                    strUltimoMensajeError = exs.Message
                Catch ex As Exception
                    ' Any other exception, including one raised while reading the response fields,
                    ' records error 7.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 7
                    g4cambiarDestinoDestinatarioCTGRechazado = False
                End Try
            End If
        Else
            ' Production branch; it mirrors the test branch above but uses the production proxy
            ' types.
            Dim auth As afipws4.authType = New afipws4.authType
            Try
                auth.cuitRepresentado = strCUITRepresentado
                auth.token = gtoken
                auth.sign = gsign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                g4cambiarDestinoDestinatarioCTGRechazado = False
            End Try
            If g4cambiarDestinoDestinatarioCTGRechazado Then
                Try

                    Dim request As afipws4.cambiarDestinoDestinatarioCTGRechazadoRequestType = New afipws4.cambiarDestinoDestinatarioCTGRechazadoRequestType
                    Dim datos As afipws4.datosCambiarDestinoDestinatarioCTGRechazadoType = New afipws4.datosCambiarDestinoDestinatarioCTGRechazadoType
                    Dim wscartaporte As afipws4.CTGService_v40 = New afipws4.CTGService_v40
                    ' Production endpoint; the test branch uses g4DireccionServicioTestURL
                    ' instead.
                    wscartaporte.Url = g4DireccionServicioURL
                    If ProxyUserName = "" Then
                    Else
                        wscartaporte.Proxy = proxydatos()
                    End If
                    request.auth = auth
                    datos.cartaPorte = strCartaPorte
                    datos.codigoLocalidadDestino = nCodigoLocalidad
                    datos.ctg = strCTG
                    datos.cuitDestino = strCUITDestino
                    datos.kmARecorrer = nKMARecorrer
                    datos.cuitDestinatario = strCUITDestinatario
                    datos.turno = cTurno
                    request.datosCambiarDestinoDestinatarioCTGRechazado = datos
                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim serializer As New System.Xml.Serialization.XmlSerializer(GetType(afipws4.cambiarDestinoDestinatarioCTGRechazadoRequestType))
                            Using writer As New System.IO.StreamWriter(ArchivoXMLEnviado)
                                serializer.Serialize(writer, request)
                                writer.Close()
                            End Using
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    Dim response As afipws4.operacionCTGReturnType = wscartaporte.cambiarDestinoDestinatarioCTGRechazado(request)
                    ' Same null-response handling as the test branch: error 101, then a jump to
                    ' the end of the method.
                    If response Is Nothing Then
                        g4cambiarDestinoDestinatarioCTGRechazado = False
                        iUltimoNumeroError = 101
                        strUltimoMensajeError = "sin respuesta"
                        Exit Try
                    End If
                    If ArchivoXMLRecibido <> "" Then
                        Try
                            Dim serializer2 As New System.Xml.Serialization.XmlSerializer(GetType(afipws4.operacionCTGReturnType))
                            Using writer2 As New System.IO.StreamWriter(ArchivoXMLRecibido)
                                serializer2.Serialize(writer2, response)
                                writer2.Close()
                            End Using
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If


                    ' As in the test branch, a missing datosResponse gives False with no error
                    ' number, while the error list is still copied.
                    If response.datosResponse Is Nothing Then
                        g4cambiarDestinoDestinatarioCTGRechazado = False
                    Else
                        g1lRespuestaCTGCartaPorte = response.datosResponse.cartaPorte.ToString
                        g1lRespuestaCTG = response.datosResponse.ctg.ToString
                        g1lRespuestaCTGCodigoOperacion = response.datosResponse.codigoOperacion.ToString
                        g1strRespuestaCTGFecha = response.datosResponse.fechaHora


                    End If

                    ' Same error copy as the test branch: a count of n resizes the array to (n -
                    ' 1), and a count of 0 keeps the one-element reset array.
                    If response.arrayErrores IsNot Nothing Then g1iRespuestaCTGErrorItemCantidad = response.arrayErrores.Length
                    If g1iRespuestaCTGErrorItemCantidad - 1 >= 0 Then
                        ReDim ag1RespuestaCTGErrores(g1iRespuestaCTGErrorItemCantidad - 1)
                        For i = 0 To g1iRespuestaCTGErrorItemCantidad - 1
                            ag1RespuestaCTGErrores(i).descripcion = response.arrayErrores.ElementAt(i)
                        Next i
                    End If
                Catch exs As Web.Services.Protocols.SoapException
                    ' SOAP faults leave iUltimoNumeroError at 0 here too.
                    g4cambiarDestinoDestinatarioCTGRechazado = False
                    gstrErrorMensaje = exs.Message
                    gstrErrorCodigo = exs.Code.ToString
                    strUltimoMensajeError = exs.Message
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 7
                    g4cambiarDestinoDestinatarioCTGRechazado = False
                End Try
            End If
        End If


        ' Every path through the method, including Exit Try and the credential failure, ends here,
        ' so this field is always cleared after the call.
        g1ccNoEspecificar = Nothing

    End Function

    ''' <summary>
    ''' Queries CTGs. Versions 1 and 4 are handed to other methods; any other version calls the v1.1
    ''' service here, using the g1CTG fields as filters. Matches go into ag1Consulta, with their
    ''' number in g1CTGConsultaItemCantidad, and errors go into ag1RespuestaCTGErrores. It returns
    ''' True only if the call completes and the response carries arrayDatosConsultarCTG.
    ''' </summary>
    Public Function g1ConsultarCTG() As Boolean
        ' g1Version 1 goes to g2ConsultarCTG and 4 goes to g4ConsultarCTG; any other value, such
        ' as 0 or 2, runs the v1.1 call below. On the handed-off paths this method neither resets
        ' the result fields nor clears g1ccNoEspecificar.
        If g1Version = 1 Then
            g1ConsultarCTG = g2ConsultarCTG()
        ElseIf g1Version = 4 Then
            g1ConsultarCTG = g4ConsultarCTG()
        Else
            g1ConsultarCTG = True
            strUltimoMensajeError = ""
            iUltimoNumeroError = 0
            g1lRespuestaCTGCartaPorte = 0
            g1lRespuestaCTGCodigoOperacion = 0
            g1lRespuestaCTG = 0
            g1strRespuestaCTGFecha = ""
            g1strRespuestaCTGFechaEmision = ""
            g1strRespuestaCTGVigenciaDesde = ""
            g1strRespuestaCTGVigenciaHasta = ""
            g1iRespuestaCTGControlItemCantidad = 0
            ' The match count is reset, but ag1Consulta itself is not, so its old entries stay
            ' until a successful response replaces them.
            g1CTGConsultaItemCantidad = 0
            g1iRespuestaCTGErrorItemCantidad = 0
            ReDim ag1RespuestaCTGControles(0)
            ReDim ag1RespuestaCTGErrores(0)

            ' Test mode uses the v1.1 test proxy classes and g1DireccionServicioTestURL; the
            ' production branch below is otherwise identical.
            If Modo = modoFiscal.Test Then
                Dim auth As afipw1Test.authType = New afipw1Test.authType
                ' Credential failures record error 55 and skip the call, just as in the v4.0
                ' method.
                Try
                    ' The query inputs come from class fields the caller must set beforehand, not
                    ' from parameters.
                    auth.cuitRepresentado = g1CTGCuitRepresentado
                    auth.token = gtoken
                    auth.sign = gsign
                Catch ex As Exception
                    iUltimoNumeroError = 55
                    strUltimoMensajeError = ex.Message
                    g1ConsultarCTG = False
                End Try
                If g1ConsultarCTG Then
                    Try
                        Dim request As afipw1Test.consultarCTGRequestType = New afipw1Test.consultarCTGRequestType
                        Dim datos As afipw1Test.consultarCTGDatosType = New afipw1Test.consultarCTGDatosType
                        Dim wscartaporte As afipw1Test.CTGService_v11 = New afipw1Test.CTGService_v11
                        wscartaporte.Url = g1DireccionServicioTestURL
                        If ProxyUserName = "" Then
                        Else
                            wscartaporte.Proxy = proxydatos()
                        End If
                        request.auth = auth
                        ' Each Specified flag is the negation of its NO flag. For example, g1CTGNO
                        ' = True gives ctgSpecified = False, so ctg is left out of the serialized
                        ' request and the service does not filter by it.
                        datos.cartaPorteSpecified = Not g1CTGCartaPorteNO
                        datos.ctgSpecified = Not g1CTGNO
                        datos.cuitDestinoSpecified = Not g1CTGCuitDestinoNO
                        datos.cuitSolicitanteSpecified = Not g1CTGCuitSolicitanteNO
                        datos.cartaPorte = g1CTGCartaPorte
                        datos.ctg = g1CTG
                        datos.cuitDestino = g1CTGCuitDestino
                        datos.cuitSolicitante = g1CTGCuitSolicitante
                        ' The emission date range has no Specified flag here, so both dates are
                        ' always sent.
                        datos.fechaEmisionDesde = g1CTGFechaEmisionDesde
                        datos.fechaEmisionHasta = g1CTGFechaEmisionHasta
                        request.consultarCTGDatos = datos
                        ' The request dump is optional; a write failure only sets
                        ' strArchivoXMLError.
                        If ArchivoXMLEnviado <> "" Then
                            Try
                                Dim serializer As New System.Xml.Serialization.XmlSerializer(GetType(afipw1Test.consultarCTGRequestType))
                                Using writer As New System.IO.StreamWriter(ArchivoXMLEnviado)
                                    serializer.Serialize(writer, request)
                                    writer.Close()
                                End Using
                            Catch ex As Exception
                                strArchivoXMLError = ex.Message
                            End Try
                        End If

                        ' The web call; SOAP faults and other exceptions go to the two handlers at
                        ' the end of this Try.
                        Dim response As afipw1Test.consultarCTGReturnType = wscartaporte.consultarCTG(request)
                        ' A null response records error 101 and skips parsing through Exit Try.
                        If response Is Nothing Then
                            g1ConsultarCTG = False
                            iUltimoNumeroError = 101
                            strUltimoMensajeError = "sin respuesta"
                            Exit Try
                        End If

                        If ArchivoXMLRecibido <> "" Then
                            Try
                                Dim serializer2 As New System.Xml.Serialization.XmlSerializer(GetType(afipw1Test.consultarCTGReturnType))
                                Using writer2 As New System.IO.StreamWriter(ArchivoXMLRecibido)
                                    serializer2.Serialize(writer2, response)
                                    writer2.Close()
                                End Using
                            Catch ex As Exception
                                strArchivoXMLError = ex.Message
                            End Try
                        End If

                        ' A missing match array gives False with no error number. ag1Consulta then
                        ' keeps the previous call's entries while g1CTGConsultaItemCantidad is 0.
                        If response.arrayDatosConsultarCTG Is Nothing Then
                            g1ConsultarCTG = False
                        Else
                            ' Worked example: 2 matches give a count of 2, ReDim (1), and indices
                            ' 0 and 1. An empty array gives ReDim (-1), which is an empty array;
                            ' the loop does not run and the result stays True.
                            g1CTGConsultaItemCantidad = response.arrayDatosConsultarCTG.Length
                            ReDim ag1Consulta(g1CTGConsultaItemCantidad - 1)
                            For i = 0 To g1CTGConsultaItemCantidad - 1
                                ag1Consulta(i).cartaporte = response.arrayDatosConsultarCTG(i).cartaPorte
                                ag1Consulta(i).ctg = response.arrayDatosConsultarCTG(i).ctg
                                ag1Consulta(i).estado = response.arrayDatosConsultarCTG(i).estado
                                ' The service's fechaSolicitud is stored in fechaemision, and
                                ' imprimeConstancia is stored in imprimeconstante.
                                ag1Consulta(i).fechaemision = response.arrayDatosConsultarCTG(i).fechaSolicitud
                                ag1Consulta(i).imprimeconstante = response.arrayDatosConsultarCTG(i).imprimeConstancia
                            Next i
                        End If
                        ' Errors are copied whether or not matches came back, so a False result
                        ' from a missing match array can still carry the service's reasons.
                        If response.arrayErrores IsNot Nothing Then g1iRespuestaCTGErrorItemCantidad = response.arrayErrores.Length
                        If g1iRespuestaCTGErrorItemCantidad - 1 >= 0 Then
                            ReDim ag1RespuestaCTGErrores(g1iRespuestaCTGErrorItemCantidad - 1)
                            For i = 0 To g1iRespuestaCTGErrorItemCantidad - 1
                                ag1RespuestaCTGErrores(i).descripcion = response.arrayErrores.ElementAt(i)
                            Next i
                        End If
                    Catch exs As Web.Services.Protocols.SoapException
                        ' A SOAP fault leaves iUltimoNumeroError at 0 and records its message and
                        ' code.
                        g1ConsultarCTG = False
                        gstrErrorMensaje = exs.Message
                        gstrErrorCodigo = exs.Code.ToString
                        strUltimoMensajeError = exs.Message
                    Catch ex As Exception
                        ' Any other exception, including one raised while copying matches, records
                        ' error 7.
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 7
                        g1ConsultarCTG = False
                    End Try
                End If
            Else
                ' Production branch, using the v1.1 production proxy types and
                ' g1DireccionServicioURL.
                Dim auth As afipw1.authType = New afipw1.authType
                Try
                    auth.cuitRepresentado = g1CTGCuitRepresentado
                    auth.token = gtoken
                    auth.sign = gsign
                Catch ex As Exception
                    iUltimoNumeroError = 55
                    strUltimoMensajeError = ex.Message
                    g1ConsultarCTG = False
                End Try
                If g1ConsultarCTG Then
                    Try
                        Dim request As afipw1.consultarCTGRequestType = New afipw1.consultarCTGRequestType
                        Dim datos As afipw1.consultarCTGDatosType = New afipw1.consultarCTGDatosType
                        Dim wscartaporte As afipw1.CTGService_v11 = New afipw1.CTGService_v11
                        wscartaporte.Url = g1DireccionServicioURL
                        If ProxyUserName = "" Then
                        Else
                            wscartaporte.Proxy = proxydatos()
                        End If
                        request.auth = auth
                        ' Same mapping of NO flags to Specified flags as in the test branch.
                        datos.cartaPorteSpecified = Not g1CTGCartaPorteNO
                        datos.ctgSpecified = Not g1CTGNO
                        datos.cuitDestinoSpecified = Not g1CTGCuitDestinoNO
                        datos.cuitSolicitanteSpecified = Not g1CTGCuitSolicitanteNO
                        datos.cartaPorte = g1CTGCartaPorte
                        datos.ctg = g1CTG
                        datos.cuitDestino = g1CTGCuitDestino
                        datos.cuitSolicitante = g1CTGCuitSolicitante
                        datos.fechaEmisionDesde = g1CTGFechaEmisionDesde
                        datos.fechaEmisionHasta = g1CTGFechaEmisionHasta
                        request.consultarCTGDatos = datos
                        If ArchivoXMLEnviado <> "" Then
                            Try
                                Dim serializer As New System.Xml.Serialization.XmlSerializer(GetType(afipw1.consultarCTGRequestType))
                                Using writer As New System.IO.StreamWriter(ArchivoXMLEnviado)
                                    serializer.Serialize(writer, request)
                                    writer.Close()
                                End Using
                            Catch ex As Exception
                                strArchivoXMLError = ex.Message
                            End Try
                        End If

                        ' The production web call, handled exactly like the test call above.
                        Dim response As afipw1.consultarCTGReturnType = wscartaporte.consultarCTG(request)
                        If response Is Nothing Then
                            g1ConsultarCTG = False
                            iUltimoNumeroError = 101
                            strUltimoMensajeError = "sin respuesta"
                            Exit Try
                        End If
                        If ArchivoXMLRecibido <> "" Then
                            Try
                                Dim serializer2 As New System.Xml.Serialization.XmlSerializer(GetType(afipw1.consultarCTGReturnType))
                                Using writer2 As New System.IO.StreamWriter(ArchivoXMLRecibido)
                                    serializer2.Serialize(writer2, response)
                                    writer2.Close()
                                End Using
                            Catch ex As Exception
                                strArchivoXMLError = ex.Message
                            End Try
                        End If

                        ' As in the test branch, a missing match array leaves ag1Consulta
                        ' untouched and the count at 0.
                        If response.arrayDatosConsultarCTG Is Nothing Then
                            g1ConsultarCTG = False
                        Else
                            ' A count of n resizes ag1Consulta to (n - 1) and fills it in response
                            ' order.
                            g1CTGConsultaItemCantidad = response.arrayDatosConsultarCTG.Length
                            ReDim ag1Consulta(g1CTGConsultaItemCantidad - 1)
                            For i = 0 To g1CTGConsultaItemCantidad - 1
                                ag1Consulta(i).cartaporte = response.arrayDatosConsultarCTG(i).cartaPorte
                                ag1Consulta(i).ctg = response.arrayDatosConsultarCTG(i).ctg
                                ag1Consulta(i).estado = response.arrayDatosConsultarCTG(i).estado
                                ag1Consulta(i).fechaemision = response.arrayDatosConsultarCTG(i).fechaSolicitud
                                ag1Consulta(i).imprimeconstante = response.arrayDatosConsultarCTG(i).imprimeConstancia
                            Next i
                        End If
                        ' Errors are copied even when there are no matches.
                        If response.arrayErrores IsNot Nothing Then g1iRespuestaCTGErrorItemCantidad = response.arrayErrores.Length
                        If g1iRespuestaCTGErrorItemCantidad - 1 >= 0 Then
                            ReDim ag1RespuestaCTGErrores(g1iRespuestaCTGErrorItemCantidad - 1)
                            For i = 0 To g1iRespuestaCTGErrorItemCantidad - 1
                                ag1RespuestaCTGErrores(i).descripcion = response.arrayErrores.ElementAt(i)
                            Next i
                        End If
                    Catch exs As Web.Services.Protocols.SoapException
                        g1ConsultarCTG = False
                        gstrErrorMensaje = exs.Message
                        gstrErrorCodigo = exs.Code.ToString
                        strUltimoMensajeError = exs.Message
                    Catch ex As Exception
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 7
                        g1ConsultarCTG = False
                    End Try
                End If
            End If

            ' Cleared only on the v1.1 path, once the call has finished or failed.
            g1ccNoEspecificar = Nothing
        End If
    End Function

End Class
