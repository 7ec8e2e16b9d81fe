' Requests a CTG for pending data from a remote CTG SOAP service and copies the reply into the
' class's g1 response fields and arrays. Each call first clears the outputs and error state. It
' then builds the auth block from gtoken and gsign and the request from the g1CTG input fields,
' and optionally writes the request and reply as XML files. It calls solicitarCTGDatoPendiente and
' unpacks the reply. Modo picks either the g2AFIPTest or the g2AFIP proxy types; both branches run
' the same steps. The caller must set the inputs, token and sign beforehand, and read the results
' from the response fields after a True return.
Option Strict Off
Option Explicit On

Imports System.Web.Services

Partial Public Class Factura



    Friend Function g2SolicitarCTGDatoPendiente() As Boolean

        ' Holds the return value. It starts True, and any failing step sets it False, which also
        ' skips the later steps of the branch.
        Dim blnAuth As Boolean


        blnAuth = True
        ' The error state is cleared on each call, so the caller sees only codes from this call.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0


        ' These values are reset so a failed call does not return data from the previous one.
        g1lRespuestaCTGCartaPorte = 0
        g1lRespuestaCTG = 0
        g1strRespuestaCTGFechaEmision = ""
        g1strRespuestaCTGVigenciaDesde = ""
        g1strRespuestaCTGVigenciaHasta = ""
        g1nRespuestaCTGtarifaReferencia = 0
        g1strRespuestaCTGObservacion = ""
        g1iRespuestaCTGControlItemCantidad = 0
        g1iRespuestaCTGErrorItemCantidad = 0
        ' ReDim to 0 leaves a one-element array of default items, not an empty one. Callers should
        ' use the two count fields rather than the array lengths to know how many items are real.
        ReDim ag1RespuestaCTGControles(0)
        ReDim ag1RespuestaCTGErrores(0)


        ' Test mode uses the g2AFIPTest proxy types and g2DireccionServicioTestURL. Every other
        ' mode goes to the Else branch. The branches mirror each other step for step, so a change
        ' to one must be made in the other.
        If Me.Modo = modoFiscal.Test Then


            Dim authT As New g2AFIPTest.authType


            ' If filling the auth fields throws, the code is 55 and the service call is skipped.
            Try

                authT.cuitRepresentado = g1CTGCuitRepresentado
                authT.token = gtoken
                authT.sign = gsign

            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                blnAuth = False
            End Try


            If blnAuth = True Then
                Try
                    Dim serv_req_T As New g2AFIPTest.solicitarCTGDatoPendienteRequestType
                    Dim serv_serv_T As New g2AFIPTest.CTGService_v30
                    Dim serv_rep_T As g2AFIPTest.solicitarCTGReturnType
                    Dim i As Integer
                    Dim n As Integer

                    serv_serv_T.Url = Me.g2DireccionServicioTestURL

                    ' A proxy is assigned only when ProxyUserName is non-empty. Otherwise the
                    ' client's own proxy setting is left in place.
                    If ProxyUserName = "" Then
                    Else
                        serv_serv_T.Proxy = proxydatos()
                    End If

                    serv_req_T.auth = authT

                    Dim req_det_T As New g2AFIPTest.datosSolicitarCTGDatoPendienteType

                    ' The NO flags are inverted into the Specified flags. XmlSerializer leaves out
                    ' an optional value-type element when its Specified flag is False, so setting
                    ' g1CTGCantHorasNO to True drops cantHoras from the request whatever its
                    ' value.
                    req_det_T.cantHorasSpecified = Not (g1CTGCantHorasNO)
                    req_det_T.cuitTransportistaSpecified = Not (g1CTGCuitTrasnportistaNO)
                    req_det_T.cantHoras = g1CTGCantHoras
                    req_det_T.cuitTransportista = g1CTGCuitTrasnportista
                    req_det_T.cartaPorte = g1CTGCartaPorte
                    req_det_T.patente = g1CTGPatente


                    serv_req_T.datosSolicitarCTGDatoPendiente = req_det_T

                    ' The request is logged before the call. If the file write fails, only
                    ' strArchivoXMLError is set, and the call still goes ahead with the result
                    ' unaffected.
                    If ArchivoXMLEnviado <> "" Then

                        Try

                            Dim Xw As System.Xml.Serialization.XmlSerializer
                            Dim sw As System.IO.StreamWriter
                            Xw = New System.Xml.Serialization.XmlSerializer(GetType(g2AFIPTest.solicitarCTGDatoPendienteRequestType))
                            sw = New System.IO.StreamWriter(ArchivoXMLEnviado)
                            Xw.Serialize(sw, serv_req_T)
                            sw.Close()

                        Catch exE As System.Exception

                            strArchivoXMLError = exE.Message

                        End Try


                    End If


                    ' A blocking SOAP call. A fault returned by the service surfaces as
                    ' SoapException and is handled in the first Catch below.
                    serv_rep_T = serv_serv_T.solicitarCTGDatoPendiente(serv_req_T)


                    ' A Nothing reply counts as failure code 101. The jump skips logging and
                    ' copying and goes on to the common exit.
                    If serv_rep_T Is Nothing Then

                        blnAuth = False
                        iUltimoNumeroError = 101
                        strUltimoMensajeError = "sin respuesta"
                        GoTo salidaSolicitarCAE

                    End If


                    ' The reply is serialized only after the Nothing check, so the file always
                    ' holds a real reply object.
                    If ArchivoXMLRecibido <> "" Then


                        Try

                            Dim Xw As System.Xml.Serialization.XmlSerializer
                            Dim sw As System.IO.StreamWriter
                            Xw = New System.Xml.Serialization.XmlSerializer(GetType(g2AFIPTest.solicitarCTGReturnType))
                            sw = New System.IO.StreamWriter(ArchivoXMLRecibido)
                            Xw.Serialize(sw, serv_rep_T)
                            sw.Close()

                        Catch exE As System.Exception

                            strArchivoXMLError = exE.Message

                        End Try


                    End If


                    ' Each nested part of the reply is checked for Nothing before use. A missing
                    ' part leaves the matching fields at their reset values instead of throwing.
                    If serv_rep_T.datosSolicitarCTGResponse Is Nothing Then

                    Else

                        ' Option Strict Off lets the string from ToString convert implicitly on
                        ' assignment. A string that cannot convert throws and ends in the general
                        ' Catch with code 7.
                        g1lRespuestaCTGCartaPorte = serv_rep_T.datosSolicitarCTGResponse.cartaPorte.ToString
                        If serv_rep_T.datosSolicitarCTGResponse.datosSolicitarCTG Is Nothing Then

                        Else

                            g1lRespuestaCTG = serv_rep_T.datosSolicitarCTGResponse.datosSolicitarCTG.ctg.ToString
                            g1strRespuestaCTGFechaEmision = serv_rep_T.datosSolicitarCTGResponse.datosSolicitarCTG.fechaEmision
                            g1strRespuestaCTGVigenciaDesde = serv_rep_T.datosSolicitarCTGResponse.datosSolicitarCTG.fechaVigenciaDesde
                            g1strRespuestaCTGVigenciaHasta = serv_rep_T.datosSolicitarCTGResponse.datosSolicitarCTG.fechaVigenciaHasta
                            ' The tariff is copied only when the service marks it as present.
                            ' Otherwise the field keeps the 0 from the reset.
                            If serv_rep_T.datosSolicitarCTGResponse.datosSolicitarCTG.tarifaReferenciaSpecified = True Then
                                g1nRespuestaCTGtarifaReferencia = serv_rep_T.datosSolicitarCTGResponse.datosSolicitarCTG.tarifaReferencia
                            End If

                        End If

                        If serv_rep_T.datosSolicitarCTGResponse.arrayControles Is Nothing Then

                        Else

                            ' The control count is set only when datosSolicitarCTGResponse is
                            ' present. That makes it safe for the copy loop below to index into
                            ' that response.
                            g1iRespuestaCTGControlItemCantidad = serv_rep_T.datosSolicitarCTGResponse.arrayControles.Length

                        End If

                    End If


                    ' arrayErrores is read only when present. A reply that lacks it leaves the
                    ' error count at 0.
                    If serv_rep_T.arrayErrores IsNot Nothing Then
                        g1iRespuestaCTGErrorItemCantidad = serv_rep_T.arrayErrores.Length
                    End If
                    ' observacion is copied whether or not the other parts were present, and can
                    ' be Nothing.
                    g1strRespuestaCTGObservacion = serv_rep_T.observacion


                    ' n is the highest index. For 3 controls, n is 2, ReDim gives slots 0 to 2,
                    ' and the loop fills each one. With a count of 0, n is -1, and the one-element
                    ' reset array stays in place.
                    n = g1iRespuestaCTGControlItemCantidad - 1
                    If n >= 0 Then
                        ReDim ag1RespuestaCTGControles(n)
                        For i = 0 To g1iRespuestaCTGControlItemCantidad - 1
                            ag1RespuestaCTGControles(i).tipo = serv_rep_T.datosSolicitarCTGResponse.arrayControles(i).tipo
                            ag1RespuestaCTGControles(i).descripcion = serv_rep_T.datosSolicitarCTGResponse.arrayControles(i).descripcion
                        Next
                    End If

                    ' Each error string in the reply becomes the descripcion of one item, in the
                    ' same order.
                    n = g1iRespuestaCTGErrorItemCantidad - 1
                    If n >= 0 Then
                        ReDim ag1RespuestaCTGErrores(n)
                        For i = 0 To g1iRespuestaCTGErrorItemCantidad - 1
                            ag1RespuestaCTGErrores(i).descripcion = serv_rep_T.arrayErrores(i)
                        Next
                    End If

                Catch ex As Web.Services.Protocols.SoapException
                    ' A SOAP fault leaves iUltimoNumeroError at 0. The fault is reported through
                    ' gstrErrorMensaje, gstrErrorCodigo and strUltimoMensajeError instead.
                    blnAuth = False
                    gstrErrorMensaje = ex.Message
                    gstrErrorCodigo = ex.Code.ToString
                    strUltimoMensajeError = ex.Message
                Catch ex As Exception
                    ' Any other exception gives code 7. Fields copied before the exception keep
                    ' those values, so a failed call can leave partly filled results.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 7
                    blnAuth = False

                End Try

' Reached by falling through or by the no-reply jump. Either way, control goes on to the common
' exit below.
salidaSolicitarCAE:

            End If


        Else

            ' Non-test path. It repeats the steps above with the g2AFIP types and
            ' g2DireccionServicioURL.
            Dim auth As New g2AFIP.authType

            Try

                auth.cuitRepresentado = g1CTGCuitRepresentado
                auth.token = gtoken
                auth.sign = gsign

            Catch ex As Exception
                ' The same code 55 as in the test branch, and the service call is skipped in the
                ' same way.
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                blnAuth = False
            End Try


            If blnAuth = True Then

                Try

                    Dim serv_req As New g2AFIP.solicitarCTGDatoPendienteRequestType
                    Dim serv_serv As New g2AFIP.CTGService_v30
                    Dim serv_rep As g2AFIP.solicitarCTGReturnType
                    Dim i As Integer
                    Dim n As Integer

                    serv_serv.Url = Me.g2DireccionServicioURL

                    If ProxyUserName = "" Then
                    Else
                        serv_serv.Proxy = proxydatos()
                    End If

                    serv_req.auth = auth

                    Dim req_det As New g2AFIP.datosSolicitarCTGDatoPendienteType

                    req_det.cantHorasSpecified = Not (g1CTGCantHorasNO)
                    req_det.cuitTransportistaSpecified = Not (g1CTGCuitTrasnportistaNO)
                    req_det.cantHoras = g1CTGCantHoras
                    req_det.cuitTransportista = g1CTGCuitTrasnportista
                    req_det.cartaPorte = g1CTGCartaPorte
                    req_det.patente = g1CTGPatente

                    serv_req.datosSolicitarCTGDatoPendiente = req_det

                    ' Request logging works as in the test branch. A write failure is only stored
                    ' in strArchivoXMLError.
                    If ArchivoXMLEnviado <> "" Then

                        Try

                            Dim Xw As System.Xml.Serialization.XmlSerializer
                            Dim sw As System.IO.StreamWriter
                            Xw = New System.Xml.Serialization.XmlSerializer(GetType(g2AFIP.solicitarCTGDatoPendienteRequestType))
                            sw = New System.IO.StreamWriter(ArchivoXMLEnviado)
                            Xw.Serialize(sw, serv_req)
                            sw.Close()

                        Catch exE As System.Exception

                            strArchivoXMLError = exE.Message

                        End Try

                    End If

                    serv_rep = serv_serv.solicitarCTGDatoPendiente(serv_req)

                    If serv_rep Is Nothing Then

                        blnAuth = False
                        iUltimoNumeroError = 101
                        strUltimoMensajeError = "sin respuesta"
                        ' Jumps straight to the common exit, skipping logging and copying, as in
                        ' the test branch.
                        GoTo salidaSolicitarCTG

                    End If

                    If ArchivoXMLRecibido <> "" Then


                        Try

                            Dim Xw As System.Xml.Serialization.XmlSerializer
                            Dim sw As System.IO.StreamWriter
                            Xw = New System.Xml.Serialization.XmlSerializer(GetType(g2AFIP.solicitarCTGReturnType))
                            sw = New System.IO.StreamWriter(ArchivoXMLRecibido)
                            Xw.Serialize(sw, serv_rep)
                            sw.Close()

                        Catch exE As System.Exception

                            strArchivoXMLError = exE.Message

                        End Try


                    End If


                    'EMPIEZA
                    If serv_rep.datosSolicitarCTGResponse Is Nothing Then

                    Else

                        ' The same implicit string conversion applies as in the test branch. A
                        ' value that cannot convert ends in the code 7 Catch.
                        g1lRespuestaCTGCartaPorte = serv_rep.datosSolicitarCTGResponse.cartaPorte.ToString
                        If serv_rep.datosSolicitarCTGResponse.datosSolicitarCTG Is Nothing Then

                        Else

                            g1lRespuestaCTG = serv_rep.datosSolicitarCTGResponse.datosSolicitarCTG.ctg.ToString
                            g1strRespuestaCTGFechaEmision = serv_rep.datosSolicitarCTGResponse.datosSolicitarCTG.fechaEmision
                            g1strRespuestaCTGVigenciaDesde = serv_rep.datosSolicitarCTGResponse.datosSolicitarCTG.fechaVigenciaDesde
                            g1strRespuestaCTGVigenciaHasta = serv_rep.datosSolicitarCTGResponse.datosSolicitarCTG.fechaVigenciaHasta
                            If serv_rep.datosSolicitarCTGResponse.datosSolicitarCTG.tarifaReferenciaSpecified = True Then
                                g1nRespuestaCTGtarifaReferencia = serv_rep.datosSolicitarCTGResponse.datosSolicitarCTG.tarifaReferencia
                            End If

                        End If


                        If serv_rep.datosSolicitarCTGResponse.arrayControles Is Nothing Then

                        Else

                            g1iRespuestaCTGControlItemCantidad = serv_rep.datosSolicitarCTGResponse.arrayControles.Length

                        End If

                    End If

                    If serv_rep.arrayErrores IsNot Nothing Then
                        g1iRespuestaCTGErrorItemCantidad = serv_rep.arrayErrores.Length
                    End If
                    g1strRespuestaCTGObservacion = serv_rep.observacion


                    ' The same index arithmetic as in the test branch. A count of 0 keeps the
                    ' one-element reset array.
                    n = g1iRespuestaCTGControlItemCantidad - 1
                    If n >= 0 Then
                        ReDim ag1RespuestaCTGControles(n)
                        For i = 0 To g1iRespuestaCTGControlItemCantidad - 1
                            ag1RespuestaCTGControles(i).tipo = serv_rep.datosSolicitarCTGResponse.arrayControles(i).tipo
                            ag1RespuestaCTGControles(i).descripcion = serv_rep.datosSolicitarCTGResponse.arrayControles(i).descripcion
                        Next
                    End If

                    n = g1iRespuestaCTGErrorItemCantidad - 1
                    If n >= 0 Then
                        ReDim ag1RespuestaCTGErrores(n)
                        For i = 0 To g1iRespuestaCTGErrorItemCantidad - 1
                            ag1RespuestaCTGErrores(i).descripcion = serv_rep.arrayErrores(i)
                        Next
                    End If


                    'TERMINA

                Catch ex As Web.Services.Protocols.SoapException

                    blnAuth = False
                    ' As in the test branch, iUltimoNumeroError stays 0 for a SOAP fault.
                    gstrErrorMensaje = ex.Message
                    gstrErrorCodigo = ex.Code.ToString
                    strUltimoMensajeError = ex.Message

                Catch ex As Exception

                    ' Code 7 covers every non-SOAP failure in this branch, conversion errors
                    ' included.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 7
                    blnAuth = False

                End Try

            End If

        End If

salidaSolicitarCTG:
        ' Cleared on every exit path, including both jumps, before the result is returned.
        g1ccNoEspecificar = Nothing

        ' True means only that a reply arrived and was unpacked without an exception. Errors
        ' listed by the service in arrayErrores still return True, so callers must check
        ' g1iRespuestaCTGErrorItemCantidad.
        Return blnAuth

    End Function


End Class
