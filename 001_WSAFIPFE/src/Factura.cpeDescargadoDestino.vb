' Sends confirm-arrival and unloaded-at-destination requests to the CPE and CPE2 SOAP services and
' reports the outcome through the error and response fields that the partial Factura class shares.
' cpeDescargadoDestino picks a path from cpeVersion: it delegates to cpe2DescargadoDestino or
' cpeDescargadoDestinoEmision, refuses two versions, and otherwise calls the older CPE service
' itself. Every path follows the same order: clear the error and response fields, build an Auth
' header from cuit, token and sign, set URL, proxy and timeout, optionally save the request as
' XML, call the service, load returned errors, then optionally save the response as XML. Modo
' chooses between the test and production proxy classes, and each mode reads and writes its own
' request and response fields.
Imports System.ServiceModel
Imports System.Xml.Serialization



Partial Public Class Factura



    ''' <summary>
    ''' Confirms arrival through the CPE2 service and returns True when a response object came back,
    ''' even if that response carries errors. The caller must fill xcpe2ConfirmarArriboSolicitud for
    ''' test mode or xcpe2RealConfirmarArriboSolicitud for production beforehand, along with
    ''' cpe2token and cpe2sign. Failures are reported through iUltimoNumeroError and
    ''' strUltimoMensajeError rather than thrown.
    ''' </summary>
    Friend Function cpe2ConfirmarArribo() As Boolean

        ' The return value starts as True and serves as a running status flag. Each later step is
        ' gated on it, and any failure switches it to False.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        cpe2ConfirmarArribo = True
        cpe2ErrorItemCantidad = 0
        ' Both the test and production responses are cleared, so if the call fails, neither field
        ' nor the saved response file shows a response left over from an earlier call.
        Me.xcpe2CartaPorteRespuesta = Nothing
        Me.xcpe2RealCartaPorteRespuesta = Nothing
        Dim ivuelta As Integer = 0  '0=OK  1=TOKEN VENCIDO  9=OTRO ERROR


        ' Test mode skips the licence check that the production branch performs further down, and
        ' it uses the CPE2TEST proxy classes with the test URL.
        If (Modo = modoFiscal.Test) Then

            Dim oCPEAuth As New WSAFIPFEC.CPE2TEST.Auth

            Try
                ' CLng throws on a cuit that cannot be converted, such as "abc". The Catch then
                ' records error 55, and the service is never contacted.
                oCPEAuth.cuitRepresentada = CLng(cuit)
                oCPEAuth.token = Me.cpe2token
                oCPEAuth.sign = Me.cpe2sign
            Catch ex As Exception
                Me.iUltimoNumeroError = 55
                Me.strUltimoMensajeError = ex.Message
                cpe2ConfirmarArribo = False
            End Try

            ' This block is reached only when the Auth header was built; otherwise the function
            ' returns False with error 55 and writes no XML files.
            If cpe2ConfirmarArribo Then

                Try

                    Dim servicio As New WSAFIPFEC.CPE2TEST.CpeService
                    servicio.Url = cpe2DireccionServicioTestURL
                    ' A proxy is assigned only when ProxyUserName is non-empty. With an empty
                    ' name, the service object keeps its default proxy setting.
                    If ProxyUserName = "" Then
                    Else
                        servicio.Proxy = proxydatos()
                    End If

                    ' Saving the request is optional and best-effort. A write or serialization
                    ' failure goes only to strArchivoXMLError and does not stop the service call.
                    ' The StreamWriter overwrites any existing file.
                    If (ArchivoXMLEnviado <> "") Then
                        Try
                            Dim objStreamWriterSOLICITUD As System.IO.StreamWriter
                            Dim x As New XmlSerializer(GetType(WSAFIPFEC.CPE2TEST.ConfirmarArriboSolicitud))
                            objStreamWriterSOLICITUD = New System.IO.StreamWriter(ArchivoXMLEnviado)
                            x.Serialize(objStreamWriterSOLICITUD, Me.xcpe2ConfirmarArriboSolicitud)
                            objStreamWriterSOLICITUD.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    ' A TimeOut of 0 leaves the proxy's default timeout in place; any other value
                    ' is passed through unchanged.
                    If (TimeOut <> 0) Then
                        servicio.Timeout = TimeOut
                    End If


                    ' The test branch sends xcpe2ConfirmarArriboSolicitud, not the Real field, so
                    ' the request has to be filled in the field that matches Modo.
                    Me.xcpe2CartaPorteRespuesta = servicio.confirmarArriboCPE(oCPEAuth, Me.xcpe2ConfirmarArriboSolicitud)

                    ' A Nothing response counts as a failure but sets no error number or message.
                    ' Exit Try skips to the response-saving step below.
                    If Me.xcpe2CartaPorteRespuesta Is Nothing Then
                        cpe2ConfirmarArribo = False
                        Exit Try
                    End If

                    cpe2ConfirmarArribo = True
                    ' Errors reported by the service are loaded through cpe2CargarErrores, but the
                    ' function still returns True. The caller must check the loaded errors to tell
                    ' success from rejection.
                    If (Me.xcpe2CartaPorteRespuesta.errores IsNot Nothing) Then
                        cpe2CargarErrores(Me.xcpe2CartaPorteRespuesta.errores, 0)
                    End If



                Catch ex As Exception
                    ' Any exception from building the proxy, calling the service or loading errors
                    ' is recorded as error 66 with the exception's message.
                    Me.strUltimoMensajeError = ex.Message
                    Me.iUltimoNumeroError = 66

                    cpe2ConfirmarArribo = False

                End Try

                ' This runs after both success and failure, so the saved file reflects whatever
                ' xcpe2CartaPorteRespuesta holds, which is Nothing after a failed call because it
                ' was cleared on entry.
                If (ArchivoXMLRecibido <> "") Then
                    Try
                        Dim objStreamWriterRespuesta As System.IO.StreamWriter
                        Dim x As New XmlSerializer(GetType(WSAFIPFEC.CPE2TEST.CartaPorteRespuesta))
                        objStreamWriterRespuesta = New System.IO.StreamWriter(ArchivoXMLRecibido)
                        x.Serialize(objStreamWriterRespuesta, Me.xcpe2CartaPorteRespuesta)
                        objStreamWriterRespuesta.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If


            End If
        Else


            ' CPE2
            If getLicenciaInfo(30, 0) = "SI" Or getLicenciaInfo(35, 0) = "SI" Or getLicenciaInfo(36, 0) = "SI" Then
            Else
                ' In production, this licence check runs before anything else touches the service.
                ' On failure it returns False with the licence message and leaves
                ' iUltimoNumeroError at 0.
                strUltimoMensajeError = getLicenciaMal()
                Return False
            End If


            ' The production branch repeats the test sequence but uses the CPE2 proxy classes,
            ' cpe2DireccionServicioURL and the Real request and response fields.
            Dim oCPEAuth As New WSAFIPFEC.CPE2.Auth

            Try
                oCPEAuth.cuitRepresentada = CLng(cuit)
                oCPEAuth.token = Me.cpe2token
                oCPEAuth.sign = Me.cpe2sign
            Catch ex As Exception
                Me.iUltimoNumeroError = 55
                Me.strUltimoMensajeError = ex.Message
                cpe2ConfirmarArribo = False
            End Try


            If cpe2ConfirmarArribo Then

                Try

                    Dim servicio As New WSAFIPFEC.CPE2.CpeService
                    servicio.Url = cpe2DireccionServicioURL
                    If ProxyUserName = "" Then
                    Else
                        servicio.Proxy = proxydatos()
                    End If

                    If (ArchivoXMLEnviado <> "") Then
                        Try
                            Dim objStreamWriterSOLICITUD As System.IO.StreamWriter
                            Dim x As New XmlSerializer(GetType(WSAFIPFEC.CPE2.ConfirmarArriboSolicitud))
                            objStreamWriterSOLICITUD = New System.IO.StreamWriter(ArchivoXMLEnviado)
                            ' The production request comes from xcpe2RealConfirmarArriboSolicitud,
                            ' which is a separate object from the test request.
                            x.Serialize(objStreamWriterSOLICITUD, Me.xcpe2RealConfirmarArriboSolicitud)
                            objStreamWriterSOLICITUD.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    If (TimeOut <> 0) Then
                        servicio.Timeout = TimeOut
                    End If


                    Me.xcpe2RealCartaPorteRespuesta = servicio.confirmarArriboCPE(oCPEAuth, Me.xcpe2RealConfirmarArriboSolicitud)

                    If Me.xcpe2RealCartaPorteRespuesta Is Nothing Then
                        cpe2ConfirmarArribo = False
                        Exit Try
                    End If

                    cpe2ConfirmarArribo = True
                    If (Me.xcpe2RealCartaPorteRespuesta.errores IsNot Nothing) Then
                        ' Production errors go through cpe2RealCargarErrores because the response
                        ' type comes from the CPE2 namespace, not CPE2TEST.
                        cpe2RealCargarErrores(Me.xcpe2RealCartaPorteRespuesta.errores, 0)
                    End If

                Catch ex As Exception
                    Me.strUltimoMensajeError = ex.Message
                    Me.iUltimoNumeroError = 66

                    cpe2ConfirmarArribo = False

                End Try

                ' As in test mode, the response is saved even after a failure, and in that case
                ' the field holds Nothing.
                If (ArchivoXMLRecibido <> "") Then
                    Try
                        Dim objStreamWriterRespuesta As System.IO.StreamWriter
                        Dim x As New XmlSerializer(GetType(WSAFIPFEC.CPE2.CartaPorteRespuesta))
                        objStreamWriterRespuesta = New System.IO.StreamWriter(ArchivoXMLRecibido)
                        x.Serialize(objStreamWriterRespuesta, Me.xcpe2RealCartaPorteRespuesta)
                        objStreamWriterRespuesta.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If


            End If
        End If


    End Function

    ''' <summary>
    ''' Public entry point that chooses the implementation from cpeVersion. For example, 20 or 21
    ''' goes to cpe2DescargadoDestino and 220 goes to cpeDescargadoDestinoEmision. For any value not
    ''' listed, such as 10, execution falls through to the older CPE service call below.
    ''' </summary>
    Public Function cpeDescargadoDestino() As Boolean

        Select Case cpeVersion
            Case 20, 21
                ' Exit Function is needed after each delegation; otherwise execution would
                ' continue into the older service code and overwrite the result.
                cpeDescargadoDestino = cpe2DescargadoDestino()
                Exit Function
            Case 220
                cpeDescargadoDestino = cpeDescargadoDestinoEmision()
                Exit Function
            Case 221, 240
                ' The function value is still False here, so this returns False.
                iUltimoNumeroError = 0
                strUltimoMensajeError = "No soportado en esta versión del instalador"
                Exit Function
        End Select


        ' From here on only the CPE/CPETest path runs. It resets the cpe-prefixed fields, not the
        ' cpe2-prefixed ones used by the delegated paths.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        cpeDescargadoDestino = True
        cpeErrorItemCantidad = 0
        Me.xcpeCartaPorteRespuesta = Nothing
        Me.xcpeRealCartaPorteRespuesta = Nothing
        Dim ivuelta As Integer = 0  '0=OK  1=TOKEN VENCIDO  9=OTRO ERROR


        ' Test mode reads xcpeDescargadoDestinoCPESolicitud, and production reads
        ' xcpeRealDescargadoDestinoCPESolicitud; the caller fills the one that matches Modo.
        If (Modo = modoFiscal.Test) Then

            Dim oCPEAuth As New WSAFIPFEC.CPETest.Auth

            Try
                ' This header uses cpetoken and cpesign, which are kept separate from the cpe2
                ' credentials used by the CPE2 methods.
                oCPEAuth.cuitRepresentada = CLng(cuit)
                oCPEAuth.token = Me.cpetoken
                oCPEAuth.sign = Me.cpesign
            Catch ex As Exception
                Me.iUltimoNumeroError = 55
                Me.strUltimoMensajeError = ex.Message
                cpeDescargadoDestino = False
            End Try

            If cpeDescargadoDestino Then

                Try

                    Dim servicio As New WSAFIPFEC.CPETest.CpeService
                    servicio.Url = Me.cpeDireccionServicioTestURL
                    If ProxyUserName = "" Then
                    Else
                        servicio.Proxy = proxydatos()
                    End If

                    If (ArchivoXMLEnviado <> "") Then
                        Try
                            Dim objStreamWriterSOLICITUD As System.IO.StreamWriter
                            Dim x As New XmlSerializer(GetType(WSAFIPFEC.CPETest.DescargadoDestinoCPESolicitud))
                            objStreamWriterSOLICITUD = New System.IO.StreamWriter(ArchivoXMLEnviado)
                            x.Serialize(objStreamWriterSOLICITUD, Me.xcpeDescargadoDestinoCPESolicitud)
                            objStreamWriterSOLICITUD.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    If (TimeOut <> 0) Then
                        servicio.Timeout = TimeOut
                    End If

                    ' A Nothing result sets only the False return; errores in a non-null response
                    ' are loaded but still return True.
                    Me.xcpeCartaPorteRespuesta = servicio.descargadoDestinoCPE(oCPEAuth, xcpeDescargadoDestinoCPESolicitud)

                    If Me.xcpeCartaPorteRespuesta Is Nothing Then
                        cpeDescargadoDestino = False
                        Exit Try
                    End If

                    cpeDescargadoDestino = True
                    If (Me.xcpeCartaPorteRespuesta.errores IsNot Nothing) Then
                        cpeCargarErrores(Me.xcpeCartaPorteRespuesta.errores, 0)
                    End If

                Catch ex As Exception
                    Me.strUltimoMensajeError = ex.Message
                    Me.iUltimoNumeroError = 66
                    cpeDescargadoDestino = False

                End Try

                ' The test response is saved as CPETest.CartaPorteRespuesta after both success and
                ' failure.
                If (ArchivoXMLRecibido <> "") Then
                    Try
                        Dim objStreamWriterRespuesta As System.IO.StreamWriter
                        Dim x As New XmlSerializer(GetType(WSAFIPFEC.CPETest.CartaPorteRespuesta))
                        objStreamWriterRespuesta = New System.IO.StreamWriter(ArchivoXMLRecibido)
                        x.Serialize(objStreamWriterRespuesta, Me.xcpeCartaPorteRespuesta)
                        objStreamWriterRespuesta.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If

            End If
        Else

            ' The production branch of this older path has no licence check, unlike the CPE2
            ' methods.
            Dim oCPEAuth As New WSAFIPFEC.CPE.Auth

            Try
                oCPEAuth.cuitRepresentada = CLng(cuit)
                oCPEAuth.token = Me.cpetoken
                oCPEAuth.sign = Me.cpesign
            Catch ex As Exception
                Me.iUltimoNumeroError = 55
                Me.strUltimoMensajeError = ex.Message
                cpeDescargadoDestino = False
            End Try

            If cpeDescargadoDestino Then

                Try

                    Dim servicio As New WSAFIPFEC.CPE.CpeService
                    servicio.Url = Me.cpeDireccionServicioURL
                    If ProxyUserName = "" Then
                    Else
                        servicio.Proxy = proxydatos()
                    End If

                    If (ArchivoXMLEnviado <> "") Then
                        Try
                            Dim objStreamWriterSOLICITUD As System.IO.StreamWriter
                            Dim x As New XmlSerializer(GetType(WSAFIPFEC.CPE.DescargadoDestinoCPESolicitud))
                            objStreamWriterSOLICITUD = New System.IO.StreamWriter(ArchivoXMLEnviado)
                            x.Serialize(objStreamWriterSOLICITUD, Me.xcpeRealDescargadoDestinoCPESolicitud)
                            objStreamWriterSOLICITUD.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    If (TimeOut <> 0) Then
                        servicio.Timeout = TimeOut
                    End If

                    ' The production call stores its result in xcpeRealCartaPorteRespuesta, and
                    ' cpeRealCargarErrores loads any errors from it.
                    Me.xcpeRealCartaPorteRespuesta = servicio.descargadoDestinoCPE(oCPEAuth, xcpeRealDescargadoDestinoCPESolicitud)

                    If Me.xcpeRealCartaPorteRespuesta Is Nothing Then
                        cpeDescargadoDestino = False
                        Exit Try
                    End If

                    cpeDescargadoDestino = True
                    If (Me.xcpeRealCartaPorteRespuesta.errores IsNot Nothing) Then
                        cpeRealCargarErrores(Me.xcpeRealCartaPorteRespuesta.errores, 0)
                    End If

                Catch ex As Exception
                    Me.strUltimoMensajeError = ex.Message
                    Me.iUltimoNumeroError = 66
                    cpeDescargadoDestino = False

                End Try

                ' The production response is saved under the same rules: on success or failure,
                ' overwriting ArchivoXMLRecibido.
                If (ArchivoXMLRecibido <> "") Then
                    Try
                        Dim objStreamWriterRespuesta As System.IO.StreamWriter
                        Dim x As New XmlSerializer(GetType(WSAFIPFEC.CPE.CartaPorteRespuesta))
                        objStreamWriterRespuesta = New System.IO.StreamWriter(ArchivoXMLRecibido)
                        x.Serialize(objStreamWriterRespuesta, Me.xcpeRealCartaPorteRespuesta)
                        objStreamWriterRespuesta.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If

            End If
        End If
    End Function


    ''' <summary>
    ''' Reports unloading at destination through the CPE2 service and is reached from
    ''' cpeDescargadoDestino when cpeVersion is 20 or 21. Its structure and result rules match
    ''' cpe2ConfirmarArribo: True whenever a response object arrives, False on a failed auth header
    ''' (55), an exception (66), a Nothing response, or a failed licence check.
    ''' </summary>
    Friend Function cpe2DescargadoDestino() As Boolean


        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        cpe2DescargadoDestino = True
        cpe2ErrorItemCantidad = 0
        ' Both CPE2 response fields are cleared, so each call starts with no response from an
        ' earlier operation, whether that was a confirm-arrival or an unloaded-at-destination
        ' call.
        Me.xcpe2CartaPorteRespuesta = Nothing
        Me.xcpe2RealCartaPorteRespuesta = Nothing
        Dim ivuelta As Integer = 0  '0=OK  1=TOKEN VENCIDO  9=OTRO ERROR


        If (Modo = modoFiscal.Test) Then

            Dim oCPEAuth As New WSAFIPFEC.CPE2TEST.Auth

            Try
                oCPEAuth.cuitRepresentada = CLng(cuit)
                oCPEAuth.token = Me.cpe2token
                ' cpe2token and cpe2sign must already hold valid credentials; this method only
                ' copies them into the header.
                oCPEAuth.sign = Me.cpe2sign
            Catch ex As Exception
                Me.iUltimoNumeroError = 55
                Me.strUltimoMensajeError = ex.Message
                cpe2DescargadoDestino = False
            End Try

            If cpe2DescargadoDestino Then

                Try

                    Dim servicio As New WSAFIPFEC.CPE2TEST.CpeService
                    ' The test URL is read from cpe2DireccionServicioTestURL, the same field
                    ' cpe2ConfirmarArribo uses.
                    servicio.Url = Me.cpe2DireccionServicioTestURL
                    If ProxyUserName = "" Then
                    Else
                        servicio.Proxy = proxydatos()
                    End If

                    If (ArchivoXMLEnviado <> "") Then
                        Try
                            Dim objStreamWriterSOLICITUD As System.IO.StreamWriter
                            Dim x As New XmlSerializer(GetType(WSAFIPFEC.CPE2TEST.DescargadoDestinoCPESolicitud))
                            objStreamWriterSOLICITUD = New System.IO.StreamWriter(ArchivoXMLEnviado)
                            x.Serialize(objStreamWriterSOLICITUD, Me.xcpe2DescargadoDestinocpeSolicitud)
                            objStreamWriterSOLICITUD.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    If (TimeOut <> 0) Then
                        servicio.Timeout = TimeOut
                    End If

                    ' The test request comes from xcpe2DescargadoDestinocpeSolicitud.
                    Me.xcpe2CartaPorteRespuesta = servicio.descargadoDestinoCPE(oCPEAuth, xcpe2DescargadoDestinocpeSolicitud)

                    If Me.xcpe2CartaPorteRespuesta Is Nothing Then
                        cpe2DescargadoDestino = False
                        Exit Try
                    End If

                    cpe2DescargadoDestino = True
                    If (Me.xcpe2CartaPorteRespuesta.errores IsNot Nothing) Then
                        ' Loaded errors leave the result True, so a rejected operation still
                        ' returns True.
                        cpe2CargarErrores(Me.xcpe2CartaPorteRespuesta.errores, 0)
                    End If

                Catch ex As Exception
                    Me.strUltimoMensajeError = ex.Message
                    Me.iUltimoNumeroError = 66
                    cpe2DescargadoDestino = False

                End Try

                ' The response file is written even when the call failed.
                If (ArchivoXMLRecibido <> "") Then
                    Try
                        Dim objStreamWriterRespuesta As System.IO.StreamWriter
                        Dim x As New XmlSerializer(GetType(WSAFIPFEC.CPE2TEST.CartaPorteRespuesta))
                        objStreamWriterRespuesta = New System.IO.StreamWriter(ArchivoXMLRecibido)
                        x.Serialize(objStreamWriterRespuesta, Me.xcpe2CartaPorteRespuesta)
                        objStreamWriterRespuesta.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If

            End If
        Else


            ' CPE2
            If getLicenciaInfo(30, 0) = "SI" Or getLicenciaInfo(35, 0) = "SI" Or getLicenciaInfo(3, 0) = "SI" Then
            Else
                ' The licence check runs only in production and returns before the Auth header is
                ' built, with the licence message and error number 0.
                strUltimoMensajeError = getLicenciaMal()
                Return False
            End If

            Dim oCPEAuth As New WSAFIPFEC.CPE2.Auth

            Try
                oCPEAuth.cuitRepresentada = CLng(cuit)
                oCPEAuth.token = Me.cpe2token
                oCPEAuth.sign = Me.cpe2sign
            Catch ex As Exception
                Me.iUltimoNumeroError = 55
                Me.strUltimoMensajeError = ex.Message
                cpe2DescargadoDestino = False
            End Try

            If cpe2DescargadoDestino Then

                Try

                    Dim servicio As New WSAFIPFEC.CPE2.CpeService
                    servicio.Url = Me.cpe2DireccionServicioURL
                    If ProxyUserName = "" Then
                    Else
                        servicio.Proxy = proxydatos()
                    End If

                    If (ArchivoXMLEnviado <> "") Then
                        Try
                            Dim objStreamWriterSOLICITUD As System.IO.StreamWriter
                            Dim x As New XmlSerializer(GetType(WSAFIPFEC.CPE2.DescargadoDestinoCPESolicitud))
                            objStreamWriterSOLICITUD = New System.IO.StreamWriter(ArchivoXMLEnviado)
                            ' The production request comes from
                            ' xcpe2RealDescargadoDestinocpeSolicitud, separate from the test
                            ' request field.
                            x.Serialize(objStreamWriterSOLICITUD, Me.xcpe2RealDescargadoDestinocpeSolicitud)
                            objStreamWriterSOLICITUD.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    If (TimeOut <> 0) Then
                        servicio.Timeout = TimeOut
                    End If

                    Me.xcpe2RealCartaPorteRespuesta = servicio.descargadoDestinoCPE(oCPEAuth, xcpe2RealDescargadoDestinocpeSolicitud)

                    If Me.xcpe2RealCartaPorteRespuesta Is Nothing Then
                        cpe2DescargadoDestino = False
                        Exit Try
                    End If

                    cpe2DescargadoDestino = True
                    If (Me.xcpe2RealCartaPorteRespuesta.errores IsNot Nothing) Then
                        ' Production errors are loaded through cpe2RealCargarErrores to match the
                        ' CPE2 response type.
                        cpe2RealCargarErrores(Me.xcpe2RealCartaPorteRespuesta.errores, 0)
                    End If

                Catch ex As Exception
                    Me.strUltimoMensajeError = ex.Message
                    Me.iUltimoNumeroError = 66
                    cpe2DescargadoDestino = False

                End Try

                ' As in the other paths, the production response is serialized to
                ' ArchivoXMLRecibido after success or failure, overwriting the file.
                If (ArchivoXMLRecibido <> "") Then
                    Try
                        Dim objStreamWriterRespuesta As System.IO.StreamWriter
                        Dim x As New XmlSerializer(GetType(WSAFIPFEC.CPE2.CartaPorteRespuesta))
                        objStreamWriterRespuesta = New System.IO.StreamWriter(ArchivoXMLRecibido)
                        x.Serialize(objStreamWriterRespuesta, Me.xcpe2RealCartaPorteRespuesta)
                        objStreamWriterRespuesta.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If

            End If
        End If
    End Function

End Class
