' Sends edit requests for active electronic waybills to a CpeService web service: one method edits
' a road-freight (DG automotor) waybill through the CPE2 proxies, and the other edits a rail
' (ferroviaria) waybill through the CPE proxies. Each method picks the test or production proxy
' from Modo and builds an Auth from the object's cuit, token and sign. It then sends a request
' object that the caller must already have stored on the instance, and keeps the reply in an
' instance field. Credential and service failures are caught and become a False return plus
' iUltimoNumeroError and strUltimoMensajeError. When ArchivoXMLEnviado, ArchivoXMLRecibido or
' ArchivoSOAPEnviado hold a path, the request, the reply or the raw fault text are written to
' disk, and a shared SOAP-extension flag is raised only while the call runs.
Imports System.Web
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.XPath
Imports System.Xml.Serialization
Imports System.IO
Imports System.Security.Cryptography
Imports System.Web.Mail
Imports System.Math
Imports System.Threading
Imports Google.GData.Client
Imports Google.GData.Spreadsheets
Imports QRCoder
Imports MySql.Data.MySqlClient

Partial Public Class Factura

#Region "Carta de Porte I-E"
    Friend Function cpe2EditarDG() As Boolean
        ' Clears the last error state and both reply fields up front, so after the call only the
        ' reply of the mode that ran can be non-Nothing, and a caller never reads a result or
        ' error left over from an earlier call.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim blnRta As Boolean = True
        cpe2ErrorItemCantidad = 0
        xcpe2CartaPorteRespuesta = Nothing
        xcpe2RealCartaPorteRespuesta = Nothing

        Dim icuit As Integer = 0

        ' Test mode uses the CPE2TEST proxy types, cpe2DireccionServicioTestURL and
        ' xcpe2EditarActivaDGAutomotorSolicitud. The Else branch repeats the same steps with the
        ' CPE2 types and the Real-prefixed fields.
        If Modo = modoFiscal.Test Then

            Dim cpeAuth As New WSAFIPFEC.CPE2TEST.Auth
            ' CLng raises if cuit is not numeric or does not fit a Long. For example, "20-1234"
            ' fails. That case is reported as error 55, and the service is never contacted.
            Try
                cpeAuth.cuitRepresentada = CLng(Me.cuit)
                cpeAuth.token = Me.cpe2token
                cpeAuth.sign = Me.cpe2sign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                blnRta = False
            End Try
            If blnRta Then
                Dim cpeServicio As New WSAFIPFEC.CPE2TEST.CpeService
                cpeServicio.Url = Me.cpe2DireccionServicioTestURL
                Try
                    ' With no proxy user name the service keeps its default proxy; otherwise
                    ' proxydatos() supplies one.
                    If ProxyUserName = "" Then
                    Else
                        cpeServicio.Proxy = proxydatos()
                    End If
                    ' Writes the outgoing request as XML before sending. A write failure is only
                    ' kept in strArchivoXMLError and does not stop the call.
                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim ser_vm As New XmlSerializer(GetType(WSAFIPFEC.CPE2TEST.EditarActivaDGAutomotorSolicitud))
                            Dim sw_vm As New StreamWriter(ArchivoXMLEnviado)
                            ser_vm.Serialize(sw_vm, xcpe2EditarActivaDGAutomotorSolicitud)
                            sw_vm.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If
                    ' Cleared before the call so the catch blocks can tell whether raw reply text
                    ' was captured for this request, rather than reading text left from an earlier
                    ' one.
                    cpeServicio.ultimoxmlrecibido = ""
                    ' capturarTrafico is called once before the request (False) and once after it
                    ' (True), with the same upper-cased service and method names.
                    capturarTrafico("", "WSAFIPFEC.CPE2test.CpeService".ToUpper, "editarCPEDGAutomotor".ToUpper, False)
                    ' The shared intervenido flag is raised only for the duration of this call,
                    ' and only when a SOAP dump path is set.
                    If ArchivoSOAPEnviado = "" Then
                    Else
                        GetRawResponseSoapExtension.intervenido = True
                    End If
                    ' A TimeOut of 0 leaves the proxy's own timeout in place. Any other value is
                    ' passed through as the web-service timeout in milliseconds.
                    If TimeOut = 0 Then
                    Else
                        cpeServicio.Timeout = TimeOut
                    End If
                    xcpe2CartaPorteRespuesta = cpeServicio.editarCPEDGAutomotor(cpeAuth, xcpe2EditarActivaDGAutomotorSolicitud)
                    If ArchivoSOAPEnviado = "" Then
                    Else
                        GetRawResponseSoapExtension.intervenido = False
                    End If
                    capturarTrafico("", "WSAFIPFEC.CPE2test.CpeService".ToUpper, "editarCPEDGAutomotor".ToUpper, True)
                    ' A Nothing reply returns False with the error number still 0 and no message.
                    ' The jump skips the second flag reset, which was already done above, and the
                    ' check at krn then skips writing.
                    If xcpe2CartaPorteRespuesta Is Nothing Then
                        blnRta = False
                        GoTo krn
                    Else
                        ' True only means a reply arrived. Business errors inside it are loaded by
                        ' cpe2CargarErrores and do not change the return value, so callers must
                        ' check them separately.
                        blnRta = True
                        If xcpe2CartaPorteRespuesta.errores Is Nothing Then
                        Else
                            cpe2CargarErrores(xcpe2CartaPorteRespuesta.errores, 0)
                        End If
                    End If
                Catch exSoap As InvalidOperationException
                    iUltimoNumeroError = 95
                    blnRta = False
                    If cpeServicio.ultimoxmlrecibido = "" Then
                        strUltimoMensajeError = exSoap.Message
                    Else
                        strUltimoMensajeError = leerxmlsoaperror(cpeServicio.ultimoxmlrecibido)
                    End If
                    ' On failure the raw reply text goes to ArchivoXMLRecibido. Because the reply
                    ' field stays Nothing, the block at krn will not overwrite this file.
                    If ArchivoXMLRecibido = "" Then
                    Else
                        Try
                            System.IO.File.WriteAllText(ArchivoXMLRecibido, cpeServicio.ultimoxmlrecibido)
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If
                Catch soapex As SoapHeaderException
                    iUltimoNumeroError = 97
                    blnRta = False
                    strUltimoMensajeError = leerxmlsoaperror(cpeServicio.ultimoxmlrecibido)
                    If ArchivoXMLRecibido = "" Then
                    Else
                        Try
                            System.IO.File.WriteAllText(ArchivoXMLRecibido, cpeServicio.ultimoxmlrecibido)
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    blnRta = False
                End Try
                ' Lowered again here because an exception thrown by the call skips the reset right
                ' after it, which would otherwise leave the shared flag on for later calls.
                If ArchivoSOAPEnviado <> "" Then
                    GetRawResponseSoapExtension.intervenido = False
                End If
' Reached both by falling through and by the GoTo above. The reply is serialized to
' ArchivoXMLRecibido only when one exists, so a successful call leaves the re-serialized object in
' that file.
krn:
                If ArchivoXMLRecibido = "" Or xcpe2CartaPorteRespuesta Is Nothing Then
                Else
                    Try
                        Dim ser_vm As New XmlSerializer(GetType(WSAFIPFEC.CPE2TEST.CartaPorteRespuesta))
                        Dim sw_vm As New StreamWriter(ArchivoXMLRecibido)
                        ser_vm.Serialize(sw_vm, xcpe2CartaPorteRespuesta)
                        sw_vm.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If
        Else '---Modo Real
            ' Production mode runs only if either licence check returns "SI". Otherwise the
            ' message from getLicenciaMal is set and False is returned before any credentials are
            ' built, with iUltimoNumeroError left at 0.
            If getLicenciaInfo(30, 0) = "SI" Or getLicenciaInfo(37, 0) = "SI" Then
            Else
                strUltimoMensajeError = getLicenciaMal()
                Return False
            End If

            ' From here the production branch repeats the test flow with the same error numbers.
            ' It uses cpe2DireccionServicioURL, the Real-prefixed request and reply, and
            ' cpe2RealCargarErrores.
            Dim cpeAuth As New WSAFIPFEC.CPE2.Auth
            Try
                cpeAuth.cuitRepresentada = CLng(Me.cuit)
                cpeAuth.token = Me.cpe2token
                cpeAuth.sign = Me.cpe2sign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                blnRta = False
            End Try
            If blnRta Then
                Dim cpeServicio As New WSAFIPFEC.CPE2.CpeService
                cpeServicio.Url = Me.cpe2DireccionServicioURL
                Try
                    If ProxyUserName = "" Then
                    Else
                        cpeServicio.Proxy = proxydatos()
                    End If
                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim ser_vm As New XmlSerializer(GetType(WSAFIPFEC.CPE2.EditarActivaDGAutomotorSolicitud))
                            Dim sw_vm As New StreamWriter(ArchivoXMLEnviado)
                            ser_vm.Serialize(sw_vm, xcpe2RealEditarActivaDGAutomotorSolicitud)
                            sw_vm.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If
                    cpeServicio.ultimoxmlrecibido = ""
                    ' The service name passed here upper-cases to WSAFIPFEC.CPE2.CPESERVICE,
                    ' versus WSAFIPFEC.CPE2TEST.CPESERVICE in the test branch, so captured traffic
                    ' shows which endpoint was used.
                    capturarTrafico("", "WSAFIPFEC.CPE2.CpeService".ToUpper, "editarCPEDGAutomotor".ToUpper, False)
                    If ArchivoSOAPEnviado = "" Then
                    Else
                        GetRawResponseSoapExtension.intervenido = True
                    End If
                    If TimeOut = 0 Then
                    Else
                        cpeServicio.Timeout = TimeOut
                    End If
                    ' The reply goes to xcpe2RealCartaPorteRespuesta. After a production call,
                    ' xcpe2CartaPorteRespuesta stays Nothing, so callers must read the field that
                    ' matches Modo.
                    xcpe2RealCartaPorteRespuesta = cpeServicio.editarCPEDGAutomotor(cpeAuth, xcpe2RealEditarActivaDGAutomotorSolicitud)
                    If ArchivoSOAPEnviado = "" Then
                    Else
                        GetRawResponseSoapExtension.intervenido = False
                    End If
                    capturarTrafico("", "WSAFIPFEC.CPE2.CpeService".ToUpper, "editarCPEDGAutomotor".ToUpper, True)
                    If xcpe2RealCartaPorteRespuesta Is Nothing Then
                        blnRta = False
                        ' A separate label name is used because VB labels must be unique within a
                        ' method, and krn already exists in the test branch.
                        GoTo krn1
                    Else
                        blnRta = True
                        If xcpe2RealCartaPorteRespuesta.errores Is Nothing Then
                        Else
                            cpe2RealCargarErrores(xcpe2RealCartaPorteRespuesta.errores, 0)
                        End If
                    End If
                Catch exSoap As InvalidOperationException
                    iUltimoNumeroError = 95
                    blnRta = False
                    If cpeServicio.ultimoxmlrecibido = "" Then
                        strUltimoMensajeError = exSoap.Message
                    Else
                        strUltimoMensajeError = leerxmlsoaperror(cpeServicio.ultimoxmlrecibido)
                    End If
                    If ArchivoXMLRecibido = "" Then
                    Else
                        Try
                            System.IO.File.WriteAllText(ArchivoXMLRecibido, cpeServicio.ultimoxmlrecibido)
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If
                Catch soapex As SoapHeaderException
                    iUltimoNumeroError = 97
                    blnRta = False
                    strUltimoMensajeError = leerxmlsoaperror(cpeServicio.ultimoxmlrecibido)
                    If ArchivoXMLRecibido = "" Then
                    Else
                        Try
                            System.IO.File.WriteAllText(ArchivoXMLRecibido, cpeServicio.ultimoxmlrecibido)
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    blnRta = False
                End Try
                ' Same safety reset as in the test branch, covering a call that threw before the
                ' reset after it.
                If ArchivoSOAPEnviado <> "" Then
                    GetRawResponseSoapExtension.intervenido = False
                End If
krn1:
                ' Serializes with the CPE2.CartaPorteRespuesta type, which must match the
                ' production object stored in the field.
                If ArchivoXMLRecibido = "" Or xcpe2RealCartaPorteRespuesta Is Nothing Then
                Else
                    Try
                        Dim ser_vm As New XmlSerializer(GetType(WSAFIPFEC.CPE2.CartaPorteRespuesta))
                        Dim sw_vm As New StreamWriter(ArchivoXMLRecibido)
                        ser_vm.Serialize(sw_vm, xcpe2RealCartaPorteRespuesta)
                        sw_vm.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If
        End If


        ' Reaches here True only when a reply object came back, whatever errores it holds. Every
        ' caught failure leaves it False.
        Return blnRta
    End Function

    ''' <summary>
    ''' Same flow as cpe2EditarDG, but for a rail-freight edit through editarCPEFerroviaria on the
    ''' CPETest and CPE proxies. It uses cpetoken, cpesign, the cpe URLs and the Ferroviaria request
    ''' fields, and stores the reply in xcpeCartaPorteRespuesta or xcpeRealCartaPorteRespuesta.
    ''' Error numbers, file dumps and the flag handling match the road-freight method.
    ''' </summary>
    Friend Function cpeEditarF() As Boolean
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim blnRta As Boolean = True
        ' Resets only the CPE error count and the CPE reply fields. The CPE2 fields used by
        ' cpe2EditarDG keep their values, so the two methods do not clear each other's results.
        cpeErrorItemCantidad = 0
        xcpeCartaPorteRespuesta = Nothing
        xcpeRealCartaPorteRespuesta = Nothing

        Dim icuit As Integer = 0

        If Modo = modoFiscal.Test Then

            ' Credentials come from cpetoken and cpesign, which are separate from the cpe2 pair,
            ' so each service needs its own token and sign set beforehand.
            Dim cpeAuth As New WSAFIPFEC.CPETest.Auth
            Try
                cpeAuth.cuitRepresentada = CLng(Me.cuit)
                cpeAuth.token = Me.cpetoken
                cpeAuth.sign = Me.cpesign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                blnRta = False
            End Try
            If blnRta Then
                Dim cpeServicio As New WSAFIPFEC.CPETest.CpeService
                cpeServicio.Url = Me.cpeDireccionServicioTestURL
                Try
                    If ProxyUserName = "" Then
                    Else
                        cpeServicio.Proxy = proxydatos()
                    End If
                    ' The dump serializes xcpeEditarActivaFerroviariaSolicitud, the same object
                    ' sent below, so the file shows what is passed to the service.
                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim ser_vm As New XmlSerializer(GetType(WSAFIPFEC.CPETest.EditarActivaFerroviariaSolicitud))
                            Dim sw_vm As New StreamWriter(ArchivoXMLEnviado)
                            ser_vm.Serialize(sw_vm, xcpeEditarActivaFerroviariaSolicitud)
                            sw_vm.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If
                    cpeServicio.ultimoxmlrecibido = ""
                    ' Upper-cased, this name becomes WSAFIPFEC.CPETEST.CPESERVICE and the method
                    ' EDITARCPEFERROVIARIA. The production branch passes WSAFIPFEC.CPE.CPESERVICE
                    ' instead.
                    capturarTrafico("", "WSAFIPFEC.CPEtest.CpeService".ToUpper, "editarCPEFerroviaria".ToUpper, False)
                    If ArchivoSOAPEnviado = "" Then
                    Else
                        GetRawResponseSoapExtension.intervenido = True
                    End If
                    If TimeOut = 0 Then
                    Else
                        cpeServicio.Timeout = TimeOut
                    End If
                    xcpeCartaPorteRespuesta = cpeServicio.editarCPEFerroviaria(cpeAuth, xcpeEditarActivaFerroviariaSolicitud)
                    If ArchivoSOAPEnviado = "" Then
                    Else
                        GetRawResponseSoapExtension.intervenido = False
                    End If
                    capturarTrafico("", "WSAFIPFEC.CPEtest.CpeService".ToUpper, "editarCPEFerroviaria".ToUpper, True)
                    ' As in the road-freight method, a Nothing reply returns False without an
                    ' error number. A reply carrying errores returns True after cpeCargarErrores
                    ' loads them.
                    If xcpeCartaPorteRespuesta Is Nothing Then
                        blnRta = False
                        GoTo krn
                    Else
                        blnRta = True
                        If xcpeCartaPorteRespuesta.errores Is Nothing Then
                        Else
                            cpeCargarErrores(xcpeCartaPorteRespuesta.errores, 0)
                        End If
                    End If
                Catch exSoap As InvalidOperationException
                    ' Error 95 uses the raw captured text when there is any, and falls back to the
                    ' exception message when ultimoxmlrecibido is still empty.
                    iUltimoNumeroError = 95
                    blnRta = False
                    If cpeServicio.ultimoxmlrecibido = "" Then
                        strUltimoMensajeError = exSoap.Message
                    Else
                        strUltimoMensajeError = leerxmlsoaperror(cpeServicio.ultimoxmlrecibido)
                    End If
                    If ArchivoXMLRecibido = "" Then
                    Else
                        Try
                            System.IO.File.WriteAllText(ArchivoXMLRecibido, cpeServicio.ultimoxmlrecibido)
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If
                Catch soapex As SoapHeaderException
                    ' Error 97 always parses the captured raw XML. If a path is set, that same
                    ' text is also saved to ArchivoXMLRecibido.
                    iUltimoNumeroError = 97
                    blnRta = False
                    strUltimoMensajeError = leerxmlsoaperror(cpeServicio.ultimoxmlrecibido)
                    If ArchivoXMLRecibido = "" Then
                    Else
                        Try
                            System.IO.File.WriteAllText(ArchivoXMLRecibido, cpeServicio.ultimoxmlrecibido)
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    blnRta = False
                End Try
                ' Guarantees the shared flag is off even when the service call threw before its
                ' own reset.
                If ArchivoSOAPEnviado <> "" Then
                    GetRawResponseSoapExtension.intervenido = False
                End If
' Shared exit for the test branch. It writes the re-serialized reply only if one arrived and a
' path is set, so a raw fault dump written above is kept.
krn:
                If ArchivoXMLRecibido = "" Or xcpeCartaPorteRespuesta Is Nothing Then
                Else
                    Try
                        Dim ser_vm As New XmlSerializer(GetType(WSAFIPFEC.CPETest.CartaPorteRespuesta))
                        Dim sw_vm As New StreamWriter(ArchivoXMLRecibido)
                        ser_vm.Serialize(sw_vm, xcpeCartaPorteRespuesta)
                        sw_vm.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If
        Else '---Modo Real
            ' The production branch here has no licence check and goes straight to building the
            ' CPE Auth. A non-numeric cuit still yields error 55 and no request is sent.
            Dim cpeAuth As New WSAFIPFEC.CPE.Auth
            Try
                cpeAuth.cuitRepresentada = CLng(Me.cuit)
                cpeAuth.token = Me.cpetoken
                cpeAuth.sign = Me.cpesign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                blnRta = False
            End Try
            If blnRta Then
                Dim cpeServicio As New WSAFIPFEC.CPE.CpeService
                cpeServicio.Url = Me.cpeDireccionServicioURL
                Try
                    If ProxyUserName = "" Then
                    Else
                        cpeServicio.Proxy = proxydatos()
                    End If
                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim ser_vm As New XmlSerializer(GetType(WSAFIPFEC.CPE.EditarActivaFerroviariaSolicitud))
                            Dim sw_vm As New StreamWriter(ArchivoXMLEnviado)
                            ser_vm.Serialize(sw_vm, xcpeRealEditarActivaFerroviariaSolicitud)
                            sw_vm.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If
                    cpeServicio.ultimoxmlrecibido = ""
                    ' capturarTrafico receives the production service name, so captured entries
                    ' can be told apart from the test branch.
                    capturarTrafico("", "WSAFIPFEC.CPE.CpeService".ToUpper, "editarCPEFerroviaria".ToUpper, False)
                    If ArchivoSOAPEnviado = "" Then
                    Else
                        GetRawResponseSoapExtension.intervenido = True
                    End If
                    If TimeOut = 0 Then
                    Else
                        cpeServicio.Timeout = TimeOut
                    End If
                    ' The reply goes to xcpeRealCartaPorteRespuesta. xcpeCartaPorteRespuesta was
                    ' reset to Nothing at the start and stays so in production mode.
                    xcpeRealCartaPorteRespuesta = cpeServicio.editarCPEFerroviaria(cpeAuth, xcpeRealEditarActivaFerroviariaSolicitud)
                    If ArchivoSOAPEnviado = "" Then
                    Else
                        GetRawResponseSoapExtension.intervenido = False
                    End If
                    capturarTrafico("", "WSAFIPFEC.CPE.CpeService".ToUpper, "editarCPEFerroviaria".ToUpper, True)
                    If xcpeRealCartaPorteRespuesta Is Nothing Then
                        blnRta = False
                        GoTo krn1
                    Else
                        blnRta = True
                        If xcpeRealCartaPorteRespuesta.errores Is Nothing Then
                        Else
                            ' Production errors are loaded through cpeRealCargarErrores, which
                            ' takes the production proxy's error type rather than the test one.
                            cpeRealCargarErrores(xcpeRealCartaPorteRespuesta.errores, 0)
                        End If
                    End If
                Catch exSoap As InvalidOperationException
                    iUltimoNumeroError = 95
                    blnRta = False
                    If cpeServicio.ultimoxmlrecibido = "" Then
                        strUltimoMensajeError = exSoap.Message
                    Else
                        strUltimoMensajeError = leerxmlsoaperror(cpeServicio.ultimoxmlrecibido)
                    End If
                    If ArchivoXMLRecibido = "" Then
                    Else
                        Try
                            System.IO.File.WriteAllText(ArchivoXMLRecibido, cpeServicio.ultimoxmlrecibido)
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If
                Catch soapex As SoapHeaderException
                    iUltimoNumeroError = 97
                    blnRta = False
                    strUltimoMensajeError = leerxmlsoaperror(cpeServicio.ultimoxmlrecibido)
                    If ArchivoXMLRecibido = "" Then
                    Else
                        Try
                            System.IO.File.WriteAllText(ArchivoXMLRecibido, cpeServicio.ultimoxmlrecibido)
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    blnRta = False
                End Try
                ' Lowered again because an exception from the call skips the reset that follows
                ' it, which would otherwise leave the shared flag on for later calls.
                If ArchivoSOAPEnviado <> "" Then
                    GetRawResponseSoapExtension.intervenido = False
                End If
' Production counterpart of krn. It serializes with the CPE.CartaPorteRespuesta type to match the
' stored object.
krn1:
                If ArchivoXMLRecibido = "" Or xcpeRealCartaPorteRespuesta Is Nothing Then
                Else
                    Try
                        Dim ser_vm As New XmlSerializer(GetType(WSAFIPFEC.CPE.CartaPorteRespuesta))
                        Dim sw_vm As New StreamWriter(ArchivoXMLRecibido)
                        ser_vm.Serialize(sw_vm, xcpeRealCartaPorteRespuesta)
                        sw_vm.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If
        End If


        ' True only when a reply object was received, whatever errores it holds. Callers must
        ' inspect the loaded errors to know whether the edit was accepted.
        Return blnRta
    End Function
#End Region

End Class
