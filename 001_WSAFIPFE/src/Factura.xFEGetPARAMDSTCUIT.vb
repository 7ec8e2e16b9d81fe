' Fetches reference lists from the FEX and SEG service clients and copies them into arrays on the
' Factura class: destination countries (axPais), destination tax IDs (axPaisCuit), currencies
' (aSMoneda) and voucher types (aSTipo_cpte). Every method runs the same pipeline: check a ticket
' flag, build an auth request from cuit plus a token and sign, pick the test or production client
' from Modo, apply proxy settings, call the service, then copy the result rows. FEX methods need
' xTicketValido with xtoken/xsign, and SEG methods need sTicketValido with stoken/ssign. The
' service's own error code and message land in shared fields, and local exceptions set
' iUltimoNumeroError and strUltimoMensajeError. Each method returns True only when the auth, the
' call and the copy all succeed.
#Region "Option e Imports"
Option Strict Off
Option Explicit On
#End Region

Imports System.Xml.XPath
Imports WSAFIPFE.clsFE
Imports WSAFIPFE.clsWs
Imports System.Security.Cryptography
Imports System.Runtime.InteropServices.Marshal


Partial Public Class Factura
#Region "Variables"

#End Region
    ''' <summary>
    ''' Loads the destination country list into axPais. It uses the xAFIP1 client in both modes, so
    ''' this is the country lookup that pairs with xFEGetPARAM_DST_CUIT1. It returns False if the
    ''' ticket is invalid, the auth object cannot be filled, the service reports an error or an
    ''' exception is thrown.
    ''' </summary>
    Friend Function xFEGetPARAM_DST_PAIS1() As Boolean
        Dim bResultado As Boolean = True
        IndiceItem = 0
        'Request Objects
        '----------------------------------------------------------------------------------------------
        Dim isPtoVta As Int32
        Dim ixPaisItemActual As Int32
        Dim ixPaisItemMax As Int32

        ixPaisItemActual = 0
        ixPaisItemMax = 0
        ' The count is zeroed before anything else, and axPais is only redimensioned after a
        ' successful call. A failed call therefore reports zero countries and leaves the array
        ' from an earlier call untouched.
        ixPaisItemCantidad = 0
        ' If no valid FEX ticket is held, the method returns False without calling the service and
        ' without setting iUltimoNumeroError or strUltimoMensajeError.
        If (xTicketValido) Then
            'obtengo los paises con destino de venta
            If (Modo = modoFiscal.Test) Then
                ' The test branch builds an xAFIP1 client but never assigns Url or Timeout, so it
                ' uses whatever endpoint and timeout the client class starts with.
                Dim auth As xAFIP1.ClsFEXAuthRequest

                Dim xerr As Exception

                Dim fxres As xAFIP1.FEXResponse_DST_pais
                Dim wsfe As xAFIP1.Service
                auth = New xAFIP1.ClsFEXAuthRequest
                ' Filling the auth request is guarded on its own so that a failure here is
                ' reported as error 55 and the service is never called.
                Try
                    auth.Cuit = cuit
                    auth.Token = xtoken
                    auth.Sign = xsign
                Catch xerr
                    iUltimoNumeroError = 55
                    strUltimoMensajeError = xerr.Message
                    bResultado = False
                End Try

                If bResultado = True Then

                    Try
                        wsfe = New xAFIP1.Service

                        ' An empty ProxyUserName means the client's default proxy handling is
                        ' used. Any other value installs the proxy built by proxydatos().
                        If ProxyUserName = "" Then
                        Else
                            wsfe.Proxy = proxydatos()
                        End If

                        ' A rejection by the service comes back inside the response, not as an
                        ' exception. ErrCode and ErrMsg are kept in ixerrcode and strxerrmsg for
                        ' the caller to read.
                        fxres = wsfe.FEXGetPARAM_DST_pais(auth)
                        ixerrcode = fxres.FEXErr.ErrCode
                        strxerrmsg = fxres.FEXErr.ErrMsg
                        ' A nonzero service code makes the method return False, but
                        ' iUltimoNumeroError is not set on this path, so callers must check
                        ' ixerrcode to learn why.
                        If ixerrcode = 0 Then
                            ' The count is taken from the length of the result array. ReDim with
                            ' an upper bound of -1 gives an empty array, so an empty list clears
                            ' axPais and the loop does not run.
                            ixPaisItemCantidad = fxres.FEXResultGet.Length
                            ixPaisItemMax = xPaisItemCantidad
                            ReDim axPais(ixPaisItemMax - 1)

                            'loop para tomar los datos
                            For ixPaisItemActual = 0 To ixPaisItemCantidad - 1
                                ' In test mode the copy is not guarded per item. An exception on
                                ' any row jumps to the outer Catch, which reports error 516 and
                                ' returns False. The rows copied before it stay in axPais, and
                                ' ixPaisItemCantidad still holds the full length.
                                axPais(ixPaisItemActual).codigo = fxres.FEXResultGet(ixPaisItemActual).DST_Codigo
                                axPais(ixPaisItemActual).ds = fxres.FEXResultGet(ixPaisItemActual).DST_Ds
                            Next ixPaisItemActual
                        Else
                            bResultado = False
                        End If
                    Catch xerr
                        ' Any exception from creating the client, the call or reading the response
                        ' reaches this handler. For example, if FEXErr or FEXResultGet is Nothing,
                        ' the error is 516 and the exception text is the message.
                        strUltimoMensajeError = xerr.Message
                        iUltimoNumeroError = 516
                        bResultado = False
                    End Try
                End If
            Else
                ' The production branch uses the same xAFIP1 types as the test branch. The
                ' differences are that it points the client at xDireccionServicioURL1, applies
                ' TimeOut, and guards each item copy.
                Dim auth As WSAFIPFE.xAFIP1.ClsFEXAuthRequest
                Dim xerr As Exception
                Dim fxres As WSAFIPFE.xAFIP1.FEXResponse_DST_pais
                Dim wsfe As WSAFIPFE.xAFIP1.Service
                auth = New WSAFIPFE.xAFIP1.ClsFEXAuthRequest
                Try
                    auth.Cuit = cuit
                    auth.Token = xtoken
                    auth.Sign = xsign
                Catch xerr
                    iUltimoNumeroError = 55
                    strUltimoMensajeError = xerr.Message
                    bResultado = False
                End Try

                If bResultado = True Then
                    Try
                        wsfe = New WSAFIPFE.xAFIP1.Service

                        If ProxyUserName = "" Then
                        Else
                            wsfe.Proxy = proxydatos()
                        End If

                        ' The endpoint must be set before the call. Otherwise the request goes to
                        ' the address built into the client class.
                        wsfe.Url = xDireccionServicioURL1
                        ' A TimeOut of 0 means "keep the client's own default". Any other value is
                        ' passed to the client's Timeout property unchanged.
                        If Me.TimeOut <> 0 Then
                            wsfe.Timeout = Me.TimeOut
                        End If


                        fxres = wsfe.FEXGetPARAM_DST_pais(auth)
                        ixerrcode = fxres.FEXErr.ErrCode
                        strxerrmsg = fxres.FEXErr.ErrMsg
                        If ixerrcode = 0 Then
                            ixPaisItemCantidad = fxres.FEXResultGet.Length
                            ixPaisItemMax = xPaisItemCantidad
                            ReDim axPais(ixPaisItemMax - 1)

                            'loop para tomar los datos
                            For ixPaisItemActual = 0 To ixPaisItemCantidad - 1
                                ' In production each item is copied under its own Try. A
                                ' failing item ends the copy and the count keeps the items
                                ' copied before it. For example, a failure at index 4 sets the
                                ' count to 4.
                                Try
                                    axPais(ixPaisItemActual).codigo = fxres.FEXResultGet(ixPaisItemActual).DST_Codigo
                                    axPais(ixPaisItemActual).ds = fxres.FEXResultGet(ixPaisItemActual).DST_Ds
                                Catch ex As Exception
                                    ixPaisItemCantidad = ixPaisItemActual
                                    Exit For
                                End Try
                            Next ixPaisItemActual
                        Else
                            bResultado = False
                        End If
                    Catch xerr
                        strUltimoMensajeError = xerr.Message
                        iUltimoNumeroError = 516
                        bResultado = False
                    End Try
                End If
            End If
        Else
            ' An invalid ticket gives False with no error number or message.
            bResultado = False
        End If
        Return bResultado
    End Function

    ''' <summary>
    ''' Loads the tax IDs of destination countries into axPaisCuit. When xVersion is 1 it hands the
    ''' whole call to xFEGetPARAM_DST_CUIT1. Any other value uses the xAFIPTest client in test mode
    ''' and the xAFIP client in production.
    ''' </summary>
    Public Function xFEGetPARAM_DST_CUIT() As Boolean
        If xVersion = 1 Then
            Return xFEGetPARAM_DST_CUIT1()
        End If
        Dim bResultado As Boolean = True
        IndiceItem = 0
        'Request Objects
        '----------------------------------------------------------------------------------------------
        Dim isPtoVta As Int32
        Dim ixPaisItemActual As Int32
        Dim ixPaisItemMax As Int32

        ixPaisItemActual = 0
        ixPaisItemMax = 0
        ' As with the country list, the count is reset first, and axPaisCuit is only rebuilt after
        ' a successful call.
        ixCuitItemCantidad = 0

        If (xTicketValido) Then
            ' Test mode here uses the separate xAFIPTest client with no Url or Timeout assigned,
            ' unlike the version-1 path.
            If (Modo = modoFiscal.Test) Then
                Dim auth As WSAFIPFE.xAFIPTest.ClsFEXAuthRequest
                Dim xerr As Exception
                Dim fxres As WSAFIPFE.xAFIPTest.FEXResponse_DST_cuit
                Dim wsfe As WSAFIPFE.xAFIPTest.Service
                auth = New WSAFIPFE.xAFIPTest.ClsFEXAuthRequest
                ' An exception while filling the auth request is reported as error 55 and skips
                ' the call.
                Try
                    auth.Cuit = cuit
                    auth.Token = xtoken
                    auth.Sign = xsign
                Catch xerr
                    iUltimoNumeroError = 55
                    strUltimoMensajeError = xerr.Message
                    bResultado = False
                End Try
                If bResultado = True Then
                    Try
                        wsfe = New WSAFIPFE.xAFIPTest.Service

                        If ProxyUserName = "" Then
                        Else
                            wsfe.Proxy = proxydatos()
                        End If

                        ' The result holds one row per destination, each with a DST_CUIT value and
                        ' a description DST_Ds.
                        fxres = wsfe.FEXGetPARAM_DST_CUIT(auth)
                        ixerrcode = fxres.FEXErr.ErrCode
                        strxerrmsg = fxres.FEXErr.ErrMsg
                        If ixerrcode = 0 Then
                            ' The tax ID count comes from the result length. A zero-length result
                            ' gives an empty axPaisCuit through ReDim with upper bound -1.
                            ixCuitItemCantidad = fxres.FEXResultGet.Length
                            ixPaisItemMax = xCuitItemCantidad
                            ReDim axPaisCuit(ixPaisItemMax - 1)

                            'loop para tomar los datos
                            For ixPaisItemActual = 0 To ixCuitItemCantidad - 1
                                ' DST_CUIT is converted to a String before it is stored, so
                                ' callers of axPaisCuit always read the tax ID as text.
                                axPaisCuit(ixPaisItemActual).cuit = CType(fxres.FEXResultGet(ixPaisItemActual).DST_CUIT, String)
                                axPaisCuit(ixPaisItemActual).ds = fxres.FEXResultGet(ixPaisItemActual).DST_Ds
                            Next ixPaisItemActual
                        Else
                            bResultado = False
                        End If
                    Catch xerr
                        ' Exceptions from the client, the call or the copy loop all land here as
                        ' error 516. Rows already copied remain in axPaisCuit.
                        strUltimoMensajeError = xerr.Message
                        iUltimoNumeroError = 516
                        bResultado = False
                    End Try
                End If
            Else
                ' The production version-0 path uses the xAFIP client and the base
                ' xDireccionServicioURL, not the URL1 address used by the version-1 methods.
                Dim auth As WSAFIPFE.xAFIP.ClsFEXAuthRequest
                Dim xerr As Exception
                Dim fxres As WSAFIPFE.xAFIP.FEXResponse_DST_cuit
                Dim wsfe As WSAFIPFE.xAFIP.Service
                auth = New WSAFIPFE.xAFIP.ClsFEXAuthRequest
                Try
                    auth.Cuit = cuit
                    auth.Token = xtoken
                    auth.Sign = xsign
                Catch xerr
                    iUltimoNumeroError = 55
                    strUltimoMensajeError = xerr.Message
                    bResultado = False
                End Try

                If bResultado = True Then
                    Try
                        wsfe = New WSAFIPFE.xAFIP.Service

                        If ProxyUserName = "" Then
                        Else
                            wsfe.Proxy = proxydatos()
                        End If

                        wsfe.Url = xDireccionServicioURL
                        ' Timeout is only overridden when TimeOut is nonzero.
                        If Me.TimeOut <> 0 Then
                            wsfe.Timeout = Me.TimeOut
                        End If

                        fxres = wsfe.FEXGetPARAM_DST_CUIT(auth)
                        ixerrcode = fxres.FEXErr.ErrCode
                        strxerrmsg = fxres.FEXErr.ErrMsg
                        ' Only a zero service code leads to the copy. A nonzero code returns False
                        ' with the code and message left in ixerrcode and strxerrmsg.
                        If ixerrcode = 0 Then
                            ixCuitItemCantidad = fxres.FEXResultGet.Length
                            ixPaisItemMax = xCuitItemCantidad
                            ReDim axPaisCuit(ixPaisItemMax - 1)

                            'loop para tomar los datos
                            For ixPaisItemActual = 0 To ixCuitItemCantidad - 1
                                axPaisCuit(ixPaisItemActual).cuit = CType(fxres.FEXResultGet(ixPaisItemActual).DST_CUIT, String)
                                axPaisCuit(ixPaisItemActual).ds = fxres.FEXResultGet(ixPaisItemActual).DST_Ds
                            Next ixPaisItemActual
                        Else
                            bResultado = False
                        End If
                    Catch xerr
                        strUltimoMensajeError = xerr.Message
                        iUltimoNumeroError = 516
                        bResultado = False
                    End Try
                End If
            End If
        Else
            bResultado = False
        End If
        Return bResultado
    End Function


    ''' <summary>
    ''' Version-1 tax ID lookup. Test mode uses the xAFIP1 client at its own URL and production uses it at
    ''' xDireccionServicioURL1, the same pair as the country lookup.
    ''' </summary>
    Public Function xFEGetPARAM_DST_CUIT1() As Boolean
        Dim bResultado As Boolean = True
        IndiceItem = 0
        'Request Objects
        '----------------------------------------------------------------------------------------------
        Dim isPtoVta As Int32
        Dim ixPaisItemActual As Int32
        Dim ixPaisItemMax As Int32

        ixPaisItemActual = 0
        ixPaisItemMax = 0
        ' The same reset rule applies here: the count is zero until a successful call, and
        ' axPaisCuit keeps its old contents on failure.
        ixCuitItemCantidad = 0

        If (xTicketValido) Then
            ' It is reached directly or through xFEGetPARAM_DST_CUIT when xVersion is 1. Both
            ' branches share the xAFIP1 types, so the response shape matches
            ' xFEGetPARAM_DST_PAIS1.
            If (Modo = modoFiscal.Test) Then
                Dim auth As xAFIP1.ClsFEXAuthRequest
                Dim xerr As Exception
                Dim fxres As xAFIP1.FEXResponse_DST_cuit
                Dim wsfe As xAFIP1.Service
                auth = New xAFIP1.ClsFEXAuthRequest
                ' An auth setup failure is error 55, as in the other FEX lookups.
                Try
                    auth.Cuit = cuit
                    auth.Token = xtoken
                    auth.Sign = xsign
                Catch xerr
                    iUltimoNumeroError = 55
                    strUltimoMensajeError = xerr.Message
                    bResultado = False
                End Try
                If bResultado = True Then
                    Try
                        wsfe = New xAFIP1.Service

                        If ProxyUserName = "" Then
                        Else
                            wsfe.Proxy = proxydatos()
                        End If

                        ' Service-level rejection comes back in FEXErr, not as an exception.
                        fxres = wsfe.FEXGetPARAM_DST_CUIT(auth)
                        ixerrcode = fxres.FEXErr.ErrCode
                        strxerrmsg = fxres.FEXErr.ErrMsg
                        If ixerrcode = 0 Then
                            ixCuitItemCantidad = fxres.FEXResultGet.Length
                            ixPaisItemMax = xCuitItemCantidad
                            ReDim axPaisCuit(ixPaisItemMax - 1)

                            'loop para tomar los datos
                            For ixPaisItemActual = 0 To ixCuitItemCantidad - 1
                                ' In this method neither branch guards the item copy. A bad row
                                ' ends the whole method with error 516 and False, unlike the
                                ' per-item handling in the production country lookup.
                                axPaisCuit(ixPaisItemActual).cuit = CType(fxres.FEXResultGet(ixPaisItemActual).DST_CUIT, String)
                                axPaisCuit(ixPaisItemActual).ds = fxres.FEXResultGet(ixPaisItemActual).DST_Ds
                            Next ixPaisItemActual
                        Else
                            bResultado = False
                        End If
                    Catch xerr
                        strUltimoMensajeError = xerr.Message
                        iUltimoNumeroError = 516
                        bResultado = False
                    End Try
                End If
            Else
                Dim auth As WSAFIPFE.xAFIP1.ClsFEXAuthRequest
                Dim xerr As Exception
                Dim fxres As WSAFIPFE.xAFIP1.FEXResponse_DST_cuit
                Dim wsfe As WSAFIPFE.xAFIP1.Service
                auth = New WSAFIPFE.xAFIP1.ClsFEXAuthRequest
                Try
                    auth.Cuit = cuit
                    auth.Token = xtoken
                    auth.Sign = xsign
                Catch xerr
                    iUltimoNumeroError = 55
                    strUltimoMensajeError = xerr.Message
                    bResultado = False
                End Try

                If bResultado = True Then
                    Try
                        wsfe = New WSAFIPFE.xAFIP1.Service

                        If ProxyUserName = "" Then
                        Else
                            wsfe.Proxy = proxydatos()
                        End If

                        ' The production branch sends the request to xDireccionServicioURL1 and
                        ' applies TimeOut only when it is nonzero.
                        wsfe.Url = xDireccionServicioURL1
                        If Me.TimeOut <> 0 Then
                            wsfe.Timeout = Me.TimeOut
                        End If

                        fxres = wsfe.FEXGetPARAM_DST_CUIT(auth)
                        ixerrcode = fxres.FEXErr.ErrCode
                        strxerrmsg = fxres.FEXErr.ErrMsg
                        If ixerrcode = 0 Then
                            ixCuitItemCantidad = fxres.FEXResultGet.Length
                            ixPaisItemMax = xCuitItemCantidad
                            ReDim axPaisCuit(ixPaisItemMax - 1)

                            'loop para tomar los datos
                            For ixPaisItemActual = 0 To ixCuitItemCantidad - 1
                                axPaisCuit(ixPaisItemActual).cuit = CType(fxres.FEXResultGet(ixPaisItemActual).DST_CUIT, String)
                                axPaisCuit(ixPaisItemActual).ds = fxres.FEXResultGet(ixPaisItemActual).DST_Ds
                            Next ixPaisItemActual
                        Else
                            bResultado = False
                        End If
                    Catch xerr
                        strUltimoMensajeError = xerr.Message
                        iUltimoNumeroError = 516
                        bResultado = False
                    End Try
                End If
            End If
        Else
            ' Without a valid FEX ticket the method returns False at once.
            bResultado = False
        End If
        Return bResultado
    End Function

    ''' <summary>
    ''' Loads the currencies the SEG service accepts into aSMoneda, including each currency's
    ''' validity window. It runs the same pipeline as the FEX lookups but depends on the SEG ticket
    ''' and credentials.
    ''' </summary>
    Public Function SEGGetPARAM_MON() As Boolean
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        'SEGGetPARAM_MON
        ' Recupera el código y la descripción de las monedas para comercio exterior admitidas
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Dim bResultado As Boolean = True
        IndiceItem = 0
        '----------------------------------------------------------------------------------------------
        Dim isPtoVta As Int32
        Dim isPtoVtaItemActual As Int32
        Dim isPtoVtaItemMax As Int32

        isPtoVtaItemActual = 0
        isPtoVtaItemMax = 0
        ' The currency count is zeroed first, and aSMoneda is only rebuilt on success, so a
        ' failure reports zero currencies while the old array stays in place.
        isMonedaItemCantidad = 0

        ' SEG calls are gated by sTicketValido and authenticate with stoken and ssign, which are
        ' separate from the FEX ticket. A valid FEX ticket alone is not enough here.
        If (sTicketValido) Then
            If (Modo = modoFiscal.Test) Then
                Dim auth As WSAFIPFE.sAFIPTest.ClsSEGAuthRequest
                Dim xerr As Exception
                Dim fxres As WSAFIPFE.sAFIPTest.SEGResponse_Mon
                Dim wsfe As WSAFIPFE.sAFIPTest.Service
                auth = New WSAFIPFE.sAFIPTest.ClsSEGAuthRequest
                ' Filling the SEG auth request is guarded on its own, and a failure is error 55.
                Try
                    auth.Cuit = cuit
                    auth.Token = stoken
                    auth.Sign = ssign
                Catch xerr
                    iUltimoNumeroError = 55
                    strUltimoMensajeError = xerr.Message
                    bResultado = False
                End Try

                If bResultado = True Then
                    Try
                        wsfe = New WSAFIPFE.sAFIPTest.Service

                        If ProxyUserName = "" Then
                        Else
                            wsfe.Proxy = proxydatos()
                        End If

                        ' The response carries both an error block and an events block. Both are
                        ' stored before the error code is checked, so the event code and message
                        ' are available even when the call fails.
                        fxres = wsfe.SEGGetPARAM_MON(auth)

                        iserrcode = fxres.SEGErr.ErrCode
                        strserrmsg = fxres.SEGErr.ErrMsg
                        ' If the response has no SEGEvents object, reading EventCode throws, and
                        ' the outer Catch reports error 516 even when ErrCode was 0.
                        isEventCode = fxres.SEGEvents.EventCode
                        strsEventMsg = fxres.SEGEvents.EventMsg
                        If iserrcode = 0 Then
                            ' With N currencies the array gets upper bound N-1. For example, 3
                            ' rows give indices 0 to 2, and 0 rows give an empty array.
                            isMonedaItemCantidad = fxres.SEGResultGet.Length
                            isPtoVtaItemMax = sMonedaItemCantidad
                            ReDim aSMoneda(isPtoVtaItemMax - 1)

                            For isPtoVtaItemActual = 0 To sMonedaItemCantidad - 1
                                ' Each row keeps its id, its description and its validity start
                                ' and end (Vig_Desde, Vig_hasta), copied as the service sends
                                ' them.
                                aSMoneda(isPtoVtaItemActual).id = fxres.SEGResultGet(isPtoVtaItemActual).Mon_Id

                                aSMoneda(isPtoVtaItemActual).ds = fxres.SEGResultGet(isPtoVtaItemActual).Mon_Ds
                                aSMoneda(isPtoVtaItemActual).Vig_Desde = fxres.SEGResultGet(isPtoVtaItemActual).Mon_vig_desde
                                aSMoneda(isPtoVtaItemActual).Vig_hasta = fxres.SEGResultGet(isPtoVtaItemActual).Mon_vig_hasta
                            Next isPtoVtaItemActual
                        Else
                            bResultado = False
                        End If
                    Catch xerr
                        ' Any exception from the client or the response is error 516, and rows
                        ' copied before it stay in aSMoneda.
                        strUltimoMensajeError = xerr.Message
                        iUltimoNumeroError = 516
                        bResultado = False
                    End Try
                End If
            Else
                ' Production SEG uses the sAFIP client. Unlike the FEX production branches, it
                ' sets neither Url nor Timeout, so the client's built-in endpoint and default
                ' timeout apply.
                Dim auth As WSAFIPFE.sAFIP.ClsSEGAuthRequest
                Dim xerr As Exception
                Dim fxres As WSAFIPFE.sAFIP.SEGResponse_Mon
                Dim wsfe As WSAFIPFE.sAFIP.Service
                auth = New WSAFIPFE.sAFIP.ClsSEGAuthRequest
                Try
                    auth.Cuit = cuit
                    auth.Token = stoken
                    auth.Sign = ssign
                Catch xerr
                    iUltimoNumeroError = 55
                    strUltimoMensajeError = xerr.Message
                    bResultado = False
                End Try

                If bResultado = True Then
                    Try
                        wsfe = New WSAFIPFE.sAFIP.Service

                        ' Proxy handling matches the other lookups: an empty ProxyUserName leaves
                        ' the client's default in place.
                        If ProxyUserName = "" Then
                        Else
                            wsfe.Proxy = proxydatos()
                        End If

                        fxres = wsfe.SEGGetPARAM_MON(auth)

                        iserrcode = fxres.SEGErr.ErrCode
                        strserrmsg = fxres.SEGErr.ErrMsg
                        isEventCode = fxres.SEGEvents.EventCode
                        strsEventMsg = fxres.SEGEvents.EventMsg
                        ' A nonzero iserrcode returns False without setting iUltimoNumeroError.
                        ' The SEG code and message stay in iserrcode and strserrmsg.
                        If iserrcode = 0 Then
                            isMonedaItemCantidad = fxres.SEGResultGet.Length
                            isPtoVtaItemMax = sMonedaItemCantidad
                            ReDim aSMoneda(isPtoVtaItemMax - 1)

                            For isPtoVtaItemActual = 0 To sMonedaItemCantidad - 1
                                aSMoneda(isPtoVtaItemActual).id = fxres.SEGResultGet(isPtoVtaItemActual).Mon_Id

                                aSMoneda(isPtoVtaItemActual).ds = fxres.SEGResultGet(isPtoVtaItemActual).Mon_Ds
                                aSMoneda(isPtoVtaItemActual).Vig_Desde = fxres.SEGResultGet(isPtoVtaItemActual).Mon_vig_desde
                                aSMoneda(isPtoVtaItemActual).Vig_hasta = fxres.SEGResultGet(isPtoVtaItemActual).Mon_vig_hasta
                            Next isPtoVtaItemActual
                        Else
                            bResultado = False
                        End If
                    Catch xerr
                        strUltimoMensajeError = xerr.Message
                        iUltimoNumeroError = 516
                        bResultado = False
                    End Try
                End If
            End If
        Else
            ' Without a valid SEG ticket the method returns False without calling the service.
            bResultado = False
        End If
        Return bResultado
    End Function

    ''' <summary>
    ''' Loads the enabled voucher types into aSTipo_cpte, each with an id, a description and a
    ''' validity window. It uses the SEG ticket and credentials, and it reports its own error
    ''' numbers, 56 and 517, rather than the 55 and 516 used elsewhere.
    ''' </summary>
    Public Function SEGGetPARAM_Tipo_cbte() As Boolean
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        'SEGGetPARAM_Tipo_cbte
        ' Recupera el código y la descripción
        ' de los tipos de comprobantes habilitados.
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Dim bResultado As Boolean = True
        IndiceItem = 0
        '----------------------------------------------------------------------------------------------
        Dim isTipo_cpteItemActual As Int32
        Dim isTipo_cpteItemMax As Int32

        isTipo_cpteItemActual = 0
        isTipo_cpteItemMax = 0
        ' The count is reset first, and aSTipo_cpte is only rebuilt after a zero service code.
        isTipo_CbteItemCantidad = 0

        If (sTicketValido) Then
            If (Modo = modoFiscal.Test) Then
                Dim auth As WSAFIPFE.sAFIPTest.ClsSEGAuthRequest

                Dim xerr As Exception

                Dim fxres As WSAFIPFE.sAFIPTest.SEGResponse_Tipo_Cbte
                Dim wsfe As WSAFIPFE.sAFIPTest.Service
                auth = New WSAFIPFE.sAFIPTest.ClsSEGAuthRequest
                ' An auth setup failure here is error 56.
                Try
                    auth.Cuit = cuit
                    auth.Token = stoken
                    auth.Sign = ssign
                Catch xerr
                    iUltimoNumeroError = 56
                    strUltimoMensajeError = xerr.Message
                    bResultado = False
                End Try

                If bResultado = True Then
                    Try
                        wsfe = New WSAFIPFE.sAFIPTest.Service

                        If ProxyUserName = "" Then
                        Else
                            wsfe.Proxy = proxydatos()
                        End If

                        ' The SEG error block is stored in iberrcode and strberrmsg, not in
                        ' iserrcode and strserrmsg, and this method never reads the events block.
                        ' Callers must check iberrcode for the service's reason.
                        fxres = wsfe.SEGGetPARAM_Tipo_Cbte(auth)
                        iberrcode = fxres.SEGErr.ErrCode
                        strberrmsg = fxres.SEGErr.ErrMsg
                        iberrcode = fxres.SEGErr.ErrCode
                        strberrmsg = fxres.SEGErr.ErrMsg
                        If iberrcode = 0 Then
                            ' The bound comes directly from the stored count. For example, 5
                            ' voucher types give ReDim aSTipo_cpte(4), which means indices 0 to 4,
                            ' and 0 types give ReDim with bound -1, an empty array.
                            isTipo_CbteItemCantidad = fxres.SEGResultGet.Length
                            isTipo_cpteItemMax = isTipo_CbteItemCantidad
                            ReDim aSTipo_cpte(isTipo_cpteItemMax - 1)
                            'This loop add Tipo_cpte
                            For isTipo_cpteItemActual = 0 To sTipo_CbteItemCantidad - 1
                                ' A failure while copying any row ends the method through the
                                ' outer Catch with error 517, and earlier rows stay filled.
                                aSTipo_cpte(isTipo_cpteItemActual).id = fxres.SEGResultGet(isTipo_cpteItemActual).Cbte_Id
                                aSTipo_cpte(isTipo_cpteItemActual).ds = fxres.SEGResultGet(isTipo_cpteItemActual).Cbte_Ds
                                aSTipo_cpte(isTipo_cpteItemActual).Vig_Desde = fxres.SEGResultGet(isTipo_cpteItemActual).Cbte_vig_desde
                                aSTipo_cpte(isTipo_cpteItemActual).Vig_hasta = fxres.SEGResultGet(isTipo_cpteItemActual).Cbte_vig_hasta
                            Next isTipo_cpteItemActual
                        Else
                            bResultado = False
                        End If
                    Catch xerr
                        ' Exceptions from the client, the call or the copy are reported as 517.
                        strUltimoMensajeError = xerr.Message
                        iUltimoNumeroError = 517
                        bResultado = False
                    End Try
                End If
            Else
                ' Production uses the sAFIP client with no Url or Timeout override, the same as
                ' the currency lookup.
                Dim auth As WSAFIPFE.sAFIP.ClsSEGAuthRequest
                Dim xerr As Exception
                Dim fxres As WSAFIPFE.sAFIP.SEGResponse_Tipo_Cbte
                Dim wsfe As WSAFIPFE.sAFIP.Service
                auth = New WSAFIPFE.sAFIP.ClsSEGAuthRequest
                Try
                    auth.Cuit = cuit
                    auth.Token = stoken
                    auth.Sign = ssign
                Catch xerr
                    ' Error 56 means the auth request could not be filled, and the call is
                    ' skipped.
                    iUltimoNumeroError = 56
                    strUltimoMensajeError = xerr.Message
                    bResultado = False
                End Try

                If bResultado = True Then
                    Try
                        wsfe = New WSAFIPFE.sAFIP.Service

                        If ProxyUserName = "" Then
                        Else
                            wsfe.Proxy = proxydatos()
                        End If

                        fxres = wsfe.SEGGetPARAM_Tipo_Cbte(auth)
                        iberrcode = fxres.SEGErr.ErrCode
                        strberrmsg = fxres.SEGErr.ErrMsg
                        iberrcode = fxres.SEGErr.ErrCode
                        strberrmsg = fxres.SEGErr.ErrMsg
                        ' Only a zero code leads to the copy. Otherwise the method returns False
                        ' with the reason left in iberrcode and strberrmsg.
                        If iberrcode = 0 Then
                            isTipo_CbteItemCantidad = fxres.SEGResultGet.Length
                            isTipo_cpteItemMax = isTipo_CbteItemCantidad
                            ReDim aSTipo_cpte(isTipo_cpteItemMax - 1)
                            'This loop add Tipo_cpte
                            For isTipo_cpteItemActual = 0 To sTipo_CbteItemCantidad - 1
                                aSTipo_cpte(isTipo_cpteItemActual).id = fxres.SEGResultGet(isTipo_cpteItemActual).Cbte_Id
                                aSTipo_cpte(isTipo_cpteItemActual).ds = fxres.SEGResultGet(isTipo_cpteItemActual).Cbte_Ds
                                aSTipo_cpte(isTipo_cpteItemActual).Vig_Desde = fxres.SEGResultGet(isTipo_cpteItemActual).Cbte_vig_desde
                                aSTipo_cpte(isTipo_cpteItemActual).Vig_hasta = fxres.SEGResultGet(isTipo_cpteItemActual).Cbte_vig_hasta
                            Next isTipo_cpteItemActual
                        Else
                            bResultado = False
                        End If
                    Catch xerr
                        strUltimoMensajeError = xerr.Message
                        ' Production exceptions use the same 517 number as test mode.
                        iUltimoNumeroError = 517
                        bResultado = False
                    End Try
                End If
            End If
        Else
            ' An invalid SEG ticket returns False with no error number set.
            bResultado = False
        End If
        ' True here means the ticket was valid, the auth request was built, the service returned
        ' code 0 and every row was copied.
        Return bResultado
    End Function

End Class
