' Queries the grain waybill web service for plants registered under a CUIT, and for the list of
' grain derivatives, through SOAP client proxies. Each public function first checks the licence
' and mode. It then picks the test or production proxy class and fills an Auth header from the
' shared cuit, token and sign fields. It calls the service and stores the response in a
' class-level field chosen by mode. Errors go into the shared strUltimoMensajeError,
' iUltimoNumeroError and strArchivoXMLError fields, and the request and response can optionally be
' written to the file paths in ArchivoXMLEnviado and ArchivoXMLRecibido.
Imports System.Xml
Imports System.Xml.Serialization
Imports System.IO
Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Cryptography.Pkcs
Imports WSAFIPFEC.WSAFIPFE
Imports System.Web.Services
Imports System.ServiceModel
Imports System.ServiceModel.Description
Imports System.Xml.XPath
Imports Google.GData.Spreadsheets
Imports System.Web.Script.Serialization
Imports QRCoder
Imports MySql.Data.MySqlClient
Imports System.ServiceModel.Channels

Partial Public Class Factura
    '---------------------------------------------------------------------------------------------------------------------------

    Public Function cpeConsultarPlantas(ByVal strCuit As String, ByVal nProvincia As Integer, ByVal nLocalidad As Integer) As Boolean
        ' VB's Or does not short-circuit, so both licence lookups always run. When neither returns
        ' "SI", only Fiscal mode is refused; Test mode carries on to the service call.
        If Me.getLicenciaInfo(30, 0) = "SI" Or Me.getLicenciaInfo(34, 0) = "SI" Then
        Else
            If Modo = modoFiscal.Fiscal Then
                ' Only the message is set on a licence refusal; iUltimoNumeroError keeps whatever
                ' value an earlier call left there.
                strUltimoMensajeError = getLicenciaMal()
                Return False
            End If
        End If

        ' Newer service versions go to other routines before any shared state is reset, so they
        ' inherit only the licence check above. For example, cpeVersion 21 returns the result of
        ' cpe2ConsultarPlantas, and 221 returns cpe2ConsultarPlantasDG. Any other value, such as 0
        ' or 1, runs the code below.
        If cpeVersion = 20 Or cpeVersion = 21 Then
            Return cpe2ConsultarPlantas(strCuit, nProvincia, nLocalidad)
        ElseIf cpeVersion = 220 Or cpeVersion = 221 Then
            Return cpe2ConsultarPlantasDG(strCuit, nProvincia, nLocalidad)
        End If

        ' Reset the error state and both response fields so that, after the call, only the field
        ' for the current mode can hold a result from this run.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim blnOperacionOK As Boolean = True
        cpeErrorItemCantidad = 0
        xcpeConsultarPlantasRespuesta = Nothing
        xcpeRealConsultarPlantasRespuesta = Nothing

        Dim intCantidadErrores As Integer = 0

        ' Test and production use separate proxy namespaces, URLs and response fields, but both
        ' branches follow the same sequence of steps.
        If Modo = modoFiscal.Test Then

            'COMIENZO LA AUTORIZACIÓN:
            Dim AuthCabecera As New WSAFIPFEC.CPETest.Auth
            ' Any exception while filling the header gives error 55 and skips the whole service
            ' call.
            Try
                AuthCabecera.cuitRepresentada = cuit
                AuthCabecera.token = cpetoken
                AuthCabecera.sign = cpesign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                blnOperacionOK = False
            End Try

            If blnOperacionOK Then
                Dim consultarPlantasSolicitud As New WSAFIPFEC.CPETest.ConsultarPlantasSolicitud
                Dim consultarPlantasServicio As New WSAFIPFEC.CPETest.CpeService

                ' A blank or whitespace-only CUIT is sent as "0", so the request always carries a
                ' value.
                If strCuit.Trim() = "" Then strCuit = "0"

                consultarPlantasSolicitud.cuit = strCuit


                Try

                    ' The endpoint is set on every call from cpeDireccionServicioTestURL, so a
                    ' change to that field applies to the next query.
                    consultarPlantasServicio.Url = cpeDireccionServicioTestURL

                    ' A proxy is attached only when a proxy user name is configured; otherwise the
                    ' client's default connection settings apply.
                    If ProxyUserName <> "" Then
                        consultarPlantasServicio.Proxy = proxydatos()
                    End If

                    ' The request is written to ArchivoXMLEnviado before it is sent. A failure
                    ' here is recorded only in strArchivoXMLError and does not stop the call.
                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim writer2 As System.IO.StreamWriter
                            Dim XmlSerial As System.Xml.Serialization.XmlSerializer
                            XmlSerial = New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFEC.CPETest.ConsultarPlantasSolicitud))
                            writer2 = New System.IO.StreamWriter(ArchivoXMLEnviado)
                            XmlSerial.Serialize(writer2, consultarPlantasSolicitud)
                            writer2.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    ' Clearing the captured reply lets the catch blocks tell whether this call
                    ' received any raw XML before it failed.
                    consultarPlantasServicio.ultimoxmlrecibido = ""

                    ' The traffic capture hook runs with False before the call and with True after
                    ' it. The second call is not reached when the service throws.
                    capturarTrafico("", "WSAFIPFEC.CPEtest.CpeService".ToUpper, "consultarPlantas".ToUpper, False)

                    If ArchivoSOAPEnviado = "" Then
                    Else
                        ' The flag is raised only when ArchivoSOAPEnviado is set, and lowered
                        ' after the call, whether it returns or throws.
                        GetRawResponseSoapExtension.intervenido = True
                    End If
                    ' A TimeOut of 0 keeps the proxy's own default timeout.
                    If Me.TimeOut = 0 Then
                    Else
                        consultarPlantasServicio.Timeout = Me.TimeOut
                    End If

                    xcpeConsultarPlantasRespuesta = consultarPlantasServicio.consultarPlantas(AuthCabecera, consultarPlantasSolicitud)

                    If ArchivoSOAPEnviado = "" Then
                    Else
                        GetRawResponseSoapExtension.intervenido = False
                    End If

                    capturarTrafico("", "WSAFIPFEC.CPEtest.CpeService".ToUpper, "consultarPlantas".ToUpper, True)


                    ' A non-Nothing response counts as success even when it carries service
                    ' errors. Those errors are passed to cpeCargarErrores, so callers must check
                    ' them separately from the Boolean result.
                    If xcpeConsultarPlantasRespuesta Is Nothing Then
                        blnOperacionOK = False
                    Else
                        blnOperacionOK = True
                        If Not (xcpeConsultarPlantasRespuesta.errores Is Nothing) Then
                            cpeCargarErrores(xcpeConsultarPlantasRespuesta.errores, 0)
                        End If
                    End If

                Catch exsoapinval As System.InvalidOperationException
                    ' Error 95 reports the raw SOAP fault text when a reply was captured, and
                    ' otherwise the exception message. The raw reply is also written to
                    ' ArchivoXMLRecibido when that path is set.
                    iUltimoNumeroError = 95
                    blnOperacionOK = False
                    If consultarPlantasServicio.ultimoxmlrecibido = "" Then
                        strUltimoMensajeError = exsoapinval.Message
                    Else
                        strUltimoMensajeError = leerxmlsoaperror(consultarPlantasServicio.ultimoxmlrecibido)
                    End If
                    If ArchivoXMLRecibido <> "" Then
                        Try
                            System.IO.File.WriteAllText(ArchivoXMLRecibido, consultarPlantasServicio.ultimoxmlrecibido)
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                Catch exsoaph As System.Web.Services.Protocols.SoapHeaderException
                    ' Error 97 always parses the captured reply, even when it is empty, because no
                    ' exception message is used on this path.
                    iUltimoNumeroError = 97
                    blnOperacionOK = False
                    strUltimoMensajeError = leerxmlsoaperror(consultarPlantasServicio.ultimoxmlrecibido)
                    If ArchivoXMLRecibido <> "" Then
                        Try
                            System.IO.File.WriteAllText(ArchivoXMLRecibido, consultarPlantasServicio.ultimoxmlrecibido)
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                Catch ex As Exception
                    ' Any other failure, such as a connection or timeout problem, gives error 66
                    ' with the exception message.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    blnOperacionOK = False
                End Try
                ' This repeats the reset outside the Try so the flag is lowered even when the call
                ' threw before the inline reset could run.
                If ArchivoSOAPEnviado <> "" Then
                    GetRawResponseSoapExtension.intervenido = False
                End If

                ' The response is serialized only when one was returned. After a fault the
                ' response field is Nothing, so the raw XML written by the catch block stays in
                ' ArchivoXMLRecibido.
                If Not (ArchivoXMLRecibido = "") And Not (xcpeConsultarPlantasRespuesta Is Nothing) Then
                    Try
                        Dim writer2 As System.IO.StreamWriter
                        Dim XmlSerial As System.Xml.Serialization.XmlSerializer
                        XmlSerial = New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFEC.CPETest.ConsultarPlantasRespuesta))
                        writer2 = New System.IO.StreamWriter(ArchivoXMLRecibido)
                        XmlSerial.Serialize(writer2, xcpeConsultarPlantasRespuesta)
                        writer2.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If

        Else
            'COMIENZO LA AUTORIZACIÓN:
            Dim AuthCabecera As New WSAFIPFEC.CPE.Auth
            ' The production branch mirrors the test branch, but it uses the CPE proxy types,
            ' cpeDireccionServicioURL, and the xcpeReal response field.
            Try
                AuthCabecera.cuitRepresentada = cuit
                AuthCabecera.token = cpetoken
                AuthCabecera.sign = cpesign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                blnOperacionOK = False
            End Try

            If blnOperacionOK Then
                Dim consultarPlantasSolicitud As New WSAFIPFEC.CPE.ConsultarPlantasSolicitud
                Dim consultarPlantasServicio As New WSAFIPFEC.CPE.CpeService

                ' A blank CUIT is sent as "0" here as well, matching the test branch.
                If strCuit.Trim() = "" Then strCuit = "0"

                consultarPlantasSolicitud.cuit = strCuit


                Try

                    consultarPlantasServicio.Url = cpeDireccionServicioURL

                    If ProxyUserName <> "" Then
                        consultarPlantasServicio.Proxy = proxydatos()
                    End If

                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim writer2 As System.IO.StreamWriter
                            Dim XmlSerial As System.Xml.Serialization.XmlSerializer
                            XmlSerial = New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFEC.CPE.ConsultarPlantasSolicitud))
                            writer2 = New System.IO.StreamWriter(ArchivoXMLEnviado)
                            XmlSerial.Serialize(writer2, consultarPlantasSolicitud)
                            writer2.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    consultarPlantasServicio.ultimoxmlrecibido = ""

                    capturarTrafico("", "WSAFIPFEC.CPE.CpeService".ToUpper, "consultarPlantas".ToUpper, False)

                    If ArchivoSOAPEnviado = "" Then
                    Else
                        GetRawResponseSoapExtension.intervenido = True
                    End If
                    If Me.TimeOut = 0 Then
                    Else
                        consultarPlantasServicio.Timeout = Me.TimeOut
                    End If

                    ' The result goes to xcpeRealConsultarPlantasRespuesta, never to the test
                    ' field, so callers must read the field that matches Modo.
                    xcpeRealConsultarPlantasRespuesta = consultarPlantasServicio.consultarPlantas(AuthCabecera, consultarPlantasSolicitud)

                    If ArchivoSOAPEnviado = "" Then
                    Else
                        GetRawResponseSoapExtension.intervenido = False
                    End If

                    capturarTrafico("", "WSAFIPFEC.CPE.CpeService".ToUpper, "consultarPlantas".ToUpper, True)


                    If xcpeRealConsultarPlantasRespuesta Is Nothing Then
                        blnOperacionOK = False
                    Else
                        blnOperacionOK = True
                        ' Production errors are loaded through cpeRealCargarErrores instead of the
                        ' test loader, with the same starting argument of 0.
                        If Not (xcpeRealConsultarPlantasRespuesta.errores Is Nothing) Then
                            cpeRealCargarErrores(xcpeRealConsultarPlantasRespuesta.errores, 0)
                        End If
                    End If

                Catch exsoapinval As System.InvalidOperationException
                    ' The fault handling matches the test branch: error 95 uses the parsed reply
                    ' when one was captured, and error 97 always parses it.
                    iUltimoNumeroError = 95
                    blnOperacionOK = False
                    If consultarPlantasServicio.ultimoxmlrecibido = "" Then
                        strUltimoMensajeError = exsoapinval.Message
                    Else
                        strUltimoMensajeError = leerxmlsoaperror(consultarPlantasServicio.ultimoxmlrecibido)
                    End If
                    If ArchivoXMLRecibido <> "" Then
                        Try
                            System.IO.File.WriteAllText(ArchivoXMLRecibido, consultarPlantasServicio.ultimoxmlrecibido)
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                Catch exsoaph As System.Web.Services.Protocols.SoapHeaderException
                    iUltimoNumeroError = 97
                    blnOperacionOK = False
                    strUltimoMensajeError = leerxmlsoaperror(consultarPlantasServicio.ultimoxmlrecibido)
                    If ArchivoXMLRecibido <> "" Then
                        Try
                            System.IO.File.WriteAllText(ArchivoXMLRecibido, consultarPlantasServicio.ultimoxmlrecibido)
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    blnOperacionOK = False
                End Try
                ' The flag is lowered again outside the Try, as in the test branch, so a thrown
                ' call does not leave it raised.
                If ArchivoSOAPEnviado <> "" Then
                    GetRawResponseSoapExtension.intervenido = False
                End If

                ' A successful production response is serialized over ArchivoXMLRecibido,
                ' replacing any earlier contents of that file.
                If Not (ArchivoXMLRecibido = "") And Not (xcpeRealConsultarPlantasRespuesta Is Nothing) Then
                    Try
                        Dim writer2 As System.IO.StreamWriter
                        Dim XmlSerial As System.Xml.Serialization.XmlSerializer
                        XmlSerial = New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFEC.CPE.ConsultarPlantasRespuesta))
                        writer2 = New System.IO.StreamWriter(ArchivoXMLRecibido)
                        XmlSerial.Serialize(writer2, xcpeRealConsultarPlantasRespuesta)
                        writer2.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If

        End If
        ' The result is False when the licence, the header, the call or the response failed, and
        ' True when any response object came back.
        Return blnOperacionOK
    End Function

    ''' <summary>
    ''' Lists grain derivatives. The service call takes only the Auth header, with no request
    ''' object, and uses the cpe2 token, sign, URLs and error fields instead of the cpe ones.
    ''' </summary>
    Public Function cpeConsultarDerivadosGranarios() As Boolean
        ' The version is checked before the licence, unlike cpeConsultarPlantas. Versions 0, 1, 20
        ' and 21 are refused with only a message set, while a value such as 220 or 221 continues.
        If cpeVersion = 0 Or cpeVersion = 1 Or cpeVersion = 20 Or cpeVersion = 21 Then
            strUltimoMensajeError = "No soportado en esta versión el servidor"
            Return False
        End If

        ' The licence rule is the same as in cpeConsultarPlantas: only Fiscal mode is refused when
        ' neither lookup returns "SI".
        If Me.getLicenciaInfo(30, 0) = "SI" Or Me.getLicenciaInfo(34, 0) = "SI" Then
        Else
            If Modo = modoFiscal.Fiscal Then
                strUltimoMensajeError = getLicenciaMal()
                Return False
            End If
        End If

        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim blnOperacionOK As Boolean = True
        ' cpe2ErrorItemCantidad is reset here, not cpeErrorItemCantidad, because results from this
        ' call are loaded through the cpe2 error loaders.
        cpe2ErrorItemCantidad = 0
        xcpe2consultarDerviadosGranarios = Nothing
        xcpe2RealconsultarDerviadosGranarios = Nothing

        Dim intCantidadErrores As Integer = 0

        If Modo = modoFiscal.Test Then 'Base -----------------------------------------------------------------------------------
            'COMIENZO LA AUTORIZACIÓN:
            Dim AuthCabecera As New WSAFIPFEC.CPE2TEST.Auth
            ' A header failure gives error 55 and skips the call, as in the plant query.
            Try
                AuthCabecera.cuitRepresentada = cuit
                AuthCabecera.token = cpe2token
                AuthCabecera.sign = cpe2sign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                blnOperacionOK = False
            End Try

            If blnOperacionOK Then

                ' The test branch builds only the service proxy, because the call sends nothing
                ' but the Auth header.
                Dim consultarDerivadosGranariosServicio As New WSAFIPFEC.CPE2TEST.CpeService

                Try

                    consultarDerivadosGranariosServicio.Url = cpe2DireccionServicioTestURL

                    If ProxyUserName <> "" Then
                        consultarDerivadosGranariosServicio.Proxy = proxydatos()
                    End If

                    ' The file at ArchivoXMLEnviado receives the XML of a new, empty
                    ' ConsultarDerivadosGranariosRespuesta instance.
                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim writer2 As System.IO.StreamWriter
                            Dim XmlSerial As System.Xml.Serialization.XmlSerializer
                            XmlSerial = New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFEC.CPE2TEST.ConsultarDerivadosGranariosRespuesta))
                            writer2 = New System.IO.StreamWriter(ArchivoXMLEnviado)
                            XmlSerial.Serialize(writer2, New WSAFIPFEC.CPE2TEST.ConsultarDerivadosGranariosRespuesta)
                            writer2.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    ' This reset follows the same pattern as in the plant query, although no catch
                    ' in this function reads the captured reply.
                    consultarDerivadosGranariosServicio.ultimoxmlrecibido = ""

                    capturarTrafico("", "WSAFIPFEC.CPE2test.CpeService".ToUpper, "consultarDerivadosGranarios".ToUpper, False)

                    If ArchivoSOAPEnviado = "" Then
                    Else
                        GetRawResponseSoapExtension.intervenido = True
                    End If
                    If Me.TimeOut = 0 Then
                    Else
                        consultarDerivadosGranariosServicio.Timeout = Me.TimeOut
                    End If

                    ' The test result is stored in xcpe2consultarDerviadosGranarios, and the
                    ' production result in xcpe2RealconsultarDerviadosGranarios.
                    xcpe2consultarDerviadosGranarios = consultarDerivadosGranariosServicio.consultarDerivadosGranarios(AuthCabecera)

                    If ArchivoSOAPEnviado = "" Then
                    Else
                        GetRawResponseSoapExtension.intervenido = False
                    End If

                    capturarTrafico("", "WSAFIPFEC.CPE2test.CpeService".ToUpper, "consultarDerivadosGranarios".ToUpper, True)

                    ' As before, success means any response object came back. Returned errores are
                    ' passed to cpe2CargarErrores.
                    If xcpe2consultarDerviadosGranarios Is Nothing Then
                        blnOperacionOK = False
                    Else
                        blnOperacionOK = True
                        If Not (xcpe2consultarDerviadosGranarios.errores Is Nothing) Then
                            cpe2CargarErrores(xcpe2consultarDerviadosGranarios.errores, 0)
                        End If
                    End If


                Catch ex As Exception
                    ' There is no separate InvalidOperationException or SoapHeaderException
                    ' handling here. Every failure gives error 66 with the exception message, and
                    ' no raw reply is written to file.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    blnOperacionOK = False
                End Try
                ' The flag is lowered outside the Try so that an exception during the call does
                ' not leave it raised.
                If ArchivoSOAPEnviado <> "" Then
                    GetRawResponseSoapExtension.intervenido = False
                End If

                ' The received file is written only when a response object exists; after a failure
                ' it is left untouched.
                If Not (ArchivoXMLRecibido = "") And Not (xcpe2consultarDerviadosGranarios Is Nothing) Then
                    Try
                        Dim writer2 As System.IO.StreamWriter
                        Dim XmlSerial As System.Xml.Serialization.XmlSerializer
                        XmlSerial = New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFEC.CPE2TEST.ConsultarDerivadosGranariosRespuesta))
                        writer2 = New System.IO.StreamWriter(ArchivoXMLRecibido)
                        XmlSerial.Serialize(writer2, xcpe2consultarDerviadosGranarios)
                        writer2.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If

        Else 'Produccion --------------------------------------------------------------------------------------------------------

            'COMIENZO LA AUTORIZACIÓN:
            Dim AuthCabecera As New WSAFIPFEC.CPE2.Auth
            ' The production header uses the same cuit and the same cpe2 token and sign as the
            ' test branch; only the proxy namespace differs.
            Try
                AuthCabecera.cuitRepresentada = cuit
                AuthCabecera.token = cpe2token
                AuthCabecera.sign = cpe2sign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                blnOperacionOK = False
            End Try

            If blnOperacionOK Then
                ' This response-typed instance is created only so it can be serialized to
                ' ArchivoXMLEnviado; it is not passed to the service.
                Dim consultarDerivadosGranariosSolicitud As New WSAFIPFEC.CPE2.ConsultarDerivadosGranariosRespuesta
                Dim consultarDerivadosGranariosServicio As New WSAFIPFEC.CPE2.CpeService

                Try

                    ' Production uses cpe2DireccionServicioURL, set on every call like the other
                    ' endpoints.
                    consultarDerivadosGranariosServicio.Url = cpe2DireccionServicioURL

                    If ProxyUserName <> "" Then
                        consultarDerivadosGranariosServicio.Proxy = proxydatos()
                    End If

                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim writer2 As System.IO.StreamWriter
                            Dim XmlSerial As System.Xml.Serialization.XmlSerializer
                            XmlSerial = New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFEC.CPE2.ConsultarDerivadosGranariosRespuesta))
                            writer2 = New System.IO.StreamWriter(ArchivoXMLEnviado)
                            XmlSerial.Serialize(writer2, consultarDerivadosGranariosSolicitud)
                            writer2.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    consultarDerivadosGranariosServicio.ultimoxmlrecibido = ""

                    capturarTrafico("", "WSAFIPFEC.CPE2.CpeService".ToUpper, "consultarDerivadosGranarios".ToUpper, False)

                    If ArchivoSOAPEnviado = "" Then
                    Else
                        GetRawResponseSoapExtension.intervenido = True
                    End If
                    If Me.TimeOut = 0 Then
                    Else
                        consultarDerivadosGranariosServicio.Timeout = Me.TimeOut
                    End If

                    ' The production result goes to the Real field and its errors go to
                    ' cpe2RealCargarErrores.
                    xcpe2RealconsultarDerviadosGranarios = consultarDerivadosGranariosServicio.consultarDerivadosGranarios(AuthCabecera)

                    If ArchivoSOAPEnviado = "" Then
                    Else
                        GetRawResponseSoapExtension.intervenido = False
                    End If

                    capturarTrafico("", "WSAFIPFEC.CPE2.CpeService".ToUpper, "consultarDerivadosGranarios".ToUpper, True)

                    If xcpe2RealconsultarDerviadosGranarios Is Nothing Then
                        blnOperacionOK = False
                    Else
                        blnOperacionOK = True
                        If Not (xcpe2RealconsultarDerviadosGranarios.errores Is Nothing) Then
                            cpe2RealCargarErrores(xcpe2RealconsultarDerviadosGranarios.errores, 0)
                        End If
                    End If


                Catch ex As Exception
                    ' Any exception gives error 66 with its message, the same as in the test
                    ' branch.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    blnOperacionOK = False
                End Try
                If ArchivoSOAPEnviado <> "" Then
                    GetRawResponseSoapExtension.intervenido = False
                End If

                ' A successful production response is serialized over ArchivoXMLRecibido when that
                ' path is set.
                If Not (ArchivoXMLRecibido = "") And Not (xcpe2RealconsultarDerviadosGranarios Is Nothing) Then
                    Try
                        Dim writer2 As System.IO.StreamWriter
                        Dim XmlSerial As System.Xml.Serialization.XmlSerializer
                        XmlSerial = New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFEC.CPE2.ConsultarDerivadosGranariosRespuesta))
                        writer2 = New System.IO.StreamWriter(ArchivoXMLRecibido)
                        XmlSerial.Serialize(writer2, xcpe2RealconsultarDerviadosGranarios)
                        writer2.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If

        End If
        ' The result is False for an unsupported version, a licence refusal, a header failure, an
        ' exception or a Nothing response, and True otherwise.
        Return blnOperacionOK

    End Function
End Class
