' Calls two CTG web service operations and copies each reply into the Factura class's shared
' g1-prefixed response fields and arrays. Each method first clears those fields and the error
' state. It then picks the test or production proxy types according to Modo, fills an authType
' from gtoken, gsign and g1CTGCuitRepresentado, and adds request data taken from the g1CTG input
' fields, so these must be set before the call. The request and the reply can optionally be
' written as XML files. Errors are reported through strUltimoMensajeError and iUltimoNumeroError,
' and SOAP faults also through gstrErrorMensaje and gstrErrorCodigo. g1ConfirmarArribo first
' checks g1Version and may hand the whole job to another method.
Option Strict Off
Option Explicit On

Imports System.Web.Services.Protocols
Imports System.Security.Cryptography.X509Certificates
Imports System.IO
Imports System.Xml.Serialization
Imports WSAFIPFEC

Partial Public Class Factura

    ''' <summary>
    ''' Calls solicitarCTGDatoPendiente on the CTGService_v40 proxy with the carta de porte, patente
    ''' and turno, plus cantHoras and cuitTransportista when they are enabled. The returned CTG
    ''' number, dates, reference fare, observation, controls and errors go into the shared response
    ''' fields. It returns True when the service answered without an exception. A True result can
    ''' still carry entries in ag1RespuestaCTGErrores, so callers also need to check
    ''' g1iRespuestaCTGErrorItemCantidad.
    ''' </summary>
    Friend Function g4SolicitarCTGDatoPendiente() As Boolean

        ' The function name doubles as the result variable. It starts True, each failure path sets
        ' it False, and later steps test it to decide whether to go on.
        g4SolicitarCTGDatoPendiente = True

        ' Cleared first so that an error text or number left by an earlier call is not reported
        ' for this one.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0

        ' Every response field is reset before the call, so after a failure or a partial reply
        ' callers read 0 or empty values rather than the previous call's results.
        g1lRespuestaCTGCartaPorte = 0
        g1lRespuestaCTG = 0
        g1strRespuestaCTGFechaEmision = ""
        g1strRespuestaCTGVigenciaDesde = ""
        g1strRespuestaCTGVigenciaHasta = ""
        g1nRespuestaCTGtarifaReferencia = 0
        g1strRespuestaCTGObservacion = ""
        g1iRespuestaCTGControlItemCantidad = 0
        g1iRespuestaCTGErrorItemCantidad = 0
        ' ReDim to index 0 leaves a one-element array, not an empty one. The item counts, not the
        ' array lengths, tell how many entries are real.
        ReDim ag1RespuestaCTGControles(0)
        ReDim ag1RespuestaCTGErrores(0)

        ' Both branches run the same steps over different generated proxy types and URLs, so a
        ' change made in one branch has to be repeated in the other.
        If Modo = modoFiscal.Test Then

            Dim g4oAuthTest As New G4Test.authType
            Dim j, nE As Integer

            ' Error 55 marks a failure while filling the credentials. The result then becomes
            ' False and the request is never sent.
            Try
                g4oAuthTest.cuitRepresentado = g1CTGCuitRepresentado
                g4oAuthTest.token = gtoken
                g4oAuthTest.sign = gsign
            Catch exc As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = exc.Message
                g4SolicitarCTGDatoPendiente = False
            End Try

            If g4SolicitarCTGDatoPendiente Then

                Try

                    Dim g4oSolicitarCTGDatoPendienteRequestTypeTest As New G4Test.solicitarCTGDatoPendienteRequestType
                    Dim g4oWSSolicitarCTGDatoPendienteTest As New G4Test.CTGService_v40

                    g4oWSSolicitarCTGDatoPendienteTest.Url = g4DireccionServicioTestURL
                    ' A proxy is attached only when ProxyUserName is non-empty. Otherwise the
                    ' service object's Proxy property is left as created.
                    If ProxyUserName = "" Then
                    Else
                        g4oWSSolicitarCTGDatoPendienteTest.Proxy = proxydatos()
                    End If

                    g4oSolicitarCTGDatoPendienteRequestTypeTest.auth = g4oAuthTest

                    Dim g4oDatosSolicitarCTGDatoPendientesTypeTest As New G4Test.datosSolicitarCTGDatoPendienteType
                    ' XmlSerializer writes an optional value only when its Specified flag is True.
                    ' Setting g1CTGCantHorasNO to True therefore drops cantHoras from the request,
                    ' even though cantHoras is still assigned below. For example,
                    ' g1CTGCuitTrasnportistaNO = False gives cuitTransportistaSpecified = True, so
                    ' the CUIT is sent.
                    g4oDatosSolicitarCTGDatoPendientesTypeTest.cantHorasSpecified = Not g1CTGCantHorasNO
                    g4oDatosSolicitarCTGDatoPendientesTypeTest.cuitTransportistaSpecified = Not g1CTGCuitTrasnportistaNO

                    g4oDatosSolicitarCTGDatoPendientesTypeTest.cantHoras = g1CTGCantHoras
                    g4oDatosSolicitarCTGDatoPendientesTypeTest.cuitTransportista = g1CTGCuitTrasnportista
                    g4oDatosSolicitarCTGDatoPendientesTypeTest.cartaPorte = g1CTGCartaPorte
                    g4oDatosSolicitarCTGDatoPendientesTypeTest.patente = g1CTGPatente
                    g4oDatosSolicitarCTGDatoPendientesTypeTest.turno = g1CTGTurno

                    g4oSolicitarCTGDatoPendienteRequestTypeTest.datosSolicitarCTGDatoPendiente = g4oDatosSolicitarCTGDatoPendientesTypeTest

                    ' The request is written before the call, so the file exists even if the call
                    ' then fails. StreamWriter overwrites any earlier file at that path. A write
                    ' failure only sets strArchivoXMLError and does not change the result.
                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim xmlSerializerRequestTest As New XmlSerializer(GetType(G4Test.solicitarCTGDatoPendienteRequestType))
                            Dim objStreamWriterRequestTest As New StreamWriter(ArchivoXMLEnviado)

                            xmlSerializerRequestTest.Serialize(objStreamWriterRequestTest, g4oSolicitarCTGDatoPendienteRequestTypeTest)

                            objStreamWriterRequestTest.Close()

                        Catch saRequestTest As Exception
                            strArchivoXMLError = saRequestTest.Message
                        End Try
                    End If

                    ' A blocking SOAP call. SOAP faults and transport errors arrive as exceptions
                    ' and are handled by the Catch blocks at the end of this Try.
                    Dim g4oSolicitarCTGReturnTypeTest As G4Test.solicitarCTGReturnType = g4oWSSolicitarCTGDatoPendienteTest.solicitarCTGDatoPendiente(g4oSolicitarCTGDatoPendienteRequestTypeTest)

                    ' A Nothing reply is error 101. The jump skips response logging and field
                    ' copying, so only the cleanup at ExitWithReturnValue runs.
                    If g4oSolicitarCTGReturnTypeTest Is Nothing Then
                        g4SolicitarCTGDatoPendiente = False
                        iUltimoNumeroError = 101
                        strUltimoMensajeError = "sin respuesta"
                        GoTo ExitWithReturnValue
                    End If

                    ' The response file is written only after the Nothing check, so no file is
                    ' produced when there was no reply.
                    If ArchivoXMLRecibido <> "" Then
                        Try
                            Dim xmlSerializerResponseTest As New XmlSerializer(GetType(G4Test.solicitarCTGReturnType))
                            Dim objStreamWriterResponseTest As New StreamWriter(ArchivoXMLRecibido)

                            xmlSerializerResponseTest.Serialize(objStreamWriterResponseTest, g4oSolicitarCTGReturnTypeTest)

                            objStreamWriterResponseTest.Close()

                        Catch saResponseTest As Exception
                            strArchivoXMLError = saResponseTest.Message
                        End Try
                    End If

                    If g4oSolicitarCTGReturnTypeTest.datosSolicitarCTGResponse Is Nothing Then
                    Else
                        ' The value is converted through its string form. For example, a
                        ' cartaPorte of 20123456 becomes the text "20123456" and then the Long
                        ' 20123456. Text that CLng cannot convert throws and ends up as error 7.
                        g1lRespuestaCTGCartaPorte = CLng(g4oSolicitarCTGReturnTypeTest.datosSolicitarCTGResponse.cartaPorte.ToString)
                        ' When only the outer block came back, the carta de porte is kept, while
                        ' the CTG number, dates and fare stay at their reset values.
                        If g4oSolicitarCTGReturnTypeTest.datosSolicitarCTGResponse.datosSolicitarCTG Is Nothing Then
                        Else
                            g1lRespuestaCTG = CLng(g4oSolicitarCTGReturnTypeTest.datosSolicitarCTGResponse.datosSolicitarCTG.ctg.ToString)
                            g1strRespuestaCTGFechaEmision = g4oSolicitarCTGReturnTypeTest.datosSolicitarCTGResponse.datosSolicitarCTG.fechaEmision
                            g1strRespuestaCTGVigenciaDesde = g4oSolicitarCTGReturnTypeTest.datosSolicitarCTGResponse.datosSolicitarCTG.fechaVigenciaDesde
                            g1strRespuestaCTGVigenciaHasta = g4oSolicitarCTGReturnTypeTest.datosSolicitarCTGResponse.datosSolicitarCTG.fechaVigenciaHasta
                            ' tarifaReferencia is copied only when the service marks it as
                            ' specified; otherwise the field keeps the 0 from the reset.
                            If g4oSolicitarCTGReturnTypeTest.datosSolicitarCTGResponse.datosSolicitarCTG.tarifaReferenciaSpecified Then
                                g1nRespuestaCTGtarifaReferencia = Convert.ToDouble(g4oSolicitarCTGReturnTypeTest.datosSolicitarCTGResponse.datosSolicitarCTG.tarifaReferencia)
                            End If
                        End If

                        ' The control count is set only when both datosSolicitarCTGResponse and
                        ' arrayControles exist. A nonzero count therefore guarantees that the copy
                        ' loop below can index arrayControles.
                        If g4oSolicitarCTGReturnTypeTest.datosSolicitarCTGResponse.arrayControles Is Nothing Then
                        Else
                            g1iRespuestaCTGControlItemCantidad = g4oSolicitarCTGReturnTypeTest.datosSolicitarCTGResponse.arrayControles.Length
                        End If

                    End If

                    ' Errors sit at the top level of the reply, outside datosSolicitarCTGResponse,
                    ' so they are counted even when no data block came back.
                    If g4oSolicitarCTGReturnTypeTest.arrayErrores IsNot Nothing Then g1iRespuestaCTGErrorItemCantidad = g4oSolicitarCTGReturnTypeTest.arrayErrores.Length
                    ' Copied without a check. If the reply has no observacion, the field takes the
                    ' proxy's value, possibly Nothing, instead of the empty string set by the
                    ' reset.
                    g1strRespuestaCTGObservacion = g4oSolicitarCTGReturnTypeTest.observacion

                    ' Worked example: 3 controls give nE = 2, ReDim creates indices 0 to 2, and
                    ' the loop fills all three. With 0 controls nE is -1, and the one-element
                    ' array from the reset stays as it is.
                    nE = g1iRespuestaCTGControlItemCantidad - 1
                    If nE >= 0 Then
                        ReDim ag1RespuestaCTGControles(nE)
                        For j = 0 To g1iRespuestaCTGControlItemCantidad - 1
                            ag1RespuestaCTGControles(j).tipo = g4oSolicitarCTGReturnTypeTest.datosSolicitarCTGResponse.arrayControles(j).tipo
                            ag1RespuestaCTGControles(j).descripcion = g4oSolicitarCTGReturnTypeTest.datosSolicitarCTGResponse.arrayControles(j).descripcion
                        Next
                    End If

                    nE = g1iRespuestaCTGErrorItemCantidad - 1
                    If nE >= 0 Then
                        ReDim ag1RespuestaCTGErrores(nE)
                        For j = 0 To g1iRespuestaCTGErrorItemCantidad - 1
                            ' Each error arrives as a plain string, so only descripcion is filled.
                            ag1RespuestaCTGErrores(j).descripcion = g4oSolicitarCTGReturnTypeTest.arrayErrores(j)
                        Next
                    End If

                Catch xcpt As System.Web.Services.Protocols.SoapException
                    ' A SOAP fault keeps its message and fault code in gstrErrorMensaje and
                    ' gstrErrorCodigo. iUltimoNumeroError is not set here, so it keeps the 0 from
                    ' the reset.
                    g4SolicitarCTGDatoPendiente = False
                    gstrErrorMensaje = xcpt.Message
                    gstrErrorCodigo = xcpt.Code.ToString
                    strUltimoMensajeError = xcpt.Message

                Catch exc As Exception
                    ' Any other exception, including a failed CLng conversion of a reply value,
                    ' becomes error 7 with the exception's message.
                    strUltimoMensajeError = exc.Message
                    iUltimoNumeroError = 7
                    g4SolicitarCTGDatoPendiente = False
                End Try

            End If

        Else

            ' Production branch. It uses the g4AFIP types and g4DireccionServicioURL instead of
            ' the G4Test ones and follows the test branch step for step.
            Dim g4oAuth As New g4AFIP.authType
            Dim j, nE As Integer

            Try
                g4oAuth.cuitRepresentado = g1CTGCuitRepresentado
                g4oAuth.token = gtoken
                g4oAuth.sign = gsign
            Catch exc As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = exc.Message
                g4SolicitarCTGDatoPendiente = False
            End Try

            If g4SolicitarCTGDatoPendiente Then

                Try

                    Dim g4oSolicitarCTGDatoPendienteRequestType As New g4AFIP.solicitarCTGDatoPendienteRequestType
                    Dim g4oWSSolicitarCTGDatoPendiente As New g4AFIP.CTGService_v40

                    g4oWSSolicitarCTGDatoPendiente.Url = g4DireccionServicioURL
                    If ProxyUserName = "" Then
                    Else
                        g4oWSSolicitarCTGDatoPendiente.Proxy = proxydatos()
                    End If

                    g4oSolicitarCTGDatoPendienteRequestType.auth = g4oAuth

                    Dim g4oDatosSolicitarCTGDatoPendientesType As New g4AFIP.datosSolicitarCTGDatoPendienteType
                    ' As in the test branch, a True ...NO flag keeps the matching value out of the
                    ' serialized request.
                    g4oDatosSolicitarCTGDatoPendientesType.cantHorasSpecified = Not g1CTGCantHorasNO
                    g4oDatosSolicitarCTGDatoPendientesType.cuitTransportistaSpecified = Not g1CTGCuitTrasnportistaNO

                    g4oDatosSolicitarCTGDatoPendientesType.cantHoras = g1CTGCantHoras
                    g4oDatosSolicitarCTGDatoPendientesType.cuitTransportista = g1CTGCuitTrasnportista
                    g4oDatosSolicitarCTGDatoPendientesType.cartaPorte = g1CTGCartaPorte
                    g4oDatosSolicitarCTGDatoPendientesType.patente = g1CTGPatente
                    g4oDatosSolicitarCTGDatoPendientesType.turno = g1CTGTurno

                    g4oSolicitarCTGDatoPendienteRequestType.datosSolicitarCTGDatoPendiente = g4oDatosSolicitarCTGDatoPendientesType

                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim xmlSerializerRequest As New XmlSerializer(GetType(g4AFIP.solicitarCTGDatoPendienteRequestType))
                            Dim objStreamWriterRequest As New StreamWriter(ArchivoXMLEnviado)

                            xmlSerializerRequest.Serialize(objStreamWriterRequest, g4oSolicitarCTGDatoPendienteRequestType)

                            objStreamWriterRequest.Close()

                        Catch saRequest As Exception
                            strArchivoXMLError = saRequest.Message
                        End Try
                    End If

                    ' Same call against the production endpoint. Faults and errors are handled by
                    ' the Catch blocks of this Try.
                    Dim g4oSolicitarCTGReturnType As g4AFIP.solicitarCTGReturnType = g4oWSSolicitarCTGDatoPendiente.solicitarCTGDatoPendiente(g4oSolicitarCTGDatoPendienteRequestType)

                    ' No reply gives error 101 and skips straight to the shared cleanup.
                    If g4oSolicitarCTGReturnType Is Nothing Then
                        g4SolicitarCTGDatoPendiente = False
                        iUltimoNumeroError = 101
                        strUltimoMensajeError = "sin respuesta"
                        GoTo ExitWithReturnValue
                    End If

                    If ArchivoXMLRecibido <> "" Then
                        Try
                            Dim xmlSerializerResponse As New XmlSerializer(GetType(g4AFIP.solicitarCTGReturnType))
                            Dim objStreamWriterResponse As New StreamWriter(ArchivoXMLRecibido)

                            xmlSerializerResponse.Serialize(objStreamWriterResponse, g4oSolicitarCTGReturnType)

                            objStreamWriterResponse.Close()

                        Catch saResponse As Exception
                            strArchivoXMLError = saResponse.Message
                        End Try
                    End If

                    If g4oSolicitarCTGReturnType.datosSolicitarCTGResponse Is Nothing Then
                    Else
                        ' Uses the same string-to-Long conversion as the test branch, so a value
                        ' CLng cannot read ends as error 7.
                        g1lRespuestaCTGCartaPorte = CLng(g4oSolicitarCTGReturnType.datosSolicitarCTGResponse.cartaPorte.ToString)
                        If g4oSolicitarCTGReturnType.datosSolicitarCTGResponse.datosSolicitarCTG Is Nothing Then
                        Else
                            g1lRespuestaCTG = CLng(g4oSolicitarCTGReturnType.datosSolicitarCTGResponse.datosSolicitarCTG.ctg.ToString)
                            g1strRespuestaCTGFechaEmision = g4oSolicitarCTGReturnType.datosSolicitarCTGResponse.datosSolicitarCTG.fechaEmision
                            g1strRespuestaCTGVigenciaDesde = g4oSolicitarCTGReturnType.datosSolicitarCTGResponse.datosSolicitarCTG.fechaVigenciaDesde
                            g1strRespuestaCTGVigenciaHasta = g4oSolicitarCTGReturnType.datosSolicitarCTGResponse.datosSolicitarCTG.fechaVigenciaHasta
                            If g4oSolicitarCTGReturnType.datosSolicitarCTGResponse.datosSolicitarCTG.tarifaReferenciaSpecified Then
                                g1nRespuestaCTGtarifaReferencia = Convert.ToDouble(g4oSolicitarCTGReturnType.datosSolicitarCTGResponse.datosSolicitarCTG.tarifaReferencia)
                            End If
                        End If

                        If g4oSolicitarCTGReturnType.datosSolicitarCTGResponse.arrayControles Is Nothing Then
                        Else
                            g1iRespuestaCTGControlItemCantidad = g4oSolicitarCTGReturnType.datosSolicitarCTGResponse.arrayControles.Length
                        End If

                    End If

                    ' Counted from the top-level arrayErrores, independent of whether
                    ' datosSolicitarCTGResponse came back.
                    If g4oSolicitarCTGReturnType.arrayErrores IsNot Nothing Then g1iRespuestaCTGErrorItemCantidad = g4oSolicitarCTGReturnType.arrayErrores.Length
                    g1strRespuestaCTGObservacion = g4oSolicitarCTGReturnType.observacion

                    ' Arrays are resized only for a positive count. With none, the one-element
                    ' arrays from the reset remain, and the counts stay 0.
                    nE = g1iRespuestaCTGControlItemCantidad - 1
                    If nE >= 0 Then
                        ReDim ag1RespuestaCTGControles(nE)
                        For j = 0 To g1iRespuestaCTGControlItemCantidad - 1
                            ag1RespuestaCTGControles(j).tipo = g4oSolicitarCTGReturnType.datosSolicitarCTGResponse.arrayControles(j).tipo
                            ag1RespuestaCTGControles(j).descripcion = g4oSolicitarCTGReturnType.datosSolicitarCTGResponse.arrayControles(j).descripcion
                        Next
                    End If

                    nE = g1iRespuestaCTGErrorItemCantidad - 1
                    If nE >= 0 Then
                        ReDim ag1RespuestaCTGErrores(nE)
                        For j = 0 To g1iRespuestaCTGErrorItemCantidad - 1
                            ag1RespuestaCTGErrores(j).descripcion = g4oSolicitarCTGReturnType.arrayErrores(j)
                        Next
                    End If

                Catch xcpt As System.Web.Services.Protocols.SoapException
                    ' A SOAP fault records its message and code, and leaves iUltimoNumeroError at
                    ' 0.
                    g4SolicitarCTGDatoPendiente = False
                    gstrErrorMensaje = xcpt.Message
                    gstrErrorCodigo = xcpt.Code.ToString
                    strUltimoMensajeError = xcpt.Message

                Catch exc As Exception
                    ' Error 7 covers any other exception raised while building, sending or reading
                    ' the production request.
                    strUltimoMensajeError = exc.Message
                    iUltimoNumeroError = 7
                    g4SolicitarCTGDatoPendiente = False
                End Try

            End If
        End If

' Reached both through the GoTo on a Nothing reply and through normal fall-through, so
' g1ccNoEspecificar is set to Nothing on every exit of this function.
ExitWithReturnValue:
        g1ccNoEspecificar = Nothing
    End Function

    ''' <summary>
    ''' Confirms the arrival of a CTG. For g1Version 1 it returns g2ConfirmarArribo's result and for
    ''' 4 g4ConfirmarArribo's, without touching any state in this method. Any other version runs the
    ''' CTGService_v11 call below, sending carta de porte, CTG, transportista CUIT, kilos and an
    ''' optional establecimiento. It copies back carta de porte, operation code, CTG, date-time and
    ''' errors.
    ''' </summary>
    Public Function g1ConfirmarArribo() As Boolean
        If g1Version = 1 Then
            Return g2ConfirmarArribo()
        ElseIf g1Version = 4 Then
            Return g4ConfirmarArribo()
        End If
        ' Reached only for versions other than 1 and 4. From here the flow mirrors
        ' g4SolicitarCTGDatoPendiente, using this service's request and reply types.
        g1ConfirmarArribo = True

        strUltimoMensajeError = ""
        iUltimoNumeroError = 0

        ' Resets the fields this reply fills plus the CTG dates and the control count.
        ' g1nRespuestaCTGtarifaReferencia and g1strRespuestaCTGObservacion are not touched and
        ' keep whatever an earlier call left in them.
        g1lRespuestaCTGCartaPorte = 0
        g1lRespuestaCTGCodigoOperacion = 0
        g1strRespuestaCTGFecha = ""
        g1lRespuestaCTG = 0
        g1strRespuestaCTGFechaEmision = ""
        g1strRespuestaCTGVigenciaDesde = ""
        g1strRespuestaCTGVigenciaHasta = ""
        g1iRespuestaCTGControlItemCantidad = 0
        g1iRespuestaCTGErrorItemCantidad = 0
        ReDim ag1RespuestaCTGControles(0)
        ReDim ag1RespuestaCTGErrores(0)

        If Modo = modoFiscal.Test Then

            ' Test branch: g1AFIPTest types and g1DireccionServicioTestURL. Any failure while
            ' filling the credentials is error 55, and the request is not sent.
            Dim g1oAuthTest As New g1AFIPTest.authType
            Dim j, nE As Integer

            Try
                g1oAuthTest.cuitRepresentado = g1CTGCuitRepresentado
                g1oAuthTest.token = gtoken
                g1oAuthTest.sign = gsign
            Catch exc As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = exc.Message
                g1ConfirmarArribo = False
            End Try

            If g1ConfirmarArribo Then

                Try

                    Dim g1oConfirmarArriboRequestTypeTest As New g1AFIPTest.confirmarArriboRequestType
                    Dim g1oDatosConfirmarArriboTypeTest As New g1AFIPTest.datosConfirmarArriboType
                    Dim g1oWSConfirmarArriboTest As New g1AFIPTest.CTGService_v11

                    ' As before, a proxy is attached only when ProxyUserName is non-empty.
                    g1oWSConfirmarArriboTest.Url = g1DireccionServicioTestURL
                    If ProxyUserName = "" Then
                    Else
                        g1oWSConfirmarArriboTest.Proxy = proxydatos()
                    End If

                    g1oConfirmarArriboRequestTypeTest.auth = g1oAuthTest

                    ' Only establecimiento has a Specified switch in this request. With
                    ' g1CTGEstablecimientoNO True, it is left out of the XML while still being
                    ' assigned below. The other four values have no such switch.
                    g1oDatosConfirmarArriboTypeTest.establecimientoSpecified = Not g1CTGEstablecimientoNO

                    g1oDatosConfirmarArriboTypeTest.cantKilosCartaPorte = g1CTGCantKilosCartaPore
                    g1oDatosConfirmarArriboTypeTest.cartaPorte = g1CTGCartaPorte
                    g1oDatosConfirmarArriboTypeTest.ctg = g1CTG
                    g1oDatosConfirmarArriboTypeTest.cuitTransportista = g1CTGCuitTrasnportista
                    g1oDatosConfirmarArriboTypeTest.establecimiento = g1CTGEstablecimiento

                    g1oConfirmarArriboRequestTypeTest.datosConfirmarArribo = g1oDatosConfirmarArriboTypeTest

                    ' The request file is written before the call. Write errors go only to
                    ' strArchivoXMLError.
                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim xmlSerializerRequestTest As New XmlSerializer(GetType(g1AFIPTest.confirmarArriboRequestType))
                            Dim objStreamWriterRequestTest As New StreamWriter(ArchivoXMLEnviado)

                            xmlSerializerRequestTest.Serialize(objStreamWriterRequestTest, g1oConfirmarArriboRequestTypeTest)

                            objStreamWriterRequestTest.Close()

                        Catch saRequestTest As Exception
                            strArchivoXMLError = saRequestTest.Message
                        End Try
                    End If

                    ' The reply type is operacionCTGReturnType, which carries datosResponse and
                    ' arrayErrores but no controls. The control count therefore stays 0 for this
                    ' operation.
                    Dim g1oCTGReturnTypeTest As g1AFIPTest.operacionCTGReturnType = g1oWSConfirmarArriboTest.confirmarArribo(g1oConfirmarArriboRequestTypeTest)

                    ' A Nothing reply is error 101, and the jump skips logging and copying.
                    If g1oCTGReturnTypeTest Is Nothing Then
                        g1ConfirmarArribo = False
                        iUltimoNumeroError = 101
                        strUltimoMensajeError = "sin respuesta"
                        GoTo ExitWithReturnValue
                    End If


                    If ArchivoXMLRecibido <> "" Then
                        Try
                            Dim xmlSerializerResponseTest As New XmlSerializer(GetType(g1AFIPTest.operacionCTGReturnType))
                            Dim objStreamWriterResponseTest As New StreamWriter(ArchivoXMLRecibido)

                            xmlSerializerResponseTest.Serialize(objStreamWriterResponseTest, g1oCTGReturnTypeTest)

                            objStreamWriterResponseTest.Close()

                        Catch saResponseTest As Exception
                            strArchivoXMLError = saResponseTest.Message
                        End Try
                    End If

                    ' The four values are copied only when datosResponse exists. The three numbers
                    ' pass through their string form into Long, so an unconvertible value throws
                    ' and becomes error 7.
                    If g1oCTGReturnTypeTest.datosResponse Is Nothing Then
                    Else
                        g1lRespuestaCTGCartaPorte = CLng(g1oCTGReturnTypeTest.datosResponse.cartaPorte.ToString)
                        g1lRespuestaCTGCodigoOperacion = CLng(g1oCTGReturnTypeTest.datosResponse.codigoOperacion.ToString)
                        g1lRespuestaCTG = CLng(g1oCTGReturnTypeTest.datosResponse.ctg.ToString)
                        g1strRespuestaCTGFecha = g1oCTGReturnTypeTest.datosResponse.fechaHora
                    End If

                    ' Errors are read from the top level of the reply, even when datosResponse is
                    ' Nothing.
                    If g1oCTGReturnTypeTest.arrayErrores IsNot Nothing Then g1iRespuestaCTGErrorItemCantidad = g1oCTGReturnTypeTest.arrayErrores.Length

                    ' For example, two errors give nE = 1, so the array holds indices 0 and 1.
                    ' With none, the one-element array from the reset remains while the count
                    ' stays 0.
                    nE = g1iRespuestaCTGErrorItemCantidad - 1
                    If nE >= 0 Then
                        ReDim ag1RespuestaCTGErrores(nE)
                        For j = 0 To g1iRespuestaCTGErrorItemCantidad - 1
                            ag1RespuestaCTGErrores(j).descripcion = g1oCTGReturnTypeTest.arrayErrores(j)
                        Next
                    End If

                Catch xcpt As System.Web.Services.Protocols.SoapException
                    ' The SOAP fault message and code are stored; iUltimoNumeroError keeps the 0
                    ' from the reset.
                    g1ConfirmarArribo = False
                    gstrErrorMensaje = xcpt.Message
                    gstrErrorCodigo = xcpt.Code.ToString
                    strUltimoMensajeError = xcpt.Message

                Catch exc As Exception
                    ' Any other exception is error 7 with its message, and the result is False.
                    strUltimoMensajeError = exc.Message
                    iUltimoNumeroError = 7
                    g1ConfirmarArribo = False
                End Try

            End If

        Else

            ' Production branch: g1AFIP types and g1DireccionServicioURL. The flow matches the
            ' test branch above step for step.
            Dim g1oAuth As New g1AFIP.authType
            Dim j, nE As Integer

            Try
                g1oAuth.cuitRepresentado = g1CTGCuitRepresentado
                g1oAuth.token = gtoken
                g1oAuth.sign = gsign
            Catch exc As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = exc.Message
                g1ConfirmarArribo = False
            End Try

            If g1ConfirmarArribo Then

                Try

                    Dim g1oConfirmarArriboRequestType As New g1AFIP.confirmarArriboRequestType
                    Dim g1oDatosConfirmarArriboType As New g1AFIP.datosConfirmarArriboType
                    Dim g1oWSConfirmarArribo As New g1AFIP.CTGService_v11

                    ' The endpoint comes from g1DireccionServicioURL, and a proxy is set only when
                    ' ProxyUserName is non-empty.
                    g1oWSConfirmarArribo.Url = g1DireccionServicioURL
                    If ProxyUserName = "" Then
                    Else
                        g1oWSConfirmarArribo.Proxy = proxydatos()
                    End If

                    g1oConfirmarArriboRequestType.auth = g1oAuth

                    ' A True g1CTGEstablecimientoNO keeps establecimiento out of the serialized
                    ' request.
                    g1oDatosConfirmarArriboType.establecimientoSpecified = Not g1CTGEstablecimientoNO

                    g1oDatosConfirmarArriboType.cantKilosCartaPorte = g1CTGCantKilosCartaPore
                    g1oDatosConfirmarArriboType.cartaPorte = g1CTGCartaPorte
                    g1oDatosConfirmarArriboType.ctg = g1CTG
                    g1oDatosConfirmarArriboType.cuitTransportista = g1CTGCuitTrasnportista
                    g1oDatosConfirmarArriboType.establecimiento = g1CTGEstablecimiento

                    g1oConfirmarArriboRequestType.datosConfirmarArribo = g1oDatosConfirmarArriboType

                    ' The request is logged before the call, and overwrites any file at
                    ' ArchivoXMLEnviado. A logging failure does not change the result.
                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim xmlSerializerRequest As New XmlSerializer(GetType(g1AFIP.confirmarArriboRequestType))
                            Dim objStreamWriterRequest As New StreamWriter(ArchivoXMLEnviado)

                            xmlSerializerRequest.Serialize(objStreamWriterRequest, g1oConfirmarArriboRequestType)

                            objStreamWriterRequest.Close()

                        Catch saRequest As Exception
                            strArchivoXMLError = saRequest.Message
                        End Try
                    End If

                    ' Production confirmarArribo call. Faults and transport errors are handled by
                    ' the Catch blocks of this Try.
                    Dim g1oCTGReturnType As g1AFIP.operacionCTGReturnType = g1oWSConfirmarArribo.confirmarArribo(g1oConfirmarArriboRequestType)

                    ' No reply gives error 101 and skips to the shared cleanup.
                    If g1oCTGReturnType Is Nothing Then
                        g1ConfirmarArribo = False
                        iUltimoNumeroError = 101
                        strUltimoMensajeError = "sin respuesta"
                        GoTo ExitWithReturnValue
                    End If

                    If ArchivoXMLRecibido <> "" Then
                        Try
                            Dim xmlSerializerResponse As New XmlSerializer(GetType(g1AFIP.operacionCTGReturnType))
                            Dim objStreamWriterResponse As New StreamWriter(ArchivoXMLRecibido)

                            xmlSerializerResponse.Serialize(objStreamWriterResponse, g1oCTGReturnType)

                            objStreamWriterResponse.Close()

                        Catch saResponse As Exception
                            strArchivoXMLError = saResponse.Message
                        End Try
                    End If

                    ' Copied only when datosResponse exists, through the same string-to-Long
                    ' conversions as the test branch.
                    If g1oCTGReturnType.datosResponse Is Nothing Then
                    Else
                        g1lRespuestaCTGCartaPorte = CLng(g1oCTGReturnType.datosResponse.cartaPorte.ToString)
                        g1lRespuestaCTGCodigoOperacion = CLng(g1oCTGReturnType.datosResponse.codigoOperacion.ToString)
                        g1lRespuestaCTG = CLng(g1oCTGReturnType.datosResponse.ctg.ToString)
                        g1strRespuestaCTGFecha = g1oCTGReturnType.datosResponse.fechaHora
                    End If

                    ' The error count comes from the top-level arrayErrores, whether or not
                    ' datosResponse came back.
                    If g1oCTGReturnType.arrayErrores IsNot Nothing Then g1iRespuestaCTGErrorItemCantidad = g1oCTGReturnType.arrayErrores.Length

                    ' The array is resized only for a positive count, so ag1RespuestaCTGErrores
                    ' holds exactly g1iRespuestaCTGErrorItemCantidad entries when there are
                    ' errors.
                    nE = g1iRespuestaCTGErrorItemCantidad - 1
                    If nE >= 0 Then
                        ReDim ag1RespuestaCTGErrores(nE)
                        For j = 0 To g1iRespuestaCTGErrorItemCantidad - 1
                            ag1RespuestaCTGErrores(j).descripcion = g1oCTGReturnType.arrayErrores(j)
                        Next
                    End If


                Catch xcpt As System.Web.Services.Protocols.SoapException
                    ' The SOAP fault's message and code are kept, while iUltimoNumeroError stays
                    ' 0.
                    g1ConfirmarArribo = False
                    gstrErrorMensaje = xcpt.Message
                    gstrErrorCodigo = xcpt.Code.ToString
                    strUltimoMensajeError = xcpt.Message

                Catch exc As Exception
                    ' Any other failure, including a bad CLng conversion, is error 7.
                    strUltimoMensajeError = exc.Message
                    iUltimoNumeroError = 7
                    g1ConfirmarArribo = False
                End Try

            End If
        End If

' Runs on every path that gets past the version dispatch. When g1Version is 1 or 4, the early
' Return skips this cleanup.
ExitWithReturnValue:
        g1ccNoEspecificar = Nothing
    End Function

End Class
