' Queries the transport-document web service for documents pending at a destination and documents
' pending resolution, choosing between an older and a newer service generation according to
' cpeVersion. The two public entry points only dispatch. The worker functions build an Auth from
' cuit plus a stored token and sign, fill a request, call the test or production proxy depending
' on Modo, and keep the answer in a class-level response field. All workers share the class's
' error state (strUltimoMensajeError, iUltimoNumeroError, the per-generation error counters) and
' its optional XML dump paths. Token, sign and service URLs are read from the instance, so they
' must be set before any call.
Imports System.Data.SqlClient
Imports System.IO
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization
Imports System.Security.Cryptography
Imports System.ServiceModel
Imports QRCoder


Partial Public Class Factura


#Region "Deposito y Transporte"



    ''' <summary>
    ''' Entry point for the pending-at-destination query. Versions 20 and 21 go to the
    ''' newer-generation worker. Every other value, including 220 and 221, goes to
    ''' cpeconsultarCPEPPendientesDestino2. The type argument is fixed at 0, so a call made through
    ''' here never filters by document type.
    ''' </summary>
    Function cpeconsultarCPEPPendientesDestino(ByVal cPlanta As String, ByVal cDesde As String, ByVal cHasta As String) As Boolean
        If cpeVersion = 20 Or cpeVersion = 21 Then
            Return cpe2consultarCPEPPendientesDestino2(cPlanta, cDesde, cHasta, 0)
        Else
            Return cpeconsultarCPEPPendientesDestino2(cPlanta, cDesde, cHasta, 0)
        End If
    End Function

    ''' <summary>
    ''' Entry point for the pending-resolution query with profile "0", which every worker maps to
    ''' Depositante. Versions 20, 21, 220 and 221 go straight to the newer worker. Anything else
    ''' reaches cpeconsultarCPEPPendientesDeResolucion2, which also redirects 240, so version 240
    ''' ends in the newer worker one hop later.
    ''' </summary>
    Function cpeconsultarCPEPPendientesDeResolucion(ByVal cPlanta As String) As Boolean
        If cpeVersion = 20 Or cpeVersion = 21 Or cpeVersion = 220 Or cpeVersion = 221 Then
            Return cpe2consultarCPEPPendientesDeResolucion2(cPlanta, "0")
        Else
            Return cpeconsultarCPEPPendientesDeResolucion2(cPlanta, "0")
        End If
    End Function
    ''' <summary>
    ''' The version check below sends 20, 21, 220, 221 and 240 to the newer worker before any state
    ''' is touched, so only other versions run this body. The result is True whenever the service
    ''' answered without an exception, even if the answer carries errors. Callers must also look at
    ''' the loaded errors, not just the Boolean.
    ''' </summary>
    Function cpeconsultarCPEPPendientesDeResolucion2(ByVal cPlanta As String, ByVal cPerfil As String) As Boolean
        If cpeVersion = 20 Or cpeVersion = 21 Or cpeVersion = 220 Or cpeVersion = 221 Or cpeVersion = 240 Then
            Return cpe2consultarCPEPPendientesDeResolucion2(cPlanta, cPerfil)
        End If

        ' The shared error state is reset first so the caller never sees messages left from a
        ' previous call. bRes starts True because the Auth step flips it to False on failure, and
        ' that flag gates every later step.
        Dim bRes As Boolean = False
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        bRes = True
        cpeErrorItemCantidad = 0

        ' Both response fields are cleared, not only the one for the current Modo. Afterwards only
        ' the field matching the mode can hold a value, so a stale answer from the other mode
        ' cannot be read as this one.
        xcpeConsultarCPEPPendientesDeResolucionRespuesta = Nothing
        xcpeRealConsultarCPEPPendientesDeResolucionRespuesta = Nothing

        Dim lStartTime As Integer = 0


        ' The test and production branches run the same steps against different generated proxy
        ' types, URL fields, response fields and error loaders. A change to one branch has to be
        ' repeated in the other.
        If Modo = modoFiscal.Test Then

            Dim oAuth As New WSAFIPFEC.CPETest.Auth
            ' CLng(cuit) throws on an empty or non-numeric cuit. That becomes error 55 and skips
            ' the request, the service call and the XML dump, so the method returns False and
            ' writes no file.
            Try
                oAuth.cuitRepresentada = CLng(cuit)
                oAuth.token = cpetoken
                oAuth.sign = cpesign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bRes = False
            End Try
            If bRes Then

                Dim oPresentacion As New WSAFIPFEC.CPETest.ConsultarCPEPPendientesDeResolucionSolicitud

                ' A blank or whitespace planta becomes "0". The CInt conversion is outside any Try
                ' in this method, so a non-numeric value such as "A1" throws straight to the
                ' caller instead of setting an error number.
                If cPlanta.Trim() = "" Then
                    cPlanta = "0"
                End If
                oPresentacion.planta = CInt(cPlanta)


                Dim cSVCPerfil As String
                cSVCPerfil = cPerfil.ToUpper()


                ' Profile matching ignores case: "1", "d" or "D" select Transportista. Every other
                ' value, including "0", "" and "2", falls through to Depositante.
                If cSVCPerfil = "1" OrElse cSVCPerfil = "D" Then
                    oPresentacion.perfil = WSAFIPFEC.CPETest.SolicitanteDestino.Transportista
                Else
                    oPresentacion.perfil = WSAFIPFEC.CPETest.SolicitanteDestino.Depositante


                End If

                ' Realizar la consulta al Web Service
                Try
                    Dim oWebService As New WSAFIPFEC.CPETest.CpeService

                    'Cargamos la direccion del Servicio WEB

                    oWebService.Url = cpeDireccionServicioTestURL

                    ' The proxy is replaced only when a proxy user name is configured. Otherwise
                    ' the service keeps its default proxy settings.
                    If ProxyUserName = "" Then
                    Else
                        oWebService.Proxy = proxydatos()
                    End If

                    ' A TimeOut of 0 keeps the proxy class's default timeout. Any other value is
                    ' applied as the request timeout in milliseconds.
                    If TimeOut <> 0 Then
                        oWebService.Timeout = TimeOut
                    End If
                    xcpeConsultarCPEPPendientesDeResolucionRespuesta = oWebService.consultarCPEPPendientesDeResolucion(oAuth, oPresentacion)
                    ' A Nothing response counts as failure, but control jumps to fin instead of
                    ' returning, so the received-XML dump still runs.
                    If xcpeConsultarCPEPPendientesDeResolucionRespuesta Is Nothing Then
                        bRes = False
                        GoTo fin
                    End If

                    ' bRes is True here even if service-reported errors follow. cpeCargarErrores
                    ' only loads those errors for the caller and does not change the result.
                    bRes = True
                    'Devuelvo Errores
                    If Not xcpeConsultarCPEPPendientesDeResolucionRespuesta.errores Is Nothing Then
                        cpeCargarErrores(xcpeConsultarCPEPPendientesDeResolucionRespuesta.errores, 0)
                    End If

                Catch ex As Exception
                    ' Any exception from building the proxy or making the call becomes error 66
                    ' with the exception's message. bRes turns False, but control still falls
                    ' through to fin.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bRes = False
                End Try
' fin is reached on success, on a Nothing response and after a caught exception, so the dump holds
' whatever the response field contains at that point. A failed write only sets strArchivoXMLError
' and never changes the result.
fin:
                'Grabamos el archivo XML de la respuesta
                If Me.ArchivoXMLRecibido <> "" Then
                    Try
                        Dim serial2 As New XmlSerializer(GetType(WSAFIPFEC.CPETest.ConsultarCPEPPendientesDeResolucionRespuesta))
                        Dim writer2 As New StreamWriter(ArchivoXMLRecibido)
                        serial2.Serialize(writer2, xcpeConsultarCPEPPendientesDeResolucionRespuesta)
                        writer2.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If
        Else

            ' The production branch follows the same flow as the test branch, using the CPE proxy,
            ' cpeDireccionServicioURL, the xcpeReal response field and cpeRealCargarErrores.
            Dim oAuth As New WSAFIPFEC.CPE.Auth
            Try
                oAuth.cuitRepresentada = CLng(cuit)
                oAuth.token = cpetoken
                oAuth.sign = cpesign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bRes = False
            End Try
            If bRes Then

                Dim oPresentacion As New WSAFIPFEC.CPE.ConsultarCPEPPendientesDeResolucionSolicitud

                If cPlanta.Trim() = "" Then
                    cPlanta = "0"
                End If
                oPresentacion.planta = CInt(cPlanta)


                Dim cSVCPerfil As String
                cSVCPerfil = cPerfil.ToUpper()


                If cSVCPerfil = "1" OrElse cSVCPerfil = "D" Then
                    oPresentacion.perfil = WSAFIPFEC.CPE.SolicitanteDestino.Transportista
                Else
                    oPresentacion.perfil = WSAFIPFEC.CPE.SolicitanteDestino.Depositante
                End If

                ' Realizar la consulta al Web Service
                Try
                    Dim oWebService As New WSAFIPFEC.CPE.CpeService

                    'Cargamos la direccion del Servicio WEB
                    oWebService.Url = cpeDireccionServicioURL
                    If ProxyUserName = "" Then
                    Else
                        oWebService.Proxy = proxydatos()
                    End If

                    If TimeOut <> 0 Then
                        oWebService.Timeout = TimeOut
                    End If

                    ' The answer goes into the production-only field, so callers in production
                    ' mode must read xcpeRealConsultarCPEPPendientesDeResolucionRespuesta, not the
                    ' test field.
                    xcpeRealConsultarCPEPPendientesDeResolucionRespuesta = oWebService.consultarCPEPPendientesDeResolucion(oAuth, oPresentacion)
                    If xcpeRealConsultarCPEPPendientesDeResolucionRespuesta Is Nothing Then
                        bRes = False
                        GoTo fin2
                    End If

                    bRes = True
                    'Devuelvo Errores
                    If Not xcpeRealConsultarCPEPPendientesDeResolucionRespuesta.errores Is Nothing Then
                        cpeRealCargarErrores(xcpeRealConsultarCPEPPendientesDeResolucionRespuesta.errores, 0)
                    End If

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bRes = False
                End Try
' fin2 plays the same role as fin for production. It runs after success, a Nothing answer or a
' caught exception, and a write error never alters bRes.
fin2:
                'Grabamos el archivo XML de la respuesta
                If Me.ArchivoXMLRecibido <> "" Then
                    Try
                        Dim serial2 As New XmlSerializer(GetType(WSAFIPFEC.CPE.ConsultarCPEPPendientesDeResolucionRespuesta))
                        Dim writer2 As New StreamWriter(ArchivoXMLRecibido)
                        serial2.Serialize(writer2, xcpeRealConsultarCPEPPendientesDeResolucionRespuesta)
                        writer2.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If
        End If

        Return bRes

    End Function
#End Region


#Region "CPE2"


    ''' <summary>
    ''' Newer-generation query for documents by destination plant and departure date range. Unlike
    ''' the pending-resolution workers, it also dumps the outgoing request to ArchivoXMLEnviado
    ''' before calling the service. nTipoCPE 0 means no type filter, and any other value is sent as
    ''' the type.
    ''' </summary>
    Friend Function cpe2consultarCPEPPendientesDestino2(ByVal cPlanta As String, ByVal cDesde As String, ByVal cHasta As String, ByVal nTipoCPE As Integer) As Boolean
        Dim bRes As Boolean = False
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        bRes = True
        cpe2ErrorItemCantidad = 0

        ' Both generation-2 destination fields are cleared so that only the field for the current
        ' Modo can be filled by this call.
        xcpe2ConsultarcpePorDestinoRespuesta = Nothing
        xcpe2RealConsultarcpePorDestinoRespuesta = Nothing

        Dim lStartTime As Integer = 0


        If Modo = modoFiscal.Test Then


            Dim oAuth As New WSAFIPFEC.CPE2TEST.Auth
            Try
                oAuth.cuitRepresentada = CLng(cuit)
                oAuth.token = cpe2token
                oAuth.sign = cpe2sign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bRes = False
            End Try
            If bRes Then

                Dim oConsultarCPEPorDestino As New WSAFIPFEC.CPE2TEST.ConsultarCPEPorDestinoSolicitud

                If cPlanta.Trim() = "" Then
                    cPlanta = "0"
                End If
                ' A blank planta becomes "0". CLng runs first and rounds fractions to the nearest
                ' even value on ties, so "12.5" gives 12 and "13.5" gives 14. CInt then throws
                ' OverflowException for anything outside Int32. Neither conversion is inside a
                ' Try, so a bad value escapes to the caller.
                oConsultarCPEPorDestino.planta = CInt(CLng(cPlanta))


                Try
                    ' Both dates must match the yyyyMMdd format exactly: eight digits in year,
                    ' month, day order. An empty string or any separator fails. This failure
                    ' returns False at once with error 55, so unlike the other failures it skips
                    ' both the request and the response XML dumps.
                    oConsultarCPEPorDestino.fechaPartidaDesde = DateTime.ParseExact(cDesde, "yyyyMMdd", Nothing)
                    oConsultarCPEPorDestino.fechaPartidaHasta = DateTime.ParseExact(cHasta, "yyyyMMdd", Nothing)
                Catch ex As Exception
                    iUltimoNumeroError = 55
                    strUltimoMensajeError = ex.Message
                    Return False
                End Try
                ' tipoCartaPorteSpecified follows the XmlSerializer convention for optional value
                ' fields. When False, tipoCartaPorte is left out of the request entirely, so 0
                ' means no filter rather than a filter on type 0.
                If nTipoCPE = 0 Then
                    oConsultarCPEPorDestino.tipoCartaPorteSpecified = False
                Else
                    oConsultarCPEPorDestino.tipoCartaPorteSpecified = True
                    oConsultarCPEPorDestino.tipoCartaPorte = nTipoCPE
                End If

                ' Realizar la consulta al Web Service
                Try
                    Dim oWebService As New WSAFIPFEC.CPE2TEST.CpeService

                    'Cargamos la direccion del Servicio WEB

                    oWebService.Url = cpe2DireccionServicioTestURL

                    If ProxyUserName = "" Then
                    Else
                        oWebService.Proxy = proxydatos()
                    End If

                    ' The request is serialized before the timeout is set and before the call, so
                    ' the sent-XML file exists even when the call then fails. A write error is
                    ' recorded in strArchivoXMLError and the call still goes ahead.
                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim serial2 As New XmlSerializer(GetType(WSAFIPFEC.CPE2TEST.ConsultarCPEPorDestinoSolicitud))
                            Dim writer2 As New StreamWriter(ArchivoXMLEnviado)
                            serial2.Serialize(writer2, oConsultarCPEPorDestino)
                            writer2.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    If TimeOut <> 0 Then
                        oWebService.Timeout = TimeOut
                    End If
                    ' The answer is stored in the test-mode field. Any returned errores go through
                    ' cpe2CargarErrores, and bRes stays True no matter how many errors arrive.
                    xcpe2ConsultarcpePorDestinoRespuesta = oWebService.consultarCPEPorDestino(oAuth, oConsultarCPEPorDestino)
                    If xcpe2ConsultarcpePorDestinoRespuesta Is Nothing Then
                        bRes = False
                        GoTo fin
                    End If

                    bRes = True
                    'Devuelvo Errores
                    If Not xcpe2ConsultarcpePorDestinoRespuesta.errores Is Nothing Then
                        cpe2CargarErrores(xcpe2ConsultarcpePorDestinoRespuesta.errores, 0)
                    End If

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bRes = False
                End Try
' Reached after success, a Nothing answer or a caught exception. It is not reached after a
' date-parse failure, which already returned.
fin:
                'Grabamos el archivo XML de la respuesta
                If Me.ArchivoXMLRecibido <> "" Then
                    Try
                        Dim serial2 As New XmlSerializer(GetType(WSAFIPFEC.CPE2TEST.ConsultarCPEPorDestinoRespuesta))
                        Dim writer2 As New StreamWriter(ArchivoXMLRecibido)
                        serial2.Serialize(writer2, xcpe2ConsultarcpePorDestinoRespuesta)
                        writer2.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If
        Else


            ' The production branch mirrors the test branch, using the CPE2 proxy,
            ' cpe2DireccionServicioURL, the xcpe2Real response field and cpe2RealCargarErrores.
            Dim oAuth As New WSAFIPFEC.CPE2.Auth
            Try
                oAuth.cuitRepresentada = CLng(cuit)
                oAuth.token = cpe2token
                oAuth.sign = cpe2sign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bRes = False
            End Try
            If bRes Then

                Dim oConsultarCPEPorDestino As New WSAFIPFEC.CPE2.ConsultarCPEPorDestinoSolicitud

                If cPlanta.Trim() = "" Then
                    cPlanta = "0"
                End If
                ' Same conversion rule as in the test branch: blank becomes 0, and CLng then CInt
                ' conversion errors propagate to the caller.
                oConsultarCPEPorDestino.planta = CInt(CLng(cPlanta))


                Try
                    oConsultarCPEPorDestino.fechaPartidaDesde = DateTime.ParseExact(cDesde, "yyyyMMdd", Nothing)
                    oConsultarCPEPorDestino.fechaPartidaHasta = DateTime.ParseExact(cHasta, "yyyyMMdd", Nothing)
                Catch ex As Exception
                    iUltimoNumeroError = 55
                    strUltimoMensajeError = ex.Message
                    Return False
                End Try
                If nTipoCPE = 0 Then
                    oConsultarCPEPorDestino.tipoCartaPorteSpecified = False
                Else
                    oConsultarCPEPorDestino.tipoCartaPorteSpecified = True
                    oConsultarCPEPorDestino.tipoCartaPorte = nTipoCPE
                End If

                ' Realizar la consulta al Web Service
                Try
                    Dim oWebService As New WSAFIPFEC.CPE2.CpeService

                    'Cargamos la direccion del Servicio WEB
                    oWebService.Url = cpe2DireccionServicioURL
                    If ProxyUserName = "" Then
                    Else
                        oWebService.Proxy = proxydatos()
                    End If
                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim serial2 As New XmlSerializer(GetType(WSAFIPFEC.CPE2.ConsultarCPEPorDestinoSolicitud))
                            Dim writer2 As New StreamWriter(ArchivoXMLEnviado)
                            serial2.Serialize(writer2, oConsultarCPEPorDestino)
                            writer2.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If
                    If TimeOut <> 0 Then
                        oWebService.Timeout = TimeOut
                    End If

                    ' The production answer lands in xcpe2RealConsultarcpePorDestinoRespuesta.
                    ' Errors are loaded through cpe2RealCargarErrores, which feeds the same
                    ' cpe2ErrorItemCantidad reset at entry.
                    xcpe2RealConsultarcpePorDestinoRespuesta = oWebService.consultarCPEPorDestino(oAuth, oConsultarCPEPorDestino)
                    If xcpe2RealConsultarcpePorDestinoRespuesta Is Nothing Then
                        bRes = False
                        GoTo fin2
                    End If

                    bRes = True
                    'Devuelvo Errores
                    If Not xcpe2RealConsultarcpePorDestinoRespuesta.errores Is Nothing Then
                        cpe2RealCargarErrores(xcpe2RealConsultarcpePorDestinoRespuesta.errores, 0)
                    End If

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bRes = False
                End Try
' Dumps the production answer, or Nothing, after every path that passed the date parse and Auth
' steps.
fin2:
                'Grabamos el archivo XML de la respuesta
                If Me.ArchivoXMLRecibido <> "" Then
                    Try
                        Dim serial2 As New XmlSerializer(GetType(WSAFIPFEC.CPE2.ConsultarCPEPorDestinoRespuesta))
                        Dim writer2 As New StreamWriter(ArchivoXMLRecibido)
                        serial2.Serialize(writer2, xcpe2RealConsultarcpePorDestinoRespuesta)
                        writer2.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If
        End If

        Return bRes

    End Function


#End Region


#Region "Componentes"

#Region "CPE2 Metodos"

    ''' <summary>
    ''' Newer-generation pending-resolution worker, reached from both older entry points for the
    ''' versions they list. It follows the same flow as the older worker but uses cpe2token and
    ''' cpe2sign, and production calls must first pass a license check.
    ''' </summary>
    Friend Function cpe2consultarCPEPPendientesDeResolucion2(ByVal cPlanta As String, ByVal cPerfil As String) As Boolean
        Dim bRes As Boolean = False
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        bRes = True
        cpe2ErrorItemCantidad = 0

        ' Both generation-2 resolution fields are reset so that a stale answer from the other mode
        ' cannot survive this call.
        xcpe2ConsultarcpePPendientesDeResolucionRespuesta = Nothing
        xcpe2RealConsultarcpePPendientesDeResolucionRespuesta = Nothing

        Dim lStartTime As Integer = 0


        If Modo = modoFiscal.Test Then

            Dim oAuth As New WSAFIPFEC.CPE2TEST.Auth
            Try
                oAuth.cuitRepresentada = CLng(cuit)
                oAuth.token = cpe2token
                oAuth.sign = cpe2sign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bRes = False
            End Try
            If bRes Then

                Dim oPresentacion As New WSAFIPFEC.CPE2TEST.ConsultarCPEPPendientesDeResolucionSolicitud

                If cPlanta.Trim() = "" Then
                    cPlanta = "0"
                End If
                ' A blank planta becomes "0". A non-numeric value makes CInt throw outside any Try
                ' here, so the exception reaches the caller.
                oPresentacion.planta = CInt(cPlanta)


                Dim cSVCPerfil As String
                cSVCPerfil = cPerfil.ToUpper()

                ' "1" or "D", in either case, selects Transportista and everything else selects
                ' Depositante. The entry point's fixed "0" therefore always queries as
                ' Depositante.
                If cSVCPerfil = "1" OrElse cSVCPerfil = "D" Then
                    oPresentacion.perfil = WSAFIPFEC.CPE2TEST.SolicitanteDestino.Transportista
                Else
                    oPresentacion.perfil = WSAFIPFEC.CPE2TEST.SolicitanteDestino.Depositante
                End If

                ' Realizar la consulta al Web Service
                Try
                    Dim oWebService As New WSAFIPFEC.CPE2TEST.CpeService

                    'Cargamos la direccion del Servicio WEB
                    oWebService.Url = cpe2DireccionServicioTestURL
                    If ProxyUserName = "" Then
                    Else
                        oWebService.Proxy = proxydatos()
                    End If

                    If TimeOut <> 0 Then
                        oWebService.Timeout = TimeOut
                    End If
                    ' The test answer is kept in
                    ' xcpe2ConsultarcpePPendientesDeResolucionRespuesta. Unlike the destination
                    ' query, no request XML is written before this call.
                    xcpe2ConsultarcpePPendientesDeResolucionRespuesta = oWebService.consultarCPEPPendientesDeResolucion(oAuth, oPresentacion)
                    If xcpe2ConsultarcpePPendientesDeResolucionRespuesta Is Nothing Then
                        bRes = False
                        GoTo fin
                    End If

                    bRes = True
                    'Devuelvo Errores
                    If Not xcpe2ConsultarcpePPendientesDeResolucionRespuesta.errores Is Nothing Then
                        cpe2CargarErrores(xcpe2ConsultarcpePPendientesDeResolucionRespuesta.errores, 0)
                    End If

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bRes = False
                End Try
' Runs after success, a Nothing answer or a caught exception. A write failure only fills
' strArchivoXMLError.
fin:
                'Grabamos el archivo XML de la respuesta
                If Me.ArchivoXMLRecibido <> "" Then
                    Try
                        Dim serial2 As New XmlSerializer(GetType(WSAFIPFEC.CPE2TEST.ConsultarCPEPPendientesDeResolucionRespuesta))
                        Dim writer2 As New StreamWriter(ArchivoXMLRecibido)
                        serial2.Serialize(writer2, xcpe2ConsultarcpePPendientesDeResolucionRespuesta)
                        writer2.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If
        Else


            ' Only the production branch checks the license. If either getLicenciaInfo check
            ' returns exactly "SI", the call proceeds. Otherwise the text from getLicenciaMal is
            ' stored and False is returned before any Auth or request is built, so
            ' iUltimoNumeroError stays 0 and both response fields stay Nothing.
            If getLicenciaInfo(30, 0) = "SI" Or getLicenciaInfo(34, 0) = "SI" Then
            Else
                strUltimoMensajeError = getLicenciaMal()
                Return False
            End If

            ' From here on, production follows the test flow, using the CPE2 proxy,
            ' cpe2DireccionServicioURL and the xcpe2Real response field.
            Dim oAuth As New WSAFIPFEC.CPE2.Auth
            Try
                oAuth.cuitRepresentada = CLng(cuit)
                oAuth.token = cpe2token
                oAuth.sign = cpe2sign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bRes = False
            End Try
            If bRes Then

                Dim oPresentacion As New WSAFIPFEC.CPE2.ConsultarCPEPPendientesDeResolucionSolicitud

                If cPlanta.Trim() = "" Then
                    cPlanta = "0"
                End If
                oPresentacion.planta = CInt(cPlanta)


                Dim cSVCPerfil As String
                cSVCPerfil = cPerfil.ToUpper()

                If cSVCPerfil = "1" OrElse cSVCPerfil = "D" Then
                    oPresentacion.perfil = WSAFIPFEC.CPE2.SolicitanteDestino.Transportista
                Else
                    oPresentacion.perfil = WSAFIPFEC.CPE2.SolicitanteDestino.Depositante
                End If

                ' Realizar la consulta al Web Service
                Try
                    Dim oWebService As New WSAFIPFEC.CPE2.CpeService

                    'Cargamos la direccion del Servicio WEB
                    oWebService.Url = cpe2DireccionServicioURL
                    If ProxyUserName = "" Then
                    Else
                        oWebService.Proxy = proxydatos()
                    End If
                    If TimeOut <> 0 Then
                        oWebService.Timeout = TimeOut
                    End If

                    ' The production answer is stored separately from the test one. Service errors
                    ' are loaded by cpe2RealCargarErrores and leave bRes True.
                    xcpe2RealConsultarcpePPendientesDeResolucionRespuesta = oWebService.consultarCPEPPendientesDeResolucion(oAuth, oPresentacion)
                    If xcpe2RealConsultarcpePPendientesDeResolucionRespuesta Is Nothing Then
                        bRes = False
                        GoTo fin2
                    End If

                    bRes = True
                    'Devuelvo Errores
                    If Not xcpe2RealConsultarcpePPendientesDeResolucionRespuesta.errores Is Nothing Then
                        cpe2RealCargarErrores(xcpe2RealConsultarcpePPendientesDeResolucionRespuesta.errores, 0)
                    End If

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bRes = False
                End Try
' Dumps the production answer after success, a Nothing answer or a caught exception, never after a
' failed license or Auth step.
fin2:
                'Grabamos el archivo XML de la respuesta
                If Me.ArchivoXMLRecibido <> "" Then
                    Try
                        Dim serial2 As New XmlSerializer(GetType(WSAFIPFEC.CPE2.ConsultarCPEPPendientesDeResolucionRespuesta))
                        Dim writer2 As New StreamWriter(ArchivoXMLRecibido)
                        serial2.Serialize(writer2, xcpe2RealConsultarcpePPendientesDeResolucionRespuesta)
                        writer2.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If
        End If

        ' True only when Auth succeeded, the call raised no exception and the service returned a
        ' non-Nothing answer. Reported service errors do not make it False.
        Return bRes

    End Function

#End Region


#End Region


End Class
