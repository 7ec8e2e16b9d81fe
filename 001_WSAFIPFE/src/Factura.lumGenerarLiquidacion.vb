Imports System
Imports System.Xml
Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Cryptography.Pkcs
Imports System.Security.Cryptography
Imports System.IO
Imports System.Net.Security
Imports System.Net.WebRequestMethods
Imports System.Xml.Serialization


Partial Public Class Factura

#Region "Liquidaciones"

    ''' <summary>
    ''' Asks the service for the points of sale. Modo decides whether the test or the production
    ''' proxy types are used. The credentials come from cuit, lumtoken and lumSign, so those must be
    ''' set before the call. The result is True only when a reply object came back, and the typed
    ''' reply is kept in the field that matches Modo.
    ''' </summary>
    Public Function lumConsultarPuntosDeVenta() As Boolean
        ' Both error fields are cleared on entry, so after the call they describe only this call.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0

        lumConsultarPuntosDeVenta = True

        ' Zeroed before the call, so no count from an earlier reply remains when this reply has no
        ' errores block to load.
        lumErrorItemCantidad = 0
        ' The test and production reply fields are both cleared, so after the call at most the
        ' field for the current Modo holds a reply.
        xlumRespuestaConsultarPuntosVentaRespuesta = Nothing
        xlumRespuestaConsultarPuntosVentaRespuestaReal = Nothing
        Dim i As Integer = 0

        ' Test mode uses the lumAFIPTest types and lumDireccionServicioTestURL. Every other Modo
        ' takes the lumAFIP branch below.
        If Modo = WSAFIPFE.Factura.modoFiscal.Test Then
            Dim auth As lumAFIPTest.Auth = New lumAFIPTest.Auth
            ' Filling the credentials has its own Try, so a failure here is reported as code 55.
            ' Code 66 is kept for failures of the service call itself.
            Try
                auth.cuit = cuit
                auth.token = lumtoken
                auth.sign = lumSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                lumConsultarPuntosDeVenta = False
            End Try
            ' In test mode the service is not called once the credentials step has failed.
            If lumConsultarPuntosDeVenta Then
                Dim respuesta As lumAFIPTest.ConsultarPuntosVentaRespuesta = Nothing
                Try
                    Dim lumserviceWS As lumAFIPTest.LumService = New lumAFIPTest.LumService
                    lumserviceWS.Url = lumDireccionServicioTestURL
                    ' A proxy is attached only when ProxyUserName is non-empty. With an empty name
                    ' the web service proxy keeps its own default.
                    If ProxyUserName = "" Then
                    Else
                        lumserviceWS.Proxy = proxydatos()
                    End If
                    respuesta = lumserviceWS.consultarPuntosVenta(auth)
                    xlumRespuestaConsultarPuntosVentaRespuesta = respuesta
                    ' A Nothing reply makes the result False but sets no error code, so callers
                    ' cannot rely on iUltimoNumeroError alone.
                    If respuesta Is Nothing Then
                        lumConsultarPuntosDeVenta = False
                    Else
                        ' True means a reply arrived, not that the request was accepted. Any
                        ' errores it carries are loaded with lumCargarErrores and must be checked
                        ' separately.
                        lumConsultarPuntosDeVenta = True
                        If Not respuesta.errores Is Nothing Then
                            lumCargarErrores(respuesta.errores, 0)
                        End If
                    End If
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    lumConsultarPuntosDeVenta = False
                End Try
                ' The reply is saved as XML whenever ArchivoXMLRecibido is set, even after a
                ' failed call. StreamWriter replaces an existing file, so each call overwrites the
                ' previous dump. A write failure only fills strArchivoXMLError and leaves the
                ' result unchanged.
                If Not ArchivoXMLRecibido = "" Then
                    Try
                        Dim ser As System.Xml.Serialization.XmlSerializer = New System.Xml.Serialization.XmlSerializer(GetType(lumAFIPTest.ConsultarPuntosVentaRespuesta))
                        Dim writer As StreamWriter = New StreamWriter(ArchivoXMLRecibido)
                        ser.Serialize(writer, respuesta)
                        writer.Close()
                    Catch ex2 As Exception
                        strArchivoXMLError = ex2.Message
                    End Try
                End If
            End If
        Else
            ' The production branch repeats the test steps with the lumAFIP types and
            ' lumDireccionServicioURL. It stores the reply in
            ' xlumRespuestaConsultarPuntosVentaRespuestaReal and loads its errors through
            ' lumCargarErroresReal.
            Dim auth As lumAFIP.Auth = New lumAFIP.Auth
            Try
                auth.cuit = cuit
                auth.token = lumtoken
                auth.sign = lumSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                lumConsultarPuntosDeVenta = False
            End Try
            Dim respuesta As lumAFIP.ConsultarPuntosVentaRespuesta = Nothing
            Try
                Dim lumserviceWS As lumAFIP.LumService = New lumAFIP.LumService
                lumserviceWS.Url = lumDireccionServicioURL
                If ProxyUserName = "" Then
                Else
                    lumserviceWS.Proxy = proxydatos()
                End If
                respuesta = lumserviceWS.consultarPuntosVenta(auth)
                xlumRespuestaConsultarPuntosVentaRespuestaReal = respuesta
                If respuesta Is Nothing Then
                    lumConsultarPuntosDeVenta = False
                Else
                    lumConsultarPuntosDeVenta = True
                    If Not respuesta.errores Is Nothing Then
                        lumCargarErroresReal(respuesta.errores, 0)
                    End If
                End If
            Catch ex As Exception
                strUltimoMensajeError = ex.Message
                iUltimoNumeroError = 66
                lumConsultarPuntosDeVenta = False
            End Try
            If Not ArchivoXMLRecibido = "" Then
                Try
                    Dim ser As System.Xml.Serialization.XmlSerializer = New System.Xml.Serialization.XmlSerializer(GetType(lumAFIP.ConsultarPuntosVentaRespuesta))
                    Dim writer As StreamWriter = New StreamWriter(ArchivoXMLRecibido)
                    ser.Serialize(writer, respuesta)
                    writer.Close()
                Catch ex2 As Exception
                    strArchivoXMLError = ex2.Message
                End Try
            End If
        End If

    End Function

    ''' <summary>
    ''' Same flow as lumConsultarPuntosDeVenta, but it calls consultarBonificacionesPenalizaciones.
    ''' The reply is kept in xlumRespuestaConsultarConceptos or xlumRespuestaConsultarConceptosReal.
    ''' Error codes 55 and 66, the ArchivoXMLRecibido dump and the meaning of True are the same.
    ''' </summary>
    Public Function lumConsultarConceptos() As Boolean
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0

        lumConsultarConceptos = True

        lumErrorItemCantidad = 0
        xlumRespuestaConsultarConceptos = Nothing
        xlumRespuestaConsultarConceptosReal = Nothing
        Dim i As Integer = 0

        If Modo = WSAFIPFE.Factura.modoFiscal.Test Then
            Dim auth As lumAFIPTest.Auth = New lumAFIPTest.Auth
            Try
                auth.cuit = cuit
                auth.token = lumtoken
                auth.sign = lumSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                lumConsultarConceptos = False
            End Try
            If lumConsultarConceptos Then
                Dim respuesta As lumAFIPTest.ConsultarBonificacionesPenalizacionesRespuesta = Nothing
                Try
                    Dim lumserviceWS As lumAFIPTest.LumService = New lumAFIPTest.LumService
                    lumserviceWS.Url = lumDireccionServicioTestURL
                    If ProxyUserName = "" Then
                    Else
                        lumserviceWS.Proxy = proxydatos()
                    End If
                    respuesta = lumserviceWS.consultarBonificacionesPenalizaciones(auth)
                    xlumRespuestaConsultarConceptos = respuesta
                    If respuesta Is Nothing Then
                        lumConsultarConceptos = False
                    Else
                        lumConsultarConceptos = True
                        If Not respuesta.errores Is Nothing Then
                            lumCargarErrores(respuesta.errores, 0)
                        End If
                    End If
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    lumConsultarConceptos = False
                End Try
                If Not ArchivoXMLRecibido = "" Then
                    Try
                        Dim ser As System.Xml.Serialization.XmlSerializer = New System.Xml.Serialization.XmlSerializer(GetType(lumAFIPTest.ConsultarBonificacionesPenalizacionesRespuesta))
                        Dim writer As StreamWriter = New StreamWriter(ArchivoXMLRecibido)
                        ser.Serialize(writer, respuesta)
                        writer.Close()
                    Catch ex2 As Exception
                        strArchivoXMLError = ex2.Message
                    End Try
                End If
            End If
        Else
            Dim auth As lumAFIP.Auth = New lumAFIP.Auth
            Try
                auth.cuit = cuit
                auth.token = lumtoken
                auth.sign = lumSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                lumConsultarConceptos = False
            End Try
            ' In this method the production branch also skips the call when the credentials step
            ' failed, just as the test branch does.
            If lumConsultarConceptos Then
                Dim respuesta As lumAFIP.ConsultarBonificacionesPenalizacionesRespuesta = Nothing
                Try
                    Dim lumserviceWS As lumAFIP.LumService = New lumAFIP.LumService
                    lumserviceWS.Url = lumDireccionServicioURL
                    If ProxyUserName = "" Then
                    Else
                        lumserviceWS.Proxy = proxydatos()
                    End If
                    respuesta = lumserviceWS.consultarBonificacionesPenalizaciones(auth)
                    xlumRespuestaConsultarConceptosReal = respuesta
                    If respuesta Is Nothing Then
                        lumConsultarConceptos = False
                    Else
                        lumConsultarConceptos = True
                        If Not respuesta.errores Is Nothing Then
                            ' Production replies have their own error type, so they go through
                            ' lumCargarErroresReal rather than lumCargarErrores.
                            lumCargarErroresReal(respuesta.errores, 0)
                        End If
                    End If
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    lumConsultarConceptos = False
                End Try
                If Not ArchivoXMLRecibido = "" Then
                    Try
                        Dim ser As System.Xml.Serialization.XmlSerializer = New System.Xml.Serialization.XmlSerializer(GetType(lumAFIP.ConsultarBonificacionesPenalizacionesRespuesta))
                        Dim writer As StreamWriter = New StreamWriter(ArchivoXMLRecibido)
                        ser.Serialize(writer, respuesta)
                        writer.Close()
                    Catch ex2 As Exception
                        strArchivoXMLError = ex2.Message
                    End Try
                End If
            End If

        End If

    End Function

    ''' <summary>
    ''' Sends the settlement request that the caller must already have built: xlumGenerarLiquidacion
    ''' in test mode, xlumGenerarLiquidacionReal otherwise. The field that does not match Modo is
    ''' ignored. Beyond the query pattern, this method can also save the outgoing request and
    ''' credentials, apply TimeOut, and write the returned PDF to lumPDF.
    ''' </summary>
    Public Function lumGenerarLiquidacion() As Boolean
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0

        lumGenerarLiquidacion = True

        lumErrorItemCantidad = 0

        ' Cleared first, so a failed call never leaves an earlier settlement reply in these
        ' fields.
        xlumRespuestaLiquidacion = Nothing
        xlumRespuestaLiquidacionReal = Nothing
        Dim i As Integer = 0

        If Modo = WSAFIPFE.Factura.modoFiscal.Test Then
            Dim auth As lumAFIPTest.Auth = New lumAFIPTest.Auth
            Try
                auth.cuit = cuit
                auth.token = lumtoken
                auth.sign = lumSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                lumGenerarLiquidacion = False
            End Try
            If lumGenerarLiquidacion Then
                Dim respuesta As lumAFIPTest.LiquidacionDetalleRespuesta = Nothing
                Try
                    Dim lumserviceWS As lumAFIPTest.LumService = New lumAFIPTest.LumService
                    lumserviceWS.Url = lumDireccionServicioTestURL
                    If ProxyUserName = "" Then
                    Else
                        lumserviceWS.Proxy = proxydatos()
                    End If
                    ' The request and credentials are written before the call, so they reach disk
                    ' even when the call then fails. Each write failure is kept in
                    ' strArchivoXMLError and does not stop the call.
                    If Not ArchivoXMLEnviado = "" Then
                        Try
                            Dim ser As System.Xml.Serialization.XmlSerializer = New System.Xml.Serialization.XmlSerializer(GetType(lumAFIPTest.GenerarLiquidacionSolicitud))
                            Dim writer As StreamWriter = New StreamWriter(ArchivoXMLEnviado)
                            ser.Serialize(writer, xlumGenerarLiquidacion)
                            writer.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                        Try
                            Dim ser As System.Xml.Serialization.XmlSerializer = New System.Xml.Serialization.XmlSerializer(GetType(lumAFIPTest.Auth))
                            ' The credentials go to a second file named by appending "2" to
                            ' ArchivoXMLEnviado. For example, "envio.xml" also produces
                            ' "envio.xml2", which holds the cuit, token and sign.
                            Dim writer As StreamWriter = New StreamWriter(ArchivoXMLEnviado & "2")
                            ser.Serialize(writer, auth)
                            writer.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    ' A TimeOut of 0 keeps the proxy's own timeout. Any other value is passed
                    ' through unchanged, in milliseconds as the SOAP client proxy expects.
                    If Not TimeOut = 0 Then lumserviceWS.Timeout = TimeOut

                    ' Nothing here checks that the request field was filled, so an unset
                    ' xlumGenerarLiquidacion is handed to the proxy as Nothing.
                    respuesta = lumserviceWS.generarLiquidacion(auth, xlumGenerarLiquidacion)
                    xlumRespuestaLiquidacion = respuesta
                    If respuesta Is Nothing Then
                        lumGenerarLiquidacion = False
                    Else
                        lumGenerarLiquidacion = True
                        ' A reply that carries errores still leaves the result True, and the PDF
                        ' step below runs regardless of those errors.
                        If Not respuesta.errores Is Nothing Then
                            lumCargarErrores(respuesta.errores, 0)
                        End If
                        ' The PDF is written only when the reply has a liquidacion, lumPDF is
                        ' non-empty and the pdf bytes are present. File.WriteAllBytes replaces any
                        ' existing file. A write failure goes to strArchivoXMLError while the
                        ' result stays True.
                        If Not respuesta.liquidacion Is Nothing Then
                            If Not lumPDF = "" And Not respuesta.liquidacion.pdf Is Nothing Then
                                Try
                                    System.IO.File.WriteAllBytes(lumPDF, respuesta.liquidacion.pdf)
                                Catch ex As Exception
                                    strArchivoXMLError = ex.Message
                                End Try
                            End If
                        End If

                    End If
                Catch ex As Web.Services.Protocols.SoapHeaderException
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    lumGenerarLiquidacion = False
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    lumGenerarLiquidacion = False
                End Try
                ' The reply dump runs after the call whatever its outcome, as in the two query
                ' methods.
                If Not ArchivoXMLRecibido = "" Then
                    Try
                        Dim ser As System.Xml.Serialization.XmlSerializer = New System.Xml.Serialization.XmlSerializer(GetType(lumAFIPTest.LiquidacionDetalleRespuesta))
                        Dim writer As StreamWriter = New StreamWriter(ArchivoXMLRecibido)
                        ser.Serialize(writer, respuesta)
                        writer.Close()
                    Catch ex2 As Exception
                        strArchivoXMLError = ex2.Message
                    End Try
                End If
            End If
        ElseIf lumTicketValido And (Modo = WSAFIPFE.Factura.modoFiscal.Test Or (Modo = WSAFIPFE.Factura.modoFiscal.Fiscal And lumLicenciaValida)) Or True Then

            ' Production branch: the same steps using the lumAFIP types, with
            ' xlumGenerarLiquidacionReal as the request and xlumRespuestaLiquidacionReal as the
            ' stored reply.
            Dim auth As lumAFIP.Auth = New lumAFIP.Auth
            Try
                auth.cuit = cuit
                auth.token = lumtoken
                auth.sign = lumSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                lumGenerarLiquidacion = False
            End Try
            Dim respuesta As lumAFIP.LiquidacionDetalleRespuesta = Nothing
            ' The outgoing request and the credentials are saved here too, with the credentials
            ' again in the file whose name ends in the added "2".
            If Not ArchivoXMLEnviado = "" Then
                Try
                    Dim ser As System.Xml.Serialization.XmlSerializer = New System.Xml.Serialization.XmlSerializer(GetType(lumAFIP.GenerarLiquidacionSolicitud))
                    Dim writer As StreamWriter = New StreamWriter(ArchivoXMLEnviado)
                    ser.Serialize(writer, xlumGenerarLiquidacionReal)
                    writer.Close()
                Catch ex As Exception
                    strArchivoXMLError = ex.Message
                End Try
                Try
                    Dim ser As System.Xml.Serialization.XmlSerializer = New System.Xml.Serialization.XmlSerializer(GetType(lumAFIP.Auth))
                    Dim writer As StreamWriter = New StreamWriter(ArchivoXMLEnviado & "2")
                    ser.Serialize(writer, auth)
                    writer.Close()
                Catch ex As Exception
                    strArchivoXMLError = ex.Message
                End Try
            End If
            Try
                Dim lumserviceWS As lumAFIP.LumService = New lumAFIP.LumService
                lumserviceWS.Url = lumDireccionServicioURL
                If ProxyUserName = "" Then
                Else
                    lumserviceWS.Proxy = proxydatos()
                End If

                ' Same TimeOut rule as in the test branch: 0 keeps the proxy default.
                If Not TimeOut = 0 Then lumserviceWS.Timeout = TimeOut

                ' Only the production request object is sent here; anything placed in
                ' xlumGenerarLiquidacion is not used in this mode.
                respuesta = lumserviceWS.generarLiquidacion(auth, xlumGenerarLiquidacionReal)
                xlumRespuestaLiquidacionReal = respuesta
                If respuesta Is Nothing Then
                    lumGenerarLiquidacion = False
                Else
                    lumGenerarLiquidacion = True
                    If Not respuesta.errores Is Nothing Then
                        ' Production errors use their own type, so they are loaded through
                        ' lumCargarErroresReal.
                        lumCargarErroresReal(respuesta.errores, 0)
                    End If
                    If Not respuesta.liquidacion Is Nothing Then
                        ' Same PDF rule as in the test branch: liquidacion, lumPDF and the pdf
                        ' bytes must all be present, and a write failure leaves the result True.
                        If Not lumPDF = "" And Not respuesta.liquidacion.pdf Is Nothing Then
                            Try
                                System.IO.File.WriteAllBytes(lumPDF, respuesta.liquidacion.pdf)
                            Catch ex As Exception
                                strArchivoXMLError = ex.Message
                            End Try
                        End If
                    End If

                End If
            Catch ex As Exception
                strUltimoMensajeError = ex.Message
                iUltimoNumeroError = 66
                lumGenerarLiquidacion = False
            End Try
            ' The production reply is dumped to ArchivoXMLRecibido after the call, even when
            ' respuesta stayed Nothing because the call failed.
            If Not ArchivoXMLRecibido = "" Then
                Try
                    Dim ser As System.Xml.Serialization.XmlSerializer = New System.Xml.Serialization.XmlSerializer(GetType(lumAFIP.LiquidacionDetalleRespuesta))
                    Dim writer As StreamWriter = New StreamWriter(ArchivoXMLRecibido)
                    ser.Serialize(writer, respuesta)
                    writer.Close()
                Catch ex2 As Exception
                    strArchivoXMLError = ex2.Message
                End Try
            End If
        Else
            strUltimoMensajeError = "ticket invalido"
            iUltimoNumeroError = 665
            lumGenerarLiquidacion = False
        End If

    End Function

#End Region

End Class
