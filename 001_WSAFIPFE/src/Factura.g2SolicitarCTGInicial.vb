' Requests an initial CTG from a SOAP web service and copies the reply into fields shared across
' the partial class Factura. Modo picks either the g2AFIPTest or the g2AFIP proxy types, each with
' its own URL, and the two branches are otherwise step-for-step copies, so a change to one must be
' repeated in the other. Each call resets the reply fields, builds the auth block from gtoken,
' gsign and g1CTGCuitRepresentado, and fills the request from the g1CTG input fields. It can write
' the request and response as XML files, calls the service, then unpacks the reply into scalar
' fields and two arrays. The Boolean result reports transport or processing failure, with details
' left in iUltimoNumeroError, strUltimoMensajeError and the gstrError fields.
Option Strict Off
Option Explicit On

Imports System.Xml.Serialization
Imports System.IO
Imports System.Xml
Imports System.Web.Services.Protocols

Partial Public Class Factura

    'CTG

    'CTG Solicitar CTG Inicial Error

    'CTG Solicitar CTG Inicial Respuesta


    Friend Function g2SolicitarCTGInicial() As Boolean
        ' Assigning to the function name sets the return value; it starts True and doubles as a
        ' flag, so any step that sets it False makes the following If skip the web call.
        g2SolicitarCTGInicial = True
        ' Error and reply fields are cleared first so that a failed or partial call never leaves
        ' values from an earlier request for the caller to read.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        g1lRespuestaCTGCartaPorte = 0
        g1lRespuestaCTG = 0

        g1strRespuestaCTGFechaEmision = ""
        g1strRespuestaCTGVigenciaDesde = ""
        g1strRespuestaCTGVigenciaHasta = ""
        g1nRespuestaCTGtarifaReferencia = 0
        g1strRespuestaCTGObservacion = ""
        g1iRespuestaCTGControlItemCantidad = 0
        g1iRespuestaCTGErrorItemCantidad = 0
        ' ReDim to (0) leaves one-element arrays, not empty ones, so callers must use the item
        ' counts rather than array length: with no controls returned the count is 0 but the array
        ' still has length 1.
        ReDim ag1RespuestaCTGControles(0)
        ReDim ag1RespuestaCTGErrores(0)

        ' The test branch uses the g2AFIPTest types and g2DireccionServicioTestURL; every other
        ' case takes the production branch from the Else below.
        If Modo = modoFiscal.Test Then
            Dim gAuthAccesoTest As New g2AFIPTest.authType
            ' A failure while filling the auth block records error 55 and sets the result False,
            ' which skips the whole request block below.
            Try
                gAuthAccesoTest.cuitRepresentado = g1CTGCuitRepresentado
                gAuthAccesoTest.token = gtoken
                gAuthAccesoTest.sign = gsign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message

                g2SolicitarCTGInicial = False
            End Try

            If g2SolicitarCTGInicial Then
                Try

                    Dim gDatosEntradaTest As New g2AFIPTest.solicitarCTGInicialRequestType
                    Dim gCTGObjetoTest As New g2AFIPTest.CTGService_v30

                    gCTGObjetoTest.Url = g2DireccionServicioTestURL
                    ' An empty ProxyUserName leaves the client's default proxy in place; any other
                    ' value installs the proxy built by proxydatos().
                    If ProxyUserName = "" Then
                    Else
                        gCTGObjetoTest.Proxy = proxydatos()
                    End If

                    gDatosEntradaTest.auth = gAuthAccesoTest
                    Dim gDatosSolicitarCTGInicialTipoTest As New g2AFIPTest.datosSolicitarCTGInicialType

                    gDatosSolicitarCTGInicialTipoTest.cantHorasSpecified = Not (g1CTGCantHorasNO)
                    gDatosSolicitarCTGInicialTipoTest.cuitCanjeadorSpecified = Not (g1CTGCuitCanjeadorNO)
                    gDatosSolicitarCTGInicialTipoTest.cuitTransportistaSpecified = Not (g1CTGCuitTrasnportistaNO)
                    gDatosSolicitarCTGInicialTipoTest.cuitCorredorSpecified = Not (g1CTGCuitCorredorNO)
                    gDatosSolicitarCTGInicialTipoTest.cantHoras = g1CTGCantHoras
                    gDatosSolicitarCTGInicialTipoTest.codigoCosecha = g1CTGCodigoCosecha
                    gDatosSolicitarCTGInicialTipoTest.codigoEspecie = g1CTGCodigoEspecie
                    gDatosSolicitarCTGInicialTipoTest.codigoLocalidadDestino = g1CTGCodigoLocalidadDestino
                    gDatosSolicitarCTGInicialTipoTest.codigoLocalidadOrigen = g1CTGCodigoLocalidadOrigen
                    gDatosSolicitarCTGInicialTipoTest.cuitDestinatario = g1CTGCuitDestinatario
                    gDatosSolicitarCTGInicialTipoTest.cuitDestino = g1CTGCuitDestino

                    gDatosSolicitarCTGInicialTipoTest.cuitCanjeador = g1CTGCuitCanjeador
                    gDatosSolicitarCTGInicialTipoTest.cuitCorredor = g1CTGCuitCorredor
                    gDatosSolicitarCTGInicialTipoTest.cuitTransportista = g1CTGCuitTrasnportista
                    gDatosSolicitarCTGInicialTipoTest.cartaPorte = g1CTGCartaPorte
                    gDatosSolicitarCTGInicialTipoTest.patente = g1CTGPatente
                    gDatosSolicitarCTGInicialTipoTest.kmARecorrer = giCTGkmRecorridos
                    gDatosSolicitarCTGInicialTipoTest.pesoNeto = g1CTGPesoNeto

                    ' These two fields are left out by setting them to Nothing instead of using a
                    ' Specified flag; otherwise the caller's value is copied.
                    If g1CTGRemitenteComercialComoProductorNO Then
                        gDatosSolicitarCTGInicialTipoTest.remitenteComercialcomoProductor = Nothing
                    Else
                        gDatosSolicitarCTGInicialTipoTest.remitenteComercialcomoProductor = g1CTGremitenteComercialComoProductor
                    End If

                    If g1CTGRemitenteComercialComoCanjeadorNO Then
                        gDatosSolicitarCTGInicialTipoTest.remitenteComercialComoCanjeador = Nothing
                    Else
                        gDatosSolicitarCTGInicialTipoTest.remitenteComercialComoCanjeador = g1CTGremitenteComercialComoCanjeador
                    End If

                    gDatosEntradaTest.datosSolicitarCTGInicial = gDatosSolicitarCTGInicialTipoTest


                    ' The request dump only happens when a file path is set; a write failure is
                    ' stored in strArchivoXMLError alone and does not stop the web call or change
                    ' the result.
                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim Serializer1 As New XmlSerializer(GetType(g2AFIPTest.solicitarCTGInicialRequestType))
                            Dim WriteToXml1 As New StreamWriter(ArchivoXMLEnviado)
                            Serializer1.Serialize(WriteToXml1, gDatosEntradaTest)
                            WriteToXml1.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If


                    Dim gRegistroOficialTest As g2AFIPTest.solicitarCTGReturnType

                    ' Synchronous SOAP call; a SOAP fault surfaces as SoapException and is handled
                    ' by the first Catch below.
                    gRegistroOficialTest = gCTGObjetoTest.solicitarCTGInicial(gDatosEntradaTest)
                    ' A Nothing reply is treated as a failure with code 101, and none of the reply
                    ' fields are filled.
                    If gRegistroOficialTest Is Nothing Then
                        g2SolicitarCTGInicial = False
                        iUltimoNumeroError = 101
                        strUltimoMensajeError = "sin respuesta"
                    Else

                        ' The response is written out before it is unpacked, so the file is
                        ' produced even if the unpacking below throws.
                        If ArchivoXMLRecibido <> "" Then
                            Try
                                Dim Serializer2 As New XmlSerializer(GetType(g2AFIPTest.solicitarCTGReturnType))
                                Dim WriteToXml2 As New StreamWriter(ArchivoXMLRecibido)
                                Serializer2.Serialize(WriteToXml2, gRegistroOficialTest)
                                WriteToXml2.Close()
                            Catch ex As Exception
                                strArchivoXMLError = ex.Message
                            End Try
                        End If


                        ' Each nested level is checked for Nothing on its own, so cartaPorte is
                        ' still copied when the reply carries no datosSolicitarCTG block.
                        If gRegistroOficialTest.datosSolicitarCTGResponse Is Nothing Then
                        Else
                            ' With Option Strict Off, the ToString result is converted implicitly
                            ' to whatever type the target field has.
                            g1lRespuestaCTGCartaPorte = gRegistroOficialTest.datosSolicitarCTGResponse.cartaPorte.ToString
                            If gRegistroOficialTest.datosSolicitarCTGResponse.datosSolicitarCTG Is Nothing Then
                            Else
                                g1lRespuestaCTG = gRegistroOficialTest.datosSolicitarCTGResponse.datosSolicitarCTG.ctg.ToString
                                g1strRespuestaCTGFechaEmision = gRegistroOficialTest.datosSolicitarCTGResponse.datosSolicitarCTG.fechaEmision
                                g1strRespuestaCTGVigenciaDesde = gRegistroOficialTest.datosSolicitarCTGResponse.datosSolicitarCTG.fechaVigenciaDesde
                                g1strRespuestaCTGVigenciaHasta = gRegistroOficialTest.datosSolicitarCTGResponse.datosSolicitarCTG.fechaVigenciaHasta
                                ' tarifaReferencia is used only when the service marks it as
                                ' specified; otherwise the field is set to 0, so 0 also means no
                                ' rate was returned.
                                If gRegistroOficialTest.datosSolicitarCTGResponse.datosSolicitarCTG.tarifaReferenciaSpecified Then
                                    g1nRespuestaCTGtarifaReferencia = Convert.ToDouble(gRegistroOficialTest.datosSolicitarCTGResponse.datosSolicitarCTG.tarifaReferencia)
                                Else
                                    g1nRespuestaCTGtarifaReferencia = 0
                                End If

                            End If
                            ' The control count stays 0 unless arrayControles is present, and the
                            ' copy loop below depends on that.
                            If gRegistroOficialTest.datosSolicitarCTGResponse.arrayControles Is Nothing Then
                            Else
                                g1iRespuestaCTGControlItemCantidad = gRegistroOficialTest.datosSolicitarCTGResponse.arrayControles.Length
                            End If

                        End If

                        ' arrayErrores sits on the outer reply, not inside
                        ' datosSolicitarCTGResponse, so errors are counted even when the data
                        ' block is missing. The function still returns True when errors are
                        ' listed, so callers must also check g1iRespuestaCTGErrorItemCantidad.
                        If gRegistroOficialTest.arrayErrores IsNot Nothing Then
                            g1iRespuestaCTGErrorItemCantidad = gRegistroOficialTest.arrayErrores.Length
                        End If
                        g1strRespuestaCTGObservacion = gRegistroOficialTest.observacion

                        ' n is the upper bound for ReDim: with 3 controls, n = 2 and the array
                        ' gets indices 0 to 2. With none, n = -1 and the one-element array from
                        ' the reset stays in place.
                        Dim i, n As Integer
                        n = g1iRespuestaCTGControlItemCantidad - 1
                        If n >= 0 Then
                            ReDim ag1RespuestaCTGControles(n)
                            For i = 0 To g1iRespuestaCTGControlItemCantidad - 1
                                ' The count is nonzero only when arrayControles was present, so
                                ' indexing into datosSolicitarCTGResponse here matches the check
                                ' made above.
                                ag1RespuestaCTGControles(i).tipo = gRegistroOficialTest.datosSolicitarCTGResponse.arrayControles(i).tipo
                                ag1RespuestaCTGControles(i).descripcion = gRegistroOficialTest.datosSolicitarCTGResponse.arrayControles(i).descripcion
                            Next
                        End If

                        n = g1iRespuestaCTGErrorItemCantidad - 1
                        If n >= 0 Then
                            ReDim ag1RespuestaCTGErrores(n)
                            For i = 0 To g1iRespuestaCTGErrorItemCantidad - 1
                                ' Each error arrives as a plain string and is stored only in
                                ' descripcion.
                                ag1RespuestaCTGErrores(i).descripcion = gRegistroOficialTest.arrayErrores(i)
                            Next
                        End If
                    End If

                Catch ex As SoapException
                    ' SoapException must be caught before the general Exception, because it
                    ' derives from Exception; in the other order, faults would lose their code.
                    ' This path leaves iUltimoNumeroError at the 0 set during the reset.
                    g2SolicitarCTGInicial = False
                    gstrErrorMensaje = ex.Message
                    gstrErrorCodigo = ex.Code.ToString
                    strUltimoMensajeError = ex.Message
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    ' Any other failure, including one in the reply unpacking, is reported as code
                    ' 7 and discards nothing already copied into the reply fields.
                    iUltimoNumeroError = 7
                    g2SolicitarCTGInicial = False
                End Try
            End If
        Else
            ' The production branch repeats the test branch with the g2AFIP types; the auth
            ' failure code is again 55.
            Dim gAuthAcceso As New g2AFIP.authType
            Try
                gAuthAcceso.cuitRepresentado = g1CTGCuitRepresentado
                gAuthAcceso.token = gtoken
                gAuthAcceso.sign = gsign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message

                g2SolicitarCTGInicial = False
            End Try

            If g2SolicitarCTGInicial Then
                Try

                    Dim gDatosEntrada As New g2AFIP.solicitarCTGInicialRequestType
                    Dim gCTGObjeto As New g2AFIP.CTGService_v30

                    ' The production URL comes from g2DireccionServicioURL instead of the test
                    ' address.
                    gCTGObjeto.Url = g2DireccionServicioURL
                    If ProxyUserName = "" Then
                    Else
                        gCTGObjeto.Proxy = proxydatos()
                    End If

                    gDatosEntrada.auth = gAuthAcceso
                    Dim gDatosSolicitarCTGInicialTipo As New g2AFIP.datosSolicitarCTGInicialType

                    ' The same inverted NO flags decide which optional elements are serialized, as
                    ' in the test branch.
                    gDatosSolicitarCTGInicialTipo.cantHorasSpecified = Not (g1CTGCantHorasNO)
                    gDatosSolicitarCTGInicialTipo.cuitCanjeadorSpecified = Not (g1CTGCuitCanjeadorNO)
                    gDatosSolicitarCTGInicialTipo.cuitTransportistaSpecified = Not (g1CTGCuitTrasnportistaNO)
                    gDatosSolicitarCTGInicialTipo.cuitCorredorSpecified = Not (g1CTGCuitCorredorNO)
                    gDatosSolicitarCTGInicialTipo.cantHoras = g1CTGCantHoras
                    gDatosSolicitarCTGInicialTipo.codigoCosecha = g1CTGCodigoCosecha
                    gDatosSolicitarCTGInicialTipo.codigoEspecie = g1CTGCodigoEspecie
                    gDatosSolicitarCTGInicialTipo.codigoLocalidadDestino = g1CTGCodigoLocalidadDestino
                    gDatosSolicitarCTGInicialTipo.codigoLocalidadOrigen = g1CTGCodigoLocalidadOrigen
                    gDatosSolicitarCTGInicialTipo.cuitDestinatario = g1CTGCuitDestinatario
                    gDatosSolicitarCTGInicialTipo.cuitDestino = g1CTGCuitDestino

                    gDatosSolicitarCTGInicialTipo.cuitCanjeador = g1CTGCuitCanjeador
                    ' These assignments are in a different order than in the test branch, which
                    ' makes no difference because they are independent property sets.
                    gDatosSolicitarCTGInicialTipo.cuitTransportista = g1CTGCuitTrasnportista
                    gDatosSolicitarCTGInicialTipo.cuitCorredor = g1CTGCuitCorredor
                    gDatosSolicitarCTGInicialTipo.cartaPorte = g1CTGCartaPorte
                    gDatosSolicitarCTGInicialTipo.patente = g1CTGPatente
                    gDatosSolicitarCTGInicialTipo.kmARecorrer = giCTGkmRecorridos
                    gDatosSolicitarCTGInicialTipo.pesoNeto = g1CTGPesoNeto


                    ' Setting Nothing leaves the element out of the request; otherwise the
                    ' caller's value is sent.
                    If g1CTGRemitenteComercialComoProductorNO Then
                        gDatosSolicitarCTGInicialTipo.remitenteComercialcomoProductor = Nothing
                    Else
                        gDatosSolicitarCTGInicialTipo.remitenteComercialcomoProductor = g1CTGremitenteComercialComoProductor
                    End If

                    If g1CTGRemitenteComercialComoCanjeadorNO Then
                        gDatosSolicitarCTGInicialTipo.remitenteComercialComoCanjeador = Nothing
                    Else
                        gDatosSolicitarCTGInicialTipo.remitenteComercialComoCanjeador = g1CTGremitenteComercialComoCanjeador
                    End If

                    gDatosEntrada.datosSolicitarCTGInicial = gDatosSolicitarCTGInicialTipo


                    ' The request dump is optional and a write error is recorded only in
                    ' strArchivoXMLError.
                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim Serializer1 As New XmlSerializer(GetType(g2AFIP.solicitarCTGInicialRequestType))
                            Dim WriteToXml1 As New StreamWriter(ArchivoXMLEnviado)
                            Serializer1.Serialize(WriteToXml1, gDatosEntrada)
                            WriteToXml1.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    Dim gRegistroOficial As g2AFIP.solicitarCTGReturnType

                    ' SOAP faults from this call are handled by the SoapException Catch below.
                    gRegistroOficial = gCTGObjeto.solicitarCTGInicial(gDatosEntrada)
                    ' A Nothing reply gives code 101 and leaves all reply fields at their reset
                    ' values.
                    If gRegistroOficial Is Nothing Then
                        g2SolicitarCTGInicial = False
                        iUltimoNumeroError = 101
                        strUltimoMensajeError = "sin respuesta"
                    Else

                        If ArchivoXMLRecibido <> "" Then
                            Try
                                Dim Serializer2 As New XmlSerializer(GetType(g2AFIP.solicitarCTGReturnType))
                                Dim WriteToXml2 As New StreamWriter(ArchivoXMLRecibido)
                                Serializer2.Serialize(WriteToXml2, gRegistroOficial)
                                WriteToXml2.Close()
                            Catch ex As Exception
                                strArchivoXMLError = ex.Message
                            End Try
                        End If


                        ' cartaPorte is read whenever the response block exists, even without
                        ' datosSolicitarCTG.
                        If gRegistroOficial.datosSolicitarCTGResponse Is Nothing Then
                        Else
                            g1lRespuestaCTGCartaPorte = gRegistroOficial.datosSolicitarCTGResponse.cartaPorte.ToString
                            If gRegistroOficial.datosSolicitarCTGResponse.datosSolicitarCTG Is Nothing Then
                            Else
                                g1lRespuestaCTG = gRegistroOficial.datosSolicitarCTGResponse.datosSolicitarCTG.ctg.ToString
                                g1strRespuestaCTGFechaEmision = gRegistroOficial.datosSolicitarCTGResponse.datosSolicitarCTG.fechaEmision
                                g1strRespuestaCTGVigenciaDesde = gRegistroOficial.datosSolicitarCTGResponse.datosSolicitarCTG.fechaVigenciaDesde
                                g1strRespuestaCTGVigenciaHasta = gRegistroOficial.datosSolicitarCTGResponse.datosSolicitarCTG.fechaVigenciaHasta
                                ' Without the Specified flag, the rate is reported as 0.
                                If gRegistroOficial.datosSolicitarCTGResponse.datosSolicitarCTG.tarifaReferenciaSpecified Then
                                    g1nRespuestaCTGtarifaReferencia = Convert.ToDouble(gRegistroOficial.datosSolicitarCTGResponse.datosSolicitarCTG.tarifaReferencia)
                                Else
                                    g1nRespuestaCTGtarifaReferencia = 0
                                End If

                            End If
                            If gRegistroOficial.datosSolicitarCTGResponse.arrayControles Is Nothing Then
                            Else
                                g1iRespuestaCTGControlItemCantidad = gRegistroOficial.datosSolicitarCTGResponse.arrayControles.Length
                            End If

                        End If

                        ' Errors are counted from the outer reply, independent of the data block,
                        ' and do not change the True result.
                        If gRegistroOficial.arrayErrores IsNot Nothing Then
                            g1iRespuestaCTGErrorItemCantidad = gRegistroOficial.arrayErrores.Length
                        End If
                        g1strRespuestaCTGObservacion = gRegistroOficial.observacion

                        ' For example, with 2 errors, n = 1 and ReDim gives indices 0 and 1; a
                        ' count of 0 keeps the single placeholder element.
                        Dim i, n As Integer
                        n = g1iRespuestaCTGControlItemCantidad - 1
                        If n >= 0 Then
                            ReDim ag1RespuestaCTGControles(n)
                            For i = 0 To g1iRespuestaCTGControlItemCantidad - 1
                                ag1RespuestaCTGControles(i).tipo = gRegistroOficial.datosSolicitarCTGResponse.arrayControles(i).tipo
                                ag1RespuestaCTGControles(i).descripcion = gRegistroOficial.datosSolicitarCTGResponse.arrayControles(i).descripcion
                            Next
                        End If

                        n = g1iRespuestaCTGErrorItemCantidad - 1
                        If n >= 0 Then
                            ReDim ag1RespuestaCTGErrores(n)
                            ' Error strings are copied in service order into descripcion.
                            For i = 0 To g1iRespuestaCTGErrorItemCantidad - 1
                                ag1RespuestaCTGErrores(i).descripcion = gRegistroOficial.arrayErrores(i)
                            Next
                        End If
                    End If

                Catch ex As SoapException

                    ' The fault message and code go to the gstrError fields as well as
                    ' strUltimoMensajeError; iUltimoNumeroError stays 0.
                    g2SolicitarCTGInicial = False
                    gstrErrorMensaje = ex.Message
                    gstrErrorCodigo = ex.Code.ToString
                    strUltimoMensajeError = ex.Message
                Catch ex As Exception
                    ' Non-SOAP failures use code 7, the same as in the test branch.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 7
                    g2SolicitarCTGInicial = False
                End Try
            End If
        End If
        ' g1ccNoEspecificar is cleared at the end of every call, on either branch and after any
        ' caught failure, since no exception reaches this line uncaught.
        g1ccNoEspecificar = Nothing
    End Function

End Class
