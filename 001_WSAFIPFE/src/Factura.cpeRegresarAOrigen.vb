' Submits a prepared regresoOrigenCPEAutomotor request to a CPE SOAP service and reports the
' outcome through the class's shared error fields. cpeRegresarAOrigen first dispatches on
' cpeVersion: 1, 21, 20 and 220 go to other handlers, 221 and 240 are rejected, and any other
' value runs its own call against the CPE or CPETest proxy. cpe2RegresarAOrigen does the same call
' against the CPE2 or CPE2TEST proxy. Both call bodies reset the error fields and their response
' fields, choose the test or production proxy by Modo, build Auth from cuit and the matching token
' and sign, optionally dump the request XML, call the service, and keep the typed response in a
' field that the caller reads afterwards. The request objects must already be filled in fields of
' the class before either method is called.
Imports System.Runtime.CompilerServices
Imports WSAFIPFE.Factura.tipoIVA

Imports System.Xml.Serialization
Imports System.ServiceModel
Imports WSAFIPFEC.REGISTROSCONTABLES
Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Cryptography
Imports System.IO
Imports WSAFIPFEC.validacion
Imports WSAFIPFEC.WSAFIPFE
Imports QRCoder


Partial Public Class Factura
    '=======================================
    '===VARIABLES PARA USO INTERNO-PRIVADO===
    '=======================================


    '//////////////////
    '/////CPE VARIABLES/////
    '/////////////////


    Public Function cpeRegresarAOrigen() As Boolean
        '=====NUEVO 2015
        Select Case cpeVersion

            ' The version number decides which implementation runs, and a delegated handler's
            ' Boolean is returned as is, so none of the resets below happen for it. For example,
            ' cpeVersion = 20 returns the result of cpe2RegresarAOrigen directly, while a value
            ' such as 0 matches no Case and falls through to the call body below.
            Case 1
                Return cpeRegresarAOrigenFerroviario()

            Case 21 'ferroviario actual 
                Return cpeRegresarAOrigenFerroviario2()

            Case 20 'automotor 1.5 
                Return cpe2RegresarAOrigen()

            Case 220
                Return cpe2RegresarAOrigenDG() 'automotor DG

            ' For these versions nothing is sent: the error number is 0 and the message says why.
            Case 221, 240
                ' These versions return False without touching the response fields or calling any
                ' service, so a caller checking only iUltimoNumeroError sees 0 here and has to
                ' read the message.
                iUltimoNumeroError = 0
                strUltimoMensajeError = "No soportado en esta versión del instalador"
                Return False

            Case Else

        End Select
        '================
        Dim blnResultado As Boolean
        Dim iIdx As Integer

        ' Error state is cleared first so that a message or code left by an earlier call on the
        ' same object is not reported as belonging to this one.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        blnResultado = True
        cpeErrorItemCantidad = 0

        ' Both responses are cleared, not just the one for the current Modo, so after a failed
        ' call the caller finds Nothing in each field rather than an older reply.
        xcpeCartaPorteRespuesta = Nothing
        xcpeRealCartaPorteRespuesta = Nothing
        iIdx = 0

        ' Test mode uses the CPETest proxy types and the xcpe... request and response fields, and
        ' production uses the CPE types and the xcpeReal... fields, so a caller must fill the
        ' request field that matches Modo.
        If Modo = modoFiscal.Test Then

            Dim xcpeinnerAuth As WSAFIPFEC.CPETest.Auth = New WSAFIPFEC.CPETest.Auth

            Try
                ' If cuit cannot be converted to Long, the exception sets code 55. In this test
                ' branch the method does not return: blnResultado stays False, so the service
                ' block is skipped and False is returned at the end.
                xcpeinnerAuth.cuitRepresentada = CLng(Me.cuit)
                xcpeinnerAuth.token = Me.cpetoken
                xcpeinnerAuth.sign = Me.cpesign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                blnResultado = False
            End Try

            If blnResultado = True Then
                Dim xcpeinnerCpeService As WSAFIPFEC.CPETest.CpeService = New WSAFIPFEC.CPETest.CpeService
                ' The service URL comes from the class's test address for this service, so the
                ' endpoint can be changed without touching the proxy class.
                xcpeinnerCpeService.Url = cpeDireccionServicioTestURL

                Try

                    xcpeinnerCpeService.Url = cpeDireccionServicioTestURL

                    ' A proxy is attached only when ProxyUserName is non-empty; otherwise the
                    ' service object keeps its default connection settings.
                    If ProxyUserName = "" Then

                    Else
                        xcpeinnerCpeService.Proxy = proxydatos()
                    End If


                    ' The outgoing request is serialized to ArchivoXMLEnviado before the call. A
                    ' failure to write the file is kept in strArchivoXMLError only and does not
                    ' stop the request from being sent.
                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim writerx As StreamWriter
                            Dim xsx As XmlSerializer = New XmlSerializer(GetType(WSAFIPFEC.CPETest.RegresoOrigenAutomotorSolicitud))
                            writerx = New StreamWriter(ArchivoXMLEnviado)
                            xsx.Serialize(writerx, xcpeRegresoOrigenAutomotorSolicitud)
                            writerx.Close()
                        Catch em As Exception
                            strArchivoXMLError = em.Message
                        End Try
                    End If

                    ' The raw-reply buffer is emptied before the call, so the catch blocks can
                    ' tell whether any reply text arrived for this request and not for an earlier
                    ' one.
                    xcpeinnerCpeService.ultimoxmlrecibido = ""
                    ' capturarTrafico is called with False just before the request and with True
                    ' just after it returns, with the same service and method names both times, so
                    ' the two calls bracket the exchange.
                    capturarTrafico("", "WSAFIPFEC.CPEtest.CpeService".ToUpper, "regresoOrigenCPEAutomotor".ToUpper, False)


                    If ArchivoSOAPEnviado = "" Then

                    Else
                        ' The raw SOAP capture flag is raised only for the duration of the call
                        ' and only when ArchivoSOAPEnviado names a file.
                        GetRawResponseSoapExtension.intervenido = True
                    End If

                    ' A TimeOut of 0 leaves the proxy's own default timeout in place; any other
                    ' value replaces it.
                    If Not TimeOut = 0 Then
                        xcpeinnerCpeService.Timeout = TimeOut
                    End If



                    ' The call sends the Auth built above together with the request object held in
                    ' xcpeRegresoOrigenAutomotorSolicitud, and the typed reply is kept in a field
                    ' the caller reads afterwards.
                    xcpeCartaPorteRespuesta = xcpeinnerCpeService.regresoOrigenCPEAutomotor(xcpeinnerAuth, xcpeRegresoOrigenAutomotorSolicitud)


                    capturarTrafico("", "WSAFIPFEC.CPEtest.CpeService".ToUpper, "regresoOrigenCPEAutomotor".ToUpper, True)

                    If ArchivoSOAPEnviado = "" Then

                    Else
                        GetRawResponseSoapExtension.intervenido = False
                    End If



                    ' A Nothing reply gives False but sets no error code, so iUltimoNumeroError
                    ' stays at the 0 set at the start.
                    If xcpeCartaPorteRespuesta Is Nothing Then
                        blnResultado = False
                    Else
                        blnResultado = True

                        ' A reply that carries errores still returns True; the errors are passed
                        ' to cpeCargarErrores, and the caller must inspect them to learn that the
                        ' operation was refused.
                        If Not (xcpeCartaPorteRespuesta.errores Is Nothing) Then
                            cpeCargarErrores(xcpeCartaPorteRespuesta.errores, 0)
                        End If
                    End If

                Catch ioex As System.InvalidOperationException  'este error se da cuando el retorno del XML no es el que se espera (error post 01/07/2013)
                    ' Code 95 covers a reply that could not be read into the expected type. The
                    ' message comes from the raw SOAP text when some was received, otherwise from
                    ' the exception itself.
                    iUltimoNumeroError = 95
                    blnResultado = False
                    If xcpeinnerCpeService.ultimoxmlrecibido = "" Then
                        strUltimoMensajeError = ioex.Message
                    Else
                        strUltimoMensajeError = leerxmlsoaperror(xcpeinnerCpeService.ultimoxmlrecibido)
                    End If

                    If ArchivoXMLRecibido <> "" Then
                        Try
                            ' The raw reply text is written to ArchivoXMLRecibido, which keeps the
                            ' unparsed answer for inspection when no typed response exists.
                            System.IO.File.WriteAllText(ArchivoXMLRecibido, xcpeinnerCpeService.ultimoxmlrecibido)
                        Catch eec As Exception
                            strArchivoXMLError = eec.Message
                        End Try
                    End If

                Catch iex As System.Web.Services.Protocols.SoapHeaderException 'error de validacion o parseo del XML
                    ' Code 97 covers SOAP header faults. Unlike the 95 branch, the message is
                    ' always taken from the raw reply text, with no check for an empty buffer.
                    iUltimoNumeroError = 97
                    blnResultado = False
                    strUltimoMensajeError = leerxmlsoaperror(xcpeinnerCpeService.ultimoxmlrecibido)
                    If ArchivoXMLRecibido <> "" Then
                        Try
                            System.IO.File.WriteAllText(ArchivoXMLRecibido, xcpeinnerCpeService.ultimoxmlrecibido)
                        Catch eec As Exception
                            strArchivoXMLError = eec.Message
                        End Try
                    End If
                Catch ex As Exception
                    ' Any other failure, including network errors and timeouts, is reported as
                    ' code 66 with the exception text.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    blnResultado = False
                End Try
                ' The capture flag is cleared again here because an exception thrown by the call
                ' skips the reset inside the Try, and without this the flag would stay raised for
                ' later requests.
                If ArchivoSOAPEnviado <> "" Then
                    GetRawResponseSoapExtension.intervenido = False
                End If
                ' The response was reset to Nothing at the start, so after an exception this block
                ' is skipped and does not overwrite the raw reply that the catch block wrote to
                ' the same file.
                If ArchivoXMLRecibido <> "" And Not xcpeCartaPorteRespuesta Is Nothing Then
                    Try
                        Dim writer2x As StreamWriter
                        Dim xs2x As XmlSerializer = New XmlSerializer(GetType(WSAFIPFEC.CPETest.CartaPorteRespuesta))
                        writer2x = New StreamWriter(ArchivoXMLRecibido)
                        xs2x.Serialize(writer2x, xcpeCartaPorteRespuesta)
                        writer2x.Close()
                    Catch em As Exception
                        strArchivoXMLError = em.Message
                    End Try
                End If
            End If
        Else
            ' The production branch repeats the test flow with the CPE proxy types, the production
            ' URL and the xcpeReal... request and response fields.
            Dim xcpeinnerRealAuth As WSAFIPFEC.CPE.Auth = New WSAFIPFEC.CPE.Auth

            Try
                xcpeinnerRealAuth.cuitRepresentada = CLng(Me.cuit)
                xcpeinnerRealAuth.token = Me.cpetoken
                xcpeinnerRealAuth.sign = Me.cpesign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                blnResultado = False
                ' Unlike the test branch, a bad cuit ends the method here with False before any
                ' service object is created.
                Return False
            End Try


            Dim xcpeinnerRealCpeService As WSAFIPFEC.CPE.CpeService = New WSAFIPFEC.CPE.CpeService

            Try

                xcpeinnerRealCpeService.Url = cpeDireccionServicioURL


                If ProxyUserName = "" Then

                Else
                    xcpeinnerRealCpeService.Proxy = proxydatos()
                End If

                If ArchivoXMLEnviado <> "" Then
                    Try
                        Dim writerx As StreamWriter
                        Dim xsx As XmlSerializer = New XmlSerializer(GetType(WSAFIPFEC.CPE.RegresoOrigenAutomotorSolicitud))
                        writerx = New StreamWriter(ArchivoXMLEnviado)
                        xsx.Serialize(writerx, xcpeRealRegresoOrigenAutomotorSolicitud)
                        writerx.Close()
                    Catch em As Exception
                        strArchivoXMLError = em.Message
                    End Try
                End If

                xcpeinnerRealCpeService.ultimoxmlrecibido = ""
                capturarTrafico("", "WSAFIPFEC.CPE.CpeService".ToUpper, "regresoOrigenCPEAutomotor".ToUpper, False)

                If ArchivoSOAPEnviado = "" Then

                Else
                    GetRawResponseSoapExtension.intervenido = True
                End If

                If Not TimeOut = 0 Then
                    xcpeinnerRealCpeService.Timeout = TimeOut
                End If

                ' The production call uses the separate xcpeRealRegresoOrigenAutomotorSolicitud
                ' request, so a request filled only in the test field is not sent here.
                xcpeRealCartaPorteRespuesta = xcpeinnerRealCpeService.regresoOrigenCPEAutomotor(xcpeinnerRealAuth, xcpeRealRegresoOrigenAutomotorSolicitud)

                capturarTrafico("", "WSAFIPFEC.CPE.CpeService".ToUpper, "regresoOrigenCPEAutomotor".ToUpper, True)

                If ArchivoSOAPEnviado = "" Then

                Else
                    GetRawResponseSoapExtension.intervenido = False
                End If


                If xcpeRealCartaPorteRespuesta Is Nothing Then
                    blnResultado = False
                Else
                    blnResultado = True

                    If Not (xcpeRealCartaPorteRespuesta.errores Is Nothing) Then
                        ' Production errors go to cpeRealCargarErrores rather than
                        ' cpeCargarErrores, in keeping with the separate test and production
                        ' types.
                        cpeRealCargarErrores(xcpeRealCartaPorteRespuesta.errores, 0)
                    End If
                End If

            Catch ioex As System.InvalidOperationException 'este error se da cuando el retorno del XML no es el que se espera (error post 01/07/2013)
                iUltimoNumeroError = 95
                blnResultado = False
                If xcpeinnerRealCpeService.ultimoxmlrecibido = "" Then
                    strUltimoMensajeError = ioex.Message
                Else
                    strUltimoMensajeError = leerxmlsoaperror(xcpeinnerRealCpeService.ultimoxmlrecibido)
                End If

                If ArchivoXMLRecibido <> "" Then
                    Try
                        System.IO.File.WriteAllText(ArchivoXMLRecibido, xcpeinnerRealCpeService.ultimoxmlrecibido)
                    Catch eec As Exception
                        strArchivoXMLError = eec.Message
                    End Try
                End If
            Catch iex As System.Web.Services.Protocols.SoapHeaderException 'error de validacion o parseo del XML
                iUltimoNumeroError = 97
                blnResultado = False
                strUltimoMensajeError = leerxmlsoaperror(xcpeinnerRealCpeService.ultimoxmlrecibido)
                If ArchivoXMLRecibido <> "" Then
                    Try
                        System.IO.File.WriteAllText(ArchivoXMLRecibido, xcpeinnerRealCpeService.ultimoxmlrecibido)
                    Catch eec As Exception
                        strArchivoXMLError = eec.Message
                    End Try
                End If
            Catch ex As Exception
                strUltimoMensajeError = ex.Message
                iUltimoNumeroError = 66
                blnResultado = False
            End Try
            ' This mirrors the test branch and clears the SOAP capture flag even when the call
            ' threw, before the parsed reply is saved.
            If ArchivoSOAPEnviado <> "" Then
                GetRawResponseSoapExtension.intervenido = False
            End If
            ' The parsed production reply is serialized only when it exists, so the raw XML
            ' written by a catch block stays in the file after a failure.
            If ArchivoXMLRecibido <> "" And Not xcpeRealCartaPorteRespuesta Is Nothing Then
                Try
                    Dim writer2x As StreamWriter
                    Dim xs2x As XmlSerializer = New XmlSerializer(GetType(WSAFIPFEC.CPE.CartaPorteRespuesta))
                    writer2x = New StreamWriter(ArchivoXMLRecibido)
                    xs2x.Serialize(writer2x, xcpeRealCartaPorteRespuesta)
                    writer2x.Close()
                Catch em As Exception
                    strArchivoXMLError = em.Message
                End Try
            End If

        End If


        ' One exit point serves both branches, except the early Return on a bad cuit in
        ' production.
        Return blnResultado
    End Function


    '=========================NUEVO CARTA PORTE AUTOMOTOR V1.5 20-05-2016
    Friend Function cpe2RegresarAOrigen() As Boolean
        ' Follows the same sequence as the legacy body above, but with CPE2 and CPE2TEST proxy
        ' types, cpe2token and cpe2sign, the cpe2 URLs and the xcpe2... fields. It resets its own
        ' error counter and responses before any check, so a failed licence check still leaves
        ' both responses as Nothing.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim blnResultado As Boolean = True
        cpe2ErrorItemCantidad = 0

        xcpe2CartaPorteRespuesta = Nothing
        xcpe2RealCartaPorteRespuesta = Nothing
        Dim iIdx As Integer = 0

        ' Test mode needs no licence check; the licence gate below applies only to the production
        ' service.
        If Modo = modoFiscal.Test Then

            Dim xcpeinnerAuth2 As WSAFIPFEC.CPE2TEST.Auth = New WSAFIPFEC.CPE2TEST.Auth

            Try
                ' A cuit that cannot be converted gives code 55. blnResultado then stays False, so
                ' the service block is skipped and False is returned at the end.
                xcpeinnerAuth2.cuitRepresentada = CLng(Me.cuit)
                xcpeinnerAuth2.token = Me.cpe2token
                xcpeinnerAuth2.sign = Me.cpe2sign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                blnResultado = False
            End Try

            If blnResultado = True Then
                Dim xcpeinnerCpeService As WSAFIPFEC.CPE2TEST.CpeService = New WSAFIPFEC.CPE2TEST.CpeService

                Try
                    ' The CPE2 test address is used here, not the one used by cpeRegresarAOrigen.
                    xcpeinnerCpeService.Url = cpe2DireccionServicioTestURL

                    If ProxyUserName = "" Then

                    Else
                        xcpeinnerCpeService.Proxy = proxydatos()
                    End If

                    ' The dumped request is xcpe2RegresoOrigenAutomotorSolicitud, the same object
                    ' that is sent at the call below.
                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim writerx As StreamWriter
                            Dim xsx As XmlSerializer = New XmlSerializer(GetType(WSAFIPFEC.CPE2TEST.RegresoOrigenAutomotorSolicitud))
                            writerx = New StreamWriter(ArchivoXMLEnviado)
                            xsx.Serialize(writerx, xcpe2RegresoOrigenAutomotorSolicitud)
                            writerx.Close()
                        Catch em As Exception
                            strArchivoXMLError = em.Message
                        End Try
                    End If


                    ' The raw-reply buffer is emptied before the call so that the 95 branch can
                    ' fall back to the exception message when nothing was received.
                    xcpeinnerCpeService.ultimoxmlrecibido = ""
                    capturarTrafico("", "WSAFIPFEC.CPE2test.CpeService".ToUpper, "regresoOrigenCPEAutomotor".ToUpper, False)


                    If ArchivoSOAPEnviado = "" Then

                    Else
                        GetRawResponseSoapExtension.intervenido = True
                    End If


                    If Not TimeOut = 0 Then
                        xcpeinnerCpeService.Timeout = TimeOut
                    End If

                    ' The call is made with the CPE2 credentials in xcpeinnerAuth2, and the reply
                    ' goes to xcpe2CartaPorteRespuesta.
                    xcpe2CartaPorteRespuesta = xcpeinnerCpeService.regresoOrigenCPEAutomotor(xcpeinnerAuth2, xcpe2RegresoOrigenAutomotorSolicitud)


                    capturarTrafico("", "WSAFIPFEC.CPE2test.CpeService".ToUpper, "regresoOrigenCPEAutomotor".ToUpper, True)

                    If ArchivoSOAPEnviado = "" Then

                    Else
                        GetRawResponseSoapExtension.intervenido = False
                    End If

                    ' As in the legacy path, Nothing gives False with error code 0, and a reply
                    ' with errores still gives True.
                    If xcpe2CartaPorteRespuesta Is Nothing Then
                        blnResultado = False
                    Else
                        blnResultado = True

                        If Not (xcpe2CartaPorteRespuesta.errores Is Nothing) Then
                            ' The errors of the CPE2 test reply are loaded through
                            ' cpe2CargarErrores, with 0 as the second argument, the same as the
                            ' other paths.
                            cpe2CargarErrores(xcpe2CartaPorteRespuesta.errores, 0)
                        End If
                    End If

                Catch ioex As System.InvalidOperationException 'este error se da cuando el retorno del XML no es el que se espera (error post 01/07/2013)
                    ' The same fault codes as the legacy path apply here: 95 for an unreadable
                    ' reply, 97 for header faults and 66 for anything else.
                    iUltimoNumeroError = 95
                    blnResultado = False
                    If xcpeinnerCpeService.ultimoxmlrecibido = "" Then
                        strUltimoMensajeError = ioex.Message
                    Else
                        strUltimoMensajeError = leerxmlsoaperror(xcpeinnerCpeService.ultimoxmlrecibido)
                    End If

                    If ArchivoXMLRecibido <> "" Then
                        Try
                            System.IO.File.WriteAllText(ArchivoXMLRecibido, xcpeinnerCpeService.ultimoxmlrecibido)
                        Catch eec As Exception
                            strArchivoXMLError = eec.Message
                        End Try
                    End If

                Catch iex As System.Web.Services.Protocols.SoapHeaderException 'error de validacion o parseo del XML
                    iUltimoNumeroError = 97
                    blnResultado = False
                    strUltimoMensajeError = leerxmlsoaperror(xcpeinnerCpeService.ultimoxmlrecibido)
                    If ArchivoXMLRecibido <> "" Then
                        Try
                            System.IO.File.WriteAllText(ArchivoXMLRecibido, xcpeinnerCpeService.ultimoxmlrecibido)
                        Catch eec As Exception
                            strArchivoXMLError = eec.Message
                        End Try
                    End If
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    blnResultado = False
                End Try
                ' Cleared again after the Try so that an exception during the call cannot leave
                ' SOAP capture switched on.
                If ArchivoSOAPEnviado <> "" Then
                    GetRawResponseSoapExtension.intervenido = False
                End If
                ' Skipped when the call threw, because the response was set to Nothing at the
                ' start, which preserves the raw reply already written by the catch.
                If ArchivoXMLRecibido <> "" And Not xcpe2CartaPorteRespuesta Is Nothing Then
                    Try
                        Dim writer2x As StreamWriter
                        Dim xs2x As XmlSerializer = New XmlSerializer(GetType(WSAFIPFEC.CPE2TEST.CartaPorteRespuesta))
                        writer2x = New StreamWriter(ArchivoXMLRecibido)
                        xs2x.Serialize(writer2x, xcpe2CartaPorteRespuesta)
                        writer2x.Close()
                    Catch em As Exception
                        strArchivoXMLError = em.Message
                    End Try
                End If
            End If
        Else
            ' Production requires either licence entry 30 or entry 35 to read "SI". Both lookups
            ' are evaluated because Or does not short-circuit.
            If getLicenciaInfo(30, 0) = "SI" Or getLicenciaInfo(35, 0) = "SI" Then

            Else

                ' The message comes from getLicenciaMal, but iUltimoNumeroError stays 0, so
                ' callers must check the Boolean result or the message and not the code alone.
                strUltimoMensajeError = getLicenciaMal()
                Return False

            End If

            Dim xcpeinnerRealAuth2 As WSAFIPFEC.CPE2.Auth = New WSAFIPFEC.CPE2.Auth

            Try
                xcpeinnerRealAuth2.cuitRepresentada = CLng(Me.cuit)
                xcpeinnerRealAuth2.token = Me.cpe2token
                xcpeinnerRealAuth2.sign = Me.cpe2sign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                blnResultado = False
                ' In production a bad cuit returns at once, before any service object exists,
                ' which also skips the SOAP flag cleanup that is not needed at this point.
                Return False
            End Try


            Dim xcpeinnerRealCpeService As WSAFIPFEC.CPE2.CpeService = New WSAFIPFEC.CPE2.CpeService

            Try
                ' The production CPE2 address is used; every other setting here follows the test
                ' branch.
                xcpeinnerRealCpeService.Url = cpe2DireccionServicioURL


                If ProxyUserName = "" Then

                Else
                    xcpeinnerRealCpeService.Proxy = proxydatos()
                End If

                If ArchivoXMLEnviado <> "" Then
                    Try
                        Dim writerx As StreamWriter
                        Dim xsx As XmlSerializer = New XmlSerializer(GetType(WSAFIPFEC.CPE2.RegresoOrigenAutomotorSolicitud))
                        writerx = New StreamWriter(ArchivoXMLEnviado)
                        xsx.Serialize(writerx, xcpe2RealRegresoOrigenAutomotorSolicitud)
                        writerx.Close()
                    Catch em As Exception
                        strArchivoXMLError = em.Message
                    End Try
                End If

                xcpeinnerRealCpeService.ultimoxmlrecibido = ""
                capturarTrafico("", "WSAFIPFEC.CPE2.CpeService".ToUpper, "regresoOrigenCPEAutomotor".ToUpper, False)


                If ArchivoSOAPEnviado = "" Then

                Else
                    GetRawResponseSoapExtension.intervenido = True
                End If


                If Not TimeOut = 0 Then
                    xcpeinnerRealCpeService.Timeout = TimeOut
                End If

                ' The production call sends xcpe2RealRegresoOrigenAutomotorSolicitud, which is
                ' filled separately from the test request.
                xcpe2RealCartaPorteRespuesta = xcpeinnerRealCpeService.regresoOrigenCPEAutomotor(xcpeinnerRealAuth2, xcpe2RealRegresoOrigenAutomotorSolicitud)


                capturarTrafico("", "WSAFIPFEC.CPE2.CpeService".ToUpper, "regresoOrigenCPEAutomotor".ToUpper, True)

                If ArchivoSOAPEnviado = "" Then

                Else
                    GetRawResponseSoapExtension.intervenido = False
                End If


                ' A Nothing reply gives False with code 0. A reply with errores gives True, and
                ' the errors go to cpe2RealCargarErrores.
                If xcpe2RealCartaPorteRespuesta Is Nothing Then
                    blnResultado = False
                Else
                    blnResultado = True

                    If Not (xcpe2RealCartaPorteRespuesta.errores Is Nothing) Then
                        cpe2RealCargarErrores(xcpe2RealCartaPorteRespuesta.errores, 0)
                    End If
                End If

            Catch ioex As System.InvalidOperationException 'este error se da cuando el retorno del XML no es el que se espera (error post 01/07/2013)
                ' The message comes from the raw SOAP text when any arrived, otherwise from the
                ' exception, and that raw text is saved when ArchivoXMLRecibido is set.
                iUltimoNumeroError = 95
                blnResultado = False
                If xcpeinnerRealCpeService.ultimoxmlrecibido = "" Then
                    strUltimoMensajeError = ioex.Message
                Else
                    strUltimoMensajeError = leerxmlsoaperror(xcpeinnerRealCpeService.ultimoxmlrecibido)
                End If

                If ArchivoXMLRecibido <> "" Then
                    Try
                        System.IO.File.WriteAllText(ArchivoXMLRecibido, xcpeinnerRealCpeService.ultimoxmlrecibido)
                    Catch eec As Exception
                        strArchivoXMLError = eec.Message
                    End Try
                End If
            Catch iex As System.Web.Services.Protocols.SoapHeaderException 'error de validacion o parseo del XML
                iUltimoNumeroError = 97
                blnResultado = False
                strUltimoMensajeError = leerxmlsoaperror(xcpeinnerRealCpeService.ultimoxmlrecibido)
                If ArchivoXMLRecibido <> "" Then
                    Try
                        System.IO.File.WriteAllText(ArchivoXMLRecibido, xcpeinnerRealCpeService.ultimoxmlrecibido)
                    Catch eec As Exception
                        strArchivoXMLError = eec.Message
                    End Try
                End If
            Catch ex As Exception
                strUltimoMensajeError = ex.Message
                iUltimoNumeroError = 66
                blnResultado = False
            End Try
            If ArchivoSOAPEnviado <> "" Then
                GetRawResponseSoapExtension.intervenido = False
            End If
            ' The parsed production reply is saved only if the call completed, so the file holds
            ' either the typed reply or the raw fault text, depending on the outcome.
            If ArchivoXMLRecibido <> "" And Not xcpe2RealCartaPorteRespuesta Is Nothing Then
                Try
                    Dim writer2x As StreamWriter
                    Dim xs2x As XmlSerializer = New XmlSerializer(GetType(WSAFIPFEC.CPE2.CartaPorteRespuesta))
                    writer2x = New StreamWriter(ArchivoXMLRecibido)
                    xs2x.Serialize(writer2x, xcpe2RealCartaPorteRespuesta)
                    writer2x.Close()
                Catch em As Exception
                    strArchivoXMLError = em.Message
                End Try
            End If

        End If


        ' False here means the licence gate, the credentials, the transport or a Nothing reply
        ' stopped the request. Service-side errores can still come with True.
        Return blnResultado
    End Function

End Class
