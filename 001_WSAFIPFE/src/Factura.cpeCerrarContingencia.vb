' Sends a close-contingency request to one of two web-service families and records the outcome on
' the shared Factura state. Each public function picks test or production proxy classes by Modo,
' builds an Auth object from cuit and the stored token and sign, and calls cerrarContingenciaCPE
' with a request object prepared elsewhere in the class. The reply is kept in a field that matches
' the mode. Errors land in iUltimoNumeroError and strUltimoMensajeError: 99 for an unsupported
' cpeVersion, 55 when the Auth cannot be built, and 66 when the call throws. When the optional
' file paths are set, the request and reply are also written as XML, and the SOAP capture flag is
' raised only around the call.
Option Strict Off
Option Explicit On

Imports System
Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Cryptography
Imports System.IO
Imports System.Xml.XPath
Imports System.Xml.Serialization
Imports System.Runtime.Serialization.Formatters.Binary


Imports System.Web
Imports System.Threading

Imports QRCoder
Imports Google.GData.Spreadsheets
Imports Google.GData.Client
Imports Google.GData.Extensions

Partial Public Class Factura


    'llamada al metodo cerrarContingenciaCPE
    Public Function cpeCerrarContingencia() As Boolean
        'validar version invocada
        If cpeVersion = 0 Or cpeVersion = 20 Or cpeVersion = 21 Then
            ' cpeVersion 0, 20 and 21 are refused before any state is cleared, so a rejected call
            ' leaves the previous reply fields and error count untouched. Example: cpeVersion = 20
            ' returns False with number 99 and never reaches the service.
            iUltimoNumeroError = 99
            strUltimoMensajeError = "Método no corresponde al servicio automotor"
            Return False
        End If

        ' From here on the error state and both reply fields are reset, so after a failed call the
        ' caller sees Nothing in the reply instead of a reply left over from an earlier call.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim resultado As Boolean = True
        cpeErrorItemCantidad = 0
        xcpeRealCartaPorteRespuesta = Nothing
        xcpeCartaPorteRespuesta = Nothing

        Dim cantidadreqs As Integer = 0

        ' Test mode uses the CPETest proxy types and the non-Real request and reply fields, while
        ' the Else branch uses the CPE types and the Real fields, so the caller must fill the
        ' request field that matches Modo.
        If Modo = modoFiscal.Test Then

            Dim objAuth As New WSAFIPFEC.CPETest.Auth
            Try
                ' CLng throws when cuit is not a numeric string that fits a Long, which sets
                ' number 55 and skips the service call entirely.
                objAuth.cuitRepresentada = CLng(cuit)
                objAuth.token = cpetoken
                objAuth.sign = cpesign
            Catch myError As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = myError.Message
                resultado = False
            End Try

            If resultado Then
                Try
                    Dim objCPE As New WSAFIPFEC.CPETest.CpeService

                    objCPE.Url = cpeDireccionServicioTestURL
                    ' A proxy is attached only when ProxyUserName is non-empty; otherwise the
                    ' proxy class keeps its default network settings.
                    If ProxyUserName = "" Then
                    Else
                        objCPE.Proxy = proxydatos()

                    End If
                    ' The request is written before the call, so the file exists even if the call
                    ' then fails. A write error only fills strArchivoXMLError and does not change
                    ' resultado.
                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim serializer As New XmlSerializer( _
                                GetType(WSAFIPFEC.CPETest.CerrarContingenciaFerroviariaSolicitud))
                            Dim writer As New StreamWriter(ArchivoXMLEnviado)
                            serializer.Serialize(writer, _
                                xcpeCerrarContingenciaFerroviariaSolicitud)
                            writer.Close()
                        Catch myError As Exception
                            strArchivoXMLError = myError.Message
                        End Try
                    End If

                    objCPE.ultimoxmlrecibido = ""


                    ' capturarTrafico brackets the call: it is called with False before the
                    ' request and True after it, with the same upper-cased service and method
                    ' names, so the two calls must stay paired.
                    capturarTrafico("", "WSAFIPFEC.CPEtest.CpeService".ToUpper, "cerrarContingenciaCPE".ToUpper, False)
                    If ArchivoSOAPEnviado = "" Then
                    Else
                        ' The shared intervenido flag is set only for the duration of the call,
                        ' and only when a SOAP capture file is requested.
                        GetRawResponseSoapExtension.intervenido = True
                    End If

                    ' asignar timeout
                    If TimeOut = 0 Then
                    Else
                        ' A TimeOut of 0 leaves the proxy's default timeout in place; any other
                        ' value is passed straight to the proxy.
                        objCPE.Timeout = TimeOut
                    End If

                    xcpeCartaPorteRespuesta = objCPE.cerrarContingenciaCPE(objAuth, xcpeCerrarContingenciaFerroviariaSolicitud)
                    If ArchivoSOAPEnviado = "" Then
                    Else
                        GetRawResponseSoapExtension.intervenido = False
                    End If
                    capturarTrafico("", "WSAFIPFEC.CPEtest.CpeService".ToUpper, "cerrarContingenciaCPE".ToUpper, True)

                    ' A Nothing reply counts as failure, but a reply carrying errores still
                    ' returns True. Those errors are visible only through what cpeCargarErrores
                    ' records, so callers must check them as well as the return value.
                    If xcpeCartaPorteRespuesta Is Nothing Then
                        resultado = False
                    Else
                        resultado = True
                        If xcpeCartaPorteRespuesta.errores Is Nothing Then
                        Else
                            cpeCargarErrores(xcpeCartaPorteRespuesta.errores, 0)
                        End If
                    End If


                Catch myError As Exception
                    ' When the call throws, the reply field stays Nothing, number 66 is set, and
                    ' the second capturarTrafico call is skipped.
                    strUltimoMensajeError = myError.Message
                    iUltimoNumeroError = 66
                    resultado = False
                End Try
                ' This repeats the reset after the Try so that an exception thrown by the call
                ' does not leave intervenido set to True for later calls.
                If ArchivoSOAPEnviado <> "" Then
                    GetRawResponseSoapExtension.intervenido = False
                End If

                ' The reply is written whenever a path is set, including after a failed call, in
                ' which case the value serialized is the Nothing assigned at the start.
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim serializer As New XmlSerializer( _
                            GetType(WSAFIPFEC.CPETest.CartaPorteRespuesta))
                        Dim writer As New StreamWriter(ArchivoXMLRecibido)
                        serializer.Serialize(writer, _
                            xcpeCartaPorteRespuesta)
                        writer.Close()
                    Catch myError As Exception
                        strArchivoXMLError = myError.Message
                    End Try
                End If
            End If
        Else

            ' Production requires at least one of licence entries 30, 35, 36, 37, 38 or 39 to read
            ' "SI". Because Or does not short-circuit, every getLicenciaInfo call is made even
            ' after a match.
            If getLicenciaInfo(30, 0) = "SI" Or getLicenciaInfo(35, 0) = "SI" Or getLicenciaInfo(36, 0) = "SI" Or getLicenciaInfo(37, 0) = "SI" Or getLicenciaInfo(38, 0) = "SI" Or getLicenciaInfo(39, 0) = "SI" Then

            Else
                ' Only the message is set here, so iUltimoNumeroError keeps the 0 assigned above.
                strUltimoMensajeError = getLicenciaMal()
                Return False
            End If


            ' This is the same sequence as the test branch, but with the CPE proxy types,
            ' cpeDireccionServicioURL and the Real request and reply fields.
            Dim objAuth As New WSAFIPFEC.CPE.Auth
            Try
                objAuth.cuitRepresentada = CLng(cuit)
                objAuth.token = cpetoken
                objAuth.sign = cpesign
            Catch myError As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = myError.Message
                resultado = False
            End Try

            If resultado Then
                Try
                    Dim objCPE As New WSAFIPFEC.CPE.CpeService

                    objCPE.Url = cpeDireccionServicioURL
                    If ProxyUserName = "" Then
                    Else
                        objCPE.Proxy = proxydatos()

                    End If
                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim serializer As New XmlSerializer( _
                                GetType(WSAFIPFEC.CPE.CerrarContingenciaFerroviariaSolicitud))

                            Dim writer As New StreamWriter(ArchivoXMLEnviado)
                            serializer.Serialize(writer, _
                                xcpeRealCerrarContingenciaFerroviariaSolicitud)
                            writer.Close()
                        Catch myError As Exception
                            strArchivoXMLError = myError.Message
                        End Try
                    End If

                    objCPE.ultimoxmlrecibido = ""


                    capturarTrafico("", "WSAFIPFEC.CPE.CpeService".ToUpper, "cerrarContingenciaCPE".ToUpper, False)
                    If ArchivoSOAPEnviado = "" Then
                    Else
                        GetRawResponseSoapExtension.intervenido = True
                    End If
                    ' asignar timeout
                    If TimeOut = 0 Then
                    Else
                        objCPE.Timeout = TimeOut
                    End If

                    ' The reply goes into xcpeRealCartaPorteRespuesta, leaving
                    ' xcpeCartaPorteRespuesta as the Nothing set at the start.
                    xcpeRealCartaPorteRespuesta = objCPE.cerrarContingenciaCPE(objAuth, xcpeRealCerrarContingenciaFerroviariaSolicitud)
                    If ArchivoSOAPEnviado = "" Then
                    Else
                        GetRawResponseSoapExtension.intervenido = False

                    End If
                    capturarTrafico("", "WSAFIPFEC.CPE.CpeService".ToUpper, "cerrarContingenciaCPE".ToUpper, True)

                    If xcpeRealCartaPorteRespuesta Is Nothing Then
                        resultado = False
                    Else
                        resultado = True
                        If xcpeRealCartaPorteRespuesta.errores Is Nothing Then
                        Else
                            ' Production errores go through cpeRealCargarErrores, which receives
                            ' the CPE reply's errores instead of the CPETest ones; 0 is passed as
                            ' the second argument, as in the test branch.
                            cpeRealCargarErrores(xcpeRealCartaPorteRespuesta.errores, 0)
                        End If
                    End If


                Catch myError As Exception
                    strUltimoMensajeError = myError.Message
                    iUltimoNumeroError = 66
                    resultado = False
                End Try
                If ArchivoSOAPEnviado <> "" Then
                    GetRawResponseSoapExtension.intervenido = False
                End If


                ' As in the test branch, this file is written even when the call failed or the
                ' reply was Nothing.
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim serializer As New XmlSerializer( _
                            GetType(WSAFIPFEC.CPE.CartaPorteRespuesta))

                        Dim writer As New StreamWriter(ArchivoXMLRecibido)
                        serializer.Serialize(writer, _
                            xcpeRealCartaPorteRespuesta)
                        writer.Close()
                    Catch myError As Exception
                        strArchivoXMLError = myError.Message
                    End Try
                End If
            End If
        End If
        ' Returns True only when the Auth was built and the service answered with a non-Nothing
        ' reply. A failure writing either XML file never changes it.
        Return resultado
    End Function

    'llamada al metodo cerrarContingenciaCPE del servicio CPE2
    Public Function cpeCerrarEmisionContingencia() As Boolean
        'validar version invocada
        If cpeVersion = 0 Or cpeVersion = 1 Or cpeVersion = 20 Or cpeVersion = 21 Then
            ' Two separate checks both use number 99. The first refuses 0, 1, 20 and 21, and the
            ' second refuses 210, 220 and 240 with a different message. Example: cpeVersion = 1 is
            ' accepted by cpeCerrarContingencia but refused here, and cpeVersion = 220 passes the
            ' first check but fails the second.
            iUltimoNumeroError = 99
            strUltimoMensajeError = "Método no corresponde al servicio CPE"
            Return False
        End If


        If cpeVersion = 210 Or cpeVersion = 220 Or cpeVersion = 240 Then
            iUltimoNumeroError = 99
            strUltimoMensajeError = "Método no soportado el instalador"
            Return False
        End If

        ' Only the cpe2 error count and the cpe2 reply fields are reset; the cpe fields used by
        ' cpeCerrarContingencia keep whatever they held.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim resultado As Boolean = True
        cpe2ErrorItemCantidad = 0

        xcpe2RealCartaPorteRespuesta = Nothing
        xcpe2CartaPorteRespuesta = Nothing

        Dim cantidadreqs As Integer = 0

        ' The flow matches cpeCerrarContingencia, but uses the CPE2TEST or CPE2 types, cpe2token
        ' and cpe2sign, the cpe2 URLs and the xcpe2 request and reply fields.
        If Modo = modoFiscal.Test Then

            Dim objAuth As New WSAFIPFEC.CPE2TEST.Auth
            Try
                ' A non-numeric or out-of-range cuit makes CLng throw here, giving number 55 and
                ' no service call.
                objAuth.cuitRepresentada = CLng(cuit)
                objAuth.token = cpe2token
                objAuth.sign = cpe2sign
            Catch myError As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = myError.Message
                resultado = False
            End Try

            If resultado Then
                Try
                    Dim objCPE2 As New WSAFIPFEC.CPE2TEST.CpeService

                    objCPE2.Url = cpe2DireccionServicioTestURL
                    If ProxyUserName = "" Then
                    Else
                        objCPE2.Proxy = proxydatos()

                    End If
                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim serializer As New XmlSerializer( _
                                GetType(WSAFIPFEC.CPE2TEST.CerrarContingenciaFerroviariaSolicitud))
                            Dim writer As New StreamWriter(ArchivoXMLEnviado)
                            serializer.Serialize(writer, _
                                xcpe2CerrarContingenciaFerroviariaSolicitud)
                            writer.Close()
                        Catch myError As Exception
                            strArchivoXMLError = myError.Message
                        End Try
                    End If

                    objCPE2.ultimoxmlrecibido = ""


                    ' ToUpper turns the mixed-case name into "WSAFIPFEC.CPE2TEST.CPESERVICE", so
                    ' the pair of capturarTrafico calls sees the same name as the proxy namespace
                    ' regardless of how it is typed here.
                    capturarTrafico("", "WSAFIPFEC.cpe2test.CpeService".ToUpper, "cerrarContingenciaCPE".ToUpper, False)
                    If ArchivoSOAPEnviado = "" Then
                    Else
                        GetRawResponseSoapExtension.intervenido = True

                    End If
                    ' asignar timeout
                    If TimeOut = 0 Then
                    Else
                        objCPE2.Timeout = TimeOut
                    End If

                    ' The proxy method is still cerrarContingenciaCPE; only the proxy class and
                    ' the request field differ from the first function.
                    xcpe2CartaPorteRespuesta = objCPE2.cerrarContingenciaCPE(objAuth, xcpe2CerrarContingenciaFerroviariaSolicitud)
                    If ArchivoSOAPEnviado = "" Then
                    Else
                        GetRawResponseSoapExtension.intervenido = False
                    End If
                    capturarTrafico("", "WSAFIPFEC.cpe2test.CpeService".ToUpper, "cerrarContingenciaCPE".ToUpper, True)

                    ' A Nothing reply is failure, while a reply with errores stays True and hands
                    ' them to cpe2CargarErrores.
                    If xcpe2CartaPorteRespuesta Is Nothing Then
                        resultado = False
                    Else
                        resultado = True
                        If xcpe2CartaPorteRespuesta.errores Is Nothing Then
                        Else
                            cpe2CargarErrores(xcpe2CartaPorteRespuesta.errores, 0)
                        End If
                    End If


                Catch myError As Exception
                    strUltimoMensajeError = myError.Message
                    iUltimoNumeroError = 66
                    resultado = False
                End Try
                ' intervenido is cleared again here so that an exception from the call cannot
                ' leave it raised.
                If ArchivoSOAPEnviado <> "" Then
                    GetRawResponseSoapExtension.intervenido = False
                End If

                ' The reply file is written even after a failed call, serializing the Nothing set
                ' at the start.
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim serializer As New XmlSerializer( _
                            GetType(WSAFIPFEC.CPE2TEST.CartaPorteRespuesta))
                        Dim writer As New StreamWriter(ArchivoXMLRecibido)
                        serializer.Serialize(writer, _
                            xcpe2CartaPorteRespuesta)
                        writer.Close()
                    Catch myError As Exception
                        strArchivoXMLError = myError.Message
                    End Try
                End If
            End If
        Else

            ' This licence check is narrower than in cpeCerrarContingencia, since only entries 30
            ' or 37 are accepted. Example: a licence whose only "SI" is entry 35 can close
            ' contingencies through the first function but is refused here.
            If getLicenciaInfo(30, 0) = "SI" Or getLicenciaInfo(37, 0) = "SI" Then

            Else
                ' As in the first function, only the message is set, and the error number stays 0.
                strUltimoMensajeError = getLicenciaMal()
                Return False
            End If


            ' Production Auth uses the CPE2 types with the same cpe2token and cpe2sign as the test
            ' branch; a failure here sets 55.
            Dim objAuth As New WSAFIPFEC.CPE2.Auth
            Try
                objAuth.cuitRepresentada = CLng(cuit)
                objAuth.token = cpe2token
                objAuth.sign = cpe2sign
            Catch myError As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = myError.Message
                resultado = False
            End Try

            If resultado Then
                Try
                    Dim objCPE2 As New WSAFIPFEC.CPE2.CpeService

                    objCPE2.Url = cpe2DireccionServicioURL
                    If ProxyUserName = "" Then
                    Else
                        objCPE2.Proxy = proxydatos()

                    End If
                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim serializer As New XmlSerializer( _
                                GetType(WSAFIPFEC.CPE2.CerrarContingenciaFerroviariaSolicitud))
                            Dim writer As New StreamWriter(ArchivoXMLEnviado)
                            serializer.Serialize(writer, _
                                xcpe2RealCerrarContingenciaFerroviariaSolicitud)
                            writer.Close()
                        Catch myError As Exception
                            strArchivoXMLError = myError.Message
                        End Try
                    End If

                    objCPE2.ultimoxmlrecibido = ""


                    ' ToUpper gives "WSAFIPFEC.CPE2.CPESERVICE", which distinguishes production
                    ' traffic from the test branch's "WSAFIPFEC.CPE2TEST.CPESERVICE".
                    capturarTrafico("", "WSAFIPFEC.cpe2.CpeService".ToUpper, "cerrarContingenciaCPE".ToUpper, False)
                    If ArchivoSOAPEnviado = "" Then
                    Else
                        GetRawResponseSoapExtension.intervenido = True

                    End If
                    ' asignar timeout
                    If TimeOut = 0 Then
                    Else
                        objCPE2.Timeout = TimeOut
                    End If

                    ' The production reply goes into xcpe2RealCartaPorteRespuesta, so
                    ' xcpe2CartaPorteRespuesta stays Nothing after a production call.
                    xcpe2RealCartaPorteRespuesta = objCPE2.cerrarContingenciaCPE(objAuth, xcpe2RealCerrarContingenciaFerroviariaSolicitud)
                    If ArchivoSOAPEnviado = "" Then
                    Else
                        GetRawResponseSoapExtension.intervenido = False
                    End If
                    capturarTrafico("", "WSAFIPFEC.cpe2.CpeService".ToUpper, "cerrarContingenciaCPE".ToUpper, True)

                    ' A Nothing reply gives False, while returned errores go to
                    ' cpe2RealCargarErrores and leave resultado True.
                    If xcpe2RealCartaPorteRespuesta Is Nothing Then
                        resultado = False
                    Else
                        resultado = True
                        If xcpe2RealCartaPorteRespuesta.errores Is Nothing Then
                        Else
                            cpe2RealCargarErrores(xcpe2RealCartaPorteRespuesta.errores, 0)
                        End If
                    End If


                Catch myError As Exception
                    strUltimoMensajeError = myError.Message
                    iUltimoNumeroError = 66
                    resultado = False
                End Try
                ' The flag is reset after the Try so that a thrown call cannot leave SOAP capture
                ' switched on.
                If ArchivoSOAPEnviado <> "" Then
                    GetRawResponseSoapExtension.intervenido = False
                End If

                ' The production reply is written even when the call failed, in which case it is
                ' the Nothing assigned at the start.
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim serializer As New XmlSerializer( _
                            GetType(WSAFIPFEC.CPE2.CartaPorteRespuesta))

                        Dim writer As New StreamWriter(ArchivoXMLRecibido)
                        serializer.Serialize(writer, _
                            xcpe2RealCartaPorteRespuesta)
                        writer.Close()
                    Catch myError As Exception
                        strArchivoXMLError = myError.Message
                    End Try
                End If
            End If
        End If
        ' As in the first function, True means only that a reply object came back; service-side
        ' errors must be read from the loaded cpe2 errors.
        Return resultado
    End Function

End Class
