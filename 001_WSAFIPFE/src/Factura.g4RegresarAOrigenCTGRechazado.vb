' Sends CTG operations for a carta de porte to the AFIP CTG SOAP service and copies the reply into
' shared fields of the Factura instance. Both methods follow the same steps. They reset the
' last-error and g1 response fields, pick the test or production generated client by Modo, and
' build the auth block from gtoken, gsign and the represented CUIT. Then they fill the request,
' optionally save the request and the reply as XML, call the service, and copy datosResponse and
' arrayErrores back into the fields. Callers check the Boolean return and then read those fields.
' g1desviarCTGAOtroDestino first delegates by g1Version and runs its own version-1 client code
' otherwise.
Imports System.Web
Imports System.Web.Services
Imports System.Web.Services.Description
Imports System.Web.Services.Protocols
Imports System.Security.Cryptography.X509Certificates
Imports System.Xml.Serialization
Imports System.IO


Partial Public Class Factura


    REM archivos de salida

    REM errores

    REM estructuras de salida para WS de AFIP

    REM ********************* FACTURAELECTRONICA  *****************

    REM Regresar A Origen CTG Rechazado (OK)
    Public Function g4RegresarAOrigenCTGRechazado(ByVal strCUITRepresentado As String, ByVal strCartaPorte As String, ByVal strCTG As String, ByVal nKmARecorrer As Integer) As Boolean
        'g4DiseñoRegistro --> No

        Dim bRet As Boolean
        ' bRet starts True and is only ever set to False, so any failed step below makes the
        ' method return False; no path turns it back to True.
        bRet = True

        ' The last error is cleared before any work, so a True return always leaves
        ' strUltimoMensajeError empty and iUltimoNumeroError at 0; XML file problems go to
        ' strArchivoXMLError instead.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0

        ' The response fields are zeroed up front so values from an earlier call never leak into
        ' this call's result.
        g1lRespuestaCTGCartaPorte = 0
        g1lRespuestaCTGCodigoOperacion = 0
        g1lRespuestaCTG = 0

        ' FechaEmision and both Vigencia fields are cleared here but this method never fills them,
        ' so after it they are always empty.
        g1strRespuestaCTGFecha = ""
        g1strRespuestaCTGFechaEmision = ""
        g1strRespuestaCTGVigenciaDesde = ""
        g1strRespuestaCTGVigenciaHasta = ""

        ' The control count is likewise reset to 0 and left there by this method.
        g1iRespuestaCTGControlItemCantidad = 0

        ' The error count must start at 0 because it is only overwritten when arrayErrores is not
        ' Nothing; a reply without that array then keeps 0.
        g1iRespuestaCTGErrorItemCantidad = 0

        ' ReDim (0) leaves each array with one default element, not zero, so consumers must loop
        ' on the matching count field rather than on the array length: with no errors the count is
        ' 0 while ag1RespuestaCTGErrores.Length is 1.
        ReDim ag1RespuestaCTGControles(0)
        ReDim ag1RespuestaCTGErrores(0)

        ' Test mode uses the WSAFIPFEC.G4Test client and g4DireccionServicioTestURL; any other
        ' Modo value takes the g4AFIP client and g4DireccionServicioURL. Apart from those types
        ' the two branches run the same steps, so a change to one needs the matching change in the
        ' other.
        If Modo = Factura.modoFiscal.Test Then

            Dim autenticar As WSAFIPFEC.G4Test.authType
            autenticar = New WSAFIPFEC.G4Test.authType

            Try
                ' CLng throws on a CUIT string that is empty or not numeric, such as "abc"; that
                ' lands in the catch with code 55 and the whole request is skipped.
                autenticar.cuitRepresentado = CLng(strCUITRepresentado)
                autenticar.token = gtoken
                autenticar.sign = gsign
            Catch ex As Exception
                iUltimoNumeroError = 55 'necesita inicializar (para acceder a la instancia que contiene los servicios web)
                strUltimoMensajeError = ex.Message
                bRet = False
            End Try

            ' Only a fully built auth block lets the request proceed; otherwise control goes
            ' straight to the shared cleanup and the method returns False.
            If bRet = True Then
                Try
                    Dim context As WSAFIPFEC.G4Test.regresarAOrigenCTGRechazadoRequestType
                    context = New WSAFIPFEC.G4Test.regresarAOrigenCTGRechazadoRequestType()
                    Dim POD_datos As WSAFIPFEC.G4Test.datosRegresarAOrigenCTGRechazadoType
                    POD_datos = New WSAFIPFEC.G4Test.datosRegresarAOrigenCTGRechazadoType()


                    'Creo el objeto generador del servicio (G4Test)
                    '-------------------------------------------------------------------------------
                    Dim oG4Test As New WSAFIPFEC.G4Test.CTGService_v40()
                    ' The URL is read from the class setting on each call, so changing it takes
                    ' effect on the next call.
                    oG4Test.Url = g4DireccionServicioTestURL
                    ' An empty ProxyUserName leaves the client's Proxy untouched; any other value
                    ' makes proxydatos() supply the proxy.
                    If ProxyUserName = "" Then
                        'no soporta el uso de proxy
                    Else
                        oG4Test.Proxy = proxydatos()
                    End If
                    '-------------------------------------------------------------------------------

                    context.auth = autenticar
                    ' CLng on the carta de porte and CTG strings throws on non-numeric text; that
                    ' exception reaches the general handler below and is reported as internal
                    ' error 7, not 55.
                    POD_datos.cartaPorte = CLng(strCartaPorte)
                    POD_datos.ctg = CLng(strCTG)
                    ' CType to UInteger throws OverflowException for a negative kilometre count,
                    ' for example -5, which also ends as error 7 before anything is sent.
                    POD_datos.kmARecorrer = CType(nKmARecorrer, UInteger)
                    context.datosRegresarAOrigenCTGRechazado = POD_datos
                    '-------------------------------------------------------------------------------

                    If ArchivoXMLEnviado <> "" Then
                        ' The request file is written before the service call, so it exists even
                        ' when the call later fails. A write failure only sets strArchivoXMLError
                        ' and leaves bRet alone, and StreamWriter(path) creates or overwrites the
                        ' file, so each call replaces the previous capture.
                        Try
                            Dim serializer As XmlSerializer
                            serializer = New XmlSerializer(GetType(WSAFIPFEC.G4Test.regresarAOrigenCTGRechazadoRequestType))
                            Dim writer As StreamWriter
                            writer = New StreamWriter(ArchivoXMLEnviado)
                            serializer.Serialize(writer, context)
                            writer.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    ' The call is synchronous; a service fault arrives as a SoapException and any
                    ' other failure as a general exception, both handled at the end of this Try.
                    Dim myResponse As WSAFIPFEC.G4Test.operacionCTGReturnType = oG4Test.regresarAOrigenCTGRechazado(context)

                    ' Exit Try jumps past the Catch blocks to End Try, so a Nothing reply skips
                    ' the response file and all parsing and returns False with code 101.
                    If myResponse Is Nothing Then
                        bRet = False
                        iUltimoNumeroError = 101 'no hay respuesta
                        strUltimoMensajeError = "sin respuesta"
                        Exit Try
                    End If

                    ' The reply is saved before datosResponse is checked, so the file also records
                    ' replies that carry only errors.
                    If ArchivoXMLRecibido <> "" Then
                        Try
                            Dim serializer As XmlSerializer
                            serializer = New XmlSerializer(GetType(WSAFIPFEC.G4Test.operacionCTGReturnType))
                            Dim writer As StreamWriter
                            writer = New StreamWriter(ArchivoXMLRecibido)
                            serializer.Serialize(writer, myResponse)
                            writer.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    '-------------------------------------------------------------------------------

                    If myResponse.datosResponse Is Nothing Then
                        ' A reply without datosResponse gives False without setting an error
                        ' number or message; the only detail then available is whatever
                        ' arrayErrores holds, which is still copied below.
                        bRet = False
                    Else
                        ' Each value is converted through its string form with CLng and overwrites
                        ' the zeroed field; fechaHora is copied as the service returned it.
                        g1lRespuestaCTGCartaPorte = CLng(myResponse.datosResponse.cartaPorte.ToString)
                        g1lRespuestaCTG = CLng(myResponse.datosResponse.ctg.ToString)
                        g1lRespuestaCTGCodigoOperacion = CLng(myResponse.datosResponse.codigoOperacion.ToString)
                        g1strRespuestaCTGFecha = myResponse.datosResponse.fechaHora
                    End If

                    REM para los errores siempre poblar las matrices g4XXXXXXXXXX, el resto de arrays se deben poblar solo en caso bRet = true
                    If myResponse.arrayErrores IsNot Nothing Then g1iRespuestaCTGErrorItemCantidad = myResponse.arrayErrores.Length
                    ' Worked case: three entries in arrayErrores set the count to 3, ReDim (2)
                    ' gives indexes 0 to 2, and the loop copies each string into descripcion. With
                    ' no entries the count stays 0, this test fails and the one-element array from
                    ' the reset is kept. Errors never change bRet, so a True return can still come
                    ' with entries here.
                    If g1iRespuestaCTGErrorItemCantidad - 1 >= 0 Then
                        ReDim ag1RespuestaCTGErrores(g1iRespuestaCTGErrorItemCantidad - 1)
                        For x As Integer = 0 To g1iRespuestaCTGErrorItemCantidad - 1
                            ag1RespuestaCTGErrores(x).descripcion = myResponse.arrayErrores(x)
                        Next
                    End If

                Catch soapEx As SoapException
                    ' A SOAP fault stores its message and code in gstrErrorMensaje and
                    ' gstrErrorCodigo as well as strUltimoMensajeError, while iUltimoNumeroError
                    ' keeps the 0 set at the start.
                    bRet = False
                    gstrErrorMensaje = soapEx.Message
                    gstrErrorCodigo = soapEx.Code.ToString
                    strUltimoMensajeError = soapEx.Message
                Catch exerr As Exception
                    ' Any other exception, including failed conversions of the request fields, is
                    ' reported as error 7 with its message.
                    strUltimoMensajeError = exerr.Message
                    iUltimoNumeroError = 7 'error interno
                    bRet = False
                End Try
            End If
        Else

            ' Production branch: the same sequence as the test branch, built on the g4AFIP types.
            Dim autenticar As g4AFIP.authType
            autenticar = New g4AFIP.authType

            Try
                autenticar.cuitRepresentado = CLng(strCUITRepresentado)
                autenticar.token = gtoken
                autenticar.sign = gsign
            Catch ex As Exception
                iUltimoNumeroError = 55 'necesita inicializar (para acceder a la instancia que contiene los servicios web)
                strUltimoMensajeError = ex.Message
                bRet = False
            End Try

            If bRet = True Then
                Try
                    Dim context As g4AFIP.regresarAOrigenCTGRechazadoRequestType
                    context = New g4AFIP.regresarAOrigenCTGRechazadoRequestType()
                    Dim POD_datos As g4AFIP.datosRegresarAOrigenCTGRechazadoType
                    POD_datos = New g4AFIP.datosRegresarAOrigenCTGRechazadoType()


                    'Creo el objeto generador del servicio (g4AFIP)
                    '-------------------------------------------------------------------------------
                    Dim og4AFIP As New g4AFIP.CTGService_v40()
                    ' The production address comes from g4DireccionServicioURL; the proxy rule is
                    ' the same as in the test branch.
                    og4AFIP.Url = g4DireccionServicioURL
                    If ProxyUserName = "" Then
                        'no soporta el uso de proxy
                    Else
                        og4AFIP.Proxy = proxydatos()
                    End If
                    '-------------------------------------------------------------------------------

                    context.auth = autenticar
                    ' The same conversions as in the test branch apply: non-numeric identifiers or
                    ' a negative kilometre count end as error 7.
                    POD_datos.cartaPorte = CLng(strCartaPorte)
                    POD_datos.ctg = CLng(strCTG)
                    POD_datos.kmARecorrer = CType(nKmARecorrer, UInteger)
                    context.datosRegresarAOrigenCTGRechazado = POD_datos
                    '-------------------------------------------------------------------------------

                    If ArchivoXMLEnviado <> "" Then
                        ' The request capture follows the same rules as in the test branch:
                        ' written before the call, and a failure only sets strArchivoXMLError.
                        Try
                            Dim serializer As XmlSerializer
                            serializer = New XmlSerializer(GetType(g4AFIP.regresarAOrigenCTGRechazadoRequestType))
                            Dim writer As StreamWriter
                            writer = New StreamWriter(ArchivoXMLEnviado)
                            serializer.Serialize(writer, context)
                            writer.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    Dim myResponse As g4AFIP.operacionCTGReturnType = og4AFIP.regresarAOrigenCTGRechazado(context)

                    ' A Nothing reply leaves through Exit Try with code 101, skipping the response
                    ' file and the parsing.
                    If myResponse Is Nothing Then
                        bRet = False
                        iUltimoNumeroError = 101 'no hay respuesta
                        strUltimoMensajeError = "sin respuesta"
                        Exit Try
                    End If

                    If ArchivoXMLRecibido <> "" Then
                        Try
                            Dim serializer As XmlSerializer
                            serializer = New XmlSerializer(GetType(g4AFIP.operacionCTGReturnType))
                            Dim writer As StreamWriter
                            writer = New StreamWriter(ArchivoXMLRecibido)
                            serializer.Serialize(writer, myResponse)
                            writer.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    '-------------------------------------------------------------------------------

                    If myResponse.datosResponse Is Nothing Then
                        ' As in the test branch, a missing datosResponse returns False with no
                        ' error number, and arrayErrores is still copied.
                        bRet = False
                    Else
                        g1lRespuestaCTGCartaPorte = CLng(myResponse.datosResponse.cartaPorte.ToString)
                        g1lRespuestaCTG = CLng(myResponse.datosResponse.ctg.ToString)
                        g1lRespuestaCTGCodigoOperacion = CLng(myResponse.datosResponse.codigoOperacion.ToString)
                        g1strRespuestaCTGFecha = myResponse.datosResponse.fechaHora
                    End If

                    REM para los errores siempre poblar las matrices g4XXXXXXXXXX, el resto de arrays se deben poblar solo en caso bRet = true
                    If myResponse.arrayErrores IsNot Nothing Then g1iRespuestaCTGErrorItemCantidad = myResponse.arrayErrores.Length
                    ' Error entries are copied with the same count and ReDim rule as in the test
                    ' branch.
                    If g1iRespuestaCTGErrorItemCantidad - 1 >= 0 Then
                        ReDim ag1RespuestaCTGErrores(g1iRespuestaCTGErrorItemCantidad - 1)
                        For x As Integer = 0 To g1iRespuestaCTGErrorItemCantidad - 1
                            ag1RespuestaCTGErrores(x).descripcion = myResponse.arrayErrores(x)
                        Next
                    End If

                Catch soapEx As SoapException
                    ' A SOAP fault sets the g-level error fields and the message but not
                    ' iUltimoNumeroError.
                    bRet = False
                    gstrErrorMensaje = soapEx.Message
                    gstrErrorCodigo = soapEx.Code.ToString
                    strUltimoMensajeError = soapEx.Message
                Catch exerr As Exception
                    strUltimoMensajeError = exerr.Message
                    iUltimoNumeroError = 7 'error interno
                    bRet = False
                End Try
            End If
        End If
        'si clase.modopropiedad -> true, ambiente de test, lamar servicios de testeo, sino de producion.

        g1ccNoEspecificar = Nothing
        ' Returns True only when the auth block was built, a reply arrived with datosResponse, and
        ' no exception occurred. The line above clears g1ccNoEspecificar on every path, success or
        ' failure.
        Return bRet
    End Function

    '################################################################################################################

    REM Desviar CTG a Otro Destino
    Public Function g1desviarCTGAOtroDestino(ByVal strCUITRepresentado As String, ByVal strCartaPorte As String, ByVal strCTG As String, ByVal nCodigoLocalidad As Integer, ByVal strCUIT As String) As Boolean
        'g1DiseñoRegistro --> No

        'v2
        If g1Version = 1 Then
            ' Version 1 hands off to g2desviarCTGAOtroDestino and version 4 to
            ' g4desviarCTGAOtroDestino, so the inline request code below runs only when g1Version is
            ' neither 1 nor 4.
            Return g2desviarCTGAOtroDestino(strCUITRepresentado, strCartaPorte, strCTG, nCodigoLocalidad, strCUIT, 0)

            'v4
        ElseIf g1Version = 4 Then
            ' The call passes 0 and "" for the parameters g4desviarCTGAOtroDestino takes beyond
            ' this method's own, as the version-1 call passes 0 for g2's extra parameter.
            Return g4desviarCTGAOtroDestino(strCUITRepresentado, strCartaPorte, strCTG, nCodigoLocalidad, strCUIT, 0, "")
        End If

        'v1
        Dim bRet As Boolean
        ' The inline path uses the g1AFIPTest and g1AFIP clients (CTGService_v11). It resets the
        ' same fields as g4RegresarAOrigenCTGRechazado, so callers read its results the same way.
        bRet = True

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

        ' As above, both arrays keep one default element after the reset, and only the count
        ' fields tell how many entries are real.
        ReDim ag1RespuestaCTGControles(0)
        ReDim ag1RespuestaCTGErrores(0)

        ' Test mode uses g1AFIPTest with g1DireccionServicioTestURL; any other Modo value uses
        ' g1AFIP with g1DireccionServicioURL.
        If Modo = Factura.modoFiscal.Test Then

            Dim autenticar As g1AFIPTest.authType
            autenticar = New g1AFIPTest.authType

            Try
                ' A CUIT that CLng cannot convert gives code 55 and the request is never built.
                autenticar.cuitRepresentado = CLng(strCUITRepresentado)
                autenticar.token = gtoken
                autenticar.sign = gsign
            Catch ex As Exception
                iUltimoNumeroError = 55 'necesita inicializar (para acceder a la instancia que contiene los servicios web)
                strUltimoMensajeError = ex.Message
                bRet = False
            End Try

            If bRet = True Then
                Try
                    Dim context As g1AFIPTest.desviarCTGAOtroDestinoRequestType
                    context = New g1AFIPTest.desviarCTGAOtroDestinoRequestType()
                    Dim POD_datos As g1AFIPTest.datosDesviarCTGType
                    POD_datos = New g1AFIPTest.datosDesviarCTGType()


                    'Creo el objeto generador del servicio (g1AFIPTest)
                    '-------------------------------------------------------------------------------
                    Dim og1AFIPTest As New g1AFIPTest.CTGService_v11()
                    og1AFIPTest.Url = g1DireccionServicioTestURL
                    If ProxyUserName = "" Then
                        'no soporta el uso de proxy
                    Else
                        og1AFIPTest.Proxy = proxydatos()
                    End If
                    '-------------------------------------------------------------------------------

                    context.auth = autenticar
                    ' cuitDestino sits on the request itself, not inside datosDesviarCTG with the
                    ' locality, carta de porte and CTG. A non-numeric strCUIT throws here and ends
                    ' as error 7, and nCodigoLocalidad is passed through unchecked.
                    context.cuitDestino = CLng(strCUIT)
                    POD_datos.codigoLocalidadDestino = nCodigoLocalidad
                    POD_datos.cartaPorte = CLng(strCartaPorte)
                    POD_datos.ctg = CLng(strCTG)
                    context.datosDesviarCTG = POD_datos
                    '-------------------------------------------------------------------------------

                    If ArchivoXMLEnviado <> "" Then
                        ' The request capture is written before the call; a write failure sets
                        ' only strArchivoXMLError.
                        Try
                            Dim serializer As XmlSerializer
                            serializer = New XmlSerializer(GetType(g1AFIPTest.desviarCTGAOtroDestinoRequestType))
                            Dim writer As StreamWriter
                            writer = New StreamWriter(ArchivoXMLEnviado)
                            serializer.Serialize(writer, context)
                            writer.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    ' Service faults from this call go to the SoapException handler, and any other
                    ' failure to the general handler with code 7.
                    Dim myResponse As g1AFIPTest.operacionCTGReturnType = og1AFIPTest.desviarCTGAOtroDestino(context)

                    ' Exit Try skips the response file and parsing, so the method returns False
                    ' with code 101.
                    If myResponse Is Nothing Then
                        bRet = False
                        iUltimoNumeroError = 101 'no hay respuesta
                        strUltimoMensajeError = "sin respuesta"
                        Exit Try
                    End If

                    If ArchivoXMLRecibido <> "" Then
                        Try
                            Dim serializer As XmlSerializer
                            serializer = New XmlSerializer(GetType(g1AFIPTest.operacionCTGReturnType))
                            Dim writer As StreamWriter
                            writer = New StreamWriter(ArchivoXMLRecibido)
                            serializer.Serialize(writer, myResponse)
                            writer.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    '-------------------------------------------------------------------------------

                    If myResponse.datosResponse Is Nothing Then
                        ' A missing datosResponse returns False with no error number; arrayErrores
                        ' below is still copied.
                        bRet = False
                    Else
                        g1lRespuestaCTGCartaPorte = CLng(myResponse.datosResponse.cartaPorte.ToString)
                        g1lRespuestaCTG = CLng(myResponse.datosResponse.ctg.ToString)
                        g1lRespuestaCTGCodigoOperacion = CLng(myResponse.datosResponse.codigoOperacion.ToString)
                        g1strRespuestaCTGFecha = myResponse.datosResponse.fechaHora
                    End If

                    REM para los errores siempre poblar las matrices g1XXXXXXXXXX, el resto de arrays se deben poblar solo en caso bRet = true
                    If myResponse.arrayErrores IsNot Nothing Then g1iRespuestaCTGErrorItemCantidad = myResponse.arrayErrores.Length
                    ' For example, two entries give a count of 2, ReDim (1) and indexes 0 to 1; an
                    ' absent array leaves the count at 0 and the single reset element.
                    If g1iRespuestaCTGErrorItemCantidad - 1 >= 0 Then
                        ReDim ag1RespuestaCTGErrores(g1iRespuestaCTGErrorItemCantidad - 1)
                        For x As Integer = 0 To g1iRespuestaCTGErrorItemCantidad - 1
                            ag1RespuestaCTGErrores(x).descripcion = myResponse.arrayErrores(x)
                        Next
                    End If

                Catch soapEx As SoapException
                    ' iUltimoNumeroError stays 0 for a SOAP fault; only the message and the
                    ' g-level code and message are set.
                    bRet = False
                    gstrErrorMensaje = soapEx.Message
                    gstrErrorCodigo = soapEx.Code.ToString
                    strUltimoMensajeError = soapEx.Message
                Catch exerr As Exception
                    strUltimoMensajeError = exerr.Message
                    iUltimoNumeroError = 7 'error interno
                    bRet = False
                End Try
            End If
        Else

            ' Production branch: the same steps with the g1AFIP types, so changes must be made in
            ' both branches.
            Dim autenticar As g1AFIP.authType
            autenticar = New g1AFIP.authType

            Try
                autenticar.cuitRepresentado = CLng(strCUITRepresentado)
                autenticar.token = gtoken
                autenticar.sign = gsign
            Catch ex As Exception
                iUltimoNumeroError = 55 'necesita inicializar (para acceder a la instancia que contiene los servicios web)
                strUltimoMensajeError = ex.Message
                bRet = False
            End Try

            If bRet = True Then
                Try
                    Dim context As g1AFIP.desviarCTGAOtroDestinoRequestType
                    context = New g1AFIP.desviarCTGAOtroDestinoRequestType()
                    Dim POD_datos As g1AFIP.datosDesviarCTGType
                    POD_datos = New g1AFIP.datosDesviarCTGType()


                    'Creo el objeto generador del servicio (g1AFIP)
                    '-------------------------------------------------------------------------------
                    Dim og1AFIP As New g1AFIP.CTGService_v11()
                    ' The production address is read from g1DireccionServicioURL on each call; the
                    ' proxy rule matches the test branch.
                    og1AFIP.Url = g1DireccionServicioURL
                    If ProxyUserName = "" Then
                        'no soporta el uso de proxy
                    Else
                        og1AFIP.Proxy = proxydatos()
                    End If
                    '-------------------------------------------------------------------------------

                    context.auth = autenticar
                    ' The destination CUIT goes on the request, and conversion failures here end
                    ' as error 7.
                    context.cuitDestino = CLng(strCUIT)
                    POD_datos.codigoLocalidadDestino = nCodigoLocalidad
                    POD_datos.cartaPorte = CLng(strCartaPorte)
                    POD_datos.ctg = CLng(strCTG)
                    context.datosDesviarCTG = POD_datos
                    '-------------------------------------------------------------------------------

                    If ArchivoXMLEnviado <> "" Then
                        ' The request capture is written before the call and does not affect bRet
                        ' on failure.
                        Try
                            Dim serializer As XmlSerializer
                            serializer = New XmlSerializer(GetType(g1AFIP.desviarCTGAOtroDestinoRequestType))
                            Dim writer As StreamWriter
                            writer = New StreamWriter(ArchivoXMLEnviado)
                            serializer.Serialize(writer, context)
                            writer.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    Dim myResponse As g1AFIP.operacionCTGReturnType = og1AFIP.desviarCTGAOtroDestino(context)

                    ' A Nothing reply exits the Try with code 101 before any parsing.
                    If myResponse Is Nothing Then
                        bRet = False
                        iUltimoNumeroError = 101 'no hay respuesta
                        strUltimoMensajeError = "sin respuesta"
                        Exit Try
                    End If

                    If ArchivoXMLRecibido <> "" Then
                        Try
                            Dim serializer As XmlSerializer
                            serializer = New XmlSerializer(GetType(g1AFIP.operacionCTGReturnType))
                            Dim writer As StreamWriter
                            writer = New StreamWriter(ArchivoXMLRecibido)
                            serializer.Serialize(writer, myResponse)
                            writer.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    '-------------------------------------------------------------------------------

                    If myResponse.datosResponse Is Nothing Then
                        ' False with no error number; whatever arrayErrores holds is still copied
                        ' below.
                        bRet = False
                    Else
                        ' The values are converted through their string form and replace the
                        ' zeroed response fields.
                        g1lRespuestaCTGCartaPorte = CLng(myResponse.datosResponse.cartaPorte.ToString)
                        g1lRespuestaCTG = CLng(myResponse.datosResponse.ctg.ToString)
                        g1lRespuestaCTGCodigoOperacion = CLng(myResponse.datosResponse.codigoOperacion.ToString)
                        g1strRespuestaCTGFecha = myResponse.datosResponse.fechaHora
                    End If

                    REM para los errores siempre poblar las matrices g1XXXXXXXXXX, el resto de arrays se deben poblar solo en caso bRet = true
                    If myResponse.arrayErrores IsNot Nothing Then g1iRespuestaCTGErrorItemCantidad = myResponse.arrayErrores.Length
                    ' The count comes from arrayErrores when present; with zero entries the
                    ' one-element reset array is kept.
                    If g1iRespuestaCTGErrorItemCantidad - 1 >= 0 Then
                        ReDim ag1RespuestaCTGErrores(g1iRespuestaCTGErrorItemCantidad - 1)
                        For x As Integer = 0 To g1iRespuestaCTGErrorItemCantidad - 1
                            ag1RespuestaCTGErrores(x).descripcion = myResponse.arrayErrores(x)
                        Next
                    End If

                Catch soapEx As SoapException
                    ' A SOAP fault records the message and code in the g-level fields and leaves
                    ' iUltimoNumeroError at 0.
                    bRet = False
                    gstrErrorMensaje = soapEx.Message
                    gstrErrorCodigo = soapEx.Code.ToString
                    strUltimoMensajeError = soapEx.Message
                Catch exerr As Exception
                    ' Any other exception, such as a failed CLng on the request fields, is
                    ' reported as error 7.
                    strUltimoMensajeError = exerr.Message
                    iUltimoNumeroError = 7 'error interno
                    bRet = False
                End Try
            End If
        End If
        'si clase.modopropiedad -> true, ambiente de test, lamar servicios de testeo, sino de producion.

        g1ccNoEspecificar = Nothing
        ' True only when a reply with datosResponse arrived and nothing threw; g1ccNoEspecificar
        ' is cleared just above on every path.
        Return bRet
    End Function

End Class
