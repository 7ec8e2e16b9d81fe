' Sends Carta de Porte requests to the CPE web service for a Factura. One method posts a
' destination-unload emission, and the others post an automotive diversion. cpeDesvio first routes
' by cpeVersion. Each request method clears the shared error and response fields, then picks the
' test or production client from Modo. It builds an Auth from cuit and the stored token and sign,
' and calls the service with a request object the caller must fill beforehand. The request and the
' answer can be saved as XML files. The method returns True whenever a response object comes back,
' and any service errors are passed to the matching CargarErrores method.
Imports System
Imports System.IO
Imports System.Net.Mail
Imports System.Security.Cryptography.X509Certificates
Imports System.Xml.Serialization
Imports System.Math
Imports System.Web
Imports System.Web.HttpUtility
Imports System.Security.Cryptography.Pkcs
Imports System.Security.Cryptography
Imports Google.GData.Spreadsheets
Imports Google.GData.Spreadsheets.ListsExtensionMethods
Imports Google.GData.Extensions.Spreadsheets

Partial Public Class Factura
    '+++ 10-09-2020 Carta de Porte
    '+++ 01-11-2021 Carta de Porte 2.0
    Friend Function cpeDescargadoDestinoEmision() As Boolean
        ' Clears the error state left by any earlier call, so a True result always leaves
        ' strUltimoMensajeError empty and iUltimoNumeroError at 0 unless a later step sets them.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        ' facOk carries success through the steps: once it is False the service call is skipped,
        ' and at the end it is the value returned.
        Dim facOk As Boolean = True
        ' Las siguientes variables son de uso general
        cpe2ErrorItemCantidad = 0
        ' Both response fields are cleared, so after the call only the one for the active Modo
        ' holds a value; callers must read xcpe2CartaPorteRespuesta in test mode and
        ' xcpe2RealCartaPorteRespuesta in production.
        xcpe2CartaPorteRespuesta = Nothing
        xcpe2RealCartaPorteRespuesta = Nothing
        Dim iItem As Integer = 0
        ' The test branch uses the CPE2TEST client types and cpe2DireccionServicioTestURL, and it
        ' checks no license flag; only the production branch below calls getLicenciaInfo.
        If Modo = modoFiscal.Test Then
            Dim xAuth As New WSAFIPFEC.CPE2TEST.Auth()
            Try
                ' CLng throws on a cuit it cannot convert, for example "abc", which lands in the
                ' catch with error 55; a numeric string such as "30000000000" becomes the Long the
                ' Auth expects.
                xAuth.cuitRepresentada = CLng(cuit)
                xAuth.token = cpe2token
                xAuth.sign = cpe2sign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                facOk = False
            End Try
            ' When the Auth could not be built, nothing is sent and no XML file is written; the
            ' method returns False with error 55.
            If facOk Then
                ' Login may succeed or throw an exception.
                Try
                    Dim xCpeService As New WSAFIPFEC.CPE2TEST.CpeService()
                    xCpeService.Url = cpe2DireccionServicioTestURL
                    ' An empty ProxyUserName leaves the client's default proxy in place; otherwise
                    ' proxydatos supplies the proxy.
                    If ProxyUserName = "" Then ' proxy
                    Else
                        xCpeService.Proxy = proxydatos()
                    End If
                    ' Grabar el archivo con los datos enviados
                    If ArchivoXMLEnviado <> "" Then
                        ' The request is saved before the call, so the file exists even if the
                        ' call then fails. A write error only sets strArchivoXMLError and never
                        ' changes facOk.
                        Try
                            Dim x As New XmlSerializer(GetType(WSAFIPFEC.CPE2TEST.DescargadoDestinoCPEEmisionDestinoDGSolicitud))
                            Dim sw As New StreamWriter(ArchivoXMLEnviado)
                            x.Serialize(sw, xcpe2descargadoDestinoCPEEmisionDestinoDGSolicitud)
                            sw.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If
                    ' A TimeOut of 0 keeps the client's default timeout; any other value is passed
                    ' straight to the service client.
                    If TimeOut <> 0 Then
                        xCpeService.Timeout = TimeOut
                    End If
                    ' Reads xcpe2descargadoDestinoCPEEmisionDestinoDGSolicitud, which must already
                    ' be filled by the caller, since this method only sends it.
                    xcpe2CartaPorteRespuesta = xCpeService.descargadoDestinoCPEEmisionDestinoDG(xAuth, xcpe2descargadoDestinoCPEEmisionDestinoDGSolicitud)
                    ' Verify the Result from the service.
                    If xcpe2CartaPorteRespuesta Is Nothing Then
                        ' A Nothing response makes the result False without setting a message or
                        ' error number, so both stay as cleared at the start.
                        facOk = False
                    Else
                        ' A response counts as success even when it carries errors. The caller
                        ' must check what cpe2CargarErrores recorded (and cpe2ErrorItemCantidad)
                        ' to tell an accepted request from a rejected one.
                        facOk = True
                        If Not xcpe2CartaPorteRespuesta.errores Is Nothing Then
                            cpe2CargarErrores(xcpe2CartaPorteRespuesta.errores, 0)
                        End If
                    End If
                Catch ex As Exception
                    ' Any exception from building the client, the call itself or handling the
                    ' result becomes error 66 with the exception's message.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    facOk = False
                End Try
                ' Grabar el archivo con los datos obtenidos
                If ArchivoXMLRecibido <> "" Then
                    ' The response file is written whenever the Auth step passed, including after
                    ' an exception, so it may hold a Nothing response.
                    Try
                        Dim x As New XmlSerializer(GetType(WSAFIPFEC.CPE2TEST.CartaPorteRespuesta))
                        Dim sw As New StreamWriter(ArchivoXMLRecibido)
                        x.Serialize(sw, xcpe2CartaPorteRespuesta)
                        sw.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If
        Else
            ' Production needs license flag 30 or 37 to read "SI". Otherwise the method returns
            ' False with the getLicenciaMal message, and iUltimoNumeroError stays 0.
            If getLicenciaInfo(30, 0) = "SI" Or getLicenciaInfo(37, 0) = "SI" Then
            Else
                strUltimoMensajeError = getLicenciaMal()
                Return False
            End If
            ' Same Auth steps as the test branch, but with the CPE2 production types; the same
            ' cpe2token and cpe2sign are used in both modes.
            Dim xAuth As New WSAFIPFEC.CPE2.Auth()
            Try
                xAuth.cuitRepresentada = CLng(cuit)
                xAuth.token = cpe2token
                xAuth.sign = cpe2sign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                facOk = False
            End Try
            If facOk Then
                ' Login may succeed or throw an exception.
                Try
                    Dim xCpeService As New WSAFIPFEC.CPE2.CpeService()
                    ' Production uses cpe2DireccionServicioURL, the counterpart of the test URL
                    ' set above.
                    xCpeService.Url = cpe2DireccionServicioURL
                    If ProxyUserName = "" Then ' proxy
                    Else
                        xCpeService.Proxy = proxydatos()
                    End If
                    ' Grabar el archivo con los datos enviados
                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim x As New XmlSerializer(GetType(WSAFIPFEC.CPE2.DescargadoDestinoCPEEmisionDestinoDGSolicitud))
                            Dim sw As New StreamWriter(ArchivoXMLEnviado)
                            ' Production sends and saves the Real request field, not the one used
                            ' in test mode, so callers must fill the field that matches Modo.
                            x.Serialize(sw, xcpe2RealdescargadoDestinoCPEEmisionDestinoDGSolicitud)
                            sw.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If
                    If TimeOut <> 0 Then
                        xCpeService.Timeout = TimeOut
                    End If
                    ' The answer goes to xcpe2RealCartaPorteRespuesta, and its errors are handed
                    ' to cpe2RealCargarErrores rather than cpe2CargarErrores.
                    xcpe2RealCartaPorteRespuesta = xCpeService.descargadoDestinoCPEEmisionDestinoDG(xAuth, xcpe2RealdescargadoDestinoCPEEmisionDestinoDGSolicitud)
                    ' Verify the Result from the service.
                    If xcpe2RealCartaPorteRespuesta Is Nothing Then
                        facOk = False
                    Else
                        facOk = True
                        If Not xcpe2RealCartaPorteRespuesta.errores Is Nothing Then
                            cpe2RealCargarErrores(xcpe2RealCartaPorteRespuesta.errores, 0)
                        End If
                    End If
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    facOk = False
                End Try
                ' Grabar el archivo con los datos obtenidos
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim x As New XmlSerializer(GetType(WSAFIPFEC.CPE2.CartaPorteRespuesta))
                        Dim sw As New StreamWriter(ArchivoXMLRecibido)
                        x.Serialize(sw, xcpe2RealCartaPorteRespuesta)
                        sw.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If
        End If
        ' True means a response object arrived, not that the service accepted the request.
        Return facOk
    End Function
    ''' <summary>
    ''' Dispatches on cpeVersion. Versions 1, 21, 20 and 220 go to their own methods. Version 221
    ''' fails with a message and error number 0, 2240 with a message only. Any other value falls
    ''' through to the request below, which uses the CPE and CPETest clients.
    ''' </summary>
    Public Function cpeDesvio() As Boolean
        ' A matched Case returns at once, so the reset and request code below runs only for
        ' versions not listed.
        Select Case cpeVersion
            Case 1
                Return cpeDesvioF()
            Case 21
                Return cpeDesvioF2()
            Case 20
                Return cpe2Desvio()
            Case 220
                Return cpe2desvioCPEAutomotorDG()
            Case 221
                iUltimoNumeroError = 0
                strUltimoMensajeError = "No soportado en esta versión del instalador"
                Return False
            Case 2240
                strUltimoMensajeError = "No soportado en esta versión del instalador"
                Return False
        End Select
        ' From here the method works like cpe2Desvio but with the first-generation CPE fields:
        ' cpetoken, cpesign, the cpe URLs, cpeErrorItemCantidad and the cpe response fields.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim facOk As Boolean = True
        ' Las siguientes variables son de uso general
        cpeErrorItemCantidad = 0
        ' Only one of these fields is filled after the call: xcpeCartaPorteRespuesta in test mode,
        ' xcpeRealCartaPorteRespuesta in production.
        xcpeCartaPorteRespuesta = Nothing
        xcpeRealCartaPorteRespuesta = Nothing
        Dim iItem As Integer = 0
        ' Unlike cpe2Desvio and cpeDescargadoDestinoEmision, this path checks no license flag in
        ' either mode.
        If Modo = modoFiscal.Test Then
            Dim xAuth As New WSAFIPFEC.CPETest.Auth()
            Try
                xAuth.cuitRepresentada = CLng(cuit)
                ' Uses cpetoken and cpesign, not the cpe2 credentials, so the token and sign for
                ' this service must be loaded before calling.
                xAuth.token = cpetoken
                xAuth.sign = cpesign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                facOk = False
            End Try
            If facOk Then
                ' Login may succeed or throw an exception.
                Try
                    Dim xCpeService As New WSAFIPFEC.CPETest.CpeService()
                    xCpeService.Url = cpeDireccionServicioTestURL
                    If ProxyUserName = "" Then ' proxy
                    Else
                        xCpeService.Proxy = proxydatos()
                    End If
                    ' Grabar el archivo con los datos enviados
                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim x As New XmlSerializer(GetType(WSAFIPFEC.CPETest.DesvioAutomotorSolicitud))
                            Dim sw As New StreamWriter(ArchivoXMLEnviado)
                            x.Serialize(sw, xcpeDesvioAutomotorSolicitud)
                            sw.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If
                    If TimeOut <> 0 Then
                        xCpeService.Timeout = TimeOut
                    End If
                    ' Sends xcpeDesvioAutomotorSolicitud, which the caller fills in test mode.
                    ' Errors in a non-Nothing response go to cpeCargarErrores, and the result
                    ' stays True.
                    xcpeCartaPorteRespuesta = xCpeService.desvioCPEAutomotor(xAuth, xcpeDesvioAutomotorSolicitud)
                    ' Verify the Result from the service.
                    If xcpeCartaPorteRespuesta Is Nothing Then
                        facOk = False
                    Else
                        facOk = True
                        If Not xcpeCartaPorteRespuesta.errores Is Nothing Then
                            cpeCargarErrores(xcpeCartaPorteRespuesta.errores, 0)
                        End If
                    End If
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    facOk = False
                End Try
                ' Grabar el archivo con los datos obtenidos
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim x As New XmlSerializer(GetType(WSAFIPFEC.CPETest.CartaPorteRespuesta))
                        Dim sw As New StreamWriter(ArchivoXMLRecibido)
                        x.Serialize(sw, xcpeCartaPorteRespuesta)
                        sw.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If
        Else
            ' Production builds the CPE Auth from the same cuit. A failed conversion gives error
            ' 55 and skips the call.
            Dim xAuth As New WSAFIPFEC.CPE.Auth()
            Try
                xAuth.cuitRepresentada = CLng(cuit)
                xAuth.token = cpetoken
                xAuth.sign = cpesign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                facOk = False
            End Try
            If facOk Then
                ' Login may succeed or throw an exception.
                Try
                    Dim xCpeService As New WSAFIPFEC.CPE.CpeService()
                    xCpeService.Url = cpeDireccionServicioURL
                    If ProxyUserName = "" Then ' proxy
                    Else
                        xCpeService.Proxy = proxydatos()
                    End If
                    ' Grabar el archivo con los datos enviados
                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim x As New XmlSerializer(GetType(WSAFIPFEC.CPE.DesvioAutomotorSolicitud))
                            Dim sw As New StreamWriter(ArchivoXMLEnviado)
                            ' Production saves and sends xcpeRealDesvioAutomotorSolicitud, so the
                            ' caller must fill this field rather than the test one.
                            x.Serialize(sw, xcpeRealDesvioAutomotorSolicitud)
                            sw.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If
                    If TimeOut <> 0 Then
                        xCpeService.Timeout = TimeOut
                    End If
                    ' A Nothing response returns False with no message. Errors in a real response
                    ' are passed to cpeRealCargarErrores.
                    xcpeRealCartaPorteRespuesta = xCpeService.desvioCPEAutomotor(xAuth, xcpeRealDesvioAutomotorSolicitud)
                    ' Verify the Result from the service.
                    If xcpeRealCartaPorteRespuesta Is Nothing Then
                        facOk = False
                    Else
                        facOk = True
                        If Not xcpeRealCartaPorteRespuesta.errores Is Nothing Then
                            cpeRealCargarErrores(xcpeRealCartaPorteRespuesta.errores, 0)
                        End If
                    End If
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    facOk = False
                End Try
                ' Grabar el archivo con los datos obtenidos
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim x As New XmlSerializer(GetType(WSAFIPFEC.CPE.CartaPorteRespuesta))
                        Dim sw As New StreamWriter(ArchivoXMLRecibido)
                        x.Serialize(sw, xcpeRealCartaPorteRespuesta)
                        sw.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If
        End If
        ' As in the other methods, True means a response arrived; any service errors must be read
        ' from what cpeCargarErrores or cpeRealCargarErrores recorded.
        Return facOk
    End Function
    '+++ 08-03-2022 Carta de Porte 2.0 220 240 331
    Friend Function cpe2Desvio() As Boolean
        ' Reached from cpeDesvio when cpeVersion is 20. It follows the same steps as
        ' cpeDescargadoDestinoEmision but sends a diversion request through desvioCPEAutomotor.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim facOk As Boolean = True
        ' Las siguientes variables son de uso general
        cpe2ErrorItemCantidad = 0
        xcpe2CartaPorteRespuesta = Nothing
        xcpe2RealCartaPorteRespuesta = Nothing
        Dim iItem As Integer = 0
        If Modo = modoFiscal.Test Then
            ' Test mode uses the CPE2TEST types with cpe2token and cpe2sign; a cuit that CLng
            ' rejects sets error 55 and skips the call.
            Dim xAuth As New WSAFIPFEC.CPE2TEST.Auth()
            Try
                xAuth.cuitRepresentada = CLng(cuit)
                xAuth.token = cpe2token
                xAuth.sign = cpe2sign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                facOk = False
            End Try
            If facOk Then
                ' Login may succeed or throw an exception.
                Try
                    Dim xCpeService As New WSAFIPFEC.CPE2TEST.CpeService()
                    xCpeService.Url = cpe2DireccionServicioTestURL
                    If ProxyUserName = "" Then ' proxy
                    Else
                        xCpeService.Proxy = proxydatos()
                    End If
                    ' Grabar el archivo con los datos enviados
                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim x As New XmlSerializer(GetType(WSAFIPFEC.CPE2TEST.DesvioAutomotorSolicitud))
                            Dim sw As New StreamWriter(ArchivoXMLEnviado)
                            ' The test request field xcpe2DesvioAutomotorSolicitud is saved and
                            ' sent, so it must be filled before this method runs in test mode.
                            x.Serialize(sw, xcpe2DesvioAutomotorSolicitud)
                            sw.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If
                    If TimeOut <> 0 Then
                        xCpeService.Timeout = TimeOut
                    End If
                    ' Errors in a non-Nothing response go to cpe2CargarErrores, and facOk stays
                    ' True.
                    xcpe2CartaPorteRespuesta = xCpeService.desvioCPEAutomotor(xAuth, xcpe2DesvioAutomotorSolicitud)
                    ' Verify the Result from the service.
                    If xcpe2CartaPorteRespuesta Is Nothing Then
                        facOk = False
                    Else
                        facOk = True
                        If Not xcpe2CartaPorteRespuesta.errores Is Nothing Then
                            cpe2CargarErrores(xcpe2CartaPorteRespuesta.errores, 0)
                        End If
                    End If
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    facOk = False
                End Try
                ' Grabar el archivo con los datos obtenidos
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim x As New XmlSerializer(GetType(WSAFIPFEC.CPE2TEST.CartaPorteRespuesta))
                        Dim sw As New StreamWriter(ArchivoXMLRecibido)
                        x.Serialize(sw, xcpe2CartaPorteRespuesta)
                        sw.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If
        Else
            ' Production here accepts license flag 30 or 35, a different pair from the 30 or 37
            ' that cpeDescargadoDestinoEmision checks.
            If getLicenciaInfo(30, 0) = "SI" Or getLicenciaInfo(35, 0) = "SI" Then
            Else
                strUltimoMensajeError = getLicenciaMal()
                Return False
            End If
            Dim xAuth As New WSAFIPFEC.CPE2.Auth()
            Try
                xAuth.cuitRepresentada = CLng(cuit)
                xAuth.token = cpe2token
                xAuth.sign = cpe2sign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                facOk = False
            End Try
            If facOk Then
                ' Login may succeed or throw an exception.
                Try
                    Dim xCpeService As New WSAFIPFEC.CPE2.CpeService()
                    xCpeService.Url = cpe2DireccionServicioURL
                    If ProxyUserName = "" Then ' proxy
                    Else
                        xCpeService.Proxy = proxydatos()
                    End If
                    ' Grabar el archivo con los datos enviados
                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim x As New XmlSerializer(GetType(WSAFIPFEC.CPE2.DesvioAutomotorSolicitud))
                            Dim sw As New StreamWriter(ArchivoXMLEnviado)
                            ' Production saves and sends xcpe2RealDesvioAutomotorSolicitud, the
                            ' field the caller fills for this mode.
                            x.Serialize(sw, xcpe2RealDesvioAutomotorSolicitud)
                            sw.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If
                    If TimeOut <> 0 Then
                        xCpeService.Timeout = TimeOut
                    End If
                    ' The answer is stored in xcpe2RealCartaPorteRespuesta, and its errors go to
                    ' cpe2RealCargarErrores.
                    xcpe2RealCartaPorteRespuesta = xCpeService.desvioCPEAutomotor(xAuth, xcpe2RealDesvioAutomotorSolicitud)
                    ' Verify the Result from the service.
                    If xcpe2RealCartaPorteRespuesta Is Nothing Then
                        facOk = False
                    Else
                        facOk = True
                        If Not xcpe2RealCartaPorteRespuesta.errores Is Nothing Then
                            cpe2RealCargarErrores(xcpe2RealCartaPorteRespuesta.errores, 0)
                        End If
                    End If
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    facOk = False
                End Try
                ' Grabar el archivo con los datos obtenidos
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim x As New XmlSerializer(GetType(WSAFIPFEC.CPE2.CartaPorteRespuesta))
                        Dim sw As New StreamWriter(ArchivoXMLRecibido)
                        x.Serialize(sw, xcpe2RealCartaPorteRespuesta)
                        sw.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If
        End If
        ' Returns False only for an Auth failure (55), a call exception (66), a Nothing response
        ' or, in production, a failed license check.
        Return facOk
    End Function
End Class
