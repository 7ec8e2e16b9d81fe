' Extends Factura with three calls to the FECred web service: rejecting a note by voucher id and
' rejection reason, fetching remitos for a voucher id, and querying the state history of a current
' account by its id. All three follow one pattern. Each clears the last error fields and its own
' two reply fields, then picks the test or production proxy from Modo and builds the auth block
' from cuit, fectoken and fecSign. It optionally dumps the request object to ArchivoXMLEnviado,
' calls the service, stores the reply, passes any reply error arrays to the loader methods and
' optionally dumps the reply to ArchivoXMLRecibido. Test mode reads xfecAceptarCtaCte and writes
' the xfecRespuesta* fields, while production reads xfecRealAceptarCtaCte and writes the
' xfecRealRespuesta* fields, so callers must fill the request object for the active mode before
' calling. A True result only means a reply arrived; errors reported by the service still return
' True and are handed to the loaders.
Partial Public Class Factura



    ''' <summary>
    ''' Returns False when the auth block cannot be built (error 55), when the call or reply
    ''' handling throws (error 66), or when the service returns Nothing (no number or message set).
    ''' In production it also returns False when fecLicenciaValida2 is False, with a message but the
    ''' number left at 0. Otherwise it returns True, even if the reply carries errors.
    ''' </summary>
    Public Function fecrechazarNotaDC() As Boolean
        'Descripcion: permite rechazar una NC/ND dada de alta por la Pyme mandante

        Dim blnRetorno As Boolean
        Dim i As Integer

        'Blanquear Variables de Error
        strUltimoMensajeError = ""
        ' Both error fields are cleared first so a caller reading them after a True return sees no
        ' message from an earlier call; strArchivoXMLError is not cleared here.
        iUltimoNumeroError = 0

        'valores default
        blnRetorno = True

        'Inicializacion de legajo
        ifecErrorItemCantidad = 0

        ' Both reply fields are cleared whatever the mode, so afterwards only the one for the
        ' active mode can be non-Nothing, and a failed call leaves Nothing rather than an earlier
        ' reply.
        xfecRespuestaRechazarNotaDC = Nothing
        xfecRealRespuestaRechazarNotaDC = Nothing

        i = 0

        ' Any value of Modo other than Test takes the production branch, which uses the afipFEC
        ' proxy types and the xfecReal* fields.
        If Modo = modoFiscal.Test Then

            ' A new auth object is built on every call from the current cuit, fectoken and
            ' fecSign, so values changed between calls are used at once.
            Dim wsaut As New WSAFIPFEC.FECTest.AuthRequestType

            ' If any assignment throws, error 55 is recorded, blnRetorno becomes False and the
            ' service is never called.
            Try
                wsaut.cuitRepresentada = cuit
                wsaut.token = fectoken
                wsaut.sign = fecSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                blnRetorno = False
            End Try

            ' Skipped when the auth block failed, so in that case neither XML file is written.
            If blnRetorno Then

                Dim respuesta As WSAFIPFEC.FECTest.RechazarNotaDCReturnType
                respuesta = Nothing

                Try
                    Dim proxyserv As New WSAFIPFEC.FECTest.FECredService
                    ' The test endpoint comes from fecDireccionServicioTestURL; production uses
                    ' fecDireccionServicioURL.
                    proxyserv.Url = fecDireccionServicioTestURL

                    ' A proxy is assigned only when ProxyUserName is non-empty; with an empty name
                    ' the proxy object keeps the proxy setting it was created with.
                    If ProxyUserName <> "" Then
                        proxyserv.Proxy = proxydatos()
                    End If

                    ' The request dump is written before the call, so it exists even if the call
                    ' then fails; a write failure only goes to strArchivoXMLError and neither
                    ' stops the call nor changes the result.
                    If ArchivoXMLEnviado <> "" Then
                        Dim objStreamWriterEnviado As System.IO.StreamWriter
                        Try
                            Dim ser As New System.Xml.Serialization.XmlSerializer(GetType(xAceptarCtaCte))
                            objStreamWriterEnviado = New System.IO.StreamWriter(ArchivoXMLEnviado)
                            ' Using closes the writer even when Serialize throws, so the file
                            ' handle is released before the catch records the message.
                            Using objStreamWriterEnviado
                                ser.Serialize(objStreamWriterEnviado, xfecAceptarCtaCte)
                            End Using
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    ' idComprobante and motivoRechazo are read from xfecAceptarCtaCte; if that
                    ' object is Nothing, the member access throws and is caught below as error 66.
                    respuesta = proxyserv.rechazarNotaDC(wsaut, xfecAceptarCtaCte.idComprobante, xfecAceptarCtaCte.motivoRechazo)
                    ' The reply is stored before it is inspected, so the caller can still read it
                    ' if one of the error loaders below throws.
                    xfecRespuestaRechazarNotaDC = respuesta


                    ' A Nothing reply gives False but leaves the error number at 0 and the message
                    ' empty, which tells it apart from a thrown error.
                    If respuesta Is Nothing Then
                        blnRetorno = False
                    Else

                        ' For example, a reply whose arrayErrores holds two entries still returns
                        ' True; the array is only passed to fecCargarErrores.
                        blnRetorno = True

                        ' Format errors go to fecCargarErrores2 with 0 and general errors to
                        ' fecCargarErrores with 1; when both arrays are present, format errors are
                        ' loaded first.
                        If Not respuesta.arrayErroresFormato Is Nothing Then
                            fecCargarErrores2(respuesta.arrayErroresFormato, 0)
                        End If

                        If Not respuesta.arrayErrores Is Nothing Then
                            fecCargarErrores(respuesta.arrayErrores, 1)
                        End If

                    End If

                Catch ex As Exception
                    ' Number 66 marks any failure during proxy setup, the call or the loading of
                    ' reply errors, and the message comes from the exception.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    blnRetorno = False
                End Try

                ' The received file is written even when the call threw, so respuesta may still be
                ' Nothing here. A failure writing this file only sets strArchivoXMLError and never
                ' changes the return value or the last error number.
                If ArchivoXMLRecibido <> "" Then
                    Dim objStreamWriterRecibido As System.IO.StreamWriter
                    Try
                        ' The serializer uses the test reply type, matching the declared type of
                        ' respuesta in this branch.
                        Dim ser As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFEC.FECTest.RechazarNotaDCReturnType))
                        objStreamWriterRecibido = New System.IO.StreamWriter(ArchivoXMLRecibido)
                        Using objStreamWriterRecibido
                            ser.Serialize(objStreamWriterRecibido, respuesta)
                        End Using
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If
        Else

            ' In this method only the production branch checks fecLicenciaValida2; on failure the
            ' message carries LicenciaDatos, iUltimoNumeroError stays 0 and no file is written.
            If fecLicenciaValida2 = False Then
                blnRetorno = False
                strUltimoMensajeError = "falta licencia fec2 para operar el servidor. Licencia no válida. " & LicenciaDatos
            Else

                ' The auth fields are the same as in the test branch, but in the afipFEC type that
                ' the production proxy expects.
                Dim wsaut As New afipFEC.AuthRequestType

                Try
                    wsaut.cuitRepresentada = cuit
                    wsaut.token = fectoken
                    wsaut.sign = fecSign
                Catch ex As Exception
                    iUltimoNumeroError = 55
                    strUltimoMensajeError = ex.Message
                    blnRetorno = False
                End Try

                If blnRetorno Then

                    Dim respuesta As afipFEC.RechazarNotaDCReturnType
                    respuesta = Nothing

                    Try
                        Dim proxyserv As New afipFEC.FECredService
                        proxyserv.Url = fecDireccionServicioURL

                        If ProxyUserName <> "" Then
                            proxyserv.Proxy = proxydatos()
                        End If

                        If ArchivoXMLEnviado <> "" Then
                            Dim objStreamWriterEnviado As System.IO.StreamWriter
                            Try
                                ' Dumps xfecRealAceptarCtaCte as type xRealAceptarCtaCte, whereas
                                ' test mode dumps the non-Real object.
                                Dim ser As New System.Xml.Serialization.XmlSerializer(GetType(xRealAceptarCtaCte))
                                objStreamWriterEnviado = New System.IO.StreamWriter(ArchivoXMLEnviado)
                                Using objStreamWriterEnviado
                                    ser.Serialize(objStreamWriterEnviado, xfecRealAceptarCtaCte)
                                End Using
                            Catch ex As Exception
                                strArchivoXMLError = ex.Message
                            End Try
                        End If


                        ' The voucher id and reason come from the Real request object, and the
                        ' reply goes to xfecRealRespuestaRechazarNotaDC before it is inspected.
                        respuesta = proxyserv.rechazarNotaDC(wsaut, xfecRealAceptarCtaCte.idComprobante, xfecRealAceptarCtaCte.motivoRechazo)
                        xfecRealRespuestaRechazarNotaDC = respuesta

                        If respuesta Is Nothing Then
                            blnRetorno = False
                        Else
                            blnRetorno = True

                            If Not respuesta.arrayErroresFormato Is Nothing Then
                                ' Production replies use the fecReal* loaders with the same 0 and
                                ' 1 arguments as the test branch.
                                fecRealCargarErrores2(respuesta.arrayErroresFormato, 0)
                            End If

                            If Not respuesta.arrayErrores Is Nothing Then
                                fecRealCargarErrores(respuesta.arrayErrores, 1)
                            End If

                        End If

                    Catch ex As Exception
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 66
                        blnRetorno = False
                    End Try

                    ' The received file is written even after an exception, so respuesta may be
                    ' Nothing. Write failures only set strArchivoXMLError.
                    If ArchivoXMLRecibido <> "" Then
                        Dim objStreamWriterRecibido As System.IO.StreamWriter
                        Try
                            Dim ser As New System.Xml.Serialization.XmlSerializer(GetType(afipFEC.RechazarNotaDCReturnType))
                            objStreamWriterRecibido = New System.IO.StreamWriter(ArchivoXMLRecibido)
                            Using objStreamWriterRecibido
                                ser.Serialize(objStreamWriterRecibido, respuesta)
                            End Using
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If
                End If

            End If
        End If

        Return blnRetorno
    End Function
    ''' <summary>
    ''' Fetches remitos for the idComprobante of xfecAceptarCtaCte in test mode or of
    ''' xfecRealAceptarCtaCte in production. Error numbers and return values follow the same rules
    ''' as fecrechazarNotaDC, except that production runs without the fecLicenciaValida2 check. The
    ''' reply goes to xfecRespuestaObtenerRemito or xfecRealRespuestaObtenerRemito.
    ''' </summary>
    Public Function fecObtenerRemito() As Boolean

        Dim blnRetorno As Boolean
        Dim i As Integer

        'Blanquear Variables de Error
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0

        'valores default
        blnRetorno = True

        'Inicializacion de legajo
        ifecErrorItemCantidad = 0

        ' After a False return, a caller reading the reply field for the active mode finds
        ' Nothing, not an earlier reply.
        xfecRespuestaObtenerRemito = Nothing
        xfecRealRespuestaObtenerRemito = Nothing

        i = 0

        If Modo = modoFiscal.Test Then

            Dim wsaut As New WSAFIPFEC.FECTest.AuthRequestType

            Try
                wsaut.cuitRepresentada = cuit
                wsaut.token = fectoken
                wsaut.sign = fecSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                blnRetorno = False
            End Try

            ' Skipped when the auth block failed, leaving error 55 as the result.
            If blnRetorno Then

                Dim respuesta As WSAFIPFEC.FECTest.ObtenerRemitosReturnType
                respuesta = Nothing

                Try
                    Dim proxyserv As New WSAFIPFEC.FECTest.FECredService
                    proxyserv.Url = fecDireccionServicioTestURL

                    If ProxyUserName <> "" Then
                        proxyserv.Proxy = proxydatos()
                    End If

                    ' The dump serializes the whole xfecAceptarCtaCte, even though only
                    ' idComprobante is sent, so the file can hold fields this call does not use.
                    If ArchivoXMLEnviado <> "" Then
                        Dim objStreamWriterEnviado As System.IO.StreamWriter
                        Try
                            Dim ser As New System.Xml.Serialization.XmlSerializer(GetType(xAceptarCtaCte))
                            objStreamWriterEnviado = New System.IO.StreamWriter(ArchivoXMLEnviado)
                            ser.Serialize(objStreamWriterEnviado, xfecAceptarCtaCte)
                            objStreamWriterEnviado.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    ' obtenerRemitos takes only the auth block and idComprobante; motivoRechazo
                    ' and the other request fields play no part here.
                    respuesta = proxyserv.obtenerRemitos(wsaut, xfecAceptarCtaCte.idComprobante)
                    xfecRespuestaObtenerRemito = respuesta


                    ' As in the other methods, a Nothing reply gives False with no error number.
                    If respuesta Is Nothing Then
                        blnRetorno = False
                    Else

                        blnRetorno = True

                        If Not respuesta.arrayErroresFormato Is Nothing Then
                            fecCargarErrores2(respuesta.arrayErroresFormato, 0)
                        End If

                        If Not respuesta.arrayErrores Is Nothing Then
                            fecCargarErrores(respuesta.arrayErrores, 1)
                        End If

                    End If

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    blnRetorno = False
                End Try

                If ArchivoXMLRecibido <> "" Then
                    Dim objStreamWriterRecibido As System.IO.StreamWriter
                    Try
                        Dim ser As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFEC.FECTest.ObtenerRemitosReturnType))
                        objStreamWriterRecibido = New System.IO.StreamWriter(ArchivoXMLRecibido)
                        ser.Serialize(objStreamWriterRecibido, respuesta)
                        objStreamWriterRecibido.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If
        Else

            ' Production auth block; unlike fecrechazarNotaDC, no license check comes before it.
            Dim wsaut As New afipFEC.AuthRequestType

            Try
                wsaut.cuitRepresentada = cuit
                wsaut.token = fectoken
                wsaut.sign = fecSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                blnRetorno = False
            End Try

            If blnRetorno Then

                Dim respuesta As afipFEC.ObtenerRemitosReturnType
                respuesta = Nothing

                Try
                    Dim proxyserv As New afipFEC.FECredService
                    proxyserv.Url = fecDireccionServicioURL

                    If ProxyUserName <> "" Then
                        proxyserv.Proxy = proxydatos()
                    End If

                    If ArchivoXMLEnviado <> "" Then
                        Dim objStreamWriterEnviado As System.IO.StreamWriter
                        Try
                            Dim ser As New System.Xml.Serialization.XmlSerializer(GetType(xRealAceptarCtaCte))
                            objStreamWriterEnviado = New System.IO.StreamWriter(ArchivoXMLEnviado)
                            ser.Serialize(objStreamWriterEnviado, xfecRealAceptarCtaCte)
                            objStreamWriterEnviado.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If


                    ' Uses the idComprobante of the Real request object and stores the reply in
                    ' xfecRealRespuestaObtenerRemito before inspecting it.
                    respuesta = proxyserv.obtenerRemitos(wsaut, xfecRealAceptarCtaCte.idComprobante)
                    xfecRealRespuestaObtenerRemito = respuesta

                    If respuesta Is Nothing Then
                        blnRetorno = False
                    Else
                        blnRetorno = True

                        If Not respuesta.arrayErroresFormato Is Nothing Then
                            ' Production replies go through the fecReal* loaders, format errors
                            ' first with 0, then general errors with 1.
                            fecRealCargarErrores2(respuesta.arrayErroresFormato, 0)
                        End If

                        If Not respuesta.arrayErrores Is Nothing Then
                            fecRealCargarErrores(respuesta.arrayErrores, 1)
                        End If

                    End If

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    blnRetorno = False
                End Try

                If ArchivoXMLRecibido <> "" Then
                    Dim objStreamWriterRecibido As System.IO.StreamWriter
                    Try
                        Dim ser As New System.Xml.Serialization.XmlSerializer(GetType(afipFEC.ObtenerRemitosReturnType))
                        objStreamWriterRecibido = New System.IO.StreamWriter(ArchivoXMLRecibido)
                        ser.Serialize(objStreamWriterRecibido, respuesta)
                        objStreamWriterRecibido.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If

        End If

        Return blnRetorno
    End Function
    ''' <summary>
    ''' Queries the state history of the current account identified by idctacte, taken from
    ''' xfecAceptarCtaCte in test mode or from xfecRealAceptarCtaCte in production. The reply goes
    ''' to xfecRespuestaConsultarHistorialCtaCte or xfecRealRespuestaConsultarHistorialCtaCte.
    ''' Return values and error numbers follow the same rules as the two methods above, with no
    ''' license check.
    ''' </summary>
    Public Function fecconsultarHistorialEstadosCtaCteencursor() As Boolean

        Dim blnRetorno As Boolean
        Dim i As Integer

        'Blanquear Variables de Error
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0

        'valores default
        blnRetorno = True

        'Inicializacion de legajo
        ifecErrorItemCantidad = 0

        ' Apart from the error fields and whatever the loaders record, these two fields are the
        ' method's only output.
        xfecRespuestaConsultarHistorialCtaCte = Nothing
        xfecRealRespuestaConsultarHistorialCtaCte = Nothing

        i = 0

        If Modo = modoFiscal.Test Then

            Dim wsaut As New WSAFIPFEC.FECTest.AuthRequestType

            Try
                wsaut.cuitRepresentada = cuit
                wsaut.token = fectoken
                wsaut.sign = fecSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                blnRetorno = False
            End Try

            If blnRetorno Then

                Dim respuesta As WSAFIPFEC.FECTest.consultarHistorialEstadosCtaCteReturnType
                respuesta = Nothing

                Try
                    Dim proxyserv As New WSAFIPFEC.FECTest.FECredService
                    proxyserv.Url = fecDireccionServicioTestURL

                    If ProxyUserName <> "" Then
                        proxyserv.Proxy = proxydatos()
                    End If

                    If ArchivoXMLEnviado <> "" Then
                        Dim objStreamWriterEnviado As System.IO.StreamWriter
                        Try
                            Dim ser As New System.Xml.Serialization.XmlSerializer(GetType(xAceptarCtaCte))
                            objStreamWriterEnviado = New System.IO.StreamWriter(ArchivoXMLEnviado)
                            ser.Serialize(objStreamWriterEnviado, xfecAceptarCtaCte)
                            objStreamWriterEnviado.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    ' This call is keyed on idctacte, not idComprobante, so for this method the
                    ' request object needs idctacte set, and the voucher id is ignored.
                    respuesta = proxyserv.consultarHistorialEstadosCtaCte(wsaut, xfecAceptarCtaCte.idctacte)
                    xfecRespuestaConsultarHistorialCtaCte = respuesta


                    If respuesta Is Nothing Then
                        blnRetorno = False
                    Else

                        blnRetorno = True

                        If Not respuesta.arrayErroresFormato Is Nothing Then
                            fecCargarErrores2(respuesta.arrayErroresFormato, 0)
                        End If

                        If Not respuesta.arrayErrores Is Nothing Then
                            fecCargarErrores(respuesta.arrayErrores, 1)
                        End If

                    End If

                Catch ex As Exception
                    ' An exception here, even one thrown inside a loader, makes the result False,
                    ' although the reply field may already hold the reply stored above.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    blnRetorno = False
                End Try

                If ArchivoXMLRecibido <> "" Then
                    Dim objStreamWriterRecibido As System.IO.StreamWriter
                    Try
                        ' The reply dump uses the test history reply type, matching the declared
                        ' type of respuesta.
                        Dim ser As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFEC.FECTest.consultarHistorialEstadosCtaCteReturnType))
                        objStreamWriterRecibido = New System.IO.StreamWriter(ArchivoXMLRecibido)
                        ser.Serialize(objStreamWriterRecibido, respuesta)
                        objStreamWriterRecibido.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If
        Else

            Dim wsaut As New afipFEC.AuthRequestType

            Try
                wsaut.cuitRepresentada = cuit
                wsaut.token = fectoken
                wsaut.sign = fecSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                blnRetorno = False
            End Try

            If blnRetorno Then

                Dim respuesta As afipFEC.consultarHistorialEstadosCtaCteReturnType
                respuesta = Nothing

                Try
                    Dim proxyserv As New afipFEC.FECredService
                    proxyserv.Url = fecDireccionServicioURL

                    If ProxyUserName <> "" Then
                        proxyserv.Proxy = proxydatos()
                    End If

                    If ArchivoXMLEnviado <> "" Then
                        Dim objStreamWriterEnviado As System.IO.StreamWriter
                        Try
                            Dim ser As New System.Xml.Serialization.XmlSerializer(GetType(xRealAceptarCtaCte))
                            objStreamWriterEnviado = New System.IO.StreamWriter(ArchivoXMLEnviado)
                            ser.Serialize(objStreamWriterEnviado, xfecRealAceptarCtaCte)
                            objStreamWriterEnviado.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If


                    ' Reads idctacte from the Real request object and stores the reply in
                    ' xfecRealRespuestaConsultarHistorialCtaCte before inspecting it.
                    respuesta = proxyserv.consultarHistorialEstadosCtaCte(wsaut, xfecRealAceptarCtaCte.idctacte)
                    xfecRealRespuestaConsultarHistorialCtaCte = respuesta

                    If respuesta Is Nothing Then
                        blnRetorno = False
                    Else
                        blnRetorno = True

                        If Not respuesta.arrayErroresFormato Is Nothing Then
                            fecRealCargarErrores2(respuesta.arrayErroresFormato, 0)
                        End If

                        If Not respuesta.arrayErrores Is Nothing Then
                            fecRealCargarErrores(respuesta.arrayErrores, 1)
                        End If

                    End If

                Catch ex As Exception
                    ' Same mapping as the test branch: number 66, the exception message and a
                    ' False result.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    blnRetorno = False
                End Try

                If ArchivoXMLRecibido <> "" Then
                    Dim objStreamWriterRecibido As System.IO.StreamWriter
                    Try
                        Dim ser As New System.Xml.Serialization.XmlSerializer(GetType(afipFEC.consultarHistorialEstadosCtaCteReturnType))
                        objStreamWriterRecibido = New System.IO.StreamWriter(ArchivoXMLRecibido)
                        ser.Serialize(objStreamWriterRecibido, respuesta)
                        objStreamWriterRecibido.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If

        End If

        ' The result reflects only the auth step, the call and the reply handling; failures
        ' writing either XML file show only in strArchivoXMLError.
        Return blnRetorno
    End Function

End Class
