' Queries lookup lists, a single voucher and an exchange rate from two web services, each with a
' test and a production variant chosen by Modo. Every public function clears the shared last-error
' fields and builds an authentication request from cuit and a token/sign pair. It then points a
' service proxy at the URL for the current mode, attaching proxydatos() only when ProxyUserName is
' non-empty, and calls one operation. Results land in class-level state: accLista with its count
' ccListaItemCantidad, the xt response fields, or a returned rate string. Errors reported by the
' service go to mode-specific error loaders, while exceptions become an error number and message.
Imports System.Xml
Imports System.Xml.Serialization
Imports System.IO
Imports System.Security.Cryptography.X509Certificates
Imports System.Web.Services.Protocols
Imports System.Security.Cryptography
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Web.Mail.SmtpMail
Imports System.Web.Mail
Imports System.Web.Mail.MailAttachment
Imports System.Net.Mail
Imports System.Data.Odbc
Partial Public Class Factura

#Region "modos"

#End Region

#Region "Cod Barra"

#End Region

#Region "Planilla de carga"

#End Region

#Region "Comprobante Modalidad Consultar"
    ''' <summary>
    ''' Fills accLista with code, description and validity-range entries from
    ''' ComprobantesModalidadConsultar. Returns False when the credentials can't be set, the service
    ''' answers Nothing or the call throws. Returns True otherwise, even when the response carries
    ''' errors, so callers must also inspect the error state and not just the Boolean.
    ''' </summary>
    Public Function ccComprobanteModalidadConsultar() As Boolean
        ' Cleared first so an error number or message from an earlier call never survives into
        ' this one.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim lbRetorno As Boolean = True
        ' Both counts start at zero before the call. If the service gives no ResultGet or fails,
        ' the list reads as empty even though accLista still holds old entries, so readers must
        ' bound their loops by ccListaItemCantidad.
        ccListaItemCantidad = 0
        ccErrorItemCantidad = 0
        Dim liIndice As Integer
        ' Test and production use separate proxy namespaces (ccTest and ccAFIP) whose types are
        ' not interchangeable, so each branch repeats the whole flow with its own types and URL.
        If (Modo = modoFiscal.Test) Then
            Dim xLogin As New WSAFIPFE.ccTest.CmpAuthRequest
            Try
                ' Any exception while filling the credentials sets error 55 and lbRetorno False,
                ' which skips the service call entirely.
                xLogin.Cuit = cuit
                xLogin.Token = cctoken
                xLogin.Sign = ccsign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                lbRetorno = False
            End Try
            If lbRetorno = True Then
                Dim Servicio As WSAFIPFE.ccTest.Service
                Dim xDatos As WSAFIPFE.ccTest.FacModTipoResponse

                Try
                    Servicio = New WSAFIPFE.ccTest.Service
                    Servicio.Url = ccDireccionServicioTestURL
                    ' The empty branch keeps the proxy object's default setting when no proxy user
                    ' name is configured; proxydatos() is consulted only when one is.
                    If ProxyUserName = "" Then

                    Else
                        Servicio.Proxy = proxydatos()
                    End If
                    xDatos = Servicio.ComprobantesModalidadConsultar(xLogin)

                    ' A Nothing response jumps past result and error handling without setting an
                    ' error number, so the caller sees False with an empty message.
                    If IsNothing(xDatos) Then
                        lbRetorno = False
                        GoTo finConsultarComprobante
                    End If
                    If xDatos.ResultGet IsNot Nothing Then
                        ' Example: a response with 3 entries sets the count to 3 and overwrites
                        ' accLista(0) to accLista(2); any entries from index 3 on keep their
                        ' previous values.
                        ccListaItemCantidad = xDatos.ResultGet.Length
                        For liIndice = 0 To ccListaItemCantidad - 1
                            With accLista(liIndice)
                                .cod = xDatos.ResultGet(liIndice).Cod
                                .desc = xDatos.ResultGet(liIndice).Desc
                                .fchDesde = xDatos.ResultGet(liIndice).FchDesde
                                .fchHasta = xDatos.ResultGet(liIndice).FchHasta
                            End With
                        Next
                    End If
                    ' Checked independently of ResultGet, so a single response can both fill the
                    ' list and load errors.
                    If Not IsNothing(xDatos.Errors) Then
                        ' The test branch passes the error array to ccCargarErrores, and the
                        ' production branch uses ccCargarErroresReal with the ccAFIP types; both
                        ' calls pass 0 as the second argument.
                        ccCargarErrores(xDatos.Errors, 0)

                    End If

                Catch ex As Exception
                    ' Covers failures in creating the proxy, in the call itself and while copying
                    ' entries into accLista; cc services use error number 6 here.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 6
                    lbRetorno = False
                End Try
' This label sits inside the test If, so the jump lands just after the Try and falls through to
' the Return.
finConsultarComprobante:
            End If
        Else
            ' The production branch mirrors the test one, using the ccAFIP types and
            ' ccDireccionServicioURL.
            Dim xLogin As New WSAFIPFE.ccAFIP.CmpAuthRequest
            Try
                xLogin.Cuit = cuit
                xLogin.Token = cctoken
                xLogin.Sign = ccsign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                lbRetorno = False
            End Try
            If lbRetorno = True Then
                Dim Servicio As WSAFIPFE.ccAFIP.Service
                Dim xDatos As WSAFIPFE.ccAFIP.FacModTipoResponse

                Try
                    Servicio = New WSAFIPFE.ccAFIP.Service
                    Servicio.Url = ccDireccionServicioURL
                    If ProxyUserName = "" Then

                    Else
                        Servicio.Proxy = proxydatos()
                    End If
                    xDatos = Servicio.ComprobantesModalidadConsultar(xLogin)

                    If IsNothing(xDatos) Then
                        lbRetorno = False
                        ' Jumps to the label just before Return, skipping the Errors check.
                        GoTo finConsultarComprobanteReal
                    End If
                    If xDatos.ResultGet IsNot Nothing Then
                        ccListaItemCantidad = xDatos.ResultGet.Length
                        For liIndice = 0 To ccListaItemCantidad - 1
                            With accLista(liIndice)
                                .cod = xDatos.ResultGet(liIndice).Cod
                                .desc = xDatos.ResultGet(liIndice).Desc
                                .fchDesde = xDatos.ResultGet(liIndice).FchDesde
                                .fchHasta = xDatos.ResultGet(liIndice).FchHasta
                            End With
                        Next
                    End If
                    If Not IsNothing(xDatos.Errors) Then
                        ccCargarErroresReal(xDatos.Errors, 0)

                    End If

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 6
                    lbRetorno = False
                End Try
            End If
        End If
' Both branches converge here; the Boolean is the only direct result, and the data lives in
' accLista and the error fields.
finConsultarComprobanteReal:
        Return lbRetorno
    End Function

#End Region

#Region "Documentos Tipo Consultar"

    ''' <summary>
    ''' Same flow as the modalidad query but calls DocumentosTipoConsultar and writes only id and
    ''' desc per entry. The cod and date fields of accLista are left untouched, so they keep
    ''' whatever a previous query stored.
    ''' </summary>
    Public Function ccDocumentosTipoConsultar() As Boolean
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim lbRetorno As Boolean = True
        ccListaItemCantidad = 0
        ccErrorItemCantidad = 0
        Dim liIndice As Integer
        If (Modo = modoFiscal.Test) Then
            Dim xLogin As New WSAFIPFE.ccTest.CmpAuthRequest
            Try
                xLogin.Cuit = cuit
                xLogin.Token = cctoken
                xLogin.Sign = ccsign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                lbRetorno = False
            End Try
            If lbRetorno = True Then
                Dim Servicio As WSAFIPFE.ccTest.Service
                Dim xDatos As WSAFIPFE.ccTest.DocTipoResponse

                Try
                    Servicio = New WSAFIPFE.ccTest.Service
                    Servicio.Url = ccDireccionServicioTestURL
                    If ProxyUserName = "" Then

                    Else
                        Servicio.Proxy = proxydatos()
                    End If
                    xDatos = Servicio.DocumentosTipoConsultar(xLogin)

                    If IsNothing(xDatos) Then
                        lbRetorno = False
                        GoTo finConsultarComprobante
                    End If
                    If xDatos.ResultGet IsNot Nothing Then
                        ' The count comes from the response length, and only that many accLista
                        ' slots are overwritten.
                        ccListaItemCantidad = xDatos.ResultGet.Length
                        For liIndice = 0 To ccListaItemCantidad - 1
                            With accLista(liIndice)
                                .id = xDatos.ResultGet(liIndice).Id
                                .desc = xDatos.ResultGet(liIndice).Desc
                            End With
                        Next
                    End If
                    If Not IsNothing(xDatos.Errors) Then
                        ' The test error loader is used here; production uses ccCargarErroresReal
                        ' below.
                        ccCargarErrores(xDatos.Errors, 0)

                    End If

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    ' Exceptions in this query also use error number 6.
                    iUltimoNumeroError = 6
                    lbRetorno = False
                End Try
finConsultarComprobante:
            End If
        Else
            Dim xLogin As New WSAFIPFE.ccAFIP.CmpAuthRequest
            Try
                xLogin.Cuit = cuit
                xLogin.Token = cctoken
                xLogin.Sign = ccsign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                lbRetorno = False
            End Try
            If lbRetorno = True Then
                Dim Servicio As WSAFIPFE.ccAFIP.Service
                Dim xDatos As WSAFIPFE.ccAFIP.DocTipoResponse

                Try
                    Servicio = New WSAFIPFE.ccAFIP.Service
                    Servicio.Url = ccDireccionServicioURL
                    If ProxyUserName = "" Then

                    Else
                        Servicio.Proxy = proxydatos()
                    End If
                    xDatos = Servicio.DocumentosTipoConsultar(xLogin)

                    If IsNothing(xDatos) Then
                        lbRetorno = False
                        ' A Nothing answer returns False with no error number set, as in the other
                        ' cc queries.
                        GoTo finConsultarComprobanteReal
                    End If
                    If xDatos.ResultGet IsNot Nothing Then
                        ccListaItemCantidad = xDatos.ResultGet.Length
                        For liIndice = 0 To ccListaItemCantidad - 1
                            With accLista(liIndice)
                                .id = xDatos.ResultGet(liIndice).Id
                                .desc = xDatos.ResultGet(liIndice).Desc
                            End With
                        Next
                    End If
                    If Not IsNothing(xDatos.Errors) Then
                        ccCargarErroresReal(xDatos.Errors, 0)

                    End If

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 6
                    lbRetorno = False
                End Try
            End If
        End If
finConsultarComprobanteReal:
        Return lbRetorno
    End Function

#End Region

#Region "Opcionales Tipo Consultar"

    ''' <summary>
    ''' Calls OpcionalesTipoConsultar and stores id and desc per entry, otherwise following the same
    ''' steps and return rules as ccDocumentosTipoConsultar.
    ''' </summary>
    Public Function ccOpcionalesTipoConsultar() As Boolean
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim lbRetorno As Boolean = True
        ccListaItemCantidad = 0
        ccErrorItemCantidad = 0
        Dim liIndice As Integer
        If (Modo = modoFiscal.Test) Then
            Dim xLogin As New WSAFIPFE.ccTest.CmpAuthRequest
            Try
                xLogin.Cuit = cuit
                xLogin.Token = cctoken
                xLogin.Sign = ccsign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                lbRetorno = False
            End Try
            If lbRetorno = True Then
                Dim Servicio As WSAFIPFE.ccTest.Service
                Dim xDatos As WSAFIPFE.ccTest.OpcionalTipoResponse

                Try
                    Servicio = New WSAFIPFE.ccTest.Service
                    Servicio.Url = ccDireccionServicioTestURL
                    If ProxyUserName = "" Then

                    Else
                        Servicio.Proxy = proxydatos()
                    End If
                    xDatos = Servicio.OpcionalesTipoConsultar(xLogin)

                    If IsNothing(xDatos) Then
                        lbRetorno = False
                        GoTo finConsultarComprobante
                    End If
                    If xDatos.ResultGet IsNot Nothing Then
                        ' Example: 2 optional types returned set the count to 2 and fill
                        ' accLista(0) and accLista(1).
                        ccListaItemCantidad = xDatos.ResultGet.Length
                        For liIndice = 0 To ccListaItemCantidad - 1
                            With accLista(liIndice)
                                .id = xDatos.ResultGet(liIndice).Id
                                .desc = xDatos.ResultGet(liIndice).Desc
                            End With
                        Next
                    End If
                    If Not IsNothing(xDatos.Errors) Then
                        ccCargarErrores(xDatos.Errors, 0)

                    End If

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 6
                    lbRetorno = False
                End Try
finConsultarComprobante:
            End If
        Else
            Dim xLogin As New WSAFIPFE.ccAFIP.CmpAuthRequest
            Try
                xLogin.Cuit = cuit
                xLogin.Token = cctoken
                xLogin.Sign = ccsign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                lbRetorno = False
            End Try
            If lbRetorno = True Then
                Dim Servicio As WSAFIPFE.ccAFIP.Service
                Dim xDatos As WSAFIPFE.ccAFIP.OpcionalTipoResponse

                Try
                    Servicio = New WSAFIPFE.ccAFIP.Service
                    Servicio.Url = ccDireccionServicioURL
                    If ProxyUserName = "" Then

                    Else
                        Servicio.Proxy = proxydatos()
                    End If
                    ' Production call against ccDireccionServicioURL; its result handling matches
                    ' the test branch.
                    xDatos = Servicio.OpcionalesTipoConsultar(xLogin)

                    If IsNothing(xDatos) Then
                        lbRetorno = False
                        GoTo finConsultarComprobanteReal
                    End If
                    If xDatos.ResultGet IsNot Nothing Then
                        ccListaItemCantidad = xDatos.ResultGet.Length
                        For liIndice = 0 To ccListaItemCantidad - 1
                            With accLista(liIndice)
                                .id = xDatos.ResultGet(liIndice).Id
                                .desc = xDatos.ResultGet(liIndice).Desc
                            End With
                        Next
                    End If
                    If Not IsNothing(xDatos.Errors) Then
                        ccCargarErroresReal(xDatos.Errors, 0)

                    End If

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 6
                    lbRetorno = False
                End Try
            End If
        End If
finConsultarComprobanteReal:
        Return lbRetorno
    End Function

#End Region


#Region "Turismo"

#Region "Comprobante Tipo Consultar"

#Region "Comprobante "

    ''' <summary>
    ''' Fetches one voucher by point of sale, voucher type and number. The whole response object is
    ''' kept in xtRespuestaConsultarComprobante (test) or xtRealRespuestaConsultarComprobante
    ''' (production) instead of being copied into a list, and the method returns True whenever the
    ''' call produced a response without throwing.
    ''' </summary>
    Public Function tconsultarComprobanteTipoPVentaNro(ByVal nPuntoVenta As Integer, ByVal nTipoComprobante As Integer, ByVal cNumero As String) As Boolean
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim lbRetorno As Boolean = True
        TErrorItemCantidad = 0
        ' Both response fields are cleared, so after the call only the field for the current mode
        ' can hold a response, and a stale one from the other mode is never left behind.
        xtRespuestaConsultarComprobante = Nothing
        xtRealRespuestaConsultarComprobante = Nothing
        Dim liIndice As Integer = 0
        If (Modo = modoFiscal.Test) Then
            Dim authRequest As New WSAFIPFE.turismoTest.AuthRequestType
            Try
                authRequest.cuitRepresentada = cuit
                ' Turismo calls use ttoken and tSign, not the cc token pair.
                authRequest.token = ttoken
                authRequest.sign = tSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                lbRetorno = False
            End Try
            If lbRetorno = True Then
                Dim liRetorno As WSAFIPFE.turismoTest.ConsultarComprobanteReturnType = Nothing
                If ArchivoXMLEnviado <> "" Then
                    ''''' GUARDAR ARCHIVO
                    Try
                        Dim serializer As System.Xml.Serialization.XmlSerializer = New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFE.turismoTest.ConsultarComprobanteReturnType))
                        Dim fs As StreamWriter = New StreamWriter(ArchivoXMLEnviado)
                        fs.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
                Try
                    Dim xmlService As New WSAFIPFE.turismoTest.CTService
                    xmlService.Url = tDireccionServicioTestURL
                    If ProxyUserName = "" Then

                    Else
                        xmlService.Proxy = proxydatos()
                    End If
                    ' The service takes the voucher type before the point of sale, the reverse of
                    ' this method's parameter order.
                    liRetorno = xmlService.consultarComprobanteTipoPVentaNro(authRequest, nTipoComprobante, nPuntoVenta, cNumero)
                    ' Stored before the Nothing check, so an empty answer leaves the field
                    ' Nothing.
                    xtRespuestaConsultarComprobante = liRetorno
                    If liRetorno Is Nothing Then
                        lbRetorno = False
                        ' Skips error loading but still reaches the file-writing step at the
                        ' label.
                        GoTo ConsultarComprobante
                    End If
                    ' Set to True even when the error arrays below are filled, so service-side
                    ' rejections must be read from the error state.
                    lbRetorno = True
                    If liRetorno.arrayErrores IsNot Nothing Then
                        ' General errors and format errors arrive in separate arrays and go to
                        ' separate loaders.
                        tCargarErrores(liRetorno.arrayErrores, 0)
                    End If
                    If liRetorno.arrayErroresFormato IsNot Nothing Then
                        tCargarErrores2(liRetorno.arrayErroresFormato, 0)
                    End If
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    ' Turismo calls use error number 66 for exceptions, unlike the 6 used by the
                    ' cc queries.
                    iUltimoNumeroError = 66
                    lbRetorno = False
                End Try
ConsultarComprobante:
                ' Reached after success, after the Nothing jump and after a caught exception, so
                ' the received-response file is attempted whenever the credentials were set. File
                ' errors go only to strArchivoXMLError and never change the return value.
                If ArchivoXMLRecibido <> "" Then
                    ''''' GUARDAR ARCHIVO
                    Try
                        Dim serializer As System.Xml.Serialization.XmlSerializer = New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFE.turismoTest.ConsultarComprobanteReturnType))
                        Dim fs As StreamWriter = New StreamWriter(ArchivoXMLRecibido)
                        ' Serializes whatever liRetorno holds at this point, which is still its
                        ' initial Nothing if the call threw.
                        serializer.Serialize(fs, liRetorno)
                        fs.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If
        Else
            ' The production branch repeats the test flow with the turismo types and
            ' tDireccionServicioURL.
            Dim authRequest As New WSAFIPFE.turismo.AuthRequestType
            Try
                authRequest.cuitRepresentada = cuit
                authRequest.token = ttoken
                authRequest.sign = tSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                lbRetorno = False
            End Try
            If lbRetorno = True Then
                Dim liRetorno As WSAFIPFE.turismo.ConsultarComprobanteReturnType = Nothing
                If ArchivoXMLEnviado <> "" Then
                    ''''' GUARDAR ARCHIVO
                    Try
                        Dim serializer As System.Xml.Serialization.XmlSerializer = New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFE.turismo.ConsultarComprobanteReturnType))
                        Dim fs As StreamWriter = New StreamWriter(ArchivoXMLEnviado)
                        fs.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
                Try
                    Dim xmlService As New WSAFIPFE.turismo.CTService
                    xmlService.Url = tDireccionServicioURL
                    If ProxyUserName = "" Then

                    Else
                        xmlService.Proxy = proxydatos()
                    End If
                    liRetorno = xmlService.consultarComprobanteTipoPVentaNro(authRequest, nTipoComprobante, nPuntoVenta, cNumero)
                    ' The production response goes to its own field, leaving the test field
                    ' Nothing.
                    xtRealRespuestaConsultarComprobante = liRetorno
                    If liRetorno Is Nothing Then
                        lbRetorno = False
                        GoTo ConsultarComprobanteReal
                    End If
                    lbRetorno = True
                    If liRetorno.arrayErrores IsNot Nothing Then
                        ' The production branch uses the Real variants of both error loaders.
                        tCargarErroresReal(liRetorno.arrayErrores, 0)
                    End If
                    If liRetorno.arrayErroresFormato IsNot Nothing Then
                        tCargarErrores2Real(liRetorno.arrayErroresFormato, 0)
                    End If
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    lbRetorno = False
                End Try
ConsultarComprobanteReal:
                ' As in the test branch, the file is written whether or not the call succeeded.
                If ArchivoXMLRecibido <> "" Then
                    ''''' GUARDAR ARCHIVO
                    Try
                        Dim serializer As System.Xml.Serialization.XmlSerializer = New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFE.turismo.ConsultarComprobanteReturnType))
                        Dim fs As StreamWriter = New StreamWriter(ArchivoXMLRecibido)
                        serializer.Serialize(fs, liRetorno)
                        fs.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If
        End If
        Return lbRetorno
    End Function

#End Region


#End Region 'fintconsultarComprobante
#Region "Consultar Cotizacion"
    ''' <summary>
    ''' Returns the exchange rate for currency strMonId on date cFecha as a string, or "0" when no
    ''' rate was obtained. Success and failure are signalled only through iUltimoNumeroError and
    ''' strUltimoMensajeError, so a genuine zero rate and a failure must be told apart there.
    ''' </summary>
    Public Function tConsultarCotizacion(ByVal strMonId As String, ByVal cFecha As String) As String
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim lbRetorno As Boolean = True
        TErrorItemCantidad = 0
        ' Defaults to today, which is what gets queried when cFecha can't be parsed.
        Dim lFecha As DateTime = Today
        Dim liValor As Decimal = 0
        Try
            ' cFecha must be exactly eight digits in year-month-day order. A parse failure is
            ' swallowed, so a malformed date silently queries today's rate instead of failing.
            lFecha = DateTime.ParseExact(cFecha, "yyyyMMdd", Nothing)
        Catch ex As Exception
        End Try
        ' lbRetorno only controls whether the service is called; it is never returned from this
        ' function.
        If (Modo = modoFiscal.Test) Then
            Dim xLogin As New WSAFIPFE.turismoTest.AuthRequestType
            Try
                xLogin.cuitRepresentada = cuit
                xLogin.token = ttoken
                xLogin.sign = tSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                lbRetorno = False
            End Try
            If lbRetorno = True Then
                Dim xDatos As WSAFIPFE.turismoTest.ConsultarCotizacionReturnType = Nothing

                Try
                    Dim Servicio As New WSAFIPFE.turismoTest.CTService
                    Servicio.Url = tDireccionServicioTestURL
                    If ProxyUserName = "" Then

                    Else
                        Servicio.Proxy = proxydatos()
                    End If
                    xDatos = Servicio.consultarCotizacion(xLogin, strMonId, lFecha)

                    ' A Nothing answer sets error 14 with the message "sin respuesta" but leaves
                    ' lbRetorno True, and the function still returns "0".
                    If IsNothing(xDatos) Then
                        iUltimoNumeroError = 14
                        strUltimoMensajeError = "sin respuesta"
                        GoTo ConsultarCotizacion
                    End If
                    ' Optional numeric elements carry a Specified flag. When it is False,
                    ' cotizacionMoneda holds only the type default, so liValor stays 0.
                    If xDatos.cotizacionMonedaSpecified Then
                        liValor = xDatos.cotizacionMoneda
                    End If

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    lbRetorno = False
                End Try
ConsultarCotizacion:
                ' Runs after a Nothing answer or a caught exception as well, so the file may
                ' record a missing response.
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim serializer As System.Xml.Serialization.XmlSerializer = New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFE.turismoTest.ConsultarCotizacionReturnType))
                        Dim fs As StreamWriter = New StreamWriter(ArchivoXMLRecibido)
                        serializer.Serialize(fs, xDatos)
                        fs.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If

            End If
        Else
            Dim xLogin As New WSAFIPFE.turismo.AuthRequestType
            Try
                xLogin.cuitRepresentada = cuit
                xLogin.token = ttoken
                xLogin.sign = tSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                lbRetorno = False
            End Try
            If lbRetorno = True Then
                Dim xDatos As WSAFIPFE.turismo.ConsultarCotizacionReturnType = Nothing

                Try
                    Dim Servicio As New WSAFIPFE.turismo.CTService
                    Servicio.Url = tDireccionServicioURL
                    If ProxyUserName = "" Then

                    Else
                        Servicio.Proxy = proxydatos()
                    End If
                    ' The production call passes the same currency and parsed date as the test
                    ' call.
                    xDatos = Servicio.consultarCotizacion(xLogin, strMonId, lFecha)

                    If IsNothing(xDatos) Then
                        iUltimoNumeroError = 14
                        strUltimoMensajeError = "sin respuesta"
                        GoTo ConsultarCotizacionReal
                    End If
                    If xDatos.cotizacionMonedaSpecified Then
                        liValor = xDatos.cotizacionMoneda
                    End If

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    lbRetorno = False
                End Try
ConsultarCotizacionReal:
                ' File errors are kept apart in strArchivoXMLError and do not affect the returned
                ' rate.
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim serializer As System.Xml.Serialization.XmlSerializer = New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFE.turismo.ConsultarCotizacionReturnType))
                        Dim fs As StreamWriter = New StreamWriter(ArchivoXMLRecibido)
                        serializer.Serialize(fs, xDatos)
                        fs.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If
        End If
        ' Decimal.ToString follows the current culture, so the separator can vary; for example
        ' 1050.5 becomes "1050,5" under a culture that uses a comma. Every failure path returns
        ' "0".
        Return liValor.ToString
    End Function

#End Region 'cotizacion
#End Region 'Turismo
End Class

#Region "Codigo Barra 2"

#End Region
