Imports System
Imports System.Data.SqlClient
Imports Google.GData.Client
Imports Google.GData.Spreadsheets
Imports System.IO
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Schema
Imports System.Xml.Serialization
Imports System.Security.Cryptography.Pkcs

'Remito electronico Harineros
Imports WSAFIPFE.rhAFIP
Imports WSAFIPFE.rhAFIPTest
Imports WSAFIPFE.raAFIP
Imports WSAFIPFE.raAFIPTest

Partial Public Class Factura
#Region " Prop Public "

    ' Informacion Last-Error

#End Region

#Region " Remito de Harina "

#Region " consultarReceptoresValidos "

    ''' <summary>
    ''' reservado para uso futuro
    ''' RE harina
    ''' </summary>
    Public Function rhconsultarReceptoresValidos() As Boolean

        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        ' iRetorno starts True and only a failing step sets it False. So the method returns True
        ' only when auth is built, the service call does not throw and the reply is not Nothing.
        Dim iRetorno As Boolean = True
        ' The error item count is zeroed on every call that gets this far, before any reply loader
        ' runs. This keeps a count from an earlier query on this instance from carrying into this
        ' one.
        ircErrorItemCantidad = 0

        ' Both replies are cleared first. After the call only the one for the current Modo can be
        ' non-Nothing, and a call that fails leaves no reply from an earlier call.
        xrhRespuestaConsultarReceptoresValidos = Nothing
        xrhrealRespuestaConsultarReceptoresValidos = Nothing

        ' Tx receives the converted strCuit only so that the conversion runs. Nothing is sent
        ' unless strCuit parses as a Long.
        Dim Tx As Long
        Dim iOk As Integer = 0

        ' This writes the field, not a local, so the "0" stays in place for later calls on the
        ' same instance.
        If strCuit = "" Then
            strCuit = "0"
        End If

        ' A non-numeric strCuit is recorded as error 55. An empty value was turned into "0" just
        ' above, so that case converts to 0.
        Try
            ' A string that is not a number and a number outside the Long range both throw here.
            ' Both end as code 55, with the exception's own text as the message and no request
            ' sent.
            Tx = CLng(strCuit)
        Catch ex As Exception
            iUltimoNumeroError = 55
            strUltimoMensajeError = ex.Message
            Return False
        End Try
        ' Only modoFiscal.Test selects the test proxy types and endpoint. Every other Modo value
        ' falls through to the production branch.
        If Me.Modo = modoFiscal.Test Then

            ' Auth is built separately in each branch because the test and production
            ' AuthRequestType are different types and cannot be shared.
            Dim auth As WSAFIPFE.rhAFIPTest.AuthRequestType
            ' A new auth object is built on every call, so the token and sign sent are whatever
            ' rctoken and rcSign hold at the moment of the call.
            auth = New WSAFIPFE.rhAFIPTest.AuthRequestType()

            With auth
                Try
                    ' The CLng of Me.cuit is the step here that can throw. If building auth fails
                    ' for any reason, the service call is skipped and code 55 is left.
                    .cuitRepresentada = CLng(Me.cuit)
                    .token = Me.rctoken
                    .sign = Me.rcSign
                Catch ex As Exception
                    iUltimoNumeroError = 55
                    strUltimoMensajeError = ex.Message
                    iRetorno = False
                End Try
            End With

            ' When auth could not be built, both the request and the XML save are skipped. The
            ' method then returns False with code 55 and the message from the failed conversion.
            If iRetorno Then
                ' respuesta is declared before the Try so that the XML save after the Try can
                ' still reach it, whether the call returned or threw.
                Dim respuesta As WSAFIPFE.rhAFIPTest.consultarReceptoresValidosReturnType = Nothing
                Try
                    ' The test branch always uses rcDireccionServicioTestURL, and the production
                    ' branch uses rcDireccionServicioURL. Modo alone picks the endpoint.
                    Dim srv As New WSAFIPFE.rhAFIPTest.RemHarinaService
                    ' A new service client is made on each call, and none is kept between queries.
                    ' A change to the URL or proxy settings takes effect on the next call.
                    srv.Url = Me.rcDireccionServicioTestURL

                    ' Proxy is assigned only when a user name is set. With an empty name the
                    ' client keeps its default proxy settings.
                    If Me.ProxyUserName = "" Then
                    Else
                        srv.Proxy = Me.proxydatos()
                    End If

                    ' Whatever xrhReceptores holds at the moment of the call is sent as the
                    ' receptor list. The production branch sends xrhRealReceptores instead.
                    respuesta = srv.consultarReceptoresValidos(auth, Me.xrhReceptores)
                    ' The reply is stored before it is checked. A caller can then read the stored
                    ' reply even when its error lists report problems.
                    Me.xrhRespuestaConsultarReceptoresValidos = respuesta
                    ' A Nothing reply gives False without setting an error code. In that case
                    ' iUltimoNumeroError stays 0 and strUltimoMensajeError stays empty from the
                    ' reset at the top.
                    If respuesta Is Nothing Then
                        iRetorno = False
                    Else
                        iRetorno = True
                        ' A reply that carries errors still counts as success. Both the service
                        ' error list and the format error list are loaded starting at index 0.
                        If Not respuesta.arrayErrores Is Nothing Then
                            Call rhCargarErrores(respuesta.arrayErrores, 0)
                        End If
                        If Not respuesta.arrayErroresFormato Is Nothing Then
                            Call rhCargarErrores2(respuesta.arrayErroresFormato, 0)
                        End If
                    End If

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    ' Any exception inside this Try ends here as code 66, including one raised
                    ' while loading the error lists. The message is kept as the exception gives
                    ' it.
                    iUltimoNumeroError = 66
                    ' This False overrides the True set above when a loader throws after the reply
                    ' arrived. The call then returns False with code 66, while
                    ' xrhRespuestaConsultarReceptoresValidos still holds the reply.
                    iRetorno = False
                End Try
                ' The reply is saved even when the call threw or returned Nothing. The file named
                ' by ArchivoXMLRecibido is overwritten on each call. A failed save is recorded
                ' only in strArchivoXMLError and never changes the return value or the last error.
                If Not ArchivoXMLRecibido = "" Then
                    Try
                        ' The serializer type must match the reply type of this branch. The
                        ' production branch builds its own serializer for the production type.
                        Dim x As New XmlSerializer(GetType(WSAFIPFE.rhAFIPTest.consultarReceptoresValidosReturnType))
                        ' The StreamWriter uses its default UTF-8 encoding. A missing folder, a
                        ' bad path or a locked file throws here, and only strArchivoXMLError
                        ' records it.
                        Dim w As New StreamWriter(Me.ArchivoXMLRecibido)
                        ' respuesta is still Nothing here when the service call failed.
                        x.Serialize(w, respuesta)
                        ' Close flushes the buffered text, so the file is complete only once this
                        ' line has run.
                        w.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If

        Else
            ' This mirrors the test branch with the production types. Errors are loaded through
            ' the Real variants of the loaders.
            Dim auth As WSAFIPFE.rhAFIP.AuthRequestType
            auth = New WSAFIPFE.rhAFIP.AuthRequestType()

            With auth
                Try
                    ' As in the test branch, a Me.cuit that does not convert leaves code 55 and
                    ' stops the request. The production service is never contacted in that case.
                    .cuitRepresentada = CLng(Me.cuit)
                    .token = Me.rctoken
                    .sign = Me.rcSign
                Catch ex As Exception
                    iUltimoNumeroError = 55
                    strUltimoMensajeError = ex.Message
                    iRetorno = False
                End Try
            End With

            If iRetorno Then
                Dim respuesta As WSAFIPFE.rhAFIP.consultarReceptoresValidosReturnType = Nothing
                Try
                    Dim srv As New WSAFIPFE.rhAFIP.RemHarinaService
                    ' The production URL comes from rcDireccionServicioURL. Changing that field
                    ' between calls redirects only the production branch.
                    srv.Url = Me.rcDireccionServicioURL

                    If Me.ProxyUserName = "" Then
                    Else
                        srv.Proxy = Me.proxydatos()
                    End If

                    ' The production receptor array is sent here, not the test one.
                    respuesta = srv.consultarReceptoresValidos(auth, Me.xrhRealReceptores)
                    ' Only the production reply field is set here.
                    ' xrhRespuestaConsultarReceptoresValidos stays Nothing from the reset at the
                    ' top, so the field holding a reply tells which Modo ran.
                    Me.xrhrealRespuestaConsultarReceptoresValidos = respuesta
                    If respuesta Is Nothing Then
                        iRetorno = False
                    Else
                        iRetorno = True
                        If Not respuesta.arrayErrores Is Nothing Then
                            ' The production reply carries production error types, so it is loaded
                            ' through rhRealCargarErrores and rhRealCargarErrores2 and not through
                            ' the test loaders.
                            Call rhRealCargarErrores(respuesta.arrayErrores, 0)
                        End If
                        If Not respuesta.arrayErroresFormato Is Nothing Then
                            Call rhRealCargarErrores2(respuesta.arrayErroresFormato, 0)
                        End If
                    End If

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    iRetorno = False
                End Try
                If Not ArchivoXMLRecibido = "" Then
                    Try
                        ' The serializer is built for the production reply type, so the saved XML
                        ' follows that type's layout.
                        Dim x As New XmlSerializer(GetType(WSAFIPFE.rhAFIP.consultarReceptoresValidosReturnType))
                        Dim w As New StreamWriter(Me.ArchivoXMLRecibido)
                        x.Serialize(w, respuesta)
                        w.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If

        End If

        ' Assigning to the function name sets the return value. Every path that reaches this line
        ' has already settled iRetorno.
        rhconsultarReceptoresValidos = iRetorno
    End Function

#End Region ' consultarReceptoresValidos

#End Region ' Remito de Harina

#Region " Remito de Azucar"


#Region " consultarPaises "

    ''' <summary>
    ''' Asks the sugar service for its country list. It takes no arguments and sends only auth,
    ''' built from Me.cuit, rctoken and rcSign. On success the reply is in xraRespuestaConsultarPais
    ''' or xraRealRespuestaConsultarPais, depending on Modo.
    ''' </summary>
    Public Function rcConsultarPaises() As Boolean

        ' Versions 0 and 1 are rejected with code 99 before anything is reset. The stored replies
        ' and the error item count from an earlier call are left as they were. Any other value of
        ' rcVersion is accepted.
        Select Case rcVersion
            ' Example: rcVersion = 1 returns False here with code 99 and the flour message, while
            ' rcVersion = 2 goes on to the query. Negative values and values above 2 take that
            ' same path.
            Case 0
                iUltimoNumeroError = 99
                strUltimoMensajeError = "no soportado en el remito cárnico"
                Return False
            Case 1
                iUltimoNumeroError = 99
                strUltimoMensajeError = "no soportado en el remito harinero"
                Return False
            Case Else
                ' From here the steps follow the flour query: reset the last error, clear the
                ' replies, build auth, call the service, load the error lists and save the reply
                ' to disk.
                strUltimoMensajeError = ""
                iUltimoNumeroError = 0
                Dim iRetorno As Boolean = True
                ircErrorItemCantidad = 0

                ' Clearing both country replies means that after a production call a caller
                ' reading xraRespuestaConsultarPais sees Nothing, not a stale test reply from an
                ' earlier call.
                xraRespuestaConsultarPais = Nothing
                xraRealRespuestaConsultarPais = Nothing

                Dim iOk As Integer = 0

                ' As in the flour query, this writes the field itself, so the "0" persists after
                ' the call.
                If strCuit = "" Then
                    ' strCuit is neither converted nor sent in this method. The fallback affects
                    ' only the field value that later calls on the instance will see.
                    strCuit = "0"
                End If

                If Me.Modo = modoFiscal.Test Then

                    Dim auth As WSAFIPFE.raAFIPTest.AuthRequestType
                    ' The sugar service has its own auth type in the raAFIPTest namespace,
                    ' distinct from the flour service's type, so the two cannot be swapped.
                    auth = New WSAFIPFE.raAFIPTest.AuthRequestType()

                    With auth
                        Try
                            .cuitRepresentada = CLng(Me.cuit)
                            .token = Me.rctoken
                            .sign = Me.rcSign
                        Catch ex As Exception
                            iUltimoNumeroError = 55
                            strUltimoMensajeError = ex.Message
                            iRetorno = False
                        End Try
                    End With

                    ' When auth fails, the method skips the service call and the XML save. It
                    ' returns False with code 55.
                    If iRetorno Then
                        Dim respuesta As WSAFIPFE.raAFIPTest.ConsultarPaisesReturnType = Nothing
                        ' If the call fails here, xraRespuestaConsultarPais stays Nothing from the
                        ' reset above.
                        Try
                            Dim srv As New WSAFIPFE.raAFIPTest.RemAzucarService
                            srv.Url = Me.rcDireccionServicioTestURL

                            If Me.ProxyUserName = "" Then
                            Else
                                srv.Proxy = Me.proxydatos()
                            End If

                            ' consultarPaises receives the whole auth object, so cuitRepresentada,
                            ' token and sign all reach the service. consultarAduanas and
                            ' consultarTiposTitular pass only the token.
                            respuesta = srv.consultarPaises(auth)
                            ' The reply is stored before its Nothing check, so even a reply whose
                            ' error lists are filled stays readable through
                            ' xraRespuestaConsultarPais.
                            Me.xraRespuestaConsultarPais = respuesta
                            If respuesta Is Nothing Then
                                iRetorno = False
                            Else
                                iRetorno = True
                                If Not respuesta.arrayErrores Is Nothing Then
                                    ' raCargarErrores and raCargarErrores2 are the sugar loaders
                                    ' for the test types. The flour loaders cannot take these
                                    ' arrays because the types differ.
                                    Call raCargarErrores(respuesta.arrayErrores, 0)
                                End If
                                If Not respuesta.arrayErroresFormato Is Nothing Then
                                    Call raCargarErrores2(respuesta.arrayErroresFormato, 0)
                                End If
                            End If

                        Catch ex As Exception
                            strUltimoMensajeError = ex.Message
                            ' Code 66 covers every exception from creating the client, setting the
                            ' proxy, the call and loading the error lists. Only the exception
                            ' message tells them apart.
                            iUltimoNumeroError = 66
                            iRetorno = False
                        End Try
                        If Not ArchivoXMLRecibido = "" Then
                            Try
                                ' The serializer is built for ConsultarPaisesReturnType from the
                                ' test namespace, the same type the reply variable holds in this
                                ' branch.
                                Dim x As New XmlSerializer(GetType(WSAFIPFE.raAFIPTest.ConsultarPaisesReturnType))
                                Dim w As New StreamWriter(Me.ArchivoXMLRecibido)
                                x.Serialize(w, respuesta)
                                w.Close()
                            Catch ex As Exception
                                strArchivoXMLError = ex.Message
                            End Try
                        End If
                    End If

                Else
                    Dim auth As WSAFIPFE.raAFIP.AuthRequestType
                    auth = New WSAFIPFE.raAFIP.AuthRequestType()

                    With auth
                        Try
                            .cuitRepresentada = CLng(Me.cuit)
                            .token = Me.rctoken
                            .sign = Me.rcSign
                        Catch ex As Exception
                            iUltimoNumeroError = 55
                            strUltimoMensajeError = ex.Message
                            iRetorno = False
                        End Try
                    End With

                    If iRetorno Then
                        Dim respuesta As WSAFIPFE.raAFIP.ConsultarPaisesReturnType = Nothing
                        Try
                            Dim srv As New WSAFIPFE.raAFIP.RemAzucarService
                            srv.Url = Me.rcDireccionServicioURL

                            If Me.ProxyUserName = "" Then
                            Else
                                srv.Proxy = Me.proxydatos()
                            End If

                            respuesta = srv.consultarPaises(auth)
                            ' Only the production country reply is set in this branch. The test
                            ' field stays Nothing from the reset.
                            Me.xraRealRespuestaConsultarPais = respuesta
                            If respuesta Is Nothing Then
                                iRetorno = False
                            Else
                                iRetorno = True
                                If Not respuesta.arrayErrores Is Nothing Then
                                    ' Production replies go through raRealCargarErrores and
                                    ' raRealCargarErrores2, which take the production error types.
                                    Call raRealCargarErrores(respuesta.arrayErrores, 0)
                                End If
                                If Not respuesta.arrayErroresFormato Is Nothing Then
                                    Call raRealCargarErrores2(respuesta.arrayErroresFormato, 0)
                                End If
                            End If

                        Catch ex As Exception
                            strUltimoMensajeError = ex.Message
                            iUltimoNumeroError = 66
                            iRetorno = False
                        End Try
                        If Not ArchivoXMLRecibido = "" Then
                            Try
                                Dim x As New XmlSerializer(GetType(WSAFIPFE.raAFIP.ConsultarPaisesReturnType))
                                Dim w As New StreamWriter(Me.ArchivoXMLRecibido)
                                x.Serialize(w, respuesta)
                                w.Close()
                            Catch ex As Exception
                                ' A failed save does not change iRetorno or the last error, so the
                                ' method can return True while strArchivoXMLError holds a message.
                                strArchivoXMLError = ex.Message
                            End Try
                        End If
                    End If

                End If

                ' This Return is reached only through Case Else. The rejected versions return
                ' earlier, without touching the replies or the error count.
                Return iRetorno
        End Select
    End Function

#End Region

#Region " consultarAduanas "

    ''' <summary>
    ''' The strCuit parameter hides the field of the same name. It is passed ByVal, so turning an
    ''' empty value into "0" leaves both the caller's string and the field untouched. Returns False
    ''' with code 99 when rcVersion is 0 or 1.
    ''' </summary>
    Public Function rcConsultarAduanas(ByVal cSigno As String, ByVal strCuit As String) As Boolean

        ' The same version gate applies as in rcConsultarPaises: 0 and 1 are rejected with code
        ' 99, and all other values run the query.
        Select Case rcVersion
            Case 0
                iUltimoNumeroError = 99
                strUltimoMensajeError = "no soportado en el remito cárnico"
                Return False
            Case 1
                iUltimoNumeroError = 99
                strUltimoMensajeError = "no soportado en el remito harinero"
                Return False
            Case Else
                strUltimoMensajeError = ""
                iUltimoNumeroError = 0
                Dim iRetorno As Boolean = True
                ircErrorItemCantidad = 0

                ' Both customs replies are cleared, so after a failed call neither field holds a
                ' reply from an earlier customs query.
                xraRespuestaConsultarAduana = Nothing
                xraRealRespuestaConsultarAduana = Nothing

                Dim iOk As Integer = 0

                ' Example: an empty strCuit becomes "0", and 0 is sent as the third argument. A
                ' value such as "abc" passes this check but throws in CLng at the service call,
                ' giving code 66.
                If strCuit = "" Then
                    strCuit = "0"
                End If

                If Me.Modo = modoFiscal.Test Then

                    Dim auth As WSAFIPFE.raAFIPTest.AuthRequestType
                    auth = New WSAFIPFE.raAFIPTest.AuthRequestType()

                    With auth
                        Try
                            ' Me.cuit must convert here even though consultarAduanas later sends
                            ' only auth.token. A bad Me.cuit therefore blocks the query with code
                            ' 55.
                            .cuitRepresentada = CLng(Me.cuit)
                            .token = Me.rctoken
                            .sign = Me.rcSign
                        Catch ex As Exception
                            iUltimoNumeroError = 55
                            strUltimoMensajeError = ex.Message
                            iRetorno = False
                        End Try
                    End With

                    If iRetorno Then
                        ' Customs and holder-type queries share
                        ' ConsultarCodigoDescripcionReturnType, but each method stores its reply
                        ' in its own field.
                        Dim respuesta As WSAFIPFE.raAFIPTest.ConsultarCodigoDescripcionReturnType = Nothing
                        Try
                            Dim srv As New WSAFIPFE.raAFIPTest.RemAzucarService
                            srv.Url = Me.rcDireccionServicioTestURL

                            If Me.ProxyUserName = "" Then
                            Else
                                srv.Proxy = Me.proxydatos()
                            End If

                            ' Only the token is taken from auth; sign and cuitRepresentada are not
                            ' sent. Me.cuit must still convert to Long above, or this call is
                            ' skipped with code 55. A non-numeric strCuit throws here inside the
                            ' Try and ends as code 66.
                            respuesta = srv.consultarAduanas(auth.token, cSigno, CLng(strCuit))
                            ' The reply is stored in xraRespuestaConsultarAduana only when the
                            ' call returns. When CLng or the service throws, the field stays
                            ' Nothing from the reset.
                            Me.xraRespuestaConsultarAduana = respuesta
                            If respuesta Is Nothing Then
                                iRetorno = False
                            Else
                                iRetorno = True
                                If Not respuesta.arrayErrores Is Nothing Then
                                    ' Errors returned by the service are loaded but do not change
                                    ' iRetorno. A reply that lists errors still returns True with
                                    ' code 0.
                                    Call raCargarErrores(respuesta.arrayErrores, 0)
                                End If
                                If Not respuesta.arrayErroresFormato Is Nothing Then
                                    Call raCargarErrores2(respuesta.arrayErroresFormato, 0)
                                End If
                            End If

                        Catch ex As Exception
                            strUltimoMensajeError = ex.Message
                            iUltimoNumeroError = 66
                            iRetorno = False
                        End Try
                        ' Every query writes to the same ArchivoXMLRecibido path, so running
                        ' another query afterwards replaces this saved customs reply.
                        If Not ArchivoXMLRecibido = "" Then
                            Try
                                Dim x As New XmlSerializer(GetType(WSAFIPFE.raAFIPTest.ConsultarCodigoDescripcionReturnType))
                                Dim w As New StreamWriter(Me.ArchivoXMLRecibido)
                                x.Serialize(w, respuesta)
                                w.Close()
                            Catch ex As Exception
                                strArchivoXMLError = ex.Message
                            End Try
                        End If
                    End If

                Else
                    Dim auth As WSAFIPFE.raAFIP.AuthRequestType
                    auth = New WSAFIPFE.raAFIP.AuthRequestType()

                    With auth
                        Try
                            ' As in the test branch, this conversion is only a gate. A failure
                            ' stops the request with code 55, and the other auth fields are not
                            ' sent to consultarAduanas.
                            .cuitRepresentada = CLng(Me.cuit)
                            .token = Me.rctoken
                            .sign = Me.rcSign
                        Catch ex As Exception
                            iUltimoNumeroError = 55
                            strUltimoMensajeError = ex.Message
                            iRetorno = False
                        End Try
                    End With

                    If iRetorno Then
                        Dim respuesta As WSAFIPFE.raAFIP.ConsultarCodigoDescripcionReturnType = Nothing
                        Try
                            Dim srv As New WSAFIPFE.raAFIP.RemAzucarService
                            srv.Url = Me.rcDireccionServicioURL

                            If Me.ProxyUserName = "" Then
                            Else
                                srv.Proxy = Me.proxydatos()
                            End If

                            ' The production call takes the same three arguments as the test call:
                            ' the token, cSigno as given, and strCuit converted to Long.
                            respuesta = srv.consultarAduanas(auth.token, cSigno, CLng(strCuit))
                            ' Only the production customs field is filled.
                            ' xraRespuestaConsultarAduana stays Nothing, so a caller must read the
                            ' field that matches Modo.
                            Me.xraRealRespuestaConsultarAduana = respuesta
                            If respuesta Is Nothing Then
                                iRetorno = False
                            Else
                                iRetorno = True
                                If Not respuesta.arrayErrores Is Nothing Then
                                    Call raRealCargarErrores(respuesta.arrayErrores, 0)
                                End If
                                If Not respuesta.arrayErroresFormato Is Nothing Then
                                    Call raRealCargarErrores2(respuesta.arrayErroresFormato, 0)
                                End If
                            End If

                        Catch ex As Exception
                            strUltimoMensajeError = ex.Message
                            iUltimoNumeroError = 66
                            iRetorno = False
                        End Try
                        If Not ArchivoXMLRecibido = "" Then
                            Try
                                ' The production customs reply is written with the production
                                ' type's serializer. The file layout follows that type and not the
                                ' test type.
                                Dim x As New XmlSerializer(GetType(WSAFIPFE.raAFIP.ConsultarCodigoDescripcionReturnType))
                                Dim w As New StreamWriter(Me.ArchivoXMLRecibido)
                                x.Serialize(w, respuesta)
                                w.Close()
                            Catch ex As Exception
                                strArchivoXMLError = ex.Message
                            End Try
                        End If
                    End If

                End If

                ' Returning from inside Case Else ends the method. The two rejected versions never
                ' reach this line.
                Return iRetorno
        End Select
    End Function

#End Region

#Region " consultarTiposTitular "

    ''' <summary>
    ''' VB names are case-insensitive, so strcuit here is the parameter and hides the field strCuit.
    ''' It is passed ByVal, so the "0" fallback below changes only this local copy.
    ''' </summary>
    Public Function rcConsultarTiposTitular(ByVal cSigno As String, ByVal strcuit As String) As Boolean

        ' Versions 0 and 1 return before any reset, so the replies and error count from an earlier
        ' call stay as they were.
        Select Case rcVersion
            Case 0
                iUltimoNumeroError = 99
                strUltimoMensajeError = "no soportado en el remito cárnico"
                Return False
            Case 1
                iUltimoNumeroError = 99
                strUltimoMensajeError = "no soportado en el remito harinero"
                Return False
            Case Else
                strUltimoMensajeError = ""
                iUltimoNumeroError = 0
                Dim iRetorno As Boolean = True
                ircErrorItemCantidad = 0

                ' Both holder-type replies are cleared, so a failed call leaves neither field
                ' holding a reply from an earlier holder-type query.
                xraRespuestaConsultarTipoTitular = Nothing
                xraRealRespuestaConsultarTipoTitular = Nothing

                Dim iOk As Integer = 0

                ' Example: an empty strcuit becomes "0", and 0 is sent. Because the parameter
                ' hides the field, this changes neither the caller's value nor Me.strCuit.
                If strcuit = "" Then
                    strcuit = "0"
                End If

                If Me.Modo = modoFiscal.Test Then

                    Dim auth As WSAFIPFE.raAFIPTest.AuthRequestType
                    auth = New WSAFIPFE.raAFIPTest.AuthRequestType()

                    With auth
                        Try
                            ' Me.cuit must convert to Long before the request runs, though
                            ' consultarTiposTitular later receives only the token from auth.
                            .cuitRepresentada = CLng(Me.cuit)
                            .token = Me.rctoken
                            .sign = Me.rcSign
                        Catch ex As Exception
                            iUltimoNumeroError = 55
                            strUltimoMensajeError = ex.Message
                            iRetorno = False
                        End Try
                    End With

                    If iRetorno Then
                        Dim respuesta As WSAFIPFE.raAFIPTest.ConsultarCodigoDescripcionReturnType = Nothing
                        Try
                            Dim srv As New WSAFIPFE.raAFIPTest.RemAzucarService
                            srv.Url = Me.rcDireccionServicioTestURL

                            If Me.ProxyUserName = "" Then
                            Else
                                srv.Proxy = Me.proxydatos()
                            End If

                            ' cSigno is passed through without any check, so an empty or Nothing
                            ' value reaches the service as given. A non-numeric strcuit throws in
                            ' CLng here and ends as code 66.
                            respuesta = srv.consultarTiposTitular(auth.token, cSigno, CLng(strcuit))
                            ' The reply is stored before its Nothing check. A reply carrying error
                            ' lists is kept in xraRespuestaConsultarTipoTitular and returns True.
                            Me.xraRespuestaConsultarTipoTitular = respuesta
                            If respuesta Is Nothing Then
                                iRetorno = False
                            Else
                                iRetorno = True
                                If Not respuesta.arrayErrores Is Nothing Then
                                    Call raCargarErrores(respuesta.arrayErrores, 0)
                                End If
                                If Not respuesta.arrayErroresFormato Is Nothing Then
                                    Call raCargarErrores2(respuesta.arrayErroresFormato, 0)
                                End If
                            End If

                        Catch ex As Exception
                            strUltimoMensajeError = ex.Message
                            iUltimoNumeroError = 66
                            iRetorno = False
                        End Try
                        If Not ArchivoXMLRecibido = "" Then
                            Try
                                ' The serializer uses the shared
                                ' ConsultarCodigoDescripcionReturnType from the test namespace,
                                ' matching the reply variable of this branch.
                                Dim x As New XmlSerializer(GetType(WSAFIPFE.raAFIPTest.ConsultarCodigoDescripcionReturnType))
                                Dim w As New StreamWriter(Me.ArchivoXMLRecibido)
                                x.Serialize(w, respuesta)
                                w.Close()
                            Catch ex As Exception
                                strArchivoXMLError = ex.Message
                            End Try
                        End If
                    End If

                Else
                    Dim auth As WSAFIPFE.raAFIP.AuthRequestType
                    auth = New WSAFIPFE.raAFIP.AuthRequestType()

                    With auth
                        Try
                            .cuitRepresentada = CLng(Me.cuit)
                            .token = Me.rctoken
                            .sign = Me.rcSign
                        Catch ex As Exception
                            iUltimoNumeroError = 55
                            strUltimoMensajeError = ex.Message
                            iRetorno = False
                        End Try
                    End With

                    If iRetorno Then
                        Dim respuesta As WSAFIPFE.raAFIP.ConsultarCodigoDescripcionReturnType = Nothing
                        Try
                            Dim srv As New WSAFIPFE.raAFIP.RemAzucarService
                            srv.Url = Me.rcDireccionServicioURL

                            If Me.ProxyUserName = "" Then
                            Else
                                srv.Proxy = Me.proxydatos()
                            End If

                            ' The production call passes the token, cSigno and the converted
                            ' strcuit, the same argument shape as the production customs query.
                            respuesta = srv.consultarTiposTitular(auth.token, cSigno, CLng(strcuit))
                            ' Only the production holder-type field is set here. The test field
                            ' stays Nothing from the reset above.
                            Me.xraRealRespuestaConsultarTipoTitular = respuesta
                            If respuesta Is Nothing Then
                                iRetorno = False
                            Else
                                iRetorno = True
                                If Not respuesta.arrayErrores Is Nothing Then
                                    Call raRealCargarErrores(respuesta.arrayErrores, 0)
                                End If
                                If Not respuesta.arrayErroresFormato Is Nothing Then
                                    Call raRealCargarErrores2(respuesta.arrayErroresFormato, 0)
                                End If
                            End If

                        Catch ex As Exception
                            strUltimoMensajeError = ex.Message
                            ' Every exception from the client, the conversion, the call or the
                            ' loaders ends here as code 66, with the exception text as the
                            ' message.
                            iUltimoNumeroError = 66
                            iRetorno = False
                        End Try
                        If Not ArchivoXMLRecibido = "" Then
                            Try
                                Dim x As New XmlSerializer(GetType(WSAFIPFE.raAFIP.ConsultarCodigoDescripcionReturnType))
                                Dim w As New StreamWriter(Me.ArchivoXMLRecibido)
                                x.Serialize(w, respuesta)
                                w.Close()
                            Catch ex As Exception
                                strArchivoXMLError = ex.Message
                            End Try
                        End If
                    End If

                End If

                ' iRetorno is False after a failed auth, a thrown call or a Nothing reply, and
                ' True otherwise. The XML save never changes it.
                Return iRetorno
        End Select
    End Function

#End Region

#End Region

End Class
