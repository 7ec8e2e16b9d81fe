' Cancels a transport document (CPE) and reports a contingency on one through SOAP web service
' proxies, as part of the Factura partial class. Each method resets the shared error state, picks
' the test or production proxy types from Me.Modo, builds an Auth header from cuit and the
' token/sign pair, and points the service at the configured URL. Proxy and timeout are set only
' when configured. The request and response can be dumped as XML files, and any errors the service
' returns are loaded into the class's error store. Callers must fill the request field that
' matches the current mode before calling, and they read the result from the shared response
' fields afterwards.
Imports System.Web.Services.Protocols
Imports System.Xml
Imports System.Xml.Serialization
Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Cryptography
Imports System.IO
Imports System.Security.Cryptography.Xml
Partial Public Class Factura


    ''' <summary>
    ''' Returns True only when the anularCPE call returned a non-Nothing response without throwing.
    ''' A True result can still carry service-side errors, so callers must also check the loaded
    ''' error count. In test mode it sends xcpe2AnularcpeSolicitud, and in production it sends
    ''' xcpe2RealAnularcpeSolicitud, because the two proxy namespaces have distinct generated types.
    ''' </summary>
    Friend Function cpe2Anular() As Boolean

        ' Clearing the last error up front means a successful call leaves no stale message or code
        ' from a previous operation.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0

        Dim blnTodoOK As Boolean = True


        ' Reset so the count reflects only errors loaded by this call through cpe2CargarErrores or
        ' cpe2RealCargarErrores.
        cpe2ErrorItemCantidad = 0

        ' Both response fields are cleared, not just the one for the current mode, so a caller
        ' cannot read a leftover response from the other mode.
        xcpe2CartaPorteRespuesta = Nothing
        xcpe2RealCartaPorteRespuesta = Nothing

        Dim intI As Integer = 0

        ' Test mode uses the CPE2TEST proxy and cpe2DireccionServicioTestURL and skips the license
        ' check done in the production branch.
        If Me.Modo = modoFiscal.Test Then  'MODO TEST


            Dim xws_application_cpeAuth As WSAFIPFEC.CPE2TEST.Auth

            'realizamos comprobaciones
            xws_application_cpeAuth = New WSAFIPFEC.CPE2TEST.Auth
            ' Any exception while building the header sets code 55, and the service call that
            ' follows is skipped.
            Try
                xws_application_cpeAuth.cuitRepresentada = cuit
                xws_application_cpeAuth.token = cpe2token
                xws_application_cpeAuth.sign = cpe2sign
            Catch ex As Exception

                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                blnTodoOK = False
            End Try

            ' Only reached with a usable Auth header; otherwise the method falls through and
            ' returns False with code 55 set.
            If blnTodoOK Then
                Try

                    Dim xws_application_cpeService As New WSAFIPFEC.CPE2TEST.CpeService


                    xws_application_cpeService.Url = cpe2DireccionServicioTestURL

                    ' A proxy is attached only when a proxy user name is configured; with an empty
                    ' name the service keeps its default connection settings.
                    If ProxyUserName = "" Then
                    Else
                        xws_application_cpeService.Proxy = proxydatos()
                    End If

                    'Archivos XML (Envio-Respuesta)'

                    If ArchivoXMLEnviado <> "" Then
                        ' Serializes the outgoing request to ArchivoXMLEnviado before the call. A
                        ' failure here is recorded only in strArchivoXMLError and does not stop
                        ' the web service call.
                        Try
                            Dim mySerializer As XmlSerializer = New XmlSerializer(GetType(WSAFIPFEC.CPE2TEST.AnularCPESolicitud))
                            Dim myWriter As StreamWriter = New StreamWriter(ArchivoXMLEnviado)
                            mySerializer.Serialize(myWriter, xcpe2AnularcpeSolicitud)
                            myWriter.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message

                        End Try
                    End If

                    ' A value of 0 leaves the proxy's default timeout in place; any other value is
                    ' passed to the service's Timeout property as given.
                    If TimeOut <> 0 Then
                        xws_application_cpeService.Timeout = TimeOut
                    End If

                    ' The response is stored in the shared field rather than returned, so later
                    ' code in the class can read it after this method ends.
                    xcpe2CartaPorteRespuesta = xws_application_cpeService.anularCPE(xws_application_cpeAuth, xcpe2AnularcpeSolicitud)

                    ' A Nothing response is treated as failure, but no error code or message is
                    ' set for that case, so the last error stays empty with code 0.
                    If xcpe2CartaPorteRespuesta Is Nothing Then
                        blnTodoOK = False
                    Else
                        blnTodoOK = True
                        ' blnTodoOK stays True even when errores is present; the service-side
                        ' errors are copied into the class's error store for the caller to
                        ' inspect.
                        If Not xcpe2CartaPorteRespuesta.errores Is Nothing Then
                            cpe2CargarErrores(xcpe2CartaPorteRespuesta.errores, 0)

                        End If
                    End If


                Catch ex As Exception

                    ' Any exception from the proxy setup or the call itself is reported as code 66
                    ' with the exception's message.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66

                    blnTodoOK = False
                End Try

                ' Runs after the call's Try block whether the call succeeded or not, so the file
                ' is attempted even after an exception. Write failures go only to
                ' strArchivoXMLError.
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim mySerializer As XmlSerializer = New XmlSerializer(GetType(WSAFIPFEC.CPE2TEST.CartaPorteRespuesta))
                        Dim myWriter As StreamWriter = New StreamWriter(ArchivoXMLRecibido)
                        mySerializer.Serialize(myWriter, xcpe2CartaPorteRespuesta)
                        myWriter.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message

                    End Try
                End If
            End If

        Else

            ' Production requires license code 30, 35 or 36 to return "SI". The Or operator
            ' evaluates all three getLicenciaInfo calls, with no short-circuit. For example, if
            ' code 30 returns "SI", the call proceeds no matter what 35 and 36 return.
            If getLicenciaInfo(30, 0) = "SI" Or getLicenciaInfo(35, 0) = "SI" Or getLicenciaInfo(36, 0) = "SI" Then


            Else

                ' Returns before any web service work. Only the message is set, so
                ' iUltimoNumeroError stays at the 0 assigned at the top.
                strUltimoMensajeError = getLicenciaMal()

                Return False

            End If

            'En produccion
            Dim xws_application_cpeAuth As WSAFIPFEC.CPE2.Auth


            'realizamos comprobaciones
            xws_application_cpeAuth = New WSAFIPFEC.CPE2.Auth
            ' Same header fields as in test mode, but built on the CPE2 production Auth type
            ' expected by CpeService.
            Try
                xws_application_cpeAuth.cuitRepresentada = cuit
                xws_application_cpeAuth.token = cpe2token
                xws_application_cpeAuth.sign = cpe2sign
            Catch ex As Exception

                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                blnTodoOK = False
            End Try

            If blnTodoOK Then
                Try

                    Dim xws_application_cpeService As New WSAFIPFEC.CPE2.CpeService


                    ' The production endpoint comes from cpe2DireccionServicioURL, which is
                    ' separate from the test URL field.
                    xws_application_cpeService.Url = cpe2DireccionServicioURL

                    If ProxyUserName = "" Then
                    Else
                        xws_application_cpeService.Proxy = proxydatos()
                    End If

                    'Archivos XML (Envio-Respuesta)'

                    If ArchivoXMLEnviado <> "" Then
                        Try
                            ' Dumps xcpe2RealAnularcpeSolicitud, the production request object,
                            ' using the CPE2 production type for the serializer.
                            Dim mySerializer As XmlSerializer = New XmlSerializer(GetType(WSAFIPFEC.CPE2.AnularCPESolicitud))
                            Dim myWriter As StreamWriter = New StreamWriter(ArchivoXMLEnviado)
                            mySerializer.Serialize(myWriter, xcpe2RealAnularcpeSolicitud)
                            myWriter.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message

                        End Try
                    End If

                    If TimeOut <> 0 Then
                        xws_application_cpeService.Timeout = TimeOut
                    End If

                    ' Sends the production request. The result goes to
                    ' xcpe2RealCartaPorteRespuesta, and the test response field stays Nothing from
                    ' the reset at the top.
                    xcpe2RealCartaPorteRespuesta = xws_application_cpeService.anularCPE(xws_application_cpeAuth, xcpe2RealAnularcpeSolicitud)

                    If xcpe2RealCartaPorteRespuesta Is Nothing Then
                        blnTodoOK = False
                    Else
                        blnTodoOK = True
                        If Not xcpe2RealCartaPorteRespuesta.errores Is Nothing Then
                            ' Production errors are loaded through cpe2RealCargarErrores, the
                            ' counterpart of cpe2CargarErrores for the CPE2 production types.
                            cpe2RealCargarErrores(xcpe2RealCartaPorteRespuesta.errores, 0)

                        End If
                    End If


                Catch ex As Exception

                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66

                    blnTodoOK = False
                End Try

                ' As in test mode, the response dump is attempted even when the call failed or
                ' returned Nothing.
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim mySerializer As XmlSerializer = New XmlSerializer(GetType(WSAFIPFEC.CPE2.CartaPorteRespuesta))
                        Dim myWriter As StreamWriter = New StreamWriter(ArchivoXMLRecibido)
                        mySerializer.Serialize(myWriter, xcpe2RealCartaPorteRespuesta)
                        myWriter.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message

                    End Try
                End If
            End If

        End If
        ' False comes from a header failure (55), a call exception (66) or a Nothing response. A
        ' rejected license returns earlier.
        Return blnTodoOK


    End Function
    ''' <summary>
    ''' Runs the same anularCPE request as cpe2Anular, with the same fields, error codes and file
    ''' dumps. It differs only in the license codes accepted in production.
    ''' </summary>
    Friend Function cpe2AnularEmision() As Boolean

        ' Clears the previous error so that only failures from this call remain visible.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0

        Dim blnTodoOK As Boolean = True


        ' Error count and both response fields are reset, so results reflect only this call.
        cpe2ErrorItemCantidad = 0

        xcpe2CartaPorteRespuesta = Nothing
        xcpe2RealCartaPorteRespuesta = Nothing

        Dim intI As Integer = 0

        ' Test mode skips the license check and uses the CPE2TEST proxy with the test URL.
        If Me.Modo = modoFiscal.Test Then  'MODO TEST


            Dim xws_application_cpeAuth As WSAFIPFEC.CPE2TEST.Auth

            'realizamos comprobaciones
            xws_application_cpeAuth = New WSAFIPFEC.CPE2TEST.Auth
            ' An exception while filling the header gives code 55 and skips the call.
            Try
                xws_application_cpeAuth.cuitRepresentada = cuit
                xws_application_cpeAuth.token = cpe2token
                xws_application_cpeAuth.sign = cpe2sign
            Catch ex As Exception

                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                blnTodoOK = False
            End Try

            If blnTodoOK Then
                Try

                    Dim xws_application_cpeService As New WSAFIPFEC.CPE2TEST.CpeService


                    xws_application_cpeService.Url = cpe2DireccionServicioTestURL

                    ' The proxy is set only when ProxyUserName is not empty.
                    If ProxyUserName = "" Then
                    Else
                        xws_application_cpeService.Proxy = proxydatos()
                    End If

                    'Archivos XML (Envio-Respuesta)'

                    If ArchivoXMLEnviado <> "" Then
                        ' A failure to write the request file is kept in strArchivoXMLError and
                        ' the call still proceeds.
                        Try
                            Dim mySerializer As XmlSerializer = New XmlSerializer(GetType(WSAFIPFEC.CPE2TEST.AnularCPESolicitud))
                            Dim myWriter As StreamWriter = New StreamWriter(ArchivoXMLEnviado)
                            mySerializer.Serialize(myWriter, xcpe2AnularcpeSolicitud)
                            myWriter.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message

                        End Try
                    End If

                    If TimeOut <> 0 Then
                        xws_application_cpeService.Timeout = TimeOut
                    End If

                    ' Sends the test request object; the outcome is read from
                    ' xcpe2CartaPorteRespuesta.
                    xcpe2CartaPorteRespuesta = xws_application_cpeService.anularCPE(xws_application_cpeAuth, xcpe2AnularcpeSolicitud)

                    ' A Nothing response fails without setting an error code, while a response
                    ' with errores still counts as success.
                    If xcpe2CartaPorteRespuesta Is Nothing Then
                        blnTodoOK = False
                    Else
                        blnTodoOK = True
                        If Not xcpe2CartaPorteRespuesta.errores Is Nothing Then
                            cpe2CargarErrores(xcpe2CartaPorteRespuesta.errores, 0)

                        End If
                    End If


                Catch ex As Exception

                    ' Code 66 covers any exception raised while setting up or running the call.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66

                    blnTodoOK = False
                End Try

                ' The response is written out after the Try block, so it is attempted whether or
                ' not the call succeeded.
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim mySerializer As XmlSerializer = New XmlSerializer(GetType(WSAFIPFEC.CPE2TEST.CartaPorteRespuesta))
                        Dim myWriter As StreamWriter = New StreamWriter(ArchivoXMLRecibido)
                        mySerializer.Serialize(myWriter, xcpe2CartaPorteRespuesta)
                        myWriter.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message

                    End Try
                End If
            End If

        Else

            ' Production accepts license code 30, 37, 38 or 39. Each getLicenciaInfo call is
            ' evaluated because Or does not short-circuit.
            If getLicenciaInfo(30, 0) = "SI" Or getLicenciaInfo(37, 0) = "SI" Or getLicenciaInfo(38, 0) = "SI" Or getLicenciaInfo(39, 0) = "SI" Then


            Else

                strUltimoMensajeError = getLicenciaMal()

                ' Leaves iUltimoNumeroError at 0; only the message from getLicenciaMal explains
                ' the refusal.
                Return False

            End If

            'En produccion
            Dim xws_application_cpeAuth As WSAFIPFEC.CPE2.Auth


            'realizamos comprobaciones
            xws_application_cpeAuth = New WSAFIPFEC.CPE2.Auth
            Try
                xws_application_cpeAuth.cuitRepresentada = cuit
                xws_application_cpeAuth.token = cpe2token
                xws_application_cpeAuth.sign = cpe2sign
            Catch ex As Exception

                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                blnTodoOK = False
            End Try

            If blnTodoOK Then
                Try

                    Dim xws_application_cpeService As New WSAFIPFEC.CPE2.CpeService


                    xws_application_cpeService.Url = cpe2DireccionServicioURL

                    If ProxyUserName = "" Then
                    Else
                        xws_application_cpeService.Proxy = proxydatos()
                    End If

                    'Archivos XML (Envio-Respuesta)'

                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim mySerializer As XmlSerializer = New XmlSerializer(GetType(WSAFIPFEC.CPE2.AnularCPESolicitud))
                            Dim myWriter As StreamWriter = New StreamWriter(ArchivoXMLEnviado)
                            mySerializer.Serialize(myWriter, xcpe2RealAnularcpeSolicitud)
                            myWriter.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message

                        End Try
                    End If

                    If TimeOut <> 0 Then
                        xws_application_cpeService.Timeout = TimeOut
                    End If

                    ' Uses the production request object and stores the outcome in
                    ' xcpe2RealCartaPorteRespuesta.
                    xcpe2RealCartaPorteRespuesta = xws_application_cpeService.anularCPE(xws_application_cpeAuth, xcpe2RealAnularcpeSolicitud)

                    If xcpe2RealCartaPorteRespuesta Is Nothing Then
                        blnTodoOK = False
                    Else
                        blnTodoOK = True
                        If Not xcpe2RealCartaPorteRespuesta.errores Is Nothing Then
                            ' Service errors are copied with cpe2RealCargarErrores, and the method
                            ' still returns True.
                            cpe2RealCargarErrores(xcpe2RealCartaPorteRespuesta.errores, 0)

                        End If
                    End If


                Catch ex As Exception

                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66

                    blnTodoOK = False
                End Try

                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim mySerializer As XmlSerializer = New XmlSerializer(GetType(WSAFIPFEC.CPE2.CartaPorteRespuesta))
                        Dim myWriter As StreamWriter = New StreamWriter(ArchivoXMLRecibido)
                        mySerializer.Serialize(myWriter, xcpe2RealCartaPorteRespuesta)
                        myWriter.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message

                    End Try
                End If
            End If

        End If
        ' True means only that a response object arrived; service errors must be checked
        ' separately.
        Return blnTodoOK


    End Function
    ''' <summary>
    ''' Uses the CPE family of proxies, credentials (cpetoken, cpesign), URLs and error fields, not
    ''' the CPE2 ones used by the two methods above. It has no license check in either mode.
    ''' </summary>
    Public Function cpeInformarContingencia() As Boolean
        ' Rejects cpeVersion 0, 20 and 21 with code 99 before the error state is reset. For
        ' example, with cpeVersion = 20 the method returns False at once and sends nothing.
        If cpeVersion = 0 Or cpeVersion = 20 Or cpeVersion = 21 Then
            iUltimoNumeroError = 99
            strUltimoMensajeError = "Método no corresponde al servicio automotor"
            Return False
        End If
        ' The reset happens only after the version guard, so a guard rejection replaces any
        ' earlier error rather than clearing it.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0

        Dim blnTodoOK As Boolean = True

        ' Resets the CPE error count read after cpeCargarErrores or cpeRealCargarErrores, which is
        ' separate from cpe2ErrorItemCantidad.
        cpeErrorItemCantidad = 0

        ' Clears both CPE response fields so that neither mode's earlier response survives this
        ' call.
        xcpeCartaPorteRespuesta = Nothing
        xcpeRealCartaPorteRespuesta = Nothing


        Dim intI As Integer = 0


        ' The test branch uses CPETest types, cpeDireccionServicioTestURL and the test request
        ' xcpeInformarContingenciaSolicitud.
        If Me.Modo = modoFiscal.Test Then  'MODO TEST


            Dim xws_application_cpeAuth As WSAFIPFEC.CPETest.Auth

            'realizamos comprobaciones
            xws_application_cpeAuth = New WSAFIPFEC.CPETest.Auth
            ' A header failure sets code 55 and blnTodoOK to False, which skips the call.
            Try
                xws_application_cpeAuth.cuitRepresentada = cuit
                xws_application_cpeAuth.token = cpetoken
                xws_application_cpeAuth.sign = cpesign
            Catch ex As Exception

                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                blnTodoOK = False
            End Try

            If blnTodoOK Then
                Try

                    Dim xws_application_cpeService As New WSAFIPFEC.CPETest.CpeService


                    ' Test endpoint for the CPE service, separate from the CPE2 test URL used
                    ' above.
                    xws_application_cpeService.Url = cpeDireccionServicioTestURL

                    If ProxyUserName = "" Then
                    Else
                        xws_application_cpeService.Proxy = proxydatos()
                    End If

                    'Archivos XML (Envio-Respuesta)'

                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim mySerializer As XmlSerializer = New XmlSerializer(GetType(WSAFIPFEC.CPETest.InformarContingenciaSolicitud))
                            Dim myWriter As StreamWriter = New StreamWriter(ArchivoXMLEnviado)
                            mySerializer.Serialize(myWriter, xcpeInformarContingenciaSolicitud)
                            myWriter.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message

                        End Try
                    End If

                    If TimeOut <> 0 Then
                        xws_application_cpeService.Timeout = TimeOut
                    End If

                    ' informarContingencia returns the same CartaPorteRespuesta shape as the
                    ' cancel call, stored in the CPE test response field.
                    xcpeCartaPorteRespuesta = xws_application_cpeService.informarContingencia(xws_application_cpeAuth, xcpeInformarContingenciaSolicitud)

                    If xcpeCartaPorteRespuesta Is Nothing Then
                        blnTodoOK = False
                    Else
                        blnTodoOK = True
                        If Not xcpeCartaPorteRespuesta.errores Is Nothing Then
                            ' Errors from the response are loaded into the CPE error store. The
                            ' method still returns True in this case.
                            cpeCargarErrores(xcpeCartaPorteRespuesta.errores, 0)

                        End If
                    End If


                Catch ex As Exception

                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66

                    blnTodoOK = False
                End Try

                ' The response dump runs after the call block regardless of its outcome, and a
                ' write failure lands in strArchivoXMLError.
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim mySerializer As XmlSerializer = New XmlSerializer(GetType(WSAFIPFEC.CPETest.CartaPorteRespuesta))
                        Dim myWriter As StreamWriter = New StreamWriter(ArchivoXMLRecibido)
                        mySerializer.Serialize(myWriter, xcpeCartaPorteRespuesta)
                        myWriter.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message

                    End Try
                End If
            End If
        Else
            'En produccion
            Dim xws_application_cpeAuth As WSAFIPFEC.CPE.Auth


            'realizamos comprobaciones
            xws_application_cpeAuth = New WSAFIPFEC.CPE.Auth
            ' Production header for the CPE proxy, built from the same cuit with the CPE token and
            ' sign.
            Try
                xws_application_cpeAuth.cuitRepresentada = cuit
                xws_application_cpeAuth.token = cpetoken
                xws_application_cpeAuth.sign = cpesign
            Catch ex As Exception

                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                blnTodoOK = False
            End Try

            If blnTodoOK Then
                Try

                    Dim xws_application_cpeService As New WSAFIPFEC.CPE.CpeService


                    ' Production endpoint for the CPE service, taken from cpeDireccionServicioURL.
                    xws_application_cpeService.Url = cpeDireccionServicioURL

                    If ProxyUserName = "" Then
                    Else
                        xws_application_cpeService.Proxy = proxydatos()
                    End If

                    'Archivos XML (Envio-Respuesta)'

                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim mySerializer As XmlSerializer = New XmlSerializer(GetType(WSAFIPFEC.CPE.InformarContingenciaSolicitud))
                            Dim myWriter As StreamWriter = New StreamWriter(ArchivoXMLEnviado)
                            mySerializer.Serialize(myWriter, xcpeRealInformarContingenciaSolicitud)
                            myWriter.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message

                        End Try
                    End If

                    If TimeOut <> 0 Then
                        xws_application_cpeService.Timeout = TimeOut
                    End If

                    ' Sends xcpeRealInformarContingenciaSolicitud, which the caller must fill
                    ' before calling in production mode.
                    xcpeRealCartaPorteRespuesta = xws_application_cpeService.informarContingencia(xws_application_cpeAuth, xcpeRealInformarContingenciaSolicitud)

                    If xcpeRealCartaPorteRespuesta Is Nothing Then
                        blnTodoOK = False
                    Else
                        blnTodoOK = True
                        If Not xcpeRealCartaPorteRespuesta.errores Is Nothing Then
                            cpeRealCargarErrores(xcpeRealCartaPorteRespuesta.errores, 0)

                        End If
                    End If


                Catch ex As Exception

                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66

                    blnTodoOK = False
                End Try

                ' Serializes the production response with the CPE production type, even when the
                ' call failed.
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim mySerializer As XmlSerializer = New XmlSerializer(GetType(WSAFIPFEC.CPE.CartaPorteRespuesta))
                        Dim myWriter As StreamWriter = New StreamWriter(ArchivoXMLRecibido)
                        mySerializer.Serialize(myWriter, xcpeRealCartaPorteRespuesta)
                        myWriter.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message

                    End Try
                End If
            End If

        End If
        ' False means the version guard rejected the call, the header failed (55), the call threw
        ' (66) or no response arrived.
        Return blnTodoOK


    End Function


End Class
