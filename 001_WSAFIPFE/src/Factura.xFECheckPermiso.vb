' Queries the fiscal web services for parameter tables and export-permit status, and copies each
' reply into this object's arrays, counters and error fields. Every routine takes the same path.
' It checks that the ticket for its service is valid and builds an auth request from cuit plus the
' stored token and sign. It then chooses the test or production proxy by Modo, attaches a proxy
' and URL where configured, calls the service, stores ErrCode and ErrMsg, and on code 0 fills its
' target array. xVersion sends the export routines to the version-1 proxies, so the matching
' ticket, token and sign must already be loaded. Service-call failures come back as False or an
' empty string plus iUltimoNumeroError and strUltimoMensajeError, not as exceptions.
Option Strict Off
Option Explicit On
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization
Imports System.Security.Cryptography
Imports System.IO
Imports MySql.Data.types
Imports MySql.Data.MySqlClient
Imports WSAFIPFE.daConexion
Imports QRCoder
Imports System.Runtime.Serialization.Formatters.Binary

Imports WSAFIPFE.clsBTipoEquivalencia


Partial Public Class Factura


    ' Monedas Activas

    Public Function BFEgetpararmopcionales() As Boolean

        ' devuelvo una variable boolean con un true si todo anduvo ok y false si hubo alguna falencia
        ' Las estructuras que debo cargar son solo bMoneda

        Dim fOK As Boolean = True

        ' El indice para explorar los arrays
        Me.IndiceItem = 0

        ' Loads the optional-parameter types returned by BFEGetPARAM_Tipo_Opc on the b-service
        ' into aBMoneda, reusing its id, ds and validity-date fields, and returns True only after
        ' a reply with error code 0 has been copied.
        Dim i As Integer
        Dim ii As Integer = 0
        i = 0
        ' The count is cleared before anything is sent and is set again only after a code-0 reply.
        ' After any failure the count is 0, while aBMoneda keeps whatever it held before.
        ibMonedaItemCantidad = 0

        ' Without a valid b-service ticket nothing is sent. The method returns False without
        ' touching iUltimoNumeroError or strUltimoMensajeError, so those may still hold an older
        ' error.
        If BTicketValido Then ' Tengo Ticket  - Puedo Conectar a la Aplicación
            ' Tengo Ticket - COnecto

            If Modo = modoFiscal.Test Then
                ' Autenticación
                ' Genero el Request para enviar a la Autorizacion 
                Dim auth1 As New bAFIPTest1.ClsBFEAuthRequest
                ' Token del request
                Try
                    ' An exception while filling the auth request records error 55 and leaves fOK
                    ' False, which skips the service call entirely.
                    auth1.Cuit = cuit
                    auth1.Token = Me.btoken
                    auth1.Sign = Me.bsign
                Catch ex As Exception
                    Me.iUltimoNumeroError = 55
                    Me.strUltimoMensajeError = ex.Message
                    fOK = False
                End Try

                Dim res1 As bAFIPTest1.BFEResponse_Opc
                If fOK Then
                    Try
                        ' The test branch keeps the proxy's built-in address and timeout, and only
                        ' the production branch sets Url.
                        Dim serv1 = New bAFIPTest1.Service
                        ' An empty ProxyUserName leaves the service object's default proxy
                        ' settings; any other value makes proxydatos() supply the proxy.
                        If Me.ProxyUserName = "" Then
                        Else
                            serv1.Proxy() = proxydatos()
                        End If

                        ' Any exception from here to the end of the Try ends in the Catch below
                        ' with error 516. This includes network faults and a reply whose BFEErr is
                        ' missing.
                        res1 = serv1.BFEGetPARAM_Tipo_Opc(auth1)

                        Me.iberrcode = res1.BFEErr.ErrCode
                        Me.strberrmsg = res1.BFEErr.ErrMsg

                        Me.iberrcode = res1.BFEErr.ErrCode
                        Me.strberrmsg = res1.BFEErr.ErrMsg

                        ' The reply is written to ArchivoXMLRecibido before the error code is
                        ' checked, so error replies are logged too. StreamWriter replaces an
                        ' existing file. A write failure only sets strArchivoXMLError and does not
                        ' change the method's result.
                        If Me.ArchivoXMLRecibido <> "" Then
                            Dim xsers As XmlSerializer
                            Dim xXMLWriter As System.IO.StreamWriter
                            Try
                                xsers = New XmlSerializer(GetType(bAFIPTest1.BFEResponse_Opc))
                                xXMLWriter = New System.IO.StreamWriter(Me.ArchivoXMLRecibido)
                                xsers.Serialize(xXMLWriter, res1)
                                xXMLWriter.Close()
                            Catch ex As Exception
                                Me.strArchivoXMLError = ex.Message
                            Finally
                            End Try
                        End If

                        ' On code 0 the reply length becomes ibMonedaItemCantidad, and the ReDim
                        ' bound is bMonedaItemCantidad minus one. For example, a value of 3 gives
                        ' aBMoneda(2), and the loop fills indices 0 to 2 in reply order.
                        If Me.iberrcode = 0 Then
                            Me.ibMonedaItemCantidad = res1.BFEResultGet.Length
                            i = Me.bMonedaItemCantidad
                            ReDim Me.aBMoneda(i - 1)
                            For ii = 0 To Me.ibMonedaItemCantidad - 1
                                Me.aBMoneda(ii).id = res1.BFEResultGet(ii).Opc_Id
                                Me.aBMoneda(ii).ds = res1.BFEResultGet(ii).Opc_Ds
                                Me.aBMoneda(ii).Vig_Desde = res1.BFEResultGet(ii).Opc_vig_desde
                                Me.aBMoneda(ii).Vig_hasta = res1.BFEResultGet(ii).Opc_vig_hasta
                            Next
' The jump to salir leaves fOK True and skips the fOK = False just below. That line is reached
' only when the reply's code is non-zero, so the success result depends on this GoTo staying as
' the last step of the block.
GoTo salir:
                        End If
                        fOK = False
                    Catch ex As Exception
                        ' Error 516 covers call, reply and copy failures alike, so the exception
                        ' text in strUltimoMensajeError is the only detail that tells them apart.
                        Me.strUltimoMensajeError = ex.Message
                        Me.iUltimoNumeroError = 516
                        fOK = False
                    End Try

                End If
            Else
                ' Autenticación
                ' Genero el Request para enviar a la Autorizacion 
                Dim auth1 As New bAFIP1.ClsBFEAuthRequest
                ' Token del request
                Try
                    auth1.Cuit = cuit
                    auth1.Token = Me.btoken
                    auth1.Sign = Me.bsign
                Catch ex As Exception
                    Me.iUltimoNumeroError = 55
                    Me.strUltimoMensajeError = ex.Message
                    fOK = False
                End Try

                Dim res1 As bAFIP1.BFEResponse_Opc
                If fOK Then
                    Try
                        ' Production runs the same sequence against the bAFIP1 proxy at
                        ' bDireccionServicioURL1 and sets no Timeout.
                        Dim serv1 = New bAFIP1.Service
                        If Me.ProxyUserName = "" Then
                        Else
                            serv1.Proxy() = proxydatos()
                        End If
                        serv1.Url = bDireccionServicioURL1

                        res1 = serv1.BFEGetPARAM_Tipo_Opc(auth1)

                        Me.iberrcode = res1.BFEErr.ErrCode
                        Me.strberrmsg = res1.BFEErr.ErrMsg

                        Me.iberrcode = res1.BFEErr.ErrCode
                        Me.strberrmsg = res1.BFEErr.ErrMsg

                        If Me.ArchivoXMLRecibido <> "" Then
                            Dim xsers As XmlSerializer
                            Dim xXMLWriter As System.IO.StreamWriter
                            Try
                                xsers = New XmlSerializer(GetType(bAFIP1.BFEResponse_Opc))
                                xXMLWriter = New System.IO.StreamWriter(Me.ArchivoXMLRecibido)
                                xsers.Serialize(xXMLWriter, res1)
                                xXMLWriter.Close()
                            Catch ex As Exception
                                Me.strArchivoXMLError = ex.Message
                            Finally
                            End Try
                        End If

                        ' This copies the table exactly as the test branch does, and the same GoTo
                        ' supplies the True result.
                        If Me.iberrcode = 0 Then
                            Me.ibMonedaItemCantidad = res1.BFEResultGet.Length
                            i = Me.bMonedaItemCantidad
                            ReDim Me.aBMoneda(i - 1)
                            For ii = 0 To Me.ibMonedaItemCantidad - 1
                                Me.aBMoneda(ii).id = res1.BFEResultGet(ii).Opc_Id
                                Me.aBMoneda(ii).ds = res1.BFEResultGet(ii).Opc_Ds
                                Me.aBMoneda(ii).Vig_Desde = res1.BFEResultGet(ii).Opc_vig_desde
                                Me.aBMoneda(ii).Vig_hasta = res1.BFEResultGet(ii).Opc_vig_hasta
                            Next
GoTo salir:
                        End If
                        fOK = False
                    Catch ex As Exception
                        Me.strUltimoMensajeError = ex.Message
                        Me.iUltimoNumeroError = 516
                        fOK = False
                    End Try

                End If

            End If
        Else
            fOK = False
        End If
salir:
        ' salir is reached both by the success jumps and by falling through after a failure, so
        ' fOK at this point is the whole outcome.
        Return fOK
    End Function

    ''' <summary>
    ''' Asks the export service whether permit strIdPermiso is accepted for destination
    ''' intDestinoMercaderia and returns the Status text from the reply; when xVersion is 1,
    ''' xFECheck_Permiso1 answers instead. fOK is tracked but not returned. A missing ticket, a
    ''' credential error, an exception or a reply without FEXResultGet all yield an empty string.
    ''' The caller must read ixerrcode, strxerrmsg, iUltimoNumeroError and strUltimoMensajeError to
    ''' tell these cases apart.
    ''' </summary>
    Public Function xFECheck_Permiso(ByVal strIdPermiso As String, ByVal intDestinoMercaderia As Integer) As String
        If xVersion = 1 Then
            Return xFECheck_Permiso1(strIdPermiso, intDestinoMercaderia)
        End If
        Dim fOK As Boolean = True
        Dim strResultado As String = ""
        ' El indice para explorar los arrays
        Me.IndiceItem = 0

        Dim i As Integer
        Dim ii As Integer = 0
        i = 0

        ' This routine uses the export-service ticket together with xtoken and xsign, not the
        ' b-service credentials.
        If Me.xTicketValido Then ' Tengo Ticket  - Puedo Conectar a la Aplicación

            If Modo = modoFiscal.Test Then
                ' Autenticación
                ' Genero el Request para enviar a la Autorizacion 
                Dim auth1 As New xAFIPTest.ClsFEXAuthRequest
                ' Token del request
                Try
                    auth1.Cuit = cuit
                    auth1.Token = Me.xtoken
                    auth1.Sign = Me.xsign
                Catch ex As Exception
                    Me.iUltimoNumeroError = 55
                    Me.strUltimoMensajeError = ex.Message
                    fOK = False
                End Try

                ' Test mode calls the xAFIPTest proxy at its built-in address with no Timeout.
                ' Production below switches to the xAFIP proxy at xDireccionServicioURL and
                ' applies TimeOut.
                Dim res1 As xAFIPTest.FEXResponse_CheckPermiso
                If fOK Then
                    Try
                        Dim serv1 = New xAFIPTest.Service
                        If Me.ProxyUserName = "" Then
                        Else
                            serv1.Proxy() = proxydatos()
                        End If

                        ' ixerrcode and strxerrmsg are stored whether or not a result came back,
                        ' so a caller can see an error code next to a status.
                        res1 = serv1.FEXCheck_Permiso(auth1, strIdPermiso, intDestinoMercaderia)

                        Me.ixerrcode = res1.FEXErr.ErrCode
                        Me.strxerrmsg = res1.FEXErr.ErrMsg

                        ' A reply without FEXResultGet sets an empty result instead of raising an
                        ' exception, so this case looks the same to the caller as a failed call.
                        If Not res1.FEXResultGet Is Nothing Then
                            strResultado = res1.FEXResultGet.Status
                        Else
                            strResultado = ""
                        End If

                    Catch ex As Exception
                        Me.strUltimoMensajeError = ex.Message
                        Me.iUltimoNumeroError = 516
                        fOK = False
                    End Try

                End If
            Else
                ' Autenticación
                ' Genero el Request para enviar a la Autorizacion 
                Dim auth1 As New xAFIP.ClsFEXAuthRequest
                ' Token del request
                Try
                    auth1.Cuit = cuit
                    auth1.Token = Me.xtoken
                    auth1.Sign = Me.xsign
                Catch ex As Exception
                    Me.iUltimoNumeroError = 55
                    Me.strUltimoMensajeError = ex.Message
                    fOK = False
                End Try

                Dim res1 As xAFIP.FEXResponse_CheckPermiso
                If fOK Then
                    Try
                        Dim serv1 = New xAFIP.Service
                        If Me.ProxyUserName = "" Then
                        Else
                            serv1.Proxy() = proxydatos()
                        End If

                        ' cargo la Url que se corresponde con la versión que quiero atacar
                        serv1.Url = xDireccionServicioURL
                        ' A TimeOut of 0 keeps the proxy's default timeout, and any other value is
                        ' passed to Timeout as given.
                        If Not Me.TimeOut = 0 Then
                            serv1.Timeout = Me.TimeOut
                        End If

                        res1 = serv1.FEXCheck_Permiso(auth1, strIdPermiso, intDestinoMercaderia)

                        Me.ixerrcode = res1.FEXErr.ErrCode
                        Me.strxerrmsg = res1.FEXErr.ErrMsg

                        If Not res1.FEXResultGet Is Nothing Then
                            strResultado = res1.FEXResultGet.Status
                        Else
                            strResultado = ""
                        End If
                    Catch ex As Exception
                        Me.strUltimoMensajeError = ex.Message
                        Me.iUltimoNumeroError = 516
                        fOK = False
                    End Try

                End If
            End If
        Else
            fOK = False
        End If

        Return strResultado
    End Function

    ''' <summary>
    ''' This is the version-1 permit check, reached through xFECheck_Permiso when xVersion is 1.
    ''' Both branches build xAFIP1 requests. Test mode calls the xAFIP1 proxy at its built-in
    ''' address without changing Timeout, and production sets xDireccionServicioURL1 and TimeOut.
    ''' The returned status and the error reporting follow xFECheck_Permiso.
    ''' </summary>
    Friend Function xFECheck_Permiso1(ByVal strIdPermiso As String, ByVal intDestinoMercaderia As Integer) As String
        Dim fOK As Boolean = True
        Dim strResultado As String = ""
        ' El indice para explorar los arrays
        Me.IndiceItem = 0

        Dim i As Integer
        Dim ii As Integer = 0
        i = 0

        ' A missing export ticket returns an empty string without setting any error field.
        If Me.xTicketValido Then ' Tengo Ticket  - Puedo Conectar a la Aplicación

            If Modo = modoFiscal.Test Then
                ' Autenticación
                ' Genero el Request para enviar a la Autorizacion 
                Dim auth1 As New xAFIP1.ClsFEXAuthRequest
                ' Token del request
                Try
                    auth1.Cuit = cuit
                    auth1.Token = Me.xtoken
                    auth1.Sign = Me.xsign
                Catch ex As Exception
                    Me.iUltimoNumeroError = 55
                    Me.strUltimoMensajeError = ex.Message
                    fOK = False
                End Try

                Dim res1 As xAFIP1.FEXResponse_CheckPermiso
                If fOK Then
                    Try
                        Dim serv1 = New xAFIP1.Service
                        If Me.ProxyUserName = "" Then
                        Else
                            serv1.Proxy() = proxydatos()
                        End If

                        res1 = serv1.FEXCheck_Permiso(auth1, strIdPermiso, intDestinoMercaderia)

                        Me.ixerrcode = res1.FEXErr.ErrCode
                        Me.strxerrmsg = res1.FEXErr.ErrMsg

                        ' If FEXResultGet is absent, the empty string set at the start is kept.
                        If Not res1.FEXResultGet Is Nothing Then
                            strResultado = res1.FEXResultGet.Status
                        Else
                            strResultado = ""
                        End If

                    Catch ex As Exception
                        Me.strUltimoMensajeError = ex.Message
                        Me.iUltimoNumeroError = 516
                        fOK = False
                    End Try

                End If
            Else
                ' Autenticación
                ' Genero el Request para enviar a la Autorizacion 
                Dim auth1 As New xAFIP1.ClsFEXAuthRequest
                ' Token del request
                Try
                    auth1.Cuit = cuit
                    auth1.Token = Me.xtoken
                    auth1.Sign = Me.xsign
                Catch ex As Exception
                    Me.iUltimoNumeroError = 55
                    Me.strUltimoMensajeError = ex.Message
                    fOK = False
                End Try

                Dim res1 As xAFIP1.FEXResponse_CheckPermiso
                If fOK Then
                    Try
                        Dim serv1 = New xAFIP1.Service
                        If Me.ProxyUserName = "" Then
                        Else
                            serv1.Proxy() = proxydatos()
                        End If

                        ' cargo la Url que se corresponde con la versión que quiero atacar
                        serv1.Url = xDireccionServicioURL1
                        ' As in the version-0 routine, a TimeOut of 0 leaves the proxy default in
                        ' place.
                        If Not Me.TimeOut = 0 Then
                            serv1.Timeout = Me.TimeOut
                        End If

                        res1 = serv1.FEXCheck_Permiso(auth1, strIdPermiso, intDestinoMercaderia)

                        Me.ixerrcode = res1.FEXErr.ErrCode
                        Me.strxerrmsg = res1.FEXErr.ErrMsg

                        If Not res1.FEXResultGet Is Nothing Then
                            strResultado = res1.FEXResultGet.Status
                        Else
                            strResultado = ""
                        End If
                    Catch ex As Exception
                        Me.strUltimoMensajeError = ex.Message
                        Me.iUltimoNumeroError = 516
                        fOK = False
                    End Try

                End If
            End If
        Else
            fOK = False
        End If

        ' Only the status text leaves the method; the fOK value set above never reaches the
        ' caller.
        Return strResultado
    End Function

    ' Monedas FE
    Public Function xFEGetPARAM_MON() As Boolean
        ' Loads the export currency table into axMoneda with id, description and validity dates,
        ' handing off to xFEGetPARAM_MON1 when xVersion is 1. It returns True only after a code-0
        ' reply has been copied.
        If xVersion = 1 Then
            Return xFEGetPARAM_MON1()
        End If
        Dim fOK As Boolean = True
        ' El indice para explorar los arrays
        Me.IndiceItem = 0

        Dim i As Integer
        Dim ii As Integer = 0
        i = 0
        ' The count is reset up front, so a failed call leaves it at zero while axMoneda still
        ' holds the previous table.
        ixMonedaItemCantidad = 0

        If xTicketValido Then ' Tengo Ticket  - Puedo Conectar a la Aplicación
            ' Tengo Ticket - COnecto

            If Modo = modoFiscal.Test Then
                ' Autenticación
                ' Genero el Request para enviar a la Autorizacion 
                Dim auth1 As New xAFIPTest.ClsFEXAuthRequest
                ' Token del request
                Try
                    auth1.Cuit = cuit
                    auth1.Token = Me.xtoken
                    auth1.Sign = Me.xsign
                Catch ex As Exception
                    Me.iUltimoNumeroError = 55
                    Me.strUltimoMensajeError = ex.Message
                    fOK = False
                End Try

                ' Test mode calls the xAFIPTest proxy at its built-in address, and production sets
                ' xDireccionServicioURL and the optional TimeOut.
                Dim res1 As xAFIPTest.FEXResponse_Mon
                If fOK Then
                    Try
                        Dim serv1 = New xAFIPTest.Service
                        If Me.ProxyUserName = "" Then
                        Else
                            serv1.Proxy() = proxydatos()
                        End If

                        ' No copy of this reply is written to ArchivoXMLRecibido, unlike the
                        ' b-service and activity routines.
                        res1 = serv1.FEXGetPARAM_MON(auth1)

                        Me.ixerrcode = res1.FEXErr.ErrCode
                        Me.strxerrmsg = res1.FEXErr.ErrMsg
                        ' On code 0, FEXResultGet.Length sets ixMonedaItemCantidad, and the ReDim
                        ' bound is xMonedaItemCantidad minus one, so 5 currencies give axMoneda(4)
                        ' and loop indices 0 to 4. A code-0 reply with no FEXResultGet throws on
                        ' Length and ends in the Catch with error 516.
                        If Me.ixerrcode = 0 Then
                            ' sin errores
                            Me.ixMonedaItemCantidad = res1.FEXResultGet.Length
                            i = Me.xMonedaItemCantidad
                            ReDim Me.axMoneda(i - 1)
                            For ii = 0 To Me.ixMonedaItemCantidad - 1
                                Me.axMoneda(ii).id = res1.FEXResultGet(ii).Mon_Id
                                Me.axMoneda(ii).ds = res1.FEXResultGet(ii).Mon_Ds
                                Me.axMoneda(ii).Vig_Desde = res1.FEXResultGet(ii).Mon_vig_desde
                                Me.axMoneda(ii).Vig_hasta = res1.FEXResultGet(ii).Mon_vig_hasta

                            Next
                            ' Skipping fOK = False is what makes the method return True; any
                            ' non-zero code falls through to that assignment.
                            GoTo salir:
                        End If
                        fOK = False
                    Catch ex As Exception
                        Me.strUltimoMensajeError = ex.Message
                        Me.iUltimoNumeroError = 516
                        fOK = False
                    End Try

                End If
            Else
                ' Autenticación
                ' Genero el Request para enviar a la Autorizacion 
                Dim auth1 As New xAFIP.ClsFEXAuthRequest
                ' Token del request
                Try
                    auth1.Cuit = cuit
                    auth1.Token = Me.xtoken
                    auth1.Sign = Me.xsign
                Catch ex As Exception
                    Me.iUltimoNumeroError = 55
                    Me.strUltimoMensajeError = ex.Message
                    fOK = False
                End Try

                Dim res1 As xAFIP.FEXResponse_Mon
                If fOK Then
                    Try
                        Dim serv1 = New xAFIP.Service
                        If Me.ProxyUserName = "" Then
                        Else
                            serv1.Proxy() = proxydatos()
                        End If

                        ' cargo la Url que se corresponde con la versión que quiero atacar
                        serv1.Url = xDireccionServicioURL
                        ' A TimeOut of 0 keeps the proxy default; only a non-zero value is
                        ' applied.
                        If Not Me.TimeOut = 0 Then
                            serv1.Timeout = Me.TimeOut
                        End If

                        res1 = serv1.FEXGetPARAM_MON(auth1)

                        Me.ixerrcode = res1.FEXErr.ErrCode
                        Me.strxerrmsg = res1.FEXErr.ErrMsg

                        If Me.ixerrcode = 0 Then
                            ' sin errores
                            Me.ixMonedaItemCantidad = res1.FEXResultGet.Length
                            i = Me.xMonedaItemCantidad
                            ReDim Me.axMoneda(i - 1)
                            For ii = 0 To Me.ixMonedaItemCantidad - 1
                                Me.axMoneda(ii).id = res1.FEXResultGet(ii).Mon_Id
                                Me.axMoneda(ii).ds = res1.FEXResultGet(ii).Mon_Ds
                                Me.axMoneda(ii).Vig_Desde = res1.FEXResultGet(ii).Mon_vig_desde
                                Me.axMoneda(ii).Vig_hasta = res1.FEXResultGet(ii).Mon_vig_hasta

                            Next
                            GoTo salir:
                        End If
                        fOK = False
                    Catch ex As Exception
                        Me.strUltimoMensajeError = ex.Message
                        Me.iUltimoNumeroError = 516
                        fOK = False
                    End Try

                End If
            End If
        Else
            fOK = False
        End If
salir:
        ' True means axMoneda and ixMonedaItemCantidad were just refreshed. False leaves the count
        ' at 0, and the array may be stale.
        Return fOK
    End Function

    ''' <summary>
    ''' Fills af1TiposActividad from the version 1 export service. Both modes use WSFEX1 proxies
    ''' and set no Timeout; production sends to xDireccionServicioURL1.
    ''' </summary>
    Public Function xFEXGetPARAMActividades() As Boolean
        ' Version 0 offers no activities query, so the method stops here. Only
        ' strUltimoMensajeError is set, and iUltimoNumeroError keeps its previous value.
        If xVersion = 0 Then
            strUltimoMensajeError = "no soportado por servidor WSFEXv0 de AFIP, conectar a WSFEXV1"
            Return False
        End If
        Dim fOK As Boolean = True

        Me.IndiceItem = 0

        Dim i As Integer
        Dim ii As Integer = 0
        i = 0
        ' The counter cleared here is if1TiposActividadItemCantidad. The activity count is set again only
        ' further down, once a reply with code 0 arrives.
        if1TiposActividadItemCantidad = 0
        ' Activities use the export-service ticket, xtoken and xsign, like the other export
        ' routines.
        If xTicketValido Then ' Tengo Ticket  - Puedo Conectar a la Aplicación
            ' Tengo Ticket - COnecto

            If Modo = modoFiscal.Test Then
                ' Autenticación
                ' Genero el Request para enviar a la Autorizacion 
                Dim auth1 As New xAFIP1.ClsFEXAuthRequest
                ' Token del request
                Try
                    ' A failure while filling the credentials records error 55 and leaves fOK
                    ' False, so the service is not called.
                    auth1.Cuit = cuit
                    auth1.Token = Me.xtoken
                    auth1.Sign = Me.xsign
                Catch ex As Exception
                    Me.iUltimoNumeroError = 55
                    Me.strUltimoMensajeError = ex.Message
                    fOK = False
                End Try

                Dim res1 As xAFIP1.FEXResponse_Actividades
                If fOK Then
                    Try
                        Dim serv1 = New xAFIP1.Service
                        If Me.ProxyUserName = "" Then
                        Else
                            serv1.Proxy() = proxydatos()
                        End If

                        res1 = serv1.FEXGetPARAM_Actividades(auth1)

                        Me.ixerrcode = res1.FEXErr.ErrCode
                        Me.strxerrmsg = res1.FEXErr.ErrMsg
                        ' A code-0 reply with no FEXResultGet counts as an empty table. The count
                        ' stays 0 and af1TiposActividad is not redimensioned, so it keeps its
                        ' earlier contents.
                        If Me.ixerrcode = 0 Then
                            ' sin errores
                            If res1.FEXResultGet Is Nothing Then
                                Me.if1TiposActividadItemCantidad = 0
                            Else
                                ' For a list of n items the ReDim bound is
                                ' f1TiposActividadItemCantidad minus one, so 4 activities give
                                ' af1TiposActividad(3). id, desc and orden are copied in reply
                                ' order.
                                Me.if1TiposActividadItemCantidad = res1.FEXResultGet.Length
                                i = Me.f1TiposActividadItemCantidad
                                ReDim Me.af1TiposActividad(i - 1)
                                For ii = 0 To Me.f1TiposActividadItemCantidad - 1
                                    Me.af1TiposActividad(ii).id = res1.FEXResultGet(ii).Id
                                    Me.af1TiposActividad(ii).desc = res1.FEXResultGet(ii).Desc
                                    Me.af1TiposActividad(ii).orden = res1.FEXResultGet(ii).Orden
                                Next
                            End If

                            ' The reply is saved to ArchivoXMLRecibido only after a code-0 reply,
                            ' so, unlike BFEgetpararmopcionales, error replies are not written to
                            ' the file. A write failure only sets strArchivoXMLError.
                            If Me.ArchivoXMLRecibido <> "" Then
                                Dim xsers As XmlSerializer
                                Dim xXMLWriter As System.IO.StreamWriter
                                Try
                                    xsers = New XmlSerializer(GetType(xAFIP1.FEXResponse_Actividades))
                                    xXMLWriter = New System.IO.StreamWriter(Me.ArchivoXMLRecibido)
                                    xsers.Serialize(xXMLWriter, res1)
                                    xXMLWriter.Close()
                                Catch ex As Exception
                                    Me.strArchivoXMLError = ex.Message
                                Finally
                                End Try
                            End If

                            ' Reaching salir with fOK still True is the only way this method
                            ' returns True; a non-zero code falls through to the next line.
                            GoTo salir:
                        End If
                        fOK = False
                    Catch ex As Exception
                        ' Error 516 also covers exceptions raised while copying the list, such as
                        ' a missing FEXErr in the reply.
                        Me.strUltimoMensajeError = ex.Message
                        Me.iUltimoNumeroError = 516
                        fOK = False
                    End Try

                End If
            Else
                ' Autenticación
                ' Genero el Request para enviar a la Autorizacion 
                Dim auth1 As New xAFIP1.ClsFEXAuthRequest
                ' Token del request
                Try
                    auth1.Cuit = cuit
                    auth1.Token = Me.xtoken
                    auth1.Sign = Me.xsign
                Catch ex As Exception
                    Me.iUltimoNumeroError = 55
                    Me.strUltimoMensajeError = ex.Message
                    fOK = False
                End Try

                Dim res1 As xAFIP1.FEXResponse_Actividades
                If fOK Then
                    Try
                        ' The production branch repeats the test steps with the xAFIP1 proxy at
                        ' xDireccionServicioURL1 and keeps its default timeout.
                        Dim serv1 = New xAFIP1.Service
                        If Me.ProxyUserName = "" Then
                        Else
                            serv1.Proxy() = proxydatos()
                        End If
                        ' Without this line the production proxy would keep its built-in address.
                        serv1.Url = xDireccionServicioURL1

                        res1 = serv1.FEXGetPARAM_Actividades(auth1)

                        Me.ixerrcode = res1.FEXErr.ErrCode
                        Me.strxerrmsg = res1.FEXErr.ErrMsg

                        If Me.ixerrcode = 0 Then
                            ' sin errores
                            If res1.FEXResultGet Is Nothing Then
                                Me.if1TiposActividadItemCantidad = 0
                            Else
                                Me.if1TiposActividadItemCantidad = res1.FEXResultGet.Length
                                i = Me.f1TiposActividadItemCantidad
                                ReDim Me.af1TiposActividad(i - 1)
                                For ii = 0 To Me.f1TiposActividadItemCantidad - 1
                                    Me.af1TiposActividad(ii).id = res1.FEXResultGet(ii).Id
                                    Me.af1TiposActividad(ii).desc = res1.FEXResultGet(ii).Desc
                                    Me.af1TiposActividad(ii).orden = res1.FEXResultGet(ii).Orden
                                Next
                            End If

                            If Me.ArchivoXMLRecibido <> "" Then
                                Dim xsers As XmlSerializer
                                Dim xXMLWriter As System.IO.StreamWriter
                                Try
                                    xsers = New XmlSerializer(GetType(xAFIP1.FEXResponse_Actividades))
                                    xXMLWriter = New System.IO.StreamWriter(Me.ArchivoXMLRecibido)
                                    xsers.Serialize(xXMLWriter, res1)
                                    xXMLWriter.Close()
                                Catch ex As Exception
                                    Me.strArchivoXMLError = ex.Message
                                Finally
                                End Try
                            End If
                            GoTo salir:
                        End If
                        fOK = False
                    Catch ex As Exception
                        Me.strUltimoMensajeError = ex.Message
                        Me.iUltimoNumeroError = 516
                        fOK = False
                    End Try

                End If
            End If
        Else
            fOK = False
        End If
salir:
        ' True means the activity count and, when the list was present, af1TiposActividad match
        ' the latest reply.
        Return fOK
    End Function

End Class
