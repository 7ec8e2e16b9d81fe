' Queries the carta de porte web services for a truck's detail by CTG number and for cartas de
' porte pending at a destination plant within a date range, keeping each reply in class-level
' fields for the caller to read afterward. Each query checks the licence where needed, then picks
' either the test or the production service proxy from Modo. The chosen path builds an Auth object
' from cuit and the stored token and sign, fills a request, optionally writes the request and the
' response to XML files, and calls the service. Errors returned by the service are loaded through
' the matching Cargar/RealCargar loader. Failures are reported through strUltimoMensajeError and
' iUltimoNumeroError, and the Boolean result only says whether a reply object came back.
Imports System.IO
Imports Microsoft.VisualBasic
Imports System
Imports System.Xml.Serialization
Imports System.Xml.XPath
Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Cryptography
Imports System.Net.Mail
Imports QRCoder

Partial Public Class Factura

#Region "Variables privadas para los objetos obtenidos"
#End Region

    ''' <summary>
    ''' Asks for the detail of one CTG, optionally on behalf of a requesting CUIT, and stores the
    ''' reply in xcpe2DetalleAutomotorDGRespuesta in test mode or in
    ''' xcpe2RealDetalleautomotorDGRespuesta otherwise. It returns True when the service returned an
    ''' object, even if that object carries errores, so callers must still inspect the error list.
    ''' It returns False when Auth setup fails (error 55), when the call throws (error 66) or when
    ''' the reply is Nothing. There is no licence check in this method.
    ''' </summary>
    Friend Function cpe2ConsultarDGPorCTG(ByVal cCuitSolicitante As String, ByVal cCTG As String) As Boolean

        Dim fResultado As Boolean = False
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        ' fResultado starts True so the Auth block below can veto it; it then gates the request
        ' stage.
        fResultado = True
        ' Both response fields and the error count are cleared up front, so a caller never reads a
        ' reply or errors left over from an earlier call or from the other mode.
        cpe2ErrorItemCantidad = 0
        xcpe2DetalleAutomotorDGRespuesta = Nothing
        xcpe2RealDetalleautomotorDGRespuesta = Nothing

        Dim iContador As Integer = 0

        ' The test and production branches are structurally identical but use distinct generated
        ' proxy namespaces, service URLs and response fields, so any change must be made in both.
        If Modo = modoFiscal.Test Then ' Ingresa en modo de pruebas

            Dim xAuth As New WSAFIPFEC.CPE2TEST.Auth
            Try
                ' CLng throws if cuit is empty or not numeric, which lands in the Catch as error
                ' 55 and skips the request entirely.
                xAuth.cuitRepresentada = CLng(cuit)
                xAuth.token = cpe2token
                xAuth.sign = cpe2sign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                fResultado = False
            End Try

            If fResultado Then
                Dim xSolicitud As New WSAFIPFEC.CPE2TEST.ConsultarAutomotorDGSolicitud
                xSolicitud.nroCTGSpecified = False
                ' Only an exactly empty CTG becomes 0, so a string of spaces still goes through
                ' the implicit string-to-number assignment on the next branch.
                If cCTG = "" Then
                    xSolicitud.nroCTG = 0
                Else
                    xSolicitud.nroCTG = cCTG
                End If
                xSolicitud.nroCTGSpecified = True

                ' A blank requesting CUIT sets the Specified flag to False, so XmlSerializer omits
                ' the element rather than sending 0.
                If cCuitSolicitante.Trim = "" Then
                    xSolicitud.cuitSolicitanteSpecified = False
                    xSolicitud.cuitSolicitante = 0
                Else
                    xSolicitud.cuitSolicitanteSpecified = True
                    xSolicitud.cuitSolicitante = cCuitSolicitante
                End If

                Try
                    Dim servicioCPE As New WSAFIPFEC.CPE2TEST.CpeService
                    servicioCPE.Url = cpe2DireccionServicioTestURL

                    ' A proxy is assigned only when a proxy user name is configured; otherwise the
                    ' service object keeps its default network settings.
                    If ProxyUserName = "" Then

                    Else
                        servicioCPE.Proxy = proxydatos()
                    End If

                    ' The request is written to disk before the call, so the file exists even if
                    ' the call then fails. A write failure only fills strArchivoXMLError and never
                    ' changes the result.
                    If ArchivoXMLEnviado = "" Then

                    Else
                        Try
                            Dim writer As StreamWriter
                            Dim serializer As XmlSerializer
                            serializer = New XmlSerializer(GetType(WSAFIPFEC.CPE2TEST.ConsultarAutomotorDGSolicitud))

                            ' Crear archivo de request
                            writer = New StreamWriter(ArchivoXMLEnviado)
                            serializer.Serialize(writer, xSolicitud)
                            writer.Close()

                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    ' A TimeOut of 0 leaves the proxy's default timeout in place; any other value
                    ' is passed straight to the service object.
                    If TimeOut = 0 Then
                    Else
                        servicioCPE.Timeout = TimeOut
                    End If

                    ' This is the single network call. Exceptions from it, including timeouts and
                    ' SOAP faults, fall to the Catch below as error 66.
                    xcpe2DetalleAutomotorDGRespuesta = servicioCPE.consultarCPEAutomotorDG(xAuth, xSolicitud)

                    If xcpe2DetalleAutomotorDGRespuesta Is Nothing Then
                        fResultado = False
                    Else
                        fResultado = True
                        ' A non-null errores array is passed to the loader together with
                        ' iContador, which starts at 0 for each call.
                        If xcpe2DetalleAutomotorDGRespuesta.errores Is Nothing Then
                        Else
                            cpe2CargarErrores(xcpe2DetalleAutomotorDGRespuesta.errores, iContador)
                        End If
                    End If

                Catch ex As Exception
                    ' The exception text replaces whatever message was set earlier, and fResultado
                    ' becomes False even if a partial response field was assigned.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    fResultado = False
                End Try

                ' This block sits outside the call's Try, so it runs whether the call succeeded or
                ' failed, after the response field has been set or left Nothing.
                If ArchivoXMLRecibido = "" Then

                Else
                    Try
                        Dim writer As StreamWriter
                        Dim serializer As XmlSerializer
                        serializer = New XmlSerializer(GetType(WSAFIPFEC.CPE2TEST.DetalleAutomotorDGRespuesta))

                        ' Crear archivo de respuesta
                        writer = New StreamWriter(ArchivoXMLRecibido)
                        serializer.Serialize(writer, xcpe2DetalleAutomotorDGRespuesta)
                        writer.Close()

                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If
        Else ' End Ingresa en modo de pruebas

            ' The production branch mirrors the test branch step for step, but uses the CPE2
            ' namespace, cpe2DireccionServicioURL and the Real response field and loader.
            Dim xAuth As New WSAFIPFEC.CPE2.Auth
            Try
                xAuth.cuitRepresentada = CLng(cuit)
                xAuth.token = cpe2token
                xAuth.sign = cpe2sign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                fResultado = False
            End Try

            If fResultado Then
                Dim xSolicitud As New WSAFIPFEC.CPE2.ConsultarAutomotorDGSolicitud
                xSolicitud.nroCTGSpecified = False
                If cCTG = "" Then
                    xSolicitud.nroCTG = 0
                Else
                    xSolicitud.nroCTG = cCTG
                End If
                xSolicitud.nroCTGSpecified = True

                If cCuitSolicitante.Trim = "" Then
                    xSolicitud.cuitSolicitanteSpecified = False
                    xSolicitud.cuitSolicitante = 0
                Else
                    xSolicitud.cuitSolicitanteSpecified = True
                    xSolicitud.cuitSolicitante = cCuitSolicitante
                End If

                Try
                    Dim servicioCPE As New WSAFIPFEC.CPE2.CpeService
                    servicioCPE.Url = cpe2DireccionServicioURL

                    If ProxyUserName = "" Then

                    Else
                        servicioCPE.Proxy = proxydatos()
                    End If

                    If ArchivoXMLEnviado = "" Then

                    Else
                        Try
                            Dim writer As StreamWriter
                            Dim serializer As XmlSerializer
                            serializer = New XmlSerializer(GetType(WSAFIPFEC.CPE2.ConsultarAutomotorDGSolicitud))

                            ' Crear archivo de request
                            writer = New StreamWriter(ArchivoXMLEnviado)
                            serializer.Serialize(writer, xSolicitud)
                            writer.Close()

                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    If TimeOut = 0 Then
                    Else
                        servicioCPE.Timeout = TimeOut
                    End If

                    ' The production reply goes into its own field, which is separate from the
                    ' test field used above.
                    xcpe2RealDetalleautomotorDGRespuesta = servicioCPE.consultarCPEAutomotorDG(xAuth, xSolicitud)

                    If xcpe2RealDetalleautomotorDGRespuesta Is Nothing Then
                        fResultado = False
                    Else
                        fResultado = True
                        If xcpe2RealDetalleautomotorDGRespuesta.errores Is Nothing Then
                        Else
                            ' Production errors go through cpe2RealCargarErrores because the error
                            ' types come from a different generated namespace than the test ones.
                            cpe2RealCargarErrores(xcpe2RealDetalleautomotorDGRespuesta.errores, iContador)
                        End If
                    End If

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    fResultado = False
                End Try

                If ArchivoXMLRecibido = "" Then

                Else
                    Try
                        Dim writer As StreamWriter
                        Dim serializer As XmlSerializer
                        serializer = New XmlSerializer(GetType(WSAFIPFEC.CPE2.DetalleAutomotorDGRespuesta))

                        ' Crear archivo de respuesta
                        writer = New StreamWriter(ArchivoXMLRecibido)
                        serializer.Serialize(writer, xcpe2RealDetalleautomotorDGRespuesta)
                        writer.Close()

                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If
        End If ' End Ingresa en modo fiscal

        Return fResultado

    End Function

    ''' <summary>
    ''' Public entry point for the destination query with no carta de porte type filter. For
    ''' versions 20 and 21 it forwards to the cpe2 variant with type 0; for any other version it
    ''' delegates to cpeconsultarCPEPPendientesDestino.
    ''' </summary>
    Public Function cpeconsultarPorDestino(ByVal cPlanta As String, ByVal cDesde As String, ByVal cHasta As String) As Boolean

        ' VB's Or evaluates both licence lookups. If either returns "SI", the call proceeds.
        If getLicenciaInfo(30, 0) = "SI" Or getLicenciaInfo(34, 0) = "SI" Then
        Else
            ' Without a licence, only fiscal mode is blocked, so test mode still runs unlicensed.
            ' In that case strUltimoMensajeError holds the licence message and iUltimoNumeroError
            ' is left untouched.
            If Modo = modoFiscal.Fiscal Then
                strUltimoMensajeError = getLicenciaMal()
                Return False
            End If
        End If

        ' For example, cpeVersion = 21 routes to the cpe2 method and passes 0 as the type, while
        ' cpeVersion = 1 uses the older three-argument method.
        If cpeVersion = 20 Or cpeVersion = 21 Then
            Return cpe2consultarCPEPPendientesDestino2(cPlanta, cDesde, cHasta, 0)
        Else
            Return cpeconsultarCPEPPendientesDestino(cPlanta, cDesde, cHasta)
        End If
    End Function

    ''' <summary>
    ''' Same destination query as above, but with a carta de porte type filter where nTipoCPE = 0
    ''' means no filter. For versions 20 and 21 it forwards to the cpe2 method; otherwise it runs
    ''' the query inline against the CPE or CPETest service. The reply lands in
    ''' xcpeConsultarCPEPorDestinoRespuesta for test or in xcpeRealConsultarCPEPorDestinoRespuesta
    ''' for production.
    ''' </summary>
    Public Function cpeconsultarCPEPPendientesDestino2(ByVal cPlanta As String, ByVal cDesde As String, ByVal cHasta As String, ByVal nTipoCPE As Integer) As Boolean


        ' This is the same licence gate as the simpler entry point, repeated because this method
        ' is also public and can be called directly.
        If getLicenciaInfo(30, 0) = "SI" Or getLicenciaInfo(34, 0) = "SI" Then
        Else
            If Modo = modoFiscal.Fiscal Then
                strUltimoMensajeError = getLicenciaMal()
                Return False
            End If
        End If

        ' When the call is forwarded, none of the state resets below happen here; they are left to
        ' the cpe2 method.
        If cpeVersion = 20 Or cpeVersion = 21 Then
            Return cpe2consultarCPEPPendientesDestino2(cPlanta, cDesde, cHasta, nTipoCPE)
        Else
            Dim fResultado As Boolean = False
            strUltimoMensajeError = ""
            iUltimoNumeroError = 0
            fResultado = True
            cpeErrorItemCantidad = 0
            ' Both mode-specific reply fields and cpeErrorItemCantidad are cleared so a failed
            ' call leaves no stale reply for the caller to read.
            xcpeConsultarCPEPorDestinoRespuesta = Nothing
            xcpeRealConsultarCPEPorDestinoRespuesta = Nothing

            Dim iContador As Integer = 0

            ' These branches use cpetoken and cpesign rather than the cpe2 credentials used by the
            ' CTG query.
            If Modo = modoFiscal.Test Then ' Ingresa en modo de pruebas

                Dim xAuth As New WSAFIPFEC.CPETest.Auth
                Try
                    xAuth.cuitRepresentada = CLng(cuit)
                    xAuth.token = cpetoken
                    xAuth.sign = cpesign
                Catch ex As Exception
                    iUltimoNumeroError = 55
                    strUltimoMensajeError = ex.Message
                    fResultado = False
                End Try

                If fResultado Then
                    Dim xSolicitud As New WSAFIPFEC.CPETest.ConsultarCPEPorDestinoSolicitud
                    ' An empty or whitespace-only plant becomes "0" so that CLng has something to
                    ' convert. For example, "  " is sent as planta 0.
                    If cPlanta.Trim = "" Then
                        cPlanta = "0"
                    End If
                    xSolicitud.planta = CLng(cPlanta)
                    ' Dates must be exactly eight digits, year then month then day with no
                    ' separators, for example yyyyMMdd. Any other form ends in error 55 before the
                    ' service is contacted.
                    Try
                        xSolicitud.fechaPartidaDesde = Date.ParseExact(cDesde, "yyyyMMdd", Nothing)
                        xSolicitud.fechaPartidaHasta = Date.ParseExact(cHasta, "yyyyMMdd", Nothing)
                    Catch ex As Exception
                        ' A date parse failure returns False immediately, so neither the request
                        ' nor the response file is written for that call.
                        iUltimoNumeroError = 55
                        strUltimoMensajeError = ex.Message
                        Return False
                    End Try
                    ' Type 0 clears the Specified flag so the element is left out. A nonzero
                    ' value, for example 1, sets the flag and sends tipoCartaPorte = 1.
                    If nTipoCPE = 0 Then
                        xSolicitud.tipoCartaPorteSpecified = False

                    Else
                        xSolicitud.tipoCartaPorteSpecified = True
                        xSolicitud.tipoCartaPorte = nTipoCPE
                    End If

                    Try
                        Dim servicioCPE As New WSAFIPFEC.CPETest.CpeService
                        servicioCPE.Url = cpeDireccionServicioTestURL

                        If ProxyUserName = "" Then

                        Else
                            servicioCPE.Proxy = proxydatos()
                        End If

                        If ArchivoXMLEnviado = "" Then

                        Else
                            Try
                                Dim writer As StreamWriter
                                Dim serializer As XmlSerializer
                                serializer = New XmlSerializer(GetType(WSAFIPFEC.CPETest.ConsultarCPEPorDestinoSolicitud))

                                ' Crear archivo de request
                                writer = New StreamWriter(ArchivoXMLEnviado)
                                serializer.Serialize(writer, xSolicitud)
                                writer.Close()

                            Catch ex As Exception
                                strArchivoXMLError = ex.Message
                            End Try
                        End If

                        If TimeOut = 0 Then
                        Else
                            servicioCPE.Timeout = TimeOut
                        End If

                        ' The test reply is stored in the non-Real field, which the caller reads
                        ' after a test-mode call.
                        xcpeConsultarCPEPorDestinoRespuesta = servicioCPE.consultarCPEPorDestino(xAuth, xSolicitud)

                        If xcpeConsultarCPEPorDestinoRespuesta Is Nothing Then
                            fResultado = False
                        Else
                            fResultado = True
                            ' As with the CTG query, a non-null reply counts as success even when
                            ' it lists errors; the loader receives them starting from counter 0.
                            If xcpeConsultarCPEPorDestinoRespuesta.errores Is Nothing Then
                            Else
                                cpeCargarErrores(xcpeConsultarCPEPorDestinoRespuesta.errores, iContador)
                            End If
                        End If

                    Catch ex As Exception
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 66
                        fResultado = False
                    End Try

                    ' The response file is written after the Try, so it is attempted even when the
                    ' call threw or returned Nothing.
                    If ArchivoXMLRecibido = "" Then

                    Else
                        Try
                            Dim writer As StreamWriter
                            Dim serializer As XmlSerializer
                            serializer = New XmlSerializer(GetType(WSAFIPFEC.CPETest.ConsultarCPEPorDestinoRespuesta))

                            ' Crear archivo de respuesta
                            writer = New StreamWriter(ArchivoXMLRecibido)
                            serializer.Serialize(writer, xcpeConsultarCPEPorDestinoRespuesta)
                            writer.Close()

                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If
                End If
            Else ' End Ingresa en modo de pruebas

                ' The production branch repeats the test logic with the CPE namespace,
                ' cpeDireccionServicioURL and the Real field and loader.
                Dim xAuth As New WSAFIPFEC.CPE.Auth
                Try
                    xAuth.cuitRepresentada = CLng(cuit)
                    xAuth.token = cpetoken
                    xAuth.sign = cpesign
                Catch ex As Exception
                    iUltimoNumeroError = 55
                    strUltimoMensajeError = ex.Message
                    fResultado = False
                End Try

                If fResultado Then
                    Dim xSolicitud As New WSAFIPFEC.CPE.ConsultarCPEPorDestinoSolicitud
                    If cPlanta.Trim = "" Then
                        cPlanta = "0"
                    End If
                    ' Same empty-plant rule as the test branch, so both modes send identical
                    ' planta values for identical input.
                    xSolicitud.planta = CLng(cPlanta)
                    Try
                        xSolicitud.fechaPartidaDesde = Date.ParseExact(cDesde, "yyyyMMdd", Nothing)
                        xSolicitud.fechaPartidaHasta = Date.ParseExact(cHasta, "yyyyMMdd", Nothing)
                    Catch ex As Exception
                        iUltimoNumeroError = 55
                        strUltimoMensajeError = ex.Message
                        ' In production, a bad date likewise exits early with error 55, before any
                        ' proxy is built or any file is written.
                        Return False
                    End Try
                    If nTipoCPE = 0 Then
                        xSolicitud.tipoCartaPorteSpecified = False

                    Else
                        xSolicitud.tipoCartaPorteSpecified = True
                        xSolicitud.tipoCartaPorte = nTipoCPE
                    End If

                    Try
                        Dim servicioCPE As New WSAFIPFEC.CPE.CpeService
                        servicioCPE.Url = cpeDireccionServicioURL

                        If ProxyUserName = "" Then

                        Else
                            servicioCPE.Proxy = proxydatos()
                        End If

                        If ArchivoXMLEnviado = "" Then

                        Else
                            Try
                                Dim writer As StreamWriter
                                Dim serializer As XmlSerializer
                                serializer = New XmlSerializer(GetType(WSAFIPFEC.CPE.ConsultarCPEPorDestinoSolicitud))

                                ' Crear archivo de request
                                writer = New StreamWriter(ArchivoXMLEnviado)
                                serializer.Serialize(writer, xSolicitud)
                                writer.Close()

                            Catch ex As Exception
                                strArchivoXMLError = ex.Message
                            End Try
                        End If

                        If TimeOut = 0 Then
                        Else
                            servicioCPE.Timeout = TimeOut
                        End If

                        ' The production reply is kept apart from the test reply so that each
                        ' mode's loader and serializer use matching types.
                        xcpeRealConsultarCPEPorDestinoRespuesta = servicioCPE.consultarCPEPorDestino(xAuth, xSolicitud)

                        If xcpeRealConsultarCPEPorDestinoRespuesta Is Nothing Then
                            fResultado = False
                        Else
                            fResultado = True
                            If xcpeRealConsultarCPEPorDestinoRespuesta.errores Is Nothing Then
                            Else
                                ' Production errors are loaded through cpeRealCargarErrores, which
                                ' is the counterpart of cpeCargarErrores for the CPE namespace
                                ' types.
                                cpeRealCargarErrores(xcpeRealConsultarCPEPorDestinoRespuesta.errores, iContador)
                            End If
                        End If

                    Catch ex As Exception
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 66
                        fResultado = False
                    End Try

                    ' As in test mode, the response file is written regardless of the call's
                    ' outcome; a failed write only sets strArchivoXMLError.
                    If ArchivoXMLRecibido = "" Then

                    Else
                        Try
                            Dim writer As StreamWriter
                            Dim serializer As XmlSerializer
                            serializer = New XmlSerializer(GetType(WSAFIPFEC.CPE.ConsultarCPEPorDestinoRespuesta))

                            ' Crear archivo de respuesta
                            writer = New StreamWriter(ArchivoXMLRecibido)
                            serializer.Serialize(writer, xcpeRealConsultarCPEPorDestinoRespuesta)
                            writer.Close()

                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If
                End If
            End If
            ' This returns False if Auth setup failed, the call threw, or the reply was Nothing;
            ' it returns True otherwise, even when the reply carries service errors.
            Return fResultado
        End If
    End Function


End Class
