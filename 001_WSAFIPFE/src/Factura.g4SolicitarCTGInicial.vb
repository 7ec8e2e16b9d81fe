Imports System.IO
Imports System.Xml
Imports System.Xml.Serialization
Imports System.Web.Script.Serialization
Imports System.Security.Cryptography.X509Certificates

Imports Google.GData.Client
Imports Google.GData.Spreadsheets
Imports System.Net.Mail
Imports QRCoder
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports System.ServiceModel

Imports System.Web.Services.Protocols



Partial Public Class Factura

    ''' <summary>
    ''' Requests an initial transport code from the test service when Modo is Test and from the
    ''' production service otherwise. Returns True only when the call completes without an exception
    ''' and with a non-null response. Agency-side rejections arrive as data in the error and control
    ''' arrays, so True does not mean a code was issued.
    ''' </summary>
    Friend Function g4SolicitarCTGInicial() As Boolean
        ' lResultado starts True and is switched to False by any failing step. It gates the
        ' request stage after the credential step, and at the end it becomes the function's return
        ' value.
        Dim lResultado As Boolean

        lResultado = True

        ' Reset every output first, so a failed or partial call never returns values from the
        ' previous request.
        strUltimoMensajeError = ""
        ' After a True result, an error number of 0 and an empty message mean this call recorded
        ' no failure. The SOAP fault handlers set a message but leave this number at 0, so callers
        ' must check the Boolean result rather than the number alone.
        iUltimoNumeroError = 0
        ' These response fields keep their reset values whenever the matching part of the response
        ' is absent. For example, a response without datosSolicitarCTG leaves g1lRespuestaCTG at 0
        ' and the three date strings empty.
        g1lRespuestaCTGCartaPorte = 0
        g1lRespuestaCTG = 0
        g1strRespuestaCTGFechaEmision = ""
        g1strRespuestaCTGVigenciaDesde = ""
        g1strRespuestaCTGVigenciaHasta = ""
        g1nRespuestaCTGtarifaReferencia = 0
        g1strRespuestaCTGObservacion = ""
        ' The two item counts are the only reliable sizes for the result arrays. The arrays below
        ' are never shorter than one element, even when the agency returned nothing.
        g1iRespuestaCTGControlItemCantidad = 0
        g1iRespuestaCTGErrorItemCantidad = 0
        ' ReDim(0) leaves one element, not zero.
        ReDim ag1RespuestaCTGControles(0)
        ' Callers should loop up to the error item count, not up to the array's upper bound. After
        ' this reset, both arrays hold one default element even though both counts are 0.
        ReDim ag1RespuestaCTGErrores(0)

        ' Each mode uses its own set of generated proxy types, and these types are not
        ' interchangeable. Each branch therefore builds its own authentication, request, data and
        ' service objects, duplicating the whole sequence.
        If Modo = modoFiscal.Test Then
            ' The authentication object is filled before anything else. If it fails, no service
            ' client is created and no file is written.
            Dim lAuth As New WSAFIPFEC.G4Test.authType
            Try
                ' CLng throws on empty or non-numeric text. That lands here as error 55, before
                ' any request is built.
                lAuth.cuitRepresentado = CLng(Me.g1CTGCuitRepresentado)
                lAuth.token = Me.gtoken
                lAuth.sign = Me.gsign
            Catch ex As Exception
                ' For example, an empty g1CTGCuitRepresentado makes CLng throw. The function then
                ' returns False with error 55 and the exception message, without any network call.
                ' token and sign are copied exactly as held.
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                lResultado = False
            End Try

            ' Only a successful credential step reaches the request. Everything inside shares one
            ' Try, so any exception from here on abandons the remaining steps.
            If lResultado Then

                Try
                    Dim soapSolicitarCTGInicialRequestType As New WSAFIPFEC.G4Test.solicitarCTGInicialRequestType

                    Dim soapCTGService1 As New WSAFIPFEC.G4Test.CTGService_v40
                    ' The endpoint is taken from g4DireccionServicioTestURL on every call. It
                    ' overrides whatever default address the generated client carries.
                    soapCTGService1.Url = Me.g4DireccionServicioTestURL
                    ' A proxy is configured only when a proxy user name is given; otherwise the
                    ' client's default connection settings apply.
                    If Me.ProxyUserName = "" Then
                    Else
                        ' The proxy object comes from proxydatos, which is called only on this
                        ' path.
                        soapCTGService1.Proxy = proxydatos()
                    End If
                    ' The same authentication object built above is attached to the request, so
                    ' the CUIT sent is the value converted there.
                    soapSolicitarCTGInicialRequestType.auth = lAuth

                    Dim soapDatosSolicitarCTGInicialType As New WSAFIPFEC.G4Test.datosSolicitarCTGInicialType

                    ' The Specified flags decide whether the serializer emits these optional
                    ' elements. The values below are still converted even when their flag is off.
                    ' An empty or non-numeric CUIT string therefore still throws and ends as error
                    ' 7.
                    soapDatosSolicitarCTGInicialType.cantHorasSpecified = Not Me.g1CTGCantHorasNO
                    soapDatosSolicitarCTGInicialType.cuitCanjeadorSpecified = Not Me.g1CTGCuitCanjeadorNO
                    soapDatosSolicitarCTGInicialType.cuitTransportistaSpecified = Not Me.g1CTGCuitTrasnportistaNO
                    soapDatosSolicitarCTGInicialType.cuitCorredorSpecified = Not Me.g1CTGCuitCorredorNO

                    ' cantHoras is assigned here whatever its Specified flag says. The flag only
                    ' decides whether the value appears in the serialized request.
                    soapDatosSolicitarCTGInicialType.cantHoras = Me.g1CTGCantHoras
                    soapDatosSolicitarCTGInicialType.codigoCosecha = Me.g1CTGCodigoCosecha
                    ' CInt rounds fractional numeric text to the nearest even integer. For
                    ' example, "2.5" gives 2 and "3.5" gives 4. Non-numeric text throws and ends
                    ' as error 7.
                    soapDatosSolicitarCTGInicialType.codigoEspecie = CInt(Me.g1CTGCodigoEspecie)
                    soapDatosSolicitarCTGInicialType.codigoLocalidadDestino = Me.g1CTGCodigoLocalidadDestino
                    soapDatosSolicitarCTGInicialType.codigoLocalidadOrigen = Me.g1CTGCodigoLocalidadOrigen
                    ' This method sets no Specified flag for destinatario, destino or cartaPorte.
                    ' Their converted values are always part of the request.
                    soapDatosSolicitarCTGInicialType.cuitDestinatario = CLng(Me.g1CTGCuitDestinatario)
                    soapDatosSolicitarCTGInicialType.cuitDestino = CLng(Me.g1CTGCuitDestino)
                    soapDatosSolicitarCTGInicialType.cuitCanjeador = CLng(Me.g1CTGCuitCanjeador)
                    soapDatosSolicitarCTGInicialType.cuitCorredor = CLng(Me.g1CTGCuitCorredor)
                    soapDatosSolicitarCTGInicialType.cuitTransportista = CLng(Me.g1CTGCuitTrasnportista)
                    ' The carta de porte is converted from text, like the CUITs. An empty value
                    ' throws and ends as error 7 before anything is sent.
                    soapDatosSolicitarCTGInicialType.cartaPorte = CLng(Me.g1CTGCartaPorte)
                    soapDatosSolicitarCTGInicialType.patente = Me.g1CTGPatente
                    ' CUInt throws OverflowException for a negative distance. It is reported as
                    ' error 7.
                    soapDatosSolicitarCTGInicialType.kmARecorrer = CUInt(Me.giCTGkmRecorridos)
                    ' CLng also rounds to even. For example, a weight text of "1234.5" is sent as
                    ' 1234, while "1235.5" becomes 1236.
                    soapDatosSolicitarCTGInicialType.pesoNeto = CLng(Me.g1CTGPesoNeto)
                    ' turno and patente are passed through unchanged, with no conversion or check,
                    ' so empty text is sent as it is.
                    soapDatosSolicitarCTGInicialType.turno = Me.g1CTGTurno

                    If Me.g1CTGRemitenteComercialComoProductorNO Then
                        ' When the NO flag is set, the stored value is replaced by Nothing instead
                        ' of being sent.
                        soapDatosSolicitarCTGInicialType.remitenteComercialcomoProductor = Nothing
                    Else
                        ' The stored value is sent only while the matching NO flag is False.
                        soapDatosSolicitarCTGInicialType.remitenteComercialcomoProductor = Me.g1CTGremitenteComercialComoProductor
                    End If

                    If Me.g1CTGRemitenteComercialComoCanjeadorNO Then
                        soapDatosSolicitarCTGInicialType.remitenteComercialComoCanjeador = Nothing
                    Else
                        soapDatosSolicitarCTGInicialType.remitenteComercialComoCanjeador = Me.g1CTGremitenteComercialComoCanjeador
                    End If

                    ' From here on, the request is complete. The optional saved file shows exactly
                    ' the object that is then sent.
                    soapSolicitarCTGInicialRequestType.datosSolicitarCTGInicial = soapDatosSolicitarCTGInicialType

                    ' Saving the request is optional and best-effort. An existing file at that
                    ' path is overwritten. A failure is recorded only in strArchivoXMLError and
                    ' does not stop the request.
                    If Not Me.ArchivoXMLEnviado = "" Then
                        Try
                            ' A new serializer and writer are created on every call that saves the
                            ' request. The target path comes straight from ArchivoXMLEnviado.
                            Dim objetoserializador2 As New XmlSerializer(GetType(WSAFIPFEC.G4Test.solicitarCTGInicialRequestType))
                            Dim objetoswriter2 As New StreamWriter(Me.ArchivoXMLEnviado)
                            objetoserializador2.Serialize(objetoswriter2, soapSolicitarCTGInicialRequestType)
                            objetoswriter2.Close()
                        Catch ex As Exception
                            Me.strArchivoXMLError = ex.Message
                        End Try
                    End If

                    ' A Nothing response ends as error 101. Exit Try skips all parsing, and the
                    ' function still returns through the common tail.
                    Dim soapSolicitarCTGRespuesta As WSAFIPFEC.G4Test.solicitarCTGReturnType = soapCTGService1.solicitarCTGInicial(soapSolicitarCTGInicialRequestType)
                    ' The call above is synchronous. A SOAP fault from the service goes to the
                    ' SoapException handler, and transport failures such as a connection error go
                    ' to the general handler as error 7.
                    If soapSolicitarCTGRespuesta Is Nothing Then
                        lResultado = False
                        iUltimoNumeroError = 101
                        strUltimoMensajeError = "sin respuesta"
                        Exit Try
                    End If
                    ' The response is saved before it is parsed, so the file is written even if a
                    ' later conversion fails.
                    If Not Me.ArchivoXMLRecibido = "" Then
                        Try
                            Dim objetoserializador As New XmlSerializer(GetType(WSAFIPFEC.G4Test.solicitarCTGReturnType))
                            ' The received file is written from the deserialized response object.
                            ' It reflects what the proxy parsed, not the raw bytes returned.
                            Dim objetoswriter As New StreamWriter(Me.ArchivoXMLRecibido)
                            objetoserializador.Serialize(objetoswriter, soapSolicitarCTGRespuesta)
                            objetoswriter.Close()
                        Catch ex As Exception
                            Me.strArchivoXMLError = ex.Message
                        End Try
                    End If

                    ' When datosSolicitarCTGResponse is absent, the carta de porte, CTG, dates,
                    ' rate and control count all stay at their reset values. arrayErrores and
                    ' observacion below are still read, because they sit directly on the response.
                    If soapSolicitarCTGRespuesta.datosSolicitarCTGResponse Is Nothing Then
                    Else
                        ' The carta de porte is converted through its text form into a Long.
                        Me.g1lRespuestaCTGCartaPorte = CLng(soapSolicitarCTGRespuesta.datosSolicitarCTGResponse.cartaPorte.ToString)
                        If soapSolicitarCTGRespuesta.datosSolicitarCTGResponse.datosSolicitarCTG Is Nothing Then
                        Else
                            ' If a conversion here throws, control jumps to the general handler
                            ' and the result is False. Fields already assigned, such as
                            ' g1lRespuestaCTGCartaPorte, keep their new values.
                            Me.g1lRespuestaCTG = CLng(soapSolicitarCTGRespuesta.datosSolicitarCTGResponse.datosSolicitarCTG.ctg.ToString)
                            ' The three dates are stored as the text the proxy returns, with no
                            ' parsing. Their format is whatever the response carries.
                            Me.g1strRespuestaCTGFechaEmision = soapSolicitarCTGRespuesta.datosSolicitarCTGResponse.datosSolicitarCTG.fechaEmision
                            Me.g1strRespuestaCTGVigenciaDesde = soapSolicitarCTGRespuesta.datosSolicitarCTGResponse.datosSolicitarCTG.fechaVigenciaDesde
                            Me.g1strRespuestaCTGVigenciaHasta = soapSolicitarCTGRespuesta.datosSolicitarCTGResponse.datosSolicitarCTG.fechaVigenciaHasta

                            ' When the agency omits the rate, it is stored as 0. A caller cannot
                            ' tell an omitted rate from a zero rate.
                            If soapSolicitarCTGRespuesta.datosSolicitarCTGResponse.datosSolicitarCTG.tarifaReferenciaSpecified Then
                                Me.g1nRespuestaCTGtarifaReferencia = Convert.ToDouble(soapSolicitarCTGRespuesta.datosSolicitarCTGResponse.datosSolicitarCTG.tarifaReferencia)
                            Else
                                Me.g1nRespuestaCTGtarifaReferencia = CDbl(0)
                            End If
                        End If
                        ' Without a controls array, the control count stays 0 from the reset.
                        If soapSolicitarCTGRespuesta.datosSolicitarCTGResponse.arrayControles Is Nothing Then
                        Else
                            ' This count becomes the loop bound below, which indexes
                            ' arrayControles directly.
                            Me.g1iRespuestaCTGControlItemCantidad = soapSolicitarCTGRespuesta.datosSolicitarCTGResponse.arrayControles.Length
                        End If
                    End If
                    ' arrayErrores is read from the response root, so errors are captured even
                    ' when datosSolicitarCTGResponse is absent and no CTG was issued.
                    If soapSolicitarCTGRespuesta.arrayErrores IsNot Nothing Then
                        Me.g1iRespuestaCTGErrorItemCantidad = soapSolicitarCTGRespuesta.arrayErrores.Length
                    End If
                    ' observacion is copied as returned. If the response has none, the empty
                    ' string set at the start is replaced by Nothing.
                    Me.g1strRespuestaCTGObservacion = soapSolicitarCTGRespuesta.observacion

                    ' Resize only when items exist. For example, 3 controls give ReDim(2), which
                    ' holds indices 0 to 2.
                    If (Me.g1iRespuestaCTGControlItemCantidad - 1) >= 0 Then
                        ' ReDim without Preserve throws away the single default element from the
                        ' reset and gives fresh elements. For example, a count of 1 gives
                        ' ReDim(0), which holds one element at index 0.
                        ReDim ag1RespuestaCTGControles(Me.g1iRespuestaCTGControlItemCantidad - 1)
                        For I As Integer = 0 To Me.g1iRespuestaCTGControlItemCantidad - 1
                            ag1RespuestaCTGControles(I).tipo = soapSolicitarCTGRespuesta.datosSolicitarCTGResponse.arrayControles(I).tipo
                            ag1RespuestaCTGControles(I).descripcion = soapSolicitarCTGRespuesta.datosSolicitarCTGResponse.arrayControles(I).descripcion
                        Next
                    End If
                    ' Each error is kept as its description text only.
                    If (Me.g1iRespuestaCTGErrorItemCantidad - 1) >= 0 Then
                        ReDim ag1RespuestaCTGErrores(Me.g1iRespuestaCTGErrorItemCantidad - 1)
                        For I As Integer = 0 To Me.g1iRespuestaCTGErrorItemCantidad - 1
                            ' Each item of arrayErrores is assigned straight to descripcion, so it
                            ' is kept as text with no code or other structure.
                            ag1RespuestaCTGErrores(I).descripcion = soapSolicitarCTGRespuesta.arrayErrores(I)
                        Next
                    End If
                Catch spe As SoapException
                    ' A SOAP fault sets the fault message and code but no error number.
                    ' gstrErrorMensaje and gstrErrorCodigo are not reset at the start, so they
                    ' describe the latest fault, not necessarily this call.
                    lResultado = False
                    ' Code.ToString gives the fault's qualified name as text: the namespace and
                    ' the name joined by a colon when a namespace is present, otherwise the name
                    ' alone.
                    Me.gstrErrorMensaje = spe.Message
                    Me.gstrErrorCodigo = spe.Code.ToString
                    Me.strUltimoMensajeError = spe.Message
                Catch err As Exception
                    ' Every other failure, including conversion errors in the request fields, is
                    ' reported as error 7 with the exception text.
                    Me.strUltimoMensajeError = err.Message
                    ' Error 7 is shared by request conversion failures, transport errors and
                    ' response conversion failures. Only strUltimoMensajeError tells them apart.
                    Me.iUltimoNumeroError = 7

                    lResultado = False
                End Try
            End If
        Else
            ' The production branch mirrors the test branch but uses the production proxy types
            ' and g4DireccionServicioURL.
            Dim lAuth As New WSAFIPFE.g4AFIP.authType
            Try
                lAuth.cuitRepresentado = CLng(Me.g1CTGCuitRepresentado)
                lAuth.token = Me.gtoken
                lAuth.sign = Me.gsign
            Catch ex As Exception
                ' The production credential step keeps the same rule as the test branch. A bad
                ' CUIT text ends as error 55, and no client or file is touched.
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                lResultado = False
            End Try

            ' Both branches write the same output fields and use the same error numbers, so a
            ' caller reads the results the same way in either mode.
            If lResultado Then
                Try
                    Dim soapSolicitarCTGInicialRequestType As New WSAFIPFE.g4AFIP.solicitarCTGInicialRequestType

                    Dim soapCTGService As New WSAFIPFE.g4AFIP.CTGService_v40
                    ' The production endpoint comes from g4DireccionServicioURL, a separate
                    ' setting from the test address, so each mode can point elsewhere.
                    soapCTGService.Url = Me.g4DireccionServicioURL
                    If Me.ProxyUserName = "" Then
                    Else
                        ' The same proxydatos rule applies: a proxy is configured only when
                        ' ProxyUserName is not empty.
                        soapCTGService.Proxy = proxydatos()
                    End If
                    soapSolicitarCTGInicialRequestType.auth = lAuth

                    Dim soapDatosSolicitarCTGInicialType As New WSAFIPFE.g4AFIP.datosSolicitarCTGInicialType

                    soapDatosSolicitarCTGInicialType.cantHorasSpecified = Not Me.g1CTGCantHorasNO
                    soapDatosSolicitarCTGInicialType.cuitCanjeadorSpecified = Not Me.g1CTGCuitCanjeadorNO
                    soapDatosSolicitarCTGInicialType.cuitTransportistaSpecified = Not Me.g1CTGCuitTrasnportistaNO
                    soapDatosSolicitarCTGInicialType.cuitCorredorSpecified = Not Me.g1CTGCuitCorredorNO

                    soapDatosSolicitarCTGInicialType.cantHoras = Me.g1CTGCantHoras
                    soapDatosSolicitarCTGInicialType.codigoCosecha = Me.g1CTGCodigoCosecha
                    soapDatosSolicitarCTGInicialType.codigoEspecie = CInt(Me.g1CTGCodigoEspecie)
                    soapDatosSolicitarCTGInicialType.codigoLocalidadDestino = Me.g1CTGCodigoLocalidadDestino
                    soapDatosSolicitarCTGInicialType.codigoLocalidadOrigen = Me.g1CTGCodigoLocalidadOrigen
                    soapDatosSolicitarCTGInicialType.cuitDestinatario = CLng(Me.g1CTGCuitDestinatario)
                    soapDatosSolicitarCTGInicialType.cuitDestino = CLng(Me.g1CTGCuitDestino)
                    soapDatosSolicitarCTGInicialType.cuitCanjeador = CLng(Me.g1CTGCuitCanjeador)
                    soapDatosSolicitarCTGInicialType.cuitTransportista = CLng(Me.g1CTGCuitTrasnportista)
                    soapDatosSolicitarCTGInicialType.cuitCorredor = CLng(Me.g1CTGCuitCorredor)
                    ' The CUIT and carta de porte conversions match the test branch. Any empty or
                    ' non-numeric value ends as error 7 before sending.
                    soapDatosSolicitarCTGInicialType.cartaPorte = CLng(Me.g1CTGCartaPorte)
                    soapDatosSolicitarCTGInicialType.patente = Me.g1CTGPatente
                    soapDatosSolicitarCTGInicialType.kmARecorrer = CUInt(Me.giCTGkmRecorridos)
                    soapDatosSolicitarCTGInicialType.pesoNeto = CLng(Me.g1CTGPesoNeto)
                    soapDatosSolicitarCTGInicialType.turno = Me.g1CTGTurno
                    ' Only the production request sets the two optional plates.
                    soapDatosSolicitarCTGInicialType.patenteOpcionalUno = Me.g1CTGpatenteopcionaluno
                    ' Both plates are copied without conversion or a Specified flag, so empty text
                    ' is passed along as it is.
                    soapDatosSolicitarCTGInicialType.patenteOpcionalDos = Me.g1ctgpatenteopcionaldos

                    If Me.g1CTGRemitenteComercialComoProductorNO Then
                        soapDatosSolicitarCTGInicialType.remitenteComercialcomoProductor = Nothing
                    Else
                        soapDatosSolicitarCTGInicialType.remitenteComercialcomoProductor = Me.g1CTGremitenteComercialComoProductor
                    End If

                    If Me.g1CTGRemitenteComercialComoCanjeadorNO Then
                        soapDatosSolicitarCTGInicialType.remitenteComercialComoCanjeador = Nothing
                    Else
                        soapDatosSolicitarCTGInicialType.remitenteComercialComoCanjeador = Me.g1CTGremitenteComercialComoCanjeador
                    End If

                    soapSolicitarCTGInicialRequestType.datosSolicitarCTGInicial = soapDatosSolicitarCTGInicialType

                    ' ArchivoXMLEnviado is shared with the test branch, so in either mode the same
                    ' path receives the request that was just built.
                    If Not Me.ArchivoXMLEnviado = "" Then
                        Try
                            Dim objetoserializador2 As New XmlSerializer(GetType(WSAFIPFE.g4AFIP.solicitarCTGInicialRequestType))
                            Dim objetoswriter2 As New StreamWriter(Me.ArchivoXMLEnviado)
                            objetoserializador2.Serialize(objetoswriter2, soapSolicitarCTGInicialRequestType)
                            objetoswriter2.Close()
                        Catch ex As Exception
                            Me.strArchivoXMLError = ex.Message
                        End Try
                    End If

                    Dim soapSolicitarCTGRespuesta As WSAFIPFE.g4AFIP.solicitarCTGReturnType = soapCTGService.solicitarCTGInicial(soapSolicitarCTGInicialRequestType)
                    ' A Nothing response gives the same error 101 and message as in test mode, and
                    ' parsing is skipped through Exit Try.
                    If soapSolicitarCTGRespuesta Is Nothing Then
                        lResultado = False
                        iUltimoNumeroError = 101
                        strUltimoMensajeError = "sin respuesta"
                        Exit Try
                    End If
                    If Not Me.ArchivoXMLRecibido = "" Then
                        Try
                            Dim objetoserializador As New XmlSerializer(GetType(WSAFIPFE.g4AFIP.solicitarCTGReturnType))
                            Dim objetoswriter As New StreamWriter(Me.ArchivoXMLRecibido)
                            objetoserializador.Serialize(objetoswriter, soapSolicitarCTGRespuesta)
                            objetoswriter.Close()
                        Catch ex As Exception
                            Me.strArchivoXMLError = ex.Message
                        End Try
                    End If

                    If soapSolicitarCTGRespuesta.datosSolicitarCTGResponse Is Nothing Then
                    Else
                        ' As in test mode, the carta de porte goes through its text form. A
                        ' failure here still leaves the result False with error 7.
                        Me.g1lRespuestaCTGCartaPorte = CLng(soapSolicitarCTGRespuesta.datosSolicitarCTGResponse.cartaPorte.ToString)
                        If soapSolicitarCTGRespuesta.datosSolicitarCTGResponse.datosSolicitarCTG Is Nothing Then
                        Else
                            Me.g1lRespuestaCTG = CLng(soapSolicitarCTGRespuesta.datosSolicitarCTGResponse.datosSolicitarCTG.ctg.ToString)
                            Me.g1strRespuestaCTGFechaEmision = soapSolicitarCTGRespuesta.datosSolicitarCTGResponse.datosSolicitarCTG.fechaEmision
                            Me.g1strRespuestaCTGVigenciaDesde = soapSolicitarCTGRespuesta.datosSolicitarCTGResponse.datosSolicitarCTG.fechaVigenciaDesde
                            Me.g1strRespuestaCTGVigenciaHasta = soapSolicitarCTGRespuesta.datosSolicitarCTGResponse.datosSolicitarCTG.fechaVigenciaHasta

                            If soapSolicitarCTGRespuesta.datosSolicitarCTGResponse.datosSolicitarCTG.tarifaReferenciaSpecified Then
                                Me.g1nRespuestaCTGtarifaReferencia = Convert.ToDouble(soapSolicitarCTGRespuesta.datosSolicitarCTGResponse.datosSolicitarCTG.tarifaReferencia)
                            Else
                                Me.g1nRespuestaCTGtarifaReferencia = CDbl(0)
                            End If
                        End If
                        If soapSolicitarCTGRespuesta.datosSolicitarCTGResponse.arrayControles Is Nothing Then
                        Else
                            Me.g1iRespuestaCTGControlItemCantidad = soapSolicitarCTGRespuesta.datosSolicitarCTGResponse.arrayControles.Length
                        End If
                    End If
                    ' Errors are counted even when datosSolicitarCTGResponse was absent, matching
                    ' the test branch.
                    If soapSolicitarCTGRespuesta.arrayErrores IsNot Nothing Then
                        Me.g1iRespuestaCTGErrorItemCantidad = soapSolicitarCTGRespuesta.arrayErrores.Length
                    End If
                    Me.g1strRespuestaCTGObservacion = soapSolicitarCTGRespuesta.observacion

                    ' The resize-and-copy rule is the same as in test mode. A count of 0 leaves
                    ' the one-element array from the reset.
                    If (Me.g1iRespuestaCTGControlItemCantidad - 1) >= 0 Then
                        ReDim ag1RespuestaCTGControles(Me.g1iRespuestaCTGControlItemCantidad - 1)
                        For I As Integer = 0 To Me.g1iRespuestaCTGControlItemCantidad - 1
                            ag1RespuestaCTGControles(I).tipo = soapSolicitarCTGRespuesta.datosSolicitarCTGResponse.arrayControles(I).tipo
                            ag1RespuestaCTGControles(I).descripcion = soapSolicitarCTGRespuesta.datosSolicitarCTGResponse.arrayControles(I).descripcion
                        Next
                    End If
                    If (Me.g1iRespuestaCTGErrorItemCantidad - 1) >= 0 Then
                        ' Each error description is placed at the same index it had in
                        ' arrayErrores.
                        ReDim ag1RespuestaCTGErrores(Me.g1iRespuestaCTGErrorItemCantidad - 1)
                        For I As Integer = 0 To Me.g1iRespuestaCTGErrorItemCantidad - 1
                            ag1RespuestaCTGErrores(I).descripcion = soapSolicitarCTGRespuesta.arrayErrores(I)
                        Next
                    End If
                Catch spe As SoapException
                    ' As in the test branch, a SOAP fault leaves iUltimoNumeroError at 0.
                    lResultado = False
                    ' gstrErrorMensaje and gstrErrorCodigo are written only here and in the test
                    ' fault handler. Any other failure leaves them holding an earlier fault.
                    Me.gstrErrorMensaje = spe.Message
                    Me.gstrErrorCodigo = spe.Code.ToString
                    Me.strUltimoMensajeError = spe.Message
                Catch err As Exception
                    Me.strUltimoMensajeError = err.Message
                    ' A production failure gives the same error 7 as the test branch.
                    Me.iUltimoNumeroError = 7

                    lResultado = False
                End Try
            End If
        End If
        ' Cleared after every call, whether it succeeded or failed.
        Me.g1ccNoEspecificar = Nothing
        ' Assigning to the function name sets the return value. No Return or Exit Function occurs
        ' earlier, so the clearing of g1ccNoEspecificar above runs on every path, including early
        ' failures.
        g4SolicitarCTGInicial = lResultado
    End Function

End Class
