' Sends a definitive confirmation request to a SOAP carta de porte service and leaves the outcome
' in shared Factura state rather than only in the return value. cpeConfirmacionDefinitiva branches
' on cpeVersion first: it hands off to rail methods, to the two CPE2 methods here, or runs its own
' CPE body. Each body picks test or production proxy types and URL from Modo. It then builds an
' Auth from cuit and a token/sign pair, optionally writes the request as XML, calls the service,
' loads any returned errores, and optionally writes the response as XML. Callers must fill the
' request field for the right mode and variant before calling.
Imports System
Imports System.IO
Imports System.Xml.Serialization
Imports System.Data.SqlClient
Imports System.Web.HttpUtility
Imports MySql.Data.MySqlClient
Imports System.Security.Cryptography
Imports QRCoder

Imports WSAFIPFEC
Imports WSAFIPFEC.ServicioComprobantesElectronicosPC1
Imports WSAFIPFEC.ServicioFEX
Imports WSAFIPFEC.WsfeClientPro
Imports WSAFIPFEC.pc20240419
Partial Public Class Factura

    ''' <summary>
    ''' The return value is True whenever the service gives back a non-null response, even if that
    ''' response carries errores. Callers therefore have to check the loaded error items as well as
    ''' the Boolean. False means the Auth could not be built (code 55), the call threw (code 66), or
    ''' the response was null (code 0).
    ''' </summary>
    Public Function cpeConfirmacionDefinitiva() As Boolean
        ' Versions 1 and 21 go to the rail confirmations, and 20 and 220 to the CPE2 services.
        ' Versions 221 and 240 return False with error code 0 and the notice in
        ' strUltimoMensajeError. Any other version falls through to the body below.
        Select Case cpeVersion
            Case 1
                Return cpeConfirmarArriboDefinitivoFerroviario()
            Case 21
                Return cpeConfirmarArriboDefinitivoFerroviario2()
            Case 20
                Return cpe2ConfirmacionDefinitiva()
            Case 220
                Return cpe2ConfirmacionDefinitivaDG()
            Case 221
                iUltimoNumeroError = 0
                strUltimoMensajeError = "no soprtado en este versión del instalador"
                Return False
            Case 240
                iUltimoNumeroError = 0
                strUltimoMensajeError = "no soprtado en este versión del instalador"
                Return False
        End Select

        ' This state is reset before every call so nothing from an earlier call is read as this
        ' one's result. Both the test and production response fields are cleared, so after the
        ' call only the field for the current Modo can be non-null.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim resultado As Boolean = True
        cpeErrorItemCantidad = 0
        xcpeCartaPorteRespuesta = Nothing
        xcpeRealCartaPorteRespuesta = Nothing
        Dim error_autorizacion As Integer = 0
        ' Test mode pairs the CPETest proxy types with cpeDireccionServicioTestURL and the fields
        ' without "Real". Any other Modo value takes the Else branch, which uses CPE types,
        ' cpeDireccionServicioURL and the xcpeReal fields.
        If Modo = modoFiscal.Test Then
            Dim cpeAuth As New CPETest.Auth
            Try
                ' CLng throws when cuit is not numeric. For example, "20-12345678-9" with dashes
                ' fails and is caught below as code 55, with no service call made. "20123456789"
                ' fits in a Long.
                cpeAuth.cuitRepresentada = CLng(cuit)
                cpeAuth.token = cpetoken
                cpeAuth.sign = cpesign

            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                resultado = False
            End Try

            ' When the Auth could not be built, the method returns False right away and skips both
            ' the service call and both XML dumps.
            If resultado Then

                Try
                    Dim cpeServicio As New CPETest.CpeService
                    cpeServicio.Url = cpeDireccionServicioTestURL
                    ' The proxy is only replaced when a proxy user name is set. An empty
                    ' ProxyUserName leaves the service client's default proxy handling in place.
                    If ProxyUserName = "" Then
                    Else
                        cpeServicio.Proxy = proxydatos()
                    End If
                    ' Writing the request dump is best effort. A failure only lands in
                    ' strArchivoXMLError and does not change resultado or stop the call.
                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim ser As New XmlSerializer(GetType(CPETest.ConfirmacionAutomotorSolicitud))
                            Dim file As New StreamWriter(ArchivoXMLEnviado)
                            ser.Serialize(file, xcpeConfirmacionAutomotorSolicitud)
                            file.Close()
                        Catch exN As Exception
                            strArchivoXMLError = exN.Message
                        End Try

                    End If

                    cpeServicio.ultimoxmlrecibido = ""
                    ' capturarTrafico is called with False just before the request and with True
                    ' just after it, bracketing the call. The service and operation names are
                    ' passed in upper case.
                    capturarTrafico("", "WSAFIPFEC.CPEtest.CpeService".ToUpper, "confirmacionDefinitivaCPEAutomotor".ToUpper, False)
                    ' The flag is raised only around the call. If the call throws, the Catch
                    ' below lowers intervenido again.
                    If ArchivoSOAPEnviado = "" Then Else GetRawResponseSoapExtension.intervenido = True
                    ' A TimeOut of 0 keeps the proxy's own default timeout instead of forcing a
                    ' zero timeout.
                    If Me.TimeOut <> 0 Then cpeServicio.Timeout = Me.TimeOut
                    ' In test mode the request must already be loaded into
                    ' xcpeConfirmacionAutomotorSolicitud. The production branch reads a different
                    ' field.
                    xcpeCartaPorteRespuesta = cpeServicio.confirmacionDefinitivaCPEAutomotor(cpeAuth, xcpeConfirmacionAutomotorSolicitud)
                    If ArchivoSOAPEnviado = "" Then Else GetRawResponseSoapExtension.intervenido = False
                    capturarTrafico("", "WSAFIPFEC.CPEtest.CpeService".ToUpper, "confirmacionDefinitivaCPEAutomotor".ToUpper, True)
                    ' A null response gives False with iUltimoNumeroError still 0 and an empty
                    ' message. The GoTo skips loading errors but still reaches the response dump
                    ' at salir.
                    If xcpeCartaPorteRespuesta Is Nothing Then
                        resultado = False
                        GoTo salir
                    End If

                    ' A non-null response counts as success at this point. Any errores it carries
                    ' are passed to cpeCargarErrores with 0 as the second argument.
                    resultado = True
                    If xcpeCartaPorteRespuesta.errores IsNot Nothing Then
                        cpeCargarErrores(xcpeCartaPorteRespuesta.errores, 0)
                    End If
                Catch ex As Exception
                    If ArchivoSOAPEnviado = "" Then Else GetRawResponseSoapExtension.intervenido = False
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    resultado = False
                End Try
' Every path after a valid Auth reaches this point: success, null response and exception. So the
' response dump is attempted in all three cases, including when the response is Nothing.
salir:
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim ser As New XmlSerializer(GetType(CPETest.CartaPorteRespuesta))
                        Dim file As New StreamWriter(ArchivoXMLRecibido)
                        ser.Serialize(file, xcpeCartaPorteRespuesta)
                        file.Close()
                    Catch exN As Exception
                        strArchivoXMLError = exN.Message
                    End Try
                End If
            End If
        Else
            ' The production branch mirrors the test branch step for step. Only the proxy
            ' namespace, the URL and the request/response fields differ.
            Dim cpeAuth As New CPE.Auth
            Try
                cpeAuth.cuitRepresentada = CLng(cuit)
                cpeAuth.token = cpetoken
                cpeAuth.sign = cpesign

            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                resultado = False
            End Try

            If resultado Then

                Try
                    Dim cpeServicio As New CPE.CpeService
                    cpeServicio.Url = cpeDireccionServicioURL
                    If ProxyUserName = "" Then
                    Else
                        cpeServicio.Proxy = proxydatos()
                    End If
                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim ser As New XmlSerializer(GetType(CPE.ConfirmacionAutomotorSolicitud))
                            Dim file As New StreamWriter(ArchivoXMLEnviado)
                            ' Production sends xcpeRealConfirmacionAutomotorSolicitud, so a caller
                            ' that filled only the test request field sends whatever this field
                            ' holds.
                            ser.Serialize(file, xcpeRealConfirmacionAutomotorSolicitud)
                            file.Close()
                        Catch exN As Exception
                            strArchivoXMLError = exN.Message
                        End Try

                    End If

                    cpeServicio.ultimoxmlrecibido = ""
                    capturarTrafico("", "WSAFIPFEC.CPE.CpeService".ToUpper, "confirmacionDefinitivaCPEAutomotor".ToUpper, False)
                    If ArchivoSOAPEnviado = "" Then Else GetRawResponseSoapExtension.intervenido = True
                    If Me.TimeOut <> 0 Then cpeServicio.Timeout = Me.TimeOut
                    xcpeRealCartaPorteRespuesta = cpeServicio.confirmacionDefinitivaCPEAutomotor(cpeAuth, xcpeRealConfirmacionAutomotorSolicitud)
                    If ArchivoSOAPEnviado = "" Then Else GetRawResponseSoapExtension.intervenido = False
                    capturarTrafico("", "WSAFIPFEC.CPE.CpeService".ToUpper, "confirmacionDefinitivaCPEAutomotor".ToUpper, True)
                    If xcpeRealCartaPorteRespuesta Is Nothing Then
                        resultado = False
                        GoTo salir2
                    End If

                    resultado = True
                    If xcpeRealCartaPorteRespuesta.errores IsNot Nothing Then
                        ' Production errors go through cpeRealCargarErrores, which matches the CPE
                        ' response type rather than the CPETest one.
                        cpeRealCargarErrores(xcpeRealCartaPorteRespuesta.errores, 0)
                    End If
                Catch ex As Exception
                    If ArchivoSOAPEnviado = "" Then Else GetRawResponseSoapExtension.intervenido = False
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    resultado = False
                End Try
' A separate label name is needed because Visual Basic requires labels to be unique within a
' procedure, and salir is already used in the test branch.
salir2:
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim ser As New XmlSerializer(GetType(CPE.CartaPorteRespuesta))
                        Dim file As New StreamWriter(ArchivoXMLRecibido)
                        ser.Serialize(file, xcpeRealCartaPorteRespuesta)
                        file.Close()
                    Catch exN As Exception
                        strArchivoXMLError = exN.Message
                    End Try
                End If
            End If
        End If
        ' resultado is True only if the Auth was built, no exception escaped the call block and
        ' the response was not null.
        Return resultado

    End Function

    ''' <summary>
    ''' Same flow as the CPE body of cpeConfirmacionDefinitiva, but it uses the CPE2 proxies,
    ''' cpe2token/cpe2sign, the cpe2 URLs and the xcpe2 fields. It is reached when cpeVersion is 20.
    ''' The production branch also runs a licence check before building the Auth.
    ''' </summary>
    Friend Function cpe2ConfirmacionDefinitiva() As Boolean
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim resultado As Boolean = True
        ' The CPE2 error count and both CPE2 response fields are cleared. A caller reading them
        ' after a failed call therefore sees zero and Nothing, not leftovers from a previous call.
        cpe2ErrorItemCantidad = 0
        xcpe2CartaPorteRespuesta = Nothing
        xcpe2RealCartaPorteRespuesta = Nothing
        Dim error_autorizacion As Integer = 0
        If Modo = modoFiscal.Test Then
            Dim cpeAuth As New CPE2TEST.Auth
            Try
                ' As in the CPE body, a non-numeric cuit makes CLng throw, which produces code 55
                ' and skips the call.
                cpeAuth.cuitRepresentada = CLng(cuit)
                cpeAuth.token = cpe2token
                cpeAuth.sign = cpe2sign

            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                resultado = False
            End Try

            If resultado Then

                Try
                    Dim cpeServicio As New CPE2TEST.CpeService
                    cpeServicio.Url = cpe2DireccionServicioTestURL
                    If ProxyUserName = "" Then
                    Else
                        cpeServicio.Proxy = proxydatos()
                    End If
                    ' The test request dump serializes xcpe2ConfirmacionAutomotorSolicitud with
                    ' the CPE2TEST type. A serialization failure is only recorded in
                    ' strArchivoXMLError.
                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim ser As New XmlSerializer(GetType(CPE2TEST.ConfirmacionAutomotorSolicitud))
                            Dim file As New StreamWriter(ArchivoXMLEnviado)
                            ser.Serialize(file, xcpe2ConfirmacionAutomotorSolicitud)
                            file.Close()
                        Catch exN As Exception
                            strArchivoXMLError = exN.Message
                        End Try

                    End If

                    cpeServicio.ultimoxmlrecibido = ""
                    capturarTrafico("", "WSAFIPFEC.CPE2test.CpeService".ToUpper, "confirmacionDefinitivaCPEAutomotor".ToUpper, False)
                    If ArchivoSOAPEnviado = "" Then Else GetRawResponseSoapExtension.intervenido = True
                    If Me.TimeOut <> 0 Then cpeServicio.Timeout = Me.TimeOut
                    ' TimeOut and the soap-capture flag are handled as in the CPE body. The flag
                    ' is lowered again in the Catch when the call throws.
                    xcpe2CartaPorteRespuesta = cpeServicio.confirmacionDefinitivaCPEAutomotor(cpeAuth, xcpe2ConfirmacionAutomotorSolicitud)
                    If ArchivoSOAPEnviado = "" Then Else GetRawResponseSoapExtension.intervenido = False
                    capturarTrafico("", "WSAFIPFEC.CPE2test.CpeService".ToUpper, "confirmacionDefinitivaCPEAutomotor".ToUpper, True)
                    ' A null CPE2 response returns False with error code 0, and the GoTo still
                    ' lets the response dump run.
                    If xcpe2CartaPorteRespuesta Is Nothing Then
                        resultado = False
                        GoTo salir
                    End If

                    resultado = True
                    If xcpe2CartaPorteRespuesta.errores IsNot Nothing Then
                        ' A non-null response is reported as success even when errores is present.
                        ' The errors are loaded through cpe2CargarErrores.
                        cpe2CargarErrores(xcpe2CartaPorteRespuesta.errores, 0)
                    End If
                Catch ex As Exception
                    If ArchivoSOAPEnviado = "" Then Else GetRawResponseSoapExtension.intervenido = False
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    resultado = False
                End Try
' This label repeats the name used in cpeConfirmacionDefinitiva. That is allowed because label
' scope is limited to the procedure.
salir:
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim ser As New XmlSerializer(GetType(CPE2TEST.CartaPorteRespuesta))
                        Dim file As New StreamWriter(ArchivoXMLRecibido)
                        ser.Serialize(file, xcpe2CartaPorteRespuesta)
                        file.Close()
                    Catch exN As Exception
                        strArchivoXMLError = exN.Message
                    End Try
                End If
            End If
        Else
            ' Production calls are allowed only when licence entry 30 or 35 reports "SI". The
            ' non-short-circuit Or evaluates both getLicenciaInfo calls. On refusal the method
            ' returns False with the getLicenciaMal text and iUltimoNumeroError left at 0.
            If getLicenciaInfo(30, 0) = "SI" _
            Or getLicenciaInfo(35, 0) = "SI" Then
            Else
                strUltimoMensajeError = getLicenciaMal()
                Return False
            End If
            ' The Auth is built only after the licence check passes, so a refused licence never
            ' touches cuit or the tokens.
            Dim cpeAuth As New CPE2.Auth
            Try
                cpeAuth.cuitRepresentada = CLng(cuit)
                cpeAuth.token = cpe2token
                cpeAuth.sign = cpe2sign

            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                resultado = False
            End Try

            If resultado Then

                Try
                    Dim cpeServicio As New CPE2.CpeService
                    cpeServicio.Url = cpe2DireccionServicioURL
                    If ProxyUserName = "" Then
                    Else
                        cpeServicio.Proxy = proxydatos()
                    End If
                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim ser As New XmlSerializer(GetType(CPE2.ConfirmacionAutomotorSolicitud))
                            Dim file As New StreamWriter(ArchivoXMLEnviado)
                            ' Production serializes the Real request field, which is the same
                            ' object that is then sent to the service.
                            ser.Serialize(file, xcpe2RealConfirmacionAutomotorSolicitud)
                            file.Close()
                        Catch exN As Exception
                            strArchivoXMLError = exN.Message
                        End Try

                    End If

                    cpeServicio.ultimoxmlrecibido = ""
                    capturarTrafico("", "WSAFIPFEC.CPE2.CpeService".ToUpper, "confirmacionDefinitivaCPEAutomotor".ToUpper, False)
                    If ArchivoSOAPEnviado = "" Then Else GetRawResponseSoapExtension.intervenido = True
                    If Me.TimeOut <> 0 Then cpeServicio.Timeout = Me.TimeOut
                    ' The production call reads xcpe2RealConfirmacionAutomotorSolicitud and writes
                    ' xcpe2RealCartaPorteRespuesta. The test-mode response field stays Nothing.
                    xcpe2RealCartaPorteRespuesta = cpeServicio.confirmacionDefinitivaCPEAutomotor(cpeAuth, xcpe2RealConfirmacionAutomotorSolicitud)
                    If ArchivoSOAPEnviado = "" Then Else GetRawResponseSoapExtension.intervenido = False
                    capturarTrafico("", "WSAFIPFEC.CPE2.CpeService".ToUpper, "confirmacionDefinitivaCPEAutomotor".ToUpper, True)
                    If xcpe2RealCartaPorteRespuesta Is Nothing Then
                        resultado = False
                        GoTo salir2
                    End If

                    resultado = True
                    If xcpe2RealCartaPorteRespuesta.errores IsNot Nothing Then
                        ' Production errors are loaded through cpe2RealCargarErrores, matching the
                        ' CPE2 response type.
                        cpe2RealCargarErrores(xcpe2RealCartaPorteRespuesta.errores, 0)
                    End If
                Catch ex As Exception
                    If ArchivoSOAPEnviado = "" Then Else GetRawResponseSoapExtension.intervenido = False
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    resultado = False
                End Try
' This point is reached on success, on a null response and after an exception, so the production
' response dump is attempted in all three cases.
salir2:
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim ser As New XmlSerializer(GetType(CPE2.CartaPorteRespuesta))
                        Dim file As New StreamWriter(ArchivoXMLRecibido)
                        ser.Serialize(file, xcpe2RealCartaPorteRespuesta)
                        file.Close()
                    Catch exN As Exception
                        strArchivoXMLError = exN.Message
                    End Try
                End If
            End If
        End If
        ' The result follows the same rules as the CPE body: True only for a non-null response
        ' with no exception.
        Return resultado
    End Function
    ''' <summary>
    ''' The variant reached when cpeVersion is 220. It sends a ConfirmacionAutomotorDGSolicitud
    ''' through confirmacionDefinitivaCPEAutomotorDG. The response still goes into the same xcpe2
    ''' CartaPorteRespuesta fields and error loaders as cpe2ConfirmacionDefinitiva. Production is
    ''' gated on licence entry 30 or 37 instead of 30 or 35.
    ''' </summary>
    Friend Function cpe2ConfirmacionDefinitivaDG() As Boolean
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim resultado As Boolean = True
        ' The shared xcpe2 response fields are cleared here too, so a DG call overwrites whatever
        ' a previous non-DG CPE2 call left behind.
        cpe2ErrorItemCantidad = 0
        xcpe2CartaPorteRespuesta = Nothing
        xcpe2RealCartaPorteRespuesta = Nothing
        Dim error_autorizacion As Integer = 0
        If Modo = modoFiscal.Test Then
            Dim cpeAuth As New CPE2TEST.Auth
            Try
                cpeAuth.cuitRepresentada = CLng(cuit)
                cpeAuth.token = cpe2token
                cpeAuth.sign = cpe2sign

            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                resultado = False
            End Try

            If resultado Then

                Try
                    Dim cpeServicio As New CPE2TEST.CpeService
                    cpeServicio.Url = cpe2DireccionServicioTestURL
                    If ProxyUserName = "" Then
                    Else
                        cpeServicio.Proxy = proxydatos()
                    End If
                    If ArchivoXMLEnviado <> "" Then
                        Try
                            ' The test request dump uses the DG request type and
                            ' xcpe2ConfirmacionAutomotorDGSolicitud, not the plain automotive
                            ' request.
                            Dim ser As New XmlSerializer(GetType(CPE2TEST.ConfirmacionAutomotorDGSolicitud))
                            Dim file As New StreamWriter(ArchivoXMLEnviado)
                            ser.Serialize(file, xcpe2ConfirmacionAutomotorDGSolicitud)
                            file.Close()
                        Catch exN As Exception
                            strArchivoXMLError = exN.Message
                        End Try

                    End If

                    cpeServicio.ultimoxmlrecibido = ""
                    ' In the test branch the capture brackets are labelled with the DG operation
                    ' name.
                    capturarTrafico("", "WSAFIPFEC.CPE2test.CpeService".ToUpper, "confirmacionDefinitivaCPEAutomotorDG".ToUpper, False)
                    If ArchivoSOAPEnviado = "" Then Else GetRawResponseSoapExtension.intervenido = True
                    If Me.TimeOut <> 0 Then cpeServicio.Timeout = Me.TimeOut
                    ' Only the request type and operation name differ from the non-DG call. The
                    ' result lands in xcpe2CartaPorteRespuesta, so callers read the same field for
                    ' both variants.
                    xcpe2CartaPorteRespuesta = cpeServicio.confirmacionDefinitivaCPEAutomotorDG(cpeAuth, xcpe2ConfirmacionAutomotorDGSolicitud)
                    If ArchivoSOAPEnviado = "" Then Else GetRawResponseSoapExtension.intervenido = False
                    capturarTrafico("", "WSAFIPFEC.CPE2test.CpeService".ToUpper, "confirmacionDefinitivaCPEAutomotorDG".ToUpper, True)
                    If xcpe2CartaPorteRespuesta Is Nothing Then
                        resultado = False
                        GoTo salir
                    End If

                    resultado = True
                    If xcpe2CartaPorteRespuesta.errores IsNot Nothing Then
                        ' Errors from a DG response go through the same cpe2CargarErrores loader
                        ' used by the non-DG call.
                        cpe2CargarErrores(xcpe2CartaPorteRespuesta.errores, 0)
                    End If
                Catch ex As Exception
                    If ArchivoSOAPEnviado = "" Then Else GetRawResponseSoapExtension.intervenido = False
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    resultado = False
                End Try
salir:
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim ser As New XmlSerializer(GetType(CPE2TEST.CartaPorteRespuesta))
                        Dim file As New StreamWriter(ArchivoXMLRecibido)
                        ser.Serialize(file, xcpe2CartaPorteRespuesta)
                        file.Close()
                    Catch exN As Exception
                        strArchivoXMLError = exN.Message
                    End Try
                End If
            End If
        Else
            ' The production DG call requires licence entry 30 or 37 to report "SI". Entry 30
            ' passes both this check and the one in cpe2ConfirmacionDefinitiva.
            If getLicenciaInfo(30, 0) = "SI" _
            Or getLicenciaInfo(37, 0) = "SI" Then
            Else
                strUltimoMensajeError = getLicenciaMal()
                Return False
            End If
            Dim cpeAuth As New CPE2.Auth
            Try
                cpeAuth.cuitRepresentada = CLng(cuit)
                cpeAuth.token = cpe2token
                cpeAuth.sign = cpe2sign

            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                resultado = False
            End Try

            If resultado Then

                Try
                    Dim cpeServicio As New CPE2.CpeService
                    cpeServicio.Url = cpe2DireccionServicioURL
                    If ProxyUserName = "" Then
                    Else
                        cpeServicio.Proxy = proxydatos()
                    End If
                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim ser As New XmlSerializer(GetType(CPE2.ConfirmacionAutomotorDGSolicitud))
                            Dim file As New StreamWriter(ArchivoXMLEnviado)
                            ' The production DG dump serializes
                            ' xcpe2RealConfirmacionautomotorDGSolicitud. Visual Basic names are
                            ' case-insensitive, so this is the same field that is sent below.
                            ser.Serialize(file, xcpe2RealConfirmacionautomotorDGSolicitud)
                            file.Close()
                        Catch exN As Exception
                            strArchivoXMLError = exN.Message
                        End Try

                    End If

                    cpeServicio.ultimoxmlrecibido = ""
                    capturarTrafico("", "WSAFIPFEC.CPE2.CpeService".ToUpper, "confirmacionDefinitivaCPEAutomotor".ToUpper, False)
                    If ArchivoSOAPEnviado = "" Then Else GetRawResponseSoapExtension.intervenido = True
                    If Me.TimeOut <> 0 Then cpeServicio.Timeout = Me.TimeOut
                    ' The DG production response is stored in xcpe2RealCartaPorteRespuesta and
                    ' handled exactly as in the non-DG production path.
                    xcpe2RealCartaPorteRespuesta = cpeServicio.confirmacionDefinitivaCPEAutomotorDG(cpeAuth, xcpe2RealConfirmacionautomotorDGSolicitud)
                    If ArchivoSOAPEnviado = "" Then Else GetRawResponseSoapExtension.intervenido = False
                    capturarTrafico("", "WSAFIPFEC.CPE2.CpeService".ToUpper, "confirmacionDefinitivaCPEAutomotor".ToUpper, True)
                    If xcpe2RealCartaPorteRespuesta Is Nothing Then
                        resultado = False
                        GoTo salir2
                    End If

                    resultado = True
                    If xcpe2RealCartaPorteRespuesta.errores IsNot Nothing Then
                        cpe2RealCargarErrores(xcpe2RealCartaPorteRespuesta.errores, 0)
                    End If
                Catch ex As Exception
                    If ArchivoSOAPEnviado = "" Then Else GetRawResponseSoapExtension.intervenido = False
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    resultado = False
                End Try
' The response dump runs here on every path that got past the Auth, even when the response is
' Nothing.
salir2:
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim ser As New XmlSerializer(GetType(CPE2.CartaPorteRespuesta))
                        Dim file As New StreamWriter(ArchivoXMLRecibido)
                        ser.Serialize(file, xcpe2RealCartaPorteRespuesta)
                        file.Close()
                    Catch exN As Exception
                        strArchivoXMLError = exN.Message
                    End Try
                End If
            End If
        End If
        ' The return value follows the same rules as the other bodies: True for a non-null
        ' response even if errores were loaded.
        Return resultado
    End Function


End Class
