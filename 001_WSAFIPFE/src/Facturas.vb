' Sends one authorization request to a web service, built from a header and several request
' sections that other code has already placed in fields of Factura, and records the outcome on the
' same object. Modo picks the path: the test path uses the lpgAFIPTest proxy types and the
' unsuffixed fields, and the other path uses the lpgAFIP types and the Real-suffixed fields. Each
' path can save the sent sections and the reply as XML files, loads returned errors through the
' lpgCargarErrores methods, and copies the returned coe into lpgxRespuesta. Callers read the
' result from strUltimoMensajeError, iUltimoNumeroError, strArchivoXMLError and lpgxRespuesta.
Imports WSAFIPFE.clsAFIPWS
Imports WSAFIPFE.lpgAFIP
Imports WSAFIPFE.lpgAFIPTest

Imports QRCoder


Imports WSAFIPFE.wsafipfe1
Imports WSAFIPFE.wsafipfe1t
Imports System
Imports System.IO
Imports System.Xml.Serialization
Imports System.Xml.XPath
Imports WSAFIPFE.clsSRGraba

Partial Public Class Factura

#Region "Planta Deposito Elevador"

#Region "Implemento Metodos Planta Deposito Elevador"


    ''' <summary>
    ''' Returns False when the cuit conversion fails, when the service returns Nothing, or when the
    ''' call throws. It returns True when a reply arrives, even if that reply only carries errors.
    ''' respuesta starts as True and is only lowered by those cases.
    ''' </summary>
    Public Function cgAutorizar() As Boolean

        ' Clears the error state first, so after the call these fields describe this attempt only.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim respuesta As Boolean = True
        Dim intPosPunto As Integer
        Dim Usoproxy As Integer
        'Variables para serialar
        Dim TextWriter As StreamWriter
        Dim XmlSerializer As XmlSerializer

        ' Both counters are zeroed before any error loading below, so they never carry counts over
        ' from an earlier call.
        lpgListaItemCantidad = 0
        lpgErrorItemCantidad = 0

        ' A new lpgRespuesta is created, so a coe from an earlier call cannot survive. If no
        ' autorizacion comes back, coe keeps the new object's default.
        lpgxRespuesta = New lpgRespuesta
        intPosPunto = 0
        Usoproxy = 0
        ' The two branches are parallel. A change to one usually needs the same change in the
        ' other, with its own namespace and field set.
        If Modo = modoFiscal.Test Then

            Dim xlpgAuth As New WSAFIPFE.lpgAFIPTest.LpgAuthType
            Try

                ' CLng throws on a cuit that is not numeric or too large for Long. That sets 055
                ' and leaves respuesta False, so nothing is sent.
                xlpgAuth.cuit = CLng(cuit)
                xlpgAuth.token = lpgtoken
                xlpgAuth.sign = lpgSign

            Catch ex As Exception
                iUltimoNumeroError = 055
                strUltimoMensajeError = ex.Message
                respuesta = False
            End Try

            If respuesta Then

                Try

                    ' Saving the request is optional. Write failures go only to strArchivoXMLError
                    ' and do not stop the service call or change respuesta.
                    If ArchivoXMLEnviado <> "" Then
                        Try

                            Dim cadTempArch As String

                            ' The header goes to the exact path given, and the other sections go
                            ' to sibling files. For example, "envio.xml" yields envio.xml,
                            ' envioPlanta.xml, envioRetiro.xml and envioPre.xml.
                            XmlSerializer = New XmlSerializer(GetType(WSAFIPFE.lpgAFIPTest.CgCabeceraAutorizarType))
                            TextWriter = New StreamWriter(ArchivoXMLEnviado)
                            XmlSerializer.Serialize(TextWriter, xlpgCabecera)
                            TextWriter.Close()

                            ' intPosPunto holds the position of the last dot, used to insert a suffix
                            ' before the extension, e.g. "envio.xml" becomes "envioPlanta.xml".
                            ' Without a dot the suffix is appended: "envio" becomes "envioPlanta".
                            intPosPunto = ArchivoXMLEnviado.LastIndexOf(".")
                            If intPosPunto < 0 Then
                                cadTempArch = ArchivoXMLEnviado & "Planta"
                            Else
                                cadTempArch = ArchivoXMLEnviado.Substring(0, intPosPunto) & "Planta." & ArchivoXMLEnviado.Substring(intPosPunto + 1)
                            End If

                            XmlSerializer = New XmlSerializer(GetType(WSAFIPFE.lpgAFIPTest.CgAutorizarPrimariaType))
                            TextWriter = New StreamWriter(cadTempArch)
                            XmlSerializer.Serialize(TextWriter, xlpgplantadepositoelevador)
                            TextWriter.Close()
                            intPosPunto = ArchivoXMLEnviado.LastIndexOf(".")
                            If intPosPunto < 0 Then
                                cadTempArch = ArchivoXMLEnviado & "Retiro"
                            Else
                                cadTempArch = ArchivoXMLEnviado.Substring(0, intPosPunto) & "Retiro." & ArchivoXMLEnviado.Substring(intPosPunto + 1)
                            End If

                            XmlSerializer = New XmlSerializer(GetType(WSAFIPFE.lpgAFIPTest.CgAutorizarRetiroTransferenciaType))
                            TextWriter = New StreamWriter(cadTempArch)
                            XmlSerializer.Serialize(TextWriter, xlpgRetiroTransferencia)

                            TextWriter.Close()

                            intPosPunto = ArchivoXMLEnviado.LastIndexOf(".")
                            If intPosPunto < 0 Then
                                cadTempArch = ArchivoXMLEnviado & "Pre"
                            Else
                                cadTempArch = ArchivoXMLEnviado.Substring(0, intPosPunto) & "Pre." & ArchivoXMLEnviado.Substring(intPosPunto + 1)
                            End If

                            XmlSerializer = New XmlSerializer(GetType(WSAFIPFE.lpgAFIPTest.CgAutorizarPreexistenteType))
                            TextWriter = New StreamWriter(cadTempArch)
                            XmlSerializer.Serialize(TextWriter, xlpgPreexistente)

                            TextWriter.Close()

                        Catch ex As Exception
                            ' An exception in any write skips the section files still pending in
                            ' this block.
                            strArchivoXMLError = ex.Message
                        End Try

                    End If

                    Try
                        Dim servicio As New WSAFIPFE.lpgAFIPTest.LpgService
                        ' The test branch always targets lpgDireccionServicioTestURL, whatever the
                        ' production URL holds.
                        servicio.Url = lpgDireccionServicioTestURL

                        ' A proxy is assigned only when ProxyUserName is non-empty. Otherwise the
                        ' service client keeps its default proxy setting.
                        If ProxyUserName <> "" Then
                            servicio.Proxy = proxydatos()
                        End If

                        xlpgRespuestaCGAutorizar = servicio.cgAutorizar(xlpgAuth, xlpgCabecera, xlpgplantadepositoelevador, xlpgRetiroTransferencia, xlpgPreexistente, xlpgPreexistenteFusion)

                        ' On Nothing, Exit Try skips error loading and the coe copy. The reply
                        ' file step below still runs.
                        If xlpgRespuestaCGAutorizar Is Nothing = True Then
                            respuesta = False
                            Exit Try
                        Else
                            respuesta = True
                        End If

                        ' Business errors are loaded as TipoError.Errores and format errors as
                        ' TipoError.ErroresFormato, so both lists can be told apart after loading.
                        If Not xlpgRespuestaCGAutorizar.errores Is Nothing Then
                            lpgCargarErrores(xlpgRespuestaCGAutorizar.errores, TipoError.Errores)
                        End If

                        If Not xlpgRespuestaCGAutorizar.erroresFormato Is Nothing Then
                            lpgCargarErrores(xlpgRespuestaCGAutorizar.erroresFormato, TipoError.ErroresFormato)
                        End If


                        ' Only a reply with autorizacion sets coe. For example, a reply with
                        ' errores and no autorizacion loads the errors, leaves coe at its default,
                        ' and still returns True.
                        If Not xlpgRespuestaCGAutorizar.autorizacion Is Nothing Then
                            lpgxRespuesta.coe = xlpgRespuestaCGAutorizar.autorizacion.coe
                        End If


                    Catch ex As Exception
                        ' 066 marks a failure in the service call itself, separate from 055 for
                        ' the credentials and 006 for the outer block.
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 066
                        respuesta = False
                    End Try


                    ' This step runs whether or not the call above succeeded, because its
                    ' exception was already handled and did not leave this block.
                    If ArchivoXMLRecibido <> "" Then
                        Try

                            XmlSerializer = New XmlSerializer(GetType(WSAFIPFE.lpgAFIPTest.CgAutorizarReturnType))
                            TextWriter = New StreamWriter(ArchivoXMLRecibido)
                            XmlSerializer.Serialize(TextWriter, xlpgRespuestaCGAutorizar)
                            TextWriter.Close()

                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                Catch ex As Exception
                    ' This is reached only by exceptions not handled inside. It returns False at
                    ' once instead of going through respuesta.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 006
                    Return False
                End Try
            End If
        Else
            ' The production path is entered only when cgLicenciaValida is true.
            If cgLicenciaValida Then


                ' The lpgAFIP auth type is used here. The credentials come from the same cuit,
                ' lpgtoken and lpgSign as in the test branch.
                Dim xlpgAuth As New WSAFIPFE.lpgAFIP.LpgAuthType
                Try

                    xlpgAuth.cuit = CLng(cuit)
                    xlpgAuth.token = lpgtoken
                    xlpgAuth.sign = lpgSign

                Catch ex As Exception
                    ' The same code as the test branch, so a bad cuit reads the same on either
                    ' path.
                    iUltimoNumeroError = 055
                    strUltimoMensajeError = ex.Message
                    respuesta = False
                End Try
                If respuesta Then
                    Try

                        If ArchivoXMLEnviado <> "" Then
                            Try

                                Dim cadTempArch As String
                                ' The production header field xlpgCabeceraReal is serialized, not
                                ' the test header.
                                XmlSerializer = New XmlSerializer(GetType(WSAFIPFE.lpgAFIP.CgCabeceraAutorizarType))
                                TextWriter = New StreamWriter(ArchivoXMLEnviado)
                                XmlSerializer.Serialize(TextWriter, xlpgCabeceraReal)
                                TextWriter.Close()

                                ' The same suffix rule as the test branch, so both paths produce
                                ' identical file names for the same ArchivoXMLEnviado.
                                intPosPunto = ArchivoXMLEnviado.LastIndexOf(".")
                                If intPosPunto < 0 Then
                                    cadTempArch = ArchivoXMLEnviado & "Planta"
                                Else
                                    cadTempArch = ArchivoXMLEnviado.Substring(0, intPosPunto) & "Planta." & ArchivoXMLEnviado.Substring(intPosPunto + 1)
                                End If

                                XmlSerializer = New XmlSerializer(GetType(WSAFIPFE.lpgAFIP.CgAutorizarPrimariaType))
                                TextWriter = New StreamWriter(cadTempArch)
                                XmlSerializer.Serialize(TextWriter, xlpgplantadepositoelevadorReal)
                                TextWriter.Close()
                                intPosPunto = ArchivoXMLEnviado.LastIndexOf(".")
                                If intPosPunto < 0 Then
                                    cadTempArch = ArchivoXMLEnviado & "Retiro"
                                Else
                                    cadTempArch = ArchivoXMLEnviado.Substring(0, intPosPunto) & "Retiro." & ArchivoXMLEnviado.Substring(intPosPunto + 1)
                                End If

                                XmlSerializer = New XmlSerializer(GetType(WSAFIPFE.lpgAFIP.CgAutorizarRetiroTransferenciaType))
                                TextWriter = New StreamWriter(cadTempArch)
                                XmlSerializer.Serialize(TextWriter, xlpgRetiroTransferenciaReal)
                                TextWriter.Close()
                                intPosPunto = ArchivoXMLEnviado.LastIndexOf(".")
                                If intPosPunto < 0 Then
                                    cadTempArch = ArchivoXMLEnviado & "Pre"
                                Else
                                    cadTempArch = ArchivoXMLEnviado.Substring(0, intPosPunto) & "Pre." & ArchivoXMLEnviado.Substring(intPosPunto + 1)
                                End If

                                XmlSerializer = New XmlSerializer(GetType(WSAFIPFE.lpgAFIP.CgAutorizarPreexistenteType))
                                TextWriter = New StreamWriter(cadTempArch)
                                XmlSerializer.Serialize(TextWriter, xlpgPreexistenteReal)

                                TextWriter.Close()

                            Catch ex As Exception
                                ' As in the test branch, a file error is kept apart from the
                                ' service outcome.
                                strArchivoXMLError = ex.Message
                            End Try
                        End If

                        Try
                            Dim servicio As New WSAFIPFE.lpgAFIP.LpgService

                            ' Production requests go to lpgDireccionServicioURL.
                            servicio.Url = lpgDireccionServicioURL

                            If ProxyUserName <> "" Then
                                servicio.Proxy = proxydatos()
                            End If

                            ' The reply is stored in the Real field, so the test reply field is
                            ' left untouched by a production call.
                            xlpgRespuestaCGAutorizarReal = servicio.cgAutorizar(xlpgAuth, xlpgCabeceraReal, xlpgplantadepositoelevadorReal, xlpgRetiroTransferenciaReal, xlpgPreexistenteReal, xlpgPreexistenteFusionReal)

                            If xlpgRespuestaCGAutorizarReal Is Nothing = True Then
                                respuesta = False
                                Exit Try
                            Else
                                respuesta = True
                            End If

                            If Not xlpgRespuestaCGAutorizarReal.errores Is Nothing Then
                                ' lpgCargarErroresReal is used because the production reply
                                ' carries lpgAFIP error types, not the test ones.
                                lpgCargarErroresReal(xlpgRespuestaCGAutorizarReal.errores, TipoError.Errores)
                            End If

                            If Not xlpgRespuestaCGAutorizarReal.erroresFormato Is Nothing Then
                                lpgCargarErroresReal(xlpgRespuestaCGAutorizarReal.erroresFormato, TipoError.ErroresFormato)
                            End If

                            ' As in the test branch, coe is copied only when the reply includes
                            ' autorizacion.
                            If Not xlpgRespuestaCGAutorizarReal.autorizacion Is Nothing Then
                                lpgxRespuesta.coe = xlpgRespuestaCGAutorizarReal.autorizacion.coe
                            End If

                        Catch ex As Exception
                            strUltimoMensajeError = ex.Message
                            iUltimoNumeroError = 066
                            respuesta = False
                        End Try


                        If ArchivoXMLRecibido <> "" Then
                            Try

                                ' The serializer type must match the production return type, or
                                ' serialization would fail and only strArchivoXMLError would show
                                ' it.
                                XmlSerializer = New XmlSerializer(GetType(WSAFIPFE.lpgAFIP.CgAutorizarReturnType))
                                TextWriter = New StreamWriter(ArchivoXMLRecibido)
                                XmlSerializer.Serialize(TextWriter, xlpgRespuestaCGAutorizarReal)
                                TextWriter.Close()

                            Catch ex As Exception
                                strArchivoXMLError = ex.Message
                            End Try
                        End If

                    Catch ex As Exception
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 006
                        Return False
                    End Try
                End If
            End If
        End If
        ' respuesta reflects only the last stage that set it: False after a credential or call
        ' failure, otherwise True.
        Return respuesta
    End Function


    ''' <summary>
    ''' Forwards its arguments unchanged to cgCargarPropiedad and passes that Boolean back.
    ''' </summary>
    Public Function lpgCargarPropiedad(ByVal cTexto As String, ByVal cValor As String, ByVal nIndice As Integer) As Boolean
        Return cgCargarPropiedad(cTexto, cValor, nIndice)
    End Function

#End Region

#End Region

End Class
