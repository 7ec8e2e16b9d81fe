' Adds two Factura methods that send a prebuilt CPE request over SOAP and keep the outcome in
' shared fields: cpeEditarConfirmadaF calls editarCPEConfirmadaFerroviaria, and cpeAutorizar
' either hands off to another method chosen by cpeVersion or calls autorizarCPEAutomotor. Each
' call uses the CPE or CPETest proxy types depending on Modo, builds Auth from cuit, cpetoken and
' cpesign, and brackets the call with capturarTrafico and the shared
' GetRawResponseSoapExtension.intervenido flag. Failures are not thrown to the caller; they set
' iUltimoNumeroError and strUltimoMensajeError and make the method return False. Optional file
' paths receive the serialized request and response.
Imports System.IO
Imports Microsoft.VisualBasic.FileIO
Imports System.Xml
Imports System.Web.Services.Protocols
Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Cryptography
Imports System.Xml.Serialization
Imports System.Security.Cryptography.Xml
Imports WSAFIPFE.ComprobanteNuevo

Partial Public Class Factura

#Region "variables privadas para mantener la propiedades"


#End Region

#Region "funciones"

#Region "cpeEditarConfirmada"

    ''' <summary>
    ''' Sends whichever of xcpeRealEditarCPEConfirmadaFerroviariaSolicitud or
    ''' xcpeEditarCPEConfirmadaFerroviariaSolicitud matches Modo, so the caller must fill that
    ''' request first. Returns True when any response object comes back, even if it carries errores.
    ''' The caller must then check the loaded errors as well as the Boolean.
    ''' </summary>
    Public Function cpeEditarConfirmadaF() As Boolean


        ' Error state is reset on every call, so after a run these fields describe only this
        ' request.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        ' The function result doubles as a running success flag: later steps check it to decide
        ' whether to continue.
        cpeEditarConfirmadaF = True
        'limpieza

        cpeErrorItemCantidad = 0
        ' Both response fields are cleared because the sinError block serializes whichever one is
        ' not Nothing. A response left over from an earlier call would otherwise be written to
        ' ArchivoXMLRecibido again.
        xcpeCartaPorteRespuesta = Nothing
        xcpeRealCartaPorteRespuesta = Nothing


        'autenticando
        Dim xcpeAuth As WSAFIPFEC.CPETest.Auth
        ' Only one of the two Auth objects is used per call, depending on Modo; the test and real
        ' proxies have separate but parallel types.
        Dim xcpeRealAuth As WSAFIPFEC.CPE.Auth

        Dim proxy As Integer = 0


        'llenando

        If Modo <> modoFiscal.Test Then
            'ejecutar web services real

            'Creando el objeto wsafip
            'llenado de datos de autenticacion
            xcpeRealAuth = New WSAFIPFEC.CPE.Auth
            ' If filling the credentials throws, error 55 is recorded and the flag set here to
            ' False skips the service call completely.
            Try
                xcpeRealAuth.cuitRepresentada = cuit
                xcpeRealAuth.token = cpetoken
                xcpeRealAuth.sign = cpesign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                cpeEditarConfirmadaF = False
            End Try

            'continuar si no dio error
            If cpeEditarConfirmadaF = True Then
                ' The endpoint is always taken from cpeDireccionServicioURL here, and from
                ' cpeDireccionServicioTestURL in the test branch below.
                Dim cpeserv As New WSAFIPFEC.CPE.CpeService
                cpeserv.Url = cpeDireccionServicioURL
                'ejecutando la funcion de wsafip
                Try
                    ' A proxy is applied only when ProxyUserName is non-empty; otherwise the
                    ' client keeps its default proxy behaviour.
                    If ProxyUserName = "" Then
                    Else
                        cpeserv.Proxy = proxydatos()
                    End If

                    ' The request is written to ArchivoXMLEnviado before sending. A write failure
                    ' only fills strArchivoXMLError and does not stop the call.
                    If ArchivoXMLEnviado <> "" Then

                        Try
                            Dim serializer As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFEC.CPE.EditarCPEConfirmadaFerroviariaSolicitud))
                            Dim file As New System.IO.StreamWriter(ArchivoXMLEnviado)
                            serializer.Serialize(file, xcpeRealEditarCPEConfirmadaFerroviariaSolicitud)
                            file.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If


                    ' Cleared before the call so the catch blocks can tell whether any raw
                    ' response text was captured during this call.
                    cpeserv.ultimoxmlrecibido = ""
                    ' Called with False before the request and with True after it, using the
                    ' uppercased service and method names.
                    capturarTrafico("", "WSAFIPFEC.CPE.CpeService".ToUpper, "editarCPEConfirmadaFerroviaria".ToUpper, False)

                    If ArchivoSOAPEnviado = "" Then
                    Else
                        ' The shared flag is turned on only when ArchivoSOAPEnviado is set, and it
                        ' is switched off again right after the call.
                        GetRawResponseSoapExtension.intervenido = True
                    End If

                    ' A TimeOut of 0 leaves the proxy's default timeout in place; any other value
                    ' is passed through unchanged.
                    If Me.TimeOut <> 0 Then
                        cpeserv.Timeout = TimeOut
                    End If
                    ' This is the only line that contacts the server. Anything it throws is
                    ' handled by the Catch blocks below, and the response field stays Nothing.
                    xcpeRealCartaPorteRespuesta = cpeserv.editarCPEConfirmadaFerroviaria(xcpeRealAuth, xcpeRealEditarCPEConfirmadaFerroviariaSolicitud)

                    If Me.ArchivoSOAPEnviado = "" Then
                    Else
                        ' This reset is skipped if the call throws; the reset after End Try covers
                        ' that case.
                        GetRawResponseSoapExtension.intervenido = False
                    End If

                    capturarTrafico("", "WSAFIPFEC.CPE.CpeService".ToUpper, "editarCPEConfirmadaFerroviaria".ToUpper, True)

                    ' An empty response returns False but, in this method, leaves error number 0
                    ' and an empty message. Callers see False with no error text.
                    If xcpeRealCartaPorteRespuesta Is Nothing Then
                        cpeEditarConfirmadaF = False
                        GoTo sinError
                    End If
                    cpeEditarConfirmadaF = True
                    ' Service-side errors are loaded with start index 0 while the method still
                    ' returns True.
                    If Not xcpeRealCartaPorteRespuesta.errores Is Nothing Then
                        cpeRealCargarErrores(xcpeRealCartaPorteRespuesta.errores, 0)
                    End If


                Catch ex As System.InvalidOperationException
                    ' Error 95: when no raw text was captured, the exception message is used;
                    ' otherwise leerxmlsoaperror extracts the fault text from the captured XML.
                    iUltimoNumeroError = 95
                    cpeEditarConfirmadaF = False
                    If cpeserv.ultimoxmlrecibido = "" Then
                        strUltimoMensajeError = ex.Message
                    Else
                        strUltimoMensajeError = leerxmlsoaperror(cpeserv.ultimoxmlrecibido)

                    End If
                    If Me.ArchivoXMLRecibido <> "" Then
                        Try
                            ' The raw captured XML is dumped here. Because the response field is
                            ' still Nothing after a throw, the sinError block will not overwrite
                            ' this file.
                            File.WriteAllText(Me.ArchivoXMLRecibido, cpeserv.ultimoxmlrecibido)
                        Catch ex2 As Exception
                            strArchivoXMLError = ex2.Message
                        End Try
                    End If

                Catch ex As System.Web.Services.Protocols.SoapHeaderException
                    ' Error 97 always parses the captured XML, even if nothing was captured and it
                    ' is still empty.
                    iUltimoNumeroError = 97
                    cpeEditarConfirmadaF = False
                    strUltimoMensajeError = leerxmlsoaperror(cpeserv.ultimoxmlrecibido)

                    If Me.ArchivoXMLRecibido <> "" Then
                        Try
                            File.WriteAllText(Me.ArchivoXMLRecibido, cpeserv.ultimoxmlrecibido)
                        Catch ex2 As Exception
                            strArchivoXMLError = ex2.Message
                        End Try
                    End If
                Catch ex As Exception
                    ' Error 66 covers any other failure. No raw XML is saved in this case.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    cpeEditarConfirmadaF = False
                End Try
                ' Runs on every path after the Try, so an exception thrown during the call cannot
                ' leave the shared flag switched on for later calls.
                If ArchivoSOAPEnviado <> "" Then
                    GetRawResponseSoapExtension.intervenido = False
                End If
            End If
        Else
            'ejecutar web services de prueba

            'Creando el objeto wsafip
            'llenado de datos de autenticacion
            xcpeAuth = New WSAFIPFEC.CPETest.Auth
            ' The test branch repeats the real branch step for step with the CPETest types and the
            ' test URL, and sets the same error numbers.
            Try
                xcpeAuth.cuitRepresentada = cuit
                xcpeAuth.token = cpetoken
                xcpeAuth.sign = cpesign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                cpeEditarConfirmadaF = False
            End Try

            'continuar si no dio error
            If cpeEditarConfirmadaF = True Then
                Dim cpeserv As New WSAFIPFEC.CPETest.CpeService
                cpeserv.Url = cpeDireccionServicioTestURL

                'ejecutando la funcion de wsafip
                Try
                    If ProxyUserName = "" Then
                    Else
                        cpeserv.Proxy = proxydatos()
                    End If

                    If ArchivoXMLEnviado <> "" Then

                        Try
                            Dim serializer As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFEC.CPETest.EditarCPEConfirmadaFerroviariaSolicitud))
                            Dim file As New System.IO.StreamWriter(ArchivoXMLEnviado)
                            serializer.Serialize(file, xcpeEditarCPEConfirmadaFerroviariaSolicitud)
                            file.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If


                    cpeserv.ultimoxmlrecibido = ""
                    ' The traffic label differs from the real branch (CPETEST instead of CPE), so
                    ' captured traffic can be told apart by mode.
                    capturarTrafico("", "WSAFIPFEC.CPEtest.CpeService".ToUpper, "editarCPEConfirmadaFerroviaria".ToUpper, False)

                    If ArchivoSOAPEnviado = "" Then
                    Else
                        GetRawResponseSoapExtension.intervenido = True
                    End If

                    If Me.TimeOut <> 0 Then
                        cpeserv.Timeout = TimeOut
                    End If
                    ' The response is stored in xcpeCartaPorteRespuesta, which is the field
                    ' serialized with the CPETest type after sinError.
                    xcpeCartaPorteRespuesta = cpeserv.editarCPEConfirmadaFerroviaria(xcpeAuth, xcpeEditarCPEConfirmadaFerroviariaSolicitud)


                    If Me.ArchivoSOAPEnviado = "" Then
                    Else
                        GetRawResponseSoapExtension.intervenido = False
                    End If

                    capturarTrafico("", "WSAFIPFEC.CPEtest.CpeService".ToUpper, "editarCPEConfirmadaFerroviaria".ToUpper, True)


                    ' As in the real branch, an empty response returns False without setting an
                    ' error number or message.
                    If xcpeCartaPorteRespuesta Is Nothing Then
                        cpeEditarConfirmadaF = False
                        GoTo sinError
                    End If
                    cpeEditarConfirmadaF = True
                    If Not xcpeCartaPorteRespuesta.errores Is Nothing Then
                        ' Test-mode errors go to cpeCargarErrores; real-mode errors go to
                        ' cpeRealCargarErrores.
                        cpeCargarErrores(xcpeCartaPorteRespuesta.errores, 0)
                    End If


                Catch ex As System.InvalidOperationException
                    iUltimoNumeroError = 95
                    cpeEditarConfirmadaF = False
                    If cpeserv.ultimoxmlrecibido = "" Then
                        strUltimoMensajeError = ex.Message
                    Else
                        strUltimoMensajeError = leerxmlsoaperror(cpeserv.ultimoxmlrecibido)
                    End If
                    If Me.ArchivoXMLRecibido <> "" Then
                        Try
                            File.WriteAllText(Me.ArchivoXMLRecibido, cpeserv.ultimoxmlrecibido)
                        Catch ex2 As Exception
                            strArchivoXMLError = ex2.Message
                        End Try
                    End If


                Catch ex As System.Web.Services.Protocols.SoapHeaderException
                    iUltimoNumeroError = 97
                    cpeEditarConfirmadaF = False
                    strUltimoMensajeError = leerxmlsoaperror(cpeserv.ultimoxmlrecibido)
                    If Me.ArchivoXMLRecibido <> "" Then
                        Try
                            File.WriteAllText(Me.ArchivoXMLRecibido, cpeserv.ultimoxmlrecibido)
                        Catch ex2 As Exception
                            strArchivoXMLError = ex2.Message
                        End Try
                    End If
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    cpeEditarConfirmadaF = False
                End Try
                If ArchivoSOAPEnviado <> "" Then
                    GetRawResponseSoapExtension.intervenido = False
                End If
            End If
        End If
' Reached by falling through from every path and by GoTo on an empty response. Each run leaves at
' most one of the two response fields non-Nothing, so at most one of the blocks below writes the
' file.
sinError:
        ' Each serializer type must match its field: the CPETest type here and the CPE type below.
        ' Mixing them would make Serialize throw, and that would only be recorded in
        ' strArchivoXMLError.
        If Me.ArchivoXMLRecibido <> "" And Not xcpeCartaPorteRespuesta Is Nothing Then
            Try
                Dim serializer As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFEC.CPETest.CartaPorteRespuesta))
                Dim file As New System.IO.StreamWriter(Me.ArchivoXMLRecibido)
                serializer.Serialize(file, xcpeCartaPorteRespuesta)
                file.Close()
            Catch ex As Exception
                strArchivoXMLError = ex.Message
            End Try
        End If
        If Me.ArchivoXMLRecibido <> "" And Not xcpeRealCartaPorteRespuesta Is Nothing Then
            Try
                Dim serializer As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFEC.CPE.CartaPorteRespuesta))
                Dim file As New System.IO.StreamWriter(Me.ArchivoXMLRecibido)
                serializer.Serialize(file, xcpeRealCartaPorteRespuesta)
                file.Close()
            Catch ex As Exception
                strArchivoXMLError = ex.Message
            End Try
        End If
    End Function
#End Region

#Region "Cpe autorizar"

    ''' <summary>
    ''' Any cpeVersion other than 1, 21, 20, 220 and 221 falls through to the automotor
    ''' authorization below. For example, 21 returns cpeAutorizarCPEFerroviario2 directly, while 0
    ''' or 2 sends autorizarCPEAutomotor. The dispatched methods return before any state is reset
    ''' here.
    ''' </summary>
    Public Function cpeAutorizar() As Boolean
        Select Case cpeVersion
            Case 1
                Return cpeAutorizarCPEFerroviario()
            Case 21
                Return cpeAutorizarCPEFerroviario2()
            Case 20
                Return cpe2Autorizar()
            Case 220
                Return cpe2AutorizarDG()
            Case 221
                Return cpeAutorizarCPEFerroviarioDG()
        End Select

        ' From here on the method mirrors cpeEditarConfirmadaF, but sends the
        ' AutorizarAutomotorSolicitud request and receives a DetalleAutomotorRespuesta.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        cpeAutorizar = True
        'limpieza

        cpeErrorItemCantidad = 0
        ' Cleared for the same reason as in cpeEditarConfirmadaF: the sinError block writes
        ' whichever automotor response is not Nothing.
        xcpeDetalleAutomotorRespuesta = Nothing
        xcpeRealDetalleAutomotorRespuesta = Nothing


        'autenticando
        Dim xcpeAuth As WSAFIPFEC.CPETest.Auth
        Dim xcpeRealAuth As WSAFIPFEC.CPE.Auth

        Dim proxy As Integer = 0


        'llenando

        If Modo <> modoFiscal.Test Then
            'ejecutar web services real

            'Creando el objeto wsafip
            'llenado de datos de autenticacion
            xcpeRealAuth = New WSAFIPFEC.CPE.Auth
            ' A failure here gives error 55 and False, and the automotor request is never sent.
            Try
                xcpeRealAuth.cuitRepresentada = cuit
                xcpeRealAuth.token = cpetoken
                xcpeRealAuth.sign = cpesign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                cpeAutorizar = False
            End Try

            'continuar si no dio error
            If cpeAutorizar = True Then
                Dim cpeserv As New WSAFIPFEC.CPE.CpeService
                cpeserv.Url = cpeDireccionServicioURL
                'ejecutando la funcion de wsafip
                Try
                    If ProxyUserName = "" Then
                    Else
                        cpeserv.Proxy = proxydatos()
                    End If

                    ' A failure while writing the request file does not stop the call; it only
                    ' fills strArchivoXMLError.
                    If ArchivoXMLEnviado <> "" Then

                        Try
                            Dim serializer As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFEC.CPE.AutorizarAutomotorSolicitud))
                            Dim file As New System.IO.StreamWriter(ArchivoXMLEnviado)
                            serializer.Serialize(file, xcpeRealAutorizarAutomotorSolicitud)
                            file.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If


                    cpeserv.ultimoxmlrecibido = ""
                    capturarTrafico("", "WSAFIPFEC.CPE.CpeService".ToUpper, "autorizarCPEAutomotor".ToUpper, False)

                    If ArchivoSOAPEnviado = "" Then
                    Else
                        GetRawResponseSoapExtension.intervenido = True
                    End If

                    If Me.TimeOut <> 0 Then
                        cpeserv.Timeout = TimeOut
                    End If
                    ' The request in xcpeRealAutorizarAutomotorSolicitud must already be
                    ' populated; this method only sends it.
                    xcpeRealDetalleAutomotorRespuesta = cpeserv.autorizarCPEAutomotor(xcpeRealAuth, xcpeRealAutorizarAutomotorSolicitud)

                    If Me.ArchivoSOAPEnviado = "" Then
                    Else
                        GetRawResponseSoapExtension.intervenido = False
                    End If

                    capturarTrafico("", "WSAFIPFEC.CPE.CpeService".ToUpper, "autorizarCPEAutomotor".ToUpper, True)

                    ' Unlike cpeEditarConfirmadaF, an empty response here sets error 3 and a
                    ' message saying the server sent an empty response and the request should be
                    ' reprocessed.
                    If xcpeRealDetalleAutomotorRespuesta Is Nothing Then
                        cpeAutorizar = False
                        iUltimoNumeroError = 3
                        strUltimoMensajeError = "el servidor envió una respuesta vacia, aplicarreproceso"
                        GoTo sinError
                    End If
                    cpeAutorizar = True
                    If Not xcpeRealDetalleAutomotorRespuesta.errores Is Nothing Then
                        cpeRealCargarErrores(xcpeRealDetalleAutomotorRespuesta.errores, 0)
                    End If


                Catch ex As System.InvalidOperationException
                    ' Error 95 reads the fault from captured XML when there is any, and otherwise
                    ' uses the exception message.
                    iUltimoNumeroError = 95
                    cpeAutorizar = False
                    If cpeserv.ultimoxmlrecibido = "" Then
                        strUltimoMensajeError = ex.Message
                    Else
                        strUltimoMensajeError = leerxmlsoaperror(cpeserv.ultimoxmlrecibido)

                    End If
                    If Me.ArchivoXMLRecibido <> "" Then
                        Try
                            File.WriteAllText(Me.ArchivoXMLRecibido, cpeserv.ultimoxmlrecibido)
                        Catch ex2 As Exception
                            strArchivoXMLError = ex2.Message
                        End Try
                    End If

                Catch ex As System.Web.Services.Protocols.SoapHeaderException
                    ' In the real branch only, the exception message is appended after the parsed
                    ' fault text. The test branch below reports the parsed text alone.
                    iUltimoNumeroError = 97
                    cpeAutorizar = False
                    strUltimoMensajeError = leerxmlsoaperror(cpeserv.ultimoxmlrecibido) & ex.Message

                    If Me.ArchivoXMLRecibido <> "" Then
                        Try
                            File.WriteAllText(Me.ArchivoXMLRecibido, cpeserv.ultimoxmlrecibido)
                        Catch ex2 As Exception
                            strArchivoXMLError = ex2.Message
                        End Try
                    End If
                Catch ex As Exception
                    ' Any exception not caught above becomes error 66, and the captured XML is not
                    ' written.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    cpeAutorizar = False
                End Try
                ' Turns off the shared flag again in case the call threw before the reset inside
                ' the Try.
                If ArchivoSOAPEnviado <> "" Then
                    GetRawResponseSoapExtension.intervenido = False
                End If
            End If
        Else
            'ejecutar web services de prueba

            'Creando el objeto wsafip
            'llenado de datos de autenticacion
            xcpeAuth = New WSAFIPFEC.CPETest.Auth
            ' The test branch repeats the real one with the CPETest types,
            ' cpeDireccionServicioTestURL and the CPETEST traffic label.
            Try
                xcpeAuth.cuitRepresentada = cuit
                xcpeAuth.token = cpetoken
                xcpeAuth.sign = cpesign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                cpeAutorizar = False
            End Try

            'continuar si no dio error
            If cpeAutorizar = True Then
                Dim cpeserv As New WSAFIPFEC.CPETest.CpeService
                cpeserv.Url = cpeDireccionServicioTestURL

                'ejecutando la funcion de wsafip
                Try
                    If ProxyUserName = "" Then
                    Else
                        cpeserv.Proxy = proxydatos()
                    End If

                    If ArchivoXMLEnviado <> "" Then

                        Try
                            Dim serializer As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFEC.CPETest.AutorizarAutomotorSolicitud))
                            Dim file As New System.IO.StreamWriter(ArchivoXMLEnviado)
                            serializer.Serialize(file, xcpeAutorizarAutomotorSolicitud)
                            file.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If


                    cpeserv.ultimoxmlrecibido = ""
                    capturarTrafico("", "WSAFIPFEC.CPEtest.CpeService".ToUpper, "autorizarCPEAutomotor".ToUpper, False)

                    If ArchivoSOAPEnviado = "" Then
                    Else
                        GetRawResponseSoapExtension.intervenido = True
                    End If

                    If Me.TimeOut <> 0 Then
                        cpeserv.Timeout = TimeOut
                    End If
                    ' Fills xcpeDetalleAutomotorRespuesta, which the first block after sinError
                    ' serializes with the CPETest type.
                    xcpeDetalleAutomotorRespuesta = cpeserv.autorizarCPEAutomotor(xcpeAuth, xcpeAutorizarAutomotorSolicitud)


                    If Me.ArchivoSOAPEnviado = "" Then
                    Else
                        GetRawResponseSoapExtension.intervenido = False
                    End If

                    capturarTrafico("", "WSAFIPFEC.CPEtest.CpeService".ToUpper, "autorizarCPEAutomotor".ToUpper, True)


                    ' Same empty-response handling as the real branch: error 3, False and a jump
                    ' to sinError.
                    If xcpeDetalleAutomotorRespuesta Is Nothing Then
                        cpeAutorizar = False
                        iUltimoNumeroError = 3
                        strUltimoMensajeError = "el servidor envió una respuesta vacia, aplicar reproceso"
                        GoTo sinError
                    End If
                    cpeAutorizar = True
                    ' A response with errores still returns True; the errors are loaded through
                    ' cpeCargarErrores starting at index 0.
                    If Not xcpeDetalleAutomotorRespuesta.errores Is Nothing Then
                        cpeCargarErrores(xcpeDetalleAutomotorRespuesta.errores, 0)
                    End If


                Catch ex As System.InvalidOperationException
                    iUltimoNumeroError = 95
                    cpeAutorizar = False
                    If cpeserv.ultimoxmlrecibido = "" Then
                        strUltimoMensajeError = ex.Message
                    Else
                        strUltimoMensajeError = leerxmlsoaperror(cpeserv.ultimoxmlrecibido)
                    End If
                    If Me.ArchivoXMLRecibido <> "" Then
                        Try
                            File.WriteAllText(Me.ArchivoXMLRecibido, cpeserv.ultimoxmlrecibido)
                        Catch ex2 As Exception
                            strArchivoXMLError = ex2.Message
                        End Try
                    End If


                Catch ex As System.Web.Services.Protocols.SoapHeaderException
                    iUltimoNumeroError = 97
                    cpeAutorizar = False
                    strUltimoMensajeError = leerxmlsoaperror(cpeserv.ultimoxmlrecibido)
                    If Me.ArchivoXMLRecibido <> "" Then
                        Try
                            File.WriteAllText(Me.ArchivoXMLRecibido, cpeserv.ultimoxmlrecibido)
                        Catch ex2 As Exception
                            strArchivoXMLError = ex2.Message
                        End Try
                    End If
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    cpeAutorizar = False
                End Try
                If ArchivoSOAPEnviado <> "" Then
                    GetRawResponseSoapExtension.intervenido = False
                End If
            End If
        End If
' After any caught exception both response fields are still Nothing. In that case only the raw XML
' dumped in the catch block remains in ArchivoXMLRecibido.
sinError:
        If Me.ArchivoXMLRecibido <> "" And Not xcpeDetalleAutomotorRespuesta Is Nothing Then
            Try
                Dim serializer As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFEC.CPETest.DetalleAutomotorRespuesta))
                Dim file As New System.IO.StreamWriter(Me.ArchivoXMLRecibido)
                serializer.Serialize(file, xcpeDetalleAutomotorRespuesta)
                file.Close()
            Catch ex As Exception
                strArchivoXMLError = ex.Message
            End Try
        End If
        ' At most one of the two automotor responses is set, so only one of these blocks
        ' overwrites the file.
        If Me.ArchivoXMLRecibido <> "" And Not xcpeRealDetalleAutomotorRespuesta Is Nothing Then
            Try
                Dim serializer As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFEC.CPE.DetalleAutomotorRespuesta))
                Dim file As New System.IO.StreamWriter(Me.ArchivoXMLRecibido)
                serializer.Serialize(file, xcpeRealDetalleAutomotorRespuesta)
                file.Close()
            Catch ex As Exception
                strArchivoXMLError = ex.Message
            End Try
        End If

    End Function

#End Region



#End Region

End Class
