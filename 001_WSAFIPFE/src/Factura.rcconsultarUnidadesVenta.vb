' Queries a remote web service for code and description catalogs (packaging types and sales units)
' and records the outcome on the shared Factura state. Each query function follows the same
' sequence. It clears the last error and the stored responses, checks that strCuit converts to a
' Long, and builds an auth request from cuit, rctoken and rcSign. It then calls the test or
' production endpoint chosen by Modo, stores the response in a test or "Real" field, and loads any
' reported errors. Failures come back as False plus an error code (55 for number conversion, 66
' for the service call), and a non-empty ArchivoXMLRecibido also gets the response serialized to
' it.
Imports System.Xml
Imports System.Xml.Serialization
Imports System.IO
Imports System.Security.Cryptography

Partial Public Class Factura

    ''' <summary>
    ''' Packaging-type query through the rhAFIP and rhAFIPTest RemHarinaService proxies. It returns
    ''' True only when the auth request is built, the call returns a non-Nothing response and no
    ''' exception is raised. Error details are left in the shared error fields rather than thrown.
    ''' </summary>
    Friend Function rhconsultarTiposEmbalaje() As Boolean

        ' The error fields are reset first, so a caller reading them after a True result never
        ' sees a message left over from an earlier call.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0

        ' The function-name variable doubles as a success flag. Later steps set it to False, and
        ' the check before the service call reads it to decide whether to continue.
        rhconsultarTiposEmbalaje = True

        ' ircErrorItemCantidad is zeroed on every call, before any of the error-loading helpers
        ' below can run.
        ircErrorItemCantidad = 0

        ' Both the test and the production response fields are cleared, so after the call only the
        ' field matching Modo can hold a value.
        xrhrespuestaconsultarTiposEmbalaje = Nothing
        xrhRealrespuestaconsultarTiposEmbalaje = Nothing

        Dim lcuit As Long
        Dim iCantidadMaxElementosItems As Integer = 0

        ' An empty strCuit is rewritten to "0" in the shared field itself. It therefore passes the
        ' conversion below and stays "0" after this call returns.
        If strCuit = "" Then strCuit = "0"
        ' This only checks that strCuit converts to a Long. For example, "abc" makes CLng throw,
        ' which gives error 55 and an immediate False before any network work. The auth request
        ' below takes its number from cuit, not from this value.
        Try
            lcuit = CLng(strCuit)
        Catch ex As Exception
            iUltimoNumeroError = 55
            strUltimoMensajeError = ex.Message
            Return False
        End Try

        ' Modo selects the proxy namespace, the endpoint URL, the response field and the error
        ' loader. Every value other than Test takes the production branch.
        If Modo = Factura.modoFiscal.Test Then

            Dim lxAuth As New rhAFIPTest.AuthRequestType

            ' If CLng cannot convert cuit, this also yields error 55. The flag turns False, so the
            ' service call and the XML dump are both skipped.
            Try

                lxAuth.cuitRepresentada = CLng(cuit)
                lxAuth.token = rctoken
                lxAuth.sign = rcSign

            Catch ex As Exception

                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                rhconsultarTiposEmbalaje = False

            End Try

            If rhconsultarTiposEmbalaje = True Then

                Dim lrta As rhAFIPTest.ConsultarCodigoDescripcionReturnType = Nothing

                Try

                    Dim lxServicio As New rhAFIPTest.RemHarinaService
                    ' The test branch always targets rcDireccionServicioTestURL, so that URL must
                    ' be set before calling in Test mode.
                    lxServicio.Url = rcDireccionServicioTestURL
                    ' A proxy is assigned only when ProxyUserName is non-empty. Otherwise the
                    ' service object keeps its default proxy setting.
                    If ProxyUserName = "" Then
                    Else
                        lxServicio.Proxy = proxydatos()
                    End If

                    lrta = lxServicio.consultarTiposEmbalaje(lxAuth)
                    ' The response is stored before the Nothing check, so the field holds whatever
                    ' the service returned, Nothing included.
                    xrhrespuestaconsultarTiposEmbalaje = lrta

                    ' Exit Try leaves the block with False and skips error loading, but execution
                    ' still reaches the XML dump below.
                    If lrta Is Nothing Then
                        rhconsultarTiposEmbalaje = False
                        Exit Try
                    End If

                    rhconsultarTiposEmbalaje = True


                    ' Format errors reported by the service are loaded without changing the True
                    ' result. A caller must check the loaded errors as well as the return value.
                    If (Not lrta.arrayErroresFormato Is Nothing) Then rhCargarErrores2(lrta.arrayErroresFormato, 0)

                Catch ex As Exception

                    ' Any exception from creating the proxy, making the call or loading errors
                    ' ends up here as error 66, carrying the exception text.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    rhconsultarTiposEmbalaje = False

                End Try

                ' The dump runs whenever the auth request was built, even when the call failed or
                ' returned Nothing. A write failure only sets strArchivoXMLError and never changes
                ' the Boolean result.
                If ArchivoXMLRecibido <> "" Then

                    Try

                        ' The serializer type must match the namespace of lrta: rhAFIPTest here,
                        ' and rhAFIP in the production branch.
                        Dim x As New System.Xml.Serialization.XmlSerializer(GetType(rhAFIPTest.ConsultarCodigoDescripcionReturnType))
                        ' Creating a StreamWriter on a path replaces any existing file, so each
                        ' call leaves only its own latest response in ArchivoXMLRecibido.
                        Dim xw As New StreamWriter(ArchivoXMLRecibido)
                        x.Serialize(xw, lrta)
                        xw.Close()

                    Catch ex As Exception

                        strArchivoXMLError = ex.Message

                    End Try

                End If

            End If

        Else

            ' The production branch mirrors the test one but uses rhAFIP types,
            ' rcDireccionServicioURL, the xrhReal response field and rhRealCargarErrores2.
            Dim lxAuth As New rhAFIP.AuthRequestType

            Try

                lxAuth.cuitRepresentada = CLng(cuit)
                lxAuth.token = rctoken
                lxAuth.sign = rcSign

            Catch ex As Exception

                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                rhconsultarTiposEmbalaje = False

            End Try

            ' The same flag check as in the test branch: a failed auth build skips both the call
            ' and the file dump.
            If rhconsultarTiposEmbalaje = True Then

                Dim lrta As rhAFIP.ConsultarCodigoDescripcionReturnType = Nothing

                Try

                    Dim lxServicio As New rhAFIP.RemHarinaService
                    lxServicio.Url = rcDireccionServicioURL
                    If ProxyUserName = "" Then
                    Else
                        lxServicio.Proxy = proxydatos()
                    End If

                    lrta = lxServicio.consultarTiposEmbalaje(lxAuth)
                    ' Production responses go to xrhRealrespuestaconsultarTiposEmbalaje, keeping
                    ' test and production results in separate fields.
                    xrhRealrespuestaconsultarTiposEmbalaje = lrta

                    If lrta Is Nothing Then
                        rhconsultarTiposEmbalaje = False
                        Exit Try
                    End If

                    rhconsultarTiposEmbalaje = True

                    ' Production format errors go through rhRealCargarErrores2, the counterpart of
                    ' rhCargarErrores2 used in Test mode.
                    If (Not lrta.arrayErroresFormato Is Nothing) Then rhRealCargarErrores2(lrta.arrayErroresFormato, 0)

                Catch ex As Exception

                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    rhconsultarTiposEmbalaje = False

                End Try

                ' The production dump uses rhAFIP types, so the saved XML matches the production
                ' response shape.
                If ArchivoXMLRecibido <> "" Then

                    Try

                        Dim x As New System.Xml.Serialization.XmlSerializer(GetType(rhAFIP.ConsultarCodigoDescripcionReturnType))
                        Dim xw As New StreamWriter(ArchivoXMLRecibido)
                        x.Serialize(xw, lrta)
                        xw.Close()

                    Catch ex As Exception

                        strArchivoXMLError = ex.Message

                    End Try

                End If

            End If

        End If

    End Function
    ''' <summary>
    ''' Works like rhconsultarTiposEmbalaje, but goes through the raAFIP and raAFIPTest
    ''' RemAzucarService proxies, the ra error loaders and the xra response fields.
    ''' </summary>
    Friend Function raconsultarTiposEmbalaje() As Boolean

        strUltimoMensajeError = ""
        iUltimoNumeroError = 0

        raconsultarTiposEmbalaje = True

        ircErrorItemCantidad = 0

        ' Only the xra fields are cleared here; the xrh fields from the other service are left as
        ' they were.
        xrarespuestaconsultarTiposEmbalaje = Nothing
        xraRealrespuestaconsultarTiposEmbalaje = Nothing

        Dim lcuit As Long
        Dim iCantidadMaxElementosItems As Integer = 0

        ' This has the same side effect as in the rh variant: an empty strCuit is stored back as
        ' "0".
        If strCuit = "" Then strCuit = "0"
        Try
            lcuit = CLng(strCuit)
        Catch ex As Exception
            iUltimoNumeroError = 55
            strUltimoMensajeError = ex.Message
            Return False
        End Try

        ' Test mode uses raAFIPTest types and rcDireccionServicioTestURL. The same URL fields
        ' serve both the rh and ra services, so they must point at the service matching the
        ' version being called.
        If Modo = Factura.modoFiscal.Test Then

            Dim lxAuth As New raAFIPTest.AuthRequestType

            Try

                ' The auth fields come from the same shared cuit, rctoken and rcSign as the rh
                ' variant, so one authentication setup serves both services.
                lxAuth.cuitRepresentada = CLng(cuit)
                lxAuth.token = rctoken
                lxAuth.sign = rcSign

            Catch ex As Exception

                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                raconsultarTiposEmbalaje = False

            End Try

            If raconsultarTiposEmbalaje = True Then

                Dim lrta As raAFIPTest.ConsultarCodigoDescripcionReturnType = Nothing

                Try

                    Dim lxServicio As New raAFIPTest.RemAzucarService
                    lxServicio.Url = rcDireccionServicioTestURL
                    If ProxyUserName = "" Then
                    Else
                        lxServicio.Proxy = proxydatos()
                    End If

                    ' The operation has the same name as on RemHarinaService, but the response
                    ' type comes from the ra namespace.
                    lrta = lxServicio.consultarTiposEmbalaje(lxAuth)
                    xrarespuestaconsultarTiposEmbalaje = lrta

                    If lrta Is Nothing Then
                        raconsultarTiposEmbalaje = False
                        Exit Try
                    End If

                    raconsultarTiposEmbalaje = True

                    ' Only format errors are loaded for this query; a non-Nothing response still
                    ' counts as success.
                    If (Not lrta.arrayErroresFormato Is Nothing) Then raCargarErrores2(lrta.arrayErroresFormato, 0)

                Catch ex As Exception

                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    raconsultarTiposEmbalaje = False

                End Try

                ' As above, the file is written even if the call failed, and only
                ' strArchivoXMLError records a write problem.
                If ArchivoXMLRecibido <> "" Then

                    Try

                        Dim x As New System.Xml.Serialization.XmlSerializer(GetType(raAFIPTest.ConsultarCodigoDescripcionReturnType))
                        Dim xw As New StreamWriter(ArchivoXMLRecibido)
                        x.Serialize(xw, lrta)
                        xw.Close()

                    Catch ex As Exception

                        strArchivoXMLError = ex.Message

                    End Try

                End If

            End If

        Else

            ' The production path for the ra service uses raAFIP types, rcDireccionServicioURL and
            ' raRealCargarErrores2.
            Dim lxAuth As New raAFIP.AuthRequestType

            Try

                lxAuth.cuitRepresentada = CLng(cuit)
                lxAuth.token = rctoken
                lxAuth.sign = rcSign

            Catch ex As Exception

                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                raconsultarTiposEmbalaje = False

            End Try

            If raconsultarTiposEmbalaje = True Then

                Dim lrta As raAFIP.ConsultarCodigoDescripcionReturnType = Nothing

                Try

                    Dim lxServicio As New raAFIP.RemAzucarService
                    lxServicio.Url = rcDireccionServicioURL
                    If ProxyUserName = "" Then
                    Else
                        lxServicio.Proxy = proxydatos()
                    End If

                    lrta = lxServicio.consultarTiposEmbalaje(lxAuth)
                    ' Stored in xraRealrespuestaconsultarTiposEmbalaje before the Nothing check,
                    ' as in every branch here.
                    xraRealrespuestaconsultarTiposEmbalaje = lrta

                    If lrta Is Nothing Then
                        raconsultarTiposEmbalaje = False
                        Exit Try
                    End If

                    raconsultarTiposEmbalaje = True

                    If (Not lrta.arrayErroresFormato Is Nothing) Then raRealCargarErrores2(lrta.arrayErroresFormato, 0)

                Catch ex As Exception

                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    raconsultarTiposEmbalaje = False

                End Try

                ' The serializer uses raAFIP types to match the production response type.
                If ArchivoXMLRecibido <> "" Then

                    Try

                        Dim x As New System.Xml.Serialization.XmlSerializer(GetType(raAFIP.ConsultarCodigoDescripcionReturnType))
                        Dim xw As New StreamWriter(ArchivoXMLRecibido)
                        x.Serialize(xw, lrta)
                        xw.Close()

                    Catch ex As Exception

                        strArchivoXMLError = ex.Message

                    End Try

                End If

            End If

        End If

    End Function
    ''' <summary>
    ''' Dispatches on rcVersion: 1 uses the rh service and 2 uses the ra service. For 0 only a
    ''' message is set, and the function ends without a Return, so it yields False, the default
    ''' Boolean. iUltimoNumeroError keeps whatever value it had before. Any other version also
    ''' returns False and leaves the error fields untouched.
    ''' </summary>
    Public Function rcconsultarUnidadesVenta() As Boolean

        Select Case rcVersion
            Case 0
                strUltimoMensajeError = "método no soportado para el remito cárnico"
            Case 1
                Return rhconsultarUnidadesVenta()
            Case 2
                Return raconsultarUnidadesVenta()
        End Select

    End Function
    ''' <summary>
    ''' The sales-unit query on RemHarinaService follows the same flow as the packaging query, with
    ''' results in the xrh UnidadesVenta fields.
    ''' </summary>
    Friend Function rhconsultarUnidadesVenta() As Boolean

        strUltimoMensajeError = ""
        iUltimoNumeroError = 0

        rhconsultarUnidadesVenta = True

        ircErrorItemCantidad = 0

        xrhrespuestaconsultarUnidadesVenta = Nothing
        xrhRealrespuestaconsultarUnidadesVenta = Nothing

        Dim lcuit As Long
        Dim iCantidadMaxElementosItems As Integer = 0

        ' An empty CUIT becomes "0" here too, which passes validation rather than failing it.
        If strCuit = "" Then strCuit = "0"
        Try
            lcuit = CLng(strCuit)
        Catch ex As Exception
            iUltimoNumeroError = 55
            strUltimoMensajeError = ex.Message
            Return False
        End Try

        If Modo = Factura.modoFiscal.Test Then

            Dim lxAuth As New rhAFIPTest.AuthRequestType

            Try

                lxAuth.cuitRepresentada = CLng(cuit)
                lxAuth.token = rctoken
                lxAuth.sign = rcSign

            Catch ex As Exception

                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                rhconsultarUnidadesVenta = False

            End Try

            ' The service is reached only while the flag is still True after the auth fields are
            ' filled.
            If rhconsultarUnidadesVenta = True Then

                Dim lrta As rhAFIPTest.ConsultarCodigoDescripcionReturnType = Nothing

                Try

                    Dim lxServicio As New rhAFIPTest.RemHarinaService
                    lxServicio.Url = rcDireccionServicioTestURL
                    If ProxyUserName = "" Then
                    Else
                        lxServicio.Proxy = proxydatos()
                    End If

                    ' This calls the service's consultarUnidadesVenta operation with the shared
                    ' auth request.
                    lrta = lxServicio.consultarUnidadesVenta(lxAuth)
                    xrhrespuestaconsultarUnidadesVenta = lrta

                    If lrta Is Nothing Then
                        rhconsultarUnidadesVenta = False
                        Exit Try
                    End If

                    rhconsultarUnidadesVenta = True

                    ' Only arrayErroresFormato is read for this response; the rh variant does not
                    ' load arrayErrores.
                    If (Not lrta.arrayErroresFormato Is Nothing) Then rhCargarErrores2(lrta.arrayErroresFormato, 0)

                Catch ex As Exception

                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    rhconsultarUnidadesVenta = False

                End Try

                ' The received-response file is shared by every query in this class, so the last
                ' call decides its content.
                If ArchivoXMLRecibido <> "" Then

                    Try

                        Dim x As New System.Xml.Serialization.XmlSerializer(GetType(rhAFIPTest.ConsultarCodigoDescripcionReturnType))
                        Dim xw As New StreamWriter(ArchivoXMLRecibido)
                        x.Serialize(xw, lrta)
                        xw.Close()

                    Catch ex As Exception

                        strArchivoXMLError = ex.Message

                    End Try

                End If

            End If

        Else

            Dim lxAuth As New rhAFIP.AuthRequestType

            Try

                lxAuth.cuitRepresentada = CLng(cuit)
                lxAuth.token = rctoken
                lxAuth.sign = rcSign

            Catch ex As Exception

                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                rhconsultarUnidadesVenta = False

            End Try

            If rhconsultarUnidadesVenta = True Then

                Dim lrta As rhAFIP.ConsultarCodigoDescripcionReturnType = Nothing

                Try

                    Dim lxServicio As New rhAFIP.RemHarinaService
                    lxServicio.Url = rcDireccionServicioURL
                    If ProxyUserName = "" Then
                    Else
                        lxServicio.Proxy = proxydatos()
                    End If

                    lrta = lxServicio.consultarUnidadesVenta(lxAuth)
                    ' Production results are kept apart from the test field filled in the other
                    ' branch.
                    xrhRealrespuestaconsultarUnidadesVenta = lrta

                    If lrta Is Nothing Then
                        rhconsultarUnidadesVenta = False
                        Exit Try
                    End If

                    rhconsultarUnidadesVenta = True

                    ' Production format errors are loaded through rhRealCargarErrores2.
                    If (Not lrta.arrayErroresFormato Is Nothing) Then rhRealCargarErrores2(lrta.arrayErroresFormato, 0)

                Catch ex As Exception

                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    rhconsultarUnidadesVenta = False

                End Try

                ' Serialization uses rhAFIP types to match the production response.
                If ArchivoXMLRecibido <> "" Then

                    Try

                        Dim x As New System.Xml.Serialization.XmlSerializer(GetType(rhAFIP.ConsultarCodigoDescripcionReturnType))
                        Dim xw As New StreamWriter(ArchivoXMLRecibido)
                        x.Serialize(xw, lrta)
                        xw.Close()

                    Catch ex As Exception

                        strArchivoXMLError = ex.Message

                    End Try

                End If

            End If

        End If

    End Function
    ''' <summary>
    ''' The ra sales-unit query calls consultarUnidadesMedida. Unlike the other query functions
    ''' here, it also loads arrayErrores before the format errors.
    ''' </summary>
    Friend Function raconsultarUnidadesVenta() As Boolean

        strUltimoMensajeError = ""
        iUltimoNumeroError = 0

        raconsultarUnidadesVenta = True

        ircErrorItemCantidad = 0

        ' Both ra sales-unit fields are cleared, so a stale test or production response cannot be
        ' mistaken for the current one.
        xrarespuestaconsultarUnidadesVenta = Nothing
        xraRealrespuestaconsultarUnidadesVenta = Nothing

        Dim lcuit As Long
        Dim iCantidadMaxElementosItems As Integer = 0

        ' An empty strCuit is again stored back as "0" before the Long check.
        If strCuit = "" Then strCuit = "0"
        Try
            lcuit = CLng(strCuit)
        Catch ex As Exception
            iUltimoNumeroError = 55
            strUltimoMensajeError = ex.Message
            Return False
        End Try

        If Modo = Factura.modoFiscal.Test Then

            ' In Test mode the auth request comes from the raAFIPTest namespace, which is the only
            ' type the test proxy accepts.
            Dim lxAuth As New raAFIPTest.AuthRequestType

            Try

                lxAuth.cuitRepresentada = CLng(cuit)
                lxAuth.token = rctoken
                lxAuth.sign = rcSign

            Catch ex As Exception

                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                raconsultarUnidadesVenta = False

            End Try

            If raconsultarUnidadesVenta = True Then

                Dim lrta As raAFIPTest.ConsultarCodigoDescripcionReturnType = Nothing

                Try

                    Dim lxServicio As New raAFIPTest.RemAzucarService
                    lxServicio.Url = rcDireccionServicioTestURL
                    If ProxyUserName = "" Then
                    Else
                        lxServicio.Proxy = proxydatos()
                    End If

                    ' The ra service is asked for consultarUnidadesMedida. The response is still
                    ' stored under the UnidadesVenta field names, so rcconsultarUnidadesVenta
                    ' callers find version 1 and version 2 results in parallel fields.
                    lrta = lxServicio.consultarUnidadesMedida(lxAuth)
                    xrarespuestaconsultarUnidadesVenta = lrta

                    If lrta Is Nothing Then
                        raconsultarUnidadesVenta = False
                        Exit Try
                    End If

                    raconsultarUnidadesVenta = True

                    ' General errors are loaded first, then format errors. Having either one does
                    ' not change the True result.
                    If (Not lrta.arrayErrores Is Nothing) Then raCargarErrores(lrta.arrayErrores, 0)
                    If (Not lrta.arrayErroresFormato Is Nothing) Then raCargarErrores2(lrta.arrayErroresFormato, 0)

                Catch ex As Exception

                    ' A failure here is reported as 66, the same code as a failed call in the
                    ' other queries.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    raconsultarUnidadesVenta = False

                End Try

                ' This dump also runs after a failed call, so the file may not reflect a
                ' successful response.
                If ArchivoXMLRecibido <> "" Then

                    Try

                        Dim x As New System.Xml.Serialization.XmlSerializer(GetType(raAFIPTest.ConsultarCodigoDescripcionReturnType))
                        Dim xw As New StreamWriter(ArchivoXMLRecibido)
                        x.Serialize(xw, lrta)
                        xw.Close()

                    Catch ex As Exception

                        strArchivoXMLError = ex.Message

                    End Try

                End If

            End If

        Else

            ' In production the auth request is built from raAFIP types, and a conversion failure
            ' on cuit again gives error 55.
            Dim lxAuth As New raAFIP.AuthRequestType

            Try

                lxAuth.cuitRepresentada = CLng(cuit)
                lxAuth.token = rctoken
                lxAuth.sign = rcSign

            Catch ex As Exception

                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                raconsultarUnidadesVenta = False

            End Try

            If raconsultarUnidadesVenta = True Then

                Dim lrta As raAFIP.ConsultarCodigoDescripcionReturnType = Nothing

                Try

                    Dim lxServicio As New raAFIP.RemAzucarService
                    lxServicio.Url = rcDireccionServicioURL
                    If ProxyUserName = "" Then
                    Else
                        lxServicio.Proxy = proxydatos()
                    End If

                    ' The production path calls the same consultarUnidadesMedida operation against
                    ' rcDireccionServicioURL.
                    lrta = lxServicio.consultarUnidadesMedida(lxAuth)
                    xraRealrespuestaconsultarUnidadesVenta = lrta

                    If lrta Is Nothing Then
                        raconsultarUnidadesVenta = False
                        Exit Try
                    End If

                    raconsultarUnidadesVenta = True

                    ' Production responses load general and format errors through the raReal
                    ' loaders, in the same order as in Test mode.
                    If (Not lrta.arrayErrores Is Nothing) Then raRealCargarErrores(lrta.arrayErrores, 0)
                    If (Not lrta.arrayErroresFormato Is Nothing) Then raRealCargarErrores2(lrta.arrayErroresFormato, 0)

                Catch ex As Exception

                    ' Any exception in the production call path becomes error 66 and a False
                    ' result.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    raconsultarUnidadesVenta = False

                End Try

                ' The production dump uses raAFIP types, and a write error only sets
                ' strArchivoXMLError.
                If ArchivoXMLRecibido <> "" Then

                    Try

                        Dim x As New System.Xml.Serialization.XmlSerializer(GetType(raAFIP.ConsultarCodigoDescripcionReturnType))
                        Dim xw As New StreamWriter(ArchivoXMLRecibido)
                        x.Serialize(xw, lrta)
                        xw.Close()

                    Catch ex As Exception

                        strArchivoXMLError = ex.Message

                    End Try

                End If

            End If

        End If

    End Function

End Class
