' Sends a request to divert a grain-transport CTG to another destination through the AFIP CTG web
' service, in two variants: one using service version 3 and one using version 4, which adds a
' turno field. Each variant builds an auth block from the shared gtoken and gsign plus the
' represented CUIT, then fills the request from the caller's string and integer arguments. It
' optionally dumps the request and the response as XML files, calls the service at the test or
' production URL chosen by Modo, and copies the reply into the class's shared g1 result fields and
' error array. Callers read the outcome from the Boolean return value together with
' strUltimoMensajeError, iUltimoNumeroError and those shared fields.
Option Explicit On

Imports System.Xml
Imports System.Xml.Serialization
Imports System.Web
Imports System.IO
Imports System.Web.Script.Serialization

Partial Public Class Factura


    ''' <summary>
    ''' Diverts a CTG using the version 3 service. Returns True only when the auth block is built,
    ''' no exception occurs, a response arrives and that response carries datosResponse. Errors
    ''' listed by the service in arrayErrores do not by themselves make the result False, so callers
    ''' must also check g1iRespuestaCTGErrorItemCantidad.
    ''' </summary>
    Public Function g2desviarCTGAOtroDestino( _
                ByVal strCUITRepresentado As String, _
                ByVal strCartaPorte As String, _
                ByVal strCTG As String, _
                ByVal nCodigoLocalidad As Integer, _
                ByVal strCUIT As String, _
                nKmARecorrer As Integer) As Boolean

        ' Each request type has a test and a production declaration from separate proxy
        ' namespaces. The two sets are not interchangeable, so only the set matching the Modo
        ' branch is ever assigned.
        Dim auth2 As WSAFIPFE.g2AFIPTest.authType
        Dim exc2 As Exception

        Dim auth As WSAFIPFE.g2AFIP.authType
        Dim exc As Exception

        Dim d2 As WSAFIPFE.g2AFIPTest.desviarCTGAOtroDestinoRequestType
        Dim d As WSAFIPFE.g2AFIP.desviarCTGAOtroDestinoRequestType
        Dim d2inner As WSAFIPFE.g2AFIPTest.datosDesviarCTGType
        Dim dinner As WSAFIPFE.g2AFIP.datosDesviarCTGType
        Dim respuesta2 As WSAFIPFE.g2AFIPTest.operacionCTGReturnType
        Dim respuesta As WSAFIPFE.g2AFIP.operacionCTGReturnType

        Dim s2 As WSAFIPFE.g2AFIPTest.CTGService_v30
        Dim s As WSAFIPFE.g2AFIP.CTGService_v30

        ' The return value starts as True, and each failing step sets it to False. Later steps
        ' test it before running, so the first failure stops the remaining work.
        g2desviarCTGAOtroDestino = True

        strUltimoMensajeError = ""
        iUltimoNumeroError = 0

        ' The shared result fields are cleared on every call so that values from an earlier call
        ' cannot be mistaken for this call's reply. FechaEmision, the Vigencia fields and the
        ' control count are only reset here and are never filled by this method.
        g1lRespuestaCTGCartaPorte = 0
        g1lRespuestaCTGCodigoOperacion = 0
        g1lRespuestaCTG = 0
        g1strRespuestaCTGFecha = ""
        g1strRespuestaCTGFechaEmision = ""
        g1strRespuestaCTGVigenciaDesde = ""
        g1strRespuestaCTGVigenciaHasta = ""
        g1iRespuestaCTGControlItemCantidad = 0
        g1iRespuestaCTGErrorItemCantidad = 0

        ' ReDim with an upper bound of 0 leaves one default element rather than an empty array.
        ' Callers must use the item counts, not the array lengths, to know how many entries are
        ' real.
        ReDim ag1RespuestaCTGControles(0)
        ReDim ag1RespuestaCTGErrores(0)

        ' Modo picks the branch. In Test mode the code uses the test proxy types and
        ' g2DireccionServicioTestURL; otherwise it uses the production types and
        ' g2DireccionServicioURL. Both branches perform the same steps.
        If Modo = modoFiscal.Test Then

            auth2 = New WSAFIPFE.g2AFIPTest.authType

            Try
                ' CLng throws on a non-numeric or out-of-range CUIT, for example "20-1234", which
                ' is reported as error 55. gtoken and gsign are copied as they are, so they must
                ' already hold a valid ticket; this method never obtains one.
                auth2.cuitRepresentado = CLng(strCUITRepresentado)
                auth2.token = gtoken
                auth2.sign = gsign
            Catch exc2
                iUltimoNumeroError = 55
                strUltimoMensajeError = exc2.Message
                g2desviarCTGAOtroDestino = False
            End Try

            ' The service is only called if the auth block was built without error.
            If g2desviarCTGAOtroDestino Then

                Try
                    d2 = New WSAFIPFE.g2AFIPTest.desviarCTGAOtroDestinoRequestType
                    d2inner = New WSAFIPFE.g2AFIPTest.datosDesviarCTGType
                    s2 = New WSAFIPFE.g2AFIPTest.CTGService_v30

                    s2.Url = Me.g2DireccionServicioTestURL

                    ' A proxy is assigned only when ProxyUserName is non-empty. Otherwise the
                    ' service object keeps its default proxy settings.
                    If Me.ProxyUserName = "" Then
                    Else
                        s2.Proxy = proxydatos()
                    End If

                    d2.auth = auth2

                    ' These CLng conversions run inside the outer Try. A bad carta de porte, CTG
                    ' or destination CUIT, such as "abc", therefore surfaces as error 7 rather
                    ' than 55, and the service is never called.
                    d2.cuitDestino = CLng(strCUIT)
                    d2inner.codigoLocalidadDestino = nCodigoLocalidad
                    d2inner.cartaPorte = CLng(strCartaPorte)
                    d2inner.kmARecorrer = nKmARecorrer
                    d2inner.ctg = CLng(strCTG)

                    d2.datosDesviarCTG = d2inner

                    ' The request is logged only when a file path is configured. A failure while
                    ' writing the file goes to strArchivoXMLError and does not change the return
                    ' value.
                    If Me.ArchivoXMLEnviado <> "" Then

                        Try
                            'graba los datos enviados a AFIP en un archivo xml
                            Dim s2enviado As New XmlSerializer(GetType(WSAFIPFE.g2AFIPTest.desviarCTGAOtroDestinoRequestType))
                            ' StreamWriter on a path creates the file or overwrites it, so each
                            ' call replaces the previous log.
                            Dim f2enviado As New System.IO.StreamWriter(Me.ArchivoXMLEnviado)
                            s2enviado.Serialize(f2enviado, d2)
                            f2enviado.Close()
                        Catch exc2
                            Me.strArchivoXMLError = exc2.Message
                        End Try

                    End If

                    ' A SOAP fault returned by the service is raised here as SoapException and
                    ' handled by the first Catch below.
                    respuesta2 = s2.desviarCTGAOtroDestino(d2)

                    ' Without a response, the method returns False with error 101. Exit Try skips
                    ' all parsing, so the result fields keep the values cleared at the start.
                    If respuesta2 Is Nothing Then

                        g2desviarCTGAOtroDestino = False
                        iUltimoNumeroError = 101
                        strUltimoMensajeError = "sin respuesta"
                        Exit Try

                    Else

                        If Me.ArchivoXMLRecibido <> "" Then

                            Try
                                'graba los datos recibidos de AFIP en un archivo xml
                                Dim s2respuesta As New XmlSerializer(GetType(WSAFIPFE.g2AFIPTest.operacionCTGReturnType))
                                Dim f2 As New System.IO.StreamWriter(Me.ArchivoXMLRecibido)
                                s2respuesta.Serialize(f2, respuesta2)
                                f2.Close()
                            Catch exc2
                                Me.strArchivoXMLError = exc2.Message
                            End Try

                        End If

                    End If

                    ' A missing datosResponse makes the result False, but the error list below is
                    ' still copied. This lets the caller see why the service refused the request.
                    If respuesta2.datosResponse Is Nothing Then
                        g2desviarCTGAOtroDestino = False
                    Else
                        g1lRespuestaCTGCartaPorte = CLng(respuesta2.datosResponse.cartaPorte.ToString())
                        g1lRespuestaCTG = CLng(respuesta2.datosResponse.ctg.ToString())
                        g1lRespuestaCTGCodigoOperacion = CLng(respuesta2.datosResponse.codigoOperacion.ToString())
                        g1strRespuestaCTGFecha = respuesta2.datosResponse.fechaHora

                    End If

                    ' The count changes only when arrayErrores is present. If it is absent, the
                    ' count stays 0 and the one-element array from the reset is left as it is.
                    If respuesta2.arrayErrores IsNot Nothing Then g1iRespuestaCTGErrorItemCantidad = respuesta2.arrayErrores.Length
                    If g1iRespuestaCTGErrorItemCantidad - 1 >= 0 Then
                        ' ReDim takes the upper bound, so 3 errors give ReDim(2) and indices 0 to
                        ' 2. Because ReDim has no Preserve, the element from the reset is
                        ' discarded.
                        ReDim ag1RespuestaCTGErrores(g1iRespuestaCTGErrorItemCantidad - 1)
                        For i As Integer = 0 To g1iRespuestaCTGErrorItemCantidad - 1
                            ag1RespuestaCTGErrores(i).descripcion = respuesta2.arrayErrores(i)
                        Next
                    End If


                Catch p2ex As System.Web.Services.Protocols.SoapException
                    ' For a SOAP fault, the message and fault code go to gstrErrorMensaje and
                    ' gstrErrorCodigo. iUltimoNumeroError keeps the 0 set at the start, which
                    ' separates this case from errors 7, 55 and 101.
                    g2desviarCTGAOtroDestino = False
                    gstrErrorMensaje = p2ex.Message
                    gstrErrorCodigo = p2ex.Code.ToString
                    strUltimoMensajeError = p2ex.Message
                Catch p2ex As Exception
                    ' Any other failure, such as a failed conversion or a network error, is
                    ' reported as error 7.
                    strUltimoMensajeError = p2ex.Message
                    iUltimoNumeroError = 7

                    g2desviarCTGAOtroDestino = False
                End Try

            End If

        Else
            'Produccion

            auth = New WSAFIPFE.g2AFIP.authType

            Try
                ' The production branch mirrors the test branch step for step, including the error
                ' codes 55, 101 and 7.
                auth.cuitRepresentado = CLng(strCUITRepresentado)
                auth.token = gtoken
                auth.sign = gsign
            Catch exc
                iUltimoNumeroError = 55
                strUltimoMensajeError = exc.Message
                g2desviarCTGAOtroDestino = False
            End Try

            If g2desviarCTGAOtroDestino Then

                Try
                    d = New WSAFIPFE.g2AFIP.desviarCTGAOtroDestinoRequestType
                    dinner = New WSAFIPFE.g2AFIP.datosDesviarCTGType
                    s = New WSAFIPFE.g2AFIP.CTGService_v30

                    ' The production endpoint comes from g2DireccionServicioURL instead of the
                    ' test URL.
                    s.Url = Me.g2DireccionServicioURL

                    If Me.ProxyUserName = "" Then
                    Else
                        s.Proxy = proxydatos()
                    End If

                    d.auth = auth

                    d.cuitDestino = CLng(strCUIT)
                    dinner.codigoLocalidadDestino = nCodigoLocalidad
                    dinner.cartaPorte = CLng(strCartaPorte)
                    dinner.kmARecorrer = nKmARecorrer
                    dinner.ctg = CLng(strCTG)
                    d.datosDesviarCTG = dinner

                    If Me.ArchivoXMLEnviado <> "" Then

                        Try
                            'graba los datos enviados a AFIP en un archivo xml
                            Dim senviado As New XmlSerializer(GetType(WSAFIPFE.g2AFIP.desviarCTGAOtroDestinoRequestType))
                            Dim fenviado As New System.IO.StreamWriter(Me.ArchivoXMLEnviado)
                            senviado.Serialize(fenviado, d)
                            fenviado.Close()
                        Catch exc
                            Me.strArchivoXMLError = exc.Message
                        End Try

                    End If

                    ' The same handling follows as in the test branch: a SOAP fault goes to the
                    ' first Catch, and a missing response gives error 101.
                    respuesta = s.desviarCTGAOtroDestino(d)

                    If respuesta Is Nothing Then

                        g2desviarCTGAOtroDestino = False
                        iUltimoNumeroError = 101
                        strUltimoMensajeError = "sin respuesta"
                        Exit Try

                    Else

                        If Me.ArchivoXMLRecibido <> "" Then

                            Try
                                'graba los datos recibidos de AFIP en un archivo xml
                                Dim srespuesta As New XmlSerializer(GetType(WSAFIPFE.g2AFIP.operacionCTGReturnType))
                                Dim f As New System.IO.StreamWriter(Me.ArchivoXMLRecibido)
                                srespuesta.Serialize(f, respuesta)
                                f.Close()
                            Catch exc
                                Me.strArchivoXMLError = exc.Message
                            End Try

                        End If

                    End If

                    ' As in the test branch, a reply without datosResponse returns False while its
                    ' error list is still copied.
                    If respuesta.datosResponse Is Nothing Then
                        g2desviarCTGAOtroDestino = False
                    Else
                        g1lRespuestaCTGCartaPorte = CLng(respuesta.datosResponse.cartaPorte.ToString())
                        g1lRespuestaCTG = CLng(respuesta.datosResponse.ctg.ToString())
                        g1lRespuestaCTGCodigoOperacion = CLng(respuesta.datosResponse.codigoOperacion.ToString())
                        g1strRespuestaCTGFecha = respuesta.datosResponse.fechaHora
                    End If

                    ' Copying errors works the same way as in the test branch. For example, 2
                    ' errors give ReDim(1) and fill indices 0 and 1.
                    If respuesta.arrayErrores IsNot Nothing Then g1iRespuestaCTGErrorItemCantidad = respuesta.arrayErrores.Length
                    If g1iRespuestaCTGErrorItemCantidad - 1 >= 0 Then
                        ReDim ag1RespuestaCTGErrores(g1iRespuestaCTGErrorItemCantidad - 1)
                        For i As Integer = 0 To g1iRespuestaCTGErrorItemCantidad - 1
                            ag1RespuestaCTGErrores(i).descripcion = respuesta.arrayErrores(i)
                        Next
                    End If

                Catch pex As System.Web.Services.Protocols.SoapException
                    ' The SOAP fault details are stored in the same shared fields used by the test
                    ' branch.
                    g2desviarCTGAOtroDestino = False
                    gstrErrorMensaje = pex.Message
                    gstrErrorCodigo = pex.Code.ToString
                    strUltimoMensajeError = pex.Message
                Catch pex As Exception
                    strUltimoMensajeError = pex.Message
                    iUltimoNumeroError = 7

                    g2desviarCTGAOtroDestino = False
                End Try

            End If

        End If


        ' This runs after either branch on every path that reaches the end of the method, whatever
        ' the outcome.
        g1ccNoEspecificar = Nothing

    End Function

    ''' <summary>
    ''' Diverts a CTG using the version 4 service. The flow, the error codes and the shared result
    ''' fields are the same as in the version 3 method; it only adds the cTurno argument and uses
    ''' the g4 endpoints. The result has the same meaning: True requires a response that includes
    ''' datosResponse.
    ''' </summary>
    Public Function g4desviarCTGAOtroDestino(
                ByVal strCUITRepresentado As String,
                ByVal strCartaPorte As String,
                ByVal strCTG As String,
                ByVal nCodigoLocalidad As Integer,
                ByVal strCUIT As String,
                nKmARecorrer As Integer,
                cTurno As String) As Boolean

        ' The test-side types come from the WSAFIPFEC namespace while the production types come
        ' from WSAFIPFE. Changing one side does not affect the other.
        Dim auth2 As WSAFIPFEC.G4Test.authType
        Dim exc2 As Exception

        Dim auth As WSAFIPFE.g4AFIP.authType
        Dim exc As Exception

        Dim d2 As WSAFIPFEC.G4Test.desviarCTGAOtroDestinoRequestType
        Dim d As WSAFIPFE.g4AFIP.desviarCTGAOtroDestinoRequestType
        Dim d2inner As WSAFIPFEC.G4Test.datosDesviarCTGType
        Dim dinner As WSAFIPFE.g4AFIP.datosDesviarCTGType
        Dim respuesta2 As WSAFIPFEC.G4Test.operacionCTGReturnType
        Dim respuesta As WSAFIPFE.g4AFIP.operacionCTGReturnType

        Dim s2 As WSAFIPFEC.G4Test.CTGService_v40
        Dim s As WSAFIPFE.g4AFIP.CTGService_v40

        ' As in the version 3 method, the result starts True and is lowered to False by the first
        ' failing step.
        g4desviarCTGAOtroDestino = True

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
        ' The reset is identical to the version 3 method, so both methods leave the shared fields
        ' in the same state before filling them.
        g1iRespuestaCTGErrorItemCantidad = 0

        ReDim ag1RespuestaCTGControles(0)
        ReDim ag1RespuestaCTGErrores(0)

        If Modo = modoFiscal.Test Then

            auth2 = New WSAFIPFEC.G4Test.authType

            Try
                ' A non-numeric represented CUIT fails here with error 55 before any request
                ' object is built.
                auth2.cuitRepresentado = CLng(strCUITRepresentado)
                auth2.token = gtoken
                auth2.sign = gsign
            Catch exc2
                iUltimoNumeroError = 55
                strUltimoMensajeError = exc2.Message
                g4desviarCTGAOtroDestino = False
            End Try

            If g4desviarCTGAOtroDestino Then

                Try
                    d2 = New WSAFIPFEC.G4Test.desviarCTGAOtroDestinoRequestType
                    d2inner = New WSAFIPFEC.G4Test.datosDesviarCTGType
                    s2 = New WSAFIPFEC.G4Test.CTGService_v40

                    ' The test endpoint for version 4 comes from g4DireccionServicioTestURL.
                    s2.Url = Me.g4DireccionServicioTestURL

                    If Me.ProxyUserName = "" Then
                    Else
                        s2.Proxy = proxydatos()
                    End If

                    d2.auth = auth2

                    d2.cuitDestino = CLng(strCUIT)
                    d2inner.codigoLocalidadDestino = nCodigoLocalidad
                    d2inner.cartaPorte = CLng(strCartaPorte)
                    d2inner.kmARecorrer = nKmARecorrer
                    d2inner.ctg = CLng(strCTG)
                    'v4*
                    d2inner.turno = cTurno
                    ' The turno value assigned just above is passed through as a string without
                    ' conversion or validation. All other numeric fields go through CLng and can
                    ' fail with error 7.
                    d2.datosDesviarCTG = d2inner

                    If Me.ArchivoXMLEnviado <> "" Then

                        Try
                            'graba los datos enviados a AFIP en un archivo xml
                            Dim s2enviado As New XmlSerializer(GetType(WSAFIPFEC.G4Test.desviarCTGAOtroDestinoRequestType))
                            Dim f2enviado As New System.IO.StreamWriter(Me.ArchivoXMLEnviado)
                            s2enviado.Serialize(f2enviado, d2)
                            f2enviado.Close()
                        Catch exc2
                            Me.strArchivoXMLError = exc2.Message
                        End Try

                    End If

                    ' The version 4 test service is called here, and SOAP faults propagate to the
                    ' first Catch.
                    respuesta2 = s2.desviarCTGAOtroDestino(d2)

                    ' A missing response gives error 101 and skips parsing, as in version 3.
                    If respuesta2 Is Nothing Then

                        g4desviarCTGAOtroDestino = False
                        iUltimoNumeroError = 101
                        strUltimoMensajeError = "sin respuesta"
                        Exit Try

                    Else

                        If Me.ArchivoXMLRecibido <> "" Then

                            Try
                                'graba los datos recibidos de AFIP en un archivo xml
                                Dim s2respuesta As New XmlSerializer(GetType(WSAFIPFEC.G4Test.operacionCTGReturnType))
                                Dim f2 As New System.IO.StreamWriter(Me.ArchivoXMLRecibido)
                                s2respuesta.Serialize(f2, respuesta2)
                                f2.Close()
                            Catch exc2
                                Me.strArchivoXMLError = exc2.Message
                            End Try

                        End If

                    End If

                    ' A missing datosResponse makes the result False, and any listed errors are
                    ' still copied.
                    If respuesta2.datosResponse Is Nothing Then
                        g4desviarCTGAOtroDestino = False
                    Else
                        g1lRespuestaCTGCartaPorte = CLng(respuesta2.datosResponse.cartaPorte.ToString())
                        g1lRespuestaCTG = CLng(respuesta2.datosResponse.ctg.ToString())
                        g1lRespuestaCTGCodigoOperacion = CLng(respuesta2.datosResponse.codigoOperacion.ToString())
                        g1strRespuestaCTGFecha = respuesta2.datosResponse.fechaHora

                    End If

                    ' Without arrayErrores the error count stays 0, and the placeholder element
                    ' from the reset remains.
                    If respuesta2.arrayErrores IsNot Nothing Then g1iRespuestaCTGErrorItemCantidad = respuesta2.arrayErrores.Length
                    If g1iRespuestaCTGErrorItemCantidad - 1 >= 0 Then
                        ReDim ag1RespuestaCTGErrores(g1iRespuestaCTGErrorItemCantidad - 1)
                        For i As Integer = 0 To g1iRespuestaCTGErrorItemCantidad - 1
                            ag1RespuestaCTGErrores(i).descripcion = respuesta2.arrayErrores(i)
                        Next
                    End If


                Catch p2ex As System.Web.Services.Protocols.SoapException
                    ' A SOAP fault leaves iUltimoNumeroError at 0 and fills gstrErrorMensaje and
                    ' gstrErrorCodigo.
                    g4desviarCTGAOtroDestino = False
                    gstrErrorMensaje = p2ex.Message
                    gstrErrorCodigo = p2ex.Code.ToString
                    strUltimoMensajeError = p2ex.Message
                Catch p2ex As Exception
                    ' Other exceptions, including CLng failures on the request fields, become
                    ' error 7.
                    strUltimoMensajeError = p2ex.Message
                    iUltimoNumeroError = 7

                    g4desviarCTGAOtroDestino = False
                End Try

            End If

        Else
            'Produccion

            auth = New WSAFIPFE.g4AFIP.authType

            Try
                ' In production a represented CUIT that is not numeric also gives error 55.
                auth.cuitRepresentado = CLng(strCUITRepresentado)
                auth.token = gtoken
                auth.sign = gsign
            Catch exc
                iUltimoNumeroError = 55
                strUltimoMensajeError = exc.Message
                g4desviarCTGAOtroDestino = False
            End Try

            If g4desviarCTGAOtroDestino Then

                Try
                    d = New WSAFIPFE.g4AFIP.desviarCTGAOtroDestinoRequestType
                    dinner = New WSAFIPFE.g4AFIP.datosDesviarCTGType
                    s = New WSAFIPFE.g4AFIP.CTGService_v40

                    ' The production endpoint for version 4 comes from g4DireccionServicioURL.
                    s.Url = Me.g4DireccionServicioURL

                    If Me.ProxyUserName = "" Then
                    Else
                        s.Proxy = proxydatos()
                    End If

                    d.auth = auth

                    d.cuitDestino = CLng(strCUIT)
                    dinner.codigoLocalidadDestino = nCodigoLocalidad
                    dinner.cartaPorte = CLng(strCartaPorte)
                    dinner.kmARecorrer = nKmARecorrer
                    dinner.ctg = CLng(strCTG)
                    'v4*
                    dinner.turno = cTurno
                    ' The turno value is set on the inner data just above, before the inner data
                    ' is attached to the request. The XML log written next therefore includes it.
                    d.datosDesviarCTG = dinner

                    If Me.ArchivoXMLEnviado <> "" Then

                        Try
                            'graba los datos enviados a AFIP en un archivo xml
                            Dim senviado As New XmlSerializer(GetType(WSAFIPFE.g4AFIP.desviarCTGAOtroDestinoRequestType))
                            Dim fenviado As New System.IO.StreamWriter(Me.ArchivoXMLEnviado)
                            senviado.Serialize(fenviado, d)
                            fenviado.Close()
                        Catch exc
                            Me.strArchivoXMLError = exc.Message
                        End Try

                    End If

                    ' The version 4 production service is called here, with the same fault
                    ' handling as the test branch.
                    respuesta = s.desviarCTGAOtroDestino(d)

                    If respuesta Is Nothing Then

                        g4desviarCTGAOtroDestino = False
                        iUltimoNumeroError = 101
                        strUltimoMensajeError = "sin respuesta"
                        Exit Try

                    Else

                        If Me.ArchivoXMLRecibido <> "" Then

                            Try
                                'graba los datos recibidos de AFIP en un archivo xml
                                Dim srespuesta As New XmlSerializer(GetType(WSAFIPFE.g4AFIP.operacionCTGReturnType))
                                Dim f As New System.IO.StreamWriter(Me.ArchivoXMLRecibido)
                                srespuesta.Serialize(f, respuesta)
                                f.Close()
                            Catch exc
                                Me.strArchivoXMLError = exc.Message
                            End Try

                        End If

                    End If

                    ' The outcome is decided only by whether datosResponse is present, not by the
                    ' contents of arrayErrores.
                    If respuesta.datosResponse Is Nothing Then
                        g4desviarCTGAOtroDestino = False
                    Else
                        g1lRespuestaCTGCartaPorte = CLng(respuesta.datosResponse.cartaPorte.ToString())
                        g1lRespuestaCTG = CLng(respuesta.datosResponse.ctg.ToString())
                        g1lRespuestaCTGCodigoOperacion = CLng(respuesta.datosResponse.codigoOperacion.ToString())
                        g1strRespuestaCTGFecha = respuesta.datosResponse.fechaHora
                    End If

                    ' The error count and the array are filled exactly as in the other three
                    ' branches.
                    If respuesta.arrayErrores IsNot Nothing Then g1iRespuestaCTGErrorItemCantidad = respuesta.arrayErrores.Length
                    If g1iRespuestaCTGErrorItemCantidad - 1 >= 0 Then
                        ReDim ag1RespuestaCTGErrores(g1iRespuestaCTGErrorItemCantidad - 1)
                        For i As Integer = 0 To g1iRespuestaCTGErrorItemCantidad - 1
                            ag1RespuestaCTGErrores(i).descripcion = respuesta.arrayErrores(i)
                        Next
                    End If

                Catch pex As System.Web.Services.Protocols.SoapException
                    ' SOAP fault details are stored in the same shared fields used by the other
                    ' three branches.
                    g4desviarCTGAOtroDestino = False
                    gstrErrorMensaje = pex.Message
                    gstrErrorCodigo = pex.Code.ToString
                    strUltimoMensajeError = pex.Message
                Catch pex As Exception
                    strUltimoMensajeError = pex.Message
                    iUltimoNumeroError = 7

                    g4desviarCTGAOtroDestino = False
                End Try

            End If

        End If


        ' This field is cleared at the end of every call that reaches this point, matching the
        ' version 3 method.
        g1ccNoEspecificar = Nothing

    End Function

End Class
