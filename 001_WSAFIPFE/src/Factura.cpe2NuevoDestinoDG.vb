' Sends a new-destination request for a carta de porte to the CPE SOAP service in two variants, an
' automotor DG one and an emission-destination DG one, and leaves the answer and any error in
' shared fields of Factura. Both functions follow the same path: clear the last error and both
' response fields, then choose the test or production proxy classes by Modo. They build an Auth
' from cuit, cpe2token and cpe2sign, set URL, proxy and timeout, optionally save the request, call
' the service, then save the reply and load its errors. The test path reads the xcpe2 request
' fields and the production path the xcpe2Real ones, so the caller must fill the set that matches
' Modo beforehand. Only the production path checks the licence.
Imports WSAFIPFEC.WSHOMO.FEDummy
Imports WSAFIPFEC.WSHOMO.Service
Imports System.Web.Services.Protocols
Imports System.IO
Imports System.Web

Imports Google.GData.Client
Imports Google.GData.Spreadsheets
Imports MySql.Data.MySqlClient
Imports System.ServiceModel
Imports System.Xml.Serialization
Imports System.Net.Mail
Imports System.Math
Imports System.Xml
Imports QRCoder
Imports System.Web.Script.Serialization

Imports System.Data.OleDb
Imports System.Data.Odbc
Imports WSAFIPFE.Comunes

Partial Public Class Factura

    ''' <summary>
    ''' Returns True when the automotor DG call got a non-null reply, even if that reply carries
    ''' errors. It returns False when building credentials fails, the call throws, the reply is
    ''' Nothing or the licence check fails. Callers must look at the errors loaded by
    ''' cpe2CargarErrores or cpe2RealCargarErrores, not only at the Boolean.
    ''' </summary>
    Friend Function cpe2NuevoDestinoDG() As Boolean
        ' Error state is cleared first so a message or number from an earlier call is never
        ' reported for this one.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        ' Assigning the function name sets the default result; later steps only lower it to False.
        ' The value after the credential step decides whether the service is called at all.
        cpe2NuevoDestinoDG = True
        cpe2ErrorItemCantidad = 0

        ' Both mode-specific reply fields are cleared. After a test-mode call the production field
        ' is Nothing and vice versa, and a failed call leaves no stale reply behind.
        xcpe2CartaPorteRespuesta = Nothing
        xcpe2RealCartaPorteRespuesta = Nothing

        Dim intentos As Integer = 0

        ' Modo picks the proxy namespace: CPE2TEST types with cpe2DireccionServicioTestURL in
        ' test, CPE2 types with cpe2DireccionServicioURL otherwise. The two sets of types are
        ' distinct, which is why each branch repeats the whole sequence.
        If Modo = modoFiscal.Test Then

            Dim cpe2Auth As New WSAFIPFEC.CPE2TEST.Auth
            Try
                'hace el objeto de validacion
                cpe2Auth.cuitRepresentada = cuit
                cpe2Auth.token = cpe2token
                cpe2Auth.sign = cpe2sign

            Catch ex As Exception
                ' Code 55 marks a failure while filling the credentials; the result becomes False
                ' and the If below skips the service call.
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                cpe2NuevoDestinoDG = False
            End Try


            If cpe2NuevoDestinoDG Then

                Dim cpe2Servicio As New WSAFIPFEC.CPE2TEST.CpeService

                Try
                    'pone las caracteristicas para WSCLIENTE
                    cpe2Servicio.Url = cpe2DireccionServicioTestURL

                    'le pone el proxy
                    If ProxyUserName = "" Then
                    Else
                        ' A proxy is attached only when ProxyUserName is non-empty; with an empty
                        ' name the service object keeps its default proxy.
                        cpe2Servicio.Proxy = proxydatos()
                    End If

                    ' When ArchivoXMLEnviado names a file, the request object is serialized to it
                    ' before sending, and the new StreamWriter replaces any existing file. A
                    ' failure here only records its message in strArchivoXMLError and does not
                    ' stop the call.
                    If ArchivoXMLEnviado = "" Then
                    Else
                        'guarda el xml de lo que se envio
                        Try

                            Dim writer As System.IO.StreamWriter
                            Dim serializer As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFEC.CPE2TEST.NuevoDestinoDestinatarioAutomotorDGSolicitud))
                            writer = New System.IO.StreamWriter(ArchivoXMLEnviado)
                            serializer.Serialize(writer, xcpe2NuevoDestinoDestinatarioAutmotorDGSolicitud)
                            writer.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If
                    ' Cleared before the call so the catch blocks can tell whether a raw reply
                    ' arrived. If it is empty the exception message is used; otherwise the
                    ' captured XML is passed to leerxmlsoaperror.
                    cpe2Servicio.ultimoxmlrecibido = ""
                    ' capturarTrafico is called with False before the request and with True after
                    ' it, bracketing the exchange under the upper-cased service and operation
                    ' names.
                    capturarTrafico("", "WSAFIPFEC.CPE2test.CpeService".ToUpper, "nuevoDestinoDestinatarioCPEAutomotor".ToUpper, False)
                    ' The shared raw-SOAP flag is raised only when ArchivoSOAPEnviado is set. It
                    ' is lowered right after the call, and again after the Try in case an
                    ' exception skipped that step.
                    If ArchivoSOAPEnviado = "" Then
                    Else
                        'guarda el xml de lo que se envio
                        GetRawResponseSoapExtension.intervenido = True
                    End If

                    ' A TimeOut of 0 keeps the service object's own timeout; any other value, for
                    ' example 30000, is copied unchanged.
                    If TimeOut = 0 Then
                    Else
                        cpe2Servicio.Timeout = TimeOut
                    End If


                    'lanza la consulta de comprobante
                    xcpe2CartaPorteRespuesta = cpe2Servicio.nuevoDestinoDestinatarioCPEAutomotorDG(cpe2Auth, xcpe2NuevoDestinoDestinatarioAutmotorDGSolicitud)

                    If ArchivoSOAPEnviado = "" Then
                    Else
                        GetRawResponseSoapExtension.intervenido = False
                    End If

                    capturarTrafico("", "WSAFIPFEC.CPE2test.CpeService".ToUpper, "nuevoDestinoDestinatarioCPEAutomotor".ToUpper, True)

                    'fin comprobante
                    If xcpe2CartaPorteRespuesta Is Nothing Then
                        ' A Nothing reply returns False at once, with no message or number set and
                        ' no ArchivoXMLRecibido written. The SOAP flag has already been lowered
                        ' just above.
                        cpe2NuevoDestinoDG = False
                        Exit Function
                    End If

                    cpe2NuevoDestinoDG = True


                    ' A reply that lists errores still leaves the result True; the list is handed
                    ' to cpe2CargarErrores with 0 as the second argument.
                    If Not xcpe2CartaPorteRespuesta.errores Is Nothing Then
                        'hay errores
                        cpe2CargarErrores(xcpe2CartaPorteRespuesta.errores, 0)
                    End If

                Catch ex1 As InvalidOperationException
                    ' Code 95 marks an InvalidOperationException. The message comes from the
                    ' captured reply when there is one, and that raw text is also written to
                    ' ArchivoXMLRecibido if a file is named.
                    iUltimoNumeroError = 95
                    cpe2NuevoDestinoDG = False
                    If cpe2Servicio.ultimoxmlrecibido = "" Then
                        strUltimoMensajeError = ex1.Message
                    Else
                        strUltimoMensajeError = leerxmlsoaperror(cpe2Servicio.ultimoxmlrecibido)

                    End If

                    If ArchivoXMLRecibido = "" Then
                    Else
                        Try

                            File.WriteAllText(ArchivoXMLRecibido, cpe2Servicio.ultimoxmlrecibido)

                        Catch ex2 As Exception
                            strArchivoXMLError = ex2.Message
                        End Try
                    End If

                Catch ex6 As SoapHeaderException

                    ' Code 97 marks a SoapHeaderException; unlike the branch above, the captured
                    ' reply is always passed to leerxmlsoaperror, even when it is empty.
                    iUltimoNumeroError = 97
                    cpe2NuevoDestinoDG = False

                    strUltimoMensajeError = leerxmlsoaperror(cpe2Servicio.ultimoxmlrecibido)


                    If ArchivoXMLRecibido = "" Then
                    Else
                        Try

                            File.WriteAllText(ArchivoXMLRecibido, cpe2Servicio.ultimoxmlrecibido)

                        Catch ex2 As Exception
                            strArchivoXMLError = ex2.Message
                        End Try
                    End If

                Catch ex As Exception

                    ' Any other failure, including one raised inside cpe2CargarErrores, gets code
                    ' 66 and the exception's own message.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66

                    cpe2NuevoDestinoDG = False

                End Try
                ' Repeats the reset because an exception from the call jumps past the one after
                ' it, and the flag must not stay raised for later calls.
                If ArchivoSOAPEnviado <> "" Then
                    GetRawResponseSoapExtension.intervenido = False
                End If

                ' The deserialized reply overwrites ArchivoXMLRecibido only when one exists. After
                ' a failed call the reply field is Nothing, so the raw text written by a catch
                ' block stays in the file.
                If ArchivoXMLRecibido = "" Then
                ElseIf xcpe2CartaPorteRespuesta Is Nothing Then
                Else

                    Try

                        Dim writer As System.IO.StreamWriter
                        Dim serializer As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFEC.CPE2TEST.CartaPorteRespuesta))
                        writer = New System.IO.StreamWriter(ArchivoXMLRecibido)
                        serializer.Serialize(writer, xcpe2CartaPorteRespuesta)
                        writer.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If

            End If


        Else


            ' Production calls go ahead only if either licence entry returns "SI"; Or evaluates
            ' both getLicenciaInfo calls. Otherwise the text from getLicenciaMal is stored and
            ' False is returned, leaving iUltimoNumeroError at 0.
            If getLicenciaInfo(30, 0) = "SI" Or getLicenciaInfo(37, 0) = "SI" Then
                'nada
            Else
                strUltimoMensajeError = getLicenciaMal()
                Return False
            End If


            ' Same credential step as in test mode, but built with the production Auth type.
            Dim cpe2Auth As New WSAFIPFEC.CPE2.Auth
            Try
                'hace el objeto de validacion
                cpe2Auth.cuitRepresentada = cuit
                cpe2Auth.token = cpe2token
                cpe2Auth.sign = cpe2sign

            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                cpe2NuevoDestinoDG = False
            End Try


            If cpe2NuevoDestinoDG Then

                Dim cpe2Servicio As New WSAFIPFEC.CPE2.CpeService

                Try
                    'pone las caracteristicas para WSCLIENTE
                    cpe2Servicio.Url = cpe2DireccionServicioURL

                    'le pone el proxy
                    If ProxyUserName = "" Then
                    Else
                        cpe2Servicio.Proxy = proxydatos()
                    End If

                    If ArchivoXMLEnviado = "" Then
                    Else
                        'guarda el xml de lo que se envio
                        Try

                            Dim writer As System.IO.StreamWriter
                            Dim serializer As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFEC.CPE2.NuevoDestinoDestinatarioAutomotorDGSolicitud))
                            writer = New System.IO.StreamWriter(ArchivoXMLEnviado)
                            ' Production saves and sends
                            ' xcpe2RealNuevoDestinoDestinatarioAutmotorDGSolicitud, not the test
                            ' field.
                            serializer.Serialize(writer, xcpe2RealNuevoDestinoDestinatarioAutmotorDGSolicitud)
                            writer.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If
                    ' Emptied so the catch blocks below can choose between the exception text and
                    ' the parsed reply.
                    cpe2Servicio.ultimoxmlrecibido = ""
                    capturarTrafico("", "WSAFIPFEC.CPE2.CpeService".ToUpper, "nuevoDestinoDestinatarioCPEAutomotorDG".ToUpper, False)
                    If ArchivoSOAPEnviado = "" Then
                    Else
                        'guarda el xml de lo que se envio
                        GetRawResponseSoapExtension.intervenido = True
                    End If

                    If TimeOut = 0 Then
                    Else
                        ' Zero again means the proxy's own timeout is kept.
                        cpe2Servicio.Timeout = TimeOut
                    End If


                    'lanza la consulta de comprobante
                    xcpe2RealCartaPorteRespuesta = cpe2Servicio.nuevoDestinoDestinatarioCPEAutomotorDG(cpe2Auth, xcpe2RealNuevoDestinoDestinatarioAutmotorDGSolicitud)

                    If ArchivoSOAPEnviado = "" Then
                    Else
                        GetRawResponseSoapExtension.intervenido = False
                    End If

                    capturarTrafico("", "WSAFIPFEC.CPE2.CpeService".ToUpper, "nuevoDestinoDestinatarioCPEAutomotorDG".ToUpper, True)

                    'fin comprobante
                    If xcpe2RealCartaPorteRespuesta Is Nothing Then
                        ' As in test mode, a Nothing reply ends the function with False and no
                        ' message.
                        cpe2NuevoDestinoDG = False
                        Exit Function
                    End If

                    cpe2NuevoDestinoDG = True


                    ' Production errors go to cpe2RealCargarErrores, the counterpart typed for
                    ' CPE2 replies; the result stays True.
                    If Not xcpe2RealCartaPorteRespuesta.errores Is Nothing Then
                        'hay errores
                        cpe2RealCargarErrores(xcpe2RealCartaPorteRespuesta.errores, 0)
                    End If

                Catch ex1 As InvalidOperationException
                    ' Same code 95 handling as the test branch, reading the production service's
                    ' captured reply.
                    iUltimoNumeroError = 95
                    cpe2NuevoDestinoDG = False
                    If cpe2Servicio.ultimoxmlrecibido = "" Then
                        strUltimoMensajeError = ex1.Message
                    Else
                        strUltimoMensajeError = leerxmlsoaperror(cpe2Servicio.ultimoxmlrecibido)

                    End If

                    If ArchivoXMLRecibido = "" Then
                    Else
                        Try

                            File.WriteAllText(ArchivoXMLRecibido, cpe2Servicio.ultimoxmlrecibido)

                        Catch ex2 As Exception
                            strArchivoXMLError = ex2.Message
                        End Try
                    End If

                Catch ex6 As SoapHeaderException

                    ' Code 97 again parses whatever reply text was captured.
                    iUltimoNumeroError = 97
                    cpe2NuevoDestinoDG = False

                    strUltimoMensajeError = leerxmlsoaperror(cpe2Servicio.ultimoxmlrecibido)


                    If ArchivoXMLRecibido = "" Then
                    Else
                        Try

                            File.WriteAllText(ArchivoXMLRecibido, cpe2Servicio.ultimoxmlrecibido)

                        Catch ex2 As Exception
                            strArchivoXMLError = ex2.Message
                        End Try
                    End If

                Catch ex As Exception

                    ' Code 66 catches everything else, including failures while loading errors.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66

                    cpe2NuevoDestinoDG = False

                End Try
                ' Needed when the call threw before the flag was lowered.
                If ArchivoSOAPEnviado <> "" Then
                    GetRawResponseSoapExtension.intervenido = False
                End If

                ' Only a non-null production reply is serialized, replacing any raw text a catch
                ' block wrote.
                If ArchivoXMLRecibido = "" Then
                ElseIf xcpe2RealCartaPorteRespuesta Is Nothing Then
                Else

                    Try

                        Dim writer As System.IO.StreamWriter
                        Dim serializer As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFEC.CPE2.CartaPorteRespuesta))
                        writer = New System.IO.StreamWriter(ArchivoXMLRecibido)
                        serializer.Serialize(writer, xcpe2RealCartaPorteRespuesta)
                        writer.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If

            End If

        End If

    End Function
    ''' <summary>
    ''' Emission-destination variant of the same exchange. cpeVersion 0 or 1 returns False before
    ''' the error state is reset, so iUltimoNumeroError keeps whatever an earlier call left. For
    ''' example, cpeVersion 2 falls to Case Else and proceeds.
    ''' </summary>
    Public Function cpeNuevoDestinoEmision() As Boolean
        Select Case cpeVersion
            Case 0, 1
                strUltimoMensajeError = "No soportado en el servidor CPE"
                Return False
            Case Else
                'nada
        End Select


        ' From here the flow mirrors cpe2NuevoDestinoDG step by step, including codes 55, 95, 97
        ' and 66.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        cpeNuevoDestinoEmision = True
        cpe2ErrorItemCantidad = 0

        ' Clearing both reply fields keeps a previous answer from surviving a failed or other-mode
        ' call.
        xcpe2CartaPorteRespuesta = Nothing
        xcpe2RealCartaPorteRespuesta = Nothing

        Dim intentos As Integer = 0

        If Modo = modoFiscal.Test Then

            Dim cpe2Auth As New WSAFIPFEC.CPE2TEST.Auth
            Try
                'hace el objeto de validacion
                cpe2Auth.cuitRepresentada = cuit
                cpe2Auth.token = cpe2token
                cpe2Auth.sign = cpe2sign

            Catch ex As Exception
                ' A failed credential step skips the service call through the If below.
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                cpeNuevoDestinoEmision = False
            End Try


            If cpeNuevoDestinoEmision Then

                Dim cpe2Servicio As New WSAFIPFEC.CPE2TEST.CpeService

                Try
                    'pone las caracteristicas para WSCLIENTE
                    cpe2Servicio.Url = cpe2DireccionServicioTestURL

                    'le pone el proxy
                    If ProxyUserName = "" Then
                    Else
                        cpe2Servicio.Proxy = proxydatos()
                    End If

                    ' The emission request is dumped before sending; a write failure only sets
                    ' strArchivoXMLError.
                    If ArchivoXMLEnviado = "" Then
                    Else
                        'guarda el xml de lo que se envio
                        Try

                            Dim writer As System.IO.StreamWriter
                            Dim serializer As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFEC.CPE2TEST.NuevoDestinoDestinatarioEmisionDestinoDGSolicitud))
                            writer = New System.IO.StreamWriter(ArchivoXMLEnviado)
                            ' Test mode sends
                            ' xcpe2NuevoDestinoDestinatarioEmisionDestinoDGSolicitud, which must
                            ' be filled before this call.
                            serializer.Serialize(writer, xcpe2NuevoDestinoDestinatarioEmisionDestinoDGSolicitud)
                            writer.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If
                    ' Emptied before the call so the catch blocks know whether any raw reply
                    ' exists.
                    cpe2Servicio.ultimoxmlrecibido = ""
                    capturarTrafico("", "WSAFIPFEC.CPE2test.CpeService".ToUpper, "nuevoDestinoDestinatarioCPEEmisionDestinoDG".ToUpper, False)
                    ' Raised only while this request is in flight; it is lowered after the call
                    ' and after the Try.
                    If ArchivoSOAPEnviado = "" Then
                    Else
                        'guarda el xml de lo que se envio
                        GetRawResponseSoapExtension.intervenido = True
                    End If

                    ' A TimeOut of 0 leaves the default in place.
                    If TimeOut = 0 Then
                    Else
                        cpe2Servicio.Timeout = TimeOut
                    End If


                    'lanza la consulta de comprobante
                    xcpe2CartaPorteRespuesta = cpe2Servicio.nuevoDestinoDestinatarioCPEEmisionDestinoDG(cpe2Auth, xcpe2NuevoDestinoDestinatarioEmisionDestinoDGSolicitud)

                    If ArchivoSOAPEnviado = "" Then
                    Else
                        GetRawResponseSoapExtension.intervenido = False
                    End If

                    capturarTrafico("", "WSAFIPFEC.CPE2test.CpeService".ToUpper, "nuevoDestinoDestinatarioCPEEmisionDestinoDG".ToUpper, True)

                    'fin comprobante
                    If xcpe2CartaPorteRespuesta Is Nothing Then
                        ' A Nothing reply gives False without a message and skips saving the
                        ' reply.
                        cpeNuevoDestinoEmision = False
                        Exit Function
                    End If

                    cpeNuevoDestinoEmision = True


                    ' Errors in the reply are loaded but do not change the True result.
                    If Not xcpe2CartaPorteRespuesta.errores Is Nothing Then
                        'hay errores
                        cpe2CargarErrores(xcpe2CartaPorteRespuesta.errores, 0)
                    End If

                Catch ex1 As InvalidOperationException
                    ' Code 95 uses the raw reply when captured, else the exception text, and saves
                    ' the raw reply if asked.
                    iUltimoNumeroError = 95
                    cpeNuevoDestinoEmision = False
                    If cpe2Servicio.ultimoxmlrecibido = "" Then
                        strUltimoMensajeError = ex1.Message
                    Else
                        strUltimoMensajeError = leerxmlsoaperror(cpe2Servicio.ultimoxmlrecibido)

                    End If

                    If ArchivoXMLRecibido = "" Then
                    Else
                        Try

                            File.WriteAllText(ArchivoXMLRecibido, cpe2Servicio.ultimoxmlrecibido)

                        Catch ex2 As Exception
                            strArchivoXMLError = ex2.Message
                        End Try
                    End If

                Catch ex6 As SoapHeaderException

                    ' Code 97 always parses the captured reply text.
                    iUltimoNumeroError = 97
                    cpeNuevoDestinoEmision = False

                    strUltimoMensajeError = leerxmlsoaperror(cpe2Servicio.ultimoxmlrecibido)


                    If ArchivoXMLRecibido = "" Then
                    Else
                        Try

                            File.WriteAllText(ArchivoXMLRecibido, cpe2Servicio.ultimoxmlrecibido)

                        Catch ex2 As Exception
                            strArchivoXMLError = ex2.Message
                        End Try
                    End If

                Catch ex As Exception

                    ' Any other exception gets code 66.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66

                    cpeNuevoDestinoEmision = False

                End Try
                ' Ensures the shared flag is lowered even when the call threw.
                If ArchivoSOAPEnviado <> "" Then
                    GetRawResponseSoapExtension.intervenido = False
                End If

                ' Serializing a real reply replaces any raw error text saved in the catch blocks.
                If ArchivoXMLRecibido = "" Then
                ElseIf xcpe2CartaPorteRespuesta Is Nothing Then
                Else

                    Try

                        Dim writer As System.IO.StreamWriter
                        Dim serializer As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFEC.CPE2TEST.CartaPorteRespuesta))
                        writer = New System.IO.StreamWriter(ArchivoXMLRecibido)
                        serializer.Serialize(writer, xcpe2CartaPorteRespuesta)
                        writer.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If

            End If


        Else


            ' Same licence gate as the automotor variant; failing it returns False with only the
            ' message set.
            If getLicenciaInfo(30, 0) = "SI" Or getLicenciaInfo(37, 0) = "SI" Then
                'nada
            Else
                strUltimoMensajeError = getLicenciaMal()
                Return False
            End If


            ' The production Auth type is needed because the CPE2 service does not take the test
            ' one.
            Dim cpe2Auth As New WSAFIPFEC.CPE2.Auth
            Try
                'hace el objeto de validacion
                cpe2Auth.cuitRepresentada = cuit
                cpe2Auth.token = cpe2token
                cpe2Auth.sign = cpe2sign

            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                cpeNuevoDestinoEmision = False
            End Try


            If cpeNuevoDestinoEmision Then

                Dim cpe2Servicio As New WSAFIPFEC.CPE2.CpeService

                Try
                    'pone las caracteristicas para WSCLIENTE
                    cpe2Servicio.Url = cpe2DireccionServicioURL

                    If ProxyUserName = "" Then
                    Else
                        ' The proxy is set only for a non-empty ProxyUserName.
                        cpe2Servicio.Proxy = proxydatos()
                    End If

                    If ArchivoXMLEnviado = "" Then
                    Else
                        'guarda el xml de lo que se envio
                        Try

                            Dim writer As System.IO.StreamWriter
                            Dim serializer As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFEC.CPE2.NuevoDestinoDestinatarioEmisionDestinoDGSolicitud))
                            writer = New System.IO.StreamWriter(ArchivoXMLEnviado)
                            ' Production sends the xcpe2Real emission request field.
                            serializer.Serialize(writer, xcpe2RealNuevoDestinoDestinatarioEmisionDestinoDGSolicitud)
                            writer.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If
                    ' Reset so the error branches see only this call's reply.
                    cpe2Servicio.ultimoxmlrecibido = ""
                    capturarTrafico("", "WSAFIPFEC.CPE2.CpeService".ToUpper, "nuevoDestinoDestinatarioCPEEmisionDestinoDG".ToUpper, False)
                    If ArchivoSOAPEnviado = "" Then
                    Else
                        'guarda el xml de lo que se envio
                        GetRawResponseSoapExtension.intervenido = True
                    End If

                    If TimeOut = 0 Then
                    Else
                        ' Non-zero TimeOut values are applied unchanged.
                        cpe2Servicio.Timeout = TimeOut
                    End If


                    'lanza la consulta de comprobante
                    xcpe2RealCartaPorteRespuesta = cpe2Servicio.nuevoDestinoDestinatarioCPEEmisionDestinoDG(cpe2Auth, xcpe2RealNuevoDestinoDestinatarioEmisionDestinoDGSolicitud)

                    If ArchivoSOAPEnviado = "" Then
                    Else
                        GetRawResponseSoapExtension.intervenido = False
                    End If

                    capturarTrafico("", "WSAFIPFEC.CPE2.CpeService".ToUpper, "nuevoDestinoDestinatarioCPEEmisionDestinoDG".ToUpper, True)

                    'fin comprobante
                    If xcpe2RealCartaPorteRespuesta Is Nothing Then
                        ' A Nothing reply returns False with no message or number.
                        cpeNuevoDestinoEmision = False
                        Exit Function
                    End If

                    cpeNuevoDestinoEmision = True


                    ' The production error list is loaded through cpe2RealCargarErrores with 0 as
                    ' the second argument.
                    If Not xcpe2RealCartaPorteRespuesta.errores Is Nothing Then
                        'hay errores
                        cpe2RealCargarErrores(xcpe2RealCartaPorteRespuesta.errores, 0)
                    End If

                Catch ex1 As InvalidOperationException
                    ' Code 95, with the message taken from the captured reply when one exists.
                    iUltimoNumeroError = 95
                    cpeNuevoDestinoEmision = False
                    If cpe2Servicio.ultimoxmlrecibido = "" Then
                        strUltimoMensajeError = ex1.Message
                    Else
                        strUltimoMensajeError = leerxmlsoaperror(cpe2Servicio.ultimoxmlrecibido)

                    End If

                    If ArchivoXMLRecibido = "" Then
                    Else
                        Try

                            File.WriteAllText(ArchivoXMLRecibido, cpe2Servicio.ultimoxmlrecibido)

                        Catch ex2 As Exception
                            strArchivoXMLError = ex2.Message
                        End Try
                    End If

                Catch ex6 As SoapHeaderException

                    ' Code 97 parses the captured reply even if it is empty.
                    iUltimoNumeroError = 97
                    cpeNuevoDestinoEmision = False

                    strUltimoMensajeError = leerxmlsoaperror(cpe2Servicio.ultimoxmlrecibido)


                    If ArchivoXMLRecibido = "" Then
                    Else
                        Try

                            File.WriteAllText(ArchivoXMLRecibido, cpe2Servicio.ultimoxmlrecibido)

                        Catch ex2 As Exception
                            strArchivoXMLError = ex2.Message
                        End Try
                    End If

                Catch ex As Exception

                    ' Everything else becomes code 66.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66

                    cpeNuevoDestinoEmision = False

                End Try
                ' Lowers the flag in case the call threw before it was lowered.
                If ArchivoSOAPEnviado <> "" Then
                    GetRawResponseSoapExtension.intervenido = False
                End If

                ' A non-null production reply is written last, overwriting any raw text saved
                ' earlier.
                If ArchivoXMLRecibido = "" Then
                ElseIf xcpe2RealCartaPorteRespuesta Is Nothing Then
                Else

                    Try

                        Dim writer As System.IO.StreamWriter
                        Dim serializer As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFEC.CPE2.CartaPorteRespuesta))
                        writer = New System.IO.StreamWriter(ArchivoXMLRecibido)
                        serializer.Serialize(writer, xcpe2RealCartaPorteRespuesta)
                        writer.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If

            End If

        End If

    End Function

End Class
