Option Strict Off
Imports System.EnterpriseServices
Imports System.Xml.Serialization
Imports System
Imports System.Security.Cryptography.X509Certificates

Imports System.Net.Security

Imports systemS = System.Security
Imports Net = System.Net
Imports WSAFIPFEC
Imports System.ServiceModel

Imports System.Security.Cryptography.Xml
Imports System.Security.Cryptography
Imports System.Math
Imports System.Data.SqlClient
Imports System.Web.Script.Serialization

Imports MySql.Data.MySqlClient
Imports MySql.Data
Imports QRCoder
Imports System.Web
Imports System.Web.Mail
Imports Google.GData.Client
Imports Google.GData.Spreadsheets
Partial Public Class Factura
    'errores

    ''' <summary>
    ''' Loads the unit-of-measure table into axUMed. It returns False with no error number when
    ''' xTicketValido is false. Otherwise a False result comes with either a nonzero ixerrcode or
    ''' iUltimoNumeroError 55 or 516.
    ''' </summary>
    Friend Function xFEGetPARAM_uMed1() As Boolean


        ' xResultado starts True and is only ever set to False. Each later step runs only while it
        ' is still True, so the first failure decides both the returned value and which error
        ' fields are left behind.
        Dim xResultado As Boolean = True
        ' These are reset before the ticket check, so every exit path, including an invalid
        ' ticket, leaves IndiceItem and the count at 0 unless the load succeeds.
        Me.IndiceItem = 0
        Dim ixIndiceFor As Integer

        ' ix only holds the size used to redimension axUMed. It is local, so nothing of it
        ' survives between calls.
        Dim ix As Integer = 0
        ixIndiceFor = 0
        Me.ixUMedItemCantidad = 0

        ' Nothing here obtains or refreshes the ticket. cuit, xtoken and xsign are read as they
        ' stand, so they must already hold the credentials this flag vouches for when the method
        ' is called.
        If xTicketValido Then

            'Autenticación-------------------------------
            If Modo = modoFiscal.Test Then
                'Autenticación-------------------------------
                Dim FEXAuthRequest As New xAFIP1.ClsFEXAuthRequest
                ' Any failure here sets 55 and skips the service call below.
                Try
                    ' The three credentials are copied onto a fresh request object on every call.
                    ' Nothing here checks that they are non-empty, so blank values are sent to the
                    ' service unchanged.
                    FEXAuthRequest.Cuit = cuit
                    FEXAuthRequest.Token = xtoken
                    FEXAuthRequest.Sign = xsign
                Catch ex As Exception
                    iUltimoNumeroError = 55
                    strUltimoMensajeError = ex.Message
                    xResultado = False
                End Try

                ' Skipping on False means a failed credential copy never builds a client or makes
                ' a call, and the 55 set above is what the caller sees.
                If xResultado Then


                    Try
                        Dim FEXResul2 As xAFIP1.FEXResponse_Umed

                        ' A new client is built on every call, so no client, proxy or connection
                        ' state carries over from one load to the next.
                        Dim Wsfexm As New xAFIP1.Service
                        ' A ProxyUserName of Nothing also equals "" in VB string comparison, so
                        ' both leave the client's default proxy in place.
                        If ProxyUserName = "" Then
                        Else
                            ' proxydatos() is called only when ProxyUserName is non-empty. With an
                            ' empty user name it is never consulted on this path.
                            Wsfexm.Proxy = proxydatos()
                        End If

                        ' The test client gets no Url or Timeout here, so it uses whatever URL its
                        ' class sets and its default timeout.
                        FEXResul2 = Wsfexm.FEXGetPARAM_UMed(FEXAuthRequest)

                        ' A reply without FEXErr throws here and is recorded as 516.
                        ixerrcode = FEXResul2.FEXErr.ErrCode
                        ' ixerrcode and strxerrmsg are copied from the reply before the test.
                        ' After a service-side error the caller reads the service's own code and
                        ' message here, while iUltimoNumeroError keeps whatever value it had
                        ' before.
                        strxerrmsg = FEXResul2.FEXErr.ErrMsg
                        ' Only code 0 refreshes the table. On a nonzero code axUMed is not
                        ' redimensioned and keeps the rows of an earlier successful call, even
                        ' though the count was reset to 0 at the top.
                        If ixerrcode = 0 Then
                            ' A reply with code 0 but no FEXResultGet throws on Length and is also
                            ' recorded as 516.
                            ixUMedItemCantidad = FEXResul2.FEXResultGet.Length
                            ix = xUMedItemCantidad
                            ' With 0 items this is ReDim (-1), which gives an empty array rather
                            ' than an error.
                            ReDim axUMed(ix - 1)
                            ' ReDim without Preserve has already discarded any earlier rows. For
                            ' example, a reply of 3 entries sets the count to 3, makes axUMed
                            ' indexes 0 to 2, and this loop fills exactly those three slots.
                            For ixIndiceFor = 0 To ixUMedItemCantidad - 1
                                ' Empty entries become id 0 with empty strings. The array keeps
                                ' one slot per reply entry, so its indexes stay aligned with the
                                ' service's list.
                                If FEXResul2.FEXResultGet(ixIndiceFor) Is Nothing Then
                                    axUMed(ixIndiceFor).id = 0
                                    axUMed(ixIndiceFor).ds = ""
                                    axUMed(ixIndiceFor).Vig_Desde = ""
                                    axUMed(ixIndiceFor).Vig_hasta = ""

                                Else
                                    ' Fields are copied one by one from the reply entry. The
                                    ' validity range in Vig_Desde and Vig_hasta is stored as the
                                    ' service sends it, with no parsing or date check here.
                                    axUMed(ixIndiceFor).id = FEXResul2.FEXResultGet(ixIndiceFor).Umed_Id
                                    axUMed(ixIndiceFor).ds = FEXResul2.FEXResultGet(ixIndiceFor).Umed_Ds
                                    axUMed(ixIndiceFor).Vig_Desde = FEXResul2.FEXResultGet(ixIndiceFor).Umed_vig_desde
                                    axUMed(ixIndiceFor).Vig_hasta = FEXResul2.FEXResultGet(ixIndiceFor).Umed_vig_hasta
                                End If

                            Next ixIndiceFor


                        Else
                            ' A nonzero ErrCode returns False with iUltimoNumeroError untouched,
                            ' so callers must read ixerrcode and strxerrmsg to learn why.
                            xResultado = False
                        End If
                    Catch ex As Exception
                        ' Client setup, the call, and every copied row share this one handler. A
                        ' network failure, a malformed reply and a bad entry therefore all end as
                        ' 516 with the exception text. If the failure hits mid-loop, the count
                        ' already holds the full reply length while only the earlier rows are
                        ' filled.
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 516
                        xResultado = False
                    End Try

                End If

            Else

                'Autenticación-------------------------------
                Dim FEXAuthRequest As New WSAFIPFE.xAFIP1.ClsFEXAuthRequest
                ' This is the same credential copy as the test branch, with the same 55 and the
                ' same skipped call on failure.
                Try
                    FEXAuthRequest.Cuit = cuit
                    FEXAuthRequest.Token = xtoken
                    FEXAuthRequest.Sign = xsign
                Catch ex As Exception
                    iUltimoNumeroError = 55
                    strUltimoMensajeError = ex.Message
                    xResultado = False
                End Try

                If xResultado Then
                    Try
                        Dim FEXResul2 As WSAFIPFE.xAFIP1.FEXResponse_Umed

                        Dim Wsfexm As New WSAFIPFE.xAFIP1.Service
                        If ProxyUserName = "" Then
                        Else
                            Wsfexm.Proxy = proxydatos()
                        End If

                        ' Production goes through the xAFIP1 client at xDireccionServicioURL1.
                        Wsfexm.Url = xDireccionServicioURL1
                        ' TimeOut is compared with Nothing, which is its type's default value, so
                        ' an unset value keeps the client's own timeout.
                        If Not (Me.TimeOut = Nothing) Then Wsfexm.Timeout = Me.TimeOut
                        ' Only this branch sets Url and Timeout before the call, so a change to
                        ' xDireccionServicioURL1 or TimeOut affects production loads and not test
                        ' loads.
                        FEXResul2 = Wsfexm.FEXGetPARAM_UMed(FEXAuthRequest)

                        ' Reply handling from here down matches the test branch line for line, so
                        ' a change to one branch needs the same change in the other.
                        ixerrcode = FEXResul2.FEXErr.ErrCode
                        strxerrmsg = FEXResul2.FEXErr.ErrMsg
                        If ixerrcode = 0 Then
                            ixUMedItemCantidad = FEXResul2.FEXResultGet.Length
                            ix = xUMedItemCantidad
                            ' With 0 items this yields an empty array, and the loop below does not
                            ' run.
                            ReDim axUMed(ix - 1)
                            For ixIndiceFor = 0 To ixUMedItemCantidad - 1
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
                            ' As in the test branch, a service error returns False with the
                            ' previous axUMed contents still in place.
                            xResultado = False
                        End If
                    Catch ex As Exception
                        ' Any exception from the client setup, the call or the copy loop becomes
                        ' 516 here, as in the test branch.
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 516
                        xResultado = False
                    End Try

                End If

            End If
        Else
            ' An invalid ticket fails without setting iUltimoNumeroError, so callers see the
            ' previous error, if any.
            xResultado = False

        End If
        ' The result only says whether axUMed was refreshed. The cause of a failure is spread over
        ' iUltimoNumeroError, strUltimoMensajeError, ixerrcode and strxerrmsg.
        Return xResultado
    End Function
    ''' <summary>
    ''' Loads points of sale into axPtoVenta. xVersion 1 goes to xFEGetPARAM_PtoVenta1. Any other
    ''' version uses the xAFIPTest client for test, and xAFIP1 at xDireccionServicioURL for
    ''' production.
    ''' </summary>
    Public Function xFEGetPARAM_PtoVenta() As Boolean
        ' The version check comes before any reset, so for version 1 none of the lines below run.
        ' xFEGetPARAM_PtoVenta1 clears IndiceItem and the count itself.
        If Me.xVersion = 1 Then
            Return xFEGetPARAM_PtoVenta1()
        End If

        Dim xResultado As Boolean = True
        Me.IndiceItem = 0
        Dim ixIndiceFor As Integer

        Dim ix As Integer = 0
        ixIndiceFor = 0
        ' The count is cleared before the ticket check. It becomes nonzero only after a reply with
        ' ErrCode 0 has been read.
        Me.ixPtoVentaItemCantidad = 0

        ' An invalid ticket skips every client call and falls through to the False at the end of
        ' the method.
        If xTicketValido Then

            'Autenticación-------------------------------
            If Modo = modoFiscal.Test Then
                'Autenticación-------------------------------
                Dim FEXAuthRequest As New WSAFIPFE.xAFIPTest.ClsFEXAuthRequest
                ' A failure while copying the credentials records 55 and leaves xResultado False,
                ' so the call below is skipped.
                Try
                    FEXAuthRequest.Cuit = cuit
                    FEXAuthRequest.Token = xtoken
                    FEXAuthRequest.Sign = xsign
                Catch ex As Exception
                    iUltimoNumeroError = 55
                    strUltimoMensajeError = ex.Message
                    xResultado = False
                End Try

                If xResultado Then


                    Try
                        Dim FEXResul2 As WSAFIPFE.xAFIPTest.FEXResponse_PtoVenta

                        ' This test branch uses the xAFIPTest client, unlike the version 1 test
                        ' path, which uses xAFIP1.
                        Dim Wsfexh As New WSAFIPFE.xAFIPTest.Service
                        If ProxyUserName = "" Then
                        Else
                            Wsfexh.Proxy = proxydatos()
                        End If

                        ' The test client's Url and Timeout are left as its class sets them.
                        FEXResul2 = Wsfexh.FEXGetPARAM_PtoVenta(FEXAuthRequest)

                        ' A reply without FEXErr throws on this line and is recorded as 516 by the
                        ' handler below.
                        ixerrcode = FEXResul2.FEXErr.ErrCode
                        strxerrmsg = FEXResul2.FEXErr.ErrMsg
                        ' On a nonzero code axPtoVenta is left as it was, while
                        ' ixPtoVentaItemCantidad stays at 0.
                        If ixerrcode = 0 Then
                            ixPtoVentaItemCantidad = FEXResul2.FEXResultGet.Length
                            ix = xPtoVentaItemCantidad
                            ' With 0 items this is ReDim (-1), an empty array.
                            ReDim axPtoVenta(ix - 1)
                            For ixIndiceFor = 0 To ixPtoVentaItemCantidad - 1
                                ' Entries are not checked for Nothing, unlike in the unit table. A
                                ' missing entry throws and is recorded as 516, and the array stays
                                ' filled only up to that index.
                                axPtoVenta(ixIndiceFor).pvo_nro = FEXResul2.FEXResultGet(ixIndiceFor).Pve_Nro
                                ' pvo_bloqueado and pvo_fchbaja are copied as sent. No entry is
                                ' filtered out for being blocked or closed, so axPtoVenta holds
                                ' one row per reply entry, in reply order.
                                axPtoVenta(ixIndiceFor).pvo_bloqueado = FEXResul2.FEXResultGet(ixIndiceFor).Pve_Bloqueado
                                axPtoVenta(ixIndiceFor).pvo_fchbaja = FEXResul2.FEXResultGet(ixIndiceFor).Pve_FchBaja
                            Next ixIndiceFor


                        Else
                            ' The service's code and message are already in ixerrcode and
                            ' strxerrmsg. iUltimoNumeroError is not changed on this path.
                            xResultado = False
                        End If
                    Catch ex As Exception
                        ' As in the unit table load, every exception inside this Try, including
                        ' one thrown mid-loop, becomes 516.
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 516
                        xResultado = False
                    End Try

                End If

            Else
                'Autenticación-------------------------------
                Dim FEXAuthRequest As New WSAFIPFE.xAFIP1.ClsFEXAuthRequest
                ' The production branch builds its request from the xAFIP1 types and not from
                ' xAFIPTest, matching the client it calls below.
                Try
                    FEXAuthRequest.Cuit = cuit
                    FEXAuthRequest.Token = xtoken
                    FEXAuthRequest.Sign = xsign
                Catch ex As Exception
                    iUltimoNumeroError = 55
                    strUltimoMensajeError = ex.Message
                    xResultado = False
                End Try

                If xResultado Then


                    Try
                        Dim FEXResul2 As WSAFIPFE.xAFIP1.FEXResponse_PtoVenta

                        Dim Wsfexm As New WSAFIPFE.xAFIP1.Service
                        If ProxyUserName = "" Then
                        Else
                            Wsfexm.Proxy = proxydatos()
                        End If
                        ' This path sets xDireccionServicioURL, while the version 1 path sets
                        ' xDireccionServicioURL1 on the same client type.
                        Wsfexm.Url = xDireccionServicioURL
                        ' An unset TimeOut, equal to its type's default, keeps the client's own
                        ' timeout.
                        If Not (Me.TimeOut = Nothing) Then Wsfexm.Timeout = Me.TimeOut
                        ' An unset TimeOut keeps the client's own timeout. The call then goes to
                        ' whatever xDireccionServicioURL holds at this moment.
                        FEXResul2 = Wsfexm.FEXGetPARAM_PtoVenta(FEXAuthRequest)

                        ixerrcode = FEXResul2.FEXErr.ErrCode
                        strxerrmsg = FEXResul2.FEXErr.ErrMsg
                        ' The same rules as the test branch hold here: a code of 0 rebuilds the
                        ' array, and any other code leaves it untouched.
                        If ixerrcode = 0 Then
                            ixPtoVentaItemCantidad = FEXResul2.FEXResultGet.Length
                            ix = xPtoVentaItemCantidad
                            ' With 0 items this is ReDim (-1), an empty array, and the loop below
                            ' does not run.
                            ReDim axPtoVenta(ix - 1)
                            For ixIndiceFor = 0 To ixPtoVentaItemCantidad - 1
                                ' Entries are not checked for Nothing. A missing entry throws, is
                                ' recorded as 516, and leaves rows filled only up to that index.
                                axPtoVenta(ixIndiceFor).pvo_nro = FEXResul2.FEXResultGet(ixIndiceFor).Pve_Nro
                                axPtoVenta(ixIndiceFor).pvo_bloqueado = FEXResul2.FEXResultGet(ixIndiceFor).Pve_Bloqueado
                                axPtoVenta(ixIndiceFor).pvo_fchbaja = FEXResul2.FEXResultGet(ixIndiceFor).Pve_FchBaja
                            Next ixIndiceFor


                        Else
                            ' A service error returns False with iUltimoNumeroError untouched. The
                            ' service's own code is in ixerrcode.
                            xResultado = False
                        End If
                    Catch ex As Exception
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 516
                        xResultado = False
                    End Try

                End If

            End If
        Else
            ' An invalid ticket returns False without setting any error number, as in the unit
            ' table load.
            xResultado = False

        End If
        Return xResultado
    End Function
    ''' <summary>
    ''' Version 1 variant of the point-of-sale load. Test uses xAFIP1 at its own URL, and production uses
    ''' xAFIP1 at xDireccionServicioURL1.
    ''' </summary>
    Friend Function xFEGetPARAM_PtoVenta1() As Boolean
        ' All state resets are repeated here because xFEGetPARAM_PtoVenta returns before reaching
        ' its own resets when it delegates.
        Dim xResultado As Boolean = True
        Me.IndiceItem = 0
        Dim ixIndiceFor As Integer

        Dim ix As Integer = 0
        ixIndiceFor = 0
        Me.ixPtoVentaItemCantidad = 0

        ' An invalid ticket skips both branches and returns False, leaving the error fields as
        ' they were.
        If xTicketValido Then

            'Autenticación-------------------------------
            If Modo = modoFiscal.Test Then
                'Autenticación-------------------------------
                Dim FEXAuthRequest As New xAFIP1.ClsFEXAuthRequest
                Try
                    FEXAuthRequest.Cuit = cuit
                    FEXAuthRequest.Token = xtoken
                    FEXAuthRequest.Sign = xsign
                Catch ex As Exception
                    iUltimoNumeroError = 55
                    strUltimoMensajeError = ex.Message
                    xResultado = False
                End Try

                If xResultado Then


                    Try
                        Dim FEXResul2 As xAFIP1.FEXResponse_PtoVenta

                        ' In version 1 the test client is xAFIP1, the same client type production
                        ' uses. It gets no Url or Timeout, so it runs with its class's own
                        ' settings.
                        Dim Wsfexh As New xAFIP1.Service
                        If ProxyUserName = "" Then
                        Else
                            Wsfexh.Proxy = proxydatos()
                        End If

                        FEXResul2 = Wsfexh.FEXGetPARAM_PtoVenta(FEXAuthRequest)

                        ' A reply without FEXErr throws here, before any array change, and ends as
                        ' 516.
                        ixerrcode = FEXResul2.FEXErr.ErrCode
                        strxerrmsg = FEXResul2.FEXErr.ErrMsg
                        If ixerrcode = 0 Then
                            ixPtoVentaItemCantidad = FEXResul2.FEXResultGet.Length
                            ix = xPtoVentaItemCantidad
                            ' As elsewhere, ReDim drops any earlier rows, and with 0 items it
                            ' yields an empty array.
                            ReDim axPtoVenta(ix - 1)
                            For ixIndiceFor = 0 To ixPtoVentaItemCantidad - 1
                                ' A Nothing entry throws here, is recorded as 516, and leaves the
                                ' array partly filled.
                                axPtoVenta(ixIndiceFor).pvo_nro = FEXResul2.FEXResultGet(ixIndiceFor).Pve_Nro
                                axPtoVenta(ixIndiceFor).pvo_bloqueado = FEXResul2.FEXResultGet(ixIndiceFor).Pve_Bloqueado
                                axPtoVenta(ixIndiceFor).pvo_fchbaja = FEXResul2.FEXResultGet(ixIndiceFor).Pve_FchBaja
                            Next ixIndiceFor


                        Else
                            ' A nonzero code leaves axPtoVenta as it was after the previous
                            ' successful load.
                            xResultado = False
                        End If
                    Catch ex As Exception
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 516
                        xResultado = False
                    End Try

                End If

            Else
                'Autenticación-------------------------------
                Dim FEXAuthRequest As New WSAFIPFE.xAFIP1.ClsFEXAuthRequest
                ' A failed credential copy records 55 and skips the call, as in every branch of
                ' this class.
                Try
                    FEXAuthRequest.Cuit = cuit
                    FEXAuthRequest.Token = xtoken
                    FEXAuthRequest.Sign = xsign
                Catch ex As Exception
                    iUltimoNumeroError = 55
                    strUltimoMensajeError = ex.Message
                    xResultado = False
                End Try

                If xResultado Then


                    Try
                        Dim FEXResul2 As WSAFIPFE.xAFIP1.FEXResponse_PtoVenta

                        Dim Wsfexm As New WSAFIPFE.xAFIP1.Service
                        If ProxyUserName = "" Then
                        Else
                            Wsfexm.Proxy = proxydatos()
                        End If
                        ' Version 1 always points production at xDireccionServicioURL1.
                        Wsfexm.Url = xDireccionServicioURL1
                        If Not (Me.TimeOut = Nothing) Then Wsfexm.Timeout = Me.TimeOut
                        ' Apart from the Url line above, the production call and reply handling
                        ' match those of xFEGetPARAM_PtoVenta exactly.
                        FEXResul2 = Wsfexm.FEXGetPARAM_PtoVenta(FEXAuthRequest)

                        ixerrcode = FEXResul2.FEXErr.ErrCode
                        strxerrmsg = FEXResul2.FEXErr.ErrMsg
                        If ixerrcode = 0 Then
                            ixPtoVentaItemCantidad = FEXResul2.FEXResultGet.Length
                            ix = xPtoVentaItemCantidad
                            ReDim axPtoVenta(ix - 1)
                            For ixIndiceFor = 0 To ixPtoVentaItemCantidad - 1
                                ' A Nothing entry throws on this line, is recorded as 516, and
                                ' leaves the array partly filled with the count already set.
                                axPtoVenta(ixIndiceFor).pvo_nro = FEXResul2.FEXResultGet(ixIndiceFor).Pve_Nro
                                axPtoVenta(ixIndiceFor).pvo_bloqueado = FEXResul2.FEXResultGet(ixIndiceFor).Pve_Bloqueado
                                axPtoVenta(ixIndiceFor).pvo_fchbaja = FEXResul2.FEXResultGet(ixIndiceFor).Pve_FchBaja
                            Next ixIndiceFor


                        Else
                            xResultado = False
                        End If
                    Catch ex As Exception
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 516
                        xResultado = False
                    End Try

                End If

            End If
        Else
            ' An invalid ticket returns False without changing any error field.
            xResultado = False

        End If
        Return xResultado
    End Function
    ''' <summary>
    ''' Loads languages into axIdioma. Non-1 versions use xAFIPTest for test, and for production the
    ''' xAFIP client, not xAFIP1, at xDireccionServicioURL.
    ''' </summary>
    Public Function xFEGetPARAM_Idiomas() As Boolean
        ' As with points of sale, version 1 is handed off before any reset runs here.
        If Me.xVersion = 1 Then
            Return xFEGetPARAM_Idiomas1()
        End If

        Dim xResultado As Boolean = True
        Me.IndiceItem = 0
        Dim ixIndiceFor As Integer

        Dim ix As Integer = 0
        ixIndiceFor = 0
        ' The count is cleared up front, so it stays 0 on every exit that never reads a successful
        ' reply.
        Me.ixIdiomaItemCantidad = 0

        If xTicketValido Then

            'Autenticación-------------------------------
            If Modo = modoFiscal.Test Then
                'Autenticación-------------------------------
                Dim FEXAuthRequest As New WSAFIPFE.xAFIPTest.ClsFEXAuthRequest
                ' The test branch uses the xAFIPTest request and client types.
                Try
                    FEXAuthRequest.Cuit = cuit
                    FEXAuthRequest.Token = xtoken
                    FEXAuthRequest.Sign = xsign
                Catch ex As Exception
                    iUltimoNumeroError = 55
                    strUltimoMensajeError = ex.Message
                    xResultado = False
                End Try

                If xResultado Then


                    Try
                        Dim FEXResul2 As WSAFIPFE.xAFIPTest.FEXResponse_Idi

                        Dim Wsfexh As New WSAFIPFE.xAFIPTest.Service
                        If ProxyUserName = "" Then
                        Else
                            Wsfexh.Proxy = proxydatos()
                        End If

                        ' The test client's Url and Timeout are left as its class sets them.
                        FEXResul2 = Wsfexh.FEXGetPARAM_Idiomas(FEXAuthRequest)

                        ' A reply without FEXErr throws here and is recorded as 516.
                        ixerrcode = FEXResul2.FEXErr.ErrCode
                        strxerrmsg = FEXResul2.FEXErr.ErrMsg
                        If ixerrcode = 0 Then
                            ' The count is set before the loop. If an entry later fails, the count
                            ' still holds the full reply length while the array is only partly
                            ' filled.
                            ixIdiomaItemCantidad = FEXResul2.FEXResultGet.Length
                            ix = xIdiomaItemCantidad
                            ReDim axIdioma(ix - 1)
                            For ixIndiceFor = 0 To ixIdiomaItemCantidad - 1
                                ' The id goes through CInt before being stored as text, so idi_id
                                ' holds plain integer digits. A value CInt cannot convert throws
                                ' and is recorded as 516, as does a Nothing entry.
                                axIdioma(ixIndiceFor).idi_id = CStr(CInt(FEXResul2.FEXResultGet(ixIndiceFor).Idi_Id))
                                ' The description and validity dates are copied as text exactly as
                                ' the service sends them.
                                axIdioma(ixIndiceFor).idi_ds = FEXResul2.FEXResultGet(ixIndiceFor).Idi_Ds
                                axIdioma(ixIndiceFor).idi_Vig_Desde = FEXResul2.FEXResultGet(ixIndiceFor).Idi_vig_desde
                                axIdioma(ixIndiceFor).idi_Vig_hasta = FEXResul2.FEXResultGet(ixIndiceFor).Idi_vig_hasta
                            Next ixIndiceFor


                        Else
                            ' A nonzero code leaves axIdioma untouched and sets no
                            ' iUltimoNumeroError.
                            xResultado = False
                        End If
                    Catch ex As Exception
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 516
                        xResultado = False
                    End Try

                End If

            Else
                'Autenticación-------------------------------
                Dim FEXAuthRequest As New WSAFIPFE.xAFIP.ClsFEXAuthRequest
                ' The production request uses the xAFIP types, which match the xAFIP client built
                ' below.
                Try
                    FEXAuthRequest.Cuit = cuit
                    FEXAuthRequest.Token = xtoken
                    FEXAuthRequest.Sign = xsign
                Catch ex As Exception
                    iUltimoNumeroError = 55
                    strUltimoMensajeError = ex.Message
                    xResultado = False
                End Try

                If xResultado Then


                    Try
                        Dim FEXResul2 As WSAFIPFE.xAFIP.FEXResponse_Idi

                        ' This is the only load here that uses the xAFIP client instead of xAFIP1.
                        Dim Wsfexm As New WSAFIPFE.xAFIP.Service
                        If ProxyUserName = "" Then
                        Else
                            Wsfexm.Proxy = proxydatos()
                        End If
                        ' The language load in production points at xDireccionServicioURL, the
                        ' same address the non-version-1 point-of-sale load uses, but through a
                        ' different client type.
                        Wsfexm.Url = xDireccionServicioURL
                        If Not (Me.TimeOut = Nothing) Then Wsfexm.Timeout = Me.TimeOut
                        ' An unset TimeOut keeps the client's default. The call runs only after
                        ' the credentials were copied without error.
                        FEXResul2 = Wsfexm.FEXGetPARAM_Idiomas(FEXAuthRequest)

                        ixerrcode = FEXResul2.FEXErr.ErrCode
                        strxerrmsg = FEXResul2.FEXErr.ErrMsg
                        If ixerrcode = 0 Then
                            ixIdiomaItemCantidad = FEXResul2.FEXResultGet.Length
                            ix = xIdiomaItemCantidad
                            ReDim axIdioma(ix - 1)
                            For ixIndiceFor = 0 To ixIdiomaItemCantidad - 1
                                ' The CInt round trip stores plain integer digits. A failed
                                ' conversion or a Nothing entry ends as 516 with the array partly
                                ' filled.
                                axIdioma(ixIndiceFor).idi_id = CStr(CInt(FEXResul2.FEXResultGet(ixIndiceFor).Idi_Id))
                                axIdioma(ixIndiceFor).idi_ds = FEXResul2.FEXResultGet(ixIndiceFor).Idi_Ds
                                axIdioma(ixIndiceFor).idi_Vig_Desde = FEXResul2.FEXResultGet(ixIndiceFor).Idi_vig_desde
                                axIdioma(ixIndiceFor).idi_Vig_hasta = FEXResul2.FEXResultGet(ixIndiceFor).Idi_vig_hasta
                            Next ixIndiceFor


                        Else
                            ' As in the test branch, a service error keeps the previous axIdioma
                            ' rows and reports through ixerrcode and strxerrmsg only.
                            xResultado = False
                        End If
                    Catch ex As Exception
                        ' Every exception from setup, the call or the loop ends here as 516.
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 516
                        xResultado = False
                    End Try

                End If

            End If
        Else
            ' An invalid ticket returns False with no error number set.
            xResultado = False

        End If
        Return xResultado
    End Function
    ''' <summary>
    ''' Version 1 variant of the language load, with the same client choice as
    ''' xFEGetPARAM_PtoVenta1.
    ''' </summary>
    Friend Function xFEGetPARAM_Idiomas1() As Boolean
        ' This method repeats the resets that xFEGetPARAM_Idiomas skips when it delegates for
        ' version 1.
        Dim xResultado As Boolean = True
        Me.IndiceItem = 0
        Dim ixIndiceFor As Integer

        Dim ix As Integer = 0
        ixIndiceFor = 0
        Me.ixIdiomaItemCantidad = 0

        If xTicketValido Then

            'Autenticación-------------------------------
            If Modo = modoFiscal.Test Then
                'Autenticación-------------------------------
                Dim FEXAuthRequest As New xAFIP1.ClsFEXAuthRequest
                Try
                    FEXAuthRequest.Cuit = cuit
                    FEXAuthRequest.Token = xtoken
                    FEXAuthRequest.Sign = xsign
                Catch ex As Exception
                    iUltimoNumeroError = 55
                    strUltimoMensajeError = ex.Message
                    xResultado = False
                End Try

                If xResultado Then


                    Try
                        Dim FEXResul2 As xAFIP1.FEXResponse_Idi

                        ' The version 1 test path uses the xAFIP1 client with no Url or Timeout,
                        ' like xFEGetPARAM_PtoVenta1.
                        Dim Wsfexh As New xAFIP1.Service
                        If ProxyUserName = "" Then
                        Else
                            Wsfexh.Proxy = proxydatos()
                        End If

                        ' No Url is assigned before this call, so the client class's own address
                        ' is used.
                        FEXResul2 = Wsfexh.FEXGetPARAM_Idiomas(FEXAuthRequest)

                        ' A reply without FEXErr throws here and becomes 516 before axIdioma is
                        ' touched.
                        ixerrcode = FEXResul2.FEXErr.ErrCode
                        strxerrmsg = FEXResul2.FEXErr.ErrMsg
                        If ixerrcode = 0 Then
                            ixIdiomaItemCantidad = FEXResul2.FEXResultGet.Length
                            ix = xIdiomaItemCantidad
                            ' With 0 items this is ReDim (-1), an empty array.
                            ReDim axIdioma(ix - 1)
                            For ixIndiceFor = 0 To ixIdiomaItemCantidad - 1
                                ' The CInt round trip stores plain integer digits. A value CInt
                                ' cannot convert, or a Nothing entry, throws and is recorded as
                                ' 516 with the rows filled so far.
                                axIdioma(ixIndiceFor).idi_id = CStr(CInt(FEXResul2.FEXResultGet(ixIndiceFor).Idi_Id))
                                axIdioma(ixIndiceFor).idi_ds = FEXResul2.FEXResultGet(ixIndiceFor).Idi_Ds
                                axIdioma(ixIndiceFor).idi_Vig_Desde = FEXResul2.FEXResultGet(ixIndiceFor).Idi_vig_desde
                                axIdioma(ixIndiceFor).idi_Vig_hasta = FEXResul2.FEXResultGet(ixIndiceFor).Idi_vig_hasta
                            Next ixIndiceFor


                        Else
                            ' A nonzero code returns False and leaves axIdioma as it was.
                            xResultado = False
                        End If
                    Catch ex As Exception
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 516
                        xResultado = False
                    End Try

                End If

            Else
                'Autenticación-------------------------------
                Dim FEXAuthRequest As New WSAFIPFE.xAFIP1.ClsFEXAuthRequest
                Try
                    FEXAuthRequest.Cuit = cuit
                    FEXAuthRequest.Token = xtoken
                    FEXAuthRequest.Sign = xsign
                Catch ex As Exception
                    iUltimoNumeroError = 55
                    strUltimoMensajeError = ex.Message
                    xResultado = False
                End Try

                If xResultado Then


                    Try
                        Dim FEXResul2 As WSAFIPFE.xAFIP1.FEXResponse_Idi

                        ' Production in version 1 uses the xAFIP1 client, while the non-version-1
                        ' language load uses xAFIP.
                        Dim Wsfexm As New WSAFIPFE.xAFIP1.Service
                        If ProxyUserName = "" Then
                        Else
                            Wsfexm.Proxy = proxydatos()
                        End If
                        ' Version 1 points production at xDireccionServicioURL1.
                        Wsfexm.Url = xDireccionServicioURL1
                        If Not (Me.TimeOut = Nothing) Then Wsfexm.Timeout = Me.TimeOut
                        ' TimeOut is applied only when it differs from its type's default, and
                        ' then the call goes to xDireccionServicioURL1.
                        FEXResul2 = Wsfexm.FEXGetPARAM_Idiomas(FEXAuthRequest)

                        ixerrcode = FEXResul2.FEXErr.ErrCode
                        strxerrmsg = FEXResul2.FEXErr.ErrMsg
                        If ixerrcode = 0 Then
                            ixIdiomaItemCantidad = FEXResul2.FEXResultGet.Length
                            ix = xIdiomaItemCantidad
                            ReDim axIdioma(ix - 1)
                            For ixIndiceFor = 0 To ixIdiomaItemCantidad - 1
                                ' The same id conversion as in the other language loads: the id is
                                ' made an integer, then stored as text.
                                axIdioma(ixIndiceFor).idi_id = CStr(CInt(FEXResul2.FEXResultGet(ixIndiceFor).Idi_Id))
                                axIdioma(ixIndiceFor).idi_ds = FEXResul2.FEXResultGet(ixIndiceFor).Idi_Ds
                                axIdioma(ixIndiceFor).idi_Vig_Desde = FEXResul2.FEXResultGet(ixIndiceFor).Idi_vig_desde
                                axIdioma(ixIndiceFor).idi_Vig_hasta = FEXResul2.FEXResultGet(ixIndiceFor).Idi_vig_hasta
                            Next ixIndiceFor


                        Else
                            ' The service's error stays in ixerrcode and strxerrmsg.
                            ' iUltimoNumeroError is not set here.
                            xResultado = False
                        End If
                    Catch ex As Exception
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 516
                        xResultado = False
                    End Try

                End If

            End If
        Else
            ' An invalid ticket returns False without touching any error field.
            xResultado = False

        End If
        ' True means axIdioma and ixIdiomaItemCantidad were rebuilt from a reply with ErrCode 0.
        Return xResultado
    End Function

End Class
