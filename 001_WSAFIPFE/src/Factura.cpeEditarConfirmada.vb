' Sends an edit request for an already confirmed automotor record to a SOAP service and keeps the
' reply on the Factura instance. cpeEditarConfirmada first routes by cpeVersion, either handing
' off or running its own code, and cpe2EditarConfirmada repeats the same flow against the CPE2
' proxies. Each path resets the shared error fields, builds an Auth header from cuit and a
' token/sign pair, optionally sets a proxy and timeout, and optionally writes the request and
' reply to XML files around the editarCPEConfirmadaAutomotor call. The matching solicitud field
' must be filled before calling, and results land in the CartaPorteRespuesta fields,
' strUltimoMensajeError and iUltimoNumeroError.
Imports System.ServiceModel
Imports System.Xml.Serialization
Imports System.IO
Imports System.Threading
Imports System.Security.Cryptography.X509Certificates
Imports WSAFIPFEC
Imports System.Net.Security
Imports System.Security.Cryptography
Imports System.Web.Services.Protocols
Imports System.Xml.Schema
Imports System.Web.Services

Partial Public Class Factura


    ''' <summary>
    ''' Returns True whenever the service answered with a reply object, even if that reply carries
    ''' errores. It returns False on version 21, on a bad Auth header, on a Nothing reply or on any
    ''' exception.
    ''' </summary>
    Public Function cpeEditarConfirmada() As Boolean


        ' Routing happens before any reset: 1 and 20 hand off completely, 21 is refused, and any
        ' other value, for example 0, falls through to the code below. The version 21 exit leaves
        ' iUltimoNumeroError as the previous call left it.
        If cpeVersion = 1 Then
            Return cpeEditarConfirmadaF()
        ElseIf cpeVersion = 20 Then
            Return cpe2EditarConfirmada()
        ElseIf cpeVersion = 21 Then
            strUltimoMensajeError = "No soportado en esta versión del instalador"
            Return False
        End If

        ' The result lives in the function name, starts at True and is only turned False by later
        ' steps, so later blocks test it instead of returning early. Both reply fields are cleared
        ' so a failed call never leaves an earlier reply behind, which the dump at the end relies
        ' on.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        cpeEditarConfirmada = True
        cpeErrorItemCantidad = 0
        xcpeCartaPorteRespuesta = Nothing
        xcpeRealCartaPorteRespuesta = Nothing
        ' Test mode uses the CPETest types, the test URL and
        ' xcpeEditarCPEConfirmadaAutomotorSolicitud. Otherwise the CPE types, the production URL
        ' and the Real request field are used.
        If Modo = modoFiscal.Test Then

            'CARATULA  
            Dim xAuth As New CPETest.Auth

            ' CType to Int64 throws when cuit can't be converted to a number. That case is error
            ' 55, and the service is then not called.
            Try
                xAuth.cuitRepresentada = CType(cuit, Int64)
                xAuth.token = cpetoken
                xAuth.sign = cpesign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                cpeEditarConfirmada = False
            End Try

            If cpeEditarConfirmada = True Then

                'INVOCAR SERVICIO

                Dim xcpeService As New CPETest.CpeService
                xcpeService.Url = cpeDireccionServicioTestURL

                Try
                    ' A proxy is assigned only when ProxyUserName is non-empty; otherwise the
                    ' service object keeps its default connection settings.
                    If ProxyUserName = "" Then
                        'unproxied calls.
                    Else
                        xcpeService.Proxy = proxydatos()
                    End If


                    ' Dumps the outgoing request before the call. A failure here only fills
                    ' strArchivoXMLError and does not stop the request from being sent.
                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim xs1 As New XmlSerializer(GetType(CPETest.EditarCPEConfirmadaAutomotorSolicitud))
                            Dim f1 As New StreamWriter(ArchivoXMLEnviado)
                            xs1.Serialize(f1, xcpeEditarCPEConfirmadaAutomotorSolicitud)
                            f1.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    ' Cleared before the call so the catch blocks can tell whether any raw
                    ' response text arrived during this attempt.
                    xcpeService.ultimoxmlrecibido = ""
                    ' The matching capturarTrafico after the call passes True. If the call throws,
                    ' that second capture is skipped.
                    capturarTrafico("", "WSAFIPFEC.CPEtest.CpeService".ToUpper, "editarCPEConfirmadaAutomotor".ToUpper, False)
                    If ArchivoSOAPEnviado <> "" Then
                        ' intervenido is set through the type name, not the proxy instance, and is
                        ' switched on only around the call when ArchivoSOAPEnviado is set.
                        GetRawResponseSoapExtension.intervenido = True
                    End If
                    ' A TimeOut of 0 leaves the proxy's own default timeout in place.
                    If TimeOut <> 0 Then
                        xcpeService.Timeout = TimeOut
                    End If
                    xcpeCartaPorteRespuesta = xcpeService.editarCPEConfirmadaAutomotor(xAuth, xcpeEditarCPEConfirmadaAutomotorSolicitud)
                    If ArchivoSOAPEnviado <> "" Then
                        GetRawResponseSoapExtension.intervenido = False
                    End If
                    capturarTrafico("", "WSAFIPFEC.CPEtest.CpeService".ToUpper, "editarCPEConfirmadaAutomotor".ToUpper, True)

                    ' A Nothing reply ends with False and an empty strUltimoMensajeError.
                    ' intervenido was already cleared just above, and the received-XML dump below
                    ' is skipped.
                    If xcpeCartaPorteRespuesta Is Nothing Then
                        cpeEditarConfirmada = False
                        Exit Function
                    End If

                    cpeEditarConfirmada = True

                    ' Service-side errores are only loaded through cpeCargarErrores, and the
                    ' function still returns True. Callers must therefore inspect the loaded
                    ' items; cpeErrorItemCantidad was reset to 0 at the start.
                    If Not xcpeCartaPorteRespuesta.errores Is Nothing Then
                        cpeCargarErrores(xcpeCartaPorteRespuesta.errores, 0)
                    End If

                Catch exXml As InvalidOperationException
                    ' An InvalidOperationException, such as XmlSerializer raises when a reply
                    ' can't be read, is error 95. If raw XML arrived, leerxmlsoaperror takes the
                    ' message from it instead of the generic exception text, and the raw text is
                    ' saved to ArchivoXMLRecibido.
                    iUltimoNumeroError = 95
                    cpeEditarConfirmada = False

                    If xcpeService.ultimoxmlrecibido = "" Then
                        strUltimoMensajeError = exXml.Message
                    Else
                        strUltimoMensajeError = leerxmlsoaperror(xcpeService.ultimoxmlrecibido)
                    End If
                    If ArchivoXMLRecibido <> "" Then
                        Try
                            File.WriteAllText(ArchivoXMLRecibido, xcpeService.ultimoxmlrecibido)
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                Catch exSheader As SoapHeaderException
                    ' A SOAP header fault is error 97. Its message is always parsed from
                    ' ultimoxmlrecibido, even when that text is empty.
                    iUltimoNumeroError = 97
                    cpeEditarConfirmada = False
                    strUltimoMensajeError = leerxmlsoaperror(xcpeService.ultimoxmlrecibido)
                    If ArchivoXMLRecibido <> "" Then
                        Try
                            File.WriteAllText(ArchivoXMLRecibido, xcpeService.ultimoxmlrecibido)
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                Catch ex As Exception
                    ' Any other failure, such as a network error or timeout, is error 66 and keeps
                    ' the exception's own message.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    cpeEditarConfirmada = False
                End Try
                ' Repeats the reset because an exception from the call skips the reset inside the
                ' Try. Without it, intervenido would stay on for later calls.
                If ArchivoSOAPEnviado <> "" Then
                    GetRawResponseSoapExtension.intervenido = False
                End If


                ' Runs only when a reply object exists, which after an exception is never the case
                ' because the field was cleared at the start. On success it overwrites
                ' ArchivoXMLRecibido with the serialized reply.
                If ArchivoXMLRecibido <> "" And xcpeCartaPorteRespuesta Is Nothing = False Then
                    Try
                        Dim xs1 As New XmlSerializer(GetType(CPETest.CartaPorteRespuesta))
                        Dim f1 As New StreamWriter(ArchivoXMLRecibido)
                        xs1.Serialize(f1, xcpeCartaPorteRespuesta)
                        f1.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If
        Else
            'CARATULA  
            Dim xAuth As New CPE.Auth

            Try
                ' This is the same conversion as in test mode; an unconvertible cuit gives error
                ' 55 and skips the call.
                xAuth.cuitRepresentada = CType(cuit, Int64)
                xAuth.token = cpetoken
                xAuth.sign = cpesign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                cpeEditarConfirmada = False
            End Try

            If cpeEditarConfirmada = True Then

                'INVOCAR SERVICIO

                Dim xcpeService As New CPE.CpeService
                ' Production mode posts to cpeDireccionServicioURL, set on each new proxy, so a
                ' changed URL applies on the next call.
                xcpeService.Url = cpeDireccionServicioURL

                Try
                    If ProxyUserName = "" Then
                        'unproxied calls.
                    Else
                        xcpeService.Proxy = proxydatos()
                    End If


                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim xs12 As New XmlSerializer(GetType(CPE.EditarCPEConfirmadaAutomotorSolicitud))
                            Dim f12 As New StreamWriter(ArchivoXMLEnviado)
                            ' Serializes the Real request, the same object sent below, so the file
                            ' matches what production mode actually transmits.
                            xs12.Serialize(f12, xcpeRealEditarCPEConfirmadaAutomotorSolicitud)
                            f12.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    xcpeService.ultimoxmlrecibido = ""
                    ' Capture names differ from test mode only in the proxy part, so captured
                    ' traffic can be told apart per mode.
                    capturarTrafico("", "WSAFIPFEC.CPE.CpeService".ToUpper, "editarCPEConfirmadaAutomotor".ToUpper, False)
                    If ArchivoSOAPEnviado <> "" Then
                        GetRawResponseSoapExtension.intervenido = True
                    End If
                    If TimeOut <> 0 Then
                        xcpeService.Timeout = TimeOut
                    End If
                    ' The reply goes to xcpeRealCartaPorteRespuesta, while xcpeCartaPorteRespuesta
                    ' stays Nothing in production mode. Callers must read the field that matches
                    ' Modo.
                    xcpeRealCartaPorteRespuesta = xcpeService.editarCPEConfirmadaAutomotor(xAuth, xcpeRealEditarCPEConfirmadaAutomotorSolicitud)
                    If ArchivoSOAPEnviado <> "" Then
                        GetRawResponseSoapExtension.intervenido = False
                    End If
                    capturarTrafico("", "WSAFIPFEC.CPE.CpeService".ToUpper, "editarCPEConfirmadaAutomotor".ToUpper, True)

                    If xcpeRealCartaPorteRespuesta Is Nothing Then
                        cpeEditarConfirmada = False
                        Exit Function
                    End If

                    cpeEditarConfirmada = True

                    If Not xcpeRealCartaPorteRespuesta.errores Is Nothing Then
                        ' Production errores go to cpeRealCargarErrores instead of
                        ' cpeCargarErrores, because the reply here is of the CPE type.
                        cpeRealCargarErrores(xcpeRealCartaPorteRespuesta.errores, 0)
                    End If

                Catch exXml As InvalidOperationException
                    ' Deserialization failures are handled as in test mode: error 95, with the
                    ' message taken from the raw reply when one was captured.
                    iUltimoNumeroError = 95
                    cpeEditarConfirmada = False

                    If xcpeService.ultimoxmlrecibido = "" Then
                        strUltimoMensajeError = exXml.Message
                    Else
                        strUltimoMensajeError = leerxmlsoaperror(xcpeService.ultimoxmlrecibido)
                    End If
                    If ArchivoXMLRecibido <> "" Then
                        Try
                            File.WriteAllText(ArchivoXMLRecibido, xcpeService.ultimoxmlrecibido)
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                Catch exSheader As SoapHeaderException
                    ' Header faults give error 97 here too, with the message parsed from whatever
                    ' raw text was captured.
                    iUltimoNumeroError = 97
                    cpeEditarConfirmada = False
                    strUltimoMensajeError = leerxmlsoaperror(xcpeService.ultimoxmlrecibido)
                    If ArchivoXMLRecibido <> "" Then
                        Try
                            File.WriteAllText(ArchivoXMLRecibido, xcpeService.ultimoxmlrecibido)
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    cpeEditarConfirmada = False
                End Try
                ' Clears intervenido again for the path where the call threw before the reset
                ' inside the Try.
                If ArchivoSOAPEnviado <> "" Then
                    GetRawResponseSoapExtension.intervenido = False
                End If


                ' Writes the serialized production reply only after a successful call, replacing
                ' any raw text written by a catch block earlier.
                If ArchivoXMLRecibido <> "" And xcpeRealCartaPorteRespuesta Is Nothing = False Then
                    Try
                        Dim xs12 As New XmlSerializer(GetType(CPE.CartaPorteRespuesta))
                        Dim f12 As New StreamWriter(ArchivoXMLRecibido)
                        xs12.Serialize(f12, xcpeRealCartaPorteRespuesta)
                        f12.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If
        End If

    End Function

    ''' <summary>
    ''' Follows the same flow as cpeEditarConfirmada but uses the CPE2TEST and CPE2 proxies,
    ''' cpe2token, cpe2sign, the cpe2 URLs and the xcpe2 request and reply fields. Only production
    ''' mode checks licence flags first. It does not look at cpeVersion itself.
    ''' </summary>
    Friend Function cpe2EditarConfirmada() As Boolean


        ' The cpe2 reply fields and cpe2ErrorItemCantidad are reset here, but the shared error
        ' message and number are the same ones used by cpeEditarConfirmada.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        cpe2EditarConfirmada = True
        cpe2ErrorItemCantidad = 0
        xcpe2CartaPorteRespuesta = Nothing
        xcpe2RealCartaPorteRespuesta = Nothing
        ' Test mode uses CPE2TEST types, cpe2DireccionServicioTestURL and
        ' xcpe2EditarcpeConfirmadaAutomotorSolicitud, and skips the licence check applied in
        ' production.
        If Modo = modoFiscal.Test Then

            'CARATULA  
            Dim xAuth As New CPE2TEST.Auth

            Try
                ' An unconvertible cuit is error 55, and the service call below is then skipped.
                xAuth.cuitRepresentada = CType(cuit, Int64)
                xAuth.token = cpe2token
                xAuth.sign = cpe2sign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                cpe2EditarConfirmada = False
            End Try

            If cpe2EditarConfirmada = True Then

                'INVOCAR SERVICIO

                Dim xcpe2Service As New CPE2TEST.CpeService
                xcpe2Service.Url = cpe2DireccionServicioTestURL

                Try
                    If ProxyUserName = "" Then
                        'unproxied calls.
                    Else
                        ' The proxy comes from proxydatos only when ProxyUserName is set.
                        xcpe2Service.Proxy = proxydatos()
                    End If


                    ' A failed request dump is recorded in strArchivoXMLError, and the call still
                    ' goes ahead.
                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim xs1 As New XmlSerializer(GetType(CPE2TEST.EditarCPEConfirmadaAutomotorSolicitud))
                            Dim f1 As New StreamWriter(ArchivoXMLEnviado)
                            xs1.Serialize(f1, xcpe2EditarcpeConfirmadaAutomotorSolicitud)
                            f1.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    ' Cleared so the catch blocks know whether this attempt received any raw XML.
                    xcpe2Service.ultimoxmlrecibido = ""
                    capturarTrafico("", "WSAFIPFEC.CPE2test.CpeService".ToUpper, "editarCPEConfirmadaAutomotor".ToUpper, False)
                    If ArchivoSOAPEnviado <> "" Then
                        ' intervenido is switched on only for the duration of the call.
                        GetRawResponseSoapExtension.intervenido = True
                    End If
                    If TimeOut <> 0 Then
                        xcpe2Service.Timeout = TimeOut
                    End If
                    ' A TimeOut of 0 leaves the default set just above unchanged; the reply goes
                    ' to xcpe2CartaPorteRespuesta.
                    xcpe2CartaPorteRespuesta = xcpe2Service.editarCPEConfirmadaAutomotor(xAuth, xcpe2EditarcpeConfirmadaAutomotorSolicitud)
                    If ArchivoSOAPEnviado <> "" Then
                        GetRawResponseSoapExtension.intervenido = False
                    End If
                    capturarTrafico("", "WSAFIPFEC.CPE2test.CpeService".ToUpper, "editarCPEConfirmadaAutomotor".ToUpper, True)

                    ' A Nothing reply returns False with no message and skips the reply dump.
                    If xcpe2CartaPorteRespuesta Is Nothing Then
                        cpe2EditarConfirmada = False
                        Exit Function
                    End If

                    cpe2EditarConfirmada = True

                    ' Returned errores are loaded via cpe2CargarErrores while the result stays
                    ' True.
                    If Not xcpe2CartaPorteRespuesta.errores Is Nothing Then
                        cpe2CargarErrores(xcpe2CartaPorteRespuesta.errores, 0)
                    End If

                Catch exXml As InvalidOperationException
                    ' This is error 95; a captured SOAP reply supplies the message, and the raw
                    ' text is saved when ArchivoXMLRecibido is set.
                    iUltimoNumeroError = 95
                    cpe2EditarConfirmada = False

                    If xcpe2Service.ultimoxmlrecibido = "" Then
                        strUltimoMensajeError = exXml.Message
                    Else
                        strUltimoMensajeError = leerxmlsoaperror(xcpe2Service.ultimoxmlrecibido)
                    End If
                    If ArchivoXMLRecibido <> "" Then
                        Try
                            File.WriteAllText(ArchivoXMLRecibido, xcpe2Service.ultimoxmlrecibido)
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                Catch exSheader As SoapHeaderException
                    ' This is error 97, with the message always parsed from the captured raw text.
                    iUltimoNumeroError = 97
                    cpe2EditarConfirmada = False
                    strUltimoMensajeError = leerxmlsoaperror(xcpe2Service.ultimoxmlrecibido)
                    If ArchivoXMLRecibido <> "" Then
                        Try
                            File.WriteAllText(ArchivoXMLRecibido, xcpe2Service.ultimoxmlrecibido)
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                Catch ex As Exception
                    ' Any other exception is error 66.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    cpe2EditarConfirmada = False
                End Try
                ' This reset covers the exception path, where the reset inside the Try was
                ' skipped.
                If ArchivoSOAPEnviado <> "" Then
                    GetRawResponseSoapExtension.intervenido = False
                End If


                ' The reply is serialized only after a successful call, because the field was
                ' cleared at the start.
                If ArchivoXMLRecibido <> "" And xcpe2CartaPorteRespuesta Is Nothing = False Then
                    Try
                        Dim xs1 As New XmlSerializer(GetType(CPE2TEST.CartaPorteRespuesta))
                        Dim f1 As New StreamWriter(ArchivoXMLRecibido)
                        xs1.Serialize(f1, xcpe2CartaPorteRespuesta)
                        f1.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If
        Else
            ' Production proceeds only when getLicenciaInfo returns exactly "SI" for either of the
            ' two queried entries. Otherwise strUltimoMensajeError takes getLicenciaMal's text,
            ' iUltimoNumeroError stays 0, and no request is sent.
            If getLicenciaInfo(30, 0) = "SI" Or getLicenciaInfo(35, 0) = "SI" Then
            Else
                strUltimoMensajeError = getLicenciaMal()
                cpe2EditarConfirmada = False
                Exit Function
            End If
            'CARATULA  
            Dim xAuth As New CPE2.Auth

            Try
                ' This conversion works as in test mode, with failures recorded as error 55.
                xAuth.cuitRepresentada = CType(cuit, Int64)
                xAuth.token = cpe2token
                xAuth.sign = cpe2sign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                cpe2EditarConfirmada = False
            End Try

            If cpe2EditarConfirmada = True Then

                'INVOCAR SERVICIO

                Dim xcpe2Service As New CPE2.CpeService
                ' Production mode posts to cpe2DireccionServicioURL.
                xcpe2Service.Url = cpe2DireccionServicioURL

                Try
                    If ProxyUserName = "" Then
                        'unproxied calls.
                    Else
                        xcpe2Service.Proxy = proxydatos()
                    End If


                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim xs1 As New XmlSerializer(GetType(CPE2.EditarCPEConfirmadaAutomotorSolicitud))
                            Dim f1 As New StreamWriter(ArchivoXMLEnviado)
                            ' Dumps the Real request, which is the object actually sent in
                            ' production mode.
                            xs1.Serialize(f1, xcpe2RealEditarcpeConfirmadaAutomotorSolicitud)
                            f1.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    xcpe2Service.ultimoxmlrecibido = ""
                    capturarTrafico("", "WSAFIPFEC.CPE2.CpeService".ToUpper, "editarCPEConfirmadaAutomotor".ToUpper, False)
                    If ArchivoSOAPEnviado <> "" Then
                        GetRawResponseSoapExtension.intervenido = True
                    End If
                    If TimeOut <> 0 Then
                        xcpe2Service.Timeout = TimeOut
                    End If
                    ' The reply goes to xcpe2RealCartaPorteRespuesta, while
                    ' xcpe2CartaPorteRespuesta stays Nothing in this mode.
                    xcpe2RealCartaPorteRespuesta = xcpe2Service.editarCPEConfirmadaAutomotor(xAuth, xcpe2RealEditarcpeConfirmadaAutomotorSolicitud)
                    If ArchivoSOAPEnviado <> "" Then
                        GetRawResponseSoapExtension.intervenido = False
                    End If
                    capturarTrafico("", "WSAFIPFEC.CPE2.CpeService".ToUpper, "editarCPEConfirmadaAutomotor".ToUpper, True)

                    If xcpe2RealCartaPorteRespuesta Is Nothing Then
                        cpe2EditarConfirmada = False
                        Exit Function
                    End If

                    cpe2EditarConfirmada = True

                    If Not xcpe2RealCartaPorteRespuesta.errores Is Nothing Then
                        ' Errores of the CPE2 type go to cpe2RealCargarErrores; the result stays
                        ' True.
                        cpe2RealCargarErrores(xcpe2RealCartaPorteRespuesta.errores, 0)
                    End If

                Catch exXml As InvalidOperationException
                    ' Deserialization failures are error 95 and prefer the SOAP message parsed
                    ' from the raw reply.
                    iUltimoNumeroError = 95
                    cpe2EditarConfirmada = False

                    If xcpe2Service.ultimoxmlrecibido = "" Then
                        strUltimoMensajeError = exXml.Message
                    Else
                        strUltimoMensajeError = leerxmlsoaperror(xcpe2Service.ultimoxmlrecibido)
                    End If
                    If ArchivoXMLRecibido <> "" Then
                        Try
                            File.WriteAllText(ArchivoXMLRecibido, xcpe2Service.ultimoxmlrecibido)
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                Catch exSheader As SoapHeaderException
                    ' Header faults are error 97, parsed from the captured raw text.
                    iUltimoNumeroError = 97
                    cpe2EditarConfirmada = False
                    strUltimoMensajeError = leerxmlsoaperror(xcpe2Service.ultimoxmlrecibido)
                    If ArchivoXMLRecibido <> "" Then
                        Try
                            File.WriteAllText(ArchivoXMLRecibido, xcpe2Service.ultimoxmlrecibido)
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                Catch ex As Exception
                    ' Any other exception is error 66 and keeps its own message.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    cpe2EditarConfirmada = False
                End Try
                ' This reset is needed when the call threw, so intervenido is not left on.
                If ArchivoSOAPEnviado <> "" Then
                    GetRawResponseSoapExtension.intervenido = False
                End If


                ' Serializes the production reply over ArchivoXMLRecibido only when the call
                ' returned one.
                If ArchivoXMLRecibido <> "" And xcpe2RealCartaPorteRespuesta Is Nothing = False Then
                    Try
                        Dim xs1 As New XmlSerializer(GetType(CPE2.CartaPorteRespuesta))
                        Dim f1 As New StreamWriter(ArchivoXMLRecibido)
                        xs1.Serialize(f1, xcpe2RealCartaPorteRespuesta)
                        f1.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If
        End If

    End Function
End Class
