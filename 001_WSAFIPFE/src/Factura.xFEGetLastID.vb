Option Explicit On
Imports System.Environment
Imports System
Imports System.IO
Imports System.Security
Imports System.Xml.Serialization
Imports System.Security.Cryptography
Imports System.Security.Cryptography.X509Certificates

Imports WSAFIPFEC
Imports WSAFIPFE.bAFIPTest
Imports WSAFIPFE.bAFIPTest1

Imports WSAFIPFE.sAFIPTest
Imports WSAFIPFE.xAFIPTest
Imports WSAFIPFE.xAFIPTest1

Imports WSAFIPFE.bAFIP
Imports WSAFIPFE.bAFIP1
Imports WSAFIPFE.sAFIP
Imports WSAFIPFE.xAFIP
Imports WSAFIPFE.xAFIP1

Partial Public Class Factura

#Region "  Web Function"
    '********************************************************************************
    ' Factura Electrónica RG 2485 MODO WEB - METODOS
    '********************************************************************************

    Friend Function xFEGetLastCMP1s(nPuntoVenta As Integer, nTipoComprobante As Integer) As String
        ' Returns the last authorized voucher number for the point of sale and voucher type, as a
        ' string. It returns "0" when the ticket is invalid, when the response has no result
        ' block, or when any exception occurs. Exceptions set iUltimoNumeroError to 518.
        Dim blState As Boolean = True
        Dim strUltimoComprobante As String = "0"
        ixerrcode = 0
        strxerrmsg = ""
        iUltimoNumeroError = 0
        strUltimoMensajeError = ""
        ' Without a valid ticket no request is sent. The method returns "0" with both error pairs
        ' left at 0 and "", so an expired ticket reads like an empty sequence unless xTicketValido
        ' is checked first.
        If Me.xTicketValido = True Then
            If Me.Modo = modoFiscal.Test Then
                If blState Then
                    Dim pPtoVenta As Short
                    Dim pCbteTipo As Short
                    Try
                        ' CShort throws OverflowException for values outside -32768 to 32767. The
                        ' catch then records 518, no request is sent, and the method returns "0".
                        pCbteTipo = CShort(nTipoComprobante)
                        pPtoVenta = CShort(nPuntoVenta)
                        ' Arma el Layout del requerimiento del comprobante
                        Dim xLastCMP = New xAFIP1.ClsFEX_LastCMP
                        xLastCMP.Cuit = Me.cuit
                        xLastCMP.Pto_venta = pPtoVenta
                        xLastCMP.Sign = Me.xsign
                        xLastCMP.Cbte_Tipo = pCbteTipo
                        xLastCMP.Token = Me.xtoken

                        ' Instancia el Web Function
                        Dim FacturaElectronica As New xAFIP1.Service
                        ' An empty ProxyUserName leaves Proxy unset. proxydatos() is only called
                        ' when a user name is given.
                        If Me.ProxyUserName = "" Then
                        Else
                            FacturaElectronica.Proxy = proxydatos()
                        End If
                        ' Solicitud del Servicio mediante el metodo de la Web Function
                        ' Recibe el layout de respuesta del comprobante
                        Dim xFEResult As xAFIP1.FEXResponseLast_CMP
                        xFEResult = FacturaElectronica.FEXGetLast_CMP(xLastCMP)

                        ixerrcode = xFEResult.FEXErr.ErrCode
                        strxerrmsg = xFEResult.FEXErr.ErrMsg
                        iUltimoNumeroError = xFEResult.FEXErr.ErrCode
                        strUltimoMensajeError = xFEResult.FEXErr.ErrMsg

                        ' The service can report an error with no FEXResult_LastCMP block. The
                        ' error is already stored above, so the caller has to check
                        ' iUltimoNumeroError to tell this "0" from a real last number of zero.
                        If (xFEResult.FEXResult_LastCMP Is Nothing) Then
                            strUltimoComprobante = "0"
                            Exit Try
                        End If
                        ' Obtiene el último numero autorizado del tipo de comprobante indicado

                        strUltimoComprobante = xFEResult.FEXResult_LastCMP.Cbte_nro.ToString
                    Catch ex As Exception
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 518
                        blState = False
                    End Try
                End If
            Else
                If blState Then
                    Dim pPtoVenta As Short
                    Dim pCbteTipo As Short

                    Try
                        pCbteTipo = CShort(nTipoComprobante)
                        pPtoVenta = CShort(nPuntoVenta)
                        ' Arma el Layout del requerimiento del comprobante
                        Dim xLastCMP = New WSAFIPFE.xAFIP1.ClsFEX_LastCMP
                        xLastCMP.Cuit = Me.cuit
                        xLastCMP.Pto_venta = pPtoVenta
                        xLastCMP.Sign = Me.xsign
                        xLastCMP.Cbte_Tipo = pCbteTipo
                        xLastCMP.Token = Me.xtoken

                        ' Instancia el Web Function
                        Dim FacturaElectronica As New WSAFIPFE.xAFIP1.Service
                        If Me.ProxyUserName = "" Then
                        Else
                            FacturaElectronica.Proxy = proxydatos()
                        End If
                        ' Only the production client takes its address and timeout from this
                        ' object. The test client keeps the address built into its generated proxy
                        ' class.
                        FacturaElectronica.Url = Me.xDireccionServicioURL1

                        ' Tiemout
                        If Not (Me.TimeOut = 0) Then
                            FacturaElectronica.Timeout = Me.TimeOut
                        End If

                        ' Solicitud del Servicio mediante el metodo de la Web Function
                        ' Recibe el layout de respuesta del comprobante
                        Dim xFEResult As WSAFIPFE.xAFIP1.FEXResponseLast_CMP
                        xFEResult = FacturaElectronica.FEXGetLast_CMP(xLastCMP)

                        ixerrcode = xFEResult.FEXErr.ErrCode
                        strxerrmsg = xFEResult.FEXErr.ErrMsg
                        iUltimoNumeroError = xFEResult.FEXErr.ErrCode
                        strUltimoMensajeError = xFEResult.FEXErr.ErrMsg

                        If xFEResult.FEXResult_LastCMP Is Nothing Then
                            strUltimoComprobante = "0"
                            Exit Try
                        End If

                        ' Obtiene el último numero autorizado del tipo de comprobante indicado
                        strUltimoComprobante = xFEResult.FEXResult_LastCMP.Cbte_nro.ToString
                    Catch ex As Exception
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 518
                        blState = False
                    End Try
                End If
            End If
        Else
            blState = False
        End If
        ' Devuelve el resultado
        xFEGetLastCMP1s = strUltimoComprobante
    End Function

    '
    ' Metodo que devuelve el ultimo Id utilizado en cualquier Factura para efectuar
    ' una nueva salvando la viabilidad de los ID en caso de error en el requerimiento
    ' Dado que los ID no tienen validacion y se corre el riesgo de grabar mas de una
    ' Facturas con el mismo ID siempre se debe solicitar su obtencion al Web Service
    ' mediante esta función antes de comenzar a pedir una Factura o antes de solicitar
    ' la autorización. Toda vez que no se haya tenido éxito en un llamado a un Web Service
    '    Devuelvo un string por el interop de SQL
    Public Function xFEGetLast_ID() As String
        ' With xVersion = 1 the whole call goes to xFEGetLast_ID1, which uses the FEX1 clients and
        ' xDireccionServicioURL1. Nothing below runs.
        If Me.xVersion = 1 Then
            Return xFEGetLast_ID1()
        End If
        '
        Dim blState As Boolean = True
        ' A failure returns "" rather than the "0" used by the LastCMP methods, so callers must
        ' check iUltimoNumeroError before parsing. An Id of 1234 comes back as "1234".
        Dim lnUltimoID As Long = 0
        Dim strUltimoID As String = ""
        '
        ixerrcode = 0
        strxerrmsg = ""
        iUltimoNumeroError = 0
        strUltimoMensajeError = ""
        '
        If Me.xTicketValido = True Then
            If Me.Modo = modoFiscal.Test Then
                If blState Then
                    Try
                        ' Siguiente numero autorizado que debemos usar
                        Dim xAuth = New WSAFIPFE.xAFIPTest.ClsFEXAuthRequest
                        xAuth.Cuit = Me.cuit
                        xAuth.Sign = Me.xsign
                        xAuth.Token = Me.xtoken

                        ' Instancia el Web Function
                        Dim FacturaElectronica As New WSAFIPFE.xAFIPTest.Service
                        If Me.ProxyUserName = "" Then
                        Else
                            FacturaElectronica.Proxy = proxydatos()
                        End If
                        ' Solicitud del Servicio mediante el metodo de la Web Function
                        ' Recibe el layout de respuesta del comprobante
                        Dim xFEResult As WSAFIPFE.xAFIPTest.FEXResponse_LastID
                        xFEResult = FacturaElectronica.FEXGetLast_ID(xAuth)

                        ixerrcode = xFEResult.FEXErr.ErrCode
                        strxerrmsg = xFEResult.FEXErr.ErrMsg
                        ' FEXResultGet is read before the last-error fields are copied. If the
                        ' service answers with an error and no FEXResultGet, this line throws and
                        ' the catch records 518 with the exception text. Only ixerrcode and
                        ' strxerrmsg then still carry the service's own error.
                        lnUltimoID = xFEResult.FEXResultGet.Id
                        strUltimoID = lnUltimoID.ToString
                        strxerrmsg = xFEResult.FEXErr.ErrMsg

                        ' Verifica RESULT GET
                        ixerrcode = xFEResult.FEXErr.ErrCode
                        strUltimoMensajeError = xFEResult.FEXErr.ErrMsg
                        iUltimoNumeroError = xFEResult.FEXErr.ErrCode
                    Catch ex As Exception
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 518
                        blState = False
                    End Try
                End If
            Else
                If blState Then
                    Try
                        ' Siguiente numero autorizado que debemos usar
                        Dim xAuth = New WSAFIPFE.xAFIP.ClsFEXAuthRequest
                        xAuth.Cuit = Me.cuit
                        xAuth.Sign = Me.xsign
                        xAuth.Token = Me.xtoken

                        ' Instancia el Web Function
                        Dim FacturaElectronica As New WSAFIPFE.xAFIP.Service
                        If Me.ProxyUserName = "" Then
                        Else
                            FacturaElectronica.Proxy = proxydatos()
                        End If
                        FacturaElectronica.Url = Me.xDireccionServicioURL

                        ' Solicitud del Servicio mediante el metodo de la Web Function
                        ' Recibe el layout de respuesta del comprobante
                        Dim xFEResult As WSAFIPFE.xAFIP.FEXResponse_LastID
                        xFEResult = FacturaElectronica.FEXGetLast_ID(xAuth)

                        ixerrcode = xFEResult.FEXErr.ErrCode
                        strxerrmsg = xFEResult.FEXErr.ErrMsg
                        ' Same ordering as the test branch: a missing FEXResultGet throws here,
                        ' and the service error survives only in ixerrcode and strxerrmsg.
                        lnUltimoID = xFEResult.FEXResultGet.Id
                        strUltimoID = lnUltimoID.ToString
                        strxerrmsg = xFEResult.FEXErr.ErrMsg

                        ' Verifica RESULT GET
                        ixerrcode = xFEResult.FEXErr.ErrCode
                        strUltimoMensajeError = xFEResult.FEXErr.ErrMsg
                        iUltimoNumeroError = xFEResult.FEXErr.ErrCode
                    Catch ex As Exception
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 518
                        blState = False
                    End Try
                End If
            End If
        Else
            blState = False
        End If
        '
        xFEGetLast_ID = strUltimoID
    End Function

    '
    ' Metodo que devuelve el ultimo Id utilizado en cualquier Factura para efectuar
    ' una nueva salvando la viabilidad de los ID en caso de error en el requerimiento
    ' Dado que los ID no tienen validacion y se corre el riesgo de grabar mas de una
    ' Facturas con el mismo ID siempre se debe solicitar su obtencion al Web Service
    ' mediante esta función antes de comenzar a pedir una Factura o antes de solicitar
    ' la autorización. Toda vez que no se haya tenido éxito en un llamado a un Web Service
    '    Devuelvo un string por el interop de SQL
    Friend Function xFEGetLast_ID1() As String
        '
        Dim blState As Boolean = True
        Dim lnUltimoID As Long = 0
        Dim strUltimoID As String = ""
        '
        ixerrcode = 0
        strxerrmsg = ""
        iUltimoNumeroError = 0
        strUltimoMensajeError = ""
        '
        If Me.xTicketValido = True Then
            If Me.Modo = modoFiscal.Test Then
                If blState Then
                    Try
                        ' Siguiente numero autorizado que debemos usar
                        Dim xAuth = New xAFIP1.ClsFEXAuthRequest
                        xAuth.Cuit = Me.cuit
                        xAuth.Sign = Me.xsign
                        xAuth.Token = Me.xtoken

                        ' Instancia el Web Function
                        Dim FacturaElectronica As New xAFIP1.Service
                        If Me.ProxyUserName = "" Then
                        Else
                            FacturaElectronica.Proxy = proxydatos()
                        End If
                        ' Solicitud del Servicio mediante el metodo de la Web Function
                        ' Recibe el layout de respuesta del comprobante
                        Dim xFEResult As xAFIP1.FEXResponse_LastID
                        xFEResult = FacturaElectronica.FEXGetLast_ID(xAuth)

                        ixerrcode = xFEResult.FEXErr.ErrCode
                        strxerrmsg = xFEResult.FEXErr.ErrMsg
                        ' A missing FEXResultGet throws here before iUltimoNumeroError receives
                        ' the service code, so the caller sees 518 instead.
                        lnUltimoID = xFEResult.FEXResultGet.Id
                        strUltimoID = lnUltimoID.ToString
                        strxerrmsg = xFEResult.FEXErr.ErrMsg

                        ' Verifica RESULT GET
                        ixerrcode = xFEResult.FEXErr.ErrCode
                        strUltimoMensajeError = xFEResult.FEXErr.ErrMsg
                        iUltimoNumeroError = xFEResult.FEXErr.ErrCode
                    Catch ex As Exception
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 518
                        blState = False
                    End Try
                End If
            Else
                If blState Then
                    Try
                        ' Siguiente numero autorizado que debemos usar
                        Dim xAuth = New WSAFIPFE.xAFIP1.ClsFEXAuthRequest
                        xAuth.Cuit = Me.cuit
                        xAuth.Sign = Me.xsign
                        xAuth.Token = Me.xtoken

                        ' Instancia el Web Function
                        Dim FacturaElectronica As New WSAFIPFE.xAFIP1.Service
                        If Me.ProxyUserName = "" Then
                        Else
                            FacturaElectronica.Proxy = proxydatos()
                        End If
                        FacturaElectronica.Url = Me.xDireccionServicioURL1

                        ' Solicitud del Servicio mediante el metodo de la Web Function
                        ' Recibe el layout de respuesta del comprobante
                        Dim xFEResult As WSAFIPFE.xAFIP1.FEXResponse_LastID
                        xFEResult = FacturaElectronica.FEXGetLast_ID(xAuth)

                        ixerrcode = xFEResult.FEXErr.ErrCode
                        strxerrmsg = xFEResult.FEXErr.ErrMsg
                        ' Same as the test branch: a missing FEXResultGet ends in the catch with
                        ' 518, and "" is returned.
                        lnUltimoID = xFEResult.FEXResultGet.Id
                        strUltimoID = lnUltimoID.ToString
                        strxerrmsg = xFEResult.FEXErr.ErrMsg

                        ' Verifica RESULT GET
                        ixerrcode = xFEResult.FEXErr.ErrCode
                        strUltimoMensajeError = xFEResult.FEXErr.ErrMsg
                        iUltimoNumeroError = xFEResult.FEXErr.ErrCode
                    Catch ex As Exception
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 518
                        blState = False
                    End Try
                End If
            End If
        Else
            blState = False
        End If
        '
        xFEGetLast_ID1 = strUltimoID
    End Function

    '    Devuelvo un entero por el interop de SQL
    Public Function SEGGetLastCMP(nPuntoVenta As Integer, nTipoComprobante As Integer) As Integer
        ' Uses the separate s ticket (sTicketValido, ssign, stoken), not the x ticket. It returns
        ' an Integer for the SQL interop: 0 on an invalid ticket or any exception, with exceptions
        ' recorded as 518. Error fields are not cleared on entry.
        Dim blState As Boolean = True
        Dim iUltimoComprobante As Integer = 0
        '
        If Me.sTicketValido = True Then
            If Me.Modo = modoFiscal.Test Then
                If blState Then
                    Dim pPtoVenta As Short
                    Dim pCbteTipo As Short
                    Try
                        pCbteTipo = CShort(nTipoComprobante)
                        pPtoVenta = CShort(nPuntoVenta)
                        ' Arma el Layout del requerimiento del comprobante
                        Dim sLastCMP = New WSAFIPFE.sAFIPTest.ClsSEG_LastCMP
                        sLastCMP.Cuit = Me.cuit
                        sLastCMP.Pto_venta = pPtoVenta
                        sLastCMP.Sign = Me.ssign
                        sLastCMP.Tipo_cbte = pCbteTipo
                        sLastCMP.Token = Me.stoken

                        ' Instancia el Web Function
                        Dim FacturaElectronica As New WSAFIPFE.sAFIPTest.Service
                        If Me.ProxyUserName = "" Then
                        Else
                            FacturaElectronica.Proxy = proxydatos()
                        End If
                        ' Solicitud del Servicio mediante el metodo de la Web Function
                        ' Recibe el layout de respuesta del comprobante
                        Dim sFEResult As WSAFIPFE.sAFIPTest.SEGResponseLast_CMP
                        sFEResult = FacturaElectronica.SEGGetLast_CMP(sLastCMP)

                        ' The service error goes only to iberrcode and strberrmsg, never to
                        ' iUltimoNumeroError. If SEGResult_LastCMP is missing, the next read
                        ' throws and the catch records 518.
                        iberrcode = sFEResult.SEGErr.ErrCode
                        strberrmsg = sFEResult.SEGErr.ErrMsg
                        ' Obtiene el último numero autorizado del tipo de comprobante indicado
                        iUltimoComprobante = sFEResult.SEGResult_LastCMP.Cbte_nro
                    Catch ex As Exception
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 518
                        blState = False
                    End Try
                End If
            Else
                If blState Then
                    Dim pPtoVenta As Short
                    Dim pCbteTipo As Short
                    Try
                        pCbteTipo = CShort(nTipoComprobante)
                        pPtoVenta = CShort(nPuntoVenta)

                        ' Arma el Layout del requerimiento del comprobante
                        Dim sLastCMP = New WSAFIPFE.sAFIP.ClsSEG_LastCMP
                        sLastCMP.Cuit = Me.cuit
                        sLastCMP.Pto_venta = pPtoVenta
                        sLastCMP.Sign = Me.ssign
                        sLastCMP.Tipo_cbte = pCbteTipo
                        sLastCMP.Token = Me.stoken

                        ' Instancia el Web Function
                        Dim FacturaElectronica As New WSAFIPFE.sAFIP.Service
                        If Me.ProxyUserName = "" Then
                        Else
                            FacturaElectronica.Proxy = proxydatos()
                        End If
                        ' Solicitud del Servicio mediante el metodo de la Web Function
                        ' Recibe el layout de respuesta del comprobante
                        Dim sFEResult As WSAFIPFE.sAFIP.SEGResponseLast_CMP
                        sFEResult = FacturaElectronica.SEGGetLast_CMP(sLastCMP)

                        ' As in the test branch, a missing SEGResult_LastCMP ends in the catch
                        ' with 518 and a return of 0.
                        iberrcode = sFEResult.SEGErr.ErrCode
                        strberrmsg = sFEResult.SEGErr.ErrMsg

                        ' Obtiene el último numero autorizado del tipo de comprobante indicado
                        iUltimoComprobante = sFEResult.SEGResult_LastCMP.Cbte_nro

                    Catch ex As Exception
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 518
                        blState = False
                    End Try
                End If
            End If
        Else
            blState = False
        End If
        ' Devuelve el resultado
        SEGGetLastCMP = iUltimoComprobante
    End Function

    ' DNummy: Retorna si el webServices está levantado
    ' y setea la propiedad strbRespuestaDummyAppServer: Desde la aplicación de negocio (propio AppServer)
    '               strbRespuestaDummyDbServer: Desde la application Bases de Datos (Db Server)
    '               strbRespuestaDummyAuthServer: Desde aplicación Autorización Token AuthServer
    Public Function BDummy() As Boolean
        ' Needs no ticket. It returns False only when the call throws, recording error code 6. The
        ' three strb fields receive the status strings reported for the application, database and
        ' authentication servers. With bVersion = 1 everything goes to BDummy1.
        If Me.bVersion = 1 Then
            Return BDummy1()
        End If
        Dim blState As Boolean = True
        '
        strbRespuestaDummyDbServer = ""
        strbRespuestaDummyAuthServer = ""
        strbRespuestaDummyAppServer = ""
        '
        If Me.Modo = modoFiscal.Test Then
            If blState Then
                Try
                    ' Instancia el Web Function
                    Dim xBFE = New WSAFIPFE.bAFIPTest.Service
                    If Me.ProxyUserName = "" Then
                    Else
                        xBFE.Proxy = proxydatos()
                    End If

                    ' Solicitud del Servicio mediante el metodo de la Web Function
                    ' Recibe el layout de respuesta del comprobante
                    Dim xFEResult As WSAFIPFE.bAFIPTest.DummyResponse

                    ' Comienza el llamado del Método FEDummy
                    xFEResult = xBFE.BFEDummy

                    strbRespuestaDummyDbServer = xFEResult.DbServer
                    strbRespuestaDummyAuthServer = xFEResult.AuthServer
                    strbRespuestaDummyAppServer = xFEResult.AppServer
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 6
                    blState = False
                End Try
            End If
        Else
            If blState Then

                ' Declared outside the Try so the response is still in scope for the file write
                ' below after a failed call.
                Dim xFEResult As WSAFIPFE.bAFIP.DummyResponse = Nothing

                Try
                    ' Instancia el Web Function
                    Dim xBFE = New WSAFIPFE.bAFIP.Service
                    If Me.ProxyUserName = "" Then
                    Else
                        xBFE.Proxy = proxydatos()
                    End If
                    xBFE.Url = Me.bDireccionServicioURL

                    ' Solicitud del Servicio mediante el metodo de la Web Function
                    ' Recibe el layout de respuesta del comprobante

                    ' Comienza el llamado del Método FEDummy
                    xFEResult = xBFE.BFEDummy

                    strbRespuestaDummyDbServer = xFEResult.DbServer
                    strbRespuestaDummyAuthServer = xFEResult.AuthServer
                    strbRespuestaDummyAppServer = xFEResult.AppServer
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 6
                    blState = False
                End Try

                ' The file write runs whether or not the call succeeded, and StreamWriter(path)
                ' replaces any existing file. A write failure goes to strArchivoXMLError and does
                ' not change the return value.
                If Not (ArchivoXMLRecibido = "") Then
                    Try
                        Dim archivoRecibido As StreamWriter
                        Dim xSerializador = New XmlSerializer(GetType(WSAFIPFE.bAFIP.DummyResponse))
                        archivoRecibido = New StreamWriter(ArchivoXMLRecibido)
                        xSerializador.Serialize(archivoRecibido, xFEResult)
                        archivoRecibido.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If

            End If

        End If
        '
        ' Devuelve el resultado
        BDummy = blState
    End Function

    ' DNummy: Retorna si el webServices está levantado
    ' y setea la propiedad strbRespuestaDummyAppServer: Desde la aplicación de negocio (propio AppServer)
    '               strbRespuestaDummyDbServer: Desde la application Bases de Datos (Db Server)
    '               strbRespuestaDummyAuthServer: Desde aplicación Autorización Token AuthServer
    Public Function BDummy1() As Boolean
        ' Same contract as BDummy, against the bAFIPTest1 and bAFIP1 clients and
        ' bDireccionServicioURL1.
        Dim blState As Boolean = True
        '
        strbRespuestaDummyDbServer = ""
        strbRespuestaDummyAuthServer = ""
        strbRespuestaDummyAppServer = ""
        '
        If Me.Modo = modoFiscal.Test Then
            If blState Then
                Try
                    ' Instancia el Web Function
                    Dim xBFE = New WSAFIPFE.bAFIPTest1.Service
                    If Me.ProxyUserName = "" Then
                    Else
                        xBFE.Proxy = proxydatos()
                    End If

                    ' Solicitud del Servicio mediante el metodo de la Web Function
                    ' Recibe el layout de respuesta del comprobante
                    Dim xFEResult As WSAFIPFE.bAFIPTest1.DummyResponse

                    ' Comienza el llamado del Método FEDummy
                    xFEResult = xBFE.BFEDummy

                    strbRespuestaDummyDbServer = xFEResult.DbServer
                    strbRespuestaDummyAuthServer = xFEResult.AuthServer
                    strbRespuestaDummyAppServer = xFEResult.AppServer
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 6
                    blState = False
                End Try
            End If
        Else
            If blState Then

                ' Kept outside the Try for the same reason as in BDummy: the file write below
                ' needs it.
                Dim xFEResult As WSAFIPFE.bAFIP1.DummyResponse = Nothing

                Try
                    ' Instancia el Web Function
                    Dim xBFE = New WSAFIPFE.bAFIP1.Service
                    If Me.ProxyUserName = "" Then
                    Else
                        xBFE.Proxy = proxydatos()
                    End If
                    xBFE.Url = Me.bDireccionServicioURL1

                    ' Solicitud del Servicio mediante el metodo de la Web Function
                    ' Recibe el layout de respuesta del comprobante

                    ' Comienza el llamado del Método FEDummy
                    xFEResult = xBFE.BFEDummy

                    strbRespuestaDummyDbServer = xFEResult.DbServer
                    strbRespuestaDummyAuthServer = xFEResult.AuthServer
                    strbRespuestaDummyAppServer = xFEResult.AppServer
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 6
                    blState = False
                End Try

                ' Runs after a failed call too. Serialization errors only set strArchivoXMLError.
                If Not (ArchivoXMLRecibido = "") Then
                    Try
                        Dim archivoRecibido As StreamWriter
                        Dim xSerializador = New XmlSerializer(GetType(WSAFIPFE.bAFIP1.DummyResponse))
                        archivoRecibido = New StreamWriter(ArchivoXMLRecibido)
                        xSerializador.Serialize(archivoRecibido, xFEResult)
                        archivoRecibido.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If

            End If

        End If
        '
        ' Devuelve el resultado
        BDummy1 = blState
    End Function

    ''' <summary>
    ''' Returns the exchange rate for strMon_id, or 0 when the ticket is invalid, the service
    ''' reports an error, or the call throws. With xVersion = 1 the work goes to xFEGetPARAM_CTZ1.
    ''' The rate and its date are also kept in nxRespuestaMonedaCtz and strxRespuestaMonedaCtzFecha.
    ''' </summary>
    Public Function xFEGetPARAM_CTZ(strMon_id As String) As Double
        If Me.xVersion = 1 Then
            Return xFEGetPARAM_CTZ1(strMon_id)
        End If
        '
        Dim iResultado As Double = 0
        '
        Dim blState As Boolean = True
        IndiceItem = 0
        Dim iUltimoComprobante As Integer = 0
        Dim j As Integer = 0
        '
        nxRespuestaMonedaCtz = 0
        strxRespuestaMonedaCtzFecha = ""
        strUltimaRespuestaXML = ""
        '
        ixerrcode = 0
        strxerrmsg = ""
        ixEventCode = 0
        strxEventMsg = ""
        iUltimoNumeroError = 0
        ' strUltimoMensajeError is not cleared on entry, so after a successful call it may still
        ' hold an earlier message. Check iUltimoNumeroError, which is reset above.
        If Me.xTicketValido = True Then
            If Me.Modo = modoFiscal.Test Then
                ' Siguiente numero autorizado que debemos usar
                Dim xAuth = New WSAFIPFE.xAFIPTest.ClsFEXAuthRequest
                Try
                    xAuth.Cuit = Me.cuit
                    xAuth.Token = Me.xtoken
                    xAuth.Sign = Me.xsign
                Catch ex As Exception
                    ' Error 55 marks a failure while filling the auth request. 616 marks a failure
                    ' of the web call itself.
                    iUltimoNumeroError = 55
                    strUltimoMensajeError = ex.Message
                    blState = False
                End Try

                If blState Then
                    Try
                        ' Instancia el Web Function
                        Dim FacturaElectronica As New WSAFIPFE.xAFIPTest.Service
                        If Me.ProxyUserName = "" Then
                        Else
                            FacturaElectronica.Proxy = proxydatos()
                        End If
                        ' Solicitud del Servicio mediante el metodo de la Web Function
                        ' Recibe el layout de respuesta del comprobante
                        Dim xFEResult As WSAFIPFE.xAFIPTest.FEXResponse_Ctz
                        xFEResult = FacturaElectronica.FEXGetPARAM_Ctz(xAuth, strMon_id)

                        ' Resultados
                        If xFEResult.FEXResultGet Is Nothing Then
                            nxRespuestaMonedaCtz = 0
                            strxRespuestaMonedaCtzFecha = ""
                        Else
                            ' These fields are filled from the response even when ErrCode is
                            ' nonzero. Only the return value is held back.
                            nxRespuestaMonedaCtz = xFEResult.FEXResultGet.Mon_ctz
                            strxRespuestaMonedaCtzFecha = xFEResult.FEXResultGet.Mon_fecha
                        End If
                        ' Verifica RESULT GET
                        ixerrcode = xFEResult.FEXErr.ErrCode
                        strxerrmsg = xFEResult.FEXErr.ErrMsg
                        '
                        If xFEResult.FEXEvents Is Nothing Then
                        Else
                            ixEventCode = xFEResult.FEXEvents.EventCode
                            strxEventMsg = xFEResult.FEXEvents.EventMsg
                        End If

                        ' Verifica RESULT GET
                        If ixerrcode = 0 Then
                            iResultado = xFEResult.FEXResultGet.Mon_ctz
                        Else
                            blState = False
                        End If

                    Catch ex As Exception
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 616
                        blState = False
                    End Try
                End If
            Else
                ' Siguiente numero autorizado que debemos usar
                Dim xAuth = New WSAFIPFE.xAFIP.ClsFEXAuthRequest
                Try
                    xAuth.Cuit = Me.cuit
                    xAuth.Token = Me.xtoken
                    xAuth.Sign = Me.xsign
                Catch ex As Exception
                    ' Same split as the test branch: 55 for building the request, 616 for the
                    ' call.
                    iUltimoNumeroError = 55
                    strUltimoMensajeError = ex.Message
                    blState = False
                End Try

                If blState Then
                    Try
                        ' Instancia el Web Function
                        Dim FacturaElectronica As New WSAFIPFE.xAFIP.Service
                        If Me.ProxyUserName = "" Then
                        Else
                            FacturaElectronica.Proxy = proxydatos()
                        End If
                        ' Only the production branch applies xDireccionServicioURL and TimeOut. A
                        ' TimeOut of 0 keeps the client default.
                        FacturaElectronica.Url = Me.xDireccionServicioURL
                        ' Tiemout
                        If Not (Me.TimeOut = 0) Then
                            FacturaElectronica.Timeout = Me.TimeOut
                        End If

                        ' Solicitud del Servicio mediante el metodo de la Web Function
                        ' Recibe el layout de respuesta del comprobante
                        Dim xFEResult As WSAFIPFE.xAFIP.FEXResponse_Ctz
                        xFEResult = FacturaElectronica.FEXGetPARAM_Ctz(xAuth, strMon_id)

                        ' Resultados
                        If xFEResult.FEXResultGet Is Nothing Then
                            nxRespuestaMonedaCtz = 0
                            strxRespuestaMonedaCtzFecha = ""
                        Else
                            ' Set even on a service error, as in the test branch. Mon_fecha is
                            ' stored exactly as received.
                            nxRespuestaMonedaCtz = xFEResult.FEXResultGet.Mon_ctz
                            strxRespuestaMonedaCtzFecha = xFEResult.FEXResultGet.Mon_fecha
                        End If
                        ' Verifica RESULT GET
                        ixerrcode = xFEResult.FEXErr.ErrCode
                        strxerrmsg = xFEResult.FEXErr.ErrMsg
                        '
                        If xFEResult.FEXEvents Is Nothing Then
                        Else
                            ixEventCode = xFEResult.FEXEvents.EventCode
                            strxEventMsg = xFEResult.FEXEvents.EventMsg
                        End If

                        ' Verifica RESULT GET
                        If ixerrcode = 0 Then
                            iResultado = xFEResult.FEXResultGet.Mon_ctz
                        Else
                            blState = False
                        End If

                    Catch ex As Exception
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 616
                        blState = False
                    End Try
                End If
            End If
        Else
            blState = False
        End If
        '
        ' Devuelve el resultado
        xFEGetPARAM_CTZ = iResultado
        '
    End Function

#End Region

End Class
