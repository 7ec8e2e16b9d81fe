' Calls two operations of a carta de porte SOAP service, aceptarEmisionDestinoDG and
' autorizarCPEAutomotorDG, and reports each outcome mostly through shared fields of the partial
' Factura class rather than through the Boolean result alone. Each method uses Modo to pick either
' the test proxy with the xcpe2 request and response fields, or the production proxy with the
' xcpe2Real fields, and production also needs a license check to pass. Both follow the same
' sequence: fill Auth from cuit, cpe2token and cpe2sign, set URL, proxy and timeout, optionally
' save the request as XML, call the service between traffic capture and the raw-SOAP flag, then
' load any server errors. Failures set iUltimoNumeroError and strUltimoMensajeError, while the
' response or raw SOAP text goes to ArchivoXMLRecibido and file problems go to strArchivoXMLError.
#Region "Imports"
Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Cryptography.Pkcs
Imports System.Security.Cryptography
Imports System.IO
Imports System.Xml.Serialization
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.ServiceModel
Imports System.Web
Imports Google.GData
Imports Google.GData.Spreadsheets
#End Region


Partial Public Class Factura

#Region "WSAFIP Aplicacion"

#End Region

#Region "Carta Porte"


    ''' <summary>
    ''' Returns True when the call completed and a response arrived, even if that response carries
    ''' errores; those are only loaded through cpe2CargarErrores or cpe2RealCargarErrores, and the
    ''' caller has to inspect them. Returns False on a refused cpeVersion, a failed license check,
    ''' bad Auth data, an empty response or any exception.
    ''' </summary>
    Public Function cpeAceptarEmisionDestino() As Boolean
        ' cpeVersion 0 and 1 are refused before any state is reset, so iUltimoNumeroError keeps
        ' whatever the previous call left in it; every other value takes the full path.
        Select Case cpeVersion
            Case 0, 1
                strUltimoMensajeError = "No soportado en instalador"
                Return False
            Case Else
                ' Error state is cleared per call, so the fields read afterwards describe only
                ' this attempt.
                strUltimoMensajeError = ""
                iUltimoNumeroError = 0
                Dim blnOK As Boolean = True
                cpe2ErrorItemCantidad = 0
                ' Both responses are reset so a call that throws leaves them Nothing; the file
                ' block at the end relies on this so it does not write a response from an earlier
                ' call over the raw SOAP text saved in a Catch.
                xcpe2CartaPorteRespuesta = Nothing
                xcpe2RealCartaPorteRespuesta = Nothing
                Dim respuestaAceptada As Integer = 0


                ' Test mode uses the CPE2TEST proxy types and skips the license check; the Else
                ' branch is the same flow on CPE2 types with the xcpe2Real fields.
                If Modo = modoFiscal.Test Then


                    'WSAFIP - Autenticacion y Autorizacion
                    '-----------------------------------------
                    Dim xcpe2Auth As New WSAFIPFEC.CPE2TEST.Auth
                    ' CLng(cuit) throws for a non-numeric cuit such as "abc". That is reported as
                    ' error 55, and because blnOK turns False, no proxy is created and no request
                    ' is sent.
                    Try
                        xcpe2Auth.cuitRepresentada = CLng(cuit)
                        xcpe2Auth.token = cpe2token
                        xcpe2Auth.sign = cpe2sign
                    Catch ex As Exception
                        iUltimoNumeroError = 55
                        strUltimoMensajeError = ex.Message
                        blnOK = False
                    End Try


                    If blnOK Then
                        Dim cpeservice As New WSAFIPFEC.CPE2TEST.cpeService
                        ' The test endpoint comes from cpe2DireccionServicioTestURL; the
                        ' production branch uses cpe2DireccionServicioURL instead.
                        cpeservice.Url = cpe2DireccionServicioTestURL

                        Try
                            'Proxy
                            '-----
                            If ProxyUserName <> "" Then
                                ' A proxy is set only when ProxyUserName is non-empty, and
                                ' proxydatos supplies it; otherwise the proxy object's default is
                                ' kept.
                                cpeservice.Proxy = proxydatos()
                            End If

                            'Crear archivo XMLEnviado
                            '---------------------------
                            If ArchivoXMLEnviado <> "" Then
                                ' Saving the request is best effort: a serialization or file error
                                ' only sets strArchivoXMLError, and the service call still goes
                                ' ahead.
                                Try
                                    Dim sw1 As StreamWriter
                                    Dim ser2 As XmlSerializer = New XmlSerializer(GetType(WSAFIPFEC.CPE2TEST.AceptarEmisionDestinoDGSolicitud))
                                    sw1 = New StreamWriter(ArchivoXMLEnviado)
                                    ser2.Serialize(sw1, xcpe2AceptarEmisionDestinoDGSolicitud)
                                    sw1.Close()
                                Catch ex As Exception
                                    strArchivoXMLError = ex.Message()
                                End Try
                            End If

                            'Limpiar XMLRecibido
                            '-----------------------------
                            cpeservice.ultimoxmlrecibido = ""

                            'Capturador
                            '----------
                            capturarTrafico("", "WSAFIPFEC.CPE2test.CpeService".ToUpper, "aceptarEmisionDestinoDG".ToUpper, False)

                            'Interventor SopaEnviada
                            '--------------------------
                            If ArchivoSOAPEnviado = "" Then
                            Else
                                ' intervenido is reached through the type name, so it is shared
                                ' across calls; it is raised only for the duration of this
                                ' request, and only when ArchivoSOAPEnviado names a file.
                                GetRawResponseSoapExtension.intervenido = True
                            End If

                            'Timeout
                            '------------------
                            If TimeOut = 0 Then
                            Else
                                ' A TimeOut of 0 leaves the proxy's own default timeout in place;
                                ' any other value is passed through unchanged.
                                cpeservice.Timeout = TimeOut
                            End If

                            ' capturarTrafico brackets this call, with False before it and True
                            ' after it. If the call throws, both the True capture and the flag
                            ' reset just below are skipped, so the reset after End Try has to
                            ' cover that case.
                            xcpe2CartaPorteRespuesta = cpeservice.aceptarEmisionDestinoDG(xcpe2Auth, xcpe2AceptarEmisionDestinoDGSolicitud)

                            'Desintervenir SOAPEnviada
                            '--------------------------
                            If ArchivoSOAPEnviado = "" Then
                            Else
                                ' Lowered right after a call that returned normally; on an
                                ' exception the check after End Try lowers it instead.
                                GetRawResponseSoapExtension.intervenido = False
                            End If

                            'Grabar Capturador
                            '-----------------
                            capturarTrafico("", "WSAFIPFEC.CPE2test.CpeService".ToUpper, "aceptarEmisionDestinoDG".ToUpper, True)

                            ' si la respuesta es nothing
                            If xcpe2CartaPorteRespuesta Is Nothing Then
                                ' An empty response is a failure with error 3. GoTo jumps to fin
                                ' and skips error loading, and the shared flag has already been
                                ' lowered above.
                                blnOK = False
                                iUltimoNumeroError = 3
                                strUltimoMensajeError = "el servidor envió una respuesta vacia, aplicar reproceso"
                                GoTo fin
                            End If

                            ' blnOK is set True even when errores is present, so rejections from
                            ' the server do not change the return value; they are only recorded
                            ' through cpe2CargarErrores, called with a second argument of 0.
                            blnOK = True
                            If xcpe2CartaPorteRespuesta.errores IsNot Nothing Then
                                cpe2CargarErrores(xcpe2CartaPorteRespuesta.errores, 0)
                            End If

                        Catch exMDH1 As InvalidOperationException
                            ' InvalidOperationException is what the proxy raises for cases such as
                            ' a response body it cannot deserialize; it is reported as error 95.
                            iUltimoNumeroError = 95
                            blnOK = False
                            ' ultimoxmlrecibido was cleared just before the call, so text left
                            ' over from an earlier request is not shown as this error. When it is
                            ' empty, the exception message is used instead of leerxmlsoaperror's
                            ' reading of the SOAP text.
                            If cpeservice.ultimoxmlrecibido = "" Then
                                strUltimoMensajeError = exMDH1.Message
                            Else
                                strUltimoMensajeError = leerxmlsoaperror(cpeservice.ultimoxmlrecibido)
                            End If
                            'Si Existe, crear archivo XMLRecibido con el contenido de soap recibido
                            '-----------------------------------------------------------------------
                            If ArchivoXMLRecibido <> "" Then
                                Try
                                    ' The raw SOAP text is written as received. When the exception
                                    ' came from the service call itself, the response field is
                                    ' still Nothing, so the serialization block after fin leaves
                                    ' this file alone.
                                    System.IO.File.WriteAllText(ArchivoXMLRecibido, cpeservice.ultimoxmlrecibido)
                                Catch ex As Exception
                                    strArchivoXMLError = ex.Message
                                End Try
                            End If

                        Catch exMDH2 As SoapHeaderException
                            ' SOAP header faults get error 97. In test mode the message is only
                            ' what leerxmlsoaperror returns for the captured text, while the
                            ' production branch also appends the exception message.
                            iUltimoNumeroError = 97
                            blnOK = False
                            strUltimoMensajeError = leerxmlsoaperror(cpeservice.ultimoxmlrecibido)
                            'Si Existe, crear archivo XMLRecibido con el contenido de soap recibido
                            '-----------------------------------------------------------------------
                            If ArchivoXMLRecibido <> "" Then
                                Try
                                    System.IO.File.WriteAllText(ArchivoXMLRecibido, cpeservice.ultimoxmlrecibido)
                                Catch ex As Exception
                                    strArchivoXMLError = ex.Message
                                End Try
                            End If
                        Catch ex As Exception

                            ' Any other exception is error 66, including one thrown by
                            ' capturarTrafico or cpe2CargarErrores after a response has already
                            ' arrived.
                            strUltimoMensajeError = ex.Message
                            iUltimoNumeroError = 66
                            blnOK = False
                        End Try
                        ' Lowers the shared flag after every Catch, so an exception between
                        ' raising it and the normal reset cannot leave it set for later calls.
                        If ArchivoSOAPEnviado <> "" Then
                            GetRawResponseSoapExtension.intervenido = False
                        End If
fin:
                    End If
                    'Crear archivo XMLRecibido
                    '---------------------------
                    If ArchivoXMLRecibido = "" Or xcpe2CartaPorteRespuesta Is Nothing Then
                    Else
                        ' On success the response object is serialized to ArchivoXMLRecibido,
                        ' replacing what the file held. The Nothing test also skips this block
                        ' when Auth failed, because then no call was made.
                        Try
                            Dim sw1 As StreamWriter
                            Dim ser2 As XmlSerializer = New XmlSerializer(GetType(WSAFIPFEC.CPE2TEST.CartaPorteRespuesta))
                            sw1 = New StreamWriter(ArchivoXMLRecibido)
                            ser2.Serialize(sw1, xcpe2CartaPorteRespuesta)
                            sw1.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message()
                        End Try
                    End If

                Else

                    ' Production needs getLicenciaInfo to return "SI" for either of the two
                    ' entries it asks for. Otherwise it returns False with getLicenciaMal's
                    ' message, and since the reset above already ran, iUltimoNumeroError is 0 in
                    ' that case.
                    If getLicenciaInfo(30, 0) = "SI" Or getLicenciaInfo(37, 0) = "SI" Then
                    Else
                        strUltimoMensajeError = getLicenciaMal()
                        Return False
                    End If
                    'WSAFIP - Autenticacion y Autorizacion
                    '-----------------------------------------
                    Dim xcpe2Auth As New WSAFIPFEC.CPE2.Auth
                    ' Same Auth setup as the test branch but with the CPE2 type; a non-numeric
                    ' cuit again gives error 55 and stops before any proxy exists.
                    Try
                        xcpe2Auth.cuitRepresentada = CLng(cuit)
                        xcpe2Auth.token = cpe2token
                        xcpe2Auth.sign = cpe2sign
                    Catch ex As Exception
                        iUltimoNumeroError = 55
                        strUltimoMensajeError = ex.Message
                        blnOK = False
                    End Try

                    If blnOK Then
                        Dim cpeservice As New WSAFIPFEC.CPE2.cpeService
                        ' Production uses the CPE2 proxy and cpe2DireccionServicioURL.
                        cpeservice.Url = cpe2DireccionServicioURL

                        Try
                            'Proxy
                            '-----
                            If ProxyUserName <> "" Then
                                cpeservice.Proxy = proxydatos()
                            End If

                            'Crear archivo XMLEnviado
                            '---------------------------
                            If ArchivoXMLEnviado <> "" Then
                                ' The request saved here,
                                ' xcpe2RealAceptarEmisionDestinoDGSolicitud, is the same object
                                ' that is sent below, so the file shows exactly what was
                                ' submitted.
                                Try
                                    Dim sw1 As StreamWriter
                                    Dim ser2 As XmlSerializer = New XmlSerializer(GetType(WSAFIPFEC.CPE2.AceptarEmisionDestinoDGSolicitud))
                                    sw1 = New StreamWriter(ArchivoXMLEnviado)
                                    ser2.Serialize(sw1, xcpe2RealAceptarEmisionDestinoDGSolicitud)
                                    sw1.Close()
                                Catch ex As Exception
                                    strArchivoXMLError = ex.Message()
                                End Try
                            End If

                            'Limpiar XMLRecibido
                            '-----------------------------
                            cpeservice.ultimoxmlrecibido = ""

                            'Capturador
                            '----------
                            capturarTrafico("", "WSAFIPFEC.CPE2.CpeService".ToUpper, "aceptarEmisionDestinoDG".ToUpper, False)

                            'Interventor SopaEnviada
                            '--------------------------
                            If ArchivoSOAPEnviado = "" Then
                            Else
                                ' Same shared flag as in test mode, raised only while this request
                                ' is in flight.
                                GetRawResponseSoapExtension.intervenido = True
                            End If

                            'Timeout
                            '------------------
                            If TimeOut = 0 Then
                            Else
                                ' As in test mode, a TimeOut of 0 keeps the proxy default.
                                cpeservice.Timeout = TimeOut
                            End If

                            ' The response goes to xcpe2RealCartaPorteRespuesta; the test field
                            ' xcpe2CartaPorteRespuesta stays Nothing after the reset at the top.
                            xcpe2RealCartaPorteRespuesta = cpeservice.aceptarEmisionDestinoDG(xcpe2Auth, xcpe2RealAceptarEmisionDestinoDGSolicitud)

                            'Desintervenir SOAPEnviada
                            '--------------------------
                            If ArchivoSOAPEnviado = "" Then
                            Else
                                GetRawResponseSoapExtension.intervenido = False
                            End If

                            'Grabar Capturador
                            '-----------------
                            capturarTrafico("", "WSAFIPFEC.CPE2.CpeService".ToUpper, "aceptarEmisionDestinoDG".ToUpper, True)

                            ' si la respuesta es nothing
                            If xcpe2RealCartaPorteRespuesta Is Nothing Then
                                ' Same empty-response handling as in test mode, error 3, with a
                                ' jump to finReal.
                                blnOK = False
                                iUltimoNumeroError = 3
                                strUltimoMensajeError = "el servidor envió una respuesta vacia, aplicarreproceso"
                                GoTo finReal
                            End If

                            ' Errors are loaded with cpe2RealCargarErrores rather than
                            ' cpe2CargarErrores, and they do not affect blnOK.
                            blnOK = True
                            If xcpe2RealCartaPorteRespuesta.errores IsNot Nothing Then
                                cpe2RealCargarErrores(xcpe2RealCartaPorteRespuesta.errores, 0)
                            End If

                        Catch exMDH1 As InvalidOperationException
                            iUltimoNumeroError = 95
                            blnOK = False
                            ' An empty ultimoxmlrecibido means nothing was recorded for this
                            ' request, so the exception message is used.
                            If cpeservice.ultimoxmlrecibido = "" Then
                                strUltimoMensajeError = exMDH1.Message
                            Else
                                strUltimoMensajeError = leerxmlsoaperror(cpeservice.ultimoxmlrecibido)
                            End If
                            'Si Existe, crear archivo XMLRecibido con el contenido de soap recibido
                            '-----------------------------------------------------------------------
                            If ArchivoXMLRecibido <> "" Then
                                Try
                                    System.IO.File.WriteAllText(ArchivoXMLRecibido, cpeservice.ultimoxmlrecibido)
                                Catch ex As Exception
                                    strArchivoXMLError = ex.Message
                                End Try
                            End If

                        Catch exMDH2 As SoapHeaderException

                            iUltimoNumeroError = 97
                            blnOK = False
                            ' The message is leerxmlsoaperror's text followed directly by the
                            ' exception message, with no separator between them.
                            strUltimoMensajeError = leerxmlsoaperror(cpeservice.ultimoxmlrecibido) & exMDH2.Message
                            'Si Existe, crear archivo XMLRecibido con el contenido de soap recibido
                            '-----------------------------------------------------------------------
                            If ArchivoXMLRecibido <> "" Then
                                Try
                                    System.IO.File.WriteAllText(ArchivoXMLRecibido, cpeservice.ultimoxmlrecibido)
                                Catch ex As Exception
                                    strArchivoXMLError = ex.Message
                                End Try
                            End If
                        Catch ex As Exception
                            strUltimoMensajeError = ex.Message
                            iUltimoNumeroError = 66
                            blnOK = False
                        End Try
                        ' Lowers the shared flag after any Catch in the production branch, the
                        ' same as in test mode.
                        If ArchivoSOAPEnviado <> "" Then
                            GetRawResponseSoapExtension.intervenido = False
                        End If

finReal:
                    End If
                    'Crear archivo XMLRecibido
                    '---------------------------
                    If ArchivoXMLRecibido = "" Or xcpe2RealCartaPorteRespuesta Is Nothing Then
                    Else
                        ' Serializes the production response only when one arrived and a target
                        ' file is set.
                        Try
                            Dim sw1 As StreamWriter
                            Dim ser2 As XmlSerializer = New XmlSerializer(GetType(WSAFIPFEC.CPE2.CartaPorteRespuesta))
                            sw1 = New StreamWriter(ArchivoXMLRecibido)
                            ser2.Serialize(sw1, xcpe2RealCartaPorteRespuesta)
                            sw1.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message()
                        End Try
                    End If
                End If
                ' Only the cpeVersion refusal and the license failure return early; every other
                ' path, including all Catch blocks, ends here with blnOK.
                Return blnOK
        End Select

    End Function

    ''' <summary>
    ''' Friend, so it can be called only within the assembly. Unlike cpeAceptarEmisionDestino it has
    ''' no cpeVersion guard; otherwise it follows the same test and production flow for
    ''' autorizarCPEAutomotorDG, using the DetalleAutomotorDG response fields.
    ''' </summary>
    Friend Function cpe2AutorizarDG() As Boolean

        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim blnOK As Boolean = True
        cpe2ErrorItemCantidad = 0
        ' Both responses are cleared so the file block at the end serializes only a response from
        ' this call.
        xcpe2DetalleAutomotorDGRespuesta = Nothing
        xcpe2RealDetalleautomotorDGRespuesta = Nothing
        Dim respuestaAceptada As Integer = 0

        ' Test mode skips the license check and uses the CPE2TEST types.
        If Modo = modoFiscal.Test Then

            'WSAFIP - Autenticacion y Autorizacion
            '-----------------------------------------
            Dim xcpe2Auth As New WSAFIPFEC.CPE2TEST.Auth
            ' A non-numeric cuit is error 55, and the service is not called.
            Try
                xcpe2Auth.cuitRepresentada = CLng(cuit)
                xcpe2Auth.token = cpe2token
                xcpe2Auth.sign = cpe2sign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                blnOK = False
            End Try

            If blnOK Then
                Dim cpeservice As New WSAFIPFEC.CPE2TEST.cpeService
                cpeservice.Url = cpe2DireccionServicioTestURL

                Try
                    'Proxy
                    '-----
                    If ProxyUserName <> "" Then
                        cpeservice.Proxy = proxydatos()
                    End If

                    'Crear archivo XMLEnviado
                    '---------------------------
                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim sw1 As StreamWriter
                            ' The serializer is built for the request type on each call; a failure
                            ' here only sets strArchivoXMLError.
                            Dim ser2 As XmlSerializer = New XmlSerializer(GetType(WSAFIPFEC.CPE2TEST.AutorizarAutomotorDGSolicitud))
                            sw1 = New StreamWriter(ArchivoXMLEnviado)
                            ser2.Serialize(sw1, xcpe2AutorizarAutomotorDGSolicitud)
                            sw1.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message()
                        End Try
                    End If

                    'Limpiar XMLRecibido
                    '-----------------------------
                    cpeservice.ultimoxmlrecibido = ""

                    'Capturador
                    '----------
                    capturarTrafico("", "WSAFIPFEC.CPE2test.CpeService".ToUpper, "autorizarCPEautomotorDG".ToUpper, False)

                    'Interventor SopaEnviada
                    '--------------------------
                    If ArchivoSOAPEnviado = "" Then
                    Else
                        GetRawResponseSoapExtension.intervenido = True
                    End If

                    'Timeout
                    '------------------
                    If TimeOut = 0 Then
                    Else
                        ' A TimeOut of 0 keeps the proxy default.
                        cpeservice.Timeout = TimeOut
                    End If

                    ' xcpe2AutorizarAutomotorDGSolicitud is sent as it stands, since this method
                    ' does not fill it; the result goes to xcpe2DetalleAutomotorDGRespuesta.
                    xcpe2DetalleAutomotorDGRespuesta = cpeservice.autorizarCPEAutomotorDG(xcpe2Auth, xcpe2AutorizarAutomotorDGSolicitud)

                    'Desintervenir SOAPEnviada
                    '--------------------------
                    If ArchivoSOAPEnviado = "" Then
                    Else
                        GetRawResponseSoapExtension.intervenido = False
                    End If

                    'Grabar Capturador
                    '-----------------
                    capturarTrafico("", "WSAFIPFEC.CPE2test.CpeService".ToUpper, "autorizarCPEautomotorDG".ToUpper, True)

                    ' si la respuesta es nothing
                    If xcpe2DetalleAutomotorDGRespuesta Is Nothing Then
                        ' An empty response is error 3, and GoTo jumps to fin past error loading.
                        blnOK = False
                        iUltimoNumeroError = 3
                        strUltimoMensajeError = "el servidor envió una respuesta vacia, aplicar reproceso"
                        GoTo fin
                    End If

                    ' Server errores are loaded, but the result stays True.
                    blnOK = True
                    If xcpe2DetalleAutomotorDGRespuesta.errores IsNot Nothing Then
                        cpe2CargarErrores(xcpe2DetalleAutomotorDGRespuesta.errores, 0)
                    End If

                Catch ex As Exception

                    ' The test branch has a single Catch, so every exception here, SOAP faults
                    ' included, is error 66 with the exception message, and no raw SOAP text is
                    ' written to ArchivoXMLRecibido.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    blnOK = False
                End Try
                ' Lowers the shared flag whether or not the call threw.
                If ArchivoSOAPEnviado <> "" Then
                    GetRawResponseSoapExtension.intervenido = False
                End If

fin:
            End If

            'Crear archivo XMLRecibido
            '---------------------------
            If ArchivoXMLRecibido = "" Or xcpe2DetalleAutomotorDGRespuesta Is Nothing Then
            Else
                ' Writes the serialized test response only when one arrived.
                Try
                    Dim sw1 As StreamWriter
                    Dim ser2 As XmlSerializer = New XmlSerializer(GetType(WSAFIPFEC.CPE2TEST.DetalleAutomotorDGRespuesta))
                    sw1 = New StreamWriter(ArchivoXMLRecibido)
                    ser2.Serialize(sw1, xcpe2DetalleAutomotorDGRespuesta)
                    sw1.Close()
                Catch ex As Exception
                    strArchivoXMLError = ex.Message()
                End Try
            End If

        Else
            ' Same license requirement as the other method; on failure it returns False with
            ' getLicenciaMal's message and error number 0.
            If getLicenciaInfo(30, 0) = "SI" Or getLicenciaInfo(37, 0) = "SI" Then
            Else
                strUltimoMensajeError = getLicenciaMal()
                Return False
            End If
            'WSAFIP - Autenticacion y Autorizacion
            '-----------------------------------------
            Dim xcpe2Auth As New WSAFIPFEC.CPE2.Auth
            ' A non-numeric cuit is error 55.
            Try
                xcpe2Auth.cuitRepresentada = CLng(cuit)
                xcpe2Auth.token = cpe2token
                xcpe2Auth.sign = cpe2sign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                blnOK = False
            End Try

            If blnOK Then
                Dim cpeservice As New WSAFIPFEC.CPE2.cpeService
                ' Production endpoint and CPE2 proxy types.
                cpeservice.Url = cpe2DireccionServicioURL

                Try
                    'Proxy
                    '-----
                    If ProxyUserName <> "" Then
                        cpeservice.Proxy = proxydatos()
                    End If

                    'Crear archivo XMLEnviado
                    '---------------------------
                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim sw1 As StreamWriter
                            Dim ser2 As XmlSerializer = New XmlSerializer(GetType(WSAFIPFEC.CPE2.AutorizarAutomotorDGSolicitud))
                            sw1 = New StreamWriter(ArchivoXMLEnviado)
                            ' The file gets xcpe2RealAutorizarautomotorDGSolicitud, the same
                            ' object sent in the call below.
                            ser2.Serialize(sw1, xcpe2RealAutorizarautomotorDGSolicitud)
                            sw1.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message()
                        End Try
                    End If

                    'Limpiar XMLRecibido
                    '-----------------------------
                    cpeservice.ultimoxmlrecibido = ""

                    'Capturador
                    '----------
                    capturarTrafico("", "WSAFIPFEC.CPE2.CpeService".ToUpper, "autorizarCPEautomotorDG".ToUpper, False)

                    'Interventor SopaEnviada
                    '--------------------------
                    If ArchivoSOAPEnviado = "" Then
                    Else
                        GetRawResponseSoapExtension.intervenido = True
                    End If

                    'Timeout
                    '------------------
                    If TimeOut = 0 Then
                    Else
                        cpeservice.Timeout = TimeOut
                    End If

                    ' The response goes to xcpe2RealDetalleautomotorDGRespuesta.
                    xcpe2RealDetalleautomotorDGRespuesta = cpeservice.autorizarCPEAutomotorDG(xcpe2Auth, xcpe2RealAutorizarautomotorDGSolicitud)

                    'Desintervenir SOAPEnviada
                    '--------------------------
                    If ArchivoSOAPEnviado = "" Then
                    Else
                        GetRawResponseSoapExtension.intervenido = False
                    End If

                    'Grabar Capturador
                    '-----------------
                    capturarTrafico("", "WSAFIPFEC.CPE2.CpeService".ToUpper, "autorizarCPEautomotorDG".ToUpper, True)

                    ' si la respuesta es nothing
                    If xcpe2RealDetalleautomotorDGRespuesta Is Nothing Then
                        ' Error 3 with a jump to finReal, where the file block is skipped because
                        ' the response is Nothing.
                        blnOK = False
                        iUltimoNumeroError = 3
                        strUltimoMensajeError = "el servidor envió una respuesta vacia, aplicarreproceso"
                        GoTo finReal
                    End If

                    ' Errors go through cpe2RealCargarErrores and do not change blnOK.
                    blnOK = True
                    If xcpe2RealDetalleautomotorDGRespuesta.errores IsNot Nothing Then
                        cpe2RealCargarErrores(xcpe2RealDetalleautomotorDGRespuesta.errores, 0)
                    End If

                Catch exMDH1 As InvalidOperationException
                    ' Error 95; the message comes from the captured SOAP text when there is any,
                    ' and otherwise from the exception.
                    iUltimoNumeroError = 95
                    blnOK = False
                    If cpeservice.ultimoxmlrecibido = "" Then
                        strUltimoMensajeError = exMDH1.Message
                    Else
                        strUltimoMensajeError = leerxmlsoaperror(cpeservice.ultimoxmlrecibido)
                    End If
                    'Si Existe, crear archivo XMLRecibido con el contenido de soap recibido
                    '-----------------------------------------------------------------------
                    If ArchivoXMLRecibido <> "" Then
                        Try
                            ' Raw SOAP text is saved as received.
                            System.IO.File.WriteAllText(ArchivoXMLRecibido, cpeservice.ultimoxmlrecibido)
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                Catch exMDH2 As SoapHeaderException

                    iUltimoNumeroError = 97
                    blnOK = False
                    ' Error 97, with leerxmlsoaperror's text followed directly by the exception
                    ' message.
                    strUltimoMensajeError = leerxmlsoaperror(cpeservice.ultimoxmlrecibido) & exMDH2.Message
                    'Si Existe, crear archivo XMLRecibido con el contenido de soap recibido
                    '-----------------------------------------------------------------------
                    If ArchivoXMLRecibido <> "" Then
                        Try
                            System.IO.File.WriteAllText(ArchivoXMLRecibido, cpeservice.ultimoxmlrecibido)
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    ' Any other exception is error 66.
                    iUltimoNumeroError = 66
                    blnOK = False
                End Try
                ' Lowers the shared flag after any Catch.
                If ArchivoSOAPEnviado <> "" Then
                    GetRawResponseSoapExtension.intervenido = False
                End If

finReal:
            End If

            'Crear archivo XMLRecibido
            '---------------------------
            If ArchivoXMLRecibido = "" Or xcpe2RealDetalleautomotorDGRespuesta Is Nothing Then
            Else
                ' Serializes the production response when one arrived, replacing the file's
                ' content.
                Try
                    Dim sw1 As StreamWriter
                    Dim ser2 As XmlSerializer = New XmlSerializer(GetType(WSAFIPFEC.CPE2.DetalleAutomotorDGRespuesta))
                    sw1 = New StreamWriter(ArchivoXMLRecibido)
                    ser2.Serialize(sw1, xcpe2RealDetalleautomotorDGRespuesta)
                    sw1.Close()
                Catch ex As Exception
                    strArchivoXMLError = ex.Message()
                End Try
            End If
        End If
        ' As in the other method, returns True whenever a response arrived, regardless of its
        ' errores.
        Return blnOK
    End Function

#End Region

End Class
