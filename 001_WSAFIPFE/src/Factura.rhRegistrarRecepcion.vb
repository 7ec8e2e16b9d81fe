' Reports the reception of goods listed on a remittance to the AFIP RemHarinaService
' (rhRegistrarRecepcion) or RemAzucarService (raRegistrarRecepcion). Both take the same path:
' reset the shared error fields, choose test or production proxy classes from Modo, build the
' authentication block from cuit, rctoken and rcSign, map the state text to the service enum,
' optionally write the outgoing goods list to ArchivoXMLEnviado, call the service, pass any error
' arrays to the matching loaders, and optionally write the reply to ArchivoXMLRecibido. The goods
' list for the chosen variant and mode must already be in its class member before the call, and
' the reply is left in another member. The Boolean result only says whether a reply arrived, so a
' rejected request can still return True. Error 55 marks a failure building authentication, and 66
' marks a bad state or a failed call.
Imports System.Xml.Serialization
Imports System.IO

Partial Public Class Factura

#Region "DECLARACION de variables PRIVADAS"
    ' con la respuesta de AFIP o la solicitud

    ' RAREHAC
    ' rhAFIP
#End Region

#Region "REGISTRAR RECEPCION de REMITOS HACIENDA GRANOS ACEITERAS HARINA y PELLETS"

    ''' <summary>
    ''' cEStado is the reception state and cCodRemito the remittance code. Despite its name,
    ''' cCategoriaReceptor is parsed as a date in yyyyMMdd form. Returns False when authentication
    ''' cannot be built, the state text cannot be converted, the call throws, or the reply is
    ''' Nothing.
    ''' </summary>
    Friend Function rhRegistrarRecepcion(cEStado As String,
                                            cCodRemito As String,
                                            cCategoriaReceptor As String) As Boolean
        '********************************************************
        ' REGISTRAR LA RECEPCIÓN DE REMITOS y la ENTRADA de HACIENDA
        '********************************************************
        strUltimoMensajeError = ""              '   Ningún mensaje de error aún
        ' Reset at the start of every call so values left from a previous call do not mix with
        ' this one's outcome.
        iUltimoNumeroError = 0                  '   Ningún numero de error al principio
        Dim rc As Boolean = True                'No hay error, este valor en false produciría aborto
        ' Zeroed on each call, before any error array from the reply is handed to the loaders.
        ircErrorItemCantidad = 0                'Ningún error

        ' Definición de las variables relativas a Numeraciones en la AFIP
        xrhRespuestaRegistrar = Nothing
        ' Both the test and production reply members are cleared, so after the call at most the
        ' one for the current Modo holds a value. It stays Nothing if the request is never sent or
        ' throws before the reply arrives.
        xrhRealRespuestaRegistrar = Nothing
        Dim iTest As Int32 = 0                  'Número de ensayos para vencer (ERROR TOO MANY REQUESTS)

        ' An empty remittance code is sent as "0", not as an empty string.
        If cCodRemito = "" Then
            cCodRemito = "0"
        End If
        ' The test and production branches differ only in the proxy namespace (rhAFIPTest or
        ' rhAFIP), the URL member, and the request, state and reply members they use. Any change
        ' to one branch must be mirrored in the other to keep them in step.
        If Modo = modoFiscal.Test Then
            ' Autorizar test
            ' Obtener TOKEN y SIGN para cada empresa distinto
            Dim oAuth As New rhAFIPTest.AuthRequestType
            ' These are plain assignments from class members. If any of them throws, error 55 is
            ' recorded, and rc stays False so the whole request is skipped.
            Try
                oAuth.cuitRepresentada = cuit
                oAuth.token = rctoken
                oAuth.sign = rcSign
            Catch exc As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = exc.Message
                rc = False
                Exit Try
            End Try
            If rc = True Then   ' No hubo error en toda la autenticación, extraer el TOKEN y SIGN
                Dim oResp As rhAFIPTest.OperacionReturnType = Nothing
                xrhregistrarEstado = New rhAFIPTest.EstadoRecepcionSimpleType
                ' Matching ignores case, so "ace", "Ace" and "ACE" all give ACE.
                Select Case cEStado.ToUpper
                    Case "0", "ACE"
                        xrhregistrarEstado = rhAFIPTest.EstadoRecepcionSimpleType.ACE
                    Case "1", "ACP"
                        xrhregistrarEstado = rhAFIPTest.EstadoRecepcionSimpleType.ACP
                    ' Here "REC" is an alias for NAC, whereas raRegistrarRecepcion maps "REC" to
                    ' N.
                    Case "2", "NAC", "REC"
                        xrhregistrarEstado = rhAFIPTest.EstadoRecepcionSimpleType.NAC
                    Case "3", "PEN"
                        xrhregistrarEstado = rhAFIPTest.EstadoRecepcionSimpleType.PEN
                    Case Else
                        ' Any other text goes through late-bound conversion to the enum, so it
                        ' must be a numeric string. Anything else gives error 66, before any
                        ' request is made.
                        Try
                            xrhregistrarEstado = cEStado
                        Catch ex As Exception
                            strUltimoMensajeError = ex.Message
                            iUltimoNumeroError = 66
                            Return False
                        End Try
                End Select
                ' Everything from creating the client to loading the reply sits in one Try. Any
                ' exception, whether a network failure or a malformed date in cCategoriaReceptor,
                ' becomes error 66 with rc False.
                Try
                    Dim oServicioTest As New rhAFIPTest.RemHarinaService
                    oServicioTest.Url = rcDireccionServicioTestURL
                    ' The proxy is assigned only when a proxy user name is configured; otherwise
                    ' the client keeps its default proxy settings.
                    If ProxyUserName = "" Then
                    Else
                        oServicioTest.Proxy = Me.proxydatos
                    End If

                    ' Request logging is optional. Its failures are recorded only in
                    ' strArchivoXMLError and never change rc or stop the call.
                    If ArchivoXMLEnviado <> "" Then ' Logging del envío del ItemLista
                        Try
                            Dim writer As StreamWriter
                            Dim serializer As XmlSerializer
                            serializer = New XmlSerializer(GetType(rhAFIPTest.MercaderiaKgType()))
                            ' StreamWriter opened on a path overwrites the file, so it holds only
                            ' the latest request. Only the goods array is written, not the code,
                            ' date or state.
                            writer = New StreamWriter(ArchivoXMLEnviado)
                            serializer.Serialize(writer, xrhRegistrarRecepcionMercaderia)
                            writer.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If
                    ' ParseExact with yyyyMMdd requires exactly eight digits in year, month, day
                    ' order; any other text throws FormatException and ends in the Catch as error
                    ' 66. The goods come from xrhRegistrarRecepcionMercaderia, which must be
                    ' filled before this method is called.
                    oResp = oServicioTest.registrarRecepcion(oAuth, cCodRemito, Date.ParseExact(cCategoriaReceptor, "yyyyMMdd", Nothing), xrhregistrarEstado, xrhRegistrarRecepcionMercaderia)
                    xrhRespuestaRegistrar = oResp
                    ' A Nothing reply is the only failure that is not an exception. A reply
                    ' carrying error arrays still sets rc True, so callers must check the loaded
                    ' errors as well as the result.
                    If oResp Is Nothing Then
                        rc = False
                    Else
                        rc = True
                        ' The second argument tags the origin of each loaded entry: 0 for
                        ' arrayErrores, 2 for arrayErroresFormato, 3 for arrayObservaciones.
                        ' Format errors go through the separate loader rhCargarErrores2.
                        If oResp.arrayErrores IsNot Nothing Then
                            rhCargarErrores(oResp.arrayErrores, 0)
                        End If
                        If oResp.arrayErroresFormato IsNot Nothing Then
                            rhCargarErrores2(oResp.arrayErroresFormato, 2)
                        End If
                        If oResp.arrayObservaciones IsNot Nothing Then
                            rhCargarErrores(oResp.arrayObservaciones, 3)
                        End If
                        ' No se cargan los errores del WS
                    End If
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    rc = False
                End Try
                ' The reply is logged after the Try, so this also runs when the call failed, in
                ' which case oResp may still be Nothing.
                If ArchivoXMLRecibido <> "" Then ' Logging del envío de la respuesta AFIP
                    Try
                        Dim writer As StreamWriter
                        Dim serializer As XmlSerializer
                        ' Create the serializer and Write to disk 
                        serializer = New XmlSerializer(GetType(rhAFIPTest.OperacionReturnType))
                        writer = New StreamWriter(ArchivoXMLRecibido)
                        ' Overwrites the file just as the request log does; failures reach only
                        ' strArchivoXMLError.
                        serializer.Serialize(writer, oResp)
                        writer.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If
        Else
            ' RAREHA
            ' Obtener TOKEN y SIGN para cada empresa distinto
            Dim oAuth As New rhAFIP.AuthRequestType
            ' The production branch repeats the test sequence with rhAFIP types,
            ' rcDireccionServicioURL and the xrhReal members. Error 55 is handled the same way.
            Try
                oAuth.cuitRepresentada = cuit
                oAuth.token = rctoken
                oAuth.sign = rcSign
            Catch exc As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = exc.Message
                rc = False
                Exit Try
            End Try
            If rc = True Then   ' No hubo error en toda la costruccion de la estructura
                Dim oResp As rhAFIP.OperacionReturnType = Nothing
                xrhRealregistrarEstado = New rhAFIP.EstadoRecepcionSimpleType
                ' This uses the same case-insensitive mapping as the test branch. Text that
                ' matches no case also returns False with error 66 before any request.
                Select Case cEStado.ToUpper
                    Case "0", "ACE"
                        xrhRealregistrarEstado = rhAFIP.EstadoRecepcionSimpleType.ACE
                    Case "1", "ACP"
                        xrhRealregistrarEstado = rhAFIP.EstadoRecepcionSimpleType.ACP
                    Case "2", "NAC", "REC"
                        xrhRealregistrarEstado = rhAFIP.EstadoRecepcionSimpleType.NAC
                    Case "3", "PEN"
                        xrhRealregistrarEstado = rhAFIP.EstadoRecepcionSimpleType.PEN
                    Case Else
                        Try
                            xrhRealregistrarEstado = cEStado
                        Catch ex As Exception
                            strUltimoMensajeError = ex.Message
                            iUltimoNumeroError = 66
                            Return False
                        End Try
                End Select
                Try
                    Dim oServicio As New rhAFIP.RemHarinaService
                    ' Production URL member; the test branch reads rcDireccionServicioTestURL
                    ' instead.
                    oServicio.Url = rcDireccionServicioURL
                    If ProxyUserName = "" Then
                    Else
                        oServicio.Proxy = Me.proxydatos
                    End If

                    If ArchivoXMLEnviado <> "" Then ' Logging del envío del ItemLista
                        Try
                            Dim writer As StreamWriter
                            Dim serializer As XmlSerializer
                            ' Create the serializer and Write to disk 
                            serializer = New XmlSerializer(GetType(rhAFIP.MercaderiaKgType()))
                            writer = New StreamWriter(ArchivoXMLEnviado)
                            serializer.Serialize(writer, xrhRealRegistrarRecepcionMercaderia)
                            writer.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If
                    ' The same yyyyMMdd rule applies to cCategoriaReceptor. The goods come from
                    ' xrhRealRegistrarRecepcionMercaderia, the production counterpart of the test
                    ' list.
                    oResp = oServicio.registrarRecepcion(oAuth, cCodRemito, Date.ParseExact(cCategoriaReceptor, "yyyyMMdd", Nothing), xrhRealregistrarEstado, xrhRealRegistrarRecepcionMercaderia)
                    xrhRealRespuestaRegistrar = oResp
                    If oResp Is Nothing Then
                        rc = False
                    Else
                        rc = True
                        ' Production errors go to the rhReal loaders with the same tags: 0, 2 and
                        ' 3.
                        If oResp.arrayErrores IsNot Nothing Then
                            rhRealCargarErrores(oResp.arrayErrores, 0)
                        End If
                        If oResp.arrayErroresFormato IsNot Nothing Then
                            rhRealCargarErrores2(oResp.arrayErroresFormato, 2)
                        End If
                        If oResp.arrayObservaciones IsNot Nothing Then
                            rhRealCargarErrores(oResp.arrayObservaciones, 3)
                        End If
                        ' No se cargan los errores del WS
                    End If
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    rc = False
                End Try
                ' The reply is logged whatever the outcome of the call above.
                If ArchivoXMLRecibido <> "" Then ' Logging del envío de la respuesta AFIP
                    Try
                        Dim writer As StreamWriter
                        Dim serializer As XmlSerializer
                        ' Create the serializer and Write to disk 
                        serializer = New XmlSerializer(GetType(rhAFIP.OperacionReturnType))
                        writer = New StreamWriter(ArchivoXMLRecibido)
                        serializer.Serialize(writer, oResp)
                        writer.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If

        End If

        ' True means only that a reply object was received. A state conversion failure has already
        ' returned False above.
        Return rc
    End Function

    ''' <summary>
    ''' Counterpart for confirmarRecepcionMercaderia on RemAzucarService, with the same parameters
    ''' and error codes. Here the state is a yes/no value, and cCategoriaReceptor is passed on as
    ''' text with no date parsing. Only arrayErrores and arrayErroresFormato are loaded from the
    ''' reply.
    ''' </summary>
    Friend Function raRegistrarRecepcion(cEStado As String,
                                        cCodRemito As String,
                                        cCategoriaReceptor As String) As Boolean
        '********************************************************
        ' REGISTRAR LA RECEPCIÓN DE REMITOS y la ENTRADA de HACIENDA
        '********************************************************
        strUltimoMensajeError = ""              '   Ningún mensaje de error aún
        iUltimoNumeroError = 0                  '   Ningún numero de error al principio
        Dim rc As Boolean = True                'No hay error, este valor en false produciría aborto
        ircErrorItemCantidad = 0                'Ningún error

        ' Definición de las variables relativas a Numeraciones en la AFIP
        xraRespuestaRegistrar = Nothing
        ' Clears both reply members so a stale reply from an earlier call cannot be read after
        ' this one.
        xraRealRespuestaRegistrar = Nothing
        Dim iTest As Int32 = 0                  'Número de ensayos para vencer (ERROR TOO MANY REQUESTS)

        ' As in rhRegistrarRecepcion, an empty remittance code is sent as "0".
        If cCodRemito = "" Then
            cCodRemito = "0"
        End If
        ' Test branch with raAFIPTest types; the production branch below mirrors it with raAFIP.
        If Modo = modoFiscal.Test Then
            ' Autorizar test
            ' Obtener TOKEN y SIGN para cada empresa distinto
            Dim oAuth As New raAFIPTest.AuthRequestType
            Try
                oAuth.cuitRepresentada = cuit
                oAuth.token = rctoken
                oAuth.sign = rcSign
            Catch exc As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = exc.Message
                rc = False
                Exit Try
            End Try
            If rc = True Then   ' No hubo error en toda la autenticación, extraer el TOKEN y SIGN
                Dim oResp As raAFIPTest.ConfirmarRecepcionMercaderiaReturnType = Nothing
                xraregistrarEstado = New raAFIPTest.SiNoSimpleType
                ' Case-insensitive yes/no mapping: "0", "ACE" or "SI" give S, while "1", "REC" or
                ' "NO" give N. For example, "rec" becomes N here, whereas rhRegistrarRecepcion
                ' turns it into NAC.
                Select Case cEStado.ToUpper
                    Case "0", "ACE", "SI"
                        xraregistrarEstado = rhAFIPTest.SiNoSimpleType.S
                    Case "1", "REC", "NO"
                        xraregistrarEstado = rhAFIPTest.SiNoSimpleType.N
                    Case Else
                        ' Other text must be a numeric string for the late-bound enum conversion.
                        ' Anything else gives error 66 before the request.
                        Try
                            xraregistrarEstado = cEStado
                        Catch ex As Exception
                            strUltimoMensajeError = ex.Message
                            iUltimoNumeroError = 66
                            Return False
                        End Try
                End Select
                Try
                    ' This reads the same test URL member as rhRegistrarRecepcion, so the endpoint
                    ' reached depends on what rcDireccionServicioTestURL holds when this runs.
                    Dim oServicioTest As New raAFIPTest.RemAzucarService
                    oServicioTest.Url = rcDireccionServicioTestURL
                    If ProxyUserName = "" Then
                    Else
                        oServicioTest.Proxy = Me.proxydatos
                    End If

                    ' Logs xraRegistrarRecepcionMercaderia as an array of
                    ' MercaderiaOrdenCantidadType, overwriting ArchivoXMLEnviado.
                    If ArchivoXMLEnviado <> "" Then ' Logging del envío del ItemLista
                        Try
                            Dim writer As StreamWriter
                            Dim serializer As XmlSerializer
                            ' Create the serializer and Write to disk 
                            serializer = New XmlSerializer(GetType(raAFIPTest.MercaderiaOrdenCantidadType()))
                            writer = New StreamWriter(ArchivoXMLEnviado)
                            serializer.Serialize(writer, xraRegistrarRecepcionMercaderia)
                            writer.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If
                    ' The argument order differs from registrarRecepcion: the goods come before
                    ' the state, and cCategoriaReceptor is sent as the raw string, so no local
                    ' format check is made on it.
                    oResp = oServicioTest.confirmarRecepcionMercaderia(oAuth, cCodRemito, xraRegistrarRecepcionMercaderia, xraregistrarEstado, cCategoriaReceptor)
                    xraRespuestaRegistrar = oResp
                    ' As in the other method, only a Nothing reply fails. Error arrays are loaded
                    ' with tags 0 and 2, and the result stays True.
                    If oResp Is Nothing Then
                        rc = False
                    Else
                        rc = True
                        If oResp.arrayErrores IsNot Nothing Then
                            raCargarErrores(oResp.arrayErrores, 0)
                        End If
                        If oResp.arrayErroresFormato IsNot Nothing Then
                            raCargarErrores2(oResp.arrayErroresFormato, 2)
                        End If
                        ' No se cargan los errores del WS
                    End If
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    rc = False
                End Try
                ' The reply is logged whatever the outcome of the call, and oResp may be Nothing
                ' here.
                If ArchivoXMLRecibido <> "" Then ' Logging del envío de la respuesta AFIP
                    Try
                        Dim writer As StreamWriter
                        Dim serializer As XmlSerializer
                        ' Create the serializer and Write to disk 
                        serializer = New XmlSerializer(GetType(raAFIPTest.ConfirmarRecepcionMercaderiaReturnType))
                        writer = New StreamWriter(ArchivoXMLRecibido)
                        serializer.Serialize(writer, oResp)
                        writer.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If
        Else
            ' raAFIP
            ' Obtener TOKEN y SIGN para cada empresa distinto
            Dim oAuth As New raAFIP.AuthRequestType
            ' Production authentication, with the same error 55 handling as the test branch.
            Try
                oAuth.cuitRepresentada = cuit
                oAuth.token = rctoken
                oAuth.sign = rcSign
            Catch exc As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = exc.Message
                rc = False
                Exit Try
            End Try
            If rc = True Then   ' No hubo error en toda la costruccion de la estructura
                Dim oResp As raAFIP.ConfirmarRecepcionMercaderiaReturnType = Nothing
                xraRealregistrarEstado = New raAFIP.SiNoSimpleType
                ' Same yes/no mapping as the test branch, with the same fallback for unmatched
                ' text.
                Select Case cEStado.ToUpper
                    Case "0", "ACE", "SI"
                        xraRealregistrarEstado = rhAFIP.SiNoSimpleType.S
                    Case "1", "REC", "NO"
                        xraRealregistrarEstado = rhAFIP.SiNoSimpleType.N
                    Case Else
                        Try
                            xraRealregistrarEstado = cEStado
                        Catch ex As Exception
                            strUltimoMensajeError = ex.Message
                            iUltimoNumeroError = 66
                            Return False
                        End Try
                End Select
                Try
                    ' Production client at rcDireccionServicioURL; the proxy is assigned only when
                    ' ProxyUserName is set.
                    Dim oServicio As New raAFIP.RemAzucarService
                    oServicio.Url = rcDireccionServicioURL
                    If ProxyUserName = "" Then
                    Else
                        oServicio.Proxy = Me.proxydatos
                    End If

                    If ArchivoXMLEnviado <> "" Then ' Logging del envío del ItemLista
                        Try
                            Dim writer As StreamWriter
                            Dim serializer As XmlSerializer
                            ' Create the serializer and Write to disk 
                            serializer = New XmlSerializer(GetType(raAFIP.MercaderiaOrdenCantidadType()))
                            writer = New StreamWriter(ArchivoXMLEnviado)
                            serializer.Serialize(writer, xraRealRegistrarRecepcionMercaderia)
                            writer.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If
                    ' The production goods list xraRealRegistrarRecepcionMercaderia must be filled
                    ' beforehand. The reply is kept in xraRealRespuestaRegistrar.
                    oResp = oServicio.confirmarRecepcionMercaderia(oAuth, cCodRemito, xraRealRegistrarRecepcionMercaderia, xraRealregistrarEstado, cCategoriaReceptor)
                    xraRealRespuestaRegistrar = oResp
                    If oResp Is Nothing Then
                        rc = False
                    Else
                        rc = True
                        ' Production errors go to the raReal loaders with tags 0 and 2.
                        If oResp.arrayErrores IsNot Nothing Then
                            raRealCargarErrores(oResp.arrayErrores, 0)
                        End If
                        If oResp.arrayErroresFormato IsNot Nothing Then
                            raRealCargarErrores2(oResp.arrayErroresFormato, 2)
                        End If
                        ' No se cargan los errores del WS
                    End If
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    rc = False
                End Try
                ' As in the test branch, the reply is written even after a failed call.
                If ArchivoXMLRecibido <> "" Then ' Logging del envío de la respuesta AFIP
                    Try
                        Dim writer As StreamWriter
                        Dim serializer As XmlSerializer
                        ' Create the serializer and Write to disk 
                        serializer = New XmlSerializer(GetType(raAFIP.ConfirmarRecepcionMercaderiaReturnType))
                        writer = New StreamWriter(ArchivoXMLRecibido)
                        serializer.Serialize(writer, oResp)
                        writer.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If

        End If

        ' Has the same meaning as in rhRegistrarRecepcion: True means a reply was received, not
        ' that the service accepted the reception.
        Return rc
    End Function
#End Region
End Class
