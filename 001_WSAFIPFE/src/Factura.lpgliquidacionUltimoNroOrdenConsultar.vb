' Queries the last order number recorded for an emission point, and cancels a settlement by its
' COE, through the lpgAFIP (production) and lpgAFIPTest (test) web service proxies. Every method
' follows the same path: it clears the shared error fields, builds an auth object from cuit,
' lpgtoken and lpgSign, picks the test or production proxy and URL by Modo, adds proxy settings
' only when ProxyUserName is set, makes one service call and maps the response. Failures never
' propagate as exceptions; they leave a code and message in iUltimoNumeroError and
' strUltimoMensajeError for the caller to read afterwards. lpgVersion sends the public entry
' points to the lsg or cg variants, so the token, sign, Modo and lpgVersion must all be set before
' any of these are called.
Option Strict Off
Option Explicit On
Imports System.IO
Imports System.Xml.Serialization

Partial Public Class Factura
	
    ''' <summary>
    ''' Public entry point for the last order number. With lpgVersion 1 it delegates to
    ''' lsgconsultaultimonroorden, with 2 to cgConsultarUltimoNroOrden, and with any other value it
    ''' calls the liquidacionUltimoNroOrdenConsultar operation itself. It returns 0 both when the
    ''' service reports no number and when the call fails, so callers must check iUltimoNumeroError
    ''' to tell the two apart.
    ''' </summary>
    Public Function lpgliquidacionUltimoNroOrdenConsultar(ByVal strPtoEmision As String) As Integer
        'Parametros Obligatorios: strPtoEmision 

        If lpgVersion = 1 Then
            Return lsgconsultaultimonroorden(strPtoEmision)
        ElseIf lpgVersion = 2 Then
            Return cgConsultarUltimoNroOrden(strPtoEmision)
        End If

        ' Clear the previous error state so that a later nonzero iUltimoNumeroError can only come
        ' from this call.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim bContinuar As Boolean = True
        ' Zero these counters so that error lists from an earlier call are not counted again.
        lpgListaItemCantidad = 0
        lpgErrorItemCantidad = 0
        Dim ultnroord As Integer
        ultnroord = 0
        ' Modo alone chooses between the test proxy types and URL and the production ones; the two
        ' branches are otherwise identical.
        If Modo = modoFiscal.Test Then
            Dim authReq As lpgAFIPTest.LpgAuthType = New lpgAFIPTest.LpgAuthType
            Try
                authReq.cuit = cuit
                authReq.token = lpgtoken
                authReq.sign = lpgSign
            Catch ex As Exception
                ' Code 55 marks a failure while filling in the credentials. bContinuar then skips
                ' the service call, and the function returns 0.
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bContinuar = False
            End Try
            If bContinuar Then
                Dim res As lpgAFIPTest.LpgLiqUltNroOrdenReturnType
                Try
                    Dim ws As New lpgAFIPTest.LpgService
                    ws.Url = lpgDireccionServicioTestURL
                    ' An outbound proxy is attached only when a proxy user name is configured;
                    ' otherwise the default connection is used.
                    If ProxyUserName = "" Then
                    Else
                        ws.Proxy = proxydatos()
                    End If
                    ' The emission point is passed through unchanged, so any validation of its
                    ' format happens on the service side.
                    res = ws.liquidacionUltimoNroOrdenConsultar(authReq, strPtoEmision)
                    ' A null response exits with the function's implicit value, which for an
                    ' Integer is 0, and leaves no error code set.
                    If res Is Nothing Then
                        bContinuar = False
                        Exit Function
                    End If
                    ' The number is used only when the service marks it as present. Otherwise the
                    ' initial 0 is kept, so an absent value and a real order number of 0 both come
                    ' back as 0.
                    If res.nroOrdenSpecified = True Then
                        ultnroord = res.nroOrden
                    End If
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    ' Code 6 marks any failure of the web call itself, such as a network, SOAP or
                    ' deserialization error, and its text goes into strUltimoMensajeError.
                    iUltimoNumeroError = 6
                    bContinuar = False
                End Try
            End If


        Else 'produccion
            ' Production path: same steps as the test branch, but with the lpgAFIP types and
            ' lpgDireccionServicioURL.
            Dim authReq As lpgAFIP.LpgAuthType = New lpgAFIP.LpgAuthType
            Try
                authReq.cuit = cuit
                authReq.token = lpgtoken
                authReq.sign = lpgSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bContinuar = False
            End Try
            If bContinuar Then
                Dim res As lpgAFIP.LpgLiqUltNroOrdenReturnType
                Try
                    Dim ws As New lpgAFIP.LpgService
                    ws.Url = lpgDireccionServicioURL
                    If ProxyUserName = "" Then
                    Else
                        ws.Proxy = proxydatos()
                    End If
                    res = ws.liquidacionUltimoNroOrdenConsultar(authReq, strPtoEmision)
                    If res Is Nothing Then
                        bContinuar = False
                        Exit Function
                    End If
                    If res.nroOrdenSpecified = True Then
                        ultnroord = res.nroOrden
                    End If
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 6
                    bContinuar = False
                End Try
            End If

        End If
        ' 0 here means no number, a null response or a failure; iUltimoNumeroError separates the
        ' failure cases (55 or 6) from the others (0).
        Return ultnroord

    End Function
    ''' <summary>
    ''' Version 2 variant. It has the same flow and error codes as the generic path but calls the
    ''' cgConsultarUltimoNroOrden operation, and it reuses the LpgLiqUltNroOrdenReturnType response
    ''' type.
    ''' </summary>
    Public Function cgConsultarUltimoNroOrden(ByVal strPtoEmision As String) As Integer
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim bContinuar As Boolean = True
        lpgListaItemCantidad = 0
        lpgErrorItemCantidad = 0
        Dim ultnroord As Integer
        ultnroord = 0
        If Modo = modoFiscal.Test Then
            Dim authReq As lpgAFIPTest.LpgAuthType = New lpgAFIPTest.LpgAuthType
            Try
                authReq.cuit = cuit
                authReq.token = lpgtoken
                authReq.sign = lpgSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bContinuar = False
            End Try
            If bContinuar Then
                Dim res As lpgAFIPTest.LpgLiqUltNroOrdenReturnType
                Try
                    Dim ws As New lpgAFIPTest.LpgService
                    ws.Url = lpgDireccionServicioTestURL
                    If ProxyUserName = "" Then
                    Else
                        ws.Proxy = proxydatos()
                    End If
                    ' Only the remote operation name differs from the generic method; the response
                    ' is read through the same nroOrdenSpecified and nroOrden fields.
                    res = ws.cgConsultarUltimoNroOrden(authReq, strPtoEmision)
                    ' Exit Function returns 0 without setting an error code, just as in the
                    ' generic method.
                    If res Is Nothing Then
                        bContinuar = False
                        Exit Function
                    End If
                    If res.nroOrdenSpecified = True Then
                        ultnroord = res.nroOrden
                    End If
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 6
                    bContinuar = False
                End Try
            End If


        Else 'produccion
            ' Production branch of the cg variant. Unlike the lsg variant, it has no license
            ' check.
            Dim authReq As lpgAFIP.LpgAuthType = New lpgAFIP.LpgAuthType
            Try
                authReq.cuit = cuit
                authReq.token = lpgtoken
                authReq.sign = lpgSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bContinuar = False
            End Try
            If bContinuar Then
                Dim res As lpgAFIP.LpgLiqUltNroOrdenReturnType
                Try
                    Dim ws As New lpgAFIP.LpgService
                    ws.Url = lpgDireccionServicioURL
                    If ProxyUserName = "" Then
                    Else
                        ws.Proxy = proxydatos()
                    End If
                    res = ws.cgConsultarUltimoNroOrden(authReq, strPtoEmision)
                    If res Is Nothing Then
                        bContinuar = False
                        Exit Function
                    End If
                    If res.nroOrdenSpecified = True Then
                        ultnroord = res.nroOrden
                    End If
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 6
                    bContinuar = False
                End Try
            End If

        End If
        ' For example, nroOrdenSpecified True with nroOrden 42 returns 42; nroOrdenSpecified False
        ' returns 0 with iUltimoNumeroError still 0.
        Return ultnroord

    End Function
    ''' <summary>
    ''' String form of cgConsultarUltimoNroOrden. Because it starts from "" rather than 0, a caller
    ''' can tell that no number was reported: an absent value gives "", while a reported 0 gives
    ''' "0".
    ''' </summary>
    Public Function cgConsultarUltimoNroOrdenS(ByVal strPtoEmision As String) As String
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim bContinuar As Boolean = True
        lpgListaItemCantidad = 0
        lpgErrorItemCantidad = 0
        Dim ultnroord As String
        ' The empty string is the "no value" result for a null response, an unspecified number or
        ' any failure.
        ultnroord = ""
        If Modo = modoFiscal.Test Then
            Dim authReq As lpgAFIPTest.LpgAuthType = New lpgAFIPTest.LpgAuthType
            Try
                authReq.cuit = cuit
                authReq.token = lpgtoken
                authReq.sign = lpgSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bContinuar = False
            End Try
            If bContinuar Then
                Dim res As lpgAFIPTest.LpgLiqUltNroOrdenReturnType
                Try
                    Dim ws As New lpgAFIPTest.LpgService
                    ws.Url = lpgDireccionServicioTestURL
                    If ProxyUserName = "" Then
                    Else
                        ws.Proxy = proxydatos()
                    End If
                    res = ws.cgConsultarUltimoNroOrden(authReq, strPtoEmision)
                    ' Returns "" explicitly, since this String function has nothing else to
                    ' return; no error code is set.
                    If res Is Nothing Then
                        bContinuar = False
                        Return ultnroord
                    End If
                    If res.nroOrdenSpecified = True Then
                        ' ToString on the Integer uses the current culture, which for an integer
                        ' without format gives plain digits, e.g. 42 becomes "42".
                        ultnroord = res.nroOrden.ToString
                    End If
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 6
                    bContinuar = False
                End Try
            End If


        Else 'produccion
            ' Production branch of the string variant, with no license check, mirroring
            ' cgConsultarUltimoNroOrden.
            Dim authReq As lpgAFIP.LpgAuthType = New lpgAFIP.LpgAuthType
            Try
                authReq.cuit = cuit
                authReq.token = lpgtoken
                authReq.sign = lpgSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bContinuar = False
            End Try
            If bContinuar Then
                Dim res As lpgAFIP.LpgLiqUltNroOrdenReturnType
                Try
                    Dim ws As New lpgAFIP.LpgService
                    ws.Url = lpgDireccionServicioURL
                    If ProxyUserName = "" Then
                    Else
                        ws.Proxy = proxydatos()
                    End If
                    res = ws.cgConsultarUltimoNroOrden(authReq, strPtoEmision)
                    If res Is Nothing Then
                        bContinuar = False
                        Return ultnroord
                    End If
                    If res.nroOrdenSpecified = True Then
                        ultnroord = res.nroOrden.ToString
                    End If
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 6
                    bContinuar = False
                End Try
            End If

        End If
        ' "" means no number, a null response or a failure; as with the Integer form, only
        ' iUltimoNumeroError tells a failure apart.
        Return ultnroord

    End Function
    ''' <summary>
    ''' Version 1 variant, reached through lpgliquidacionUltimoNroOrdenConsultar. It calls
    ''' lsgConsultarUltimoNroOrden, and in production it runs only when lsgLicenciaValida is True.
    ''' </summary>
    Friend Function lsgconsultaultimonroorden(ByVal strPtoEmision As String) As Integer
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim bContinuar As Boolean = True
        lpgListaItemCantidad = 0
        lpgErrorItemCantidad = 0
        Dim ultnroord As Integer
        ultnroord = 0
        If Modo = modoFiscal.Test Then
            Dim authReq As lpgAFIPTest.LpgAuthType = New lpgAFIPTest.LpgAuthType
            Try
                authReq.cuit = cuit
                authReq.token = lpgtoken
                authReq.sign = lpgSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bContinuar = False
            End Try
            If bContinuar Then
                Dim res As lpgAFIPTest.LpgLiqUltNroOrdenReturnType
                Try
                    Dim ws As New lpgAFIPTest.LpgService
                    ws.Url = lpgDireccionServicioTestURL
                    If ProxyUserName = "" Then
                    Else
                        ws.Proxy = proxydatos()
                    End If
                    ' Same response type as the other variants; only the operation name differs.
                    res = ws.lsgConsultarUltimoNroOrden(authReq, strPtoEmision)
                    If res Is Nothing Then
                        bContinuar = False
                        Exit Function
                    End If
                    If res.nroOrdenSpecified = True Then
                        ultnroord = res.nroOrden
                    End If
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 6
                    bContinuar = False
                End Try
            End If


        Else 'produccion
            ' When the license flag is False, nothing is called and no error is set, so the method
            ' returns 0 with iUltimoNumeroError 0. The test branch above has no such check.
            If lsgLicenciaValida = True Then
                Dim authReq As lpgAFIP.LpgAuthType = New lpgAFIP.LpgAuthType
                Try
                    authReq.cuit = cuit
                    authReq.token = lpgtoken
                    authReq.sign = lpgSign
                Catch ex As Exception
                    iUltimoNumeroError = 55
                    strUltimoMensajeError = ex.Message
                    bContinuar = False
                End Try
                If bContinuar Then
                    Dim res As lpgAFIP.LpgLiqUltNroOrdenReturnType
                    Try
                        Dim ws As New lpgAFIP.LpgService
                        ws.Url = lpgDireccionServicioURL
                        If ProxyUserName = "" Then
                        Else
                            ws.Proxy = proxydatos()
                        End If
                        ' Production call, reached only after the license check and a successful
                        ' credential fill.
                        res = ws.lsgConsultarUltimoNroOrden(authReq, strPtoEmision)
                        If res Is Nothing Then
                            bContinuar = False
                            Exit Function
                        End If
                        If res.nroOrdenSpecified = True Then
                            ultnroord = res.nroOrden
                        End If
                    Catch ex As Exception
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 6
                        bContinuar = False
                    End Try
                End If
            End If

        End If
        ' 0 here can also mean the production license check was not passed.
        Return ultnroord

    End Function
    ''' <summary>
    ''' String form of lsgconsultaultimonroorden, with the same license gate in production. It
    ''' returns "" for no value, a null response, a failure, or an unlicensed production call.
    ''' </summary>
    Friend Function lsgconsultaultimonroordenS(ByVal strPtoEmision As String) As String
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim bContinuar As Boolean = True
        lpgListaItemCantidad = 0
        lpgErrorItemCantidad = 0
        Dim ultnroord As String
        ' Starting from "" lets an unlicensed or failed call come back empty instead of "0".
        ultnroord = ""
        If Modo = modoFiscal.Test Then
            Dim authReq As lpgAFIPTest.LpgAuthType = New lpgAFIPTest.LpgAuthType
            Try
                authReq.cuit = cuit
                authReq.token = lpgtoken
                authReq.sign = lpgSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bContinuar = False
            End Try
            If bContinuar Then
                Dim res As lpgAFIPTest.LpgLiqUltNroOrdenReturnType
                Try
                    Dim ws As New lpgAFIPTest.LpgService
                    ws.Url = lpgDireccionServicioTestURL
                    If ProxyUserName = "" Then
                    Else
                        ws.Proxy = proxydatos()
                    End If
                    res = ws.lsgConsultarUltimoNroOrden(authReq, strPtoEmision)
                    If res Is Nothing Then
                        bContinuar = False
                        Return ultnroord
                    End If
                    If res.nroOrdenSpecified = True Then
                        ultnroord = res.nroOrden.ToString
                    End If
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 6
                    bContinuar = False
                End Try
            End If


        Else 'produccion
            ' When the flag is False, the method skips straight to the return and yields "" with
            ' no error recorded.
            If lsgLicenciaValida = True Then
                Dim authReq As lpgAFIP.LpgAuthType = New lpgAFIP.LpgAuthType
                Try
                    authReq.cuit = cuit
                    authReq.token = lpgtoken
                    authReq.sign = lpgSign
                Catch ex As Exception
                    iUltimoNumeroError = 55
                    strUltimoMensajeError = ex.Message
                    bContinuar = False
                End Try
                If bContinuar Then
                    Dim res As lpgAFIP.LpgLiqUltNroOrdenReturnType
                    Try
                        Dim ws As New lpgAFIP.LpgService
                        ws.Url = lpgDireccionServicioURL
                        If ProxyUserName = "" Then
                        Else
                            ws.Proxy = proxydatos()
                        End If
                        res = ws.lsgConsultarUltimoNroOrden(authReq, strPtoEmision)
                        If res Is Nothing Then
                            bContinuar = False
                            Return ultnroord
                        End If
                        If res.nroOrdenSpecified = True Then
                            ultnroord = res.nroOrden.ToString
                        End If
                    Catch ex As Exception
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 6
                        bContinuar = False
                    End Try
                End If
            End If

        End If
        ' Callers should check iUltimoNumeroError before reading "" as "no number reported".
        Return ultnroord

    End Function
    ''' <summary>
    ''' Cancels a settlement identified by its COE and returns the service's resultado text, or ""
    ''' on a null response or failure. Error and format-error lists in the response are loaded
    ''' through lpgCargarErrores (test) or lpgCargarErroresReal (production), and the raw response
    ''' can be saved as XML when ArchivoXMLRecibido is set.
    ''' </summary>
    Public Function lpgliquidacionAnular(ByVal strCOE As String) As String
        ' Only version 1 is redirected, to lsgAnular; version 2 and any other value use the
        ' liquidacionAnular operation below.
        If lpgVersion = 1 Then
            Return lsgAnular(strCOE)
        End If

        ' The COE is stored in shared state before any call, so lpgcoeAjustado holds it even if
        ' the cancellation later fails.
        lpgcoeAjustado = strCOE

        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim bContinuar As Boolean = True
        lpgListaItemCantidad = 0
        lpgErrorItemCantidad = 0
        Dim resultadoAnulacion As String = ""
        ' The test and production branches differ only in the proxy types, the URL and which error
        ' loader they use.
        If Modo = modoFiscal.Test Then
            Dim authReq As lpgAFIPTest.LpgAuthType = New lpgAFIPTest.LpgAuthType
            Try
                authReq.cuit = cuit
                authReq.token = lpgtoken
                authReq.sign = lpgSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bContinuar = False
            End Try
            If bContinuar Then
                Dim res As lpgAFIPTest.LpgAnulacionReturnType
                Try
                    Dim ws As New lpgAFIPTest.LpgService
                    ws.Url = lpgDireccionServicioTestURL
                    If ProxyUserName = "" Then
                    Else
                        ws.Proxy = proxydatos()
                    End If
                    ' The COE is sent as given; a cancellation that the service rejects still
                    ' returns a response, and that response carries errores rather than raising an
                    ' exception.
                    res = ws.liquidacionAnular(authReq, strCOE)
                    If res Is Nothing Then
                        bContinuar = False
                        Return resultadoAnulacion
                    End If
                    ' resultado is captured before the errors are loaded, so the caller gets the
                    ' service's verdict together with any listed errors.
                    resultadoAnulacion = res.resultado
                    ' Business errors are loaded first and format errors second, both passed 0 as
                    ' the second argument, so they reach the shared error list in that order.
                    If res.errores Is Nothing = False Then
                        lpgCargarErrores(res.errores, 0)
                    End If
                    If res.erroresFormato Is Nothing = False Then
                        lpgCargarErrores(res.erroresFormato, 0)
                    End If
                    ' Saving the response to a file is optional and happens only when a target
                    ' path is configured.
                    If ArchivoXMLRecibido <> "" Then
                        Try
                            Dim serializer As XmlSerializer = New XmlSerializer(GetType(lpgAFIPTest.LpgAnulacionReturnType))
                            ' StreamWriter creates or overwrites the file at that path, so each
                            ' cancellation replaces the previously saved response.
                            Dim writer As New StreamWriter(ArchivoXMLRecibido)
                            serializer.Serialize(writer, res)
                            writer.Close()
                        Catch ex As Exception
                            ' A failure while writing the file goes only to strArchivoXMLError, so
                            ' it neither changes the returned resultado nor sets
                            ' iUltimoNumeroError.
                            strArchivoXMLError = ex.Message
                        End Try
                    End If
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 6
                    bContinuar = False
                End Try
            End If


        Else 'produccion
            ' Production cancellation path, using the lpgAFIP types and lpgDireccionServicioURL.
            Dim authReq As lpgAFIP.LpgAuthType = New lpgAFIP.LpgAuthType
            Try
                authReq.cuit = cuit
                authReq.token = lpgtoken
                authReq.sign = lpgSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bContinuar = False
            End Try
            If bContinuar Then
                Dim res As lpgAFIP.LpgAnulacionReturnType
                Try
                    Dim ws As New lpgAFIP.LpgService
                    ws.Url = lpgDireccionServicioURL
                    If ProxyUserName = "" Then
                    Else
                        ws.Proxy = proxydatos()
                    End If
                    ' Same operation as in test mode, now sent to the production endpoint.
                    res = ws.liquidacionAnular(authReq, strCOE)
                    If res Is Nothing Then
                        bContinuar = False
                        Return resultadoAnulacion
                    End If
                    resultadoAnulacion = res.resultado
                    If res.errores Is Nothing = False Then
                        ' Production errors go through lpgCargarErroresReal, because the lpgAFIP
                        ' error types differ from the test proxy's.
                        lpgCargarErroresReal(res.errores, 0)
                    End If
                    If res.erroresFormato Is Nothing = False Then
                        lpgCargarErroresReal(res.erroresFormato, 0)
                    End If
                    ' Serializes using the production response type, so the XML matches what the
                    ' production proxy deserialized.
                    If ArchivoXMLRecibido <> "" Then
                        Try
                            Dim serializer As XmlSerializer = New XmlSerializer(GetType(lpgAFIP.LpgAnulacionReturnType))
                            Dim writer As New StreamWriter(ArchivoXMLRecibido)
                            serializer.Serialize(writer, res)
                            writer.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 6
                    bContinuar = False
                End Try
            End If

        End If
        ' "" means a null response, a credential failure (code 55) or a call failure (code 6); any
        ' other value is the service's own resultado string.
        Return resultadoAnulacion

    End Function

End Class
