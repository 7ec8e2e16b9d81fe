' Calls tax-authority web services and copies their replies into the Factura instance's state.
' Each public function follows the same path. It zeroes the item counts, returns False if the
' matching ticket check fails, fills an auth request from cuit and the token/sign pair, and builds
' a service client, adding a proxy when ProxyUserName is set. It then calls the service and copies
' the reply's errors, events and result rows into the af1 arrays and their counts. Failures go to
' strUltimoMensajeError and iUltimoNumeroError, as 55 for the credential step and 516 for the
' call. rpConsultarCUIT checks the rp ticket, and the other two check the f1 ticket.
Imports System
Imports System.IO
Imports System.Xml.Serialization
Imports QRCoder

Partial Public Class Factura

#Region "Metodos Públicos"
    ''' <summary>
    ''' Sends a one-taxpayer batch to consultarConstanciaPorLote_v2. It returns True when the
    ''' request was built and the call returned without an exception. The reply is not copied into
    ''' any field, and it only reaches disk when ArchivoXMLRecibido names a file. Only the Test
    ''' branch has code, so in any other Modo the counts are reset and True comes back without a
    ''' call.
    ''' </summary>
    Public Function rpConsultarCUIT(ByVal cCUIT As String, ByVal nTipoBienes As Integer) As Boolean
        Dim bRetorno As Boolean = True
        Me.IndiceItem = 0
        Dim iIndice As Integer
        Dim iCantidad As Integer = 0
        iIndice = 0
        ' These counts are zeroed before the ticket check, so an early False return still leaves
        ' them at zero, while the arrays keep whatever an earlier call stored.
        Me.if1TiposCbteItemCantidad = 0
        Me.if1ErrorItemCantidad = 0
        Me.if1EventItemCantidad = 0
        ' Without a valid rp ticket nothing is sent and the last-error fields keep their previous
        ' values.
        If Not Me.rpTicketValido Then
            Return False
        End If
        If Me.Modo = modoFiscal.Test Then
            Dim oAuth As New rpAFIPTest.AuthRequestType
            ' Any exception while filling the credentials is recorded as error 55, and bRetorno
            ' then stops the service block below from running.
            Try
                oAuth.cuitAgente = Me.cuit
                oAuth.token = Me.rptoken
                oAuth.sign = Me.rpsign
            Catch xex As Exception
                Me.iUltimoNumeroError = 55
                Me.strUltimoMensajeError = xex.Message
                bRetorno = False
            End Try
            If bRetorno Then
                Try
                    Dim oRespuesta As rpAFIPTest.ConstanciaType()
                    Dim oTransacciones(0) As rpAFIPTest.DatosTransaccionType
                    Dim oServicio As New rpAFIPTest.RegimenPercepcionIVAService_v20

                    ' The proxy is assigned only when a proxy user name is set; otherwise the
                    ' client's Proxy is left as the client created it.
                    If Me.ProxyUserName = "" Then
                    Else
                        oServicio.Proxy = Me.proxydatos()
                    End If

                    Dim oTransaccion As New rpAFIPTest.DatosTransaccionType
                    ' An empty CUIT is sent as "0", so the transaction always carries a value:
                    ' cCUIT = "" goes out as cuitContribuyente "0".
                    If cCUIT = "" Then
                        cCUIT = "0"
                    End If
                    oTransaccion.cuitContribuyente = cCUIT
                    oTransaccion.tipoBienesInvolucrados = nTipoBienes
                    oTransacciones(0) = oTransaccion

                    'Inicio Debug (en el buscador poner Debug)
                    If ArchivoXMLEnviado <> "" Then
                        Try
                            ' When ArchivoXMLEnviado names a file, the single transaction (not the
                            ' auth request) is written as XML before the call, replacing any
                            ' existing file. A failure here is only kept in strArchivoXMLError and
                            ' does not stop the request.
                            Dim oSerial As New XmlSerializer(GetType(rpAFIPTest.DatosTransaccionType))
                            Dim oStream As New StreamWriter(Me.ArchivoXMLEnviado)
                            oSerial.Serialize(oStream, oTransaccion)
                            oStream.Close()
                        Catch ex As Exception
                            Me.strArchivoXMLError = ex.Message
                        End Try
                    End If
                    'Fin Debug (en el buscador poner Debug)

                    oRespuesta = oServicio.consultarConstanciaPorLote_v2(oAuth, oTransacciones)
                    ' A Nothing reply is not treated as an error; the method still clears the
                    ' last-error fields and returns True.
                    If oRespuesta Is Nothing Then
                        'Nada
                    Else
                        'Inicio Debug (en el buscador poner Debug)
                        If ArchivoXMLRecibido <> "" Then
                            Try
                                ' Only the first constancia is written although the reply is an
                                ' array. An empty array raises inside this Try and ends up in
                                ' strArchivoXMLError instead of failing the call.
                                Dim oSerial As New XmlSerializer(GetType(rpAFIPTest.ConstanciaType))
                                Using oStream As New StreamWriter(Me.ArchivoXMLRecibido)
                                    oSerial.Serialize(oStream, oRespuesta(0))
                                End Using
                            Catch ex As Exception
                                Me.strArchivoXMLError = ex.Message
                            End Try
                        End If
                        'Fin Debug (en el buscador poner Debug)
                    End If
                    ' Reaching this line means the call returned, so the last error is cleared
                    ' whether or not the reply carried data.
                    Me.strUltimoMensajeError = ""
                    Me.iUltimoNumeroError = 0
                Catch xex As Exception
                    ' Exceptions from the client or the call, such as a network failure or a SOAP
                    ' fault, become error 516 with the exception text.
                    Me.strUltimoMensajeError = xex.Message
                    Me.iUltimoNumeroError = 516
                    bRetorno = False
                End Try
            End If
        End If
        Return bRetorno
    End Function

    ''' <summary>
    ''' Reads the points of sale from FEParamGetPtosVenta into af1PtosVenta, with reply errors in
    ''' af1Error and events in af1Event, each sized by its own count. True only means the call
    ''' completed; errors reported inside the reply still return True and show only in the copied
    ''' lists and the last-error fields. The two branches differ only in that the non-Test branch
    ''' points the client at f1DireccionServicioURL.
    ''' </summary>
    Public Function f1ParamGetPtosVenta() As Boolean
        Dim bRetorno As Boolean = True
        Me.IndiceItem = 0
        Dim iIndice As Integer
        Dim iCantidad As Integer = 0

        iIndice = 0
        ' Counts are cleared before the ticket check. A caller that ignores a False result
        ' therefore sees zero rows, while af1PtosVenta keeps any earlier contents until it is
        ' resized below.
        Me.if1PtosVentaItemCantidad = 0
        Me.if1ErrorItemCantidad = 0
        Me.if1EventItemCantidad = 0

        ' Returns False when f1TicketValido fails; the last-error fields are not touched on this
        ' path.
        If Not Me.f1TicketValido Then
            Return False
        End If

        If Me.Modo = modoFiscal.Test Then
            Dim oAuth As New f1AFIPTest.FEAuthRequest
            ' A failure while filling the credentials is stored as error 55 and skips the call.
            Try
                oAuth.Cuit = Me.cuit
                oAuth.Token = Me.f1token
                oAuth.Sign = Me.f1sign
            Catch xex As Exception
                Me.iUltimoNumeroError = 55
                Me.strUltimoMensajeError = xex.Message
                bRetorno = False
            End Try
            If bRetorno Then
                Try
                    Dim oServicio As New f1AFIPTest.Service
                    If Me.ProxyUserName = "" Then
                    Else
                        oServicio.Proxy = Me.proxydatos()
                    End If
                    ' No Url is set in Test mode, so the request goes to the address the client
                    ' class was generated with.
                    Dim oRespuesta As f1AFIPTest.FEPtoVentaResponse = oServicio.FEParamGetPtosVenta(oAuth)
                    ' With no Errors the count is zero. ReDim to upper bound -1 yields an empty
                    ' array, and the loop from 0 to -1 never runs, so Errors is never indexed here
                    ' and the copy lines in this branch never execute.
                    If oRespuesta.Errors Is Nothing Then
                        Me.if1ErrorItemCantidad = 0
                        iCantidad = Me.f1ErrorItemCantidad
                        ReDim Me.af1Error(iCantidad - 1)
                        For iIndice = 0 To Me.f1ErrorItemCantidad - 1
                            Me.af1Error(iIndice).code = oRespuesta.Errors(iIndice).Code
                            Me.af1Error(iIndice).msg = oRespuesta.Errors(iIndice).Msg
                        Next iIndice
                    Else
                        ' Example: a reply with two errors gives a count of 2 and af1Error resized
                        ' to indexes 0 and 1, with both code/msg pairs copied in order. ReDim
                        ' without Preserve drops entries left from any earlier call.
                        Me.if1ErrorItemCantidad = oRespuesta.Errors.Length
                        iCantidad = Me.f1ErrorItemCantidad
                        ReDim Me.af1Error(iCantidad - 1)
                        For iIndice = 0 To Me.f1ErrorItemCantidad - 1
                            Me.af1Error(iIndice).code = oRespuesta.Errors(iIndice).Code
                            Me.af1Error(iIndice).msg = oRespuesta.Errors(iIndice).Msg
                        Next iIndice
                    End If
                    ' Events follow the same rule as errors, and af1Event is rebuilt from scratch
                    ' on every successful call.
                    If oRespuesta.Events Is Nothing Then
                        Me.if1EventItemCantidad = 0
                        iCantidad = Me.f1EventItemCantidad
                        ReDim Me.af1Event(iCantidad - 1)
                        For iIndice = 0 To Me.f1EventItemCantidad - 1
                            Me.af1Event(iIndice).code = oRespuesta.Events(iIndice).Code
                            Me.af1Event(iIndice).msg = oRespuesta.Events(iIndice).Msg
                        Next iIndice
                    Else
                        Me.if1EventItemCantidad = oRespuesta.Events.Length
                        iCantidad = Me.f1EventItemCantidad
                        ReDim Me.af1Event(iCantidad - 1)
                        For iIndice = 0 To Me.f1EventItemCantidad - 1
                            Me.af1Event(iIndice).code = oRespuesta.Events(iIndice).Code
                            Me.af1Event(iIndice).msg = oRespuesta.Events(iIndice).Msg
                        Next iIndice
                    End If
                    ' These are read after af1Error and af1Event are rebuilt, so f1ErrorMsg1 and
                    ' f1ErrorCode1 see this reply's lists. The last-error fields are overwritten
                    ' even when the reply had no errors.
                    Me.strUltimoMensajeError = Me.f1ErrorMsg1
                    Me.iUltimoNumeroError = Me.f1ErrorCode1

                    ' A reply without ResultGet, such as one carrying only errors, leaves
                    ' af1PtosVenta as an empty array with a count of zero.
                    If oRespuesta.ResultGet Is Nothing Then
                        Me.if1PtosVentaItemCantidad = 0
                        iCantidad = Me.f1PtosVentaItemCantidad
                        ReDim Me.af1PtosVenta(iCantidad - 1)
                        For iIndice = 0 To Me.f1PtosVentaItemCantidad - 1
                            Me.af1PtosVenta(iIndice).nro = oRespuesta.ResultGet(iIndice).Nro
                            Me.af1PtosVenta(iIndice).EmisionTipo = oRespuesta.ResultGet(iIndice).EmisionTipo
                            Me.af1PtosVenta(iIndice).Bloqueado = oRespuesta.ResultGet(iIndice).Bloqueado
                            Me.af1PtosVenta(iIndice).fchBaja = oRespuesta.ResultGet(iIndice).FchBaja
                        Next iIndice
                    Else
                        ' Each point of sale keeps its number, emission type, blocked flag and
                        ' drop date, in the order the service returned them.
                        Me.if1PtosVentaItemCantidad = oRespuesta.ResultGet.Length
                        iCantidad = Me.f1PtosVentaItemCantidad
                        ReDim Me.af1PtosVenta(iCantidad - 1)
                        For iIndice = 0 To Me.f1PtosVentaItemCantidad - 1
                            Me.af1PtosVenta(iIndice).nro = oRespuesta.ResultGet(iIndice).Nro
                            Me.af1PtosVenta(iIndice).EmisionTipo = oRespuesta.ResultGet(iIndice).EmisionTipo
                            Me.af1PtosVenta(iIndice).Bloqueado = oRespuesta.ResultGet(iIndice).Bloqueado
                            Me.af1PtosVenta(iIndice).fchBaja = oRespuesta.ResultGet(iIndice).FchBaja
                        Next iIndice
                    End If
                Catch xex As Exception
                    ' Any exception becomes error 516 and False, including the one raised when a
                    ' Nothing reply is checked for Errors. Lists already copied before the
                    ' exception keep their new contents.
                    Me.strUltimoMensajeError = xex.Message
                    Me.iUltimoNumeroError = 516
                    bRetorno = False
                End Try
            End If
        Else
            ' Other modes build the same request and client types; only the service address
            ' differs from the Test branch.
            Dim oAuth As New f1AFIPTest.FEAuthRequest
            Try
                oAuth.Cuit = Me.cuit
                oAuth.Token = Me.f1token
                oAuth.Sign = Me.f1sign
            Catch xex As Exception
                Me.iUltimoNumeroError = 55
                Me.strUltimoMensajeError = xex.Message
                bRetorno = False
            End Try
            If bRetorno Then
                Try
                    Dim oServicio As New f1AFIPTest.Service
                    If Me.ProxyUserName = "" Then
                    Else
                        ' The proxy is applied before the address and the call, as in the Test
                        ' branch.
                        oServicio.Proxy = Me.proxydatos()
                    End If
                    ' Setting Url before the call is what sends this branch to
                    ' f1DireccionServicioURL instead of the client's built-in address.
                    oServicio.Url = Me.f1DireccionServicioURL
                    Dim oRespuesta As f1AFIPTest.FEPtoVentaResponse = oServicio.FEParamGetPtosVenta(oAuth)
                    ' The error, event and point-of-sale copies from here on match the Test branch
                    ' step for step.
                    If oRespuesta.Errors Is Nothing Then
                        Me.if1ErrorItemCantidad = 0
                        iCantidad = Me.f1ErrorItemCantidad
                        ReDim Me.af1Error(iCantidad - 1)
                        For iIndice = 0 To Me.f1ErrorItemCantidad - 1
                            Me.af1Error(iIndice).code = oRespuesta.Errors(iIndice).Code
                            Me.af1Error(iIndice).msg = oRespuesta.Errors(iIndice).Msg
                        Next iIndice
                    Else
                        Me.if1ErrorItemCantidad = oRespuesta.Errors.Length
                        iCantidad = Me.f1ErrorItemCantidad
                        ReDim Me.af1Error(iCantidad - 1)
                        For iIndice = 0 To Me.f1ErrorItemCantidad - 1
                            Me.af1Error(iIndice).code = oRespuesta.Errors(iIndice).Code
                            Me.af1Error(iIndice).msg = oRespuesta.Errors(iIndice).Msg
                        Next iIndice
                    End If
                    If oRespuesta.Events Is Nothing Then
                        Me.if1EventItemCantidad = 0
                        iCantidad = Me.f1EventItemCantidad
                        ReDim Me.af1Event(iCantidad - 1)
                        For iIndice = 0 To Me.f1EventItemCantidad - 1
                            Me.af1Event(iIndice).code = oRespuesta.Events(iIndice).Code
                            Me.af1Event(iIndice).msg = oRespuesta.Events(iIndice).Msg
                        Next iIndice
                    Else
                        Me.if1EventItemCantidad = oRespuesta.Events.Length
                        iCantidad = Me.f1EventItemCantidad
                        ReDim Me.af1Event(iCantidad - 1)
                        For iIndice = 0 To Me.f1EventItemCantidad - 1
                            Me.af1Event(iIndice).code = oRespuesta.Events(iIndice).Code
                            Me.af1Event(iIndice).msg = oRespuesta.Events(iIndice).Msg
                        Next iIndice
                    End If
                    ' Read after both lists are rebuilt, as in the Test branch.
                    Me.strUltimoMensajeError = Me.f1ErrorMsg1
                    Me.iUltimoNumeroError = Me.f1ErrorCode1

                    If oRespuesta.ResultGet Is Nothing Then
                        Me.if1PtosVentaItemCantidad = 0
                        iCantidad = Me.f1PtosVentaItemCantidad
                        ReDim Me.af1PtosVenta(iCantidad - 1)
                        For iIndice = 0 To Me.f1PtosVentaItemCantidad - 1
                            Me.af1PtosVenta(iIndice).nro = oRespuesta.ResultGet(iIndice).Nro
                            Me.af1PtosVenta(iIndice).EmisionTipo = oRespuesta.ResultGet(iIndice).EmisionTipo
                            Me.af1PtosVenta(iIndice).Bloqueado = oRespuesta.ResultGet(iIndice).Bloqueado
                            Me.af1PtosVenta(iIndice).fchBaja = oRespuesta.ResultGet(iIndice).FchBaja
                        Next iIndice
                    Else
                        ' Example: a reply listing three points of sale resizes af1PtosVenta to
                        ' indexes 0 to 2 and copies each row in order.
                        Me.if1PtosVentaItemCantidad = oRespuesta.ResultGet.Length
                        iCantidad = Me.f1PtosVentaItemCantidad
                        ReDim Me.af1PtosVenta(iCantidad - 1)
                        For iIndice = 0 To Me.f1PtosVentaItemCantidad - 1
                            Me.af1PtosVenta(iIndice).nro = oRespuesta.ResultGet(iIndice).Nro
                            Me.af1PtosVenta(iIndice).EmisionTipo = oRespuesta.ResultGet(iIndice).EmisionTipo
                            Me.af1PtosVenta(iIndice).Bloqueado = oRespuesta.ResultGet(iIndice).Bloqueado
                            Me.af1PtosVenta(iIndice).fchBaja = oRespuesta.ResultGet(iIndice).FchBaja
                        Next iIndice
                    End If
                Catch xex As Exception
                    ' Failures in this branch are reported the same way, as 516 with the exception
                    ' text, and leave any lists already copied in place.
                    Me.strUltimoMensajeError = xex.Message
                    Me.iUltimoNumeroError = 516
                    bRetorno = False
                End Try
            End If
        End If
        Return bRetorno
    End Function ' Devuelve Puntos Venta

    ''' <summary>
    ''' Reads the currency types into af1TiposMoneda. It uses the same reset, ticket check,
    ''' credential step and error/event copying as f1ParamGetPtosVenta.
    ''' </summary>
    Public Function f1ParamGetTiposMoneda() As Boolean
        Dim bRetorno As Boolean = True
        Me.IndiceItem = 0
        Dim iIndice As Integer
        Dim iCantidad As Integer = 0
        iIndice = 0
        ' As with points of sale, an early False return leaves the currency count at zero but
        ' af1TiposMoneda unchanged.
        Me.if1TiposMonedaItemCantidad = 0
        Me.if1ErrorItemCantidad = 0
        Me.if1EventItemCantidad = 0
        If Not Me.f1TicketValido Then
            Return False
        End If
        If Me.Modo = modoFiscal.Test Then
            Dim oAuth As New f1AFIPTest.FEAuthRequest
            Try
                oAuth.Cuit = Me.cuit
                oAuth.Token = Me.f1token
                oAuth.Sign = Me.f1sign
            Catch xex As Exception
                ' Credential failures use the same code 55 and skip the call.
                Me.iUltimoNumeroError = 55
                Me.strUltimoMensajeError = xex.Message
                bRetorno = False
            End Try
            If bRetorno Then
                Try
                    Dim oServicio As New f1AFIPTest.Service
                    If Me.ProxyUserName = "" Then
                    Else
                        oServicio.Proxy = Me.proxydatos()
                    End If
                    ' The Test branch again calls without setting Url. The reply type is
                    ' MonedaResponse, but errors and events are copied exactly as for points of
                    ' sale.
                    Dim oRespuesta As f1AFIPTest.MonedaResponse = oServicio.FEParamGetTiposMonedas(oAuth)
                    If oRespuesta.Errors Is Nothing Then
                        Me.if1ErrorItemCantidad = 0
                        iCantidad = Me.f1ErrorItemCantidad
                        ReDim Me.af1Error(iCantidad - 1)
                        For iIndice = 0 To Me.f1ErrorItemCantidad - 1
                            Me.af1Error(iIndice).code = oRespuesta.Errors(iIndice).Code
                            Me.af1Error(iIndice).msg = oRespuesta.Errors(iIndice).Msg
                        Next iIndice
                    Else
                        Me.if1ErrorItemCantidad = oRespuesta.Errors.Length
                        iCantidad = Me.f1ErrorItemCantidad
                        ReDim Me.af1Error(iCantidad - 1)
                        For iIndice = 0 To Me.f1ErrorItemCantidad - 1
                            Me.af1Error(iIndice).code = oRespuesta.Errors(iIndice).Code
                            Me.af1Error(iIndice).msg = oRespuesta.Errors(iIndice).Msg
                        Next iIndice
                    End If
                    If oRespuesta.Events Is Nothing Then
                        Me.if1EventItemCantidad = 0
                        iCantidad = Me.f1EventItemCantidad
                        ReDim Me.af1Event(iCantidad - 1)
                        For iIndice = 0 To Me.f1EventItemCantidad - 1
                            Me.af1Event(iIndice).code = oRespuesta.Events(iIndice).Code
                            Me.af1Event(iIndice).msg = oRespuesta.Events(iIndice).Msg
                        Next iIndice
                    Else
                        Me.if1EventItemCantidad = oRespuesta.Events.Length
                        iCantidad = Me.f1EventItemCantidad
                        ReDim Me.af1Event(iCantidad - 1)
                        For iIndice = 0 To Me.f1EventItemCantidad - 1
                            Me.af1Event(iIndice).code = oRespuesta.Events(iIndice).Code
                            Me.af1Event(iIndice).msg = oRespuesta.Events(iIndice).Msg
                        Next iIndice
                    End If
                    ' Read only after this reply's errors and events are in place.
                    Me.strUltimoMensajeError = Me.f1ErrorMsg1
                    Me.iUltimoNumeroError = Me.f1ErrorCode1
                    ' A reply with no currency list (errors only) gives a count of zero.
                    If oRespuesta.ResultGet Is Nothing Then
                        Me.if1TiposMonedaItemCantidad = 0
                    Else
                        Me.if1TiposMonedaItemCantidad = oRespuesta.ResultGet.Length
                    End If
                    ' One copy loop serves both cases. With a count of zero the array gets upper
                    ' bound -1 and the loop is skipped, so ResultGet is only indexed when it
                    ' exists. Example: three currencies fill indexes 0 to 2 with id, desc and both
                    ' validity dates.
                    iCantidad = Me.f1TiposMonedaItemCantidad
                    ReDim Me.af1TiposMoneda(iCantidad - 1)
                    For iIndice = 0 To Me.f1TiposMonedaItemCantidad - 1
                        Me.af1TiposMoneda(iIndice).id = oRespuesta.ResultGet(iIndice).Id
                        Me.af1TiposMoneda(iIndice).desc = oRespuesta.ResultGet(iIndice).Desc
                        Me.af1TiposMoneda(iIndice).fchDesde = oRespuesta.ResultGet(iIndice).FchDesde
                        Me.af1TiposMoneda(iIndice).fchHasta = oRespuesta.ResultGet(iIndice).FchHasta
                    Next iIndice
                Catch xex As Exception
                    ' A Nothing reply or a failed call lands here as 516; currency rows already
                    ' copied before the exception remain.
                    Me.strUltimoMensajeError = xex.Message
                    Me.iUltimoNumeroError = 516
                    bRetorno = False
                End Try
            End If
        Else
            Dim oAuth As New f1AFIPTest.FEAuthRequest
            Try
                oAuth.Cuit = Me.cuit
                oAuth.Token = Me.f1token
                oAuth.Sign = Me.f1sign
            Catch xex As Exception
                Me.iUltimoNumeroError = 55
                Me.strUltimoMensajeError = xex.Message
                bRetorno = False
            End Try
            If bRetorno Then
                Try
                    Dim oServicio As New f1AFIPTest.Service
                    If Me.ProxyUserName = "" Then
                    Else
                        oServicio.Proxy = Me.proxydatos()
                    End If
                    ' The non-Test branch targets f1DireccionServicioURL; the call and copying
                    ' after it match the Test branch.
                    oServicio.Url = Me.f1DireccionServicioURL
                    Dim oRespuesta As f1AFIPTest.MonedaResponse = oServicio.FEParamGetTiposMonedas(oAuth)
                    If oRespuesta.Errors Is Nothing Then
                        Me.if1ErrorItemCantidad = 0
                        iCantidad = Me.f1ErrorItemCantidad
                        ReDim Me.af1Error(iCantidad - 1)
                        For iIndice = 0 To Me.f1ErrorItemCantidad - 1
                            Me.af1Error(iIndice).code = oRespuesta.Errors(iIndice).Code
                            Me.af1Error(iIndice).msg = oRespuesta.Errors(iIndice).Msg
                        Next iIndice
                    Else
                        Me.if1ErrorItemCantidad = oRespuesta.Errors.Length
                        iCantidad = Me.f1ErrorItemCantidad
                        ReDim Me.af1Error(iCantidad - 1)
                        For iIndice = 0 To Me.f1ErrorItemCantidad - 1
                            Me.af1Error(iIndice).code = oRespuesta.Errors(iIndice).Code
                            Me.af1Error(iIndice).msg = oRespuesta.Errors(iIndice).Msg
                        Next iIndice
                    End If
                    If oRespuesta.Events Is Nothing Then
                        Me.if1EventItemCantidad = 0
                        iCantidad = Me.f1EventItemCantidad
                        ReDim Me.af1Event(iCantidad - 1)
                        For iIndice = 0 To Me.f1EventItemCantidad - 1
                            Me.af1Event(iIndice).code = oRespuesta.Events(iIndice).Code
                            Me.af1Event(iIndice).msg = oRespuesta.Events(iIndice).Msg
                        Next iIndice
                    Else
                        Me.if1EventItemCantidad = oRespuesta.Events.Length
                        iCantidad = Me.f1EventItemCantidad
                        ReDim Me.af1Event(iCantidad - 1)
                        For iIndice = 0 To Me.f1EventItemCantidad - 1
                            Me.af1Event(iIndice).code = oRespuesta.Events(iIndice).Code
                            Me.af1Event(iIndice).msg = oRespuesta.Events(iIndice).Msg
                        Next iIndice
                    End If
                    Me.strUltimoMensajeError = Me.f1ErrorMsg1
                    Me.iUltimoNumeroError = Me.f1ErrorCode1
                    ' Same Nothing handling as the Test branch.
                    If oRespuesta.ResultGet Is Nothing Then
                        Me.if1TiposMonedaItemCantidad = 0
                    Else
                        Me.if1TiposMonedaItemCantidad = oRespuesta.ResultGet.Length
                    End If
                    ' The array is always rebuilt without Preserve, so currencies from an earlier
                    ' call never mix with this reply's rows.
                    iCantidad = Me.f1TiposMonedaItemCantidad
                    ReDim Me.af1TiposMoneda(iCantidad - 1)
                    For iIndice = 0 To Me.f1TiposMonedaItemCantidad - 1
                        Me.af1TiposMoneda(iIndice).id = oRespuesta.ResultGet(iIndice).Id
                        Me.af1TiposMoneda(iIndice).desc = oRespuesta.ResultGet(iIndice).Desc
                        Me.af1TiposMoneda(iIndice).fchDesde = oRespuesta.ResultGet(iIndice).FchDesde
                        Me.af1TiposMoneda(iIndice).fchHasta = oRespuesta.ResultGet(iIndice).FchHasta
                    Next iIndice
                Catch xex As Exception
                    ' Same exception handling as the Test branch, returning False with code 516.
                    Me.strUltimoMensajeError = xex.Message
                    Me.iUltimoNumeroError = 516
                    bRetorno = False
                End Try
            End If
        End If
        ' True only says the call finished; f1TiposMonedaItemCantidad and the error list tell
        ' whether currencies actually arrived.
        Return bRetorno
    End Function ' Devuelve Monedas

#End Region

End Class
