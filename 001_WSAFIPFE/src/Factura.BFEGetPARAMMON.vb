' Queries the electronic invoicing web services on behalf of the Factura class. It checks a CAE
' against invoice data, reads a quantity and a last number from the FE service, and loads the
' currency list and an exchange rate from the B-prefixed service. Each method first checks a
' ticket flag (TicketValido or BTicketValido) and fills an auth request from the shared cuit field
' and the token and sign fields. It then builds a service proxy, attaches proxy settings when a
' proxy user is set, calls the web method and copies the reply into instance fields. Exceptions
' raised while building the auth or calling the service are caught and recorded in
' strUltimoMensajeError and iUltimoNumeroError, so callers learn of failures through the return
' value and must read those fields afterwards. Modo chooses between the test and non-test service
' namespace or URL.
Imports System.Data.OleDb

Imports Google.GData.Client
Imports Google.GData.Spreadsheets
Imports QRCoder
Imports System.Security.Cryptography.X509Certificates
Imports System.Web.Script.Serialization
Imports MySql.Data.MySqlClient
Imports System.Security.Cryptography

Partial Public Class Factura


    ''' <summary>
    ''' Asks the FE service whether cCae matches the given issuer CUIT, voucher type, point of sale,
    ''' number, total and date. Returns True only when the ticket is valid, the auth fields convert,
    ''' the call completes and the reply's Resultado equals 1. Any other Resultado, a conversion
    ''' error or a service exception gives False. cCuit goes into cuit_emisor, while the auth
    ''' request uses the instance cuit field, so the issuer being checked is set independently of
    ''' the one authenticating.
    ''' </summary>
    Public Function FEConsultaCAERequest(ByVal cCuit As String, ByVal iTipoComprobante As TipoComprobante, ByVal iPuntoVenta As Integer, ByVal iNumero As Integer, ByVal mTotal As Double, ByVal cCae As String, ByVal cFecha As String) As Boolean
        Dim bResultadoGral As Boolean
        ' bResultadoGral starts True and acts as a gate: step 2 runs only if step 1 left it True.
        bResultadoGral = True
        If TicketValido Then
            ' The Test branch keeps the proxy's built-in URL and timeout; the other branch
            ' overrides both from instance properties.
            If Me.Modo = Factura.modoFiscal.Test Then
                Dim _authrequest As New WSAFIPFE.afipTest.FEAuthRequest

                '1ro seteo auth
                Try
                    ' CType to Long throws for a non-numeric cuit such as "20-1234". That lands in
                    ' the Catch with error 5, and the service call is skipped.
                    _authrequest.cuit = CType(cuit, Long)
                    _authrequest.Token = token
                    _authrequest.Sign = sign
                Catch ex As Exception
                    iUltimoNumeroError = 5
                    strUltimoMensajeError = ex.Message
                    bResultadoGral = False
                End Try

                '2 
                If bResultadoGral Then
                    Try
                        Dim _consultaCAERequest As New WSAFIPFE.afipTest.FEConsultaCAEReq
                        Dim _consultaCAEResponse As WSAFIPFE.afipTest.FEConsultaCAEResponse
                        Dim objService As New WSAFIPFE.afipTest.Service

                        ' The empty Then part means proxy settings from proxydatos() are attached
                        ' only when ProxyUserName is non-empty.
                        If ProxyUserName = "" Then
                        Else
                            objService.Proxy = proxydatos()
                        End If

                        _consultaCAERequest.cae = cCae
                        _consultaCAERequest.cuit_emisor = cCuit
                        _consultaCAERequest.cbt_nro = iNumero
                        _consultaCAERequest.fecha_cbte = cFecha
                        _consultaCAERequest.imp_total = mTotal
                        _consultaCAERequest.punto_vta = iPuntoVenta
                        _consultaCAERequest.tipo_cbte = iTipoComprobante
                        ' An exception here, or one raised while reading Resultado, is caught
                        ' below and recorded with PermisoWSFELote as the error number.
                        _consultaCAEResponse = objService.FEConsultaCAERequest(_authrequest, _consultaCAERequest)
                        If _consultaCAEResponse.Resultado = 1 Then
                            bResultadoGral = True
                        Else
                            bResultadoGral = False
                        End If
                    Catch ex As Exception
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = PermisoWSFELote
                        bResultadoGral = False
                    End Try
                End If

            Else
                Dim _authrequest As New WSAFIPFE.afipTest.FEAuthRequest

                '1ro seteo auth
                Try
                    _authrequest.cuit = CType(cuit, Long)
                    _authrequest.Token = token
                    _authrequest.Sign = sign
                Catch ex As Exception
                    iUltimoNumeroError = 5
                    strUltimoMensajeError = ex.Message
                    bResultadoGral = False
                End Try

                '2 
                If bResultadoGral Then
                    Try
                        Dim _consultaCAERequest As New WSAFIPFE.afipTest.FEConsultaCAEReq
                        Dim _consultaCAEResponse As WSAFIPFE.afipTest.FEConsultaCAEResponse
                        Dim objService As New WSAFIPFE.afipTest.Service

                        If ProxyUserName = "" Then
                        Else
                            objService.Proxy = proxydatos()
                        End If

                        ' The non-test branch points the proxy at DireccionServicioURL before the
                        ' call, so that property must be set before this method runs.
                        objService.Url = Me.DireccionServicioURL
                        ' A TimeOut of 0 keeps the proxy's default timeout. Any other value, for
                        ' example 30000, is copied to Timeout, which SOAP client proxies read in
                        ' milliseconds.
                        If TimeOut <> 0 Then objService.Timeout = Me.TimeOut

                        _consultaCAERequest.cae = cCae
                        _consultaCAERequest.cuit_emisor = cCuit
                        _consultaCAERequest.cbt_nro = iNumero
                        _consultaCAERequest.fecha_cbte = cFecha
                        _consultaCAERequest.imp_total = mTotal
                        _consultaCAERequest.punto_vta = iPuntoVenta
                        _consultaCAERequest.tipo_cbte = iTipoComprobante
                        _consultaCAEResponse = objService.FEConsultaCAERequest(_authrequest, _consultaCAERequest)
                        If _consultaCAEResponse.Resultado = 1 Then
                            bResultadoGral = True
                        Else
                            bResultadoGral = False
                        End If
                    Catch ex As Exception
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = PermisoWSFELote
                        bResultadoGral = False
                    End Try
                End If
            End If
        Else
            ' Without a valid ticket no call is made, and the error fields are left as they were.
            bResultadoGral = False
        End If
        FEConsultaCAERequest = bResultadoGral
    End Function

    ''' <summary>
    ''' Returns qty.value from the FE service's FERecuperaQTYRequest reply. It returns 0 when the
    ''' ticket is invalid, the auth conversion fails or the call throws. Because 0 is also returned
    ''' on failure and the error fields are not cleared on entry, callers should reset
    ''' iUltimoNumeroError themselves before calling if they rely on it to tell the two cases apart.
    ''' </summary>
    Public Function FERecuperaQTYRequest() As Integer
        Dim bResultadoGral As Boolean
        Dim iQty As Integer = 0
        bResultadoGral = True
        If TicketValido Then
            If Me.Modo = Factura.modoFiscal.Test Then
                iQty = 0
                Dim _authrequest As New WSAFIPFE.afipTest.FEAuthRequest

                '1ro seteo auth
                Try
                    _authrequest.cuit = CType(cuit, Long)
                    _authrequest.Token = token
                    _authrequest.Sign = sign
                Catch ex As Exception
                    iUltimoNumeroError = 5
                    strUltimoMensajeError = ex.Message
                    iQty = 0
                    ' Setting the gate to False skips the service call, so the function returns
                    ' the 0 left in iQty.
                    bResultadoGral = False
                End Try

                '2 
                If bResultadoGral Then
                    Try
                        Dim _qtyResponse As WSAFIPFE.afipTest.FERecuperaQTYResponse
                        Dim objService As New WSAFIPFE.afipTest.Service

                        If ProxyUserName = "" Then
                        Else
                            objService.Proxy = proxydatos()
                        End If

                        ' Only the auth request is sent; the reply carries the quantity in
                        ' qty.value.
                        _qtyResponse = objService.FERecuperaQTYRequest(_authrequest)

                        ' If the reply's qty is Nothing, reading value throws a
                        ' NullReferenceException, which the Catch turns into a 0 result with
                        ' PermisoWSFELote as the error number.
                        iQty = _qtyResponse.qty.value

                    Catch ex As Exception
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = PermisoWSFELote
                        iQty = 0
                    End Try
                End If

            Else

                Dim _authrequest As New WSAFIPFE.afipTest.FEAuthRequest

                '1ro seteo auth
                Try
                    _authrequest.cuit = CType(cuit, Long)
                    _authrequest.Token = token
                    _authrequest.Sign = sign
                Catch ex As Exception
                    iUltimoNumeroError = 5
                    strUltimoMensajeError = ex.Message
                    iQty = 0
                    bResultadoGral = False
                End Try

                '2 
                If bResultadoGral Then
                    Try
                        Dim _qtyResponse As WSAFIPFE.afipTest.FERecuperaQTYResponse
                        Dim objService As New WSAFIPFE.afipTest.Service

                        If ProxyUserName = "" Then
                        Else
                            objService.Proxy = proxydatos()
                        End If

                        ' As in the other methods, only the non-test branch applies
                        ' DireccionServicioURL and the optional timeout.
                        objService.Url = Me.DireccionServicioURL
                        If TimeOut <> 0 Then objService.Timeout = Me.TimeOut
                        _qtyResponse = objService.FERecuperaQTYRequest(_authrequest)

                        iQty = _qtyResponse.qty.value

                    Catch ex As Exception
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = PermisoWSFELote
                        iQty = 0
                    End Try
                End If
            End If
        End If
        FERecuperaQTYRequest = iQty
    End Function

    ''' <summary>
    ''' Returns the last number from the FE service as a string, or "0" on any failure. It clears
    ''' strPermsg, iPerCode and both last-error fields on entry, so after a successful call they
    ''' hold only what the reply reported.
    ''' </summary>
    Public Function FEUltNroRequest() As String
        Dim bResultadoGral As Boolean
        ' Int64 holds the reply's number before it is converted to a string; on failure the value
        ' stays 0, which ToString turns into "0".
        Dim iUltimoNumero As Int64 = 0
        bResultadoGral = True
        strPermsg = ""
        iPerCode = 0
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        If TicketValido Then
            If Me.Modo = Factura.modoFiscal.Test Then
                iUltimoNumero = 0
                Dim _authrequest As New WSAFIPFE.afipTest.FEAuthRequest

                '1ro seteo auth
                Try
                    _authrequest.cuit = CType(cuit, Long)
                    _authrequest.Token = token
                    _authrequest.Sign = sign
                Catch ex As Exception
                    iUltimoNumeroError = 5
                    strUltimoMensajeError = ex.Message
                    iUltimoNumero = 0
                    bResultadoGral = False
                End Try

                '2 
                If bResultadoGral Then
                    Try
                        Dim _feultnroRequest As New WSAFIPFE.afipTest.FERequest
                        Dim _feultnroResponse As WSAFIPFE.afipTest.FEUltNroResponse
                        Dim objService As New WSAFIPFE.afipTest.Service

                        If ProxyUserName = "" Then
                        Else
                            objService.Proxy = proxydatos()
                        End If

                        ' The service call takes only the auth request.
                        _feultnroResponse = objService.FEUltNroRequest(_authrequest)

                        iUltimoNumero = _feultnroResponse.nro.value
                        ' The reply's RError is copied twice: into strPermsg and iPerCode, and
                        ' into the general last-error fields. A call that completes can therefore
                        ' still leave a nonzero iUltimoNumeroError when the service reported one.
                        strPermsg = _feultnroResponse.RError.perrmsg
                        iPerCode = _feultnroResponse.RError.percode

                        strUltimoMensajeError = _feultnroResponse.RError.perrmsg
                        iUltimoNumeroError = _feultnroResponse.RError.percode

                    Catch ex As Exception
                        ' In this Catch, strPermsg and iPerCode keep the empty and zero values set
                        ' on entry unless they were assigned before the exception.
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = PermisoWSFELote
                        iUltimoNumero = 0
                    End Try
                End If

            Else

                Dim _authrequest As New WSAFIPFE.afipTest.FEAuthRequest

                '1ro seteo auth
                Try
                    _authrequest.cuit = CType(cuit, Long)
                    _authrequest.Token = token
                    _authrequest.Sign = sign
                Catch ex As Exception
                    iUltimoNumeroError = 5
                    strUltimoMensajeError = ex.Message
                    iUltimoNumero = 0
                    bResultadoGral = False
                End Try

                '2 
                If bResultadoGral Then
                    Try
                        Dim _feultnroRequest As New WSAFIPFE.afipTest.FERequest
                        Dim _feultnroResponse As WSAFIPFE.afipTest.FEUltNroResponse
                        Dim objService As New WSAFIPFE.afipTest.Service

                        If ProxyUserName = "" Then
                        Else
                            objService.Proxy = proxydatos()
                        End If

                        objService.Url = Me.DireccionServicioURL
                        If TimeOut <> 0 Then objService.Timeout = Me.TimeOut

                        ' Same call as the Test branch, made after the URL and timeout overrides.
                        _feultnroResponse = objService.FEUltNroRequest(_authrequest)

                        iUltimoNumero = _feultnroResponse.nro.value
                        strPermsg = _feultnroResponse.RError.perrmsg
                        iPerCode = _feultnroResponse.RError.percode

                        strUltimoMensajeError = _feultnroResponse.RError.perrmsg
                        iUltimoNumeroError = _feultnroResponse.RError.percode

                    Catch ex As Exception
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = PermisoWSFELote
                        iUltimoNumero = 0
                    End Try
                End If
            End If
        End If
        FEUltNroRequest = iUltimoNumero.ToString
    End Function



    ''' <summary>
    ''' Loads the currency table from the B service into aBMoneda and its count into
    ''' ibMonedaItemCantidad. When bVersion is 1 it hands off entirely to BFEGetPARAM_MON1, which
    ''' uses other service namespaces and another URL. Returns True only when the B ticket is valid,
    ''' the call completes and the reply's ErrCode is 0.
    ''' </summary>
    Public Function BFEGetPARAM_MON() As Boolean
        If bVersion = 1 Then
            Return BFEGetPARAM_MON1()
        End If

        Dim bResultadoGral As Boolean
        bResultadoGral = True
        ' IndiceItem and the item count are reset before the call. A failed call therefore leaves
        ' a count of 0, while aBMoneda keeps whatever it held before, because it is redimensioned
        ' only on success.
        IndiceItem = 0
        Dim iRet As Integer
        Dim iCantidadItems As Integer = 0
        iRet = 0
        ibMonedaItemCantidad = 0
        ' The B service uses its own ticket: BTicketValido, btoken and bsign, separate from the FE
        ' fields used above.
        If BTicketValido Then
            If Me.Modo = Factura.modoFiscal.Test Then
                Dim _authrequest As New WSAFIPFE.bAFIPTest.ClsBFEAuthRequest

                '1ro seteo auth
                Try
                    _authrequest.Cuit = CType(cuit, Long)
                    _authrequest.Token = btoken
                    _authrequest.Sign = bsign
                Catch ex As Exception
                    ' Auth conversion failures in the B methods are recorded as error 55, while
                    ' the FE methods use 5.
                    iUltimoNumeroError = 55
                    strUltimoMensajeError = ex.Message
                    bResultadoGral = False
                End Try

                '2 
                If bResultadoGral Then
                    Try
                        Dim _BFEResponse_Mon As WSAFIPFE.bAFIPTest.BFEResponse_Mon
                        Dim objService As New WSAFIPFE.bAFIPTest.Service

                        If ProxyUserName = "" Then
                        Else
                            objService.Proxy = proxydatos()
                        End If

                        _BFEResponse_Mon = objService.BFEGetPARAM_MON(_authrequest)

                        ' ErrCode and ErrMsg are stored in iberrcode and strberrmsg before the
                        ' check, so callers can read the service's own error even when this method
                        ' returns False.
                        iberrcode = _BFEResponse_Mon.BFEErr.ErrCode
                        strberrmsg = _BFEResponse_Mon.BFEErr.ErrMsg


                        iberrcode = _BFEResponse_Mon.BFEErr.ErrCode
                        strberrmsg = _BFEResponse_Mon.BFEErr.ErrMsg
                        ' Only ErrCode 0 fills the table. Any other code returns False without
                        ' touching aBMoneda or the count.
                        If iberrcode = 0 Then
                            ' If BFEResultGet is Nothing, reading Length throws a
                            ' NullReferenceException, which is caught and recorded as error 516.
                            ibMonedaItemCantidad = _BFEResponse_Mon.BFEResultGet.Length
                            iCantidadItems = bMonedaItemCantidad
                            ReDim aBMoneda(0 To iCantidadItems - 1)

                            ' Copies each result entry's id, description and validity dates into
                            ' the same index of aBMoneda. For example, 3 results fill indexes 0 to
                            ' 2. With 0 results the loop runs from 0 to -1 and does nothing.
                            For iRet = 0 To ibMonedaItemCantidad - 1
                                aBMoneda(iRet).id = _BFEResponse_Mon.BFEResultGet(iRet).Mon_Id
                                aBMoneda(iRet).ds = _BFEResponse_Mon.BFEResultGet(iRet).Mon_Ds
                                aBMoneda(iRet).Vig_Desde = _BFEResponse_Mon.BFEResultGet(iRet).Mon_vig_desde
                                aBMoneda(iRet).Vig_hasta = _BFEResponse_Mon.BFEResultGet(iRet).Mon_vig_hasta

                            Next

                        Else
                            bResultadoGral = False

                        End If

                    Catch ex As Exception
                        strUltimoMensajeError = ex.Message
                        ' Service and mapping exceptions in the B methods are all recorded as 516.
                        iUltimoNumeroError = 516
                        bResultadoGral = False
                    End Try
                End If

            Else

                Dim _authrequest As New WSAFIPFE.bAFIP.ClsBFEAuthRequest

                '1ro seteo auth
                Try
                    _authrequest.Cuit = CType(cuit, Long)
                    _authrequest.Token = btoken
                    _authrequest.Sign = bsign
                Catch ex As Exception
                    iUltimoNumeroError = 55
                    strUltimoMensajeError = ex.Message
                    bResultadoGral = False
                End Try

                '2 
                If bResultadoGral Then
                    Try
                        Dim _BFEResponse_Mon As WSAFIPFE.bAFIP.BFEResponse_Mon
                        Dim objService As New WSAFIPFE.bAFIP.Service

                        If ProxyUserName = "" Then
                        Else
                            objService.Proxy = proxydatos()
                        End If

                        ' The non-test B call uses bDireccionServicioURL and sets no timeout,
                        ' unlike the FE methods.
                        objService.Url = Me.bDireccionServicioURL
                        _BFEResponse_Mon = objService.BFEGetPARAM_MON(_authrequest)

                        iberrcode = _BFEResponse_Mon.BFEErr.ErrCode
                        strberrmsg = _BFEResponse_Mon.BFEErr.ErrMsg


                        iberrcode = _BFEResponse_Mon.BFEErr.ErrCode
                        strberrmsg = _BFEResponse_Mon.BFEErr.ErrMsg
                        If iberrcode = 0 Then
                            ibMonedaItemCantidad = _BFEResponse_Mon.BFEResultGet.Length
                            iCantidadItems = bMonedaItemCantidad
                            ReDim aBMoneda(0 To iCantidadItems - 1)

                            For iRet = 0 To ibMonedaItemCantidad - 1
                                aBMoneda(iRet).id = _BFEResponse_Mon.BFEResultGet(iRet).Mon_Id
                                aBMoneda(iRet).ds = _BFEResponse_Mon.BFEResultGet(iRet).Mon_Ds
                                aBMoneda(iRet).Vig_Desde = _BFEResponse_Mon.BFEResultGet(iRet).Mon_vig_desde
                                aBMoneda(iRet).Vig_hasta = _BFEResponse_Mon.BFEResultGet(iRet).Mon_vig_hasta

                            Next

                        Else
                            bResultadoGral = False

                        End If

                    Catch ex As Exception
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 516
                        bResultadoGral = False
                    End Try
                End If

            End If
        Else
            bResultadoGral = False
        End If
        BFEGetPARAM_MON = bResultadoGral
    End Function

    ''' <summary>
    ''' Same flow as BFEGetPARAM_MON, but against the bAFIPTest1 and bAFIP1 service namespaces, with
    ''' bDireccionServicioURL1 as the non-test URL. It is reached from BFEGetPARAM_MON when bVersion
    ''' is 1, and as a Friend member it can also be called directly within the assembly, where it
    ''' skips the bVersion check.
    ''' </summary>
    Friend Function BFEGetPARAM_MON1() As Boolean

        Dim bResultadoGral As Boolean
        bResultadoGral = True
        IndiceItem = 0
        Dim iRet As Integer
        Dim iCantidadItems As Integer = 0
        iRet = 0
        ibMonedaItemCantidad = 0
        ' Fails with False when no B ticket is held, without calling the service.
        If BTicketValido Then
            If Me.Modo = Factura.modoFiscal.Test Then
                Dim _authrequest As New WSAFIPFE.bAFIPTest1.ClsBFEAuthRequest

                '1ro seteo auth
                Try
                    _authrequest.Cuit = CType(cuit, Long)
                    _authrequest.Token = btoken
                    _authrequest.Sign = bsign
                Catch ex As Exception
                    iUltimoNumeroError = 55
                    strUltimoMensajeError = ex.Message
                    bResultadoGral = False
                End Try

                '2 
                If bResultadoGral Then
                    Try
                        Dim _BFEResponse_Mon As WSAFIPFE.bAFIPTest1.BFEResponse_Mon
                        Dim objService As New WSAFIPFE.bAFIPTest1.Service

                        If ProxyUserName = "" Then
                        Else
                            objService.Proxy = proxydatos()
                        End If

                        ' The Test branch relies on the generated proxy's default URL for this
                        ' service.
                        _BFEResponse_Mon = objService.BFEGetPARAM_MON(_authrequest)

                        iberrcode = _BFEResponse_Mon.BFEErr.ErrCode
                        strberrmsg = _BFEResponse_Mon.BFEErr.ErrMsg


                        iberrcode = _BFEResponse_Mon.BFEErr.ErrCode
                        strberrmsg = _BFEResponse_Mon.BFEErr.ErrMsg
                        If iberrcode = 0 Then
                            ' The count comes from the reply array's length; the loop below walks
                            ' the same count.
                            ibMonedaItemCantidad = _BFEResponse_Mon.BFEResultGet.Length
                            iCantidadItems = bMonedaItemCantidad
                            ReDim aBMoneda(0 To iCantidadItems - 1)

                            For iRet = 0 To ibMonedaItemCantidad - 1
                                aBMoneda(iRet).id = _BFEResponse_Mon.BFEResultGet(iRet).Mon_Id
                                aBMoneda(iRet).ds = _BFEResponse_Mon.BFEResultGet(iRet).Mon_Ds
                                aBMoneda(iRet).Vig_Desde = _BFEResponse_Mon.BFEResultGet(iRet).Mon_vig_desde
                                aBMoneda(iRet).Vig_hasta = _BFEResponse_Mon.BFEResultGet(iRet).Mon_vig_hasta

                            Next

                        Else
                            bResultadoGral = False

                        End If

                    Catch ex As Exception
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 516
                        bResultadoGral = False
                    End Try
                End If

            Else

                Dim _authrequest As New WSAFIPFE.bAFIP1.ClsBFEAuthRequest

                '1ro seteo auth
                Try
                    _authrequest.Cuit = CType(cuit, Long)
                    _authrequest.Token = btoken
                    _authrequest.Sign = bsign
                Catch ex As Exception
                    iUltimoNumeroError = 55
                    strUltimoMensajeError = ex.Message
                    bResultadoGral = False
                End Try

                '2 
                If bResultadoGral Then
                    Try
                        Dim _BFEResponse_Mon As WSAFIPFE.bAFIP1.BFEResponse_Mon
                        Dim objService As New WSAFIPFE.bAFIP1.Service

                        If ProxyUserName = "" Then
                        Else
                            objService.Proxy = proxydatos()
                        End If

                        ' The non-test version-1 call uses bDireccionServicioURL1.
                        objService.Url = Me.bDireccionServicioURL1
                        _BFEResponse_Mon = objService.BFEGetPARAM_MON(_authrequest)

                        iberrcode = _BFEResponse_Mon.BFEErr.ErrCode
                        strberrmsg = _BFEResponse_Mon.BFEErr.ErrMsg


                        iberrcode = _BFEResponse_Mon.BFEErr.ErrCode
                        strberrmsg = _BFEResponse_Mon.BFEErr.ErrMsg
                        If iberrcode = 0 Then
                            ibMonedaItemCantidad = _BFEResponse_Mon.BFEResultGet.Length
                            iCantidadItems = bMonedaItemCantidad
                            ReDim aBMoneda(0 To iCantidadItems - 1)

                            For iRet = 0 To ibMonedaItemCantidad - 1
                                aBMoneda(iRet).id = _BFEResponse_Mon.BFEResultGet(iRet).Mon_Id
                                aBMoneda(iRet).ds = _BFEResponse_Mon.BFEResultGet(iRet).Mon_Ds
                                aBMoneda(iRet).Vig_Desde = _BFEResponse_Mon.BFEResultGet(iRet).Mon_vig_desde
                                aBMoneda(iRet).Vig_hasta = _BFEResponse_Mon.BFEResultGet(iRet).Mon_vig_hasta

                            Next

                        Else
                            bResultadoGral = False

                        End If

                    Catch ex As Exception
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 516
                        bResultadoGral = False
                    End Try
                End If

            End If
        Else
            bResultadoGral = False
        End If
        ' The result follows the same rules as BFEGetPARAM_MON.
        BFEGetPARAM_MON1 = bResultadoGral
    End Function

    ''' <summary>
    ''' Requests the exchange rate of currency strMonid for date cfecha and returns MonCotiz, or 0.0
    ''' on any failure. On success it also replaces aBMoneda with a single entry whose id and ds are
    ''' both strMonid and whose Vig_Desde is the reply's FchCotiz, so calling it discards a list
    ''' loaded by BFEGetPARAM_MON. It always uses the version-1 namespaces, whatever bVersion holds.
    ''' </summary>
    Public Function BFEGetCotizacion(ByVal strMonid As String, ByVal cfecha As String) As Double
        Dim bResultadoGral As Boolean
        bResultadoGral = True
        IndiceItem = 0
        Dim iRet As Integer
        Dim iCantidadItems As Integer = 0
        iRet = 0
        ' The count is reset to 0 first, so a failed rate request leaves ibMonedaItemCantidad at 0
        ' even though aBMoneda keeps its old contents.
        ibMonedaItemCantidad = 0
        ' Assigning 0.0 to the function name up front makes every path that does not reach a
        ' successful reply return 0.0. A caller can tell a zero rate from a failure only through
        ' iberrcode or iUltimoNumeroError.
        BFEGetCotizacion = 0.0
        If BTicketValido Then
            If Me.Modo = Factura.modoFiscal.Test Then
                Dim _authrequest As New WSAFIPFE.bAFIPTest1.ClsBFEAuthRequest

                '1ro seteo auth
                Try
                    _authrequest.Cuit = CType(cuit, Long)
                    _authrequest.Token = btoken
                    _authrequest.Sign = bsign
                Catch ex As Exception
                    iUltimoNumeroError = 55
                    strUltimoMensajeError = ex.Message
                    bResultadoGral = False
                End Try

                '2 
                If bResultadoGral Then
                    Try
                        Dim _BFEResponse_Cotizacion As WSAFIPFE.bAFIPTest1.BFEResponse_Cotizacion
                        Dim objService As New WSAFIPFE.bAFIPTest1.Service

                        If ProxyUserName = "" Then
                        Else
                            objService.Proxy = proxydatos()
                        End If

                        ' Unlike the currency-list methods, the Test branch here sets the URL
                        ' explicitly from bDireccionServicioTest1URL.
                        objService.Url = bDireccionServicioTest1URL

                        ' The currency id and date go to the service exactly as passed; any format
                        ' checking happens on the service side.
                        _BFEResponse_Cotizacion = objService.BFEGetCotizacion(_authrequest, strMonid, cfecha)

                        iberrcode = _BFEResponse_Cotizacion.BFEErr.ErrCode
                        strberrmsg = _BFEResponse_Cotizacion.BFEErr.ErrMsg


                        iberrcode = _BFEResponse_Cotizacion.BFEErr.ErrCode
                        strberrmsg = _BFEResponse_Cotizacion.BFEErr.ErrMsg
                        If iberrcode = 0 Then
                            ' Assigning to the function name sets the return value without leaving
                            ' the function, so the lines below still run.
                            BFEGetCotizacion = _BFEResponse_Cotizacion.BFEResultGet.MonCotiz
                            ibMonedaItemCantidad = 1
                            ' ReDim without Preserve drops any earlier contents of aBMoneda and
                            ' leaves a single slot at index 0.
                            ReDim aBMoneda(0 To 0)

                            For iRet = 0 To ibMonedaItemCantidad - 1
                                aBMoneda(iRet).id = strMonid
                                aBMoneda(iRet).ds = strMonid
                                ' Vig_hasta is not set, so the new element keeps the default value
                                ' ReDim gave it.
                                aBMoneda(iRet).Vig_Desde = _BFEResponse_Cotizacion.BFEResultGet.FchCotiz

                            Next

                        Else
                            bResultadoGral = False

                        End If

                    Catch ex As Exception
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 516
                        bResultadoGral = False
                    End Try
                End If

            Else

                Dim _authrequest As New WSAFIPFE.bAFIP1.ClsBFEAuthRequest

                '1ro seteo auth
                Try
                    _authrequest.Cuit = CType(cuit, Long)
                    _authrequest.Token = btoken
                    _authrequest.Sign = bsign
                Catch ex As Exception
                    iUltimoNumeroError = 55
                    strUltimoMensajeError = ex.Message
                    bResultadoGral = False
                End Try

                '2 
                If bResultadoGral Then
                    Try
                        Dim _BFEResponse_Cotizacion As WSAFIPFE.bAFIP1.BFEResponse_Cotizacion
                        Dim objService As New WSAFIPFE.bAFIP1.Service

                        If ProxyUserName = "" Then
                        Else
                            objService.Proxy = proxydatos()
                        End If

                        ' The non-test branch uses the same bDireccionServicioURL1 as
                        ' BFEGetPARAM_MON1.
                        objService.Url = Me.bDireccionServicioURL1
                        _BFEResponse_Cotizacion = objService.BFEGetCotizacion(_authrequest, strMonid, cfecha)

                        iberrcode = _BFEResponse_Cotizacion.BFEErr.ErrCode
                        strberrmsg = _BFEResponse_Cotizacion.BFEErr.ErrMsg


                        iberrcode = _BFEResponse_Cotizacion.BFEErr.ErrCode
                        strberrmsg = _BFEResponse_Cotizacion.BFEErr.ErrMsg
                        If iberrcode = 0 Then
                            ' On success the rate becomes the return value, and aBMoneda is then
                            ' rebuilt with one entry as in the Test branch.
                            BFEGetCotizacion = _BFEResponse_Cotizacion.BFEResultGet.MonCotiz
                            ibMonedaItemCantidad = 1
                            ReDim aBMoneda(0 To 0)

                            For iRet = 0 To ibMonedaItemCantidad - 1
                                aBMoneda(iRet).id = strMonid
                                aBMoneda(iRet).ds = strMonid
                                aBMoneda(iRet).Vig_Desde = _BFEResponse_Cotizacion.BFEResultGet.FchCotiz

                            Next

                        Else
                            bResultadoGral = False

                        End If

                    Catch ex As Exception
                        ' An exception here is recorded as error 516, and the function still
                        ' returns the 0.0 set at the start.
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 516
                        bResultadoGral = False
                    End Try
                End If

            End If
        Else
            bResultadoGral = False
        End If

    End Function

End Class
