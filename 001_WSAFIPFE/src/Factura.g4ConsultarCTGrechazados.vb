' Two methods query a CTG web service and copy its answer into fields shared with the rest of the
' Factura class. One lists rejected CTGs for a represented CUIT. The other lists active CTGs for a
' licence plate, and hands off to other methods when g1Version is 1 or 4. Each method clears the
' shared response fields, then uses Modo to pick either the test or the production client types
' and URL. It builds auth from the CUIT and the gtoken/gsign values, which must already be set,
' and can write the request and response XML to files. It then fills ag1Consulta and
' ag1RespuestaCTGErrores, and reports its outcome as a Boolean plus
' iUltimoNumeroError/strUltimoMensajeError.
Option Strict Off
Option Explicit On

Imports System
Imports System.IO
Imports System.IO.StringWriter
Imports System.Xml.Serialization
Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Cryptography.Pkcs
Imports QRCoder

Partial Public Class Factura


    ''' <summary>
    ''' Returns True only when the client is created, the call returns a non-null response carrying
    ''' an item array, and no exception escapes. An item array of length zero still yields True with
    ''' g1CTGConsultaItemCantidad = 0.
    ''' </summary>
    Friend Function g4ConsultarCTGrechazados(ByVal strCUITRepresentado As String) As Boolean

        Dim i As Integer
        Dim k As Integer
        Dim bolResultado As Boolean
        ' Starts optimistic and clears the last error, so the caller sees only this call's
        ' failure, not a stale one.
        bolResultado = True
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0

        ' Clears every shared CTG response field, including those this query never fills, so
        ' values from an earlier CTG call are not read as part of this answer.
        g1lRespuestaCTGCartaPorte = 0
        g1lRespuestaCTGCodigoOperacion = 0
        g1lRespuestaCTG = 0
        g1strRespuestaCTGFecha = ""
        g1strRespuestaCTGFechaEmision = ""
        g1strRespuestaCTGVigenciaDesde = ""
        g1strRespuestaCTGVigenciaHasta = ""
        g1iRespuestaCTGControlItemCantidad = 0
        ' ag1Consulta itself is not cleared here, so when the response has no item array its old
        ' entries remain while this count stays 0; read the count, not the array bounds.
        g1CTGConsultaItemCantidad = 0
        g1iRespuestaCTGErrorItemCantidad = 0
        ' ReDim (0) leaves one-element arrays rather than empty ones, so callers must use the
        ' matching count fields to know how many entries are valid.
        ReDim ag1RespuestaCTGControles(0)
        ReDim ag1RespuestaCTGErrores(0)

        ' The Test and production branches differ only in client namespace and service URL; a
        ' change to one branch has to be repeated in the other.
        If Modo = modoFiscal.Test Then

            Dim gAuth As New WSAFIPFEC.G4Test.authType
            ' A failure while filling auth records error 55 and skips the service call entirely,
            ' because bolResultado gates the next block.
            Try
                gAuth.cuitRepresentado = strCUITRepresentado
                gAuth.token = gtoken
                gAuth.sign = gsign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bolResultado = False
            End Try

            If bolResultado Then
                Try
                    Dim g4ConsultarCTGRechazadosRequestType As New WSAFIPFEC.G4Test.consultarCTGRechazadosRequestType
                    Dim g4Wrapper As New WSAFIPFEC.G4Test.CTGService_v40
                    ' Test mode always targets g4DireccionServicioTestURL, overriding whatever URL
                    ' the generated client carries by default.
                    g4Wrapper.Url = g4DireccionServicioTestURL
                    ' A proxy is attached only when a proxy user name is configured; otherwise the
                    ' client's own proxy setting is left as it is.
                    If ProxyUserName = "" Then
                    Else
                        g4Wrapper.Proxy = proxydatos()
                    End If
                    g4ConsultarCTGRechazadosRequestType.auth = gAuth
                    ' Logging the request is optional and its failure is kept apart in
                    ' strArchivoXMLError, so a bad log path never turns the query into a failure.
                    ' StreamWriter overwrites any existing file at that path.
                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim serx = New XmlSerializer(GetType(WSAFIPFEC.G4Test.consultarCTGRechazadosRequestType))
                            Dim filex As New StreamWriter(ArchivoXMLEnviado)
                            serx.Serialize(filex, g4ConsultarCTGRechazadosRequestType)
                            filex.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    Dim g4ConsultarCTGRechazadosReturnType As WSAFIPFEC.G4Test.consultarCTGRechazadosReturnType
                    ' Blocking SOAP call; a SOAP fault lands in the first Catch below and any
                    ' other error (network, timeout, serialization) in the second.
                    g4ConsultarCTGRechazadosReturnType = g4Wrapper.consultarCTGRechazados(g4ConsultarCTGRechazadosRequestType)

                    ' A null response is its own error, 101, distinct from exceptions.
                    If g4ConsultarCTGRechazadosReturnType Is Nothing Then
                        bolResultado = False
                        iUltimoNumeroError = 101
                        strUltimoMensajeError = "sin respuesta"
                    Else

                        ' The response is logged before its contents are checked, so a reply
                        ' without items is still written to the file.
                        If ArchivoXMLRecibido <> "" Then
                            Try
                                Dim ser = New XmlSerializer(GetType(WSAFIPFEC.G4Test.consultarCTGRechazadosReturnType))
                                Dim file As New StreamWriter(ArchivoXMLRecibido)
                                ser.Serialize(file, g4ConsultarCTGRechazadosReturnType)
                                file.Close()
                            Catch ex As Exception
                                strArchivoXMLError = ex.Message
                            End Try
                        End If

                        ' A missing item array fails the query, but execution still falls through
                        ' to the error copy below, so service error texts remain available to the
                        ' caller.
                        If g4ConsultarCTGRechazadosReturnType.arrayConsultarCTGRechazados Is Nothing Then
                            bolResultado = False
                        Else

                            ' Array
                            g1CTGConsultaItemCantidad = g4ConsultarCTGRechazadosReturnType.arrayConsultarCTGRechazados.Length
                            ' k is the upper bound for ReDim; 3 items give k = 2 and indices 0 to
                            ' 2. For 0 items k = -1, which in VB produces an empty array.
                            k = g1CTGConsultaItemCantidad - 1
                            ReDim ag1Consulta(k)
                            i = 0
                            Do While i <= g1CTGConsultaItemCantidad - 1
                                ' Each item's six fields are copied by position; the target field
                                ' name destintario is spelled as it stands in the structure.
                                ag1Consulta(i).cartaporte = g4ConsultarCTGRechazadosReturnType.arrayConsultarCTGRechazados(i).cartaPorte
                                ag1Consulta(i).ctg = g4ConsultarCTGRechazadosReturnType.arrayConsultarCTGRechazados(i).ctg
                                ag1Consulta(i).destintario = g4ConsultarCTGRechazadosReturnType.arrayConsultarCTGRechazados(i).destinatario
                                ag1Consulta(i).destino = g4ConsultarCTGRechazadosReturnType.arrayConsultarCTGRechazados(i).destino
                                ag1Consulta(i).fecharechazo = g4ConsultarCTGRechazadosReturnType.arrayConsultarCTGRechazados(i).fechaRechazo
                                ag1Consulta(i).observaciones = g4ConsultarCTGRechazadosReturnType.arrayConsultarCTGRechazados(i).observaciones
                                i = i + 1
                            Loop

                        End If

                        ' Array
                        g1iRespuestaCTGErrorItemCantidad = If(g4ConsultarCTGRechazadosReturnType.arrayErrores Is Nothing, 0, g4ConsultarCTGRechazadosReturnType.arrayErrores.Length)
                        ' The count is 0 when arrayErrores is Nothing; then k = -1 skips the
                        ' ReDim, leaving the one-element array from the reset. With 2 errors, k =
                        ' 1 and slots 0 and 1 are filled.
                        k = g1iRespuestaCTGErrorItemCantidad - 1
                        If k >= 0 Then
                            ReDim ag1RespuestaCTGErrores(k)
                            i = 0
                            Do While i <= g1iRespuestaCTGErrorItemCantidad - 1
                                ' The service errors are plain strings, so only descripcion is set
                                ' on each entry.
                                ag1RespuestaCTGErrores(i).descripcion = g4ConsultarCTGRechazadosReturnType.arrayErrores(i)
                                i = i + 1
                            Loop

                        End If

                    End If

                Catch ex As System.Web.Services.Protocols.SoapException
                    ' A SOAP fault stores its message and fault code in
                    ' gstrErrorMensaje/gstrErrorCodigo and leaves iUltimoNumeroError at 0. That
                    ' distinguishes it from the generic failure below, which uses 7.
                    bolResultado = False
                    gstrErrorMensaje = ex.Message
                    gstrErrorCodigo = ex.Code.ToString()
                    strUltimoMensajeError = ex.Message
                Catch ex As Exception
                    ' Covers everything else, including exceptions raised while copying response
                    ' fields. Entries copied before the exception stay in the shared arrays.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 7
                    bolResultado = False
                End Try

            End If

        Else


            ' Production branch: same sequence as the test branch, but with the g4AFIP types and
            ' g4DireccionServicioURL.
            Dim gAuth As New g4AFIP.authType
            Try
                gAuth.cuitRepresentado = strCUITRepresentado
                gAuth.token = gtoken
                gAuth.sign = gsign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bolResultado = False
            End Try

            If bolResultado Then
                Try
                    Dim g4ConsultarCTGRechazadosRequestType As New g4AFIP.consultarCTGRechazadosRequestType
                    Dim g4Wrapper As New g4AFIP.CTGService_v40
                    ' The production URL is always set explicitly, mirroring the test branch.
                    g4Wrapper.Url = g4DireccionServicioURL
                    If ProxyUserName = "" Then
                    Else
                        ' Uses the same proxy as the test branch, so both environments go out
                        ' through the same network path.
                        g4Wrapper.Proxy = proxydatos()
                    End If
                    g4ConsultarCTGRechazadosRequestType.auth = gAuth
                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim serx = New XmlSerializer(GetType(g4AFIP.consultarCTGRechazadosRequestType))
                            Dim filex As New StreamWriter(ArchivoXMLEnviado)
                            serx.Serialize(filex, g4ConsultarCTGRechazadosRequestType)
                            filex.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    Dim g4ConsultarCTGRechazadosReturnType As g4AFIP.consultarCTGRechazadosReturnType
                    ' Same exception routing as in test mode: SOAP faults and other failures are
                    ' separated by the Catch clauses after this block.
                    g4ConsultarCTGRechazadosReturnType = g4Wrapper.consultarCTGRechazados(g4ConsultarCTGRechazadosRequestType)

                    If g4ConsultarCTGRechazadosReturnType Is Nothing Then
                        bolResultado = False
                        iUltimoNumeroError = 101
                        strUltimoMensajeError = "sin respuesta"
                    Else

                        If ArchivoXMLRecibido <> "" Then
                            Try
                                Dim ser = New XmlSerializer(GetType(g4AFIP.consultarCTGRechazadosReturnType))
                                Dim file As New StreamWriter(ArchivoXMLRecibido)
                                ser.Serialize(file, g4ConsultarCTGRechazadosReturnType)
                                file.Close()
                            Catch ex As Exception
                                strArchivoXMLError = ex.Message
                            End Try
                        End If

                        ' As in test mode, a null item array sets False without returning early,
                        ' so the error array is still read.
                        If g4ConsultarCTGRechazadosReturnType.arrayConsultarCTGRechazados Is Nothing Then
                            bolResultado = False
                        Else

                            ' Array
                            g1CTGConsultaItemCantidad = g4ConsultarCTGRechazadosReturnType.arrayConsultarCTGRechazados.Length
                            k = g1CTGConsultaItemCantidad - 1
                            ' Example: a single rejected CTG gives k = 0, and ReDim ag1Consulta(0)
                            ' holds exactly that one entry.
                            ReDim ag1Consulta(k)
                            i = 0
                            Do While i <= g1CTGConsultaItemCantidad - 1
                                ag1Consulta(i).cartaporte = g4ConsultarCTGRechazadosReturnType.arrayConsultarCTGRechazados(i).cartaPorte
                                ag1Consulta(i).ctg = g4ConsultarCTGRechazadosReturnType.arrayConsultarCTGRechazados(i).ctg
                                ag1Consulta(i).destintario = g4ConsultarCTGRechazadosReturnType.arrayConsultarCTGRechazados(i).destinatario
                                ag1Consulta(i).destino = g4ConsultarCTGRechazadosReturnType.arrayConsultarCTGRechazados(i).destino
                                ag1Consulta(i).fecharechazo = g4ConsultarCTGRechazadosReturnType.arrayConsultarCTGRechazados(i).fechaRechazo
                                ag1Consulta(i).observaciones = g4ConsultarCTGRechazadosReturnType.arrayConsultarCTGRechazados(i).observaciones
                                i = i + 1
                            Loop

                        End If

                        ' Array
                        g1iRespuestaCTGErrorItemCantidad = If(g4ConsultarCTGRechazadosReturnType.arrayErrores Is Nothing, 0, g4ConsultarCTGRechazadosReturnType.arrayErrores.Length)
                        ' Error entries are copied only when there is at least one; otherwise the
                        ' reset one-element array remains and the count tells the caller it is
                        ' empty.
                        k = g1iRespuestaCTGErrorItemCantidad - 1
                        If k >= 0 Then
                            ReDim ag1RespuestaCTGErrores(k)
                            i = 0
                            Do While i <= g1iRespuestaCTGErrorItemCantidad - 1
                                ag1RespuestaCTGErrores(i).descripcion = g4ConsultarCTGRechazadosReturnType.arrayErrores(i)
                                i = i + 1
                            Loop

                        End If


                    End If

                Catch ex As System.Web.Services.Protocols.SoapException
                    ' SOAP faults are kept in the g-prefixed error fields as well as
                    ' strUltimoMensajeError, so callers reading either set see the message.
                    bolResultado = False
                    gstrErrorMensaje = ex.Message
                    gstrErrorCodigo = ex.Code.ToString()
                    strUltimoMensajeError = ex.Message
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 7
                    bolResultado = False
                End Try

            End If

        End If

        ' g1ccNoEspecificar is cleared on every path that reaches the end, whether the query
        ' succeeded or failed.
        g1ccNoEspecificar = Nothing
        ' Returns through the function name rather than Return, so all branches share this single
        ' exit.
        g4ConsultarCTGrechazados = bolResultado

    End Function
    ''' <summary>
    ''' Public entry point. Version 1 is handed to the g2 method and version 4 to the g4 method, and
    ''' they return directly. Any other g1Version value runs the CTGService_v11 code below.
    ''' </summary>
    Public Function g1ConsultarCTGActivosPorPatentes(ByVal strCUITRepresentado As String, ByVal strPatente As String) As Boolean

        If g1Version = 1 Then
            Return g2ConsultarCTGActivosPorPatentes(strCUITRepresentado, strPatente)
        Else
            If g1Version = 4 Then
                Return g4ConsultarCTGActivosPorPatentes(strCUITRepresentado, strPatente)
            End If
        End If

        ' From here on the code runs only when g1Version is neither 1 nor 4.
        Dim i As Integer
        Dim k As Integer
        Dim bolResultado As Boolean
        bolResultado = True
        ' Resets the error state exactly as the rejected-CTG query does, so both queries report
        ' errors the same way.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0

        ' The same shared response fields are reset, because both queries publish their results
        ' through ag1Consulta and the same counters.
        g1lRespuestaCTGCartaPorte = 0
        g1lRespuestaCTGCodigoOperacion = 0
        g1lRespuestaCTG = 0
        g1strRespuestaCTGFecha = ""
        g1strRespuestaCTGFechaEmision = ""
        g1strRespuestaCTGVigenciaDesde = ""
        g1strRespuestaCTGVigenciaHasta = ""
        g1iRespuestaCTGControlItemCantidad = 0
        g1CTGConsultaItemCantidad = 0
        g1iRespuestaCTGErrorItemCantidad = 0
        ReDim ag1RespuestaCTGControles(0)
        ReDim ag1RespuestaCTGErrores(0)

        ' Modo again chooses between the test client and URL and the production ones.
        If Modo = modoFiscal.Test Then

            Dim gAuth As New g1AFIPTest.authType
            ' Auth failure gives error 55 and prevents any network call.
            Try
                gAuth.cuitRepresentado = strCUITRepresentado
                gAuth.token = gtoken
                gAuth.sign = gsign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bolResultado = False
            End Try

            If bolResultado Then
                Try
                    Dim g1ConsultarCTGActivosPorPatenteRequestType As New g1AFIPTest.consultarCTGActivosPorPatenteRequestType
                    Dim g1Wrapper As New g1AFIPTest.CTGService_v11
                    ' The test URL comes from g1DireccionServicioTestURL, not the g4 URL, since
                    ' this path uses the v11 client.
                    g1Wrapper.Url = g1DireccionServicioTestURL
                    If ProxyUserName = "" Then
                    Else
                        g1Wrapper.Proxy = proxydatos()
                    End If
                    g1ConsultarCTGActivosPorPatenteRequestType.auth = gAuth
                    ' Unlike the rejected-CTG query, this request also carries the plate, which is
                    ' passed through exactly as the caller supplied it.
                    g1ConsultarCTGActivosPorPatenteRequestType.patente = strPatente
                    ' The request is logged after auth and plate are set, so the file shows
                    ' exactly what is sent.
                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim serx = New XmlSerializer(GetType(g1AFIPTest.consultarCTGActivosPorPatenteRequestType))
                            Dim filex As New StreamWriter(ArchivoXMLEnviado)
                            serx.Serialize(filex, g1ConsultarCTGActivosPorPatenteRequestType)
                            filex.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    Dim g1ConsultarCTGActivosPorPatenteReturnType As g1AFIPTest.consultarCTGActivosPorPatenteReturnType
                    ' SOAP faults and other exceptions from this call are handled separately by
                    ' the Catch clauses at the end of the Try.
                    g1ConsultarCTGActivosPorPatenteReturnType = g1Wrapper.consultarCTGActivosPorPatente(g1ConsultarCTGActivosPorPatenteRequestType)

                    ' A null response gives error 101 with the message "sin respuesta".
                    If g1ConsultarCTGActivosPorPatenteReturnType Is Nothing Then
                        bolResultado = False
                        iUltimoNumeroError = 101
                        strUltimoMensajeError = "sin respuesta"
                    Else

                        If ArchivoXMLRecibido <> "" Then
                            Try
                                Dim ser = New XmlSerializer(GetType(g1AFIPTest.consultarCTGActivosPorPatenteReturnType))
                                Dim file As New StreamWriter(ArchivoXMLRecibido)
                                ser.Serialize(file, g1ConsultarCTGActivosPorPatenteReturnType)
                                file.Close()
                            Catch ex As Exception
                                strArchivoXMLError = ex.Message
                            End Try
                        End If

                        ' No item array means failure, but the error array is still copied
                        ' afterwards.
                        If g1ConsultarCTGActivosPorPatenteReturnType.arrayConsultarCTGActivosPorPatenteResponse Is Nothing Then
                            bolResultado = False
                        Else

                            ' Array
                            g1CTGConsultaItemCantidad = g1ConsultarCTGActivosPorPatenteReturnType.arrayConsultarCTGActivosPorPatenteResponse.Length
                            ' Two active CTGs give k = 1, so ReDim ag1Consulta(1) provides indices
                            ' 0 and 1.
                            k = g1CTGConsultaItemCantidad - 1
                            ReDim ag1Consulta(k)
                            i = 0
                            Do While i <= g1CTGConsultaItemCantidad - 1
                                ' This query fills a different subset of ag1Consulta fields than
                                ' the rejected query (emission/expiry dates, plate, net weight,
                                ' users); fields it does not set keep their defaults for the new
                                ' array.
                                ag1Consulta(i).cartaporte = g1ConsultarCTGActivosPorPatenteReturnType.arrayConsultarCTGActivosPorPatenteResponse(i).cartaPorte
                                ag1Consulta(i).ctg = g1ConsultarCTGActivosPorPatenteReturnType.arrayConsultarCTGActivosPorPatenteResponse(i).ctg
                                ag1Consulta(i).fechaemision = g1ConsultarCTGActivosPorPatenteReturnType.arrayConsultarCTGActivosPorPatenteResponse(i).fechaEmision
                                ag1Consulta(i).fechavencimiento = g1ConsultarCTGActivosPorPatenteReturnType.arrayConsultarCTGActivosPorPatenteResponse(i).fechaVencimiento
                                ' The target field is spelled pantente as in the structure.
                                ag1Consulta(i).pantente = g1ConsultarCTGActivosPorPatenteReturnType.arrayConsultarCTGActivosPorPatenteResponse(i).patente
                                ' CLng rounds to the nearest even integer when the value has a
                                ' fraction, so 2.5 becomes 2 and 3.5 becomes 4. A value it cannot
                                ' convert throws, and the generic Catch reports that as error 7.
                                ag1Consulta(i).pesoneto = CLng(g1ConsultarCTGActivosPorPatenteReturnType.arrayConsultarCTGActivosPorPatenteResponse(i).pesoNeto)
                                ag1Consulta(i).usuarioreal = g1ConsultarCTGActivosPorPatenteReturnType.arrayConsultarCTGActivosPorPatenteResponse(i).usuarioReal
                                ag1Consulta(i).usuariosolicitante = g1ConsultarCTGActivosPorPatenteReturnType.arrayConsultarCTGActivosPorPatenteResponse(i).usuarioSolicitante
                                i = i + 1
                            Loop

                        End If

                        ' Array
                        g1iRespuestaCTGErrorItemCantidad = If(g1ConsultarCTGActivosPorPatenteReturnType.arrayErrores Is Nothing, 0, g1ConsultarCTGActivosPorPatenteReturnType.arrayErrores.Length)
                        ' Same pattern as the item copy: no errors gives k = -1 and skips the
                        ' ReDim; 3 errors give k = 2.
                        k = g1iRespuestaCTGErrorItemCantidad - 1
                        If k >= 0 Then
                            ReDim ag1RespuestaCTGErrores(k)
                            i = 0
                            Do While i <= g1iRespuestaCTGErrorItemCantidad - 1
                                ag1RespuestaCTGErrores(i).descripcion = g1ConsultarCTGActivosPorPatenteReturnType.arrayErrores(i)
                                i = i + 1
                            Loop

                        End If

                    End If

                Catch ex As System.Web.Services.Protocols.SoapException
                    ' A SOAP fault leaves iUltimoNumeroError at 0 and saves the fault code as text
                    ' in gstrErrorCodigo.
                    bolResultado = False
                    gstrErrorMensaje = ex.Message
                    gstrErrorCodigo = ex.Code.ToString()
                    strUltimoMensajeError = ex.Message
                Catch ex As Exception
                    ' Generic failures get error 7. Any rows copied before the exception remain in
                    ' ag1Consulta.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 7
                    bolResultado = False
                End Try

            End If

        Else

            ' Production counterpart of the block above, using the g1AFIP types.
            Dim gAuth As New g1AFIP.authType
            Try
                gAuth.cuitRepresentado = strCUITRepresentado
                gAuth.token = gtoken
                gAuth.sign = gsign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bolResultado = False
            End Try

            If bolResultado Then
                Try
                    Dim g1ConsultarCTGActivosPorPatenteRequestType As New g1AFIP.consultarCTGActivosPorPatenteRequestType
                    Dim g1Wrapper As New g1AFIP.CTGService_v11
                    ' The production endpoint is g1DireccionServicioURL.
                    g1Wrapper.Url = g1DireccionServicioURL
                    If ProxyUserName = "" Then
                    Else
                        g1Wrapper.Proxy = proxydatos()
                    End If
                    g1ConsultarCTGActivosPorPatenteRequestType.auth = gAuth
                    ' The plate is set here too, after auth, before the optional request log.
                    g1ConsultarCTGActivosPorPatenteRequestType.patente = strPatente
                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim serx = New XmlSerializer(GetType(g1AFIP.consultarCTGActivosPorPatenteRequestType))
                            Dim filex As New StreamWriter(ArchivoXMLEnviado)
                            serx.Serialize(filex, g1ConsultarCTGActivosPorPatenteRequestType)
                            filex.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    Dim g1ConsultarCTGActivosPorPatenteReturnType As g1AFIP.consultarCTGActivosPorPatenteReturnType
                    g1ConsultarCTGActivosPorPatenteReturnType = g1Wrapper.consultarCTGActivosPorPatente(g1ConsultarCTGActivosPorPatenteRequestType)

                    ' A null response in production gives the same error 101 as in test mode.
                    If g1ConsultarCTGActivosPorPatenteReturnType Is Nothing Then
                        bolResultado = False
                        iUltimoNumeroError = 101
                        strUltimoMensajeError = "sin respuesta"
                    Else

                        If ArchivoXMLRecibido <> "" Then
                            Try
                                Dim ser = New XmlSerializer(GetType(g1AFIP.consultarCTGActivosPorPatenteReturnType))
                                Dim file As New StreamWriter(ArchivoXMLRecibido)
                                ser.Serialize(file, g1ConsultarCTGActivosPorPatenteReturnType)
                                file.Close()
                            Catch ex As Exception
                                strArchivoXMLError = ex.Message
                            End Try
                        End If

                        ' Leaves bolResultado False but continues to the error copy below.
                        If g1ConsultarCTGActivosPorPatenteReturnType.arrayConsultarCTGActivosPorPatenteResponse Is Nothing Then
                            bolResultado = False
                        Else

                            ' Array
                            g1CTGConsultaItemCantidad = g1ConsultarCTGActivosPorPatenteReturnType.arrayConsultarCTGActivosPorPatenteResponse.Length
                            ' k is the item count minus one; for 0 items it is -1 and ag1Consulta
                            ' becomes empty.
                            k = g1CTGConsultaItemCantidad - 1
                            ReDim ag1Consulta(k)
                            i = 0
                            Do While i <= g1CTGConsultaItemCantidad - 1
                                ag1Consulta(i).cartaporte = g1ConsultarCTGActivosPorPatenteReturnType.arrayConsultarCTGActivosPorPatenteResponse(i).cartaPorte
                                ag1Consulta(i).ctg = g1ConsultarCTGActivosPorPatenteReturnType.arrayConsultarCTGActivosPorPatenteResponse(i).ctg
                                ag1Consulta(i).fechaemision = g1ConsultarCTGActivosPorPatenteReturnType.arrayConsultarCTGActivosPorPatenteResponse(i).fechaEmision
                                ag1Consulta(i).fechavencimiento = g1ConsultarCTGActivosPorPatenteReturnType.arrayConsultarCTGActivosPorPatenteResponse(i).fechaVencimiento
                                ag1Consulta(i).pantente = g1ConsultarCTGActivosPorPatenteReturnType.arrayConsultarCTGActivosPorPatenteResponse(i).patente
                                ' Rounds as in the test branch: 2.5 becomes 2 and 3.5 becomes 4; a
                                ' value CLng cannot convert ends in error 7.
                                ag1Consulta(i).pesoneto = CLng(g1ConsultarCTGActivosPorPatenteReturnType.arrayConsultarCTGActivosPorPatenteResponse(i).pesoNeto)
                                ag1Consulta(i).usuarioreal = g1ConsultarCTGActivosPorPatenteReturnType.arrayConsultarCTGActivosPorPatenteResponse(i).usuarioReal
                                ag1Consulta(i).usuariosolicitante = g1ConsultarCTGActivosPorPatenteReturnType.arrayConsultarCTGActivosPorPatenteResponse(i).usuarioSolicitante
                                i = i + 1
                            Loop

                        End If

                        ' Array
                        g1iRespuestaCTGErrorItemCantidad = If(g1ConsultarCTGActivosPorPatenteReturnType.arrayErrores Is Nothing, 0, g1ConsultarCTGActivosPorPatenteReturnType.arrayErrores.Length)
                        ' The error array is replaced only when the response lists at least one
                        ' error.
                        k = g1iRespuestaCTGErrorItemCantidad - 1
                        If k >= 0 Then
                            ReDim ag1RespuestaCTGErrores(k)
                            i = 0
                            Do While i <= g1iRespuestaCTGErrorItemCantidad - 1
                                ag1RespuestaCTGErrores(i).descripcion = g1ConsultarCTGActivosPorPatenteReturnType.arrayErrores(i)
                                i = i + 1
                            Loop

                        End If


                    End If

                Catch ex As System.Web.Services.Protocols.SoapException
                    ' Handles SOAP faults the same way as the test branch.
                    bolResultado = False
                    gstrErrorMensaje = ex.Message
                    gstrErrorCodigo = ex.Code.ToString()
                    strUltimoMensajeError = ex.Message
                Catch ex As Exception
                    ' Every non-SOAP exception gives error 7 and a False result.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 7
                    bolResultado = False
                End Try

            End If

        End If

        ' Cleared regardless of outcome, as in the rejected-CTG query.
        g1ccNoEspecificar = Nothing
        ' The Boolean result is assigned through the function name, the shared exit for both
        ' branches.
        g1ConsultarCTGActivosPorPatentes = bolResultado

    End Function

End Class
