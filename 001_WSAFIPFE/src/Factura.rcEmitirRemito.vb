' Issues a remito through one of three generated SOAP service proxies (RemAzucarService,
' RemCarneService, RemHarinaService), with both a test and a production proxy family for each.
' Modo picks the family: Test uses the *AFIPTest types and rcDireccionServicioTestURL, and any
' other mode uses the production types and rcDireccionServicioURL. rcEmitirRemito is the public
' entry point and routes on rcVersion. Each path runs the same steps in order: reset the error
' state, check that strCuit converts, build the auth header, set up the proxy, optionally dump the
' request, call the service, load the returned errors, and optionally dump the response. Callers
' must fill the payload fields (xraRemito, xrcRemito, xrhRemito or their Real counterparts) before
' calling.
Imports System.IO

Imports System.Xml.Serialization
Imports System.Net.WebRequestMethods
Imports WSAFIPFE.WSAFIPFEC

Partial Public Class Factura

#Region "facturacion electronica"
    'funciones/propiedades/variables para la facturacion electronica de la afip

    'variables privadas que me van a servir solo para la facturacion electronica


    'respuesta del servidor de la operacion




#Region "version anterior"



    'funcion privada para generar el remito desde la afip
    'a la facturacion electronica
    Friend Function raGenerarRemito(ByVal cIdCliente As String) As Boolean
        'resetear las variables de error
        Me.strUltimoMensajeError = ""
        ' Clears the error state that callers read after a False result. The return value is True
        ' whenever the service sends back a response, even one that lists errors. It is False only
        ' when the CUIT check fails, building the auth header throws, the call throws, or the
        ' response is Nothing.
        Me.iUltimoNumeroError = 0
        Dim bRet As Boolean = True


        Me.ircErrorItemCantidad = 0
        ' Both response fields are cleared, not only the one for the current mode. A response left
        ' by an earlier call in the other mode therefore cannot be mistaken for this call's
        ' result.
        xraRespuestaRemito = Nothing
        xraRealRespuestaRemito = Nothing
        Dim l_cuit As Long
        Dim i6 As Integer
        i6 = 0


        ' An empty client id is sent to the service as "0", never as an empty string.
        If cIdCliente = "" Then
            cIdCliente = "0"
        End If

        ' An implicit String-to-Long conversion. A value that does not convert gives error 55.
        Try
            ' Only the conversion is tested here. The auth header below takes its CUIT from the
            ' cuit member, not from l_cuit.
            l_cuit = strCuit
        Catch ex As Exception
            Me.iUltimoNumeroError = 55
            Me.strUltimoMensajeError = ex.Message
            Return False
        End Try


        ' The test and production proxy classes live in separate namespaces and their types cannot
        ' be mixed. Each branch must stay entirely within its own family, including the types
        ' given to XmlSerializer.
        If Me.Modo = modoFiscal.Test Then
            Dim xAuth As New raAFIPTest.AuthRequestType()
            ' Reading cuit, rctoken or rcSign can throw. That failure is recorded as error 55, and
            ' the service call is skipped through bRet.
            Try
                xAuth.cuitRepresentada = Me.cuit
                xAuth.token = Me.rctoken
                xAuth.sign = Me.rcSign
            Catch myError As Exception
                Me.iUltimoNumeroError = 55
                Me.strUltimoMensajeError = myError.Message
                bRet = False
            End Try
            If bRet Then
                Dim r As raAFIPTest.RemitoReturnType = Nothing
                Try

                    Dim WsRem As New raAFIPTest.RemAzucarService()
                    WsRem.Url = Me.rcDireccionServicioTestURL
                    ' A proxy is assigned only when ProxyUserName is not empty. Otherwise the web
                    ' service client keeps its default proxy settings.
                    If Me.ProxyUserName = "" Then
                    Else
                        WsRem.Proxy = proxydatos()
                    End If

                    ' The request dump is optional. A failure to write it goes only to
                    ' strArchivoXMLError and never changes bRet or the error number, so the
                    ' service call still happens.
                    If Me.ArchivoXMLEnviado <> "" Then
                        Try



                            Dim s As System.Xml.Serialization.XmlSerializer
                            Dim w As System.IO.StreamWriter
                            ' The file is xraRemito as XmlSerializer renders RemitoBaseType, not
                            ' the SOAP envelope that goes over the wire.
                            s = New System.Xml.Serialization.XmlSerializer(GetType(raAFIPTest.RemitoBaseType))
                            ' Create a new file to write to.
                            w = New System.IO.StreamWriter(Me.ArchivoXMLEnviado)


                            ' serializa el objeto
                            s.Serialize(w, xraRemito)
                            ' Cerrar la conexion 
                            w.Close()

                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try

                    End If
                    ' A TimeOut of 0 means "leave the proxy's default timeout". Any other value is
                    ' passed straight to the client's Timeout property.
                    If Me.TimeOut <> 0 Then
                        WsRem.Timeout = Me.TimeOut
                    End If
                    ' capturarTrafico brackets the call: first with False just before it, then
                    ' with True just after. If the call throws, the second call is skipped because
                    ' control jumps to the Catch.
                    capturarTrafico("", "WSAFIPFE.raAFIPTest.RemAzucarService".ToUpper, "generarRemito".ToUpper, False)
                    If Me.ArchivoSOAPEnviado = "" Then
                    Else
                        ' Setting this flag through the type name changes shared state. It is set
                        ' before generarRemito so that it is already in place when the request is
                        ' made.
                        GetRawResponseSoapExtension.intervenido = True
                    End If

                    ' xraRemito is the payload that callers filled beforehand. If it was never
                    ' set, Nothing is passed on as is.
                    r = WsRem.generarRemito(xAuth, cIdCliente, xraRemito)
                    capturarTrafico("", "WSAFIPFE.raAFIPTest.RemAzucarService".ToUpper, "generarRemito".ToUpper, True)


                    ' The response is stored before it is checked, so callers can inspect it even
                    ' when it carries errors.
                    Me.xraRespuestaRemito = r

                    ' A Nothing response gives False but leaves iUltimoNumeroError at 0 and
                    ' strUltimoMensajeError empty. The jump skips error loading but still reaches
                    ' the response dump.
                    If r Is Nothing Then
                        bRet = False
                        GoTo xSalida
                    End If
                    ' A response with errors still counts as success here. Callers must check what
                    ' raCargarErrores and raCargarErrores2 loaded to know whether the remito was
                    ' accepted.
                    bRet = True
                    If Not r.arrayErrores Is Nothing Then
                        ' General errors are loaded with code 0 and format errors with code 2.
                        ' Each array is loaded only when it is present in the response.
                        Me.raCargarErrores(r.arrayErrores, 0)
                    End If
                    If Not r.arrayErroresFormato Is Nothing Then
                        Me.raCargarErrores2(r.arrayErroresFormato, 2)
                    End If

                Catch ex As Exception
                    ' Any exception from proxy setup, the call itself or error loading ends here
                    ' as error 66. Network faults and SOAP faults are not told apart.
                    Me.strUltimoMensajeError = ex.Message
                    Me.iUltimoNumeroError = 66
                    bRet = False
                End Try

' The response dump runs on every path that reaches the service, including a Nothing response or
' an exception, in which case r is still Nothing.
xSalida:
                If Me.ArchivoXMLRecibido <> "" Then
                    Try


                        Dim s As System.Xml.Serialization.XmlSerializer
                        Dim w As System.IO.StreamWriter
                        ' The serializer type must be RemitoReturnType from the same family as r,
                        ' or Serialize throws and only strArchivoXMLError is set.
                        s = New System.Xml.Serialization.XmlSerializer(GetType(raAFIPTest.RemitoReturnType))

                        ' Create a new file to write to.
                        w = New System.IO.StreamWriter(Me.ArchivoXMLRecibido)


                        ' serializa el objeto
                        s.Serialize(w, r)
                        ' Cerrar la conexion 
                        w.Close()

                    Catch ex As Exception
                        Me.strArchivoXMLError = ex.Message
                    End Try


                End If

            End If
        Else
            'factura real
            Dim xAuth As New raAFIP.AuthRequestType()
            ' Same auth step as the test branch, but built from raAFIP types. A failure again
            ' yields error 55 and skips the call.
            Try


                xAuth.cuitRepresentada = Me.cuit
                xAuth.token = Me.rctoken
                xAuth.sign = Me.rcSign

            Catch myError As Exception
                Me.iUltimoNumeroError = 55
                Me.strUltimoMensajeError = myError.Message
                bRet = False
            End Try
            If bRet Then
                ' The production branch does everything the test branch does except calling
                ' capturarTrafico and setting the SOAP extension flag.
                Dim r As raAFIP.RemitoReturnType = Nothing
                Try
                    Dim xRemS As New raAFIP.RemAzucarService()
                    xRemS.Url = Me.rcDireccionServicioURL
                    If Me.ProxyUserName = "" Then
                    Else
                        xRemS.Proxy = proxydatos()
                    End If
                    If Me.ArchivoXMLEnviado <> "" Then

                        Try


                            Dim s As System.Xml.Serialization.XmlSerializer
                            Dim w As System.IO.StreamWriter
                            s = New System.Xml.Serialization.XmlSerializer(GetType(raAFIP.RemitoBaseType))

                            ' Create a new file to write to.
                            w = New System.IO.StreamWriter(Me.ArchivoXMLEnviado)


                            ' serializa el objeto
                            s.Serialize(w, xraRealRemito)
                            ' Cerrar la conexion 
                            w.Close()

                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try


                    End If


                    If Me.TimeOut <> 0 Then
                        xRemS.Timeout = Me.TimeOut
                    End If
                    ' xraRealRemito, not xraRemito, is the payload here, so callers must fill the
                    ' field that matches Modo.
                    r = xRemS.generarRemito(xAuth, cIdCliente, xraRealRemito)

                    ' The response goes into xraRealRespuestaRemito. The test field stays Nothing
                    ' after the reset above.
                    Me.xraRealRespuestaRemito = r

                    If r Is Nothing Then
                        bRet = False
                        GoTo ySalida

                    End If
                    bRet = True
                    If Not r.arrayErrores Is Nothing Then
                        ' The production loaders raRealCargarErrores and raRealCargarErrores2 take
                        ' the same codes, 0 and 2, as the test loaders.
                        Me.raRealCargarErrores(r.arrayErrores, 0)
                    End If
                    If Not r.arrayErroresFormato Is Nothing Then
                        Me.raRealCargarErrores2(r.arrayErroresFormato, 2)
                    End If

                Catch ex As Exception
                    Me.strUltimoMensajeError = ex.Message
                    Me.iUltimoNumeroError = 66
                    bRet = False
                End Try

ySalida:

                If Me.ArchivoXMLRecibido <> "" Then
                    Try

                        Dim s As System.Xml.Serialization.XmlSerializer
                        Dim w As System.IO.StreamWriter
                        s = New System.Xml.Serialization.XmlSerializer(GetType(raAFIP.RemitoReturnType))

                        ' Create a new file to write to.
                        w = New System.IO.StreamWriter(Me.ArchivoXMLRecibido)

                        ' serializa el objeto
                        s.Serialize(w, r)
                        ' Cerrar la conexion 
                        w.Close()

                    Catch ex As Exception
                        Me.strArchivoXMLError = ex.Message
                    End Try


                End If

            End If


        End If

        ' bRet holds the last status set: False from the auth step, from the exception handler or
        ' from a Nothing response, and True otherwise.
        Return bRet

    End Function

    'funcion para emitir el remito desde la afip
    'a la facturacion electronica
    Public Function rcEmitirRemito(ByVal cCodRemito As String) As Boolean
        ' rcVersion 1 delegates to rhEmitirRemito and 2 to raEmitirRemito, and those calls return
        ' directly. Any other value, including 0, falls through to the RemCarneService code below.
        Select Case Me.rcVersion
            Case 1
                Return rhEmitirRemito(cCodRemito)
            Case 2
                Return raEmitirRemito(cCodRemito)
        End Select

        'resetear las variables de error
        Me.strUltimoMensajeError = ""
        Me.iUltimoNumeroError = 0
        Dim bRet As Boolean = True


        Me.ircErrorItemCantidad = 0
        ' Only the rc response fields are cleared here. The ra and rh fields keep whatever earlier
        ' calls left in them.
        xrcRespuestaRemito = Nothing
        xrcRealRespuestaRemito = Nothing
        Dim l_cuit As Long
        Dim i6 As Integer
        i6 = 0


        ' An empty remito code is sent as "0". For example, calling with "" calls emitirRemito
        ' with "0".
        If cCodRemito = "" Then
            cCodRemito = "0"
        End If

        Try
            ' Same strCuit conversion check as in raGenerarRemito: a failure returns False at once
            ' with error 55.
            l_cuit = strCuit
        Catch ex As Exception
            iUltimoNumeroError = 55
            strUltimoMensajeError = ex.Message
            Return False
        End Try


        ' Test mode uses the rcAFIPTest proxy and the shared test URL, which is also the one used
        ' by the ra and rh paths.
        If Me.Modo = modoFiscal.Test Then
            Dim xAuth As New rcAFIPTest.AuthRequestType()
            Try
                xAuth.cuitRepresentada = Me.cuit
                xAuth.token = Me.rctoken
                xAuth.sign = Me.rcSign
            Catch myError As Exception
                Me.iUltimoNumeroError = 55
                Me.strUltimoMensajeError = myError.Message
                bRet = False
            End Try
            If bRet Then
                Dim r As rcAFIPTest.RemitoReturnType = Nothing
                Try

                    Dim xRemS As New rcAFIPTest.RemCarneService()
                    xRemS.Url = Me.rcDireccionServicioTestURL
                    If Me.ProxyUserName = "" Then
                    Else
                        xRemS.Proxy = proxydatos()
                    End If

                    If Me.ArchivoXMLEnviado <> "" Then
                        Try



                            Dim s As System.Xml.Serialization.XmlSerializer
                            Dim w As System.IO.StreamWriter
                            ' Only the viaje part of xrcRemito is dumped, because viaje alone is
                            ' what emitirRemito receives. If xrcRemito is Nothing, this step fails
                            ' into strArchivoXMLError, and the call below then fails as error 66.
                            s = New System.Xml.Serialization.XmlSerializer(GetType(rcAFIPTest.ViajeType))
                            ' Create a new file to write to.
                            w = New System.IO.StreamWriter(Me.ArchivoXMLEnviado)


                            ' serializa el objeto
                            s.Serialize(w, xrcRemito.viaje)
                            ' Cerrar la conexion 
                            w.Close()

                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try

                    End If
                    ' Unlike raGenerarRemito, this path sets neither capturarTrafico nor the SOAP
                    ' extension flag, and it applies no TimeOut, so the client's default timeout
                    ' holds.
                    r = xRemS.emitirRemito(xAuth, cCodRemito, xrcRemito.viaje)
                    Me.xrcRespuestaRemito = r

                    If r Is Nothing Then
                        bRet = False
                        GoTo xSalida
                    End If
                    bRet = True
                    ' Errors, format errors and observations are loaded in that order, with codes
                    ' 0, 2 and 3. Observations use the same loader as errors and are told apart
                    ' only by code 3.
                    If Not r.arrayErrores Is Nothing Then
                        Me.rcCargarErrores(r.arrayErrores, 0)
                    End If
                    If Not r.arrayErroresFormato Is Nothing Then
                        Me.rcCargarErrores2(r.arrayErroresFormato, 2)
                    End If
                    If Not r.arrayObservaciones Is Nothing Then
                        Me.rcCargarErrores(r.arrayObservaciones, 3)
                    End If
                Catch ex As Exception
                    ' Error 66 covers every exception from proxy creation up to and including
                    ' error loading.
                    Me.strUltimoMensajeError = ex.Message
                    Me.iUltimoNumeroError = 66
                    bRet = False
                End Try

' Reached both after a normal response and after the Nothing jump, so the response file may hold a
' serialized Nothing.
xSalida:
                If Me.ArchivoXMLRecibido <> "" Then
                    Try


                        Dim s As System.Xml.Serialization.XmlSerializer
                        Dim w As System.IO.StreamWriter
                        s = New System.Xml.Serialization.XmlSerializer(GetType(rcAFIPTest.RemitoReturnType))

                        ' Create a new file to write to.
                        w = New System.IO.StreamWriter(Me.ArchivoXMLRecibido)


                        ' serializa el objeto
                        s.Serialize(w, r)
                        ' Cerrar la conexion 
                        w.Close()

                    Catch ex As Exception
                        Me.strArchivoXMLError = ex.Message
                    End Try


                End If

            End If
        Else
            'factura real
            Dim xAuth As New rcAFIP.AuthRequestType()
            ' Production auth for RemCarneService. Its token and sign come from the same rctoken
            ' and rcSign members used by every other path.
            Try


                xAuth.cuitRepresentada = Me.cuit
                xAuth.token = Me.rctoken
                xAuth.sign = Me.rcSign

            Catch myError As Exception
                Me.iUltimoNumeroError = 55
                Me.strUltimoMensajeError = myError.Message
                bRet = False
            End Try
            If bRet Then
                Dim r As rcAFIP.RemitoReturnType = Nothing
                Try
                    Dim xRemS As New rcAFIP.RemCarneService()
                    xRemS.Url = Me.rcDireccionServicioURL
                    If Me.ProxyUserName = "" Then
                    Else
                        xRemS.Proxy = proxydatos()
                    End If
                    If Me.ArchivoXMLEnviado <> "" Then

                        Try


                            Dim s As System.Xml.Serialization.XmlSerializer
                            Dim w As System.IO.StreamWriter
                            s = New System.Xml.Serialization.XmlSerializer(GetType(rcAFIP.ViajeType))

                            ' Create a new file to write to.
                            w = New System.IO.StreamWriter(Me.ArchivoXMLEnviado)


                            ' serializa el objeto
                            s.Serialize(w, xrcRealRemito.viaje)
                            ' Cerrar la conexion 
                            w.Close()

                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try


                    End If


                    ' The production payload is xrcRealRemito.viaje. A caller that filled only
                    ' xrcRemito reaches this line with Nothing and ends with error 66.
                    r = xRemS.emitirRemito(xAuth, cCodRemito, xrcRealRemito.viaje)

                    Me.xrcRealRespuestaRemito = r

                    If r Is Nothing Then
                        bRet = False
                        GoTo ySalida

                    End If
                    bRet = True
                    If Not r.arrayErrores Is Nothing Then
                        ' The production loaders rcRealCargarErrores and rcRealCargarErrores2
                        ' receive the same three arrays with the same codes 0, 2 and 3.
                        Me.rcRealCargarErrores(r.arrayErrores, 0)
                    End If
                    If Not r.arrayErroresFormato Is Nothing Then
                        Me.rcRealCargarErrores2(r.arrayErroresFormato, 2)
                    End If
                    If Not r.arrayObservaciones Is Nothing Then
                        Me.rcRealCargarErrores(r.arrayObservaciones, 3)
                    End If
                Catch ex As Exception
                    Me.strUltimoMensajeError = ex.Message
                    Me.iUltimoNumeroError = 66
                    bRet = False
                End Try

ySalida:

                If Me.ArchivoXMLRecibido <> "" Then
                    Try

                        Dim s As System.Xml.Serialization.XmlSerializer
                        Dim w As System.IO.StreamWriter
                        ' This type matches r's production family, so the dump serializes without
                        ' a type mismatch.
                        s = New System.Xml.Serialization.XmlSerializer(GetType(rcAFIP.RemitoReturnType))

                        ' Create a new file to write to.
                        w = New System.IO.StreamWriter(Me.ArchivoXMLRecibido)

                        ' serializa el objeto
                        s.Serialize(w, r)
                        ' Cerrar la conexion 
                        w.Close()

                    Catch ex As Exception
                        Me.strArchivoXMLError = ex.Message
                    End Try


                End If

            End If


        End If

        ' As in the other paths, True means only that a response came back. The loaded errors and
        ' observations decide whether it is usable.
        Return bRet

    End Function
#End Region
    ''' <summary>
    ''' This is the rcVersion 1 path for RemHarinaService and follows the same steps as
    ''' rcEmitirRemito's own path. It works on the rh fields: xrhRemito and xrhRealRemito for input,
    ''' and xrhRespuestaRemito and xrhRealRespuestaRemito for output.
    ''' </summary>
    Friend Function rhEmitirRemito(ByVal cCodRemito As String) As Boolean
        'resetear las variables de error
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim bRet As Boolean = True

        ircErrorItemCantidad = 0
        xrhRespuestaRemito = Nothing
        xrhRealRespuestaRemito = Nothing
        Dim l_cuit As Long
        Dim i6 As Integer
        i6 = 0


        ' An empty code is replaced with "0" before the call, as in the other paths.
        If cCodRemito = "" Then
            cCodRemito = "0"
        End If

        Try
            l_cuit = strCuit
        Catch ex As Exception
            iUltimoNumeroError = 55
            strUltimoMensajeError = ex.Message
            Return False
        End Try


        ' The test branch uses the rhAFIPTest types and rcDireccionServicioTestURL.
        If Me.Modo = modoFiscal.Test Then
            Dim xAuth As New rhAFIPTest.AuthRequestType()
            Try
                xAuth.cuitRepresentada = Me.cuit
                xAuth.token = Me.rctoken
                xAuth.sign = Me.rcSign
            Catch myError As Exception
                Me.iUltimoNumeroError = 55
                Me.strUltimoMensajeError = myError.Message
                bRet = False
            End Try
            If bRet Then
                Dim r As rhAFIPTest.RemitoReturnType = Nothing
                Try

                    Dim xRemS As New rhAFIPTest.RemHarinaService()
                    xRemS.Url = Me.rcDireccionServicioTestURL
                    If Me.ProxyUserName = "" Then
                    Else
                        xRemS.Proxy = proxydatos()
                    End If

                    If Me.ArchivoXMLEnviado <> "" Then
                        Try


                            Dim s As System.Xml.Serialization.XmlSerializer
                            Dim w As System.IO.StreamWriter
                            ' Only xrhRemito.viaje is written, as the rhAFIPTest ViajeType, which
                            ' matches what emitirRemito receives.
                            s = New System.Xml.Serialization.XmlSerializer(GetType(rhAFIPTest.ViajeType))
                            ' Create a new file to write to.
                            w = New System.IO.StreamWriter(Me.ArchivoXMLEnviado)


                            ' serializa el objeto
                            s.Serialize(w, xrhRemito.viaje)
                            ' Cerrar la conexion 
                            w.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try

                    End If
                    Dim bxDistKm As Boolean = True
                    ' Comparing to Nothing with = tests for the type's default value, so a numeric
                    ' distanciaKm of 0 also makes bxDistKm False. If xrhRemito or viaje is
                    ' Nothing, this line throws and the path ends with error 66.
                    If xrhRemito.viaje.distanciaKm = Nothing Then
                        bxDistKm = False
                    End If
                    Dim bxFechaInicioViaje As Boolean = True
                    ' The same default-value comparison applies to fechaInicioViaje: for a Date,
                    ' the default date counts as Nothing.
                    If xrhRemito.viaje.fechaInicioViaje = Nothing Then
                        bxFechaInicioViaje = False
                    End If
                    ' viaje is passed after the two checks above, which only read it and do not
                    ' modify it.
                    r = xRemS.emitirRemito(xAuth, cCodRemito, xrhRemito.viaje)
                    xrhRespuestaRemito = r

                    If r Is Nothing Then
                        bRet = False
                        GoTo xSalida
                    End If
                    bRet = True
                    If Not r.arrayErrores Is Nothing Then
                        Me.rhCargarErrores(r.arrayErrores, 0)
                    End If
                    If Not r.arrayErroresFormato Is Nothing Then
                        Me.rhCargarErrores2(r.arrayErroresFormato, 2)
                    End If
                    If Not r.arrayObservaciones Is Nothing Then
                        ' Observations use code 3 through rhCargarErrores, following the
                        ' convention of the other loaders.
                        Me.rhCargarErrores(r.arrayObservaciones, 3)
                    End If
                Catch ex As Exception
                    Me.strUltimoMensajeError = ex.Message
                    Me.iUltimoNumeroError = 66
                    bRet = False
                End Try

' The response dump runs whether r holds a response or is still Nothing.
xSalida:
                If Me.ArchivoXMLRecibido <> "" Then
                    Try


                        Dim s As System.Xml.Serialization.XmlSerializer
                        Dim w As System.IO.StreamWriter
                        s = New System.Xml.Serialization.XmlSerializer(GetType(rhAFIPTest.RemitoReturnType))

                        ' Create a new file to write to.
                        w = New System.IO.StreamWriter(Me.ArchivoXMLRecibido)


                        ' serializa el objeto
                        s.Serialize(w, r)
                        ' Cerrar la conexion 
                        w.Close()

                    Catch ex As Exception
                        Me.strArchivoXMLError = ex.Message
                    End Try


                End If

            End If
        Else
            'factura real
            Dim xAuth As New rhAFIP.AuthRequestType()
            Try


                xAuth.cuitRepresentada = Me.cuit
                xAuth.token = Me.rctoken
                xAuth.sign = Me.rcSign

            Catch myError As Exception
                Me.iUltimoNumeroError = 55
                Me.strUltimoMensajeError = myError.Message
                bRet = False
            End Try
            If bRet Then
                Dim r As rhAFIP.RemitoReturnType = Nothing
                Try
                    ' The production proxy takes its URL from rcDireccionServicioURL, the same
                    ' address used by the production ra and rc paths.
                    Dim xRemS As New rhAFIP.RemHarinaService()
                    xRemS.Url = Me.rcDireccionServicioURL
                    If Me.ProxyUserName = "" Then
                    Else
                        xRemS.Proxy = proxydatos()
                    End If
                    If Me.ArchivoXMLEnviado <> "" Then

                        Try

                            Dim s As System.Xml.Serialization.XmlSerializer
                            Dim w As System.IO.StreamWriter
                            s = New System.Xml.Serialization.XmlSerializer(GetType(rhAFIP.ViajeType))

                            ' Create a new file to write to.
                            w = New System.IO.StreamWriter(Me.ArchivoXMLEnviado)

                            ' serializa el objeto
                            s.Serialize(w, xrhRealRemito.viaje)
                            ' Cerrar la conexion 
                            w.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    Dim bxDistKm As Boolean = True
                    ' Same default-value checks as in the test branch, this time on
                    ' xrhRealRemito.viaje.
                    If xrhRealRemito.viaje.distanciaKm = Nothing Then
                        bxDistKm = False
                    End If
                    Dim bxFechaInicioViaje As Boolean = True
                    If xrhRealRemito.viaje.fechaInicioViaje = Nothing Then
                        bxFechaInicioViaje = False
                    End If


                    ' The production call sends xrhRealRemito.viaje, so callers in production mode
                    ' must fill xrhRealRemito.
                    r = xRemS.emitirRemito(xAuth, cCodRemito, xrhRealRemito.viaje)

                    Me.xrhRealRespuestaRemito = r

                    If r Is Nothing Then
                        bRet = False
                        GoTo ySalida

                    End If
                    bRet = True
                    If Not r.arrayErrores Is Nothing Then
                        ' The production loaders get the same three arrays with codes 0, 2 and 3.
                        Me.rhRealCargarErrores(r.arrayErrores, 0)
                    End If
                    If Not r.arrayErroresFormato Is Nothing Then
                        Me.rhRealCargarErrores2(r.arrayErroresFormato, 2)
                    End If
                    If Not r.arrayObservaciones Is Nothing Then
                        Me.rhRealCargarErrores(r.arrayObservaciones, 3)
                    End If
                Catch ex As Exception
                    Me.strUltimoMensajeError = ex.Message
                    Me.iUltimoNumeroError = 66
                    bRet = False
                End Try

ySalida:

                If Me.ArchivoXMLRecibido <> "" Then
                    Try

                        Dim s As System.Xml.Serialization.XmlSerializer
                        Dim w As System.IO.StreamWriter
                        s = New System.Xml.Serialization.XmlSerializer(GetType(rhAFIP.RemitoReturnType))

                        ' Create a new file to write to.
                        w = New System.IO.StreamWriter(Me.ArchivoXMLRecibido)

                        ' serializa el objeto
                        s.Serialize(w, r)
                        ' Cerrar la conexion 
                        w.Close()

                    Catch ex As Exception
                        Me.strArchivoXMLError = ex.Message
                    End Try


                End If

            End If


        End If

        ' False means the CUIT check, auth, the call or the response failed. True means a response
        ' arrived and its messages were loaded.
        Return bRet

    End Function


#End Region

End Class
