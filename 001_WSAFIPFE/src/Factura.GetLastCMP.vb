' Asks the AFIP web services for the last identifier or the last voucher number already
' registered, through the bAFIP*, sAFIP* and xAFIP* client proxies. Each method follows the same
' path: check the matching ticket flag (BTicketValido, sTicketValido or xTicketValido), choose the
' test or production client from modo, build an auth request from cuit plus the stored token and
' sign, attach proxydatos() only when ProxyUserName is not empty, call the service, and copy the
' returned error into both the service-specific fields and the shared
' iUltimoNumeroError/strUltimoMensajeError. The tokens, signs and ticket flags are shared Factura
' state that must be filled before any of these calls. Exceptions raised inside the Try blocks are
' not rethrown; they leave code 56, 517 or 518 plus the exception message in the shared error
' fields. BFEGetLastCMP, xFEGetLastCMP and xFEGetLastCMPS hand off to their ...1 variants when
' bVersion or xVersion equals 1.
Imports System.Security.Cryptography
Imports System.Security.Cryptography.Xml
Imports system.Security.Cryptography.X509Certificates
Imports System.Net.Security
Imports System.Data.SqlClient
Imports QRCoder
Imports System.Web
Imports System.Net.Mail
Imports System.Web.Mail

Partial Public Class Factura

#Region " Webservices de AFIP (Nuevos)"

    ''' <summary>
    ''' Returns the last BFE identifier as text, using the bAFIPTest1 or bAFIP1 clients; on an
    ''' invalid ticket or any caught exception it returns "" and the caller has to read
    ''' iUltimoNumeroError/strUltimoMensajeError to tell why.
    ''' </summary>
    Public Function BFEGetLastId1() As String
        Dim bOK As Boolean = True
        Dim Id As String = ""
        Dim auth As bAFIPTest1.ClsBFEAuthRequest
        Dim BFEResultGet As bAFIPTest1.BFEResponse_LastID
        Dim wService As bAFIPTest1.Service
        Dim auth1 As bAFIP1.ClsBFEAuthRequest
        Dim BFEResultGet1 As bAFIP1.BFEResponse_LastID
        Dim wService1 As bAFIP1.Service

        ' All four error fields are cleared first, so after a successful call they hold only what
        ' this request returned, and after an invalid-ticket exit they stay at 0 and "".
        strberrmsg = ""
        iberrcode = 0
        iUltimoNumeroError = 0
        strUltimoMensajeError = ""

        ' Without a valid B ticket no request is made and "" is returned; the auth request would
        ' have no usable btoken/bsign.
        If BTicketValido Then


            ' The test branch uses the client's built-in Url, while production overrides it with
            ' bDireccionServicioURL1 below.
            If modo = modoFiscal.Test Then


                'Pido Ultimo

                auth = New bAFIPTest1.ClsBFEAuthRequest
                Try
                    ' CLng fails on a cuit that is not numeric (for example "20-1234"), which the
                    ' Catch reports as error 56 before any network call.
                    auth.Cuit = CLng(cuit)
                    auth.Token = btoken
                    auth.Sign = bsign
                Catch ex As Exception
                    iUltimoNumeroError = 56
                    strUltimoMensajeError = ex.Message
                    bOK = False
                End Try
                ' bOK is only False here when building the auth request failed, so code 56 is
                ' never overwritten by a service call.
                If (bOK) Then
                    Try
                        wService = New bAFIPTest1.Service
                        ' An empty ProxyUserName means the client keeps its default connection
                        ' settings; otherwise the proxy built by proxydatos() is attached.
                        If ProxyUserName = "" Then
                        Else
                            wService.Proxy = proxydatos()
                        End If
                        BFEResultGet = wService.BFEGetLast_ID(auth)
                        ' The service-specific fields (iberrcode/strberrmsg) and the shared ones
                        ' receive the same ErrCode and ErrMsg, so callers may check either.
                        iberrcode = BFEResultGet.BFEErr.ErrCode
                        strberrmsg = BFEResultGet.BFEErr.ErrMsg

                        iUltimoNumeroError = BFEResultGet.BFEErr.ErrCode
                        strUltimoMensajeError = BFEResultGet.BFEErr.ErrMsg

                        ' If the response carries no BFEResultGet object, this line throws and the
                        ' Catch replaces the error code just copied with 517, leaving Id as "".
                        Id = BFEResultGet.BFEResultGet.Id.ToString

                    Catch ex As Exception
                        ' Any transport, SOAP or missing-field failure during the call ends up as
                        ' code 517 with the exception text.
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 517
                        bOK = False
                    End Try
                End If
            Else

                'Pido Ultimo

                auth1 = New bAFIP1.ClsBFEAuthRequest
                Try
                    auth1.Cuit = CLng(cuit)
                    auth1.Token = btoken
                    auth1.Sign = bsign
                Catch ex As Exception
                    iUltimoNumeroError = 56
                    strUltimoMensajeError = ex.Message
                    bOK = False
                End Try
                If (bOK) Then
                    Try
                        wService1 = New bAFIP1.Service
                        If ProxyUserName = "" Then

                        Else
                            wService1.Proxy = proxydatos()
                        End If
                        ' Production is the only branch that points the client at a configured
                        ' address.
                        wService1.Url = bDireccionServicioURL1
                        BFEResultGet1 = wService1.BFEGetLast_ID(auth1)
                        iberrcode = BFEResultGet1.BFEErr.ErrCode
                        strberrmsg = BFEResultGet1.BFEErr.ErrMsg

                        iUltimoNumeroError = BFEResultGet1.BFEErr.ErrCode
                        strUltimoMensajeError = BFEResultGet1.BFEErr.ErrMsg

                        Id = BFEResultGet1.BFEResultGet.Id.ToString

                    Catch ex As Exception
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 517
                        bOK = False
                    End Try
                End If
            End If
        Else
            bOK = False
        End If

        ' bOK is not returned; failure is visible only through the error fields and the empty
        ' result.
        Return Id

    End Function


    ''' <summary>
    ''' Returns the last SEG identifier as text using sAFIPTest or sAFIP, and also stores the event
    ''' code and message the service reports.
    ''' </summary>
    Public Function SEGGetLastId() As String
        Dim bOK As Boolean = True
        Dim Id As String = ""
        Dim auth As sAFIPTest.ClsSEGAuthRequest
        Dim SEGResultGet As sAFIPTest.SEGResponse_LastID
        Dim wService As sAFIPTest.Service

        Dim auth1 As sAFIP.ClsSEGAuthRequest
        Dim SEGResultGet1 As sAFIP.SEGResponse_LastID
        Dim wService1 As sAFIP.Service

        ' Unlike the other methods here, the shared error fields are not cleared on entry, so on
        ' success iUltimoNumeroError/strUltimoMensajeError still hold whatever an earlier call
        ' left in them.
        If sTicketValido Then

            If modo = modoFiscal.Test Then


                'Pido Ultimo

                auth = New sAFIPTest.ClsSEGAuthRequest
                ' Authentication for SEG uses stoken/ssign, which belong to the separate S ticket
                ' and not to the B ones.
                Try
                    auth.Cuit = CLng(cuit)
                    auth.Token = stoken
                    auth.Sign = ssign
                Catch ex As Exception
                    ' Same code 56 as the BFE path for a cuit that cannot be converted to Long.
                    iUltimoNumeroError = 56
                    strUltimoMensajeError = ex.Message
                    bOK = False
                End Try
                If (bOK) Then
                    Try
                        wService = New sAFIPTest.Service
                        If ProxyUserName = "" Then
                        Else
                            wService.Proxy = proxydatos()
                        End If
                        ' The SEG response error goes only into iserrcode/strserrmsg; the shared
                        ' error fields are written only from the Catch blocks.
                        SEGResultGet = wService.SEGGetLast_ID(auth)
                        iserrcode = SEGResultGet.SEGErr.ErrCode
                        strserrmsg = SEGResultGet.SEGErr.ErrMsg
                        ' Id is assigned before the events are read, so if SEGEvents is missing
                        ' the method still returns this Id while the Catch records 517.
                        Id = SEGResultGet.SEGResultGet.Id.ToString
                        ' Events are a separate part of the response from the error block and are
                        ' kept in isEventCode/strsEventMsg for the caller to inspect.
                        isEventCode = SEGResultGet.SEGEvents.EventCode
                        strsEventMsg = SEGResultGet.SEGEvents.EventMsg
                    Catch ex As Exception
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 517
                        bOK = False
                    End Try
                End If
            Else

                ' The production client keeps its built-in Url here, because no SEG address is
                ' assigned.
                auth1 = New sAFIP.ClsSEGAuthRequest
                Try
                    auth1.Cuit = CLng(cuit)
                    auth1.Token = stoken
                    auth1.Sign = ssign
                Catch ex As Exception
                    iUltimoNumeroError = 56
                    strUltimoMensajeError = ex.Message
                    bOK = False
                End Try
                If (bOK) Then
                    Try
                        wService1 = New sAFIP.Service
                        If ProxyUserName = "" Then
                        Else
                            wService1.Proxy = proxydatos()
                        End If
                        ' Results are copied in the same order as the test branch, so the
                        ' partial-result behaviour on a missing SEGEvents is identical.
                        SEGResultGet1 = wService1.SEGGetLast_ID(auth1)
                        iserrcode = SEGResultGet1.SEGErr.ErrCode
                        strserrmsg = SEGResultGet1.SEGErr.ErrMsg
                        Id = SEGResultGet1.SEGResultGet.Id.ToString
                        isEventCode = SEGResultGet1.SEGEvents.EventCode
                        strsEventMsg = SEGResultGet1.SEGEvents.EventMsg
                    Catch ex As Exception
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 517
                        bOK = False
                    End Try
                End If
            End If
        Else
            bOK = False
        End If

        ' Empty when the ticket is invalid or the call failed before Id was set.
        Return Id

    End Function


#End Region

#Region " Webservices de AFIP (VIEJOS)"

    ''' <summary>
    ''' Returns the last voucher number for a point of sale and voucher type on the BFE service;
    ''' when bVersion is 1 the whole call is handed to BFEGetLastCMP1, otherwise the bAFIPTest/bAFIP
    ''' clients are used.
    ''' </summary>
    Public Function BFEGetLastCMP(nPuntoVenta As Integer, nTipoComprobante As Integer) As Integer
        ' Example: bVersion = 1 returns BFEGetLastCMP1(3, 1) directly, and none of the fields
        ' below are touched by this method.
        If (bVersion = 1) Then

            Return BFEGetLastCMP1(nPuntoVenta, nTipoComprobante)

        Else

            Dim bOK As Boolean = True
            Dim iCMPNumero As Integer = 0

            ' Clearing before the ticket check means an invalid ticket leaves code 0 and an empty
            ' message while returning 0.
            iberrcode = 0
            strberrmsg = ""
            iUltimoNumeroError = 0
            strUltimoMensajeError = ""

            If BTicketValido Then


                If modo = modoFiscal.Test Then


                    'Pido Ultimo

                    If bOK Then


                        Try


                            ' Here the point of sale, voucher type and credentials travel in one
                            ' request object; CLng is inside the Try, so a non-numeric cuit
                            ' reports 518 instead of the 56 used by the ID methods.
                            Dim objAuthRequest As New bAFIPTest.ClsBFE_LastCMP
                            objAuthRequest.Cuit = CLng(cuit)
                            objAuthRequest.Pto_venta = nPuntoVenta
                            objAuthRequest.Sign = bsign
                            objAuthRequest.Tipo_cbte = nTipoComprobante
                            objAuthRequest.Token = btoken
                            Dim objFactura As New bAFIPTest.Service
                            If ProxyUserName = "" Then

                            Else

                                objFactura.Proxy = proxydatos()
                            End If


                            ' The test client is called at its built-in Url; only the production
                            ' branch assigns one.
                            Dim objRes As bAFIPTest.BFEResponseLast_CMP = objFactura.BFEGetLast_CMP(objAuthRequest)


                            iberrcode = objRes.BFEErr.ErrCode
                            strberrmsg = objRes.BFEErr.ErrMsg

                            iUltimoNumeroError = objRes.BFEErr.ErrCode
                            strUltimoMensajeError = objRes.BFEErr.ErrMsg

                            ' A response without BFEResult_LastCMP throws here, so iCMPNumero
                            ' stays 0 and 518 replaces the error code copied just above.
                            iCMPNumero = objRes.BFEResult_LastCMP.Cbte_nro
                        Catch ex As Exception
                            strUltimoMensajeError = ex.Message
                            ' 518 marks a failed last-voucher request, which keeps it apart from
                            ' the 517 of the last-ID requests.
                            iUltimoNumeroError = 518
                            bOK = False
                        End Try

                    End If


                Else

                    If bOK Then


                        Try


                            Dim objAuthRequest As New bAFIP.ClsBFE_LastCMP
                            objAuthRequest.Cuit = CLng(cuit)
                            objAuthRequest.Pto_venta = nPuntoVenta
                            objAuthRequest.Sign = bsign
                            objAuthRequest.Tipo_cbte = nTipoComprobante
                            objAuthRequest.Token = btoken
                            Dim objFactura As New bAFIP.Service
                            If ProxyUserName = "" Then

                            Else

                                objFactura.Proxy = proxydatos()
                            End If
                            ' bDireccionServicioURL is the old-version address; the version 1
                            ' method uses bDireccionServicioURL1 instead.
                            objFactura.Url = bDireccionServicioURL


                            Dim objRes As bAFIP.BFEResponseLast_CMP = objFactura.BFEGetLast_CMP(objAuthRequest)


                            iberrcode = objRes.BFEErr.ErrCode
                            strberrmsg = objRes.BFEErr.ErrMsg

                            iUltimoNumeroError = objRes.BFEErr.ErrCode
                            strUltimoMensajeError = objRes.BFEErr.ErrMsg

                            iCMPNumero = objRes.BFEResult_LastCMP.Cbte_nro
                        Catch ex As Exception
                            strUltimoMensajeError = ex.Message
                            iUltimoNumeroError = 518
                            bOK = False
                        End Try

                    End If


                End If
            Else
                bOK = False
            End If

            ' A returned 0 can mean no voucher yet, an invalid ticket or a failure; only the error
            ' fields tell these apart.
            Return iCMPNumero
        End If
    End Function


    ''' <summary>
    ''' Version 1 of the BFE last-voucher query, same steps as BFEGetLastCMP but with the
    ''' bAFIPTest1/bAFIP1 clients and bDireccionServicioURL1 in production.
    ''' </summary>
    Public Function BFEGetLastCMP1(nPuntoVenta As Integer, nTipoComprobante As Integer) As Integer

        Dim bOK As Boolean = True
        Dim iCMPNumero As Integer = 0

        iberrcode = 0
        strberrmsg = ""
        iUltimoNumeroError = 0
        strUltimoMensajeError = ""

        ' Both BFE versions share BTicketValido, btoken and bsign, so one B ticket serves either
        ' version.
        If BTicketValido Then


            If modo = modoFiscal.Test Then


                'Pido Ultimo

                If bOK Then


                    Try


                        ' Request fields are the same names as in the old version, so only the
                        ' client namespace differs.
                        Dim objAuthRequest As New bAFIPTest1.ClsBFE_LastCMP
                        objAuthRequest.Cuit = CLng(cuit)
                        objAuthRequest.Pto_venta = nPuntoVenta
                        objAuthRequest.Sign = bsign
                        objAuthRequest.Tipo_cbte = nTipoComprobante
                        objAuthRequest.Token = btoken
                        Dim objFactura As New bAFIPTest1.Service
                        If ProxyUserName = "" Then

                        Else

                            objFactura.Proxy = proxydatos()
                        End If


                        Dim objRes As bAFIPTest1.BFEResponseLast_CMP = objFactura.BFEGetLast_CMP(objAuthRequest)


                        iberrcode = objRes.BFEErr.ErrCode
                        strberrmsg = objRes.BFEErr.ErrMsg

                        iUltimoNumeroError = objRes.BFEErr.ErrCode
                        strUltimoMensajeError = objRes.BFEErr.ErrMsg

                        iCMPNumero = objRes.BFEResult_LastCMP.Cbte_nro
                    Catch ex As Exception
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 518
                        bOK = False
                    End Try

                End If


            Else

                If bOK Then


                    Try


                        Dim objAuthRequest As New bAFIP1.ClsBFE_LastCMP
                        objAuthRequest.Cuit = CLng(cuit)
                        objAuthRequest.Pto_venta = nPuntoVenta
                        objAuthRequest.Sign = bsign
                        objAuthRequest.Tipo_cbte = nTipoComprobante
                        objAuthRequest.Token = btoken
                        Dim objFactura As New bAFIP1.Service
                        If ProxyUserName = "" Then

                        Else

                            objFactura.Proxy = proxydatos()
                        End If
                        ' Production address for version 1; the test branch above relies on the
                        ' client's built-in Url.
                        objFactura.Url = bDireccionServicioURL1


                        Dim objRes As bAFIP1.BFEResponseLast_CMP = objFactura.BFEGetLast_CMP(objAuthRequest)


                        iberrcode = objRes.BFEErr.ErrCode
                        strberrmsg = objRes.BFEErr.ErrMsg

                        iUltimoNumeroError = objRes.BFEErr.ErrCode
                        strUltimoMensajeError = objRes.BFEErr.ErrMsg

                        ' The result object is not checked for Nothing; a missing one is reported
                        ' as 518 with a return of 0.
                        iCMPNumero = objRes.BFEResult_LastCMP.Cbte_nro
                    Catch ex As Exception
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 518
                        bOK = False
                    End Try

                End If


            End If
        Else
            bOK = False
        End If

        Return iCMPNumero

    End Function


    ''' <summary>
    ''' Last voucher number for the FEX service (xAFIPTest/xAFIP), with the version 1 path going to
    ''' xFEGetLastCMP1; uses the X ticket fields xtoken/xsign.
    ''' </summary>
    Public Function xFEGetLastCMP(nPuntoVenta As Integer, nTipoComprobante As Integer) As Integer

        ' Example: xVersion = 1 returns xFEGetLastCMP1(2, 19) and skips everything below.
        If (xVersion = 1) Then

            Return xFEGetLastCMP1(nPuntoVenta, nTipoComprobante)

        Else

            Dim bOK As Boolean = True
            Dim iCMPNumero As Integer = 0

            ixerrcode = 0
            strxerrmsg = ""

            iUltimoNumeroError = 0
            strUltimoMensajeError = ""

            If xTicketValido Then

                If modo = modoFiscal.Test Then


                    'Pido Ultimo

                    If bOK Then

                        Try

                            ' The X request mirrors the BFE one: Pto_venta and Tipo_cbte select
                            ' which sequence's last number is asked for.
                            Dim objAuthRequest As New xAFIPTest.ClsFEX_LastCMP
                            objAuthRequest.Cuit = CLng(cuit)
                            objAuthRequest.Pto_venta = nPuntoVenta
                            objAuthRequest.Sign = xsign
                            objAuthRequest.Tipo_cbte = nTipoComprobante
                            objAuthRequest.Token = xtoken
                            Dim objFactura As New xAFIPTest.Service
                            If ProxyUserName = "" Then

                            Else

                                objFactura.Proxy = proxydatos()
                            End If
                            ' The test branch applies no TimeOut; only production clients honour
                            ' it.
                            Dim objRes As xAFIPTest.FEXResponseLast_CMP = objFactura.FEXGetLast_CMP(objAuthRequest)

                            ixerrcode = objRes.FEXErr.ErrCode
                            strxerrmsg = objRes.FEXErr.ErrMsg

                            iUltimoNumeroError = objRes.FEXErr.ErrCode
                            strUltimoMensajeError = objRes.FEXErr.ErrMsg

                            ' Unlike the BFE methods, a missing FEXResult_LastCMP is handled
                            ' without an exception: the number is 0 and the service's own error
                            ' code stays in place.
                            If (objRes.FEXResult_LastCMP Is Nothing) Then
                                iCMPNumero = 0
                            Else
                                iCMPNumero = objRes.FEXResult_LastCMP.Cbte_nro
                            End If


                        Catch ex As Exception
                            strUltimoMensajeError = ex.Message
                            iUltimoNumeroError = 518
                            bOK = False
                        End Try

                    End If


                Else

                    If bOK Then

                        Try

                            Dim objAuthRequest As New xAFIP.ClsFEX_LastCMP
                            objAuthRequest.Cuit = CLng(cuit)
                            objAuthRequest.Pto_venta = nPuntoVenta
                            objAuthRequest.Sign = xsign
                            objAuthRequest.Tipo_cbte = nTipoComprobante
                            objAuthRequest.Token = xtoken
                            Dim objFactura As New xAFIP.Service
                            If ProxyUserName = "" Then

                            Else

                                objFactura.Proxy = proxydatos()
                            End If
                            ' xDireccionServicioURL is the old-version FEX address; version 1 uses
                            ' xDireccionServicioURL1.
                            objFactura.Url = xDireccionServicioURL
                            ' TimeOut = 0 keeps the client's default timeout; any other value, for
                            ' example 30000, is passed straight to the client.
                            If (Me.TimeOut <> 0) Then
                                objFactura.Timeout = Me.TimeOut
                            End If
                            Dim objRes As xAFIP.FEXResponseLast_CMP = objFactura.FEXGetLast_CMP(objAuthRequest)

                            ixerrcode = objRes.FEXErr.ErrCode
                            strxerrmsg = objRes.FEXErr.ErrMsg

                            iUltimoNumeroError = objRes.FEXErr.ErrCode
                            strUltimoMensajeError = objRes.FEXErr.ErrMsg

                            If (objRes.FEXResult_LastCMP Is Nothing) Then
                                iCMPNumero = 0
                            Else
                                iCMPNumero = objRes.FEXResult_LastCMP.Cbte_nro
                            End If


                        Catch ex As Exception
                            strUltimoMensajeError = ex.Message
                            iUltimoNumeroError = 518
                            bOK = False
                        End Try

                    End If


                End If
            Else
                bOK = False
            End If

            ' Returns 0 for an invalid ticket, a missing result or a caught exception.
            Return iCMPNumero
        End If

    End Function

    ''' <summary>
    ''' String form of xFEGetLastCMP with the same steps, except that failures and missing results
    ''' give "0" rather than ""; version 1 goes to xFEGetLastCMP1s.
    ''' </summary>
    Public Function xFEGetLastCMPS(nPuntoVenta As Integer, nTipoComprobante As Integer) As String
        ' Dispatch on the same xVersion flag as xFEGetLastCMP, so both forms always query the same
        ' service version.
        If (xVersion = 1) Then

            Return xFEGetLastCMP1s(nPuntoVenta, nTipoComprobante)

        Else

            Dim bOK As Boolean = True
            ' Starting at "0" means an invalid ticket or a failure yields "0", which callers can
            ' parse as a number without special cases.
            Dim strCMPNumero As String = "0"

            ixerrcode = 0
            strxerrmsg = ""


            iUltimoNumeroError = 0
            strUltimoMensajeError = ""

            If xTicketValido Then

                If modo = modoFiscal.Test Then

                    'Pido Ultimo

                    If bOK Then

                        Try

                            Dim objAuthRequest As New xAFIPTest.ClsFEX_LastCMP
                            objAuthRequest.Cuit = CLng(cuit)
                            objAuthRequest.Pto_venta = nPuntoVenta
                            objAuthRequest.Sign = xsign
                            objAuthRequest.Tipo_cbte = nTipoComprobante
                            objAuthRequest.Token = xtoken
                            Dim objFactura As New xAFIPTest.Service
                            If ProxyUserName = "" Then

                            Else

                                objFactura.Proxy = proxydatos()
                            End If
                            Dim objRes As xAFIPTest.FEXResponseLast_CMP = objFactura.FEXGetLast_CMP(objAuthRequest)

                            ixerrcode = objRes.FEXErr.ErrCode
                            strxerrmsg = objRes.FEXErr.ErrMsg

                            iUltimoNumeroError = objRes.FEXErr.ErrCode
                            strUltimoMensajeError = objRes.FEXErr.ErrMsg

                            If (objRes.FEXResult_LastCMP Is Nothing) Then
                                strCMPNumero = "0"
                            Else
                                ' Cbte_nro is turned into text with ToString, so a last number of
                                ' 125 becomes "125".
                                strCMPNumero = objRes.FEXResult_LastCMP.Cbte_nro.ToString
                            End If


                        Catch ex As Exception
                            strUltimoMensajeError = ex.Message
                            iUltimoNumeroError = 518
                            bOK = False
                        End Try

                    End If


                Else

                    If bOK Then

                        Try

                            Dim objAuthRequest As New xAFIP.ClsFEX_LastCMP
                            objAuthRequest.Cuit = CLng(cuit)
                            objAuthRequest.Pto_venta = nPuntoVenta
                            objAuthRequest.Sign = xsign
                            objAuthRequest.Tipo_cbte = nTipoComprobante
                            objAuthRequest.Token = xtoken
                            Dim objFactura As New xAFIP.Service
                            If ProxyUserName = "" Then

                            Else

                                objFactura.Proxy = proxydatos()
                            End If
                            ' Same production address and TimeOut handling as the integer form, so
                            ' both forms reach the same endpoint.
                            objFactura.Url = xDireccionServicioURL
                            If (Me.TimeOut <> 0) Then
                                objFactura.Timeout = Me.TimeOut
                            End If
                            Dim objRes As xAFIP.FEXResponseLast_CMP = objFactura.FEXGetLast_CMP(objAuthRequest)

                            ixerrcode = objRes.FEXErr.ErrCode
                            strxerrmsg = objRes.FEXErr.ErrMsg

                            iUltimoNumeroError = objRes.FEXErr.ErrCode
                            strUltimoMensajeError = objRes.FEXErr.ErrMsg

                            If (objRes.FEXResult_LastCMP Is Nothing) Then
                                strCMPNumero = "0"
                            Else
                                strCMPNumero = objRes.FEXResult_LastCMP.Cbte_nro.ToString
                            End If


                        Catch ex As Exception
                            strUltimoMensajeError = ex.Message
                            iUltimoNumeroError = 518
                            bOK = False
                        End Try

                    End If


                End If
            Else
                bOK = False
            End If

            ' Never empty: either "0" or the number reported by the service.
            Return strCMPNumero
        End If

    End Function

    ''' <summary>
    ''' Version 1 of the FEX last-voucher query; both branches build xAFIP1 objects, whose request
    ''' uses Cbte_Tipo rather than Tipo_cbte.
    ''' </summary>
    Friend Function xFEGetLastCMP1(nPuntoVenta As Integer, nTipoComprobante As Integer) As Integer

        Dim bOK As Boolean = True
        Dim iCMPNumero As Integer = 0

        ixerrcode = 0
        strxerrmsg = ""


        iUltimoNumeroError = 0
        strUltimoMensajeError = ""

        If xTicketValido Then

            If modo = modoFiscal.Test Then

                'Pido Ultimo

                If bOK Then

                    Try

                        Dim objAuthRequest As New xAFIP1.ClsFEX_LastCMP
                        objAuthRequest.Cuit = CLng(cuit)
                        ' CShort throws OverflowException for a point of sale outside
                        ' -32768..32767 (for example 40000), which the Catch turns into 518 with a
                        ' return of 0.
                        objAuthRequest.Pto_venta = CShort(nPuntoVenta)
                        objAuthRequest.Sign = xsign
                        objAuthRequest.Cbte_Tipo = nTipoComprobante
                        objAuthRequest.Token = xtoken
                        ' The test client is xAFIP1 at its own URL, while
                        ' production uses xAFIP1.
                        Dim objFactura As New xAFIP1.Service
                        If ProxyUserName = "" Then

                        Else

                            objFactura.Proxy = proxydatos()
                        End If
                        Dim objRes As xAFIP1.FEXResponseLast_CMP = objFactura.FEXGetLast_CMP(objAuthRequest)

                        ixerrcode = objRes.FEXErr.ErrCode
                        strxerrmsg = objRes.FEXErr.ErrMsg

                        iUltimoNumeroError = objRes.FEXErr.ErrCode
                        strUltimoMensajeError = objRes.FEXErr.ErrMsg

                        If (objRes.FEXResult_LastCMP Is Nothing) Then
                            iCMPNumero = 0
                        Else
                            iCMPNumero = objRes.FEXResult_LastCMP.Cbte_nro
                        End If


                    Catch ex As Exception
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 518
                        bOK = False
                    End Try

                End If


            Else

                If bOK Then

                    Try

                        Dim objAuthRequest As New xAFIP1.ClsFEX_LastCMP
                        objAuthRequest.Cuit = CLng(cuit)
                        ' The production branch assigns nPuntoVenta without CShort, so range
                        ' handling rests on the property's type instead of an explicit conversion.
                        objAuthRequest.Pto_venta = nPuntoVenta
                        objAuthRequest.Sign = xsign
                        objAuthRequest.Cbte_Tipo = nTipoComprobante
                        objAuthRequest.Token = xtoken
                        Dim objFactura As New xAFIP1.Service
                        If ProxyUserName = "" Then

                        Else

                            objFactura.Proxy = proxydatos()
                        End If
                        ' Production is the only branch that sets the address and TimeOut; the
                        ' test branch keeps the client's defaults for both.
                        objFactura.Url = xDireccionServicioURL1
                        If (Me.TimeOut <> 0) Then
                            objFactura.Timeout = Me.TimeOut
                        End If
                        Dim objRes As xAFIP1.FEXResponseLast_CMP = objFactura.FEXGetLast_CMP(objAuthRequest)

                        ixerrcode = objRes.FEXErr.ErrCode
                        strxerrmsg = objRes.FEXErr.ErrMsg

                        iUltimoNumeroError = objRes.FEXErr.ErrCode
                        strUltimoMensajeError = objRes.FEXErr.ErrMsg

                        ' A response without FEXResult_LastCMP gives 0 and keeps the service's
                        ' error code rather than raising 518.
                        If (objRes.FEXResult_LastCMP Is Nothing) Then
                            iCMPNumero = 0
                        Else
                            iCMPNumero = objRes.FEXResult_LastCMP.Cbte_nro
                        End If


                    Catch ex As Exception
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 518
                        bOK = False
                    End Try

                End If


            End If
        Else
            bOK = False
        End If

        ' Every path reaches this single return, so a caller always gets an Integer and must read
        ' ixerrcode or iUltimoNumeroError to know whether 0 is real.
        Return iCMPNumero

    End Function

#End Region

End Class
