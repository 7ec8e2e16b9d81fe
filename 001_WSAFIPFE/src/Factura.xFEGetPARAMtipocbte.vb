' Loads reference tables (currencies, voucher types, activities and units of measure) from the web
' service into arrays held on the Factura class. Each method that reaches the service follows the
' same path: it requires xTicketValido, builds a ClsFEXAuthRequest from cuit, xtoken and xsign,
' and picks the test or production Service class by Modo. It then attaches a proxy, URL and
' timeout where configured, calls the matching FEXGetPARAM operation and copies each returned row
' into a class-level array plus its count field. xVersion decides which generation of proxy
' classes and which operation names are used. Outcome is a Boolean, with local failures in
' iUltimoNumeroError/strUltimoMensajeError and the service's own error in ixerrcode/strxerrmsg.
Imports System.Xml.XPath
Imports System.Data.OleDb
Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Cryptography.Pkcs
Imports System.Security.Cryptography
Imports MySql.Data
Imports MySql.Data.MySqlClient

Partial Public Class Factura
#Region "Declaraciones generales"


    'variables de lectura

#End Region


#Region "leer informacion para parametros"
    ''' <summary>
    ''' Loads the currency table into axMoneda and ixMonedaItemCantidad, using the xAFIP1 classes in
    ''' both modes. It returns True only when the ticket is valid, the auth request is built, the
    ''' call completes and the service reports error code 0. Otherwise it returns False, with the
    ''' reason in iUltimoNumeroError/strUltimoMensajeError for local failures or in
    ''' ixerrcode/strxerrmsg for service errors.
    ''' </summary>
    Friend Function xFEGetPARAM_MON1() As Boolean
        Dim bsalir As Boolean = True 'ok si inicia
        ' IndiceItem is reset on every call, whichever branch follows, so callers iterating items
        ' start again from 0.
        IndiceItem = 0 '
        'setear linkeo al servidor
        Dim ixIndiceFor, ytmCantidadPedida As Integer
        ytmCantidadPedida = 0
        ixIndiceFor = 0
        ' The count is zeroed before any check, so after a refused or failed call
        ' ixMonedaItemCantidad reads 0 while axMoneda may still hold an earlier table.
        ixMonedaItemCantidad = 0
        ' Without a valid ticket the method returns False straight away and sets no error number
        ' or message; token and sign must come from an earlier authentication step.
        If xTicketValido = True Then
            ' Test mode leaves Url and Timeout at the Service object's own defaults; only the
            ' production branch below sets them.
            If Modo = modoFiscal.Test Then
                Dim FEXAuthRequest As New xAFIP1.ClsFEXAuthRequest
                ' A failure while filling the auth header is reported as error 55, and bsalir then
                ' keeps the service call from running.
                Try
                    FEXAuthRequest.Cuit = cuit
                    FEXAuthRequest.Token = xtoken ' ""
                    FEXAuthRequest.Sign = xsign ' ""
                Catch exi As Exception
                    iUltimoNumeroError = 55
                    strUltimoMensajeError = exi.Message
                    bsalir = False
                End Try
                If bsalir = True Then

                    Dim FEXResul2 As xAFIP1.FEXResponse_Mon
                    Try
                        Dim Wsfexh As New xAFIP1.Service
                        'cliente
                        If ProxyUserName = "" Then
                            '  si usuario proxy vacio no se usa el proxy
                        Else
                            'con proxy
                            Wsfexh.Proxy = proxydatos()
                        End If
                        ' The call is synchronous; any transport or SOAP exception, or a response
                        ' with no FEXErr, ends in the Catch below as error 516.
                        FEXResul2 = Wsfexh.FEXGetPARAM_MON(FEXAuthRequest)
                        ' The service's error code and message are stored even on success. A
                        ' nonzero code makes the method return False without touching
                        ' iUltimoNumeroError, so callers must check ixerrcode/strxerrmsg for that
                        ' case.
                        ixerrcode = FEXResul2.FEXErr.ErrCode
                        strxerrmsg = FEXResul2.FEXErr.ErrMsg
                        If ixerrcode = 0 Then
                            ' With error code 0 but a Nothing FEXResultGet, reading Length throws
                            ' and the call is reported as 516.
                            ixMonedaItemCantidad = FEXResul2.FEXResultGet.Length
                            ' The ReDim bound is read from xMonedaItemCantidad while the loop runs
                            ' to ixMonedaItemCantidad, so both must give the same count for every
                            ' index to fit.
                            ytmCantidadPedida = xMonedaItemCantidad
                            ' ReDim without Preserve discards the previous table. For 3 currencies
                            ' the bound is 2 and indices 0..2 are filled. An empty result gives
                            ' ReDim axMoneda(-1), a zero-length array, and the loop runs no times.
                            ReDim axMoneda(ytmCantidadPedida - 1)
                            For ixIndiceFor = 0 To ixMonedaItemCantidad - 1
                                ' Rows are copied by position, keeping the service's order; a
                                ' Nothing row would throw here and end the whole call as 516.
                                axMoneda(ixIndiceFor).id = FEXResul2.FEXResultGet(ixIndiceFor).Mon_Id
                                axMoneda(ixIndiceFor).ds = FEXResul2.FEXResultGet(ixIndiceFor).Mon_Ds
                                axMoneda(ixIndiceFor).Vig_Desde = FEXResul2.FEXResultGet(ixIndiceFor).Mon_vig_desde
                                axMoneda(ixIndiceFor).Vig_hasta = FEXResul2.FEXResultGet(ixIndiceFor).Mon_vig_hasta
                            Next ixIndiceFor

                        Else
                            bsalir = False
                        End If
                    Catch ex As Exception
                        ' Any exception during the call or the copy is reported as 516 with its
                        ' message; axMoneda may then be only partly filled.
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 516
                        bsalir = False
                    End Try
                End If
            Else '//modo produccion
                '//cargar parametros de la conexion /objeto principal de esta rutina
                Dim FEXAuthRequest As New WSAFIPFE.xAFIP1.ClsFEXAuthRequest
                Try
                    FEXAuthRequest.Cuit = cuit
                    FEXAuthRequest.Token = xtoken ' ""
                    FEXAuthRequest.Sign = xsign ' ""
                Catch exi As Exception
                    iUltimoNumeroError = 55
                    strUltimoMensajeError = exi.Message
                    bsalir = False
                End Try
                If bsalir = True Then

                    Dim FEXResul2 As WSAFIPFE.xAFIP1.FEXResponse_Mon
                    Try
                        Dim Wsfexm As New WSAFIPFE.xAFIP1.Service
                        'cliente
                        If ProxyUserName = "" Then
                            '  si usuario proxy vacio no se usa el proxy
                        Else
                            'con proxy
                            Wsfexm.Proxy = proxydatos()
                        End If
                        ' Production targets xDireccionServicioURL1, the address used with the
                        ' xAFIP1 classes; version 0 methods use xDireccionServicioURL instead.
                        Wsfexm.Url = xDireccionServicioURL1
                        ' A TimeOut of 0 keeps the Service object's default; any other value
                        ' replaces it.
                        If TimeOut = 0 Then
                        Else
                            'tiempotimeout
                            Wsfexm.Timeout = TimeOut
                        End If
                        ' Same contract as in test mode: error code 0 means FEXResultGet holds the
                        ' currency rows.
                        FEXResul2 = Wsfexm.FEXGetPARAM_MON(FEXAuthRequest)
                        ixerrcode = FEXResul2.FEXErr.ErrCode
                        strxerrmsg = FEXResul2.FEXErr.ErrMsg
                        If ixerrcode = 0 Then
                            ixMonedaItemCantidad = FEXResul2.FEXResultGet.Length
                            ytmCantidadPedida = xMonedaItemCantidad
                            ' Same sizing rule as the test branch, so an empty list again yields a
                            ' zero-length axMoneda.
                            ReDim axMoneda(ytmCantidadPedida - 1)
                            For ixIndiceFor = 0 To ixMonedaItemCantidad - 1
                                axMoneda(ixIndiceFor).id = FEXResul2.FEXResultGet(ixIndiceFor).Mon_Id
                                axMoneda(ixIndiceFor).ds = FEXResul2.FEXResultGet(ixIndiceFor).Mon_Ds
                                axMoneda(ixIndiceFor).Vig_Desde = FEXResul2.FEXResultGet(ixIndiceFor).Mon_vig_desde
                                axMoneda(ixIndiceFor).Vig_hasta = FEXResul2.FEXResultGet(ixIndiceFor).Mon_vig_hasta
                            Next ixIndiceFor

                        Else
                            bsalir = False
                        End If
                    Catch ex As Exception
                        ' Production failures share code 516 with test mode, so the message text
                        ' is the only way to tell them apart.
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 516
                        bsalir = False
                    End Try
                End If
            End If
        Else
            ' An invalid ticket also yields False in production and test alike, with no error
            ' fields set.
            bsalir = False
        End If
        Return bsalir
    End Function

    ''' <summary>
    ''' Public entry point for the voucher-type table. xVersion 1 is routed to
    ''' xFEGetPARAM_tipo_cbte1. Any other value, 0 included, runs the body below with the xAFIPTest
    ''' (test) and xAFIP (production) classes and the FEXGetPARAM_Tipo_Cbte operation, filling
    ''' axTipo_cbte and ixTipo_CbteItemCantidad.
    ''' </summary>
    Public Function xFEGetPARAM_tipo_cbte() As Boolean
        ' Returning here means none of the resets below run for version 1; the delegate performs
        ' its own.
        If xVersion = 1 Then
            Return xFEGetPARAM_tipo_cbte1()
        End If
        Dim bsalir As Boolean = True 'ok si inicia
        IndiceItem = 0 '
        'setear linkeo al servidor
        Dim ixIndiceFor, ytmCantidadPedida As Integer
        ytmCantidadPedida = 0
        ixIndiceFor = 0
        'obtener TIPOCBTE
        ixTipo_CbteItemCantidad = 0
        ' The ticket check comes before any network work, so a False here costs no request.
        If xTicketValido = True Then
            If Modo = modoFiscal.Test Then
                ' Test and production use different generated namespaces in this version, so
                ' request and response types are declared per branch and cannot be shared.
                Dim FEXAuthRequest As New WSAFIPFE.xAFIPTest.ClsFEXAuthRequest
                Dim FEXResul2 As WSAFIPFE.xAFIPTest.FEXResponse_Tipo_Cbte
                ' Error 55 again marks a failure while filling the auth header.
                Try
                    FEXAuthRequest.Cuit = cuit
                    FEXAuthRequest.Token = xtoken ' ""
                    FEXAuthRequest.Sign = xsign ' ""
                Catch exi As Exception
                    iUltimoNumeroError = 55
                    strUltimoMensajeError = exi.Message
                    bsalir = False
                End Try
                If bsalir = True Then
                    Try
                        Dim Wsfexh As New WSAFIPFE.xAFIPTest.Service
                        'cliente
                        If ProxyUserName = "" Then
                            '  si usuario proxy vacio no se usa el proxy
                        Else
                            'con proxy
                            Wsfexh.Proxy = proxydatos()
                        End If
                        ' The service's code and message are kept in ixerrcode/strxerrmsg; only
                        ' code 0 leads to the copy below.
                        FEXResul2 = Wsfexh.FEXGetPARAM_Tipo_Cbte(FEXAuthRequest)
                        ixerrcode = FEXResul2.FEXErr.ErrCode
                        strxerrmsg = FEXResul2.FEXErr.ErrMsg
                        If ixerrcode = 0 Then
                            ixTipo_CbteItemCantidad = FEXResul2.FEXResultGet.Length
                            ytmCantidadPedida = xTipo_CbteItemCantidad
                            ' Sized like the currency table: for 5 returned types the bound is 4,
                            ' and an empty list gives a zero-length array.
                            ReDim axTipo_cbte(ytmCantidadPedida - 1)
                            For ixIndiceFor = 0 To ixTipo_CbteItemCantidad - 1
                                ' axTipo_cbte is also filled by xFEXGetPARAM_Actividades, so its
                                ' contents are those of whichever method last succeeded.
                                axTipo_cbte(ixIndiceFor).id = FEXResul2.FEXResultGet(ixIndiceFor).Cbte_Id
                                axTipo_cbte(ixIndiceFor).ds = FEXResul2.FEXResultGet(ixIndiceFor).Cbte_Ds
                                axTipo_cbte(ixIndiceFor).Vig_Desde = FEXResul2.FEXResultGet(ixIndiceFor).Cbte_vig_desde
                                axTipo_cbte(ixIndiceFor).Vig_hasta = FEXResul2.FEXResultGet(ixIndiceFor).Cbte_vig_hasta
                            Next ixIndiceFor

                        Else
                            bsalir = False
                        End If
                    Catch ex As Exception
                        ' Exceptions from the call or the copy become error 516, leaving
                        ' axTipo_cbte possibly partly filled.
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 516
                        bsalir = False
                    End Try
                End If
            Else '//modo produccion
                Dim FEXAuthRequest As New WSAFIPFE.xAFIP.ClsFEXAuthRequest
                Dim FEXResul2 As WSAFIPFE.xAFIP.FEXResponse_Tipo_Cbte
                Try
                    FEXAuthRequest.Cuit = cuit
                    FEXAuthRequest.Token = xtoken ' ""
                    FEXAuthRequest.Sign = xsign ' ""
                Catch exi As Exception
                    iUltimoNumeroError = 55
                    strUltimoMensajeError = exi.Message
                    bsalir = False
                End Try
                If bsalir = True Then
                    Try
                        ' Production in version 0 uses the xAFIP classes, separate from the
                        ' xAFIPTest ones used above.
                        Dim Wsfexm As New WSAFIPFE.xAFIP.Service
                        'cliente
                        If ProxyUserName = "" Then
                            '  si usuario proxy vacio no se usa el proxy
                        Else
                            'con proxy
                            Wsfexm.Proxy = proxydatos()
                        End If
                        ' Version 0 production goes to xDireccionServicioURL, not the URL1 address
                        ' paired with xAFIP1.
                        Wsfexm.Url = xDireccionServicioURL
                        ' TimeOut 0 keeps the default timeout, as in the currency call.
                        If TimeOut = 0 Then
                        Else
                            'tiempotimeout
                            Wsfexm.Timeout = TimeOut
                        End If
                        ' Same operation name as in test mode; only the namespace and URL differ.
                        FEXResul2 = Wsfexm.FEXGetPARAM_Tipo_Cbte(FEXAuthRequest)
                        ixerrcode = FEXResul2.FEXErr.ErrCode
                        strxerrmsg = FEXResul2.FEXErr.ErrMsg
                        If ixerrcode = 0 Then
                            ixTipo_CbteItemCantidad = FEXResul2.FEXResultGet.Length
                            ytmCantidadPedida = xTipo_CbteItemCantidad
                            ' ReDim drops the previous table before the loop repopulates it.
                            ReDim axTipo_cbte(ytmCantidadPedida - 1)
                            For ixIndiceFor = 0 To ixTipo_CbteItemCantidad - 1
                                axTipo_cbte(ixIndiceFor).id = FEXResul2.FEXResultGet(ixIndiceFor).Cbte_Id
                                axTipo_cbte(ixIndiceFor).ds = FEXResul2.FEXResultGet(ixIndiceFor).Cbte_Ds
                                axTipo_cbte(ixIndiceFor).Vig_Desde = FEXResul2.FEXResultGet(ixIndiceFor).Cbte_vig_desde
                                axTipo_cbte(ixIndiceFor).Vig_hasta = FEXResul2.FEXResultGet(ixIndiceFor).Cbte_vig_hasta
                            Next ixIndiceFor

                        Else
                            bsalir = False
                        End If
                    Catch ex As Exception
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 516
                        bsalir = False
                    End Try
                End If
            End If
        Else
            ' An invalid ticket returns False with no error fields set.
            bsalir = False
        End If
        Return bsalir 'end function xGetPARAM_tipo_cbte
    End Function
    ''' <summary>
    ''' Version 1 voucher types. Both modes use the xAFIP1 classes and the FEXGetPARAM_Cbte_Tipo
    ''' operation, whose response type is FEXResponse_Cbte_Tipo rather than version 0's Tipo_Cbte.
    ''' It fills the same axTipo_cbte fields, so callers read one array whichever version ran.
    ''' </summary>
    Friend Function xFEGetPARAM_tipo_cbte1() As Boolean
        Dim bsalir As Boolean = True 'ok si inicia
        IndiceItem = 0
        Dim ixIndiceFor, ytmCantidadPedida As Integer
        ytmCantidadPedida = 0
        ixIndiceFor = 0
        'obtener TIPOCBTE
        ixTipo_CbteItemCantidad = 0
        ' Refused without a valid ticket, with no error number set.
        If xTicketValido = True Then
            If Modo = modoFiscal.Test Then
                Dim FEXAuthRequest As New xAFIP1.ClsFEXAuthRequest
                Try
                    FEXAuthRequest.Cuit = cuit
                    FEXAuthRequest.Token = xtoken ' ""
                    FEXAuthRequest.Sign = xsign ' ""
                Catch exi As Exception
                    iUltimoNumeroError = 55
                    strUltimoMensajeError = exi.Message
                    bsalir = False
                End Try
                ' bsalir is still True only when the auth fields were set without error.
                If bsalir = True Then
                    Dim FEXResul2 As xAFIP1.FEXResponse_Cbte_Tipo
                    Try
                        ' In test mode no Url or Timeout is set, so the Service object's defaults
                        ' apply.
                        Dim Wsfexh As New xAFIP1.Service
                        If ProxyUserName = "" Then
                            '  si usuario proxy vacio no se usa el proxy
                        Else
                            'con proxy
                            Wsfexh.Proxy = proxydatos()
                        End If
                        ' The operation name differs from version 0, but the row fields Cbte_Id,
                        ' Cbte_Ds and the validity dates match.
                        FEXResul2 = Wsfexh.FEXGetPARAM_Cbte_Tipo(FEXAuthRequest)
                        ixerrcode = FEXResul2.FEXErr.ErrCode
                        strxerrmsg = FEXResul2.FEXErr.ErrMsg
                        If ixerrcode = 0 Then
                            ixTipo_CbteItemCantidad = FEXResul2.FEXResultGet.Length
                            ytmCantidadPedida = xTipo_CbteItemCantidad
                            ' Same sizing and empty-list behaviour as the version 0 method.
                            ReDim axTipo_cbte(ytmCantidadPedida - 1)
                            For ixIndiceFor = 0 To ixTipo_CbteItemCantidad - 1
                                axTipo_cbte(ixIndiceFor).id = FEXResul2.FEXResultGet(ixIndiceFor).Cbte_Id
                                axTipo_cbte(ixIndiceFor).ds = FEXResul2.FEXResultGet(ixIndiceFor).Cbte_Ds
                                axTipo_cbte(ixIndiceFor).Vig_Desde = FEXResul2.FEXResultGet(ixIndiceFor).Cbte_vig_desde
                                axTipo_cbte(ixIndiceFor).Vig_hasta = FEXResul2.FEXResultGet(ixIndiceFor).Cbte_vig_hasta
                            Next ixIndiceFor

                        Else
                            bsalir = False
                        End If
                    Catch ex As Exception
                        ' Call or copy exceptions become error 516.
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 516
                        bsalir = False
                    End Try
                End If
            Else '//modo produccion
                '//cargar parametros de la conexion /objeto principal de esta rutina
                Dim FEXAuthRequest As New WSAFIPFE.xAFIP1.ClsFEXAuthRequest
                Try
                    FEXAuthRequest.Cuit = cuit
                    FEXAuthRequest.Token = xtoken ' ""
                    FEXAuthRequest.Sign = xsign ' ""
                Catch exi As Exception
                    iUltimoNumeroError = 55
                    strUltimoMensajeError = exi.Message
                    bsalir = False
                End Try
                If bsalir = True Then
                    Dim FEXResul2 As WSAFIPFE.xAFIP1.FEXResponse_Cbte_Tipo
                    Try
                        Dim Wsfexm As New WSAFIPFE.xAFIP1.Service
                        'cliente
                        If ProxyUserName = "" Then
                            '  si usuario proxy vacio no se usa el proxy
                        Else
                            'con proxy
                            Wsfexm.Proxy = proxydatos()
                        End If
                        ' Production uses xDireccionServicioURL1, matching the xAFIP1 classes.
                        Wsfexm.Url = xDireccionServicioURL1
                        ' A TimeOut of 0 keeps the default timeout.
                        If TimeOut = 0 Then
                        Else
                            'tiempotimeout
                            Wsfexm.Timeout = TimeOut
                        End If
                        ' Service errors are left in ixerrcode/strxerrmsg and make the method
                        ' return False.
                        FEXResul2 = Wsfexm.FEXGetPARAM_Cbte_Tipo(FEXAuthRequest)
                        ixerrcode = FEXResul2.FEXErr.ErrCode
                        strxerrmsg = FEXResul2.FEXErr.ErrMsg
                        If ixerrcode = 0 Then
                            ixTipo_CbteItemCantidad = FEXResul2.FEXResultGet.Length
                            ytmCantidadPedida = xTipo_CbteItemCantidad
                            ' A previous table in axTipo_cbte is discarded here.
                            ReDim axTipo_cbte(ytmCantidadPedida - 1)
                            For ixIndiceFor = 0 To ixTipo_CbteItemCantidad - 1
                                axTipo_cbte(ixIndiceFor).id = FEXResul2.FEXResultGet(ixIndiceFor).Cbte_Id
                                axTipo_cbte(ixIndiceFor).ds = FEXResul2.FEXResultGet(ixIndiceFor).Cbte_Ds
                                axTipo_cbte(ixIndiceFor).Vig_Desde = FEXResul2.FEXResultGet(ixIndiceFor).Cbte_vig_desde
                                axTipo_cbte(ixIndiceFor).Vig_hasta = FEXResul2.FEXResultGet(ixIndiceFor).Cbte_vig_hasta
                            Next ixIndiceFor

                        Else
                            bsalir = False
                        End If
                    Catch ex As Exception
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 516
                        bsalir = False
                    End Try
                End If
            End If
        Else
            ' An invalid ticket returns False with no error fields set.
            bsalir = False
        End If
        Return bsalir 'end function xGetPARAM_tipo_cbte
    End Function


    ''' <summary>
    ''' Loads the activities table, available only with xVersion other than 0 and only in test mode.
    ''' On success it writes into axTipo_cbte and ixTipo_CbteItemCantidad, the same storage as the
    ''' voucher types.
    ''' </summary>
    Public Function xFEXGetPARAM_Actividades() As Boolean
        ' Version 0 is refused with error 5. This branch has no Return, so the function ends with
        ' the default result, False.
        If xVersion = 0 Then
            iUltimoNumeroError = 5
            strUltimoMensajeError = "Método no soportado por el servidor WSFEX0, usar xversion = 1"
        Else
            Dim bsalir As Boolean = True 'ok si inicia
            IndiceItem = 0 '
            'setear linkeo al servidor
            Dim ixIndiceFor, ytmCantidadPedida As Integer
            ytmCantidadPedida = 0
            ixIndiceFor = 0
            ' Activities reuse the voucher-type counter and array, so this call clears or replaces
            ' any voucher table loaded earlier.
            ixTipo_CbteItemCantidad = 0
            ' The version check above comes first, so version 0 reports error 5 even without a
            ' valid ticket.
            If xTicketValido = True Then
                If Modo = modoFiscal.Test Then
                    ' Test mode uses the xAFIP1 classes, as the other version 1 calls do.
                    Dim FEXAuthRequest As New xAFIP1.ClsFEXAuthRequest
                    Try
                        FEXAuthRequest.Cuit = cuit
                        FEXAuthRequest.Token = xtoken ' ""
                        FEXAuthRequest.Sign = xsign ' ""
                    Catch exi As Exception
                        iUltimoNumeroError = 55
                        strUltimoMensajeError = exi.Message
                        bsalir = False
                    End Try
                    If bsalir = True Then
                        Dim FEXResul2 As xAFIP1.FEXResponse_Actividades
                        Try
                            Dim Wsfexh As New xAFIP1.Service
                            'cliente
                            If ProxyUserName = "" Then
                                '  si usuario proxy vacio no se usa el proxy
                            Else
                                'con proxy
                                Wsfexh.Proxy = proxydatos()
                            End If
                            ' No Url or Timeout is set, so the Service object's defaults apply.
                            FEXResul2 = Wsfexh.FEXGetPARAM_Actividades(FEXAuthRequest)
                            ixerrcode = FEXResul2.FEXErr.ErrCode
                            strxerrmsg = FEXResul2.FEXErr.ErrMsg
                            ' A nonzero code leaves the service's reason in ixerrcode/strxerrmsg
                            ' and returns False.
                            If ixerrcode = 0 Then
                                ixTipo_CbteItemCantidad = FEXResul2.FEXResultGet.Length
                                ytmCantidadPedida = xTipo_CbteItemCantidad
                                ' Same sizing rule as the other tables; an empty list gives a
                                ' zero-length array.
                                ReDim axTipo_cbte(ytmCantidadPedida - 1)
                                For ixIndiceFor = 0 To ixTipo_CbteItemCantidad - 1
                                    ' Only id, ds and orden are written; Vig_Desde and Vig_hasta
                                    ' get no values from this loop.
                                    axTipo_cbte(ixIndiceFor).id = FEXResul2.FEXResultGet(ixIndiceFor).Id
                                    axTipo_cbte(ixIndiceFor).ds = FEXResul2.FEXResultGet(ixIndiceFor).Desc
                                    axTipo_cbte(ixIndiceFor).orden = FEXResul2.FEXResultGet(ixIndiceFor).Orden
                                Next ixIndiceFor

                            Else
                                bsalir = False
                            End If
                        Catch ex As Exception
                            ' Exceptions become error 516, as in the other loaders.
                            strUltimoMensajeError = ex.Message
                            iUltimoNumeroError = 516
                            bsalir = False
                        End Try
                    End If
                Else '//modo produccion
                    ' Production is refused with error 5 before any network call, so only Modo
                    ' Test reaches this operation.
                    iUltimoNumeroError = 5
                    strUltimoMensajeError = "No soportado por el servidor al momento de publicar el instalador"
                    bsalir = False
                End If
            Else
                ' An invalid ticket gives False with no error fields set.
                bsalir = False
            End If
            Return bsalir 'end function xGetPARAM_tipo_cbte
        End If 'xversion
    End Function

    ''' <summary>
    ''' Public entry point for the unit-of-measure table. xVersion 1 is routed to xFEGetPARAM_uMed1;
    ''' other values use the xAFIPTest and xAFIP classes with FEXGetPARAM_UMed, filling axUMed and
    ''' ixUMedItemCantidad.
    ''' </summary>
    Public Function xFEGetPARAM_uMed() As Boolean
        ' The early return skips the resets below for version 1.
        If xVersion = 1 Then
            Return xFEGetPARAM_uMed1()
        End If
        Dim bsalir As Boolean = True 'ok si inicia
        IndiceItem = 0 '
        'setear linkeo al servidor
        Dim ixIndiceFor, ytmCantidadPedida As Integer
        ytmCantidadPedida = 0
        ixIndiceFor = 0
        'obtener UMED
        ixUMedItemCantidad = 0
        ' Refused without a valid ticket, with no error number set.
        If xTicketValido = True Then
            If Modo = modoFiscal.Test Then
                Dim FEXAuthRequest As New WSAFIPFE.xAFIPTest.ClsFEXAuthRequest
                Try
                    FEXAuthRequest.Cuit = cuit
                    FEXAuthRequest.Token = xtoken ' ""
                    FEXAuthRequest.Sign = xsign ' ""
                Catch exi As Exception
                    iUltimoNumeroError = 55
                    strUltimoMensajeError = exi.Message
                    bsalir = False
                End Try
                If bsalir = True Then
                    Dim FEXResul2 As WSAFIPFE.xAFIPTest.FEXResponse_Umed
                    Try
                        ' Test mode again keeps the Service object's default URL and timeout.
                        Dim Wsfexh As New WSAFIPFE.xAFIPTest.Service
                        'cliente

                        If ProxyUserName = "" Then
                            '  si usuario proxy vacio no se usa el proxy
                        Else
                            'con proxy
                            Wsfexh.Proxy = proxydatos()
                        End If
                        ' The error code and message are stored before the success check, as in
                        ' the other loaders.
                        FEXResul2 = Wsfexh.FEXGetPARAM_UMed(FEXAuthRequest)
                        ixerrcode = FEXResul2.FEXErr.ErrCode
                        strxerrmsg = FEXResul2.FEXErr.ErrMsg
                        If ixerrcode = 0 Then
                            ixUMedItemCantidad = FEXResul2.FEXResultGet.Length
                            ytmCantidadPedida = xUMedItemCantidad
                            ' Sized from xUMedItemCantidad while the loop uses ixUMedItemCantidad;
                            ' an empty list yields a zero-length axUMed.
                            ReDim axUMed(ytmCantidadPedida - 1)
                            For ixIndiceFor = 0 To ixUMedItemCantidad - 1
                                ' Unlike the other tables, a Nothing row is tolerated. Its slot
                                ' gets id 0 and empty strings, so positions still match the
                                ' service's array: rows [A, Nothing, C] give three entries with
                                ' the middle one blank.
                                If FEXResul2.FEXResultGet(ixIndiceFor) Is Nothing Then
                                    axUMed(ixIndiceFor).id = 0
                                    axUMed(ixIndiceFor).ds = ""
                                    axUMed(ixIndiceFor).Vig_Desde = ""
                                    axUMed(ixIndiceFor).Vig_hasta = ""
                                Else
                                    axUMed(ixIndiceFor).id = FEXResul2.FEXResultGet(ixIndiceFor).Umed_Id
                                    axUMed(ixIndiceFor).ds = FEXResul2.FEXResultGet(ixIndiceFor).Umed_Ds
                                    axUMed(ixIndiceFor).Vig_Desde = FEXResul2.FEXResultGet(ixIndiceFor).Umed_vig_desde
                                    axUMed(ixIndiceFor).Vig_hasta = FEXResul2.FEXResultGet(ixIndiceFor).Umed_vig_hasta
                                End If
                            Next ixIndiceFor

                        Else
                            bsalir = False
                        End If
                    Catch ex As Exception
                        ' Any other exception during the call or the copy is reported as 516.
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 516
                        bsalir = False
                    End Try
                End If
            Else '//modo produccion
                '//cargar parametros de la conexion /objeto principal de esta rutina
                Dim FEXAuthRequest As New WSAFIPFE.xAFIP.ClsFEXAuthRequest
                Try
                    FEXAuthRequest.Cuit = cuit
                    FEXAuthRequest.Token = xtoken ' ""
                    FEXAuthRequest.Sign = xsign ' ""
                Catch exi As Exception
                    iUltimoNumeroError = 55
                    strUltimoMensajeError = exi.Message
                    bsalir = False
                End Try
                If bsalir = True Then
                    Dim FEXResul2 As WSAFIPFE.xAFIP.FEXResponse_Umed
                    Try
                        ' Production version 0 uses the xAFIP classes.
                        Dim Wsfexm As New WSAFIPFE.xAFIP.Service
                        'cliente
                        If ProxyUserName = "" Then
                            '  si usuario proxy vacio no se usa el proxy
                        Else
                            'con proxy
                            Wsfexm.Proxy = proxydatos()
                        End If
                        ' Version 0 production targets xDireccionServicioURL.
                        Wsfexm.Url = xDireccionServicioURL
                        ' A TimeOut of 0 keeps the default timeout.
                        If TimeOut = 0 Then
                        Else
                            'tiempotimeout
                            Wsfexm.Timeout = TimeOut
                        End If
                        ' Only error code 0 leads to copying the rows.
                        FEXResul2 = Wsfexm.FEXGetPARAM_UMed(FEXAuthRequest)
                        ixerrcode = FEXResul2.FEXErr.ErrCode
                        strxerrmsg = FEXResul2.FEXErr.ErrMsg
                        If ixerrcode = 0 Then
                            ixUMedItemCantidad = FEXResul2.FEXResultGet.Length
                            ytmCantidadPedida = xUMedItemCantidad
                            ReDim axUMed(ytmCantidadPedida - 1)
                            For ixIndiceFor = 0 To ixUMedItemCantidad - 1
                                ' Null rows are blanked here too, so test and production fill
                                ' axUMed in the same way.
                                If FEXResul2.FEXResultGet(ixIndiceFor) Is Nothing Then
                                    axUMed(ixIndiceFor).id = 0
                                    axUMed(ixIndiceFor).ds = ""
                                    axUMed(ixIndiceFor).Vig_Desde = ""
                                    axUMed(ixIndiceFor).Vig_hasta = ""
                                Else
                                    axUMed(ixIndiceFor).id = FEXResul2.FEXResultGet(ixIndiceFor).Umed_Id
                                    axUMed(ixIndiceFor).ds = FEXResul2.FEXResultGet(ixIndiceFor).Umed_Ds
                                    axUMed(ixIndiceFor).Vig_Desde = FEXResul2.FEXResultGet(ixIndiceFor).Umed_vig_desde
                                    axUMed(ixIndiceFor).Vig_hasta = FEXResul2.FEXResultGet(ixIndiceFor).Umed_vig_hasta
                                End If
                            Next ixIndiceFor

                        Else
                            bsalir = False
                        End If
                    Catch ex As Exception
                        ' Exceptions become error 516, and axUMed may be left partly filled.
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 516
                        bsalir = False
                    End Try
                End If
            End If
        Else
            ' An invalid ticket returns False with no error fields set.
            bsalir = False
        End If
        ' True here means the service answered with code 0 and every row was copied.
        Return bsalir 'end function xGetPARAM_tipo_cbte
    End Function

#End Region


End Class
