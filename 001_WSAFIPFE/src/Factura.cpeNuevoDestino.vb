' Submits a new destination and recipient for an automotive carta de porte through the
' nuevoDestinoDestinatarioCPEAutomotor SOAP operation, choosing the test or production web service
' proxy by Me.Modo. cpeNuevoDestino first dispatches on cpeVersion to the rail, version 2 or DG
' variants, and runs its own body only for versions not listed in its Select Case.
' cpe2NuevoDestino repeats the same flow against the CPE2 proxies. Each path builds an Auth object
' from cuit, token and sign, optionally saves the request XML, brackets the call with
' capturarTrafico and the shared SOAP capture flag, and stores the response in a field that
' depends on the mode. Failures around the service call are caught and reported as False plus
' iUltimoNumeroError and strUltimoMensajeError, so the caller must fill the request field matching
' the mode and version beforehand.
Imports System
Imports System.Xml.Serialization
Imports System.IO
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports WSAFIPFEC

Imports System.Security.Cryptography
Imports System.Security.Cryptography.X509Certificates

Partial Public Class Factura

    ''' <summary>
    ''' Returns True when the service answered with a response object, even if that response lists
    ''' errors. Returns False for a missing response, a cuit conversion failure, a transport or
    ''' parsing failure, or an unsupported version.
    ''' </summary>
    Public Function cpeNuevoDestino() As Boolean

        ' cpeVersion 1 goes to the rail variant, 20 to cpe2NuevoDestino and 220 to the DG variant.
        ' Any value not listed, for example 2 or 0, falls through to the first-version code below.
        Select Case cpeVersion
            Case 1
                Return cpeNuevoDestinoFerroviario()
            Case 20
                Return Me.cpe2NuevoDestino()
            Case 220
                Return Me.cpe2NuevoDestinoDG()
            ' These versions fail with iUltimoNumeroError left at 0, so callers must test the
            ' return value rather than the error number to detect this case.
            Case 21, 221, 240
                iUltimoNumeroError = 0
                strUltimoMensajeError = "No soportado en esta versión del instalador"
                Return False
        End Select

        ' Reset before any work so a message from a previous call cannot be mistaken for one from
        ' this call.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0

        Dim resultado As Boolean = True

        ' Nothing else in this method changes this count, so a response without errores leaves it
        ' at 0.
        cpeErrorItemCantidad = 0

        ' Both mode fields are cleared, so after the call only the one matching Me.Modo can be
        ' non-Nothing. This also keeps a previous response from being written to
        ' ArchivoXMLRecibido at label a.
        Me.xcpeCartaPorteRespuesta = Nothing
        Me.xcpeRealCartaPorteRespuesta = Nothing

        Dim bAuth_cuitrepresentada As Integer = 0

        ' Test and production use separate generated proxy namespaces, CPETest and CPE, whose
        ' types are not interchangeable, so the whole flow appears once for each.
        If Me.Modo = modoFiscal.Test Then

            Dim oAuth_cpe As New CPETest.Auth

            Try
                ' CLng throws when cuit cannot be converted to a Long, for example text containing
                ' letters. That is reported as error 55, and resultado stays False so the service
                ' is never called.
                oAuth_cpe.cuitRepresentada = CLng(Me.cuit)
                oAuth_cpe.token = Me.cpetoken
                oAuth_cpe.sign = Me.cpesign
            Catch exep As Exception
                Me.iUltimoNumeroError = 55
                Me.strUltimoMensajeError = exep.Message
                resultado = False
            End Try

            If resultado = True Then
                Dim oCpeService As New CPETest.CpeService


                Try
                    oCpeService.Url = Me.cpeDireccionServicioTestURL

                    ' A proxy from proxydatos is attached only when a proxy user name is set.
                    If Me.ProxyUserName = "" Then Else oCpeService.Proxy = proxydatos()

                    ' When a path is given, the request is saved before sending. A failure to
                    ' write it is recorded only in strArchivoXMLError and does not change
                    ' resultado.
                    If Me.ArchivoXMLEnviado <> "" Then
                        Try
                            Dim sr As StreamWriter
                            Dim serializer As New XmlSerializer(GetType(CPETest.NuevoDestinoDestinatarioAutomotorSolicitud))

                            sr = New StreamWriter(Me.ArchivoXMLEnviado)
                            serializer.Serialize(sr, Me.xcpeNuevoDestinoDestinatarioAutmotorSolicitud)
                            sr.Close()
                        Catch exep As Exception
                            strArchivoXMLError = exep.Message
                        End Try
                    End If

                    ' Cleared before the call so the error handlers below can tell whether raw XML
                    ' was captured for this call, with an empty value meaning nothing arrived.
                    oCpeService.ultimoxmlrecibido = ""
                    ' Called with False before the service call and True after it, passing the
                    ' uppercased proxy type and operation names to identify the traffic.
                    capturarTrafico("", "WSAFIPFEC.CPEtest.CpeService".ToUpper, "nuevoDestinoDestinatarioCPEAutomotor".ToUpper, False)
                    ' intervenido is a shared member of GetRawResponseSoapExtension, so it is
                    ' raised only around this call when a SOAP file path is set. It is lowered
                    ' right after the call and again in Finally, because leaving it raised would
                    ' carry over into later calls.
                    If Me.ArchivoSOAPEnviado = "" Then Else GetRawResponseSoapExtension.intervenido = True

                    ' When TimeOut holds its default value, the proxy keeps its own timeout.
                    If Me.TimeOut = Nothing Then Else oCpeService.Timeout = TimeOut

                    Me.xcpeCartaPorteRespuesta = oCpeService.nuevoDestinoDestinatarioCPEAutomotor(oAuth_cpe, Me.xcpeNuevoDestinoDestinatarioAutmotorSolicitud)

                    If Me.ArchivoSOAPEnviado = "" Then Else GetRawResponseSoapExtension.intervenido = False
                    capturarTrafico("", "WSAFIPFEC.CPEtest.CpeService".ToUpper, "nuevoDestinoDestinatarioCPEAutomotor".ToUpper, True)

                    ' A Nothing response counts as failure but sets no message or error number. It
                    ' skips error loading and jumps to the response file step, which then does
                    ' nothing because the response is Nothing.
                    If Me.xcpeCartaPorteRespuesta Is Nothing Then
                        resultado = False
                        GoTo a

                    End If

                    ' Success here only means a response arrived. Business errors in errores are
                    ' loaded below while resultado stays True.
                    resultado = True

                    If Not (Me.xcpeCartaPorteRespuesta.errores Is Nothing) Then
                        cpeCargarErrores(Me.xcpeCartaPorteRespuesta.errores, 0)
                    End If

                Catch exep1 As InvalidOperationException
                    ' XmlSerializer reports an unparseable reply as InvalidOperationException.
                    ' Error 95 prefers the text leerxmlsoaperror derives from the raw reply and
                    ' falls back to the exception message when nothing was captured.
                    iUltimoNumeroError = 95
                    resultado = False
                    If oCpeService.ultimoxmlrecibido = "" Then
                        strUltimoMensajeError = exep1.Message
                    Else
                        strUltimoMensajeError = leerxmlsoaperror(oCpeService.ultimoxmlrecibido)
                    End If

                    ' The raw reply is written as plain text because no parsed response exists.
                    ' The later serialization at label a skips, since the response field is still
                    ' Nothing, so this file is not overwritten.
                    If Me.ArchivoXMLRecibido <> "" Then
                        Try
                            File.WriteAllText(Me.ArchivoXMLRecibido, oCpeService.ultimoxmlrecibido)
                        Catch exep As Exception
                            strArchivoXMLError = exep.Message
                        End Try
                    End If
                Catch exepH As SoapHeaderException
                    ' SOAP header faults use error 97 and always take the message from
                    ' leerxmlsoaperror on the raw reply, even when that reply is empty.
                    iUltimoNumeroError = 97
                    resultado = False
                    strUltimoMensajeError = leerxmlsoaperror(oCpeService.ultimoxmlrecibido)

                    If Me.ArchivoXMLRecibido <> "" Then
                        Try
                            File.WriteAllText(Me.ArchivoXMLRecibido, oCpeService.ultimoxmlrecibido)
                        Catch exep As Exception
                            strArchivoXMLError = exep.Message
                        End Try
                    End If

                Catch exep As Exception
                    ' Any other failure, such as a network error or timeout during the call, is
                    ' reported as error 66 with the exception's own message.
                    Me.strUltimoMensajeError = exep.Message
                    iUltimoNumeroError = 66
                    resultado = False

                Finally
                    ' Repeated in Finally so an exception thrown by the service call cannot leave
                    ' the shared capture flag raised.
                    If Me.ArchivoSOAPEnviado = "" Then Else GetRawResponseSoapExtension.intervenido = False
                End Try

a:
                ' Reached both after a normal call and through GoTo. The parsed response object is
                ' re-serialized, so this file holds the object's XML form rather than the wire
                ' bytes.
                If Me.ArchivoXMLRecibido <> "" And Me.xcpeCartaPorteRespuesta IsNot Nothing Then
                    Try
                        Dim sr As StreamWriter
                        Dim serializer As New XmlSerializer(GetType(CPETest.CartaPorteRespuesta))

                        sr = New StreamWriter(Me.ArchivoXMLRecibido)
                        serializer.Serialize(sr, Me.xcpeCartaPorteRespuesta)
                        sr.Close()
                    Catch exep As Exception
                        strArchivoXMLError = exep.Message
                    End Try
                End If

            End If
        Else ' modoFiscal.Produccion

            ' The production branch follows the same steps with the CPE proxy types,
            ' cpeDireccionServicioURL and the xcpeReal request and response fields.
            Dim oAuth_cpe As New CPE.Auth

            Try
                oAuth_cpe.cuitRepresentada = CLng(Me.cuit)
                oAuth_cpe.token = Me.cpetoken
                oAuth_cpe.sign = Me.cpesign
            Catch exep As Exception
                Me.iUltimoNumeroError = 55
                Me.strUltimoMensajeError = exep.Message
                resultado = False
            End Try

            If resultado = True Then
                Dim oCpeService As New CPE.CpeService


                Try
                    oCpeService.Url = Me.cpeDireccionServicioURL

                    If Me.ProxyUserName = "" Then Else oCpeService.Proxy = proxydatos()

                    If Me.ArchivoXMLEnviado <> "" Then
                        Try
                            Dim sr As StreamWriter
                            Dim serializer As New XmlSerializer(GetType(CPE.NuevoDestinoDestinatarioAutomotorSolicitud))

                            sr = New StreamWriter(Me.ArchivoXMLEnviado)
                            ' Production sends xcpeRealNuevoDestinoDestinatarioAutmotorSolicitud,
                            ' so a caller in production mode must fill this field and not the test
                            ' one.
                            serializer.Serialize(sr, Me.xcpeRealNuevoDestinoDestinatarioAutmotorSolicitud)
                            sr.Close()
                        Catch exep As Exception
                            strArchivoXMLError = exep.Message
                        End Try
                    End If

                    oCpeService.ultimoxmlrecibido = ""
                    capturarTrafico("", "WSAFIPFEC.CPE.CpeService".ToUpper, "nuevoDestinoDestinatarioCPEAutomotor".ToUpper, False)
                    If Me.ArchivoSOAPEnviado = "" Then Else GetRawResponseSoapExtension.intervenido = True

                    If Me.TimeOut = Nothing Then Else oCpeService.Timeout = TimeOut

                    ' The reply lands in xcpeRealCartaPorteRespuesta, and xcpeCartaPorteRespuesta
                    ' stays Nothing in this mode.
                    Me.xcpeRealCartaPorteRespuesta = oCpeService.nuevoDestinoDestinatarioCPEAutomotor(oAuth_cpe, Me.xcpeRealNuevoDestinoDestinatarioAutmotorSolicitud)

                    If Me.ArchivoSOAPEnviado = "" Then Else GetRawResponseSoapExtension.intervenido = False
                    capturarTrafico("", "WSAFIPFEC.CPE.CpeService".ToUpper, "nuevoDestinoDestinatarioCPEAutomotor".ToUpper, True)

                    If Me.xcpeRealCartaPorteRespuesta Is Nothing Then
                        resultado = False
                        ' a2 is the production counterpart of label a and has the same skip rules.
                        GoTo a2

                    End If

                    resultado = True

                    If Not (Me.xcpeRealCartaPorteRespuesta.errores Is Nothing) Then
                        ' Production errors go through cpeRealCargarErrores, the counterpart of
                        ' cpeCargarErrores for CPE types.
                        cpeRealCargarErrores(Me.xcpeRealCartaPorteRespuesta.errores, 0)
                    End If

                Catch exep1 As InvalidOperationException
                    ' The same error numbers as in test mode apply: 95 for parsing, 97 for header
                    ' faults and 66 for anything else.
                    iUltimoNumeroError = 95
                    resultado = False
                    If oCpeService.ultimoxmlrecibido = "" Then
                        strUltimoMensajeError = exep1.Message
                    Else
                        strUltimoMensajeError = leerxmlsoaperror(oCpeService.ultimoxmlrecibido)
                    End If

                    If Me.ArchivoXMLRecibido <> "" Then
                        Try
                            File.WriteAllText(Me.ArchivoXMLRecibido, oCpeService.ultimoxmlrecibido)
                        Catch exep As Exception
                            strArchivoXMLError = exep.Message
                        End Try
                    End If
                Catch exepH As SoapHeaderException
                    iUltimoNumeroError = 97
                    resultado = False
                    strUltimoMensajeError = leerxmlsoaperror(oCpeService.ultimoxmlrecibido)

                    If Me.ArchivoXMLRecibido <> "" Then
                        Try
                            File.WriteAllText(Me.ArchivoXMLRecibido, oCpeService.ultimoxmlrecibido)
                        Catch exep As Exception
                            strArchivoXMLError = exep.Message
                        End Try
                    End If

                Catch exep As Exception
                    Me.strUltimoMensajeError = exep.Message
                    iUltimoNumeroError = 66
                    resultado = False

                Finally
                    ' Lowers the shared capture flag even when the call threw.
                    If Me.ArchivoSOAPEnviado = "" Then Else GetRawResponseSoapExtension.intervenido = False
                End Try

a2:
                If Me.ArchivoXMLRecibido <> "" And Me.xcpeRealCartaPorteRespuesta IsNot Nothing Then
                    Try
                        Dim sr As StreamWriter
                        Dim serializer As New XmlSerializer(GetType(CPE.CartaPorteRespuesta))

                        sr = New StreamWriter(Me.ArchivoXMLRecibido)
                        serializer.Serialize(sr, Me.xcpeRealCartaPorteRespuesta)
                        sr.Close()
                    Catch exep As Exception
                        strArchivoXMLError = exep.Message
                    End Try
                End If

            End If
        End If


        ' resultado is False if conversion, the call or the response check failed, and True when a
        ' response object was received.
        Return resultado

    End Function

    ''' <summary>
    ''' Version 2 counterpart, reached from cpeNuevoDestino when cpeVersion is 20. It uses
    ''' cpe2token, cpe2sign, the cpe2 URLs and the xcpe2 fields, and resets cpe2ErrorItemCantidad
    ''' instead of cpeErrorItemCantidad.
    ''' </summary>
    Friend Function cpe2NuevoDestino() As Boolean

        strUltimoMensajeError = ""
        iUltimoNumeroError = 0

        Dim resultado As Boolean = True

        cpe2ErrorItemCantidad = 0

        ' Both version 2 response fields are cleared so a stale response is neither returned nor
        ' written to file.
        Me.xcpe2CartaPorteRespuesta = Nothing
        Me.xcpe2RealCartaPorteRespuesta = Nothing

        Dim bAuth_cuitrepresentada As Integer = 0

        If Me.Modo = modoFiscal.Test Then

            ' Test mode for version 2 performs no license check, unlike production below.
            Dim oAuth_cpe As New CPE2TEST.Auth

            Try
                oAuth_cpe.cuitRepresentada = CLng(Me.cuit)
                oAuth_cpe.token = Me.cpe2token
                oAuth_cpe.sign = Me.cpe2sign
            Catch exep As Exception
                Me.iUltimoNumeroError = 55
                Me.strUltimoMensajeError = exep.Message
                resultado = False
            End Try

            If resultado = True Then
                Dim oCpeService As New CPE2TEST.CpeService


                Try
                    oCpeService.Url = Me.cpe2DireccionServicioTestURL

                    If Me.ProxyUserName = "" Then Else oCpeService.Proxy = proxydatos()

                    If Me.ArchivoXMLEnviado <> "" Then
                        Try
                            Dim sr As StreamWriter
                            Dim serializer As New XmlSerializer(GetType(CPE2TEST.NuevoDestinoDestinatarioAutomotorSolicitud))

                            sr = New StreamWriter(Me.ArchivoXMLEnviado)
                            ' Test mode serializes and sends
                            ' xcpe2NuevoDestinoDestinatarioAutmotorSolicitud.
                            serializer.Serialize(sr, Me.xcpe2NuevoDestinoDestinatarioAutmotorSolicitud)
                            sr.Close()
                        Catch exep As Exception
                            strArchivoXMLError = exep.Message
                        End Try
                    End If

                    oCpeService.ultimoxmlrecibido = ""
                    ' The uppercased type name passed here names the CPE2 test proxy, which keeps
                    ' its captured traffic apart from the first-version calls.
                    capturarTrafico("", "WSAFIPFEC.CPE2test.CpeService".ToUpper, "nuevoDestinoDestinatarioCPEAutomotor".ToUpper, False)
                    If Me.ArchivoSOAPEnviado = "" Then Else GetRawResponseSoapExtension.intervenido = True

                    If Me.TimeOut = Nothing Then Else oCpeService.Timeout = TimeOut

                    Me.xcpe2CartaPorteRespuesta = oCpeService.nuevoDestinoDestinatarioCPEAutomotor(oAuth_cpe, Me.xcpe2NuevoDestinoDestinatarioAutmotorSolicitud)

                    If Me.ArchivoSOAPEnviado = "" Then Else GetRawResponseSoapExtension.intervenido = False
                    capturarTrafico("", "WSAFIPFEC.CPE2test.CpeService".ToUpper, "nuevoDestinoDestinatarioCPEAutomotor".ToUpper, True)

                    ' Label a here is local to this method. A Nothing response jumps there without
                    ' setting a message.
                    If Me.xcpe2CartaPorteRespuesta Is Nothing Then
                        resultado = False
                        GoTo a

                    End If

                    resultado = True

                    If Not (Me.xcpe2CartaPorteRespuesta.errores Is Nothing) Then
                        ' Only called when the reply carries errores, so a reply without them
                        ' leaves cpe2ErrorItemCantidad at 0.
                        cpe2CargarErrores(Me.xcpe2CartaPorteRespuesta.errores, 0)
                    End If

                Catch exep1 As InvalidOperationException
                    iUltimoNumeroError = 95
                    resultado = False
                    If oCpeService.ultimoxmlrecibido = "" Then
                        strUltimoMensajeError = exep1.Message
                    Else
                        strUltimoMensajeError = leerxmlsoaperror(oCpeService.ultimoxmlrecibido)
                    End If

                    If Me.ArchivoXMLRecibido <> "" Then
                        Try
                            File.WriteAllText(Me.ArchivoXMLRecibido, oCpeService.ultimoxmlrecibido)
                        Catch exep As Exception
                            strArchivoXMLError = exep.Message
                        End Try
                    End If
                Catch exepH As SoapHeaderException
                    iUltimoNumeroError = 97
                    resultado = False
                    ' As in the first-version code, a header fault takes its message from the raw
                    ' reply and saves that reply to ArchivoXMLRecibido when a path is set.
                    strUltimoMensajeError = leerxmlsoaperror(oCpeService.ultimoxmlrecibido)

                    If Me.ArchivoXMLRecibido <> "" Then
                        Try
                            File.WriteAllText(Me.ArchivoXMLRecibido, oCpeService.ultimoxmlrecibido)
                        Catch exep As Exception
                            strArchivoXMLError = exep.Message
                        End Try
                    End If

                Catch exep As Exception
                    Me.strUltimoMensajeError = exep.Message
                    iUltimoNumeroError = 66
                    resultado = False

                Finally
                    If Me.ArchivoSOAPEnviado = "" Then Else GetRawResponseSoapExtension.intervenido = False
                End Try

a:
                If Me.ArchivoXMLRecibido <> "" And Me.xcpe2CartaPorteRespuesta IsNot Nothing Then
                    Try
                        Dim sr As StreamWriter
                        Dim serializer As New XmlSerializer(GetType(CPE2TEST.CartaPorteRespuesta))

                        sr = New StreamWriter(Me.ArchivoXMLRecibido)
                        serializer.Serialize(sr, Me.xcpe2CartaPorteRespuesta)
                        sr.Close()
                    Catch exep As Exception
                        strArchivoXMLError = exep.Message
                    End Try
                End If

            End If
        Else ' modoFiscal.Produccion

            ' Production requires getLicenciaInfo to return "SI" for argument 30 or 35. Otherwise
            ' the method returns False at once with the text from getLicenciaMal, leaving
            ' iUltimoNumeroError at 0 and both response fields Nothing.
            If getLicenciaInfo(30, 0) = "SI" Or getLicenciaInfo(35, 0) = "SI" Then
            Else
                Me.strUltimoMensajeError = getLicenciaMal()
                Return False
            End If

            Dim oAuth_cpe As New CPE2.Auth

            Try
                ' A cuit that CLng cannot convert stops here with error 55, before any proxy is
                ' created.
                oAuth_cpe.cuitRepresentada = CLng(Me.cuit)
                oAuth_cpe.token = Me.cpe2token
                oAuth_cpe.sign = Me.cpe2sign
            Catch exep As Exception
                Me.iUltimoNumeroError = 55
                Me.strUltimoMensajeError = exep.Message
                resultado = False
            End Try

            If resultado = True Then
                Dim oCpeService As New CPE2.CpeService


                Try
                    oCpeService.Url = Me.cpe2DireccionServicioURL

                    If Me.ProxyUserName = "" Then Else oCpeService.Proxy = proxydatos()

                    If Me.ArchivoXMLEnviado <> "" Then
                        Try
                            Dim sr As StreamWriter
                            Dim serializer As New XmlSerializer(GetType(CPE2.NuevoDestinoDestinatarioAutomotorSolicitud))

                            sr = New StreamWriter(Me.ArchivoXMLEnviado)
                            ' Production sends xcpe2RealNuevoDestinoDestinatarioAutmotorSolicitud,
                            ' so that field must be filled for this mode.
                            serializer.Serialize(sr, Me.xcpe2RealNuevoDestinoDestinatarioAutmotorSolicitud)
                            sr.Close()
                        Catch exep As Exception
                            strArchivoXMLError = exep.Message
                        End Try
                    End If

                    oCpeService.ultimoxmlrecibido = ""
                    capturarTrafico("", "WSAFIPFEC.CPE2.CpeService".ToUpper, "nuevoDestinoDestinatarioCPEAutomotor".ToUpper, False)
                    If Me.ArchivoSOAPEnviado = "" Then Else GetRawResponseSoapExtension.intervenido = True

                    If Me.TimeOut = Nothing Then Else oCpeService.Timeout = TimeOut

                    ' The reply lands in xcpe2RealCartaPorteRespuesta, and
                    ' xcpe2CartaPorteRespuesta stays Nothing in production.
                    Me.xcpe2RealCartaPorteRespuesta = oCpeService.nuevoDestinoDestinatarioCPEAutomotor(oAuth_cpe, Me.xcpe2RealNuevoDestinoDestinatarioAutmotorSolicitud)

                    If Me.ArchivoSOAPEnviado = "" Then Else GetRawResponseSoapExtension.intervenido = False
                    capturarTrafico("", "WSAFIPFEC.CPE2.CpeService".ToUpper, "nuevoDestinoDestinatarioCPEAutomotor".ToUpper, True)

                    If Me.xcpe2RealCartaPorteRespuesta Is Nothing Then
                        resultado = False
                        GoTo a2

                    End If

                    resultado = True

                    If Not (Me.xcpe2RealCartaPorteRespuesta.errores Is Nothing) Then
                        ' Production version 2 errors go through cpe2RealCargarErrores.
                        cpe2RealCargarErrores(Me.xcpe2RealCartaPorteRespuesta.errores, 0)
                    End If

                Catch exep1 As InvalidOperationException
                    iUltimoNumeroError = 95
                    resultado = False
                    If oCpeService.ultimoxmlrecibido = "" Then
                        strUltimoMensajeError = exep1.Message
                    Else
                        strUltimoMensajeError = leerxmlsoaperror(oCpeService.ultimoxmlrecibido)
                    End If

                    If Me.ArchivoXMLRecibido <> "" Then
                        Try
                            File.WriteAllText(Me.ArchivoXMLRecibido, oCpeService.ultimoxmlrecibido)
                        Catch exep As Exception
                            strArchivoXMLError = exep.Message
                        End Try
                    End If
                Catch exepH As SoapHeaderException
                    iUltimoNumeroError = 97
                    resultado = False
                    strUltimoMensajeError = leerxmlsoaperror(oCpeService.ultimoxmlrecibido)

                    If Me.ArchivoXMLRecibido <> "" Then
                        Try
                            File.WriteAllText(Me.ArchivoXMLRecibido, oCpeService.ultimoxmlrecibido)
                        Catch exep As Exception
                            strArchivoXMLError = exep.Message
                        End Try
                    End If

                Catch exep As Exception
                    Me.strUltimoMensajeError = exep.Message
                    iUltimoNumeroError = 66
                    resultado = False

                Finally
                    ' Lowers the shared capture flag even if the call threw, so later calls start
                    ' with it cleared.
                    If Me.ArchivoSOAPEnviado = "" Then Else GetRawResponseSoapExtension.intervenido = False
                End Try

a2:
                ' Writes the parsed production reply only when one exists. After a parse or header
                ' failure, the raw text saved in the handler stays in the file.
                If Me.ArchivoXMLRecibido <> "" And Me.xcpe2RealCartaPorteRespuesta IsNot Nothing Then
                    Try
                        Dim sr As StreamWriter
                        Dim serializer As New XmlSerializer(GetType(CPE2.CartaPorteRespuesta))

                        sr = New StreamWriter(Me.ArchivoXMLRecibido)
                        serializer.Serialize(sr, Me.xcpe2RealCartaPorteRespuesta)
                        sr.Close()
                    Catch exep As Exception
                        strArchivoXMLError = exep.Message
                    End Try
                End If

            End If
        End If


        ' Returns False on license, conversion, call or empty-response failures, and True whenever
        ' a response object came back.
        Return resultado

    End Function
End Class
