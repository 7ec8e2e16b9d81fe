' Rejects a CTG through a SOAP call, with two entry points. g2RechazarCTG uses the CTGService_v30
' proxy classes and g4RechazarCTG uses the CTGService_v40 ones, and each picks the test or
' production classes and URL from Modo. Both follow the same path. They clear the shared CTG
' response fields on Factura and build an auth block from the representative CUIT plus the gtoken
' and gsign fields as they stand at call time. They then wrap the carta de porte, CTG and reason
' into a request, optionally dump the request and response XML to files, call rechazarCTG, and
' copy the returned data and error list into those shared fields. Callers read the Boolean result
' first and then the class fields, which keep their values until either function runs again and
' resets them.
Option Strict Off
Option Explicit On

Imports System.Xml.Serialization
Imports System.IO

Partial Public Class Factura

    '?
    '? **************************************************** G2 - CTG 
    '?

    Friend Function g2RechazarCTG(ByVal strCUITRepresentado As String, ByVal strCartaPorte As String, ByVal strCTG As String, ByVal strMotivo As String) As Boolean
        ' The result starts as True and each failure path below sets it to False. Assigning to the
        ' function name instead of using Return lets the trailing g1ccNoEspecificar reset run
        ' after every branch.
        g2RechazarCTG = True
        ' Error state is cleared up front. A True result comes with an empty message and number 0,
        ' and a False result after a SoapException also has number 0, with only the message set.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        ' Every response field is zeroed, though this call refills only carta de porte, CTG,
        ' operation code and date. Emission date, validity range and control items therefore stay
        ' empty after a rejection, so nothing from an earlier CTG operation survives into this
        ' one.
        g1lRespuestaCTGCartaPorte = 0
        g1lRespuestaCTGCodigoOperacion = 0
        g1lRespuestaCTG = 0
        g1strRespuestaCTGFecha = ""
        g1strRespuestaCTGFechaEmision = ""
        g1strRespuestaCTGVigenciaDesde = ""
        g1strRespuestaCTGVigenciaHasta = ""
        g1iRespuestaCTGControlItemCantidad = 0
        g1iRespuestaCTGErrorItemCantidad = 0
        ' ReDim (0) leaves a one-element array, not an empty one. Readers must loop up to the item
        ' counts, not the array lengths: with no errors returned, ag1RespuestaCTGErrores still
        ' holds one blank entry while the error count is 0.
        ReDim ag1RespuestaCTGControles(0)
        ReDim ag1RespuestaCTGErrores(0)

        ' Test mode uses the g2AFIPTest proxy classes and g2DireccionServicioTestURL; any other
        ' Modo takes the Else branch with g2AFIP and g2DireccionServicioURL. The branches are
        ' otherwise identical, so a change to one must be mirrored in the other.
        If Modo = modoFiscal.Test Then
            Dim g2authAFIP As New g2AFIPTest.authType
            ' Any exception while filling the auth block records error 55 and sets the result to
            ' False, and the If below then skips building and sending the request.
            Try
                g2authAFIP.cuitRepresentado = strCUITRepresentado
                g2authAFIP.token = gtoken
                g2authAFIP.sign = gsign
            Catch g2exError As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = g2exError.Message
                g2RechazarCTG = False
            End Try
            ' Continues only when the auth block was built; otherwise control falls through to the
            ' final reset and the method returns False.
            If g2RechazarCTG = True Then
                Try
                    Dim g2Peticion As New g2AFIPTest.rechazarCTGRequestType
                    Dim g2Data As New g2AFIPTest.datosRechazarCTGType

                    ' A new client is created on each call and pointed at the configured URL, so
                    ' the address field only has to be set before the call.
                    Dim g2Op As New g2AFIPTest.CTGService_v30
                    g2Op.Url = g2DireccionServicioTestURL

                    '? Set the proxy of the web service client.
                    If ProxyUserName = "" Then
                    Else
                        ' A proxy is attached only when a proxy user name is configured; with an
                        ' empty name the client keeps its default proxy settings.
                        g2Op.Proxy = proxydatos()
                    End If

                    ' The request carries the auth block and a datosRechazarCTG block with the
                    ' reason, carta de porte and CTG, passed through as strings with no checks
                    ' here.
                    g2Peticion.auth = g2authAFIP
                    g2Data.motivoRechazo = strMotivo
                    g2Data.cartaPorte = strCartaPorte
                    g2Data.ctg = strCTG
                    g2Peticion.datosRechazarCTG = g2Data

                    ' When ArchivoXMLEnviado holds a path, the request is serialized there before
                    ' sending, and StreamWriter creates or overwrites that file. A failure only
                    ' stores its message in strArchivoXMLError; the web service call still goes
                    ' ahead.
                    If ArchivoXMLEnviado <> "" Then
                        Dim g2serPeticion As XmlSerializer
                        Dim g2sfWriter As StreamWriter
                        Try
                            g2serPeticion = New XmlSerializer(GetType(g2AFIPTest.rechazarCTGRequestType))
                            g2sfWriter = New StreamWriter(ArchivoXMLEnviado)
                            g2serPeticion.Serialize(g2sfWriter, g2Peticion)
                            g2sfWriter.Close()
                        Catch g2ex As Exception
                            strArchivoXMLError = g2ex.Message
                        End Try
                    End If
                    Dim g2respAFIP As g2AFIPTest.operacionCTGReturnType

                    ' A SOAP fault from the service lands in the first Catch below, and any other
                    ' failure, such as network or timeout, lands in the general one.
                    g2respAFIP = g2Op.rechazarCTG(g2Peticion)
                    ' A Nothing response is error 101. Exit Try jumps to End Try, so neither the
                    ' received-XML file nor any response field is written.
                    If g2respAFIP Is Nothing Then
                        g2RechazarCTG = False
                        iUltimoNumeroError = 101
                        strUltimoMensajeError = "sin respuesta"
                        Exit Try
                    End If
                    ' The response is dumped before it is inspected, so the received-XML file is
                    ' written even when datosResponse is missing and the method returns False.
                    If ArchivoXMLRecibido <> "" Then
                        Dim g2serRespuesta As XmlSerializer
                        Dim g2srWriter As StreamWriter
                        Try
                            g2serRespuesta = New XmlSerializer(GetType(g2AFIPTest.operacionCTGReturnType))
                            g2srWriter = New StreamWriter(ArchivoXMLRecibido)
                            g2serRespuesta.Serialize(g2srWriter, g2respAFIP)
                            g2srWriter.Close()
                        Catch g2ex As Exception
                            strArchivoXMLError = g2ex.Message
                        End Try
                    End If

                    ' A missing datosResponse gives False without setting an error number or
                    ' message, which leaves only the error list below to explain it.
                    If g2respAFIP.datosResponse Is Nothing Then
                        g2RechazarCTG = False
                    Else
                        '? Los datos del CTG
                        g1lRespuestaCTGCartaPorte = CLng(g2respAFIP.datosResponse.cartaPorte.ToString)
                        ' Each value goes through ToString and then CLng to end up as a Long. A
                        ' Nothing field, a non-numeric text or a value beyond Long range throws
                        ' here and is reported by the general Catch as error 7, with any field
                        ' assigned before it left in place.
                        g1lRespuestaCTG = CLng(g2respAFIP.datosResponse.ctg.ToString)
                        g1lRespuestaCTGCodigoOperacion = CLng(g2respAFIP.datosResponse.codigoOperacion.ToString)
                        ' fechaHora is stored as the service sent it, with no date parsing.
                        g1strRespuestaCTGFecha = g2respAFIP.datosResponse.fechaHora
                    End If

                    ' If arrayErrores is Nothing, the error count stays at 0.
                    If g2respAFIP.arrayErrores IsNot Nothing Then g1iRespuestaCTGErrorItemCantidad = g2respAFIP.arrayErrores.Length
                    ' Errors are copied even when datosResponse was present, so a True result can
                    ' still carry service error texts. For example, three errors give a count of
                    ' 3, a ReDim to upper bound 2 and indices 0 to 2. An empty array gives 0 - 1 =
                    ' -1, which skips the block and leaves the one-element reset array.
                    If g1iRespuestaCTGErrorItemCantidad - 1 >= 0 Then
                        ReDim ag1RespuestaCTGErrores(g1iRespuestaCTGErrorItemCantidad - 1)
                        Dim i As Integer
                        For i = 0 To g1iRespuestaCTGErrorItemCantidad - 1
                            ' Only descripcion is filled; each string in arrayErrores becomes the
                            ' description of the entry with the same index.
                            ag1RespuestaCTGErrores(i).descripcion = g2respAFIP.arrayErrores(i)
                        Next
                    End If
                Catch Protocolerr As System.Web.Services.Protocols.SoapException
                    'Here we are catching the SoapException and write the properties
                    g2RechazarCTG = False
                    ' A SOAP fault stores its message and fault code in gstrErrorMensaje and
                    ' gstrErrorCodigo as well as in the last-error message. It leaves
                    ' iUltimoNumeroError at 0, so the number alone does not tell a fault from
                    ' success.
                    gstrErrorMensaje = Protocolerr.Message
                    gstrErrorCodigo = Protocolerr.Code.ToString()
                    strUltimoMensajeError = Protocolerr.Message
                Catch g2myError As Exception
                    strUltimoMensajeError = g2myError.Message
                    ' Every other exception, including a failed CLng conversion above, is reported
                    ' as error 7.
                    iUltimoNumeroError = 7
                    g2RechazarCTG = False
                End Try
            End If
        Else
            ' The production branch repeats the test steps with the g2AFIP proxy classes, which
            ' are separate types from the test ones, so both proxy sets must stay in step.
            Dim g2authAFIP As New g2AFIP.authType
            Try
                g2authAFIP.cuitRepresentado = strCUITRepresentado
                g2authAFIP.token = gtoken
                g2authAFIP.sign = gsign
            Catch g2exError As Exception
                ' Uses the same code 55 as in test mode, so the number does not show which mode
                ' failed.
                iUltimoNumeroError = 55
                strUltimoMensajeError = g2exError.Message
                g2RechazarCTG = False
            End Try
            If g2RechazarCTG = True Then
                Try
                    Dim g2Peticion As New g2AFIP.rechazarCTGRequestType
                    Dim g2Data As New g2AFIP.datosRechazarCTGType

                    Dim g2Op As New g2AFIP.CTGService_v30
                    ' Production traffic goes to g2DireccionServicioURL, set per call like the
                    ' test address.
                    g2Op.Url = g2DireccionServicioURL

                    '? Set the proxy of the web service client.
                    If ProxyUserName = "" Then
                    Else
                        g2Op.Proxy = proxydatos()
                    End If

                    g2Peticion.auth = g2authAFIP
                    g2Data.motivoRechazo = strMotivo
                    g2Data.cartaPorte = strCartaPorte
                    g2Data.ctg = strCTG
                    g2Peticion.datosRechazarCTG = g2Data

                    If ArchivoXMLEnviado <> "" Then
                        Dim g2serPeticion As XmlSerializer
                        Dim g2sfWriter As StreamWriter
                        Try
                            g2serPeticion = New XmlSerializer(GetType(g2AFIP.rechazarCTGRequestType))
                            g2sfWriter = New StreamWriter(ArchivoXMLEnviado)
                            g2serPeticion.Serialize(g2sfWriter, g2Peticion)
                            g2sfWriter.Close()
                        Catch g2ex As Exception
                            strArchivoXMLError = g2ex.Message
                        End Try
                    End If
                    Dim g2respAFIP As g2AFIP.operacionCTGReturnType

                    ' The call behaves as in test mode: a fault or an exception is caught below,
                    ' and a Nothing result is handled next.
                    g2respAFIP = g2Op.rechazarCTG(g2Peticion)
                    ' Exit Try skips the file dump and parsing, so only the error fields describe
                    ' this outcome.
                    If g2respAFIP Is Nothing Then
                        g2RechazarCTG = False
                        iUltimoNumeroError = 101
                        strUltimoMensajeError = "sin respuesta"
                        Exit Try
                    End If
                    If ArchivoXMLRecibido <> "" Then
                        Dim g2serRespuesta As XmlSerializer
                        Dim g2srWriter As StreamWriter
                        Try
                            ' The serializer is built for the production response type; a
                            ' test-type serializer would not accept this object.
                            g2serRespuesta = New XmlSerializer(GetType(g2AFIP.operacionCTGReturnType))
                            g2srWriter = New StreamWriter(ArchivoXMLRecibido)
                            g2serRespuesta.Serialize(g2srWriter, g2respAFIP)
                            g2srWriter.Close()
                        Catch g2ex As Exception
                            strArchivoXMLError = g2ex.Message
                        End Try
                    End If

                    If g2respAFIP.datosResponse Is Nothing Then
                        g2RechazarCTG = False
                    Else
                        '? Los datos del CTG
                        g1lRespuestaCTGCartaPorte = CLng(g2respAFIP.datosResponse.cartaPorte.ToString)
                        ' Uses the same CLng conversion as the test branch, so an unconvertible
                        ' value also ends as error 7 with partial fields.
                        g1lRespuestaCTG = CLng(g2respAFIP.datosResponse.ctg.ToString)
                        g1lRespuestaCTGCodigoOperacion = CLng(g2respAFIP.datosResponse.codigoOperacion.ToString)
                        g1strRespuestaCTGFecha = g2respAFIP.datosResponse.fechaHora
                    End If

                    ' Without the IsNot Nothing guard, .Length on a missing list would throw and
                    ' turn a usable response into error 7.
                    If g2respAFIP.arrayErrores IsNot Nothing Then g1iRespuestaCTGErrorItemCantidad = g2respAFIP.arrayErrores.Length
                    If g1iRespuestaCTGErrorItemCantidad - 1 >= 0 Then
                        ReDim ag1RespuestaCTGErrores(g1iRespuestaCTGErrorItemCantidad - 1)
                        Dim i As Integer
                        For i = 0 To g1iRespuestaCTGErrorItemCantidad - 1
                            ag1RespuestaCTGErrores(i).descripcion = g2respAFIP.arrayErrores(i)
                        Next
                    End If
                Catch Protocolerr As System.Web.Services.Protocols.SoapException
                    'Here we are catching the SoapException and write the properties
                    g2RechazarCTG = False
                    gstrErrorMensaje = Protocolerr.Message
                    ' Code is the SOAP fault code as a qualified name, stored as text for callers
                    ' that branch on it.
                    gstrErrorCodigo = Protocolerr.Code.ToString()
                    strUltimoMensajeError = Protocolerr.Message
                Catch g2myError As Exception
                    strUltimoMensajeError = g2myError.Message
                    iUltimoNumeroError = 7
                    ' Error 7 here covers both transport and parsing failures, and
                    ' strUltimoMensajeError holds the exception text that tells them apart.
                    g2RechazarCTG = False
                End Try
            End If
        End If

        ' Runs after either branch finishes, including the Exit Try and auth-failure paths.
        g1ccNoEspecificar = Nothing
    End Function

    ''' <summary>
    ''' Same contract as g2RechazarCTG, but built on the CTGService_v40 proxy classes and the g4
    ''' URLs. It writes the same shared response fields and error array, so callers read results
    ''' from either function the same way.
    ''' </summary>
    Friend Function g4RechazarCTG(ByVal strCUITRepresentado As String, ByVal strCartaPorte As String, ByVal strCTG As String, ByVal strMotivo As String) As Boolean
        g4RechazarCTG = True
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
        ' Same reset as in g2RechazarCTG, so a g2 result is lost as soon as g4RechazarCTG starts.
        ReDim ag1RespuestaCTGControles(0)
        ReDim ag1RespuestaCTGErrores(0)

        ' Test mode here uses the fully qualified WSAFIPFEC.G4Test classes, while other modes use
        ' g4AFIP, so the two branches name their types differently.
        If Modo = modoFiscal.Test Then
            Dim g4authAFIP As New WSAFIPFEC.G4Test.authType
            Try
                g4authAFIP.cuitRepresentado = strCUITRepresentado
                g4authAFIP.token = gtoken
                g4authAFIP.sign = gsign
            Catch g4exError As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = g4exError.Message
                g4RechazarCTG = False
            End Try
            ' Skipped when filling the auth block threw, leaving error 55 as the outcome.
            If g4RechazarCTG = True Then
                Try
                    Dim g4Peticion As New WSAFIPFEC.G4Test.rechazarCTGRequestType
                    Dim g4Data As New WSAFIPFEC.G4Test.datosRechazarCTGType

                    Dim g4Op As New WSAFIPFEC.G4Test.CTGService_v40
                    ' Test traffic goes to g4DireccionServicioTestURL, separate from the g2
                    ' address.
                    g4Op.Url = g4DireccionServicioTestURL

                    '? Set the proxy of the web service client.
                    If ProxyUserName = "" Then
                    Else
                        g4Op.Proxy = proxydatos()
                    End If

                    g4Peticion.auth = g4authAFIP
                    g4Data.motivoRechazo = strMotivo
                    g4Data.cartaPorte = strCartaPorte
                    g4Data.ctg = strCTG
                    g4Peticion.datosRechazarCTG = g4Data

                    ' Request dumping works as in g2RechazarCTG: the file is overwritten on each
                    ' call, and a write failure never stops the call.
                    If ArchivoXMLEnviado <> "" Then
                        Dim g4serPeticion As XmlSerializer
                        Dim g4sfWriter As StreamWriter
                        Try
                            g4serPeticion = New XmlSerializer(GetType(WSAFIPFEC.G4Test.rechazarCTGRequestType))
                            g4sfWriter = New StreamWriter(ArchivoXMLEnviado)
                            g4serPeticion.Serialize(g4sfWriter, g4Peticion)
                            g4sfWriter.Close()
                        Catch g4ex As Exception
                            strArchivoXMLError = g4ex.Message
                        End Try
                    End If
                    Dim g4respAFIP As WSAFIPFEC.G4Test.operacionCTGReturnType

                    g4respAFIP = g4Op.rechazarCTG(g4Peticion)
                    ' Same Nothing handling as the g2 path: error 101 with the text sin respuesta,
                    ' and no further fields touched.
                    If g4respAFIP Is Nothing Then
                        g4RechazarCTG = False
                        iUltimoNumeroError = 101
                        strUltimoMensajeError = "sin respuesta"
                        Exit Try
                    End If
                    If ArchivoXMLRecibido <> "" Then
                        Dim g4serRespuesta As XmlSerializer
                        Dim g4srWriter As StreamWriter
                        Try
                            g4serRespuesta = New XmlSerializer(GetType(WSAFIPFEC.G4Test.operacionCTGReturnType))
                            g4srWriter = New StreamWriter(ArchivoXMLRecibido)
                            g4serRespuesta.Serialize(g4srWriter, g4respAFIP)
                            g4srWriter.Close()
                        Catch g4ex As Exception
                            strArchivoXMLError = g4ex.Message
                        End Try
                    End If

                    ' As before, a missing datosResponse gives False with no error number, so the
                    ' error list is the only detail.
                    If g4respAFIP.datosResponse Is Nothing Then
                        g4RechazarCTG = False
                    Else
                        '? Los datos del CTG
                        g1lRespuestaCTGCartaPorte = CLng(g4respAFIP.datosResponse.cartaPorte.ToString)
                        ' The CTG and operation code are converted one after another, so a failure
                        ' on the operation code leaves the CTG already stored.
                        g1lRespuestaCTG = CLng(g4respAFIP.datosResponse.ctg.ToString)
                        g1lRespuestaCTGCodigoOperacion = CLng(g4respAFIP.datosResponse.codigoOperacion.ToString)
                        g1strRespuestaCTGFecha = g4respAFIP.datosResponse.fechaHora
                    End If

                    ' If arrayErrores is Nothing, the error count stays at 0.
                    If g4respAFIP.arrayErrores IsNot Nothing Then g1iRespuestaCTGErrorItemCantidad = g4respAFIP.arrayErrores.Length
                    ' Copies the error texts even when datosResponse was present, so check the
                    ' count after a True result too.
                    If g1iRespuestaCTGErrorItemCantidad - 1 >= 0 Then
                        ReDim ag1RespuestaCTGErrores(g1iRespuestaCTGErrorItemCantidad - 1)
                        Dim i As Integer
                        For i = 0 To g1iRespuestaCTGErrorItemCantidad - 1
                            ag1RespuestaCTGErrores(i).descripcion = g4respAFIP.arrayErrores(i)
                        Next
                    End If
                Catch Protocolerr As System.Web.Services.Protocols.SoapException
                    'Here we are catching the SoapException and write the properties
                    g4RechazarCTG = False
                    ' Fault details go to the same global fields as in g2RechazarCTG, so a later
                    ' fault from either function overwrites them.
                    gstrErrorMensaje = Protocolerr.Message
                    gstrErrorCodigo = Protocolerr.Code.ToString()
                    strUltimoMensajeError = Protocolerr.Message
                Catch g4myError As Exception
                    strUltimoMensajeError = g4myError.Message
                    iUltimoNumeroError = 7
                    g4RechazarCTG = False
                End Try
            End If
        Else
            ' The production branch of the v40 service uses the g4AFIP proxy classes.
            Dim g4authAFIP As New g4AFIP.authType
            Try
                g4authAFIP.cuitRepresentado = strCUITRepresentado
                g4authAFIP.token = gtoken
                g4authAFIP.sign = gsign
            Catch g4exError As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = g4exError.Message
                g4RechazarCTG = False
            End Try
            If g4RechazarCTG = True Then
                Try
                    Dim g4Peticion As New g4AFIP.rechazarCTGRequestType
                    Dim g4Data As New g4AFIP.datosRechazarCTGType

                    Dim g4Op As New g4AFIP.CTGService_v40
                    ' Production traffic goes to g4DireccionServicioURL.
                    g4Op.Url = g4DireccionServicioURL

                    '? Set the proxy of the web service client.
                    If ProxyUserName = "" Then
                    Else
                        g4Op.Proxy = proxydatos()
                    End If

                    g4Peticion.auth = g4authAFIP
                    g4Data.motivoRechazo = strMotivo
                    g4Data.cartaPorte = strCartaPorte
                    g4Data.ctg = strCTG
                    g4Peticion.datosRechazarCTG = g4Data

                    If ArchivoXMLEnviado <> "" Then
                        Dim g4serPeticion As XmlSerializer
                        Dim g4sfWriter As StreamWriter
                        Try
                            g4serPeticion = New XmlSerializer(GetType(g4AFIP.rechazarCTGRequestType))
                            g4sfWriter = New StreamWriter(ArchivoXMLEnviado)
                            g4serPeticion.Serialize(g4sfWriter, g4Peticion)
                            g4sfWriter.Close()
                        Catch g4ex As Exception
                            strArchivoXMLError = g4ex.Message
                        End Try
                    End If
                    Dim g4respAFIP As g4AFIP.operacionCTGReturnType

                    ' The production SOAP call; failures are handled by the Catch blocks below as
                    ' in test mode.
                    g4respAFIP = g4Op.rechazarCTG(g4Peticion)
                    If g4respAFIP Is Nothing Then
                        g4RechazarCTG = False
                        iUltimoNumeroError = 101
                        strUltimoMensajeError = "sin respuesta"
                        Exit Try
                    End If
                    ' The file dump happens before the datosResponse check, as in every other
                    ' branch.
                    If ArchivoXMLRecibido <> "" Then
                        Dim g4serRespuesta As XmlSerializer
                        Dim g4srWriter As StreamWriter
                        Try
                            g4serRespuesta = New XmlSerializer(GetType(g4AFIP.operacionCTGReturnType))
                            g4srWriter = New StreamWriter(ArchivoXMLRecibido)
                            g4serRespuesta.Serialize(g4srWriter, g4respAFIP)
                            g4srWriter.Close()
                        Catch g4ex As Exception
                            strArchivoXMLError = g4ex.Message
                        End Try
                    End If

                    ' Gives the same False with no error number as the other branches.
                    If g4respAFIP.datosResponse Is Nothing Then
                        g4RechazarCTG = False
                    Else
                        '? Los datos del CTG
                        g1lRespuestaCTGCartaPorte = CLng(g4respAFIP.datosResponse.cartaPorte.ToString)
                        ' The CLng conversions may throw and report error 7, as in the other
                        ' branches.
                        g1lRespuestaCTG = CLng(g4respAFIP.datosResponse.ctg.ToString)
                        g1lRespuestaCTGCodigoOperacion = CLng(g4respAFIP.datosResponse.codigoOperacion.ToString)
                        g1strRespuestaCTGFecha = g4respAFIP.datosResponse.fechaHora
                    End If

                    ' Sets the count only when a list was returned; otherwise it keeps the 0 from
                    ' the reset at the top.
                    If g4respAFIP.arrayErrores IsNot Nothing Then g1iRespuestaCTGErrorItemCantidad = g4respAFIP.arrayErrores.Length
                    If g1iRespuestaCTGErrorItemCantidad - 1 >= 0 Then
                        ReDim ag1RespuestaCTGErrores(g1iRespuestaCTGErrorItemCantidad - 1)
                        Dim i As Integer
                        For i = 0 To g1iRespuestaCTGErrorItemCantidad - 1
                            ag1RespuestaCTGErrores(i).descripcion = g4respAFIP.arrayErrores(i)
                        Next
                    End If
                Catch Protocolerr As System.Web.Services.Protocols.SoapException
                    'Here we are catching the SoapException and write the properties
                    g4RechazarCTG = False
                    ' The SOAP fault message and code are stored here, while the error number
                    ' stays 0.
                    gstrErrorMensaje = Protocolerr.Message
                    gstrErrorCodigo = Protocolerr.Code.ToString()
                    strUltimoMensajeError = Protocolerr.Message
                Catch g4myError As Exception
                    strUltimoMensajeError = g4myError.Message
                    iUltimoNumeroError = 7
                    ' Any other exception ends the production call with error 7.
                    g4RechazarCTG = False
                End Try
            End If
        End If

        ' Runs after every branch of g4RechazarCTG, as in g2RechazarCTG.
        g1ccNoEspecificar = Nothing
    End Function

End Class
