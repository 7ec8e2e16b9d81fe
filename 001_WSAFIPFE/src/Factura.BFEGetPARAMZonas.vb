' Fetches the units-of-measure and zones reference tables from the AFIP electronic-invoice web
' service, and offers thin wrappers that register a voucher under a chosen or next number. The
' table readers share one flow. They check BTicketValido, build an auth request from cuit, btoken
' and bsign, and pick the test or production service by Modo. They attach a proxy when one is
' configured, call the service, and copy the result rows into a class array plus a count field.
' Failures are reported in two ways: service-level errors go to iberrcode/strberrmsg, and local
' exceptions go to iUltimoNumeroError/strUltimoMensajeError.
Imports System.Security.Cryptography
Imports MySql.Data.MySqlClient
Imports Google.GData.Spreadsheets
Imports Google.GData.Client

Partial Public Class Factura
#Region "bAFIP1.DAT"
    'bAFIP1 0 Tabla Control Items

    ' bAFIP1 1 Inicio Métodos publicos

    Friend Function BFEGetPARAM_UMed1() As Boolean
        ' Loads the units-of-measure table from the version-1 services (bAFIPTest1/bAFIP1) into
        ' aBUMed, with its size in ibUMedItemCantidad. Returns True only when the ticket is valid,
        ' the auth request builds, the call raises no exception and the service error code is 0.
        Dim Exito As Boolean = True
        IndiceItem = 0
        Dim mIndice As Integer
        Dim mIndice2 As Integer = 0
        mIndice = 0

        ' The count is cleared before any check, so a False result leaves ibUMedItemCantidad at 0.
        ' aBUMed is only re-dimensioned on success, so after a failure it still holds the rows of
        ' the last successful load.
        ibUMedItemCantidad = 0
        ' Without a valid ticket no request is made and no error fields are touched; the method
        ' simply returns False.
        If BTicketValido Then
            If Modo = modoFiscal.Test Then
                Dim oAuth As New bAFIPTest1.ClsBFEAuthRequest
                Try
                    ' CLng throws when cuit is not numeric or exceeds the Long range. That is
                    ' caught and recorded as 56 with the exception message, and the web call below
                    ' is skipped.
                    oAuth.Cuit = CLng(cuit)
                    oAuth.Token = Me.btoken
                    oAuth.Sign = Me.bsign
                Catch ex As Exception
                    iUltimoNumeroError = 56
                    strUltimoMensajeError = ex.Message
                    Exito = False
                End Try

                If Exito = True Then
                    Try
                        Dim objWS = New bAFIPTest1.Service
                        ' A proxy is attached only when a proxy user name is set; otherwise the
                        ' service object connects with its own default settings.
                        If ProxyUserName <> "" Then 'Cambio y agregados''''''''''''''''''''''''''''''
                            objWS.Proxy = proxydatos()
                        End If
                        ' The test branch does not assign Url, so the request goes to whatever
                        ' address the bAFIPTest1.Service class carries, unlike the production
                        ' branch below.
                        Dim respuesta As bAFIPTest1.BFEResponse_Umed = objWS.BFEGetPARAM_UMed(oAuth)
                        iberrcode = respuesta.BFEErr.ErrCode
                        strberrmsg = respuesta.BFEErr.ErrMsg

                        iberrcode = respuesta.BFEErr.ErrCode
                        strberrmsg = respuesta.BFEErr.ErrMsg

                        ' A nonzero code returns False with the service's code and message left in
                        ' iberrcode/strberrmsg. iUltimoNumeroError and strUltimoMensajeError are
                        ' not changed on this path.
                        If iberrcode = 0 Then
                            ibUMedItemCantidad = respuesta.BFEResultGet.Length
                            mIndice2 = ibUMedItemCantidad
                            ' The upper bound is the count minus one. For example, 3 rows give
                            ' indexes 0 to 2, and an empty result re-dimensions to -1, a
                            ' zero-length array.
                            ReDim aBUMed(mIndice2 - 1)

                            For mIndice = 0 To bUMedItemCantidad - 1

                                ' Each slot receives the id, description and validity start/end of
                                ' the response row at the same index.
                                aBUMed(mIndice).id = respuesta.BFEResultGet(mIndice).Umed_Id
                                aBUMed(mIndice).ds = respuesta.BFEResultGet(mIndice).Umed_Ds
                                aBUMed(mIndice).Vig_Desde = respuesta.BFEResultGet(mIndice).Umed_vig_desde
                                aBUMed(mIndice).Vig_hasta = respuesta.BFEResultGet(mIndice).Umed_vig_hasta

                            Next
                        Else
                            Exito = False
                        End If

                    Catch ex As Exception
                        ' Any exception from the call or the copy loop lands here as 518. This
                        ' includes a transport failure or a response whose BFEErr or BFEResultGet
                        ' is Nothing.
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 518
                        Exito = False
                    End Try

                End If


            Else

                Dim oAuth As New bAFIP1.ClsBFEAuthRequest
                Try
                    oAuth.Cuit = CLng(cuit)
                    oAuth.Token = Me.btoken
                    oAuth.Sign = Me.bsign
                Catch ex As Exception
                    iUltimoNumeroError = 56
                    strUltimoMensajeError = ex.Message
                    Exito = False
                End Try

                If Exito = True Then
                    Try
                        Dim objWS = New bAFIP1.Service
                        If ProxyUserName <> "" Then 'Cambio y agregados''''''''''''''''''''''''''''''
                            objWS.Proxy = proxydatos()
                        End If
                        ' Production requests go to bDireccionServicioURL1, so that field must
                        ' hold the version-1 endpoint before this runs.
                        objWS.Url = bDireccionServicioURL1

                        Dim respuesta As bAFIP1.BFEResponse_Umed = objWS.BFEGetPARAM_UMed(oAuth)
                        iberrcode = respuesta.BFEErr.ErrCode
                        strberrmsg = respuesta.BFEErr.ErrMsg

                        iberrcode = respuesta.BFEErr.ErrCode
                        strberrmsg = respuesta.BFEErr.ErrMsg
                        If iberrcode = 0 Then
                            ibUMedItemCantidad = respuesta.BFEResultGet.Length
                            mIndice2 = ibUMedItemCantidad
                            ReDim aBUMed(mIndice2 - 1)

                            For mIndice = 0 To bUMedItemCantidad - 1

                                aBUMed(mIndice).id = respuesta.BFEResultGet(mIndice).Umed_Id
                                aBUMed(mIndice).ds = respuesta.BFEResultGet(mIndice).Umed_Ds
                                aBUMed(mIndice).Vig_Desde = respuesta.BFEResultGet(mIndice).Umed_vig_desde
                                aBUMed(mIndice).Vig_hasta = respuesta.BFEResultGet(mIndice).Umed_vig_hasta

                            Next


                        Else
                            Exito = False
                        End If

                    Catch ex As Exception
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 518
                        Exito = False
                    End Try

                End If
            End If
        Else
            Exito = False
        End If
        Return Exito
    End Function
    'bAFIP1 1 Fin Métodos publicos

#End Region


#Region "bAFIP.DAT"
    'bAFIP 0 Tabla Control Items

    ' bAFIP 1 Inicio Métodos publicos
    Public Function BFEGetPARAM_Zonas() As Boolean
        ' When bVersion is 1, the whole request is delegated to the version-1 reader. Every other
        ' value falls through to the bAFIPTest/bAFIP services below.
        If (bVersion = 1) Then
            Return BFEGetPARAM_Zonas1()
        End If

        ' Loads the zones table into abZona, with its size in ibZonaItemCantidad. The ticket
        ' check, auth build, error codes 56 and 518, and success rule are the same as for units of
        ' measure.
        Dim Exito As Boolean = True
        IndiceItem = 0
        Dim mIndice As Integer
        Dim mIndice2 As Integer = 0
        mIndice = 0
        ' As with the units count, a failure leaves ibZonaItemCantidad at 0 while abZona keeps its
        ' previous rows.
        ibZonaItemCantidad = 0
        If BTicketValido Then
            If Modo = modoFiscal.Test Then
                Dim oAuth As New bAFIPTest.ClsBFEAuthRequest
                Try
                    ' A non-numeric or out-of-range cuit stops here with error 56, before any
                    ' network traffic.
                    oAuth.Cuit = CLng(cuit)
                    oAuth.Token = Me.btoken
                    oAuth.Sign = Me.bsign
                Catch ex As Exception
                    iUltimoNumeroError = 56
                    strUltimoMensajeError = ex.Message
                    Exito = False
                End Try

                If Exito = True Then
                    Try
                        Dim objWS = New bAFIPTest.Service
                        If ProxyUserName <> "" Then 'Cambio y agregados''''''''''''''''''''''''''''''
                            objWS.Proxy = proxydatos()
                        End If
                        ' The test service is called without setting Url, so its class-level
                        ' address is used.
                        Dim respuesta As bAFIPTest.BFEResponse_Zon = objWS.BFEGetPARAM_Zonas(oAuth)
                        iberrcode = respuesta.BFEErr.ErrCode
                        strberrmsg = respuesta.BFEErr.ErrMsg

                        iberrcode = respuesta.BFEErr.ErrCode
                        strberrmsg = respuesta.BFEErr.ErrMsg

                        ' Only code 0 fills the array. Any other code returns False, with the
                        ' service's code and message in iberrcode/strberrmsg.
                        If iberrcode = 0 Then
                            ibZonaItemCantidad = respuesta.BFEResultGet.Length
                            mIndice2 = ibZonaItemCantidad
                            ' For 5 zones this allocates indexes 0 to 4; an empty result yields a
                            ' zero-length abZona.
                            ReDim abZona(mIndice2 - 1)

                            For mIndice = 0 To bZonaItemCantidad - 1

                                abZona(mIndice).id = respuesta.BFEResultGet(mIndice).Zon_Id
                                abZona(mIndice).ds = respuesta.BFEResultGet(mIndice).Zon_Ds
                                abZona(mIndice).Vig_Desde = respuesta.BFEResultGet(mIndice).Zon_vig_desde
                                abZona(mIndice).Vig_hasta = respuesta.BFEResultGet(mIndice).Zon_vig_hasta

                            Next
                        Else
                            Exito = False
                        End If

                    Catch ex As Exception
                        ' Exceptions during the call or the copy, such as a missing BFEErr in the
                        ' response, are recorded as 518.
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 518
                        Exito = False
                    End Try

                End If


            Else

                Dim oAuth As New bAFIP.ClsBFEAuthRequest
                Try
                    oAuth.Cuit = CLng(cuit)
                    oAuth.Token = Me.btoken
                    oAuth.Sign = Me.bsign
                Catch ex As Exception
                    iUltimoNumeroError = 56
                    strUltimoMensajeError = ex.Message
                    Exito = False
                End Try

                If Exito = True Then
                    Try
                        Dim objWS = New bAFIP.Service
                        If ProxyUserName <> "" Then 'Cambio y agregados''''''''''''''''''''''''''''''
                            objWS.Proxy = proxydatos()
                        End If
                        ' This non-versioned path uses bDireccionServicioURL, while the version-1
                        ' path uses bDireccionServicioURL1, so each endpoint field must match its
                        ' service generation.
                        objWS.Url = bDireccionServicioURL

                        Dim respuesta As bAFIP.BFEResponse_Zon = objWS.BFEGetPARAM_Zonas(oAuth)
                        iberrcode = respuesta.BFEErr.ErrCode
                        strberrmsg = respuesta.BFEErr.ErrMsg

                        iberrcode = respuesta.BFEErr.ErrCode
                        strberrmsg = respuesta.BFEErr.ErrMsg
                        ' The copy below maps the Zon_ fields to the same id, ds and validity
                        ' members used for units of measure.
                        If iberrcode = 0 Then
                            ibZonaItemCantidad = respuesta.BFEResultGet.Length
                            mIndice2 = ibZonaItemCantidad
                            ReDim abZona(mIndice2 - 1)

                            For mIndice = 0 To bZonaItemCantidad - 1

                                abZona(mIndice).id = respuesta.BFEResultGet(mIndice).Zon_Id
                                abZona(mIndice).ds = respuesta.BFEResultGet(mIndice).Zon_Ds
                                abZona(mIndice).Vig_Desde = respuesta.BFEResultGet(mIndice).Zon_vig_desde
                                abZona(mIndice).Vig_hasta = respuesta.BFEResultGet(mIndice).Zon_vig_hasta

                            Next


                        Else
                            Exito = False
                        End If

                    Catch ex As Exception
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 518
                        Exito = False
                    End Try

                End If
            End If
        Else
            Exito = False
        End If


        Return Exito
    End Function

    ' bAFIP 1 Fin Métodos publicos
#End Region


#Region "bAFIP.DAT"
    'bAFIP 0 Tabla Control Items

    ' bAFIP 1 Inicio Métodos publicos
    Friend Function BFEGetPARAM_Zonas1() As Boolean
        ' Version-1 counterpart of the zones reader, reached from BFEGetPARAM_Zonas when bVersion
        ' is 1. It fills the same abZona array and ibZonaItemCantidad count, so callers read the
        ' result the same way whichever version answered.
        Dim Exito As Boolean = True
        IndiceItem = 0
        Dim mIndice As Integer
        Dim mIndice2 As Integer = 0
        mIndice = 0
        ibZonaItemCantidad = 0
        ' An invalid ticket returns False with no request and no error fields set.
        If BTicketValido Then
            If Modo = modoFiscal.Test Then
                Dim oAuth As New bAFIPTest1.ClsBFEAuthRequest
                Try
                    oAuth.Cuit = CLng(cuit)
                    oAuth.Token = Me.btoken
                    oAuth.Sign = Me.bsign
                Catch ex As Exception
                    iUltimoNumeroError = 56
                    strUltimoMensajeError = ex.Message
                    Exito = False
                End Try

                If Exito = True Then
                    Try
                        Dim objWS = New bAFIPTest1.Service
                        If ProxyUserName <> "" Then 'Cambio y agregados''''''''''''''''''''''''''''''
                            objWS.Proxy = proxydatos()
                        End If
                        ' The bAFIPTest1 service is called at its class-level address, since Url
                        ' is not assigned in this branch.
                        Dim respuesta As bAFIPTest1.BFEResponse_Zon = objWS.BFEGetPARAM_Zonas(oAuth)
                        iberrcode = respuesta.BFEErr.ErrCode
                        strberrmsg = respuesta.BFEErr.ErrMsg

                        iberrcode = respuesta.BFEErr.ErrCode
                        strberrmsg = respuesta.BFEErr.ErrMsg

                        If iberrcode = 0 Then
                            ibZonaItemCantidad = respuesta.BFEResultGet.Length
                            mIndice2 = ibZonaItemCantidad
                            ' The array is sized from the response length; a zero-row answer gives
                            ' an empty abZona and a count of 0.
                            ReDim abZona(mIndice2 - 1)

                            For mIndice = 0 To bZonaItemCantidad - 1

                                abZona(mIndice).id = respuesta.BFEResultGet(mIndice).Zon_Id
                                abZona(mIndice).ds = respuesta.BFEResultGet(mIndice).Zon_Ds
                                abZona(mIndice).Vig_Desde = respuesta.BFEResultGet(mIndice).Zon_vig_desde
                                abZona(mIndice).Vig_hasta = respuesta.BFEResultGet(mIndice).Zon_vig_hasta

                            Next
                        Else
                            Exito = False
                        End If

                    Catch ex As Exception
                        ' Any exception in the request or copy is recorded as 518 with the
                        ' exception message.
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 518
                        Exito = False
                    End Try

                End If


            Else

                Dim oAuth As New bAFIP1.ClsBFEAuthRequest
                Try
                    oAuth.Cuit = CLng(cuit)
                    oAuth.Token = Me.btoken
                    oAuth.Sign = Me.bsign
                Catch ex As Exception
                    iUltimoNumeroError = 56
                    strUltimoMensajeError = ex.Message
                    Exito = False
                End Try

                If Exito = True Then
                    Try
                        Dim objWS = New bAFIP1.Service
                        If ProxyUserName <> "" Then 'Cambio y agregados''''''''''''''''''''''''''''''
                            objWS.Proxy = proxydatos()
                        End If
                        ' The production version-1 endpoint comes from bDireccionServicioURL1, the
                        ' same field the units-of-measure reader uses.
                        objWS.Url = bDireccionServicioURL1

                        Dim respuesta As bAFIP1.BFEResponse_Zon = objWS.BFEGetPARAM_Zonas(oAuth)
                        iberrcode = respuesta.BFEErr.ErrCode
                        strberrmsg = respuesta.BFEErr.ErrMsg

                        iberrcode = respuesta.BFEErr.ErrCode
                        strberrmsg = respuesta.BFEErr.ErrMsg
                        ' A nonzero code leaves abZona untouched and returns False, with the
                        ' reason in iberrcode/strberrmsg.
                        If iberrcode = 0 Then
                            ibZonaItemCantidad = respuesta.BFEResultGet.Length
                            mIndice2 = ibZonaItemCantidad
                            ReDim abZona(mIndice2 - 1)

                            For mIndice = 0 To bZonaItemCantidad - 1

                                abZona(mIndice).id = respuesta.BFEResultGet(mIndice).Zon_Id
                                abZona(mIndice).ds = respuesta.BFEResultGet(mIndice).Zon_Ds
                                abZona(mIndice).Vig_Desde = respuesta.BFEResultGet(mIndice).Zon_vig_desde
                                abZona(mIndice).Vig_hasta = respuesta.BFEResultGet(mIndice).Zon_vig_hasta

                            Next


                        Else
                            Exito = False
                        End If

                    Catch ex As Exception
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 518
                        Exito = False
                    End Try

                End If
            End If
        Else
            Exito = False
        End If


        Return Exito
    End Function

    ' bAFIP 1 Fin Métodos publicos
#End Region

    ''' <summary>
    ''' Registers a voucher under a number the caller supplies instead of asking the service for the
    ''' last one. The result is whatever bRegistrarConNumero returns.
    ''' </summary>
    Public Function bFEAutorize(ByVal nPuntoVenta As Integer, ByVal nTipoComprobante As Integer, ByVal cIdentificador As String, ByVal nNumero As Integer) As Boolean
        Return bRegistrarConNumero(nPuntoVenta, nTipoComprobante, cIdentificador, nNumero)
    End Function

    ''' <summary>
    ''' Same as bFEAutorize but routed to sRegistrarConNumero, again with the caller's number.
    ''' </summary>
    Public Function SEGAutorize(ByVal nPuntoVenta As Integer, ByVal nTipoComprobante As Integer, ByVal cIdentificador As String, ByVal nNumero As Integer) As Boolean
        Return sRegistrarConNumero(nPuntoVenta, nTipoComprobante, cIdentificador, nNumero)
    End Function


    ''' <summary>
    ''' The next number is the last registered one plus one. For example, if BFEGetLastCMP returns
    ''' 41 for this point of sale and voucher type, the voucher is registered as 42.
    ''' </summary>
    Public Function bRegistrar(ByVal nPuntoVenta As Integer, ByVal nTipoComprobante As Integer, ByVal cIdentificador As String) As Boolean
        Dim bExito As Boolean = True
        Return bRegistrarConNumero(nPuntoVenta, nTipoComprobante, cIdentificador, BFEGetLastCMP(nPuntoVenta, nTipoComprobante) + 1)
    End Function

    ''' <summary>
    ''' Same next-number rule through xFEGetLastCMP and xRegistrarConNumero. A last number of 0
    ''' registers voucher 1.
    ''' </summary>
    Public Function xRegistrar(ByVal nPuntoVenta As Integer, ByVal nTipoComprobante As Integer, ByVal cIdentificador As String) As Boolean
        Dim bExito As Boolean = True
        Return xRegistrarConNumero(nPuntoVenta, nTipoComprobante, cIdentificador, xFEGetLastCMP(nPuntoVenta, nTipoComprobante) + 1)
    End Function

    ''' <summary>
    ''' Same next-number rule through SEGGetLastCMP and sRegistrarConNumero. For example, a last
    ''' number of 7 registers voucher 8.
    ''' </summary>
    Public Function sRegistrar(ByVal nPuntoVenta As Integer, ByVal nTipoComprobante As Integer, ByVal cIdentificador As String) As Boolean
        Dim bExito As Boolean = True
        Return sRegistrarConNumero(nPuntoVenta, nTipoComprobante, cIdentificador, SEGGetLastCMP(nPuntoVenta, nTipoComprobante) + 1)
    End Function

End Class
