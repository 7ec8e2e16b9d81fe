' Sends definitive rail arrival confirmations and arrival confirmations through the CPE web
' service clients. It picks a test or production client from Modo and returns True when a reply
' object comes back. Each function first clears the shared error and reply fields, fills an Auth
' object from cuit and a token/sign pair, and can write the request to ArchivoXMLEnviado. It then
' calls the service, loads any returned errores through the matching error loader, and can write
' the reply to ArchivoXMLRecibido. Callers must fill the request field that matches the mode: the
' test path reads the plain fields and the production path reads the Real ones.
Imports System.Web.Services.Protocols
Imports System.Xml
Imports System.Xml.Serialization
Imports System.IO
Imports MySql.Data.MySqlClient

Imports System.Web.Mail
Imports System.Net.Mail
Imports System.Security.Cryptography



Partial Public Class Factura





    ''' <summary>
    ''' Sends xcpeConfirmacionFerroviariaSolicitud (test) or
    ''' xcpeRealConfirmacionFerroviariaSolicitud (production) to
    ''' confirmacionDefinitivaCPEFerroviaria with cpetoken and cpesign. It returns True when a reply
    ''' object arrives, even if that reply carries errores, so callers must read the loaded errors
    ''' to learn whether the request was accepted.
    ''' </summary>
    Friend Function cpeConfirmarArriboDefinitivoFerroviario() As Boolean
        Dim blnOk As Boolean
        Dim intFeCabCantReg As Integer
        ' The error fields and both reply fields are reset on every call. After return at most one
        ' reply field is non-Nothing, and a reply from an earlier call never survives a failed
        ' one.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        blnOk = True
        ' Reset here so an error count from an earlier call does not carry into this one before
        ' cpeCargarErrores or cpeRealCargarErrores runs.
        cpeErrorItemCantidad = 0
        xcpeCartaPorteRespuesta = Nothing
        xcpeRealCartaPorteRespuesta = Nothing

        intFeCabCantReg = 0

        ' Example: with Modo = Test the request goes through the CPETest client to
        ' cpeDireccionServicioTestURL, and errors load with cpeCargarErrores. Any other Modo uses
        ' the CPE client, cpeDireccionServicioURL, the Real request and reply fields, and
        ' cpeRealCargarErrores.
        If Modo = modoFiscal.Test Then
            Dim xAuth As New WSAFIPFEC.CPETest.Auth
            ' If setting any Auth property throws, error 55 is recorded and blnOk becomes False.
            ' That skips the service call and both XML file writes.
            Try
                xAuth.cuitRepresentada = cuit
                xAuth.token = cpetoken
                xAuth.sign = cpesign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                blnOk = False
            End Try
            If blnOk Then
                Try

                    Dim xCPEService As New WSAFIPFEC.CPETest.CpeService
                    xCPEService.Url = cpeDireccionServicioTestURL
                    ' An empty ProxyUserName leaves the client's proxy as constructed; any other
                    ' value installs the proxy returned by proxydatos.
                    If ProxyUserName = "" Then
                    Else

                        xCPEService.Proxy = proxydatos()


                    End If
                    ' The request is serialized to ArchivoXMLEnviado before the call, replacing
                    ' any existing file. A failure here is kept only in strArchivoXMLError and
                    ' does not stop the call or change the result.
                    If ArchivoXMLEnviado = "" Then
                    Else
                        Try
                            Dim x As System.Xml.Serialization.XmlSerializer
                            Dim writer As System.IO.StreamWriter
                            x = New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFEC.CPETest.ConfirmacionFerroviariaSolicitud))
                            writer = New System.IO.StreamWriter(ArchivoXMLEnviado)
                            x.Serialize(writer, xcpeConfirmacionFerroviariaSolicitud)
                            writer.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If
                    ' Cleared before the request goes out, so this client starts the call with no
                    ' reply text recorded.
                    xCPEService.ultimoxmlrecibido = ""
                    ' capturarTrafico brackets the service call: False before it and True after
                    ' it, each time with the upper-cased client and operation names.
                    capturarTrafico("", "WSAFIPFEC.CPEtest.CpeService".ToUpper, "confirmacionDefinitivaCPEFerroviaria".ToUpper, False)
                    ' GetRawResponseSoapExtension.intervenido is set on the type itself and only
                    ' when ArchivoSOAPEnviado is given. It is cleared after the call and again in
                    ' the Catch, so a thrown call does not leave it set for later calls.
                    If ArchivoSOAPEnviado = "" Then
                    Else
                        GetRawResponseSoapExtension.intervenido = True
                    End If
                    ' A TimeOut of 0 keeps the client's default timeout; any other value replaces
                    ' it.
                    If TimeOut = 0 Then
                    Else
                        xCPEService.Timeout = TimeOut
                    End If
                    ' If this call throws, the after-call capturarTrafico and the flag reset below
                    ' are skipped, which is why the Catch repeats the reset.
                    xcpeCartaPorteRespuesta = xCPEService.confirmacionDefinitivaCPEFerroviaria(xAuth, xcpeConfirmacionFerroviariaSolicitud)
                    capturarTrafico("", "WSAFIPFEC.CPEtest.CpeService".ToUpper, "confirmacionDefinitivaCPEFerroviaria".ToUpper, True)
                    If ArchivoSOAPEnviado = "" Then
                    Else
                        GetRawResponseSoapExtension.intervenido = False
                    End If
                    ' Only a Nothing reply makes the result False, and it sets no error number. A
                    ' non-Nothing reply counts as success even when it carries errores, which are
                    ' loaded with 0 as the second argument.
                    If xcpeCartaPorteRespuesta Is Nothing Then
                        blnOk = False
                    Else

                        blnOk = True
                        If xcpeCartaPorteRespuesta.errores Is Nothing Then
                        Else
                            cpeCargarErrores(xcpeCartaPorteRespuesta.errores, 0)
                        End If

                    End If

                Catch ex As Exception
                    ' Clearing intervenido here as well as after the call keeps the flag from
                    ' staying True when the call throws.
                    If ArchivoSOAPEnviado = "" Then
                    Else
                        GetRawResponseSoapExtension.intervenido = False
                    End If
                    ' Error 66 covers any exception raised while building the client, writing
                    ' nothing further, calling the service or loading the reply errors.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    blnOk = False

                End Try

                ' Runs after the Try whether or not the call succeeded, so the file reflects the
                ' reply field, which is still Nothing if the call threw. A write failure only sets
                ' strArchivoXMLError.
                If ArchivoXMLRecibido = "" Then
                Else
                    Try
                        Dim x As System.Xml.Serialization.XmlSerializer
                        Dim writer As System.IO.StreamWriter
                        x = New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFEC.CPETest.CartaPorteRespuesta))
                        writer = New System.IO.StreamWriter(ArchivoXMLRecibido)
                        x.Serialize(writer, xcpeCartaPorteRespuesta)
                        writer.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If
        Else
            ' Production path: the same steps as the test branch, but with the CPE client types,
            ' the production URL and the Real request and reply fields.
            Dim xAuth As New WSAFIPFEC.CPE.Auth
            Try
                xAuth.cuitRepresentada = cuit
                xAuth.token = cpetoken
                xAuth.sign = cpesign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                blnOk = False
            End Try
            If blnOk Then
                Try
                    ' Built against cpeDireccionServicioURL; the test URL is never used on this
                    ' path.
                    Dim xCPEService As New WSAFIPFEC.CPE.CpeService
                    xCPEService.Url = cpeDireccionServicioURL
                    If ProxyUserName = "" Then
                    Else

                        xCPEService.Proxy = proxydatos()

                    End If
                    If ArchivoXMLEnviado = "" Then
                    Else
                        Try
                            Dim x As System.Xml.Serialization.XmlSerializer
                            Dim writer As System.IO.StreamWriter
                            x = New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFEC.CPE.ConfirmacionFerroviariaSolicitud))
                            writer = New System.IO.StreamWriter(ArchivoXMLEnviado)
                            x.Serialize(writer, xcpeRealConfirmacionFerroviariaSolicitud)
                            writer.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If
                    xCPEService.ultimoxmlrecibido = ""
                    capturarTrafico("", "WSAFIPFEC.CPE.CpeService".ToUpper, "confirmacionDefinitivaCPEFerroviaria".ToUpper, False)
                    If ArchivoSOAPEnviado = "" Then
                    Else
                        GetRawResponseSoapExtension.intervenido = True
                    End If
                    If TimeOut = 0 Then
                    Else
                        xCPEService.Timeout = TimeOut
                    End If
                    ' The reply goes to xcpeRealCartaPorteRespuesta, leaving
                    ' xcpeCartaPorteRespuesta at Nothing from the reset at the top.
                    xcpeRealCartaPorteRespuesta = xCPEService.confirmacionDefinitivaCPEFerroviaria(xAuth, xcpeRealConfirmacionFerroviariaSolicitud)
                    capturarTrafico("", "WSAFIPFEC.CPE.CpeService".ToUpper, "confirmacionDefinitivaCPEFerroviaria".ToUpper, True)
                    If ArchivoSOAPEnviado = "" Then
                    Else
                        GetRawResponseSoapExtension.intervenido = False
                    End If
                    If xcpeRealCartaPorteRespuesta Is Nothing Then
                        blnOk = False
                    Else
                        blnOk = True
                        If xcpeRealCartaPorteRespuesta.errores Is Nothing Then
                        Else
                            cpeRealCargarErrores(xcpeRealCartaPorteRespuesta.errores, 0)
                        End If
                    End If

                Catch ex As Exception
                    ' Same reset of the flag as in the test branch, for the same reason.
                    If ArchivoSOAPEnviado = "" Then
                    Else
                        GetRawResponseSoapExtension.intervenido = False
                    End If
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    blnOk = False

                End Try

                ' Written after the Try whether or not the call succeeded; a serialization failure
                ' only sets strArchivoXMLError.
                If ArchivoXMLRecibido = "" Then
                Else
                    Try
                        Dim x As System.Xml.Serialization.XmlSerializer
                        Dim writer As System.IO.StreamWriter
                        x = New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFEC.CPE.CartaPorteRespuesta))
                        writer = New System.IO.StreamWriter(ArchivoXMLRecibido)
                        x.Serialize(writer, xcpeRealCartaPorteRespuesta)
                        writer.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If

        End If
        ' False after a credential failure (55), an exception (66) or a Nothing reply; True
        ' otherwise.
        cpeConfirmarArriboDefinitivoFerroviario = blnOk
    End Function
    ''' <summary>
    ''' Same sequence as cpeConfirmarArriboDefinitivoFerroviario for the cpe2 clients. It uses
    ''' cpe2token and cpe2sign, the CPE2TEST or CPE2 clients, the cpe2 request, reply and
    ''' error-count fields, and cpe2CargarErrores or cpe2RealCargarErrores. Only the production path
    ''' checks the license first.
    ''' </summary>
    Friend Function cpeConfirmarArriboDefinitivoFerroviario2() As Boolean
        Dim blnOk As Boolean
        Dim intFeCabCantReg As Integer
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        blnOk = True
        ' Reset before any branch, so even the license refusal below leaves both cpe2 reply fields
        ' at Nothing and the error count at 0.
        cpe2ErrorItemCantidad = 0
        xcpe2CartaPorteRespuesta = Nothing
        xcpe2RealCartaPorteRespuesta = Nothing

        intFeCabCantReg = 0

        ' Example: with Modo = Test the request xcpe2ConfirmacionFerroviariaSolicitud goes to
        ' cpe2DireccionServicioTestURL. Otherwise xcpe2RealConfirmacionFerroviariaSolicitud goes
        ' to cpe2DireccionServicioURL.
        If Modo = modoFiscal.Test Then
            Dim xAuth As New WSAFIPFEC.CPE2TEST.Auth
            ' A throw while filling credentials records error 55 and skips the call and both XML
            ' writes.
            Try
                xAuth.cuitRepresentada = cuit
                xAuth.token = cpe2token
                xAuth.sign = cpe2sign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                blnOk = False
            End Try
            If blnOk Then
                Try

                    Dim xCPEService As New WSAFIPFEC.CPE2TEST.CpeService
                    xCPEService.Url = cpe2DireccionServicioTestURL
                    ' The proxy from proxydatos is installed only when ProxyUserName is not empty.
                    If ProxyUserName = "" Then
                    Else

                        xCPEService.Proxy = proxydatos()


                    End If
                    ' The request file is replaced before the call; a failure here only sets
                    ' strArchivoXMLError.
                    If ArchivoXMLEnviado = "" Then
                    Else
                        Try
                            Dim x As System.Xml.Serialization.XmlSerializer
                            Dim writer As System.IO.StreamWriter
                            x = New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFEC.CPE2TEST.ConfirmacionFerroviariaSolicitud))
                            writer = New System.IO.StreamWriter(ArchivoXMLEnviado)
                            x.Serialize(writer, xcpe2ConfirmacionFerroviariaSolicitud)
                            writer.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If
                    xCPEService.ultimoxmlrecibido = ""
                    ' "WSAFIPFEC.cpe2test.CpeService".ToUpper becomes
                    ' WSAFIPFEC.CPE2TEST.CPESERVICE, so the mixed case in the literal never
                    ' reaches capturarTrafico.
                    capturarTrafico("", "WSAFIPFEC.cpe2test.CpeService".ToUpper, "confirmacionDefinitivaCPEFerroviaria".ToUpper, False)
                    If ArchivoSOAPEnviado = "" Then
                    Else
                        GetRawResponseSoapExtension.intervenido = True
                    End If
                    ' A TimeOut of 0 keeps the client default.
                    If TimeOut = 0 Then
                    Else
                        xCPEService.Timeout = TimeOut
                    End If
                    xcpe2CartaPorteRespuesta = xCPEService.confirmacionDefinitivaCPEFerroviaria(xAuth, xcpe2ConfirmacionFerroviariaSolicitud)
                    capturarTrafico("", "WSAFIPFEC.cpe2test.CpeService".ToUpper, "confirmacionDefinitivaCPEFerroviaria".ToUpper, True)
                    If ArchivoSOAPEnviado = "" Then
                    Else
                        GetRawResponseSoapExtension.intervenido = False
                    End If
                    ' As in the first method, only a Nothing reply makes this False. Errores in a
                    ' reply are loaded through cpe2CargarErrores and the result stays True.
                    If xcpe2CartaPorteRespuesta Is Nothing Then
                        blnOk = False
                    Else

                        blnOk = True
                        If xcpe2CartaPorteRespuesta.errores Is Nothing Then
                        Else
                            cpe2CargarErrores(xcpe2CartaPorteRespuesta.errores, 0)
                        End If

                    End If

                Catch ex As Exception
                    ' Clears the flag so an exception does not leave it True for later calls.
                    If ArchivoSOAPEnviado = "" Then
                    Else
                        GetRawResponseSoapExtension.intervenido = False
                    End If
                    ' Error 66 for any exception from building the client through loading errors.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    blnOk = False

                End Try

                ' Written whether or not the call succeeded; the field is Nothing if the call
                ' threw.
                If ArchivoXMLRecibido = "" Then
                Else
                    Try
                        Dim x As System.Xml.Serialization.XmlSerializer
                        Dim writer As System.IO.StreamWriter
                        x = New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFEC.CPE2TEST.CartaPorteRespuesta))
                        writer = New System.IO.StreamWriter(ArchivoXMLRecibido)
                        x.Serialize(writer, xcpe2CartaPorteRespuesta)
                        writer.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If
        Else
            'verificar licencia
            If getLicenciaInfo(30, 0) = "SI" Or getLicenciaInfo(36, 0) = "SI" Then
            Else
                ' Either license check returning SI lets the production call go ahead. Otherwise
                ' the message comes from getLicenciaMal and the function returns False with
                ' iUltimoNumeroError left at 0, before any Auth object, client or XML file is
                ' made.
                strUltimoMensajeError = getLicenciaMal()
                Return False
            End If
            ' Production credentials use the same cpe2token and cpe2sign as the test branch; only
            ' the client type and URL choose the service.
            Dim xAuth2 As New WSAFIPFEC.CPE2.Auth
            Try
                xAuth2.cuitRepresentada = cuit
                xAuth2.token = cpe2token
                xAuth2.sign = cpe2sign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                blnOk = False
            End Try
            If blnOk Then
                Try
                    Dim xCPEService As New WSAFIPFEC.CPE2.CpeService
                    xCPEService.Url = cpe2DireccionServicioURL
                    If ProxyUserName = "" Then
                    Else

                        xCPEService.Proxy = proxydatos()

                    End If
                    ' The Real request field is the one serialized here, matching what is sent
                    ' below.
                    If ArchivoXMLEnviado = "" Then
                    Else
                        Try
                            Dim x As System.Xml.Serialization.XmlSerializer
                            Dim writer As System.IO.StreamWriter
                            x = New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFEC.CPE2.ConfirmacionFerroviariaSolicitud))
                            writer = New System.IO.StreamWriter(ArchivoXMLEnviado)
                            x.Serialize(writer, xcpe2RealConfirmacionFerroviariaSolicitud)
                            writer.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If
                    xCPEService.ultimoxmlrecibido = ""
                    capturarTrafico("", "WSAFIPFEC.cpe2.CpeService".ToUpper, "confirmacionDefinitivaCPEFerroviaria".ToUpper, False)
                    If ArchivoSOAPEnviado = "" Then
                    Else
                        GetRawResponseSoapExtension.intervenido = True
                    End If
                    If TimeOut = 0 Then
                    Else
                        xCPEService.Timeout = TimeOut
                    End If
                    ' The reply goes to xcpe2RealCartaPorteRespuesta, leaving
                    ' xcpe2CartaPorteRespuesta at Nothing from the reset above.
                    xcpe2RealCartaPorteRespuesta = xCPEService.confirmacionDefinitivaCPEFerroviaria(xAuth2, xcpe2RealConfirmacionFerroviariaSolicitud)
                    capturarTrafico("", "WSAFIPFEC.cpe2.CpeService".ToUpper, "confirmacionDefinitivaCPEFerroviaria".ToUpper, True)

                    If ArchivoSOAPEnviado = "" Then
                    Else
                        GetRawResponseSoapExtension.intervenido = False
                    End If
                    ' A Nothing reply is the only way this path returns False without an exception
                    ' or a credential failure.
                    If xcpe2RealCartaPorteRespuesta Is Nothing Then
                        blnOk = False
                    Else
                        blnOk = True
                        If xcpe2RealCartaPorteRespuesta.errores Is Nothing Then
                        Else
                            cpe2RealCargarErrores(xcpe2RealCartaPorteRespuesta.errores, 0)
                        End If
                    End If

                Catch ex As Exception
                    ' The flag is cleared here too, so a thrown call does not leave it set.
                    If ArchivoSOAPEnviado = "" Then
                    Else
                        GetRawResponseSoapExtension.intervenido = False
                    End If
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    blnOk = False

                End Try

                ' Written after the Try regardless of outcome; a write failure only sets
                ' strArchivoXMLError.
                If ArchivoXMLRecibido = "" Then
                Else
                    Try
                        Dim x As System.Xml.Serialization.XmlSerializer
                        Dim writer As System.IO.StreamWriter
                        x = New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFEC.CPE2.CartaPorteRespuesta))
                        writer = New System.IO.StreamWriter(ArchivoXMLRecibido)
                        x.Serialize(writer, xcpe2RealCartaPorteRespuesta)
                        writer.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If

        End If
        ' False after a license refusal, a credential failure (55), an exception (66) or a Nothing
        ' reply; True otherwise.
        cpeConfirmarArriboDefinitivoFerroviario2 = blnOk
    End Function


    ''' <summary>
    ''' Arrival confirmation entry point. cpeVersion 20 and 21 go to the newer service. 220 and 221
    ''' are refused as not belonging to this service, and 240 is refused as unsupported. In those
    ''' refused cases the method returns False with a message and error number 0, without touching
    ''' the error list. Any other version, including 0, falls through to the older service below.
    ''' </summary>
    Public Function cpeConfirmarArribo() As Boolean
        Select Case cpeVersion
            Case 20
                Return cpe2ConfirmarArribo()
            Case 21
                Return cpe2ConfirmarArribo()
            Case 220, 221
                iUltimoNumeroError = 0
                strUltimoMensajeError = "No corresponde a servicio WSCPE DG"
                Return False
            Case 240
                iUltimoNumeroError = 0
                strUltimoMensajeError = "No soportado en esta versión del instalador"
                Return False
        End Select

        ' From here the method follows the same shape as the definitive rail confirmation, but
        ' calls confirmarArriboCPE with xcpeConfirmarArriboSolicitud or
        ' xcpeRealConfirmarArriboSolicitud. Both clients are declared up front, and only the one
        ' for the current Modo is assigned.
        Dim blnOk As Boolean
        Dim intFeCabCantReg As Integer
        Dim xCPEService As WSAFIPFEC.CPETest.CpeService
        Dim xAuth As WSAFIPFEC.CPETest.Auth

        Dim xCPEReal2Service As WSAFIPFEC.CPE.CpeService
        Dim xAuth2 As WSAFIPFEC.CPE.Auth

        ' The reset comes after the version dispatch. Versions 220, 221 and 240 therefore return
        ' with the earlier reply fields and error count still as they were.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        blnOk = True
        cpeErrorItemCantidad = 0
        xcpeCartaPorteRespuesta = Nothing
        xcpeRealCartaPorteRespuesta = Nothing
        intFeCabCantReg = 0

        If Modo = modoFiscal.Test Then

            ' A throw while filling cuit, cpetoken or cpesign records error 55 and skips the call
            ' and both XML writes.
            xAuth = New WSAFIPFEC.CPETest.Auth
            Try
                xAuth.cuitRepresentada = cuit
                xAuth.token = cpetoken
                xAuth.sign = cpesign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                blnOk = False
            End Try
            If blnOk Then
                Try
                    xCPEService = New WSAFIPFEC.CPETest.CpeService
                    xCPEService.Url = cpeDireccionServicioTestURL
                    ' The proxy is installed only when ProxyUserName is not empty.
                    If ProxyUserName = "" Then
                    Else

                        xCPEService.Proxy = proxydatos()


                    End If
                    ' The request file is replaced before the call; a failure only sets
                    ' strArchivoXMLError.
                    If ArchivoXMLEnviado = "" Then
                    Else
                        Try
                            Dim x As System.Xml.Serialization.XmlSerializer
                            Dim writer As System.IO.StreamWriter
                            x = New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFEC.CPETest.ConfirmarArriboSolicitud))
                            writer = New System.IO.StreamWriter(ArchivoXMLEnviado)
                            x.Serialize(writer, xcpeConfirmarArriboSolicitud)
                            writer.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If
                    ' A TimeOut of 0 keeps the client default.
                    If TimeOut = 0 Then
                    Else
                        xCPEService.Timeout = TimeOut
                    End If
                    ' This path calls confirmarArriboCPE without capturarTrafico and without
                    ' touching intervenido, so ArchivoSOAPEnviado has no effect here.
                    xcpeCartaPorteRespuesta = xCPEService.confirmarArriboCPE(xAuth, xcpeConfirmarArriboSolicitud)

                    ' A Nothing reply gives False; any other reply gives True, with errores loaded
                    ' through cpeCargarErrores.
                    If xcpeCartaPorteRespuesta Is Nothing Then
                        blnOk = False
                    Else

                        blnOk = True
                        If xcpeCartaPorteRespuesta.errores Is Nothing Then
                        Else
                            cpeCargarErrores(xcpeCartaPorteRespuesta.errores, 0)
                        End If
                    End If

                Catch ex As Exception
                    ' Error 66 for any exception from building the client through loading errors.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    blnOk = False

                End Try

                ' Written whether or not the call succeeded; the field is Nothing if the call
                ' threw.
                If ArchivoXMLRecibido = "" Then
                Else
                    Try
                        Dim x As System.Xml.Serialization.XmlSerializer
                        Dim writer As System.IO.StreamWriter
                        x = New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFEC.CPETest.CartaPorteRespuesta))
                        writer = New System.IO.StreamWriter(ArchivoXMLRecibido)
                        x.Serialize(writer, xcpeCartaPorteRespuesta)
                        writer.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If
        Else
            ' Production credentials reuse cpetoken and cpesign; only the client type and URL
            ' differ from the test path.
            xAuth2 = New WSAFIPFEC.CPE.Auth
            Try
                xAuth2.cuitRepresentada = cuit
                xAuth2.token = cpetoken
                xAuth2.sign = cpesign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                blnOk = False
            End Try
            If blnOk Then
                Try
                    ' The production client is built against cpeDireccionServicioURL.
                    xCPEReal2Service = New WSAFIPFEC.CPE.CpeService
                    xCPEReal2Service.Url = cpeDireccionServicioURL
                    If ProxyUserName = "" Then
                    Else

                        xCPEReal2Service.Proxy = proxydatos()

                    End If
                    ' The Real request field is serialized, matching what is sent below.
                    If ArchivoXMLEnviado = "" Then
                    Else
                        Try
                            Dim x As System.Xml.Serialization.XmlSerializer
                            Dim writer As System.IO.StreamWriter
                            x = New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFEC.CPE.ConfirmarArriboSolicitud))
                            writer = New System.IO.StreamWriter(ArchivoXMLEnviado)
                            x.Serialize(writer, xcpeRealConfirmarArriboSolicitud)
                            writer.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If
                    If TimeOut = 0 Then
                    Else
                        xCPEReal2Service.Timeout = TimeOut
                    End If
                    ' The reply goes to xcpeRealCartaPorteRespuesta, leaving
                    ' xcpeCartaPorteRespuesta at Nothing from the reset above.
                    xcpeRealCartaPorteRespuesta = xCPEReal2Service.confirmarArriboCPE(xAuth2, xcpeRealConfirmarArriboSolicitud)

                    ' Errores in a non-Nothing reply are loaded through cpeRealCargarErrores, and
                    ' the result stays True.
                    If xcpeRealCartaPorteRespuesta Is Nothing Then
                        blnOk = False
                    Else

                        blnOk = True
                        If xcpeRealCartaPorteRespuesta.errores Is Nothing Then
                        Else
                            cpeRealCargarErrores(xcpeRealCartaPorteRespuesta.errores, 0)

                        End If
                    End If
                Catch ex As Exception
                    ' Error 66 for any exception between building the client and loading errors.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    blnOk = False

                End Try

                ' Written after the Try regardless of outcome; a write failure only sets
                ' strArchivoXMLError.
                If ArchivoXMLRecibido = "" Then
                Else
                    Try
                        Dim x As System.Xml.Serialization.XmlSerializer
                        Dim writer As System.IO.StreamWriter
                        x = New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFEC.CPE.CartaPorteRespuesta))
                        writer = New System.IO.StreamWriter(ArchivoXMLRecibido)
                        x.Serialize(writer, xcpeRealCartaPorteRespuesta)
                        writer.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If
        End If
        ' False after a credential failure (55), an exception (66) or a Nothing reply; True
        ' otherwise.
        cpeConfirmarArribo = blnOk
    End Function


End Class
