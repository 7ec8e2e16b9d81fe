' Reads two things from the electronic invoicing web service: the last voucher number recorded for
' a point of sale and voucher type, and the service's server status. Each public function first
' checks TicketValido, then copies cuit, Token and Sign into an auth request. It then builds an
' afipTest.Service and sets the proxy when ProxyUserName is filled. Failures do not throw; they
' are reported through the shared fields iUltimoNumeroError and strUltimoMensajeError, plus
' function-specific fields, so callers should read those after each call. In test mode the service
' keeps its default URL, while other modes point it at DireccionServicioURL.
Imports System.IO

Partial Public Class Factura

    ''' <summary>
    ''' Returns the last voucher number as text, or "0" when the ticket is invalid, the credentials
    ''' cannot be copied or the request throws. Callers must therefore check iUltimoNumeroError to
    ''' tell "no vouchers yet" from a failure.
    ''' </summary>
    Public Function RecuperaLastCPMS(ByVal ipuntoVenta As Integer, iTipoComprobante As TipoComprobante) As String

        Dim strUltimoComprobante As String = "0"
        Dim pasa As Boolean = True
        ' All four error fields are cleared first, so values left over from an earlier call never
        ' leak into this result.
        strPermsg = ""
        iPerCode = 0
        iUltimoNumeroError = 0
        strUltimoMensajeError = ""

        If TicketValido Then

            ' The test branch sets neither Url nor Timeout, so the request goes to the service
            ' class's built-in endpoint with its default timeout.
            If Modo = modoFiscal.Test Then
                ''punto de venta para homologación

                Dim autFEx As New afipTest.FEAuthRequest
                Try
                    autFEx.cuit = cuit
                    autFEx.Token = Token
                    autFEx.Sign = Sign
                Catch ex As Exception
                    ' Code 4 means the credentials could not be copied into the auth request; the
                    ' service is then not called at all.
                    iUltimoNumeroError = 4
                    strUltimoMensajeError = ex.Message
                    pasa = False
                End Try
                If pasa = True Then
                    Try
                        Dim cps As New afipTest.FELastCMPtype
                        cps.TipoCbte = iTipoComprobante
                        cps.PtoVta = ipuntoVenta
                        Dim servicio As New afipTest.Service
                        If ProxyUserName <> "" Then
                            servicio.Proxy = proxydatos()
                        End If

                        Dim r As afipTest.FERecuperaLastCMPResponse
                        r = servicio.FERecuperaLastCMPRequest(autFEx, cps)
                        ' The service-reported error is stored twice, in the generic last-error
                        ' pair and in strPermsg/iPerCode. A rejection that arrives without an
                        ' exception is still visible, even though a number is returned.
                        strUltimoComprobante = r.cbte_nro.tostring
                        strUltimoMensajeError = r.RError.perrmsg
                        iUltimoNumeroError = r.RError.percode
                        strPermsg = r.RError.perrmsg
                        iPerCode = r.RError.percode

                    Catch ex As Exception
                        strUltimoMensajeError = ex.Message
                        ' Code 2 marks a transport or parsing exception, as distinct from an error
                        ' code returned by the service in RError.
                        iUltimoNumeroError = 2
                        pasa = False
                    End Try
                End If
            Else
                ''punto de venta para producción
                Dim autFEx As New afipTest.FEAuthRequest
                Try
                    autFEx.cuit = cuit
                    autFEx.Token = Token
                    autFEx.Sign = Sign
                Catch ex As Exception
                    iUltimoNumeroError = 4
                    strUltimoMensajeError = ex.Message
                    pasa = False
                End Try
                If pasa = True Then
                    Try
                        Dim cps As New afipTest.FELastCMPtype
                        cps.TipoCbte = iTipoComprobante
                        cps.PtoVta = ipuntoVenta
                        Dim servicio As New afipTest.Service
                        If ProxyUserName <> "" Then
                            servicio.Proxy = proxydatos()
                        End If
                        ' Outside test mode the endpoint is taken from DireccionServicioURL, so
                        ' that property must be set before calling.
                        servicio.Url = DireccionServicioURL
                        ' A TimeOut of 0 means "keep the service default"; any other value
                        ' replaces it.
                        If TimeOut <> 0 Then
                            servicio.Timeout = TimeOut
                        End If

                        Dim r As afipTest.FERecuperaLastCMPResponse
                        r = servicio.FERecuperaLastCMPRequest(autFEx, cps)
                        strUltimoComprobante = r.cbte_nro.tostring
                        strUltimoMensajeError = r.RError.perrmsg
                        iUltimoNumeroError = r.RError.percode
                        strPermsg = r.RError.perrmsg
                        iPerCode = r.RError.percode

                    Catch ex As Exception
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 2
                        pasa = False
                    End Try
                End If
            End If
        Else
            pasa = False
            ' Code 15 means no request was sent because the access ticket is not valid; the
            ' function still returns "0".
            iUltimoNumeroError = 15
            strUltimoMensajeError = "Ticket inválido"

        End If

        Return strUltimoComprobante

    End Function
    ''' <summary>
    ''' Queries the service's health check and stores the database, authentication and application
    ''' server states in the three strRespuestaDummy fields. Returns True only when that call
    ''' completed without an exception.
    ''' </summary>
    Public Function Dummy() As Boolean

        'Consulta al webservice del estado de la facturación electrónica
        Dim pasa As Boolean = True

        ' Only the three status strings are cleared here. The error fields keep the values from
        ' the previous call unless this call fails.
        strRespuestaDummyDbServer = ""
        strRespuestaDummyAuthServer = ""
        strRespuestaDummyAppServer = ""

        If TicketValido Then

            If Modo = modoFiscal.Test Then
                Dim autFEx As New afipTest.FEAuthRequest
                Try
                    autFEx.cuit = cuit
                    autFEx.Token = Token
                    autFEx.Sign = Sign
                Catch ex As Exception
                    ' Code 5 marks a failure to copy the credentials; in this branch the status
                    ' call is then skipped.
                    iUltimoNumeroError = 5
                    strUltimoMensajeError = ex.Message
                    pasa = False
                End Try
                If pasa = True Then
                    Dim respDummy As afipTest.DummyResponse
                    Try
                        Dim servicio As New afipTest.Service
                        If ProxyUserName <> "" Then
                            servicio.Proxy = proxydatos()
                        End If
                        ' Unlike RecuperaLastCPMS, the test branch does apply TimeOut here, but it
                        ' still leaves the URL at its default.
                        If TimeOut <> 0 Then
                            servicio.Timeout = TimeOut
                        End If

                        respDummy = servicio.FEDummy
                        strRespuestaDummyDbServer = respDummy.dbserver
                        strRespuestaDummyAuthServer = respDummy.authserver
                        strRespuestaDummyAppServer = respDummy.appserver
                    Catch ex As Exception
                        strUltimoMensajeError = ex.Message
                        ' Code 6 is the status-call exception code, shared by all three branches.
                        iUltimoNumeroError = 6
                        pasa = False
                    End Try


                End If
            Else
                Dim autFEx As New afipTest.FEAuthRequest
                Try
                    autFEx.cuit = cuit
                    autFEx.Token = Token
                    autFEx.Sign = Sign
                Catch ex As Exception
                    iUltimoNumeroError = 5
                    strUltimoMensajeError = ex.Message
                    pasa = False
                End Try
                If pasa = True Then
                    ' The variable starts as Nothing so it has a defined value for the serializer
                    ' below even when FEDummy throws.
                    Dim respDummy As afipTest.DummyResponse = Nothing
                    Try
                        Dim servicio As New afipTest.Service
                        If ProxyUserName <> "" Then
                            servicio.Proxy = proxydatos()
                        End If
                        servicio.Url = DireccionServicioURL
                        If TimeOut <> 0 Then
                            servicio.Timeout = TimeOut
                        End If

                        respDummy = servicio.FEDummy
                        strRespuestaDummyDbServer = respDummy.dbserver
                        strRespuestaDummyAuthServer = respDummy.authserver
                        strRespuestaDummyAppServer = respDummy.appserver
                    Catch ex As Exception
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 6
                        pasa = False
                    End Try

                    ' When ArchivoXMLRecibido names a file, the received response is written there
                    ' as XML. A write failure goes only to strArchivoXMLError and does not change
                    ' the Boolean result.
                    If ArchivoXMLRecibido <> "" Then
                        Try
                            Dim serial As New System.Xml.Serialization.XmlSerializer(GetType(afipTest.DummyResponse))
                            ' StreamWriter with only a path creates the file or overwrites an
                            ' existing one, so each call replaces the previous dump.
                            Dim escritor As New StreamWriter(ArchivoXMLRecibido)
                            serial.Serialize(escritor, respDummy)
                            escritor.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                End If

            End If
        Else
            ' pasa is always True at this point. Without a valid ticket the status check therefore
            ' still runs against DireccionServicioURL, and no credentials are involved.
            If pasa = True Then
                Dim respDummy As afipTest.DummyResponse = Nothing
                Try
                    Dim servicio As New afipTest.Service
                    If ProxyUserName <> "" Then
                        servicio.Proxy = proxydatos()
                    End If
                    servicio.Url = DireccionServicioURL
                    If TimeOut <> 0 Then
                        servicio.Timeout = TimeOut
                    End If

                    respDummy = servicio.FEDummy
                    strRespuestaDummyDbServer = respDummy.dbserver
                    strRespuestaDummyAuthServer = respDummy.authserver
                    strRespuestaDummyAppServer = respDummy.appserver
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 6
                    pasa = False
                End Try

                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim serial As New System.Xml.Serialization.XmlSerializer(GetType(afipTest.DummyResponse))
                        Dim escritor As New StreamWriter(ArchivoXMLRecibido)
                        serial.Serialize(escritor, respDummy)
                        escritor.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If
        End If

        ' The result reflects only whether the status request succeeded. The server states
        ' themselves must be read from the three string fields.
        Return pasa

    End Function
    ''' <summary>
    ''' Passes its three arguments unchanged to Registrar and returns that method's Boolean result
    ''' as it stands.
    ''' </summary>
    Public Function FEAuthRequest(ByVal pPuntoVenta As Integer, pTipoComprobante As TipoComprobante, cIdentificador As String) As Boolean

        Return Me.Registrar(pPuntoVenta, pTipoComprobante, cIdentificador)

    End Function


End Class
