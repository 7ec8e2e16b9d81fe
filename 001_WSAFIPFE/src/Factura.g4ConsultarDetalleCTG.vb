' Queries the grain traceability (CTG) web service for one CTG's details and copies the reply into
' class-level state, choosing a test or production endpoint from Modo. Both branches follow the
' same path. They build an auth header from gtoken and gsign, optionally route through
' proxydatos(), optionally dump the request and response XML to ArchivoXMLEnviado and
' ArchivoXMLRecibido, then fill ag1Consulta and ag1RespuestaCTGErrores. Results and failures reach
' the caller through the Boolean return plus strUltimoMensajeError, iUltimoNumeroError,
' gstrErrorMensaje and gstrErrorCodigo, which callers read after each call. gtoken and gsign are
' read, not obtained, so they must hold credentials before any CTG query. The same class also
' holds a no-credential SEGDummy connectivity check that fills three server status strings, and a
' grain-type routine.
Imports System.Xml.Serialization
Imports System.IO
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports WSAFIPFEC
Imports CAFIPFE
Imports MySql.Data.MySqlClient
Imports System.Security.Cryptography.X509Certificates


Partial Public Class Factura

#Region "ComService"

#End Region

#Region "--- Variables Generales de la Clase ---"

    '' fence+

    '' fence-

#End Region

#Region "--- Propiedades de la Clase ---"

    ''--------
#End Region

#Region "Distribuidos - WSAFIPFEC"

#End Region

#Region "--- Métodos de la Clase ---"

#Region "Código de Trazabilidad de Granos"

    ''' <summary>
    ''' Queries the details of one CTG for the represented CUIT. Returns True on success; on failure
    ''' it returns False and sets the last error number and message, except that a SOAP fault, as
    ''' in the other versions, sets the message and gstrErrorCodigo and leaves the number at 0. All
    ''' result fields are reset first, so data from an earlier call never survives a failed one.
    ''' </summary>
    Friend Function g4ConsultarDetalleCTG(ByVal strCUITRepresentado As String, ByVal strCTG As String) As Boolean

        ' The return value doubles as a status flag. Each later stage runs only while it is still
        ' True, and the failure paths set it to False next to the error fields.
        g4ConsultarDetalleCTG = True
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
        g1CTGConsultaItemCantidad = 0
        g1iRespuestaCTGErrorItemCantidad = 0
        ' ReDim to (0) leaves one-element placeholder arrays rather than Nothing. The item counts,
        ' now 0, not the array lengths (1), tell readers how many entries are real.
        ReDim ag1RespuestaCTGControles(0)
        ReDim ag1RespuestaCTGErrores(0)

        ' The two branches share the same logic but use different generated proxy namespaces
        ' (G4Test and g4AFIP) and URLs. A change to one branch has to be repeated in the other.
        If Modo = modoFiscal.Test Then

            '-----------Declaración de las Variables AFIP----------
            Dim g4Auth As WSAFIPFEC.G4Test.authType
            Dim g4Request As WSAFIPFEC.G4Test.consultarDetalleCTGRequestType
            Dim g4Respuesta As WSAFIPFEC.G4Test.consultarDetalleCTGReturnType
            Dim g4Servicio As WSAFIPFEC.G4Test.CTGService_v40
            '----Fin Declaración de las Variables AFIP
            g4Auth = New WSAFIPFEC.G4Test.authType

            ' The Try covers only the header assignments. Error 55 marks a failure while building
            ' the auth header, and it stops the service call below.
            Try
                'Carga encabezado
                g4Auth.cuitRepresentado = strCUITRepresentado
                ' Token and sign come from class state, so the request is sent with whatever they
                ' currently hold.
                g4Auth.token = gtoken
                g4Auth.sign = gsign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                g4ConsultarDetalleCTG = False
            End Try

            If g4ConsultarDetalleCTG Then
                Try

                    '----------- Facturacion AFIP ----------
                    g4Request = New WSAFIPFEC.G4Test.consultarDetalleCTGRequestType
                    g4Servicio = New WSAFIPFEC.G4Test.CTGService_v40
                    ' The URL is set on every call, so the generated client's built-in endpoint is
                    ' never used here.
                    g4Servicio.Url = g4DireccionServicioTestURL

                    ' An empty ProxyUserName means a direct connection. Any other value attaches
                    ' the proxy built by proxydatos().
                    If ProxyUserName = "" Then
                        'NO utiliza proxy
                    Else
                        g4Servicio.Proxy = proxydatos()
                    End If

                    g4Request.auth = g4Auth
                    ' CLng throws on a non-numeric CTG such as "12a", or on a value beyond Long.
                    ' The general handler below turns that into error 7 before any request is
                    ' sent.
                    g4Request.ctg = CLng(strCTG)

                    ' This is an optional diagnostic dump, and StreamWriter overwrites the named
                    ' file. A failure here only records strArchivoXMLError and does not fail the
                    ' query.
                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim g1serializerFE As XmlSerializer = New XmlSerializer(GetType(WSAFIPFEC.G4Test.consultarDetalleCTGRequestType))
                            Dim g1tw As TextWriter = New StreamWriter(ArchivoXMLEnviado)
                            g1serializerFE.Serialize(g1tw, g4Request)
                            g1tw.Close()
                        Catch exm As Exception
                            strArchivoXMLError = exm.Message
                        End Try
                    End If


                    ' This is a synchronous SOAP call. A service fault arrives as SoapException;
                    ' transport or HTTP problems arrive as other exceptions.
                    g4Respuesta = g4Servicio.consultarDetalleCTG(g4Request)

                    ' A Nothing reply gets error 101. The GoTo skips the rest of the test branch,
                    ' and control then falls through to the shared exit.
                    If g4Respuesta Is Nothing Then
                        g4ConsultarDetalleCTG = False
                        iUltimoNumeroError = 101
                        strUltimoMensajeError = "sin respuesta"
                        GoTo eg4ConsultarDetalleCTG
                    End If

                    ' The response is dumped only after the Nothing check, so the file is written
                    ' only when a reply exists.
                    If ArchivoXMLRecibido <> "" Then
                        Try
                            Dim g1serializerFE As XmlSerializer = New XmlSerializer(GetType(WSAFIPFEC.G4Test.consultarDetalleCTGReturnType))
                            Dim g1tw As TextWriter = New StreamWriter(ArchivoXMLRecibido)
                            g1serializerFE.Serialize(g1tw, g4Respuesta)
                            g1tw.Close()
                        Catch exm As Exception
                            strArchivoXMLError = exm.Message
                        End Try
                    End If

                    ' A reply without a detail block returns False but sets no error number or
                    ' message. The arrayErrores copy below still runs, so the service's reasons
                    ' end up in ag1RespuestaCTGErrores.
                    If g4Respuesta.consultarDetalleCTGDatos Is Nothing Then
                        g4ConsultarDetalleCTG = False
                    Else
                        ' The service returns a single detail record, so the count is fixed at 1
                        ' and the loop runs once with gi5 = 0. ReDim without Preserve discards any
                        ' earlier ag1Consulta contents.
                        g1CTGConsultaItemCantidad = 1
                        ReDim ag1Consulta(g1CTGConsultaItemCantidad - 1)

                        For gi5 = 0 To g1CTGConsultaItemCantidad - 1


                            ag1Consulta(gi5).cartaporte = g4Respuesta.consultarDetalleCTGDatos.cartaPorte
                            ag1Consulta(gi5).cantidadhoras = g4Respuesta.consultarDetalleCTGDatos.cantidadHoras
                            ag1Consulta(gi5).cosecha = g4Respuesta.consultarDetalleCTGDatos.cosecha
                            ag1Consulta(gi5).ctg = g4Respuesta.consultarDetalleCTGDatos.ctg.ToString

                            ' cuitCanjeador may be absent. Calling ToString on Nothing would throw
                            ' and drop the whole record into error 7, so it is copied only when
                            ' present.
                            If g4Respuesta.consultarDetalleCTGDatos.cuitCanjeador Is Nothing Then
                            Else
                                ag1Consulta(gi5).cuitcanjeador = g4Respuesta.consultarDetalleCTGDatos.cuitCanjeador.ToString
                            End If

                            ag1Consulta(gi5).cuitdestintario = g4Respuesta.consultarDetalleCTGDatos.cuitDestinatario
                            ag1Consulta(gi5).cuitdestino = g4Respuesta.consultarDetalleCTGDatos.cuitDestino
                            ag1Consulta(gi5).cuittranportista = g4Respuesta.consultarDetalleCTGDatos.cuitTransportista

                            ' The *Specified flags come from XML serialization of optional
                            ' value-type elements. When a flag is False the element was absent and
                            ' the value field holds only its default, so 0 is stored explicitly.
                            If g4Respuesta.consultarDetalleCTGDatos.establecimientoSpecified = True Then
                                ag1Consulta(gi5).establecimiento = g4Respuesta.consultarDetalleCTGDatos.establecimiento
                            Else
                                ag1Consulta(gi5).establecimiento = 0

                            End If


                            ag1Consulta(gi5).estado = g4Respuesta.consultarDetalleCTGDatos.estado
                            ag1Consulta(gi5).fechaemision = g4Respuesta.consultarDetalleCTGDatos.fechaEmision
                            ag1Consulta(gi5).fechavigenciadesde = g4Respuesta.consultarDetalleCTGDatos.fechaVigenciaDesde
                            ag1Consulta(gi5).fechaviigenciahasta = g4Respuesta.consultarDetalleCTGDatos.fechaVigenciaHasta
                            ag1Consulta(gi5).localidadorigen = g4Respuesta.consultarDetalleCTGDatos.localidadOrigen
                            ag1Consulta(gi5).localidaddestino = g4Respuesta.consultarDetalleCTGDatos.localidadDestino
                            ag1Consulta(gi5).especie = g4Respuesta.consultarDetalleCTGDatos.especie
                            ag1Consulta(gi5).pantente = g4Respuesta.consultarDetalleCTGDatos.patenteVehiculo
                            ag1Consulta(gi5).pesoneto = g4Respuesta.consultarDetalleCTGDatos.pesoNetoCarga
                            ag1Consulta(gi5).solicitante = g4Respuesta.consultarDetalleCTGDatos.solicitante

                            ag1Consulta(gi5).cuitcanjeador = g4Respuesta.consultarDetalleCTGDatos.cuitCanjeador
                            ag1Consulta(gi5).cuitdestino = g4Respuesta.consultarDetalleCTGDatos.cuitDestino

                            ag1Consulta(gi5).cuitdestintario = g4Respuesta.consultarDetalleCTGDatos.cuitDestinatario

                            ag1Consulta(gi5).detalle = g4Respuesta.consultarDetalleCTGDatos.detalle
                            ' CInt narrows the value to Integer. A fractional value would be
                            ' rounded half to even (12.5 gives 12, 13.5 gives 14), and an
                            ' out-of-range value throws OverflowException, reported as error 7.
                            ag1Consulta(gi5).kmrecorridos = CInt(g4Respuesta.consultarDetalleCTGDatos.kmARecorrer)

                            ag1Consulta(gi5).canjeadorComoRemitenteComercial = g4Respuesta.consultarDetalleCTGDatos.canjeadorComoRemitenteComercial

                            ag1Consulta(gi5).cantidadhoras = g4Respuesta.consultarDetalleCTGDatos.cantidadHoras
                            ag1Consulta(gi5).cosecha = g4Respuesta.consultarDetalleCTGDatos.cosecha
                            ag1Consulta(gi5).turno = g4Respuesta.consultarDetalleCTGDatos.turno
                            ag1Consulta(gi5).cuitCorredor = g4Respuesta.consultarDetalleCTGDatos.cuitCorredor

                            ' When the rate is absent, 0 is stored, so callers cannot tell an
                            ' absent rate from a zero rate.
                            If g4Respuesta.consultarDetalleCTGDatos.tarifaReferenciaSpecified = True Then
                                ag1Consulta(gi5).tarifaReferenciada = Convert.ToDouble(g4Respuesta.consultarDetalleCTGDatos.tarifaReferencia)
                            Else
                                ag1Consulta(gi5).tarifaReferenciada = 0
                            End If

                            If g4Respuesta.consultarDetalleCTGDatos.establecimientoSpecified = True Then
                                ag1Consulta(gi5).establecimiento = g4Respuesta.consultarDetalleCTGDatos.establecimiento
                            Else
                                ag1Consulta(gi5).establecimiento = 0
                            End If

                        Next

                    End If

                    ' Errors are read whether or not detail data came back. When arrayErrores is
                    ' Nothing the count keeps its reset value of 0.
                    If g4Respuesta.arrayErrores IsNot Nothing Then g1iRespuestaCTGErrorItemCantidad = g4Respuesta.arrayErrores.Length

                    ' gi4 is the upper bound. With 3 errors, gi4 = 2, so ReDim gives 3 slots and
                    ' gi3 runs 0 to 2. With none, gi4 = -1 and the one-element placeholder from
                    ' the reset remains.
                    Dim gi4 As Integer = g1iRespuestaCTGErrorItemCantidad - 1
                    If gi4 >= 0 Then
                        ReDim ag1RespuestaCTGErrores(gi4)
                        For gi3 = 0 To g1iRespuestaCTGErrorItemCantidad - 1
                            ag1RespuestaCTGErrores(gi3).descripcion = g4Respuesta.arrayErrores(gi3)
                        Next
                    End If


                Catch ex As SoapException
                    ' This Catch must stay before the general one, because SoapException derives
                    ' from Exception. ex.Code is an XmlQualifiedName, and its ToString yields the
                    ' namespace-qualified fault code.
                    g4ConsultarDetalleCTG = False
                    gstrErrorMensaje = ex.Message
                    gstrErrorCodigo = ex.Code.ToString
                    strUltimoMensajeError = ex.Message
                Catch ex As Exception
                    ' Any other exception (conversion, network, overflow) is reported as error 7.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 7
                    g4ConsultarDetalleCTG = False
                End Try
            End If
' This is the target of the test branch's no-response jump. From here control leaves the If block
' and reaches the shared exit.
eg4ConsultarDetalleCTG:

        Else

            ' The production branch mirrors the test branch step for step, using the g4AFIP proxy
            ' types.
            Dim g4Auth As WSAFIPFE.g4AFIP.authType
            Dim g4Request As WSAFIPFE.g4AFIP.consultarDetalleCTGRequestType
            Dim g4Respuesta As WSAFIPFE.g4AFIP.consultarDetalleCTGReturnType
            Dim g4Servicio As WSAFIPFE.g4AFIP.CTGService_v40
            '----Fin Declaración de las Variables AFIP
            g4Auth = New WSAFIPFE.g4AFIP.authType

            Try
                'Carga encabezado
                g4Auth.cuitRepresentado = strCUITRepresentado
                g4Auth.token = gtoken
                g4Auth.sign = gsign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                g4ConsultarDetalleCTG = False
            End Try

            If g4ConsultarDetalleCTG Then
                Try

                    '----------- Facturacion AFIP ----------
                    g4Request = New WSAFIPFE.g4AFIP.consultarDetalleCTGRequestType
                    g4Servicio = New WSAFIPFE.g4AFIP.CTGService_v40
                    ' The production endpoint comes from g4DireccionServicioURL instead of the
                    ' test URL.
                    g4Servicio.Url = g4DireccionServicioURL

                    If ProxyUserName = "" Then
                        'NO utiliza proxy
                    Else

                        g4Servicio.Proxy = proxydatos()

                    End If

                    g4Request.auth = g4Auth
                    ' This is the same numeric conversion as in the test branch, so a bad CTG
                    ' gives error 7 here too.
                    g4Request.ctg = CLng(strCTG)

                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim g1serializerFE As XmlSerializer = New XmlSerializer(GetType(WSAFIPFE.g4AFIP.consultarDetalleCTGRequestType))
                            Dim g1tw As TextWriter = New StreamWriter(ArchivoXMLEnviado)
                            g1serializerFE.Serialize(g1tw, g4Request)
                            g1tw.Close()
                        Catch exm As Exception
                            strArchivoXMLError = exm.Message
                        End Try
                    End If

                    g4Respuesta = g4Servicio.consultarDetalleCTG(g4Request)

                    If g4Respuesta Is Nothing Then
                        g4ConsultarDetalleCTG = False
                        iUltimoNumeroError = 101
                        strUltimoMensajeError = "sin respuesta"
                        ' This jumps straight to the shared exit, so the cleanup after it still
                        ' runs on a missing reply.
                        GoTo eg4ConsultarDetalleCTG2
                    End If

                    If ArchivoXMLRecibido <> "" Then
                        Try
                            Dim g1serializerFE As XmlSerializer = New XmlSerializer(GetType(WSAFIPFE.g4AFIP.consultarDetalleCTGReturnType))
                            Dim g1tw As TextWriter = New StreamWriter(ArchivoXMLRecibido)
                            g1serializerFE.Serialize(g1tw, g4Respuesta)
                            g1tw.Close()
                        Catch exm As Exception
                            strArchivoXMLError = exm.Message
                        End Try
                    End If

                    ' As in the test branch, a missing detail block returns False with no error
                    ' number, and the service's errors are still copied below.
                    If g4Respuesta.consultarDetalleCTGDatos Is Nothing Then
                        g4ConsultarDetalleCTG = False
                    Else
                        g1CTGConsultaItemCantidad = 1
                        ReDim ag1Consulta(g1CTGConsultaItemCantidad - 1)

                        For gi5 = 0 To g1CTGConsultaItemCantidad - 1


                            ag1Consulta(gi5).cartaporte = g4Respuesta.consultarDetalleCTGDatos.cartaPorte
                            ag1Consulta(gi5).cantidadhoras = g4Respuesta.consultarDetalleCTGDatos.cantidadHoras
                            ag1Consulta(gi5).cosecha = g4Respuesta.consultarDetalleCTGDatos.cosecha
                            ' ctg is converted to text for storage, while the request sent it as
                            ' Long.
                            ag1Consulta(gi5).ctg = g4Respuesta.consultarDetalleCTGDatos.ctg.ToString

                            If g4Respuesta.consultarDetalleCTGDatos.cuitCanjeador Is Nothing Then
                            Else
                                ag1Consulta(gi5).cuitcanjeador = g4Respuesta.consultarDetalleCTGDatos.cuitCanjeador.ToString
                            End If

                            ag1Consulta(gi5).cuitdestintario = g4Respuesta.consultarDetalleCTGDatos.cuitDestinatario
                            ag1Consulta(gi5).cuitdestino = g4Respuesta.consultarDetalleCTGDatos.cuitDestino
                            ag1Consulta(gi5).cuittranportista = g4Respuesta.consultarDetalleCTGDatos.cuitTransportista

                            If g4Respuesta.consultarDetalleCTGDatos.establecimientoSpecified = True Then
                                ag1Consulta(gi5).establecimiento = g4Respuesta.consultarDetalleCTGDatos.establecimiento
                            Else
                                ag1Consulta(gi5).establecimiento = 0

                            End If


                            ag1Consulta(gi5).estado = g4Respuesta.consultarDetalleCTGDatos.estado
                            ag1Consulta(gi5).fechaemision = g4Respuesta.consultarDetalleCTGDatos.fechaEmision
                            ag1Consulta(gi5).fechavigenciadesde = g4Respuesta.consultarDetalleCTGDatos.fechaVigenciaDesde
                            ag1Consulta(gi5).fechaviigenciahasta = g4Respuesta.consultarDetalleCTGDatos.fechaVigenciaHasta
                            ag1Consulta(gi5).localidadorigen = g4Respuesta.consultarDetalleCTGDatos.localidadOrigen
                            ag1Consulta(gi5).localidaddestino = g4Respuesta.consultarDetalleCTGDatos.localidadDestino
                            ag1Consulta(gi5).especie = g4Respuesta.consultarDetalleCTGDatos.especie
                            ag1Consulta(gi5).pantente = g4Respuesta.consultarDetalleCTGDatos.patenteVehiculo
                            ag1Consulta(gi5).pesoneto = g4Respuesta.consultarDetalleCTGDatos.pesoNetoCarga
                            ag1Consulta(gi5).solicitante = g4Respuesta.consultarDetalleCTGDatos.solicitante

                            ag1Consulta(gi5).cuitcanjeador = g4Respuesta.consultarDetalleCTGDatos.cuitCanjeador
                            ag1Consulta(gi5).cuitdestino = g4Respuesta.consultarDetalleCTGDatos.cuitDestino

                            ag1Consulta(gi5).cuitdestintario = g4Respuesta.consultarDetalleCTGDatos.cuitDestinatario

                            ag1Consulta(gi5).detalle = g4Respuesta.consultarDetalleCTGDatos.detalle
                            ag1Consulta(gi5).kmrecorridos = CInt(g4Respuesta.consultarDetalleCTGDatos.kmARecorrer)

                            ag1Consulta(gi5).canjeadorComoRemitenteComercial = g4Respuesta.consultarDetalleCTGDatos.canjeadorComoRemitenteComercial

                            ag1Consulta(gi5).cantidadhoras = g4Respuesta.consultarDetalleCTGDatos.cantidadHoras
                            ag1Consulta(gi5).cosecha = g4Respuesta.consultarDetalleCTGDatos.cosecha
                            ag1Consulta(gi5).turno = g4Respuesta.consultarDetalleCTGDatos.turno
                            ag1Consulta(gi5).cuitCorredor = g4Respuesta.consultarDetalleCTGDatos.cuitCorredor

                            ' An absent tarifaReferencia becomes 0 here, as in the test branch.
                            If g4Respuesta.consultarDetalleCTGDatos.tarifaReferenciaSpecified = True Then
                                ag1Consulta(gi5).tarifaReferenciada = Convert.ToDouble(g4Respuesta.consultarDetalleCTGDatos.tarifaReferencia)
                            Else
                                ag1Consulta(gi5).tarifaReferenciada = 0
                            End If

                            If g4Respuesta.consultarDetalleCTGDatos.establecimientoSpecified = True Then
                                ag1Consulta(gi5).establecimiento = g4Respuesta.consultarDetalleCTGDatos.establecimiento
                            Else
                                ag1Consulta(gi5).establecimiento = 0
                            End If

                        Next


                    End If
                    ' This counts and copies the service errors whether or not detail data was
                    ' present.
                    If g4Respuesta.arrayErrores IsNot Nothing Then g1iRespuestaCTGErrorItemCantidad = g4Respuesta.arrayErrores.Length
                    Dim gi4 As Integer = g1iRespuestaCTGErrorItemCantidad - 1
                    If gi4 >= 0 Then
                        ReDim ag1RespuestaCTGErrores(gi4)
                        For gi3 = 0 To g1iRespuestaCTGErrorItemCantidad - 1
                            ag1RespuestaCTGErrores(gi3).descripcion = g4Respuesta.arrayErrores(gi3)
                        Next
                    End If

                Catch ex As SoapException
                    g4ConsultarDetalleCTG = False
                    gstrErrorMensaje = ex.Message
                    gstrErrorCodigo = ex.Code.ToString
                    strUltimoMensajeError = ex.Message
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 7
                    g4ConsultarDetalleCTG = False
                End Try
            End If


        End If
' This is the shared exit. Normal flow from both branches arrives here, as do both no-response
' jumps, the test one by falling through from its own label.
eg4ConsultarDetalleCTG2:

        ' g1ccNoEspecificar is cleared at the end of every call, whichever branch ran, so it does
        ' not carry over into later calls.
        g1ccNoEspecificar = Nothing

    End Function

    ''' <summary>
    ''' With no body, this returns the Boolean default False and touches no error fields.
    ''' </summary>
    Public Function gConfirmarCTG(ByVal strcuitRepresentado As String, ByVal strNumeroCTG As String, ByVal strNumeroCartaPorte As String,
                                ByVal strPesoNetoCarga As String, ByVal strCuitTransportista As String) As Boolean
    End Function

#End Region

    ''' <summary>
    ''' In test mode this returns True, because its Try block holds no statements. In any other mode
    ''' it returns False without setting a message or number, so the error fields keep whatever an
    ''' earlier call left.
    ''' </summary>
    Public Function oObtenerTipoGrano() As Boolean
        oObtenerTipoGrano = True

        If Modo = modoFiscal.Test Then

            If oObtenerTipoGrano Then
                Try

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 6
                    oObtenerTipoGrano = False
                End Try
            End If

        Else
            oObtenerTipoGrano = False
        End If

    End Function

    ''' <summary>
    ''' This calls the service's SEGDummy status operation, which needs no token or sign, unlike the
    ''' CTG query. The three reported server statuses go into the strsRespuestaDummy* strings, and a
    ''' failure is reported as error 6.
    ''' </summary>
    Public Function SDummy() As Boolean
        'deprecated 20170524
        SDummy = True

        ' Clearing the strings first means a failed call leaves them empty rather than showing an
        ' earlier result.
        strsRespuestaDummyDbServer = ""
        strsRespuestaDummyAuthServer = ""
        strsRespuestaDummyAppServer = ""

        If Modo = modoFiscal.Test Then

            If SDummy Then
                Try

                    Dim lrs As WSAFIPFE.sAFIPTest.DummyResponse

                    Dim lcliSAFIP As New WSAFIPFE.sAFIPTest.Service

                    If ProxyUserName = "" Then
                        'NO utiliza proxy
                    Else
                        lcliSAFIP.Proxy = proxydatos()
                    End If

                    ' The three fields copied below are the reply's database, authentication and
                    ' application server statuses.
                    lrs = lcliSAFIP.SEGDummy

                    strsRespuestaDummyDbServer = lrs.DbServer
                    strsRespuestaDummyAuthServer = lrs.AuthServer
                    strsRespuestaDummyAppServer = lrs.AppServer

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 6
                    SDummy = False
                End Try
            End If

        Else
            'MODO PRODUCCION
            If SDummy Then

                ' The reply is declared before the Try so the response dump after the Try block
                ' can reach it.
                Dim lrs As WSAFIPFE.sAFIP.DummyResponse = Nothing

                Try

                    Dim lcliSAFIP As New WSAFIPFE.sAFIP.Service

                    If ProxyUserName = "" Then
                        'NO utiliza proxy
                    Else
                        lcliSAFIP.Proxy = proxydatos()
                    End If

                    lrs = lcliSAFIP.SEGDummy

                    strsRespuestaDummyDbServer = lrs.DbServer
                    strsRespuestaDummyAuthServer = lrs.AuthServer
                    strsRespuestaDummyAppServer = lrs.AppServer

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 6
                    SDummy = False
                End Try

                ' Only the production branch writes the received XML. The dump runs after the Try,
                ' so it is attempted whether or not SEGDummy succeeded.
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim serializerFE0 As XmlSerializer = New XmlSerializer(GetType(WSAFIPFE.sAFIP.DummyResponse))
                        Dim twFE0 As TextWriter = New StreamWriter(ArchivoXMLRecibido)
                        serializerFE0.Serialize(twFE0, lrs)
                        twFE0.Close()
                    Catch exm As Exception
                        strArchivoXMLError = exm.Message
                    End Try
                End If

            End If
        End If

    End Function

#End Region

End Class
