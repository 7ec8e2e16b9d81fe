' Queries remito records from SOAP web services and keeps the typed response on the Factura
' instance for callers to read afterwards. raConsultarRemito looks up one remito by its
' identifying fields, and rcConsultarRemitoPorEmisor lists an issuer's remitos over a date range.
' When rcVersion is 1, rcConsultarRemitoPorEmisor hands off to rhConsultarRemitoPorEmisor, which
' does the same query against a different service. Each method picks the test or production proxy
' classes from Modo and stores the result in that mode's response field. Each one reports failure
' through strUltimoMensajeError and iUltimoNumeroError and can also dump the raw response to
' ArchivoXMLRecibido as XML.
Imports QRCoder
Imports System.IO
Partial Public Class Factura

    ''' <summary>
    ''' Looks up a single remito. Each criterion comes in as text and goes to consultarRemito as a
    ''' value plus a Boolean flag, so the service can tell "not given" from a real value. Returns
    ''' True only when the service returns a non-null response. Returns False when building the auth
    ''' data fails, when a conversion or the call throws, or when the service returns Nothing.
    ''' </summary>
    Public Function raConsultarRemito(ByVal cCodRemito As String, ByVal cIdCliente As String, ByVal cTipoComprobante As String, ByVal cPuntoEmision As String, ByVal cNumero As String, ByVal cCuit As String) As Boolean
        ' Clears the last error at the start, so a False result describes this call and not an
        ' earlier one.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim raCodRemito As Boolean
        Dim raIdCliente As Boolean
        Dim raTipoComprobante As Boolean
        Dim raNumero As Boolean
        Dim raPuntoEmision As Boolean
        Dim raCuit As Boolean

        Dim blnResultado As Boolean
        blnResultado = True
        ircErrorItemCantidad = 0
        ' Both response fields are cleared, so after a successful call only the field for the
        ' current Modo holds a value. Callers reading the other field get Nothing.
        xraRespuestaConsultarRemito = Nothing
        xraRealRespuestaConsultarRemito = Nothing
        Dim iLastErrorNumber As Integer

        iLastErrorNumber = 0
        raCodRemito = True
        raIdCliente = True
        raTipoComprobante = True
        raPuntoEmision = True
        raNumero = True
        raCuit = True
        ' An empty or blank argument becomes "0" and its flag turns False. The later
        ' CLng/CShort/CInt conversions then always get a numeric string. For example, cCuit = "  "
        ' sends 0 with raCuit = False.
        If cCuit.Trim = "" Then
            cCuit = "0"
            raCuit = False
        End If
        If cCodRemito.Trim = "" Then
            cCodRemito = "0"
            raCodRemito = False
        End If
        If cIdCliente.Trim = "" Then
            cIdCliente = "0"
            raIdCliente = False
        End If

        If cTipoComprobante.Trim = "" Then
            ' The integer 0 is converted to the string "0" when assigned, so this branch matches
            ' the others.
            cTipoComprobante = 0
            raTipoComprobante = False
        End If
        If cPuntoEmision.Trim = "" Then
            cPuntoEmision = "0"
            raPuntoEmision = False
        End If
        If cNumero.Trim = "" Then
            cNumero = "0"
            raNumero = False
        End If

        ' The Test branch and the Else branch are structurally the same. They differ in the proxy
        ' namespace, the URL property, the response field they fill and the error loaders they
        ' call.
        If Modo = modoFiscal.Test Then

            Dim datosAuth As New WSAFIPFE.raAFIPTest.AuthRequestType
            Dim respuestaConsultarRemito As WSAFIPFE.raAFIPTest.ConsultarRemitoReturnType = Nothing
            Try
                ' CLng throws if Me.cuit is not numeric. That failure is recorded as error 55, and
                ' the web call below is skipped.
                datosAuth.cuitRepresentada = CLng(Me.cuit)
                datosAuth.token = Me.rctoken
                datosAuth.sign = Me.rcSign
            Catch expec As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = expec.Message
                blnResultado = False
            End Try

            ' The service is only contacted when the auth data was built. Because of this, the XML
            ' dump inside this block also runs only in that case.
            If blnResultado Then
                Try
                    Dim svcRemito As New WSAFIPFE.raAFIPTest.RemAzucarService
                    svcRemito.Url = Me.rcDireccionServicioTestURL
                    ' A proxy is attached only when a proxy user name is set. Otherwise the
                    ' service object keeps its default proxy settings.
                    If Me.ProxyUserName = "" Then
                    Else
                        svcRemito.Proxy = proxydatos()
                    End If
                    ' The conversions run inside the Try. A non-numeric argument such as cNumero =
                    ' "12A", or an out-of-range value such as cTipoComprobante = "40000" for
                    ' CShort, throws before the request is sent. That surfaces as error 66 with
                    ' the conversion's message.
                    respuestaConsultarRemito = svcRemito.consultarRemito(datosAuth, CLng(cCodRemito), raCodRemito, CLng(cIdCliente), raIdCliente, CShort(cTipoComprobante), raTipoComprobante, CInt(cPuntoEmision), raPuntoEmision, CLng(cNumero), raNumero, CLng(cCuit), raCuit)
                    ' A null response ends the Try with blnResultado False, but no message or
                    ' error number is set. Callers then see False with an empty
                    ' strUltimoMensajeError.
                    If respuestaConsultarRemito Is Nothing Then
                        blnResultado = False
                        Exit Try
                    Else
                        blnResultado = True
                        xraRespuestaConsultarRemito = respuestaConsultarRemito
                    End If
                    ' Service-side errors and format errors are each passed to their own loader
                    ' only when the array is present. blnResultado stays True here, so a response
                    ' carrying errors still counts as a successful call.
                    If respuestaConsultarRemito.arrayErrores Is Nothing Then
                    Else
                        raCargarErrores(respuestaConsultarRemito.arrayErrores, 0)
                    End If
                    If respuestaConsultarRemito.arrayErroresFormato Is Nothing Then
                    Else
                        raCargarErrores2(respuestaConsultarRemito.arrayErroresFormato, 2)
                    End If
                Catch expec As Exception
                    ' Any exception from the service call, the argument conversions or the error
                    ' loaders ends up here as error 66.
                    strUltimoMensajeError = expec.Message
                    iUltimoNumeroError = 66
                    blnResultado = False
                End Try

                ' The dump is written whenever a target path is set and the auth step succeeded,
                ' even if the call itself failed. In that case respuestaConsultarRemito is still
                ' Nothing.
                If Not (Me.ArchivoXMLRecibido = "") Then
                    Dim myWriter As StreamWriter = Nothing
                    Dim mySerializer As System.Xml.Serialization.XmlSerializer
                    Try
                        mySerializer = New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFE.raAFIPTest.ConsultarRemitoReturnType))
                        ' To write to a file, create a StreamWriter object.
                        myWriter = New StreamWriter(Me.ArchivoXMLRecibido)
                        ' Each call replaces the file's previous contents, because the
                        ' StreamWriter is opened for overwrite.
                        mySerializer.Serialize(myWriter, respuestaConsultarRemito)
                    Catch expec As Exception
                        ' A failure writing the file goes only to strArchivoXMLError. It does not
                        ' change blnResultado or the main error fields.
                        strArchivoXMLError = expec.Message
                    Finally
                        ' Closing the appropriate file.
                        If Not myWriter Is Nothing Then myWriter.Close()
                    End Try
                End If
            End If
        Else
            ' This is the production path. It uses rcDireccionServicioURL, stores into
            ' xraRealRespuestaConsultarRemito and hands errors to the raReal loaders.
            Dim datosAuth As New WSAFIPFE.raAFIP.AuthRequestType
            Dim respuestaConsultarRemito As WSAFIPFE.raAFIP.ConsultarRemitoReturnType = Nothing

            Try
                datosAuth.cuitRepresentada = CLng(Me.cuit)
                datosAuth.token = Me.rctoken
                datosAuth.sign = Me.rcSign
            Catch expec As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = expec.Message
                blnResultado = False
            End Try

            If blnResultado Then
                Try
                    Dim svcRemito As New WSAFIPFE.raAFIP.RemAzucarService
                    svcRemito.Url = Me.rcDireccionServicioURL
                    If Me.ProxyUserName = "" Then
                    Else
                        svcRemito.Proxy = proxydatos()
                    End If
                    respuestaConsultarRemito = svcRemito.consultarRemito(datosAuth, CLng(cCodRemito), raCodRemito, CLng(cIdCliente), raIdCliente, CShort(cTipoComprobante), raTipoComprobante, CInt(cPuntoEmision), raPuntoEmision, CLng(cNumero), raNumero, CLng(cCuit), raCuit)
                    If respuestaConsultarRemito Is Nothing Then
                        blnResultado = False
                        Exit Try
                    Else
                        blnResultado = True
                        ' Only the production response field is set here.
                        ' xraRespuestaConsultarRemito stays Nothing from the reset above.
                        xraRealRespuestaConsultarRemito = respuestaConsultarRemito
                    End If
                    If respuestaConsultarRemito.arrayErrores Is Nothing Then
                    Else
                        raRealCargarErrores(respuestaConsultarRemito.arrayErrores, 0)
                    End If
                    If respuestaConsultarRemito.arrayErroresFormato Is Nothing Then
                    Else
                        raRealCargarErrores2(respuestaConsultarRemito.arrayErroresFormato, 2)
                    End If
                Catch expec As Exception
                    strUltimoMensajeError = expec.Message
                    iUltimoNumeroError = 66
                    blnResultado = False
                End Try

                If Not (Me.ArchivoXMLRecibido = "") Then
                    Dim myWriter As StreamWriter = Nothing
                    Dim mySerializer As System.Xml.Serialization.XmlSerializer
                    Try
                        mySerializer = New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFE.raAFIP.ConsultarRemitoReturnType))
                        ' To write to a file, create a StreamWriter object.
                        myWriter = New StreamWriter(Me.ArchivoXMLRecibido)
                        mySerializer.Serialize(myWriter, respuestaConsultarRemito)
                    Catch expec As Exception
                        strArchivoXMLError = expec.Message
                    Finally
                        ' Closing the appropriate file.
                        If Not myWriter Is Nothing Then myWriter.Close()
                    End Try
                End If
            End If
        End If
        Return blnResultado
    End Function

    ''' <summary>
    ''' Lists an issuer's remitos between two dates given as yyyyMMdd text. Results can be filtered
    ''' by point of issue, voucher type and status, and paged. Returns True only when the service
    ''' returns a non-null response.
    ''' </summary>
    Public Function rcConsultarRemitoPorEmisor(ByVal cDesde As String, ByVal cHasta As String, cpuntoemision As String, ctipoComprobante As String, cEstado As String, cnropagina As String) As Boolean
        ' With rcVersion = 1 the whole call goes to rhConsultarRemitoPorEmisor, and its result is
        ' returned unchanged. Every other value falls through to the code below, which uses the rc
        ' service proxies.
        Select Case rcVersion
            Case 1
                Return rhConsultarRemitoPorEmisor(cDesde, cHasta, cpuntoemision, ctipoComprobante, cEstado, cnropagina)
            Case Else
        End Select
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim blnResultado As Boolean
        blnResultado = True
        ircErrorItemCantidad = 0

        ' Both rc response fields are reset here. The rh fields are left alone, because this point
        ' is reached only when rcVersion is not 1.
        xrcrespuestaconsultarremitoemisor = Nothing
        xrcRealrespuestaconsultarremitoemisor = Nothing
        Dim iLastErrorNumber As Integer

        iLastErrorNumber = 0
        Dim bandtipocomprobante As Boolean
        Dim bandnropagina As Boolean
        bandtipocomprobante = True
        bandnropagina = True
        ' An empty point of issue becomes 0 but has no matching flag, so the service receives 0 as
        ' a real value. Voucher type and page number also get a False flag when empty.
        If cpuntoemision.Trim = "" Then
            cpuntoemision = "0"
        End If
        If ctipoComprobante.Trim = "" Then
            ctipoComprobante = "0"
            bandtipocomprobante = False
        End If
        If cnropagina.Trim = "" Then
            cnropagina = "0"
            bandnropagina = False
        End If


        ' Date ranges for both the test and production proxies are created up front. Only the one
        ' for the current Modo is filled and sent.
        Dim rangoFechas As New WSAFIPFE.rcAFIPTest.RangoFechasType
        Dim rcRangoFechas As New WSAFIPFE.rcAFIP.RangoFechasType
        Dim raVehiculo As WSAFIPFE.rcAFIPTest.VehiculoType
        Dim rcraVehiculo As WSAFIPFE.rcAFIP.VehiculoType

        If Modo = modoFiscal.Test Then

            Dim datosAuth As New WSAFIPFE.rcAFIPTest.AuthRequestType
            Dim respuestaConsultarRemito As WSAFIPFE.rcAFIPTest.ConsultarRemitosReturnType = Nothing
            raVehiculo = New WSAFIPFE.rcAFIPTest.VehiculoType
            Try
                ' A blank bound defaults to Date.Now, so leaving both blank asks for the current
                ' moment. Otherwise the text must be exactly eight digits in yyyyMMdd order,
                ' parsed with the current culture.
                If cDesde.Trim = "" Then
                    rangoFechas.fechaDesde = Date.Now
                Else
                    rangoFechas.fechaDesde = Date.ParseExact(cDesde, "yyyyMMdd", Nothing)
                End If
                If cHasta.Trim = "" Then
                    rangoFechas.fechaHasta = Date.Now
                Else
                    rangoFechas.fechaHasta = Date.ParseExact(cHasta, "yyyyMMdd", Nothing)
                End If
            Catch ex As Exception
                ' A bad date sets only the message, not iUltimoNumeroError. The auth step still
                ' runs afterwards, and if it also fails its message and error 55 replace this one.
                blnResultado = False
                strUltimoMensajeError = "la fecha debe estar en formato aaaaMMdd"
            End Try
            Try
                datosAuth.cuitRepresentada = CLng(Me.cuit)
                datosAuth.token = Me.rctoken
                datosAuth.sign = Me.rcSign
            Catch expec As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = expec.Message
                blnResultado = False
            End Try
            ' A date or auth failure leaves blnResultado False here, so the service is not called.
            If blnResultado Then
                Try
                    Dim svcRemito As New WSAFIPFE.rcAFIPTest.RemCarneService
                    svcRemito.Url = Me.rcDireccionServicioTestURL
                    If Me.ProxyUserName = "" Then
                    Else
                        svcRemito.Proxy = proxydatos()
                    End If
                    ' cEstado is passed through as given, with no blank-to-default handling. An
                    ' empty cnropagina has already become 0 with bandnropagina False.
                    respuestaConsultarRemito = svcRemito.consultarRemitosEmisor(datosAuth, rangoFechas, CInt(cpuntoemision), CShort(ctipoComprobante), bandtipocomprobante, cEstado, CShort(cnropagina), bandnropagina)
                    If respuestaConsultarRemito Is Nothing Then
                        blnResultado = False
                        Exit Try
                    Else
                        blnResultado = True
                        xrcrespuestaconsultarremitoemisor = respuestaConsultarRemito
                    End If
                    If respuestaConsultarRemito.arrayErrores Is Nothing Then
                    Else
                        rcCargarErrores(respuestaConsultarRemito.arrayErrores, 0)
                    End If
                    If respuestaConsultarRemito.arrayErroresFormato Is Nothing Then
                    Else
                        rcCargarErrores2(respuestaConsultarRemito.arrayErroresFormato, 2)
                    End If
                Catch expec As Exception
                    strUltimoMensajeError = expec.Message
                    iUltimoNumeroError = 66
                    blnResultado = False
                End Try

            End If
            ' Unlike raConsultarRemito, this dump sits outside the If blnResultado block. It is
            ' attempted whenever a path is set, including after a date or auth failure, when
            ' respuestaConsultarRemito is still Nothing.
            If Not (Me.ArchivoXMLRecibido = "") Then
                Try
                    Dim myWriter As StreamWriter
                    Dim mySerializer As System.Xml.Serialization.XmlSerializer

                    mySerializer = New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFE.rcAFIPTest.ConsultarRemitosReturnType))
                    ' To write to a file, create a StreamWriter object.
                    myWriter = New StreamWriter(Me.ArchivoXMLRecibido)
                    mySerializer.Serialize(myWriter, respuestaConsultarRemito)
                    ' Closing the appropriate file.
                    myWriter.Close()
                Catch expec As Exception
                    ' A write failure is kept apart in strArchivoXMLError, and the method's result
                    ' is unchanged.
                    strArchivoXMLError = expec.Message
                End Try
            End If
        Else
            ' This is the production path. It uses rcRangoFechas, rcDireccionServicioURL and the
            ' rcReal error loaders, and fills xrcRealrespuestaconsultarremitoemisor.
            Dim datosAuth As New WSAFIPFE.rcAFIP.AuthRequestType
            Dim respuestaConsultarRemito As WSAFIPFE.rcAFIP.ConsultarRemitosReturnType = Nothing

            rcraVehiculo = New WSAFIPFE.rcAFIP.VehiculoType
            Try
                If cDesde.Trim = "" Then
                    rcRangoFechas.fechaDesde = Date.Now
                Else
                    rcRangoFechas.fechaDesde = Date.ParseExact(cDesde, "yyyyMMdd", Nothing)
                End If
                If cHasta.Trim = "" Then
                    rcRangoFechas.fechaHasta = Date.Now
                Else
                    rcRangoFechas.fechaHasta = Date.ParseExact(cHasta, "yyyyMMdd", Nothing)
                End If
            Catch ex As Exception
                blnResultado = False
                strUltimoMensajeError = "la fecha debe estar en formato aaaaMMdd"
            End Try
            Try
                datosAuth.cuitRepresentada = CLng(Me.cuit)
                datosAuth.token = Me.rctoken
                datosAuth.sign = Me.rcSign
            Catch expec As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = expec.Message
                blnResultado = False
            End Try
            If blnResultado Then
                Try
                    Dim svcRemito As New WSAFIPFE.rcAFIP.RemCarneService
                    svcRemito.Url = Me.rcDireccionServicioURL
                    If Me.ProxyUserName = "" Then
                    Else
                        svcRemito.Proxy = proxydatos()
                    End If
                    ' Arguments are converted inside the Try, so a non-numeric point of issue,
                    ' voucher type or page becomes error 66 rather than an unhandled exception.
                    respuestaConsultarRemito = svcRemito.consultarRemitosEmisor(datosAuth, rcRangoFechas, CInt(cpuntoemision), CShort(ctipoComprobante), bandtipocomprobante, cEstado, CShort(cnropagina), bandnropagina)
                    If respuestaConsultarRemito Is Nothing Then
                        blnResultado = False
                        Exit Try
                    Else
                        blnResultado = True
                        xrcRealrespuestaconsultarremitoemisor = respuestaConsultarRemito
                    End If
                    If respuestaConsultarRemito.arrayErrores Is Nothing Then
                    Else
                        rcRealCargarErrores(respuestaConsultarRemito.arrayErrores, 0)
                    End If
                    If respuestaConsultarRemito.arrayErroresFormato Is Nothing Then
                    Else
                        rcRealCargarErrores2(respuestaConsultarRemito.arrayErroresFormato, 2)
                    End If
                Catch expec As Exception
                    strUltimoMensajeError = expec.Message
                    iUltimoNumeroError = 66
                    blnResultado = False
                End Try

            End If
            ' The XML dump runs whenever ArchivoXMLRecibido is set, whatever blnResultado says,
            ' and overwrites the file each time.
            If Not (Me.ArchivoXMLRecibido = "") Then
                Try
                    Dim myWriter As StreamWriter
                    Dim mySerializer As System.Xml.Serialization.XmlSerializer

                    mySerializer = New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFE.rcAFIP.ConsultarRemitosReturnType))
                    ' To write to a file, create a StreamWriter object.
                    myWriter = New StreamWriter(Me.ArchivoXMLRecibido)
                    mySerializer.Serialize(myWriter, respuestaConsultarRemito)
                    ' Closing the appropriate file.
                    myWriter.Close()
                Catch expec As Exception
                    strArchivoXMLError = expec.Message
                End Try
            End If
        End If
        Return blnResultado
    End Function

    ''' <summary>
    ''' Called by rcConsultarRemitoPorEmisor when rcVersion is 1. It takes the same arguments and
    ''' applies the same defaults, date parsing and error codes: 55 for auth, 66 for the call. It
    ''' talks to the RemHarinaService proxies and stores results in the rh response fields instead.
    ''' </summary>
    Friend Function rhConsultarRemitoPorEmisor(ByVal cDesde As String, ByVal cHasta As String, cpuntoemision As String, ctipoComprobante As String, cEstado As String, cnropagina As String) As Boolean
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim blnResultado As Boolean
        blnResultado = True
        ircErrorItemCantidad = 0

        ' Only the rh fields are cleared. The rc fields keep whatever an earlier call left in
        ' them.
        xrhrespuestaconsultarremitoemisor = Nothing
        xrhRealrespuestaconsultarremitoemisor = Nothing
        Dim iLastErrorNumber As Integer

        iLastErrorNumber = 0
        Dim bandtipocomprobante As Boolean
        Dim bandnropagina As Boolean
        bandtipocomprobante = True
        bandnropagina = True
        If cpuntoemision.Trim = "" Then
            cpuntoemision = "0"
        End If
        If ctipoComprobante.Trim = "" Then
            ctipoComprobante = "0"
            bandtipocomprobante = False
        End If
        If cnropagina.Trim = "" Then
            cnropagina = "0"
            bandnropagina = False
        End If


        Dim rangoFechas As New WSAFIPFE.rhAFIPTest.RangoFechasType
        Dim rcRangoFechas As New WSAFIPFE.rhAFIP.RangoFechasType
        Dim raVehiculo As WSAFIPFE.rhAFIPTest.VehiculoType
        Dim rcraVehiculo As WSAFIPFE.rhAFIP.VehiculoType

        ' The test and production paths share rcDireccionServicioTestURL and
        ' rcDireccionServicioURL with the rc method. Only the proxy namespace and the response
        ' fields differ.
        If Modo = modoFiscal.Test Then

            Dim datosAuth As New WSAFIPFE.rhAFIPTest.AuthRequestType
            Dim respuestaConsultarRemito As WSAFIPFE.rhAFIPTest.ConsultarRemitosReturnType = Nothing
            raVehiculo = New WSAFIPFE.rhAFIPTest.VehiculoType
            Try
                If cDesde.Trim = "" Then
                    rangoFechas.fechaDesde = Date.Now
                Else
                    rangoFechas.fechaDesde = Date.ParseExact(cDesde, "yyyyMMdd", Nothing)
                End If
                If cHasta.Trim = "" Then
                    rangoFechas.fechaHasta = Date.Now
                Else
                    rangoFechas.fechaHasta = Date.ParseExact(cHasta, "yyyyMMdd", Nothing)
                End If
            Catch ex As Exception
                blnResultado = False
                strUltimoMensajeError = "la fecha debe estar en formato aaaaMMdd"
            End Try
            Try
                datosAuth.cuitRepresentada = CLng(Me.cuit)
                datosAuth.token = Me.rctoken
                datosAuth.sign = Me.rcSign
            Catch expec As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = expec.Message
                blnResultado = False
            End Try
            If blnResultado Then
                Try
                    Dim svcRemito As New WSAFIPFE.rhAFIPTest.RemHarinaService
                    svcRemito.Url = Me.rcDireccionServicioTestURL
                    If Me.ProxyUserName = "" Then
                    Else
                        svcRemito.Proxy = proxydatos()
                    End If
                    ' A null response ends the Try with False and no message. A non-null one is
                    ' stored in xrhrespuestaconsultarremitoemisor before its error arrays are
                    ' loaded through the rh loaders.
                    respuestaConsultarRemito = svcRemito.consultarRemitosEmisor(datosAuth, rangoFechas, CInt(cpuntoemision), CShort(ctipoComprobante), bandtipocomprobante, cEstado, CShort(cnropagina), bandnropagina)
                    If respuestaConsultarRemito Is Nothing Then
                        blnResultado = False
                        Exit Try
                    Else
                        blnResultado = True
                        xrhrespuestaconsultarremitoemisor = respuestaConsultarRemito
                    End If
                    If respuestaConsultarRemito.arrayErrores Is Nothing Then
                    Else
                        rhCargarErrores(respuestaConsultarRemito.arrayErrores, 0)
                    End If
                    If respuestaConsultarRemito.arrayErroresFormato Is Nothing Then
                    Else
                        rhCargarErrores2(respuestaConsultarRemito.arrayErroresFormato, 2)
                    End If
                Catch expec As Exception
                    strUltimoMensajeError = expec.Message
                    iUltimoNumeroError = 66
                    blnResultado = False
                End Try

            End If
            ' The dump is written whenever a path is set, even if the date, auth or service step
            ' failed, and it replaces the file's contents.
            If Not (Me.ArchivoXMLRecibido = "") Then
                Try
                    Dim myWriter As StreamWriter
                    Dim mySerializer As System.Xml.Serialization.XmlSerializer

                    mySerializer = New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFE.rhAFIPTest.ConsultarRemitosReturnType))
                    ' To write to a file, create a StreamWriter object.
                    myWriter = New StreamWriter(Me.ArchivoXMLRecibido)
                    mySerializer.Serialize(myWriter, respuestaConsultarRemito)
                    ' Closing the appropriate file.
                    myWriter.Close()
                Catch expec As Exception
                    strArchivoXMLError = expec.Message
                End Try
            End If
        Else
            Dim datosAuth As New WSAFIPFE.rhAFIP.AuthRequestType
            Dim respuestaConsultarRemito As WSAFIPFE.rhAFIP.ConsultarRemitosReturnType = Nothing

            rcraVehiculo = New WSAFIPFE.rhAFIP.VehiculoType
            Try
                If cDesde.Trim = "" Then
                    rcRangoFechas.fechaDesde = Date.Now
                Else
                    rcRangoFechas.fechaDesde = Date.ParseExact(cDesde, "yyyyMMdd", Nothing)
                End If
                If cHasta.Trim = "" Then
                    rcRangoFechas.fechaHasta = Date.Now
                Else
                    rcRangoFechas.fechaHasta = Date.ParseExact(cHasta, "yyyyMMdd", Nothing)
                End If
            Catch ex As Exception
                blnResultado = False
                strUltimoMensajeError = "la fecha debe estar en formato aaaaMMdd"
            End Try
            Try
                datosAuth.cuitRepresentada = CLng(Me.cuit)
                datosAuth.token = Me.rctoken
                datosAuth.sign = Me.rcSign
            Catch expec As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = expec.Message
                blnResultado = False
            End Try
            If blnResultado Then
                Try
                    Dim svcRemito As New WSAFIPFE.rhAFIP.RemHarinaService
                    svcRemito.Url = Me.rcDireccionServicioURL
                    If Me.ProxyUserName = "" Then
                    Else
                        svcRemito.Proxy = proxydatos()
                    End If
                    ' The production call stores into xrhRealrespuestaconsultarremitoemisor and
                    ' loads errors through the rhReal loaders. A conversion or call exception
                    ' becomes error 66.
                    respuestaConsultarRemito = svcRemito.consultarRemitosEmisor(datosAuth, rcRangoFechas, CInt(cpuntoemision), CShort(ctipoComprobante), bandtipocomprobante, cEstado, CShort(cnropagina), bandnropagina)
                    If respuestaConsultarRemito Is Nothing Then
                        blnResultado = False
                        Exit Try
                    Else
                        blnResultado = True
                        xrhRealrespuestaconsultarremitoemisor = respuestaConsultarRemito
                    End If
                    If respuestaConsultarRemito.arrayErrores Is Nothing Then
                    Else
                        rhRealCargarErrores(respuestaConsultarRemito.arrayErrores, 0)
                    End If
                    If respuestaConsultarRemito.arrayErroresFormato Is Nothing Then
                    Else
                        rhRealCargarErrores2(respuestaConsultarRemito.arrayErroresFormato, 2)
                    End If
                Catch expec As Exception
                    strUltimoMensajeError = expec.Message
                    iUltimoNumeroError = 66
                    blnResultado = False
                End Try

            End If
            If Not (Me.ArchivoXMLRecibido = "") Then
                Try
                    Dim myWriter As StreamWriter
                    Dim mySerializer As System.Xml.Serialization.XmlSerializer

                    mySerializer = New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFE.rhAFIP.ConsultarRemitosReturnType))
                    ' To write to a file, create a StreamWriter object.
                    myWriter = New StreamWriter(Me.ArchivoXMLRecibido)
                    mySerializer.Serialize(myWriter, respuestaConsultarRemito)
                    ' Closing the appropriate file.
                    myWriter.Close()
                Catch expec As Exception
                    strArchivoXMLError = expec.Message
                End Try
            End If
        End If
        ' True means the service answered with a non-null response. Validation errors inside that
        ' response do not make the result False.
        Return blnResultado
    End Function
End Class
