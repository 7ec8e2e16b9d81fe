' Queries the CPE web service for the plants registered to a CUIT through two near-identical
' functions, one calling consultarPlantas and the other consultarPlantasDG. Each function uses
' Modo to choose between the test and production proxy classes. It then fills an Auth header from
' the class's cuit, cpe2token and cpe2sign, sends a request carrying the given CUIT, and leaves
' the deserialized response in a class field for the caller to read afterwards. Both functions
' share the class's error state (iUltimoNumeroError, strUltimoMensajeError, strArchivoXMLError,
' cpe2ErrorItemCantidad) and the optional dump paths ArchivoXMLEnviado, ArchivoXMLRecibido and
' ArchivoSOAPEnviado. The token and sign are read as they stand, so they need to be in place
' before either function is called.
Imports WSAFIPFEC
Imports System.IO
Imports System.Xml.Serialization
Imports System.ServiceModel
Imports QRCoder
Imports System.Web.Services
Imports System.Web.Services.Protocols

Partial Public Class Factura



    ''' <summary>
    ''' Returns True when the service hands back a response object and False otherwise. The plants
    ''' are left in xcpe2ConsultarPlantasRespuesta in test mode and in
    ''' xcpe2RealConsultarPlantasRespuesta otherwise. A response that carries errores still returns
    ''' True, with those errors passed to the error loader, so callers need to look at the error
    ''' count as well as the result. On False, iUltimoNumeroError is 55, 95, 97 or 66 depending on
    ''' where the call failed, or stays 0 when the service returned Nothing without throwing.
    ''' </summary>
    Friend Function cpe2ConsultarPlantas(strCuit As String, nProvincia As Integer, nLocalidad As Integer) As Boolean

        ' Error state is cleared first so that values left by an earlier call are not reported as
        ' belonging to this one.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim bRet As Boolean = True
        ' In this method the error count changes again only through cpe2CargarErrores or
        ' cpe2RealCargarErrores, and only when the response carries errores, so a count from a
        ' previous call never carries over.
        Me.cpe2ErrorItemCantidad = 0
        ' Both result fields are reset, not just the one for the current mode. After a test-mode
        ' call the production field therefore reads Nothing and vice versa, and a failed call
        ' never leaves an older response readable.
        xcpe2ConsultarPlantasRespuesta = Nothing
        xcpe2RealConsultarPlantasRespuesta = Nothing
        Dim TimeOutlocal As Integer = 0

        ' Test mode uses the CPE2TEST proxy classes and cpe2DireccionServicioTestURL. Every other
        ' Modo value falls to the Else branch, which uses the CPE2 classes and
        ' cpe2DireccionServicioURL. Apart from those types and names, the two branches run step
        ' for step the same.
        If Modo = modoFiscal.Test Then
            Dim Auth As New CPE2TEST.Auth
            Try
                ' The represented CUIT in the header comes from the class field cuit, not from the
                ' strCuit parameter, which only goes into the request body. Any exception while
                ' filling the header sets error 55 and skips the service call entirely.
                Auth.cuitRepresentada = cuit
                Auth.token = Me.cpe2token
                Auth.sign = Me.cpe2sign
            Catch ex4 As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex4.Message
                bRet = False
            End Try

            If bRet Then
                'invocar al web Service
                Dim wsConsultarPlantasSolicitud As New CPE2TEST.ConsultarPlantasSolicitud
                Dim CpeService As New CPE2TEST.CpeService
                ' A blank or whitespace-only CUIT is sent as "0" instead of empty text, so "   "
                ' becomes "0". Any other value is sent exactly as given, without trimming.
                If strCuit.Trim = "" Then
                    strCuit = "0"
                End If
                wsConsultarPlantasSolicitud.cuit = strCuit
                Try

                    CpeService.Url = cpe2DireccionServicioTestURL

                    ' A proxy is attached only when ProxyUserName is non-empty; otherwise the
                    ' service object keeps its default proxy settings.
                    If ProxyUserName = "" Then

                    Else
                        CpeService.Proxy = proxydatos()
                    End If


                    ' The outgoing request is written to ArchivoXMLEnviado before it is sent. A
                    ' failure while writing is recorded in strArchivoXMLError but does not stop
                    ' the call.
                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim serXmlEnviado As New XmlSerializer(GetType(CPE2TEST.ConsultarPlantasSolicitud))
                            Dim objStreamWriter1 As New StreamWriter(ArchivoXMLEnviado)
                            serXmlEnviado.Serialize(objStreamWriter1, wsConsultarPlantasSolicitud)
                            objStreamWriter1.Close()
                        Catch ex3 As Exception
                            strArchivoXMLError = ex3.Message
                        End Try
                    End If

                    ' Cleared so the catch blocks below can tell whether raw response text was
                    ' captured for this call: empty means nothing was captured.
                    CpeService.ultimoxmlrecibido = ""
                    ' The call is bracketed by capturarTrafico, with False just before the request
                    ' and True just after it, both carrying the service and method names in upper
                    ' case.
                    capturarTrafico("", "WSAFIPFEC.CPEtest.CpeService".ToUpper, "consultarPlantas".ToUpper, False)

                    ' The shared GetRawResponseSoapExtension.intervenido flag is raised only when
                    ' ArchivoSOAPEnviado is set, and only for the duration of the request.
                    If ArchivoSOAPEnviado = "" Then
                    Else
                        GetRawResponseSoapExtension.intervenido = True
                    End If

                    ' A TimeOut of 0 keeps the proxy's default timeout; any other value is passed
                    ' to the service object unchanged.
                    If TimeOut = 0 Then
                    Else
                        CpeService.Timeout = TimeOut
                    End If

                    xcpe2ConsultarPlantasRespuesta = CpeService.consultarPlantas(Auth, wsConsultarPlantasSolicitud)

                    ' Lowered right after a successful call. The same reset is repeated after the
                    ' Try block so the flag is also lowered when the call throws.
                    If ArchivoSOAPEnviado = "" Then
                    Else
                        GetRawResponseSoapExtension.intervenido = False
                    End If

                    capturarTrafico("", "WSAFIPFEC.CPEtest.CpeService".ToUpper, "consultarPlantas".ToUpper, True)


                    ' Success is judged only by getting an object back. Errors the service reports
                    ' inside that object are loaded, but they do not change bRet.
                    If xcpe2ConsultarPlantasRespuesta Is Nothing Then
                        bRet = False
                    Else
                        bRet = True
                        If xcpe2ConsultarPlantasRespuesta.errores Is Nothing Then
                        Else
                            cpe2CargarErrores(xcpe2ConsultarPlantasRespuesta.errores, 0)
                        End If
                    End If
                Catch ex2 As InvalidOperationException
                    ' Error 95 covers an InvalidOperationException. When raw response text was
                    ' captured, leerxmlsoaperror builds the message from it; otherwise the
                    ' exception's own message is used. This handler and the SoapHeaderException
                    ' one must stay ahead of the general Exception handler, which would otherwise
                    ' catch them first.
                    iUltimoNumeroError = 95
                    bRet = False
                    If CpeService.ultimoxmlrecibido = "" Then
                        strUltimoMensajeError = ex2.Message
                    Else
                        strUltimoMensajeError = leerxmlsoaperror(CpeService.ultimoxmlrecibido)
                    End If
                    ' When the service call itself threw, the response field is still Nothing. The
                    ' re-serialization step further down is then skipped, so this raw text is what
                    ' remains in ArchivoXMLRecibido.
                    If ArchivoXMLRecibido <> "" Then
                        Try
                            File.WriteAllText(ArchivoXMLRecibido, CpeService.ultimoxmlrecibido)
                        Catch ex3 As Exception
                            strArchivoXMLError = ex3.Message
                        End Try
                    End If

                Catch ex1 As SoapHeaderException
                    ' Error 97 covers a SOAP header fault, and its message always comes from
                    ' leerxmlsoaperror applied to the captured raw text.
                    iUltimoNumeroError = 97
                    bRet = False
                    strUltimoMensajeError = leerxmlsoaperror(CpeService.ultimoxmlrecibido)
                    If ArchivoXMLRecibido <> "" Then
                        Try
                            File.WriteAllText(ArchivoXMLRecibido, CpeService.ultimoxmlrecibido)
                        Catch ex3 As Exception
                            strArchivoXMLError = ex3.Message
                        End Try
                    End If

                Catch ex As Exception
                    ' Error 66 catches everything else, such as connection failures and timeouts.
                    ' Nothing is written to ArchivoXMLRecibido for these.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bRet = False
                End Try
                ' This second reset runs on success and on failure alike, so a call that threw
                ' cannot leave raw SOAP capture switched on for later calls.
                If ArchivoSOAPEnviado <> "" Then
                    GetRawResponseSoapExtension.intervenido = False
                End If

                ' On success this overwrites ArchivoXMLRecibido with the response object
                ' re-serialized by XmlSerializer. That is the object's own XML form, not the raw
                ' SOAP envelope.
                If ArchivoXMLRecibido <> "" And xcpe2ConsultarPlantasRespuesta IsNot Nothing Then
                    Try
                        Dim serXmlRecibido As New XmlSerializer(GetType(CPE2TEST.ConsultarPlantasRespuesta))
                        Dim objStreamWriter As New StreamWriter(ArchivoXMLRecibido)
                        serXmlRecibido.Serialize(objStreamWriter, xcpe2ConsultarPlantasRespuesta)
                        objStreamWriter.Close()
                    Catch ex3 As Exception
                        strArchivoXMLError = ex3.Message
                    End Try
                End If

            End If
        Else

            'libre 
            Dim Auth As New CPE2.Auth
            ' Same header setup as the test branch but with CPE2 types; a failure here again gives
            ' error 55 and skips the call.
            Try
                Auth.cuitRepresentada = cuit
                Auth.token = Me.cpe2token
                Auth.sign = Me.cpe2sign
            Catch ex4 As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex4.Message
                bRet = False
            End Try

            If bRet Then
                'invocar al web Service
                Dim wsRealConsultarPlantasSolicitud As New CPE2.ConsultarPlantasSolicitud
                Dim RealCpeService As New CPE2.CpeService
                ' Same blank-CUIT rule as in test mode: blank input is sent as "0".
                If strCuit.Trim = "" Then
                    strCuit = "0"
                End If
                wsRealConsultarPlantasSolicitud.cuit = strCuit
                Try

                    ' The production address cpe2DireccionServicioURL is used here in place of the
                    ' test address.
                    RealCpeService.Url = cpe2DireccionServicioURL

                    If ProxyUserName = "" Then

                    Else
                        RealCpeService.Proxy = proxydatos()
                    End If


                    ' The request dump uses the CPE2 request type. A write failure only sets
                    ' strArchivoXMLError.
                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim serRealXmlEnviado As New XmlSerializer(GetType(CPE2.ConsultarPlantasSolicitud))
                            Dim objRealStreamWriter1 As New StreamWriter(ArchivoXMLEnviado)
                            serRealXmlEnviado.Serialize(objRealStreamWriter1, wsRealConsultarPlantasSolicitud)
                            objRealStreamWriter1.Close()
                        Catch ex3 As Exception
                            strArchivoXMLError = ex3.Message
                        End Try
                    End If

                    ' Cleared so the catch blocks can tell whether raw text was captured for this
                    ' call.
                    RealCpeService.ultimoxmlrecibido = ""
                    capturarTrafico("", "WSAFIPFEC.CPE.CpeService".ToUpper, "consultarPlantas".ToUpper, False)

                    If ArchivoSOAPEnviado = "" Then
                    Else
                        ' Same raise-and-lower pattern for the raw SOAP capture flag as in the
                        ' test branch.
                        GetRawResponseSoapExtension.intervenido = True
                    End If

                    If TimeOut = 0 Then
                    Else
                        RealCpeService.Timeout = TimeOut
                    End If

                    ' The result lands in xcpe2RealConsultarPlantasRespuesta, the field that stays
                    ' Nothing after a test-mode call.
                    xcpe2RealConsultarPlantasRespuesta = RealCpeService.consultarPlantas(Auth, wsRealConsultarPlantasSolicitud)

                    If ArchivoSOAPEnviado = "" Then
                    Else
                        GetRawResponseSoapExtension.intervenido = False
                    End If

                    capturarTrafico("", "WSAFIPFEC.CPE.CpeService".ToUpper, "consultarPlantas".ToUpper, True)

                    If xcpe2RealConsultarPlantasRespuesta Is Nothing Then
                        bRet = False
                    Else
                        bRet = True
                        If xcpe2RealConsultarPlantasRespuesta.errores Is Nothing Then
                        Else
                            ' Production errores go to cpe2RealCargarErrores rather than
                            ' cpe2CargarErrores, because they belong to the CPE2 response type.
                            cpe2RealCargarErrores(xcpe2RealConsultarPlantasRespuesta.errores, 0)
                        End If
                    End If
                Catch ex2 As InvalidOperationException
                    ' Same error codes as the test branch: 95 here, then 97 and 66 in the handlers
                    ' below.
                    iUltimoNumeroError = 95
                    bRet = False
                    If RealCpeService.ultimoxmlrecibido = "" Then
                        strUltimoMensajeError = ex2.Message
                    Else
                        strUltimoMensajeError = leerxmlsoaperror(RealCpeService.ultimoxmlrecibido)
                    End If
                    If ArchivoXMLRecibido <> "" Then
                        Try
                            File.WriteAllText(ArchivoXMLRecibido, RealCpeService.ultimoxmlrecibido)
                        Catch ex3 As Exception
                            strArchivoXMLError = ex3.Message
                        End Try
                    End If

                Catch ex1 As SoapHeaderException
                    iUltimoNumeroError = 97
                    bRet = False
                    ' As in test mode, the header-fault message is always built from the captured
                    ' raw text.
                    strUltimoMensajeError = leerxmlsoaperror(RealCpeService.ultimoxmlrecibido)
                    If ArchivoXMLRecibido <> "" Then
                        Try
                            File.WriteAllText(ArchivoXMLRecibido, RealCpeService.ultimoxmlrecibido)
                        Catch ex3 As Exception
                            strArchivoXMLError = ex3.Message
                        End Try
                    End If

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bRet = False
                End Try
                ' Repeated reset so a failed production call also leaves the shared flag lowered.
                If ArchivoSOAPEnviado <> "" Then
                    GetRawResponseSoapExtension.intervenido = False
                End If

                ' Only a successfully received response is re-serialized, so the raw text written
                ' by a catch block above is kept when the call threw.
                If ArchivoXMLRecibido <> "" And xcpe2RealConsultarPlantasRespuesta IsNot Nothing Then
                    Try
                        Dim serRealXmlRecibido As New XmlSerializer(GetType(CPE2.ConsultarPlantasRespuesta))
                        Dim objRealStreamWriter As New StreamWriter(ArchivoXMLRecibido)
                        serRealXmlRecibido.Serialize(objRealStreamWriter, xcpe2RealConsultarPlantasRespuesta)
                        objRealStreamWriter.Close()
                    Catch ex3 As Exception
                        strArchivoXMLError = ex3.Message
                    End Try
                End If

            End If
        End If

        ' bRet is False after any caught failure or a Nothing response, and True only when the
        ' service returned an object.
        Return bRet

    End Function

    ''' <summary>
    ''' Follows the same steps as cpe2ConsultarPlantas but calls consultarPlantasDG. Results go to
    ''' xcpe2ConsultarPlantasDGRespuesta in test mode or xcpe2RealConsultarPlantasDGRespuesta
    ''' otherwise. The error codes 55, 95, 97 and 66, the dump files and the return rule are the
    ''' same.
    ''' </summary>
    Friend Function cpe2ConsultarPlantasDG(strCuit As String, nProvincia As Integer, nLocalidad As Integer) As Boolean

        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim bRet As Boolean = True
        Me.cpe2ErrorItemCantidad = 0
        ' Both DG result fields are reset so neither mode's field keeps a response from an earlier
        ' call.
        xcpe2ConsultarPlantasDGRespuesta = Nothing
        xcpe2RealConsultarPlantasDGRespuesta = Nothing
        Dim TimeOutlocal As Integer = 0

        ' The Modo test chooses the CPE2TEST or CPE2 types and the matching address, exactly as in
        ' the non-DG function.
        If Modo = modoFiscal.Test Then
            Dim Auth As New CPE2TEST.Auth
            Try
                ' The header uses the cuit field. A failure sets error 55, and bRet stays False so
                ' the request is never built.
                Auth.cuitRepresentada = cuit
                Auth.token = Me.cpe2token
                Auth.sign = Me.cpe2sign
            Catch ex4 As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex4.Message
                bRet = False
            End Try

            If bRet Then
                'invocar al web Service
                Dim wsConsultarPlantasDGSolicitud As New CPE2TEST.ConsultarPlantasDGSolicitud
                Dim CpeService As New CPE2TEST.CpeService
                ' A blank CUIT is sent as "0" here too.
                If strCuit.Trim = "" Then
                    strCuit = "0"
                End If
                wsConsultarPlantasDGSolicitud.cuit = strCuit
                Try

                    CpeService.Url = cpe2DireccionServicioTestURL

                    If ProxyUserName = "" Then

                    Else
                        CpeService.Proxy = proxydatos()
                    End If


                    ' The DG request type is serialized to ArchivoXMLEnviado before sending; write
                    ' failures only set strArchivoXMLError.
                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim serXmlEnviado As New XmlSerializer(GetType(CPE2TEST.ConsultarPlantasDGSolicitud))
                            Dim objStreamWriter1 As New StreamWriter(ArchivoXMLEnviado)
                            serXmlEnviado.Serialize(objStreamWriter1, wsConsultarPlantasDGSolicitud)
                            objStreamWriter1.Close()
                        Catch ex3 As Exception
                            strArchivoXMLError = ex3.Message
                        End Try
                    End If

                    ' Cleared so an empty value after a failure means no raw response text was
                    ' captured.
                    CpeService.ultimoxmlrecibido = ""
                    capturarTrafico("", "WSAFIPFEC.CPE2test.CpeService".ToUpper, "consultarPlantasDG".ToUpper, False)

                    If ArchivoSOAPEnviado = "" Then
                    Else
                        GetRawResponseSoapExtension.intervenido = True
                    End If

                    If TimeOut = 0 Then
                    Else
                        CpeService.Timeout = TimeOut
                    End If

                    ' The DG call sends the same Auth header and request shape as the plain call,
                    ' differing only in the method and its response type.
                    xcpe2ConsultarPlantasDGRespuesta = CpeService.consultarPlantasDG(Auth, wsConsultarPlantasDGSolicitud)

                    If ArchivoSOAPEnviado = "" Then
                    Else
                        GetRawResponseSoapExtension.intervenido = False
                    End If

                    capturarTrafico("", "WSAFIPFEC.CPE2test.CpeService".ToUpper, "consultarPlantasDG".ToUpper, True)

                    If xcpe2ConsultarPlantasDGRespuesta Is Nothing Then
                        bRet = False
                    Else
                        bRet = True
                        If xcpe2ConsultarPlantasDGRespuesta.errores Is Nothing Then
                        Else
                            ' Errores inside a DG response are loaded into the error list while
                            ' bRet stays True.
                            cpe2CargarErrores(xcpe2ConsultarPlantasDGRespuesta.errores, 0)
                        End If
                    End If
                Catch ex2 As InvalidOperationException
                    ' Error 95 again prefers the parsed SOAP error text over the exception message
                    ' whenever raw text exists.
                    iUltimoNumeroError = 95
                    bRet = False
                    If CpeService.ultimoxmlrecibido = "" Then
                        strUltimoMensajeError = ex2.Message
                    Else
                        strUltimoMensajeError = leerxmlsoaperror(CpeService.ultimoxmlrecibido)
                    End If
                    If ArchivoXMLRecibido <> "" Then
                        Try
                            File.WriteAllText(ArchivoXMLRecibido, CpeService.ultimoxmlrecibido)
                        Catch ex3 As Exception
                            strArchivoXMLError = ex3.Message
                        End Try
                    End If

                Catch ex1 As SoapHeaderException
                    ' Error 97 takes its message from the captured raw text.
                    iUltimoNumeroError = 97
                    bRet = False
                    strUltimoMensajeError = leerxmlsoaperror(CpeService.ultimoxmlrecibido)
                    If ArchivoXMLRecibido <> "" Then
                        Try
                            File.WriteAllText(ArchivoXMLRecibido, CpeService.ultimoxmlrecibido)
                        Catch ex3 As Exception
                            strArchivoXMLError = ex3.Message
                        End Try
                    End If

                Catch ex As Exception
                    ' Any other exception is reported as error 66 with its own message.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bRet = False
                End Try
                ' The flag is lowered here even when consultarPlantasDG threw before the in-Try
                ' reset ran.
                If ArchivoSOAPEnviado <> "" Then
                    GetRawResponseSoapExtension.intervenido = False
                End If

                ' The re-serialized DG response overwrites ArchivoXMLRecibido only when a response
                ' object exists.
                If ArchivoXMLRecibido <> "" And xcpe2ConsultarPlantasDGRespuesta IsNot Nothing Then
                    Try
                        Dim serXmlRecibido As New XmlSerializer(GetType(CPE2TEST.ConsultarPlantasDGRespuesta))
                        Dim objStreamWriter As New StreamWriter(ArchivoXMLRecibido)
                        serXmlRecibido.Serialize(objStreamWriter, xcpe2ConsultarPlantasDGRespuesta)
                        objStreamWriter.Close()
                    Catch ex3 As Exception
                        strArchivoXMLError = ex3.Message
                    End Try
                End If

            End If
        Else

            'libre 
            Dim Auth As New CPE2.Auth
            Try
                ' Production header setup, with failure handled as error 55 just as in test mode.
                Auth.cuitRepresentada = cuit
                Auth.token = Me.cpe2token
                Auth.sign = Me.cpe2sign
            Catch ex4 As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex4.Message
                bRet = False
            End Try

            If bRet Then
                'invocar al web Service
                Dim wsRealConsultarPlantasDGSolicitud As New CPE2.ConsultarPlantasDGSolicitud
                Dim RealCpeService As New CPE2.CpeService
                ' A blank CUIT is replaced by "0" before it goes into the production DG request.
                If strCuit.Trim = "" Then
                    strCuit = "0"
                End If
                wsRealConsultarPlantasDGSolicitud.cuit = strCuit
                Try

                    ' The production address is used for the DG call.
                    RealCpeService.Url = cpe2DireccionServicioURL

                    If ProxyUserName = "" Then

                    Else
                        RealCpeService.Proxy = proxydatos()
                    End If


                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim serRealXmlEnviado As New XmlSerializer(GetType(CPE2.ConsultarPlantasDGSolicitud))
                            Dim objRealStreamWriter1 As New StreamWriter(ArchivoXMLEnviado)
                            serRealXmlEnviado.Serialize(objRealStreamWriter1, wsRealConsultarPlantasDGSolicitud)
                            objRealStreamWriter1.Close()
                        Catch ex3 As Exception
                            strArchivoXMLError = ex3.Message
                        End Try
                    End If

                    ' Cleared so the catch blocks can tell whether raw text was captured for this
                    ' call.
                    RealCpeService.ultimoxmlrecibido = ""
                    capturarTrafico("", "WSAFIPFEC.CPE2.CpeService".ToUpper, "consultarPlantasDG".ToUpper, False)

                    If ArchivoSOAPEnviado = "" Then
                    Else
                        GetRawResponseSoapExtension.intervenido = True
                    End If

                    If TimeOut = 0 Then
                    Else
                        RealCpeService.Timeout = TimeOut
                    End If

                    ' The result is stored in xcpe2RealConsultarPlantasDGRespuesta.
                    xcpe2RealConsultarPlantasDGRespuesta = RealCpeService.consultarPlantasDG(Auth, wsRealConsultarPlantasDGSolicitud)

                    If ArchivoSOAPEnviado = "" Then
                    Else
                        GetRawResponseSoapExtension.intervenido = False
                    End If

                    capturarTrafico("", "WSAFIPFEC.CPE2.CpeService".ToUpper, "consultarPlantasDG".ToUpper, True)

                    If xcpe2RealConsultarPlantasDGRespuesta Is Nothing Then
                        bRet = False
                    Else
                        bRet = True
                        If xcpe2RealConsultarPlantasDGRespuesta.errores Is Nothing Then
                        Else
                            ' Production DG errores go through cpe2RealCargarErrores.
                            cpe2RealCargarErrores(xcpe2RealConsultarPlantasDGRespuesta.errores, 0)
                        End If
                    End If
                Catch ex2 As InvalidOperationException
                    ' The same error code split as above, with 95 here followed by 97 and 66
                    ' below.
                    iUltimoNumeroError = 95
                    bRet = False
                    If RealCpeService.ultimoxmlrecibido = "" Then
                        strUltimoMensajeError = ex2.Message
                    Else
                        strUltimoMensajeError = leerxmlsoaperror(RealCpeService.ultimoxmlrecibido)
                    End If
                    If ArchivoXMLRecibido <> "" Then
                        Try
                            File.WriteAllText(ArchivoXMLRecibido, RealCpeService.ultimoxmlrecibido)
                        Catch ex3 As Exception
                            strArchivoXMLError = ex3.Message
                        End Try
                    End If

                Catch ex1 As SoapHeaderException
                    iUltimoNumeroError = 97
                    bRet = False
                    strUltimoMensajeError = leerxmlsoaperror(RealCpeService.ultimoxmlrecibido)
                    If ArchivoXMLRecibido <> "" Then
                        Try
                            File.WriteAllText(ArchivoXMLRecibido, RealCpeService.ultimoxmlrecibido)
                        Catch ex3 As Exception
                            strArchivoXMLError = ex3.Message
                        End Try
                    End If

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bRet = False
                End Try
                ' Final lowering of the shared capture flag for the production DG path.
                If ArchivoSOAPEnviado <> "" Then
                    GetRawResponseSoapExtension.intervenido = False
                End If

                ' Re-serializes the production DG response only when the call returned one.
                If ArchivoXMLRecibido <> "" And xcpe2RealConsultarPlantasDGRespuesta IsNot Nothing Then
                    Try
                        Dim serRealXmlRecibido As New XmlSerializer(GetType(CPE2.ConsultarPlantasDGRespuesta))
                        Dim objRealStreamWriter As New StreamWriter(ArchivoXMLRecibido)
                        serRealXmlRecibido.Serialize(objRealStreamWriter, xcpe2RealConsultarPlantasDGRespuesta)
                        objRealStreamWriter.Close()
                    Catch ex3 As Exception
                        strArchivoXMLError = ex3.Message
                    End Try
                End If

            End If
        End If

        ' True only when consultarPlantasDG returned a response object, whether or not it carries
        ' errores.
        Return bRet

    End Function


End Class
