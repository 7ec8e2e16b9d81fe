' Sends remittance authorization and cancellation requests to SOAP services and records each reply
' on the Factura instance. Each operation builds an auth request from the instance's cuit, rctoken
' and rcSign. It then calls either the test or the production proxy class depending on Modo,
' pointing it at rcDireccionServicioTestURL or rcDireccionServicioURL, and at proxydatos() when
' ProxyUserName is set. The reply is kept in an x-prefixed field, its error arrays are handed to
' the matching CargarErrores helpers, and it is optionally serialized to ArchivoXMLRecibido.
' Failures come back through iUltimoNumeroError and strUltimoMensajeError rather than exceptions:
' 55 for setting up credentials, 66 for the service call and 99 for an unsupported version.
Imports System.Web.Services.Protocols
Imports System.IO

Partial Public Class Factura


#Region "Atributos Publicos"
    '******************************************************************************************************
    '   E S P E C I F I C O    REMITO CARNE
    '******************************************************************************************************

#End Region


    ''' <summary>
    ''' Authorizes or rejects an azucar remittance as titular through
    ''' RemAzucarService.autorizarRemitoTitular. It returns True whenever the service answered, even
    ''' if the answer carries errors; those are loaded, with 0 passed alongside arrayErrores and 2
    ''' alongside arrayErroresFormato. It returns False when strCuit does not convert, the
    ''' credentials could not be set, the call threw or the reply was Nothing.
    ''' </summary>
    Friend Function raAutorizarRemito2(ByVal cCodRemito As String,
                                          ByVal cEstado As String) As Boolean
        ' cEstado es "A","ACP","SI"
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        ' The function's own return variable doubles as a success flag: the credential Try below
        ' clears it on failure, and the If that follows only calls the service while it is still
        ' True.
        raAutorizarRemito2 = True
        ircErrorItemCantidad = 0
        ' Both the test and production reply fields are cleared, so after a failed call a caller
        ' reads Nothing instead of the reply left by an earlier call.
        xrarespuestaautorizarremito = Nothing
        xraRealrespuestaautorizarremito = Nothing

        Dim cCuit As Long
        Dim cContador As Integer = 0
        ' In Visual Basic a Nothing string compares equal to "", so both a missing and an empty
        ' code are sent as "0".
        If cCodRemito = "" Then cCodRemito = "0"

        ' strCuit must convert to a Long. A non-numeric value gives error 55.
        Try
            cCuit = strCuit
        Catch ex As Exception
            iUltimoNumeroError = 55
            strUltimoMensajeError = ex.Message
            Return False
        End Try
        ' Test mode uses the raAFIPTest proxy and rcDireccionServicioTestURL; any other Modo takes
        ' the production branch, which repeats the same steps with raAFIP types,
        ' rcDireccionServicioURL and the raReal error loaders.
        If Modo = modoFiscal.Test Then
            ' test
            Dim cAuth As raAFIPTest.AuthRequestType
            ' Filling the credentials is wrapped so that a conversion failure on cuit, token or
            ' sign becomes error 55 and skips the service call instead of throwing.
            cAuth = New raAFIPTest.AuthRequestType
            Try
                cAuth.cuitRepresentada = cuit
                cAuth.token = rctoken
                cAuth.sign = rcSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                raAutorizarRemito2 = False
            End Try
            If raAutorizarRemito2 = True Then
                ' xraAutorizarRemito is a class field, so the request last sent in test mode stays
                ' readable after the call.
                xraAutorizarRemito = New raAFIPTest.AutorizarRemitoTitularType
                Dim respuesta As raAFIPTest.AutorizarRemitoReturnType
                ' The decision ignores case: "si", "Acp" or "a" map to S, and anything else,
                ' including "" or "NO", maps to N. A Nothing cEstado makes ToUpper throw outside
                ' any Try, so that exception reaches the caller.
                Select Case cEstado.ToUpper
                    Case "A", "ACP", "SI"
                        xraAutorizarRemito.autorizar = raAFIPTest.SiNoSimpleType.S
                    Case Else
                        xraAutorizarRemito.autorizar = raAFIPTest.SiNoSimpleType.N
                End Select
                xraAutorizarRemito.codigoRemito = cCodRemito
                respuesta = Nothing
                Try
                    Dim servicio As New raAFIPTest.RemAzucarService
                    servicio.Url = rcDireccionServicioTestURL
                    ' With no proxy user name the service object keeps its default proxy;
                    ' otherwise proxydatos() supplies one.
                    If ProxyUserName = "" Then
                    Else
                        servicio.Proxy = proxydatos()
                    End If
                    respuesta = servicio.autorizarRemitoTitular(cAuth, xraAutorizarRemito)
                    xrarespuestaautorizarremito = respuesta
                    ' A Nothing reply counts as failure but sets no error number, so
                    ' iUltimoNumeroError stays 0 and strUltimoMensajeError stays "" in that case.
                    If respuesta Is Nothing Then
                        raAutorizarRemito2 = False
                    Else
                        raAutorizarRemito2 = True
                        ' Each error array is loaded only when present, with 0 passed for
                        ' arrayErrores and 2 for arrayErroresFormato so the two sets can be told
                        ' apart.
                        If respuesta.arrayErrores IsNot Nothing Then
                            raCargarErrores(respuesta.arrayErrores, 0)
                        End If
                        If respuesta.arrayErroresFormato IsNot Nothing Then
                            raCargarErrores2(respuesta.arrayErroresFormato, 2)
                        End If
                    End If
                Catch s As Exception
                    ' Any exception from creating the proxy or from the call itself, such as a
                    ' network failure or a SOAP fault, ends here as error 66 and leaves the reply
                    ' field Nothing.
                    strUltimoMensajeError = s.Message
                    iUltimoNumeroError = 66
                    raAutorizarRemito2 = False
                End Try
                ' The reply file is written even when the call threw, in which case respuesta is
                ' still Nothing. A new StreamWriter on an existing path overwrites the file. A
                ' failure here only sets strArchivoXMLError and never changes the result.
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim x As System.Xml.Serialization.XmlSerializer
                        Dim writer As StreamWriter
                        ' XmlSerializer is built for the exact test reply type, since the test and
                        ' production proxies define distinct .NET types.
                        x = New System.Xml.Serialization.XmlSerializer(GetType(raAFIPTest.AutorizarRemitoReturnType))
                        writer = New StreamWriter(ArchivoXMLRecibido)
                        x.Serialize(writer, respuesta)
                        writer.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If
        Else
            ' prod
            Dim cAuth As raAFIP.AuthRequestType
            cAuth = New raAFIP.AuthRequestType
            Try
                cAuth.cuitRepresentada = cuit
                cAuth.token = rctoken
                cAuth.sign = rcSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                raAutorizarRemito2 = False
            End Try
            ' As in the test branch, the production request is only built and sent if the
            ' credentials were set.
            If raAutorizarRemito2 = True Then
                xraRealAutorizarRemito = New raAFIP.AutorizarRemitoTitularType
                Dim respuesta As raAFIP.AutorizarRemitoReturnType

                Select Case cEstado.ToUpper
                    Case "A", "ACP", "SI"
                        xraRealAutorizarRemito.autorizar = raAFIP.SiNoSimpleType.S
                    Case Else
                        xraRealAutorizarRemito.autorizar = raAFIP.SiNoSimpleType.N
                End Select

                xraRealAutorizarRemito.codigoRemito = cCodRemito

                respuesta = Nothing
                Try
                    Dim servicio As New raAFIP.RemAzucarService
                    servicio.Url = rcDireccionServicioURL
                    If ProxyUserName = "" Then
                    Else
                        servicio.Proxy = proxydatos()
                    End If
                    respuesta = servicio.autorizarRemitoTitular(cAuth, xraRealAutorizarRemito)
                    ' Production replies go to xraRealrespuestaautorizarremito, so after a
                    ' production call this Real field holds the reply and the test field stays
                    ' Nothing.
                    xraRealrespuestaautorizarremito = respuesta
                    If respuesta Is Nothing Then
                        raAutorizarRemito2 = False
                    Else
                        raAutorizarRemito2 = True
                        If respuesta.arrayErrores IsNot Nothing Then
                            raRealCargarErrores(respuesta.arrayErrores, 0)
                        End If
                        If respuesta.arrayErroresFormato IsNot Nothing Then
                            raRealCargarErrores2(respuesta.arrayErroresFormato, 2)
                        End If
                    End If
                Catch s As Exception
                    strUltimoMensajeError = s.Message
                    iUltimoNumeroError = 66
                    raAutorizarRemito2 = False
                End Try
                ' The dump sits inside the credential gate, so a credential failure leaves any
                ' earlier file at ArchivoXMLRecibido untouched.
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim x As System.Xml.Serialization.XmlSerializer
                        Dim writer As StreamWriter
                        x = New System.Xml.Serialization.XmlSerializer(GetType(raAFIP.AutorizarRemitoReturnType))
                        writer = New StreamWriter(ArchivoXMLRecibido)
                        x.Serialize(writer, respuesta)
                        writer.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If
        End If
    End Function


    ''' <summary>
    ''' Authorizes a carne remittance through RemCarneService.autorizarRemito. Unlike
    ''' raAutorizarRemito2 it builds no request object. It sends xrcAutorizarRemito in test mode or
    ''' xrcRealAutorizarRemito in production as they stand, and never assigns them, so their content
    ''' at call time is what the service receives.
    ''' </summary>
    Public Function rcAutorizarRemito(ByVal cCodRemito As String) As Boolean
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        rcAutorizarRemito = True
        ircErrorItemCantidad = 0
        xrcRespuestaAutorizar = Nothing
        xrcRealRespuestaAutorizar = Nothing

        Dim cCuit As Long
        Dim cContador As Integer = 0
        If cCodRemito = "" Then cCodRemito = "0"

        Try
            cCuit = strCuit
        Catch ex As Exception
            iUltimoNumeroError = 55
            strUltimoMensajeError = ex.Message
            Return False
        End Try
        ' Test mode uses rcAFIPTest and rcDireccionServicioTestURL; every other mode uses rcAFIP
        ' and rcDireccionServicioURL.
        If Modo = modoFiscal.Test Then
            ' test
            Dim cAuth As rcAFIPTest.AuthRequestType
            cAuth = New rcAFIPTest.AuthRequestType
            Try
                cAuth.cuitRepresentada = cuit
                cAuth.token = rctoken
                cAuth.sign = rcSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                rcAutorizarRemito = False
            End Try
            If rcAutorizarRemito = True Then
                Dim respuesta As rcAFIPTest.AutorizarRemitoReturnType
                respuesta = Nothing
                Try
                    Dim servicio As New rcAFIPTest.RemCarneService
                    servicio.Url = rcDireccionServicioTestURL
                    If ProxyUserName = "" Then
                    Else
                        servicio.Proxy = proxydatos()
                    End If
                    ' The remittance code travels as a separate argument next to the request
                    ' object.
                    respuesta = servicio.autorizarRemito(cAuth, cCodRemito, xrcAutorizarRemito)
                    xrcRespuestaAutorizar = respuesta
                    If respuesta Is Nothing Then
                        rcAutorizarRemito = False
                    Else
                        rcAutorizarRemito = True
                        If respuesta.arrayErrores IsNot Nothing Then
                            rcCargarErrores(respuesta.arrayErrores, 0)
                        End If
                        If respuesta.arrayErroresFormato IsNot Nothing Then
                            rcCargarErrores2(respuesta.arrayErroresFormato, 2)
                        End If
                        ' Carne authorization replies also carry observations, loaded through the
                        ' same rcCargarErrores used for arrayErrores but tagged 3.
                        If respuesta.arrayObservaciones IsNot Nothing Then
                            rcCargarErrores(respuesta.arrayObservaciones, 3)
                        End If
                    End If
                Catch s As Exception
                    strUltimoMensajeError = s.Message
                    iUltimoNumeroError = 66
                    rcAutorizarRemito = False
                End Try
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim x As System.Xml.Serialization.XmlSerializer
                        Dim writer As StreamWriter
                        x = New System.Xml.Serialization.XmlSerializer(GetType(rcAFIPTest.AutorizarRemitoReturnType))
                        writer = New StreamWriter(ArchivoXMLRecibido)
                        x.Serialize(writer, respuesta)
                        writer.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If
        Else
            ' prod
            Dim cAuth As rcAFIP.AuthRequestType
            cAuth = New rcAFIP.AuthRequestType
            Try
                cAuth.cuitRepresentada = cuit
                cAuth.token = rctoken
                cAuth.sign = rcSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                rcAutorizarRemito = False
            End Try
            If rcAutorizarRemito = True Then
                Dim respuesta As rcAFIP.AutorizarRemitoReturnType
                respuesta = Nothing
                Try
                    Dim servicio As New rcAFIP.RemCarneService
                    servicio.Url = rcDireccionServicioURL
                    If ProxyUserName = "" Then
                    Else
                        servicio.Proxy = proxydatos()
                    End If
                    respuesta = servicio.autorizarRemito(cAuth, cCodRemito, xrcRealAutorizarRemito)
                    ' The production reply lands in xrcRealRespuestaAutorizar; the test field
                    ' stays Nothing from the reset above.
                    xrcRealRespuestaAutorizar = respuesta
                    If respuesta Is Nothing Then
                        rcAutorizarRemito = False
                    Else
                        rcAutorizarRemito = True
                        If respuesta.arrayErrores IsNot Nothing Then
                            rcRealCargarErrores(respuesta.arrayErrores, 0)
                        End If
                        If respuesta.arrayErroresFormato IsNot Nothing Then
                            rcRealCargarErrores2(respuesta.arrayErroresFormato, 2)
                        End If
                        If respuesta.arrayObservaciones IsNot Nothing Then
                            ' Production observations are tagged 3 as in the test branch, through
                            ' rcRealCargarErrores.
                            rcRealCargarErrores(respuesta.arrayObservaciones, 3)
                        End If
                    End If
                Catch s As Exception
                    strUltimoMensajeError = s.Message
                    iUltimoNumeroError = 66
                    rcAutorizarRemito = False
                End Try
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim x As System.Xml.Serialization.XmlSerializer
                        Dim writer As StreamWriter
                        x = New System.Xml.Serialization.XmlSerializer(GetType(rcAFIP.AutorizarRemitoReturnType))
                        writer = New StreamWriter(ArchivoXMLRecibido)
                        x.Serialize(writer, respuesta)
                        writer.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If
        End If
    End Function
    ''' <summary>
    ''' Cancels a remittance, choosing the service by rcVersion. Version 0 uses RemCarneService
    ''' below, 1 delegates to rhAnularRemito with an empty observation, and 2 fails with error 99
    ''' without calling anything. Any other value matches no Case and falls through to the carne
    ''' path, the same as 0.
    ''' </summary>
    Public Function rcAnularRemito(ByVal cCodRemito As String) As Boolean
        Select Case rcVersion
            Case 0
            Case 1
                Return rhAnularRemito(cCodRemito, "")
            Case 2
                ' The error fields are set directly here, before the reset further down, so they
                ' survive the early return.
                iUltimoNumeroError = 99
                strUltimoMensajeError = "no soportado en el remito azucarero"
                Return False
        End Select
        ' Resetting happens only after the version dispatch, so the version 1 path relies on
        ' rhAnularRemito doing its own reset.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        rcAnularRemito = True
        ircErrorItemCantidad = 0
        xrcRespuestaAnularRemito = Nothing
        xrcRealRespuestaAnularRemito = Nothing
        Dim cCuit As Long
        Dim cContador As Integer = 0
        If cCodRemito = "" Then cCodRemito = "0"
        ' Unlike the authorization methods, strCuit is not converted here, so error 55 can only
        ' come from filling the auth request.
        If Modo = modoFiscal.Test Then
            ' test
            Dim cAuth As rcAFIPTest.AuthRequestType
            cAuth = New rcAFIPTest.AuthRequestType
            Try
                cAuth.cuitRepresentada = cuit
                cAuth.token = rctoken
                cAuth.sign = rcSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                rcAnularRemito = False
            End Try
            If rcAnularRemito = True Then
                Dim respuesta As rcAFIPTest.AnularRemitoReturnType
                respuesta = Nothing
                Try
                    Dim servicio As New rcAFIPTest.RemCarneService
                    servicio.Url = rcDireccionServicioTestURL
                    If ProxyUserName = "" Then
                    Else
                        servicio.Proxy = proxydatos()
                    End If
                    ' Cancellation sends only the credentials and the code, and only arrayErrores
                    ' and arrayErroresFormato are read from its reply.
                    respuesta = servicio.anularRemito(cAuth, cCodRemito)
                    xrcRespuestaAnularRemito = respuesta
                    If respuesta Is Nothing Then
                        rcAnularRemito = False
                    Else
                        rcAnularRemito = True
                        If respuesta.arrayErrores IsNot Nothing Then
                            rcCargarErrores(respuesta.arrayErrores, 0)
                        End If
                        If respuesta.arrayErroresFormato IsNot Nothing Then
                            rcCargarErrores2(respuesta.arrayErroresFormato, 2)
                        End If
                    End If
                Catch s As Exception
                    strUltimoMensajeError = s.Message
                    iUltimoNumeroError = 66
                    rcAnularRemito = False
                End Try
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim x As System.Xml.Serialization.XmlSerializer
                        Dim writer As StreamWriter
                        x = New System.Xml.Serialization.XmlSerializer(GetType(rcAFIPTest.AnularRemitoReturnType))
                        writer = New StreamWriter(ArchivoXMLRecibido)
                        x.Serialize(writer, respuesta)
                        writer.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If
        Else
            ' prod
            Dim cAuth As rcAFIP.AuthRequestType
            cAuth = New rcAFIP.AuthRequestType
            Try
                cAuth.cuitRepresentada = cuit
                cAuth.token = rctoken
                cAuth.sign = rcSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                rcAnularRemito = False
            End Try
            If rcAnularRemito = True Then
                Dim respuesta As rcAFIP.AnularRemitoReturnType
                respuesta = Nothing
                Try
                    Dim servicio As New rcAFIP.RemCarneService
                    servicio.Url = rcDireccionServicioURL
                    If ProxyUserName = "" Then
                    Else
                        servicio.Proxy = proxydatos()
                    End If
                    respuesta = servicio.anularRemito(cAuth, cCodRemito)
                    ' Production cancellation replies go to xrcRealRespuestaAnularRemito, leaving
                    ' the test field Nothing.
                    xrcRealRespuestaAnularRemito = respuesta
                    If respuesta Is Nothing Then
                        rcAnularRemito = False
                    Else
                        rcAnularRemito = True
                        If respuesta.arrayErrores IsNot Nothing Then
                            rcRealCargarErrores(respuesta.arrayErrores, 0)
                        End If
                        If respuesta.arrayErroresFormato IsNot Nothing Then
                            rcRealCargarErrores2(respuesta.arrayErroresFormato, 2)
                        End If
                    End If
                Catch s As Exception
                    strUltimoMensajeError = s.Message
                    iUltimoNumeroError = 66
                    rcAnularRemito = False
                End Try
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim x As System.Xml.Serialization.XmlSerializer
                        Dim writer As StreamWriter
                        x = New System.Xml.Serialization.XmlSerializer(GetType(rcAFIP.AnularRemitoReturnType))
                        writer = New StreamWriter(ArchivoXMLRecibido)
                        x.Serialize(writer, respuesta)
                        writer.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' Cancels a harina remittance through RemHarinaService, sending cObservacion along with the
    ''' code. It uses the same rctoken, rcSign and service URL fields as the carne and azucar
    ''' methods, so every service is reached with the same configured credentials and endpoint.
    ''' </summary>
    Friend Function rhAnularRemito(ByVal cCodRemito As String, ByVal cObservacion As String) As Boolean
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        rhAnularRemito = True
        ircErrorItemCantidad = 0
        xrhRespuestaAnularRemito = Nothing
        xrhRealRespuestaAnularRemito = Nothing
        Dim cCuit As Long
        Dim cContador As Integer = 0
        If cCodRemito = "" Then cCodRemito = "0"

        If Modo = modoFiscal.Test Then
            ' test
            Dim cAuth As rhAFIPTest.AuthRequestType
            cAuth = New rhAFIPTest.AuthRequestType
            Try
                ' A failure here gives error 55 and skips the call, as in the other methods.
                cAuth.cuitRepresentada = cuit
                cAuth.token = rctoken
                cAuth.sign = rcSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                rhAnularRemito = False
            End Try
            If rhAnularRemito = True Then
                Dim respuesta As rhAFIPTest.OperacionReturnType
                respuesta = Nothing
                Try
                    Dim servicio As New rhAFIPTest.RemHarinaService
                    servicio.Url = rcDireccionServicioTestURL
                    If ProxyUserName = "" Then
                    Else
                        servicio.Proxy = proxydatos()
                    End If
                    ' cObservacion is passed unchanged; when reached from rcAnularRemito it is "",
                    ' so the service receives an empty observation.
                    respuesta = servicio.anularRemito(cAuth, cCodRemito, cObservacion)
                    ' The harina reply is an OperacionReturnType, not the AnularRemitoReturnType
                    ' of the carne service, so code reading xrhRespuestaAnularRemito works with
                    ' the harina type.
                    xrhRespuestaAnularRemito = respuesta
                    If respuesta Is Nothing Then
                        rhAnularRemito = False
                    Else
                        rhAnularRemito = True
                        If respuesta.arrayErrores IsNot Nothing Then
                            rhCargarErrores(respuesta.arrayErrores, 0)
                        End If
                        If respuesta.arrayErroresFormato IsNot Nothing Then
                            rhCargarErrores2(respuesta.arrayErroresFormato, 2)
                        End If
                    End If
                Catch s As Exception
                    strUltimoMensajeError = s.Message
                    iUltimoNumeroError = 66
                    rhAnularRemito = False
                End Try
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim x As System.Xml.Serialization.XmlSerializer
                        Dim writer As StreamWriter
                        ' The serializer names the harina reply type so the dump matches what was
                        ' stored above.
                        x = New System.Xml.Serialization.XmlSerializer(GetType(rhAFIPTest.OperacionReturnType))
                        writer = New StreamWriter(ArchivoXMLRecibido)
                        x.Serialize(writer, respuesta)
                        writer.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If
        Else
            ' prod
            Dim cAuth As rhAFIP.AuthRequestType
            cAuth = New rhAFIP.AuthRequestType
            Try
                cAuth.cuitRepresentada = cuit
                cAuth.token = rctoken
                cAuth.sign = rcSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                rhAnularRemito = False
            End Try
            If rhAnularRemito = True Then
                Dim respuesta As rhAFIP.OperacionReturnType
                respuesta = Nothing
                Try
                    Dim servicio As New rhAFIP.RemHarinaService
                    servicio.Url = rcDireccionServicioURL
                    If ProxyUserName = "" Then
                    Else
                        servicio.Proxy = proxydatos()
                    End If
                    respuesta = servicio.anularRemito(cAuth, cCodRemito, cObservacion)
                    ' The production harina reply goes to xrhRealRespuestaAnularRemito;
                    ' xrhRespuestaAnularRemito stays Nothing after a production call.
                    xrhRealRespuestaAnularRemito = respuesta
                    If respuesta Is Nothing Then
                        rhAnularRemito = False
                    Else
                        rhAnularRemito = True
                        If respuesta.arrayErrores IsNot Nothing Then
                            rhRealCargarErrores(respuesta.arrayErrores, 0)
                        End If
                        If respuesta.arrayErroresFormato IsNot Nothing Then
                            rhRealCargarErrores2(respuesta.arrayErroresFormato, 2)
                        End If
                    End If
                Catch s As Exception
                    strUltimoMensajeError = s.Message
                    iUltimoNumeroError = 66
                    rhAnularRemito = False
                End Try
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim x As System.Xml.Serialization.XmlSerializer
                        Dim writer As StreamWriter
                        x = New System.Xml.Serialization.XmlSerializer(GetType(rhAFIP.OperacionReturnType))
                        writer = New StreamWriter(ArchivoXMLRecibido)
                        x.Serialize(writer, respuesta)
                        writer.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If
        End If
    End Function
    ''' <summary>
    ''' Cancels with an observation where the service takes one. Version 0 routes to rcAnularRemito
    ''' and drops cObservacion, because the carne call accepts only the code; version 1 passes it to
    ''' rhAnularRemito. Any other value, including 2, matches no Case, and the function returns the
    ''' default False without touching iUltimoNumeroError or strUltimoMensajeError, so those still
    ''' hold what the previous call left.
    ''' </summary>
    Public Function rcAnularRemitoConObservacion(ByVal cCodRemito As String, ByVal cObservacion As String) As Boolean
        Select Case rcVersion
            Case 0
                Return rcAnularRemito(cCodRemito)
            Case 1
                Return rhAnularRemito(cCodRemito, cObservacion)
        End Select
    End Function


End Class
