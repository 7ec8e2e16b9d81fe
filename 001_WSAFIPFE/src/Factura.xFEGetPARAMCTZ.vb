Imports MySql.Data.MySqlClient
Imports System.Xml
Imports System.Xml.Serialization

Imports Google.GData.Client
Imports Google.GData.Spreadsheets

Imports System.Security.Cryptography
Imports System.IO
Imports System.Web
Imports System.Web.Mail
Imports System.Net.Security
Imports System.Security.Cryptography.X509Certificates
Imports System.Net.Mail
Imports System.ServiceModel






Partial Public Class Factura

    '--- variables para funciones de comprobante X -------------------------------------

#Region "WSFEX Monedas"
    ''' <summary>
    ''' Fills axMoneda with every currency the service lists for strMon_id, with id, description,
    ''' quotation and quotation date. The return value is 0.0 on every path, so callers read the
    ''' list, ixMonedaItemCantidad and the error fields instead.
    ''' </summary>
    Public Function xFEXGetPARAM_MON_CON_COTIZACION(ByVal strMon_id As String) As Double
        ' xBln records whether the request could be built and sent. Once it is False the remaining
        ' steps are skipped, but it is never returned, so callers learn of a failure only through
        ' the error fields.
        Dim xBln As Boolean
        Dim rn As Integer
        Dim vn As Integer
        Dim xret As Double
        xret = 0.0

        xBln = True

        IndiceItem = 0
        vn = 0
        rn = 0

        ' Every result and error field is cleared before the call, so nothing from an earlier
        ' request survives a failure.
        nxRespuestaMonedaCtz = 0
        strxRespuestaMonedaCtzFecha = ""
        strUltimaRespuestaXML = ""
        ixerrcode = 0
        strxerrmsg = ""
        ixEventCode = 0
        strxEventMsg = ""
        iUltimoNumeroError = 0
        ixMonedaItemCantidad = 0

        ' Without a valid ticket nothing is sent, and the function returns with the error fields
        ' still cleared.
        If xTicketValido = True Then
            ' Modo only chooses the address: Test points the xAFIP1.Service client at
            ' xDireccionServicioTestURL1 and any other mode at xDireccionServicioURL1. The two
            ' branches are otherwise built step for step alike, so a change to one usually has to
            ' be repeated in the other.
            If Modo = modoFiscal.Test Then
                ' The authorization block carries cuit, xtoken and xsign. Every ticket-based
                ' lookup in this class builds it the same way.
                Dim lFEAuthRequest As xAFIP1.ClsFEXAuthRequest
                lFEAuthRequest = New xAFIP1.ClsFEXAuthRequest

                Try
                    ' CLng throws when cuit is not numeric or does not fit in a Long. That becomes
                    ' error 55, and the function returns before any call is made.
                    lFEAuthRequest.Cuit = CLng(cuit)
                    lFEAuthRequest.Token = xtoken
                    lFEAuthRequest.Sign = xsign
                Catch ex As Exception
                    iUltimoNumeroError = 55
                    strUltimoMensajeError = ex.Message
                    xBln = False
                End Try

                If xBln = True Then
                    Try
                        Dim lFEXResponseMonCotizacion As xAFIP1.FEXResponse_Mon_CON_COTIZACION = Nothing
                        ' A new client object is created on every call, so the proxy, address and
                        ' timeout set on it last for this one request only.
                        Dim svcWSAFIPFE As New xAFIP1.Service

                        ' With no proxy user name, the client's own proxy settings stay in effect.
                        If ProxyUserName = "" Then
                        Else
                            ' The proxy returned by proxydatos replaces the client's own proxy,
                            ' and only for this client instance.
                            svcWSAFIPFE.Proxy = proxydatos()
                        End If

                        ' Here the test branch sets the address explicitly. The quotation lookups'
                        ' test branches leave the client on its built-in address.
                        svcWSAFIPFE.Url = xDireccionServicioTestURL1
                        ' TimeOut is in milliseconds; 0 keeps the client default of 100 seconds.
                        If TimeOut <> 0 Then
                            svcWSAFIPFE.Timeout = TimeOut
                        End If
                        ' The currency id is sent exactly as given, with no padding or trimming.
                        ' Compare xFEGetPARAM_CTZS, which pads to three characters before its
                        ' lookup.
                        lFEXResponseMonCotizacion = svcWSAFIPFE.FEXGetPARAM_MON_CON_COTIZACION(lFEAuthRequest, strMon_id)

                        ' The response is saved before it is read, so the file exists even if
                        ' reading it below throws.
                        If ArchivoXMLRecibido <> "" Then
                            Try
                                Dim textWriter As StreamWriter
                                Dim xmlSerialize As XmlSerializer
                                ' The serializer writes the parsed response object, not the raw
                                ' SOAP reply, so the file shows the data as this client understood
                                ' it.
                                xmlSerialize = New XmlSerializer(GetType(xAFIP1.FEXResponse_Mon_CON_COTIZACION))
                                ' This StreamWriter constructor overwrites any existing file at
                                ' that path.
                                textWriter = New StreamWriter(ArchivoXMLRecibido)
                                xmlSerialize.Serialize(textWriter, lFEXResponseMonCotizacion)
                                ' Close flushes the writer's buffer to the file. Without it the
                                ' saved file could be left empty or cut short.
                                textWriter.Close()
                            Catch ex As Exception
                                ' A failed save is recorded but does not stop the result from
                                ' being processed.
                                strArchivoXMLError = ex.Message
                            End Try
                        End If

                        ' A service-side error is copied into the general error fields as well.
                        If lFEXResponseMonCotizacion.FEXErr Is Nothing Then
                        Else
                            strUltimoMensajeError = lFEXResponseMonCotizacion.FEXErr.ErrMsg
                            iUltimoNumeroError = lFEXResponseMonCotizacion.FEXErr.ErrCode
                        End If
                        If lFEXResponseMonCotizacion.FEXResultGet Is Nothing Then
                        Else
                            ' These resets repeat the clearing done at the start, so after this
                            ' call the single-quotation fields stay 0 and empty. Only the list is
                            ' filled.
                            nxRespuestaMonedaCtz = 0
                            strxRespuestaMonedaCtzFecha = ""
                            xret = 0.0
                            ' ixMonedaItemCantidad holds the number of entries the service sent,
                            ' and it is also the upper limit of the copy loop below.
                            ixMonedaItemCantidad = lFEXResponseMonCotizacion.FEXResultGet.Length
                            vn = xMonedaItemCantidad
                            ' ReDim takes the upper bound, not the length: 3 results give vn - 1 =
                            ' 2 and slots 0 to 2. Without Preserve, the previous list is
                            ' discarded.
                            ReDim axMoneda(vn - 1)

                            ' Each response entry is copied to the same index in axMoneda, so the
                            ' list keeps the service's order. An empty response array makes the
                            ' range 0 To -1, and the loop body does not run.
                            For rn = 0 To ixMonedaItemCantidad - 1
                                axMoneda(rn).id = lFEXResponseMonCotizacion.FEXResultGet(rn).Mon_Id
                                axMoneda(rn).ds = lFEXResponseMonCotizacion.FEXResultGet(rn).Mon_Ds
                                axMoneda(rn).Fecha_ctz = lFEXResponseMonCotizacion.FEXResultGet(rn).Fecha_ctz
                                axMoneda(rn).Mon_ctz = lFEXResponseMonCotizacion.FEXResultGet(rn).Mon_ctz
                            Next
                        End If

                        ' Unlike iUltimoNumeroError, ixerrcode is only ever set from the service
                        ' response, so it never holds the local codes 55 or 616.
                        ixerrcode = lFEXResponseMonCotizacion.FEXErr.ErrCode
                        strxerrmsg = lFEXResponseMonCotizacion.FEXErr.ErrMsg

                        ' Events are notices from the service and are kept apart from errors.
                        If lFEXResponseMonCotizacion.FEXEvents Is Nothing Then
                        Else
                            ' Event fields are copied as received. A response without events
                            ' leaves ixEventCode at 0 and strxEventMsg empty from the reset at the
                            ' top.
                            ixEventCode = lFEXResponseMonCotizacion.FEXEvents.EventCode
                            strxEventMsg = lFEXResponseMonCotizacion.FEXEvents.EventMsg
                        End If
                    Catch ex As Exception
                        ' Any failure in the call or in reading the response ends here as error
                        ' 616, and the function returns 0.
                        strUltimoMensajeError = ex.Message
                        ' Error 616 covers any exception alike: a network fault, a timeout, a SOAP
                        ' fault, or a failure while reading the response. The message in
                        ' strUltimoMensajeError is the only way to tell these apart.
                        iUltimoNumeroError = 616
                        xBln = False
                    End Try
                Else
                    ' Exit Function returns the function's implicit result, which is still 0
                    ' because nothing was assigned to the function name.
                    Exit Function
                End If

            Else
                ' Production mode uses the production client and xDireccionServicioURL1.
                Dim lFEAuthRequest As xAFIP1.ClsFEXAuthRequest
                lFEAuthRequest = New xAFIP1.ClsFEXAuthRequest

                Try
                    lFEAuthRequest.Cuit = CLng(cuit)
                    lFEAuthRequest.Token = xtoken
                    lFEAuthRequest.Sign = xsign
                Catch ex As Exception
                    iUltimoNumeroError = 55
                    strUltimoMensajeError = ex.Message
                    xBln = False
                End Try

                If xBln = True Then
                    Try
                        Dim lFEXResponseMonCotizacion As xAFIP1.FEXResponse_Mon_CON_COTIZACION = Nothing
                        Dim svcWSAFIPFE As New xAFIP1.Service

                        If ProxyUserName = "" Then
                        Else
                            svcWSAFIPFE.Proxy = proxydatos()
                        End If

                        svcWSAFIPFE.Url = xDireccionServicioURL1
                        If TimeOut <> 0 Then
                            svcWSAFIPFE.Timeout = TimeOut
                        End If
                        lFEXResponseMonCotizacion = svcWSAFIPFE.FEXGetPARAM_MON_CON_COTIZACION(lFEAuthRequest, strMon_id)

                        If ArchivoXMLRecibido <> "" Then
                            Try
                                Dim textWriter As StreamWriter
                                Dim xmlSerialize As XmlSerializer
                                xmlSerialize = New XmlSerializer(GetType(WSAFIPFE.xAFIP1.FEXResponse_Mon_CON_COTIZACION))
                                textWriter = New StreamWriter(ArchivoXMLRecibido)
                                xmlSerialize.Serialize(textWriter, lFEXResponseMonCotizacion)
                                textWriter.Close()
                            Catch ex As Exception
                                strArchivoXMLError = ex.Message
                            End Try
                        End If

                        If lFEXResponseMonCotizacion.FEXErr Is Nothing Then
                        Else
                            strUltimoMensajeError = lFEXResponseMonCotizacion.FEXErr.ErrMsg
                            iUltimoNumeroError = lFEXResponseMonCotizacion.FEXErr.ErrCode
                        End If
                        If lFEXResponseMonCotizacion.FEXResultGet Is Nothing Then
                        Else
                            nxRespuestaMonedaCtz = 0
                            strxRespuestaMonedaCtzFecha = ""
                            xret = 0.0
                            ixMonedaItemCantidad = lFEXResponseMonCotizacion.FEXResultGet.Length
                            vn = xMonedaItemCantidad
                            ReDim axMoneda(vn - 1)

                            For rn = 0 To ixMonedaItemCantidad - 1
                                axMoneda(rn).id = lFEXResponseMonCotizacion.FEXResultGet(rn).Mon_Id
                                axMoneda(rn).ds = lFEXResponseMonCotizacion.FEXResultGet(rn).Mon_Ds
                                axMoneda(rn).Fecha_ctz = lFEXResponseMonCotizacion.FEXResultGet(rn).Fecha_ctz
                                axMoneda(rn).Mon_ctz = lFEXResponseMonCotizacion.FEXResultGet(rn).Mon_ctz
                            Next
                        End If

                        ixerrcode = lFEXResponseMonCotizacion.FEXErr.ErrCode
                        strxerrmsg = lFEXResponseMonCotizacion.FEXErr.ErrMsg

                        If lFEXResponseMonCotizacion.FEXEvents Is Nothing Then
                        Else
                            ixEventCode = lFEXResponseMonCotizacion.FEXEvents.EventCode
                            strxEventMsg = lFEXResponseMonCotizacion.FEXEvents.EventMsg
                        End If
                    Catch ex As Exception
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 616
                        xBln = False
                    End Try
                Else
                    Exit Function
                End If
            End If
        Else
            xBln = False
            ' No error number is set on this path, so iUltimoNumeroError stays 0. Callers must
            ' check the ticket state themselves to tell this case apart from an empty answer.
            Exit Function
        End If

        Return xret
    End Function
#End Region

#Region "XML Utils"
    ''' <summary>
    ''' Returns today's quotation for strMon_id, with the same result kept in nxRespuestaMonedaCtz
    ''' and strxRespuestaMonedaCtzFecha. It returns 0 when the ticket is invalid, the request cannot
    ''' be built, the service reports an error or the call throws.
    ''' </summary>
    Public Function xFEGetPARAM_CTZ1(ByVal strMon_id As String) As Double
        Dim xBln As Boolean
        Dim rn As Integer
        Dim vn As Integer
        Dim xret As Double
        xret = 0.0

        xBln = True

        IndiceItem = 0
        vn = 0
        rn = 0


        ' Unlike the currency list call, this clearing leaves ixMonedaItemCantidad and axMoneda
        ' alone, so a list loaded earlier survives a quotation lookup.
        nxRespuestaMonedaCtz = 0
        strxRespuestaMonedaCtzFecha = ""
        strUltimaRespuestaXML = ""
        ixerrcode = 0
        strxerrmsg = ""
        ixEventCode = 0
        strxEventMsg = ""
        iUltimoNumeroError = 0

        If xTicketValido = True Then
            ' The test branch sets neither Url nor Timeout, so it uses the address and timeout the
            ' xAFIP1.Service client starts with. The production branch below sets both.
            If Modo = modoFiscal.Test Then
                Dim lFEAuthRequest As xAFIP1.ClsFEXAuthRequest
                lFEAuthRequest = New xAFIP1.ClsFEXAuthRequest

                Try
                    lFEAuthRequest.Cuit = CLng(cuit)
                    lFEAuthRequest.Token = xtoken
                    lFEAuthRequest.Sign = xsign
                Catch ex As Exception
                    iUltimoNumeroError = 55
                    strUltimoMensajeError = ex.Message
                    xBln = False
                End Try

                If xBln = True Then
                    Try
                        Dim lFEXResponseMonCtz As xAFIP1.FEXResponse_Ctz
                        Dim sFecha As String
                        Dim svcWSAFIPFE As New xAFIP1.Service

                        If ProxyUserName = "" Then
                        Else
                            svcWSAFIPFE.Proxy = proxydatos()
                        End If

                        ' The date is eight digits, year then month then day, taken from the local
                        ' clock. The local date therefore decides which day is asked for.
                        sFecha = Now.ToString("yyyyMMdd")
                        ' The reply carries one quotation. FEXResultGet is read as a single object
                        ' here, not as an array as in the currency list call.
                        lFEXResponseMonCtz = svcWSAFIPFE.FEXGetPARAM_Ctz(lFEAuthRequest, strMon_id, sFecha)

                        ' With no result, the quotation fields stay 0 and empty.
                        If lFEXResponseMonCtz.FEXResultGet Is Nothing Then
                            nxRespuestaMonedaCtz = 0
                            strxRespuestaMonedaCtzFecha = ""
                        Else
                            ' The stored quotation and the returned number both come from Mon_ctz
                            ' through CDbl, so after a successful call nxRespuestaMonedaCtz equals
                            ' the function result.
                            nxRespuestaMonedaCtz = CDbl(lFEXResponseMonCtz.FEXResultGet.Mon_ctz)
                            ' Mon_fecha is kept exactly as the service sent it, without parsing.
                            ' It can therefore differ from the requested day if the service
                            ' reports another one.
                            strxRespuestaMonedaCtzFecha = lFEXResponseMonCtz.FEXResultGet.Mon_fecha
                        End If
                        ' ixerrcode is stored before the decision below because that decision
                        ' reads the field, not the response.
                        ixerrcode = lFEXResponseMonCtz.FEXErr.ErrCode
                        strxerrmsg = lFEXResponseMonCtz.FEXErr.ErrMsg

                        If lFEXResponseMonCtz.FEXEvents Is Nothing Then
                        Else
                            ixEventCode = lFEXResponseMonCtz.FEXEvents.EventCode
                            strxEventMsg = lFEXResponseMonCtz.FEXEvents.EventMsg

                        End If

                        ' A quotation is returned only when the service error code is 0. Otherwise
                        ' the caller gets 0 and reads ixerrcode and strxerrmsg.
                        If ixerrcode = 0 Then
                            ' With code 0 the value is read again from FEXResultGet. If the
                            ' service sent code 0 but no result, this line throws, and the Catch
                            ' below reports error 616 with the quotation fields left at 0.
                            xret = CDbl(lFEXResponseMonCtz.FEXResultGet.Mon_ctz)
                        Else
                            xBln = False
                        End If

                    Catch ex As Exception
                        ' ixerrcode may already hold the service code here, since the exception
                        ' can come from a line after it was set.
                        strUltimoMensajeError = ex.Message

                        iUltimoNumeroError = 616
                        xBln = False
                    End Try
                Else
                    ' As in the currency list call, leaving here returns 0, with error 55 already
                    ' recorded by the Catch above.
                    Exit Function
                End If

            Else
                Dim lFEAuthRequest As xAFIP1.ClsFEXAuthRequest
                lFEAuthRequest = New xAFIP1.ClsFEXAuthRequest

                Try
                    lFEAuthRequest.Cuit = CLng(cuit)
                    lFEAuthRequest.Token = xtoken
                    lFEAuthRequest.Sign = xsign
                Catch ex As Exception
                    iUltimoNumeroError = 55
                    strUltimoMensajeError = ex.Message
                    xBln = False
                End Try

                If xBln = True Then
                    Try
                        Dim lFEXResponseMonCtz As xAFIP1.FEXResponse_Ctz
                        Dim sFecha As String
                        Dim svcWSAFIPFE As New xAFIP1.Service

                        If ProxyUserName = "" Then
                        Else
                            svcWSAFIPFE.Proxy = proxydatos()
                        End If

                        svcWSAFIPFE.Url = xDireccionServicioURL1
                        If TimeOut <> 0 Then
                            svcWSAFIPFE.Timeout = TimeOut
                        End If

                        sFecha = Now.ToString("yyyyMMdd")
                        lFEXResponseMonCtz = svcWSAFIPFE.FEXGetPARAM_Ctz(lFEAuthRequest, strMon_id, sFecha)

                        If lFEXResponseMonCtz.FEXResultGet Is Nothing Then
                            nxRespuestaMonedaCtz = 0
                            strxRespuestaMonedaCtzFecha = ""
                        Else
                            nxRespuestaMonedaCtz = CDbl(lFEXResponseMonCtz.FEXResultGet.Mon_ctz)
                            strxRespuestaMonedaCtzFecha = lFEXResponseMonCtz.FEXResultGet.Mon_fecha
                        End If

                        ixerrcode = lFEXResponseMonCtz.FEXErr.ErrCode
                        strxerrmsg = lFEXResponseMonCtz.FEXErr.ErrMsg

                        If lFEXResponseMonCtz.FEXEvents Is Nothing Then
                        Else
                            ixEventCode = lFEXResponseMonCtz.FEXEvents.EventCode
                            strxEventMsg = lFEXResponseMonCtz.FEXEvents.EventMsg

                        End If

                        ' The decision uses only the service error code. Events never affect
                        ' whether a quotation is returned.
                        If ixerrcode = 0 Then

                            xret = CDbl(lFEXResponseMonCtz.FEXResultGet.Mon_ctz)

                        Else
                            xBln = False
                        End If

                    Catch ex As Exception

                        strUltimoMensajeError = ex.Message

                        iUltimoNumeroError = 616
                        xBln = False
                    End Try
                Else
                    Exit Function
                End If
            End If
        Else
            xBln = False
            Exit Function
        End If

        ' Every failure path reaches the caller as 0, so a real quotation of 0 cannot be told
        ' apart from a failure by the return value alone. Check ixerrcode and iUltimoNumeroError.
        Return xret
    End Function

    'Agregado version 9--------------------------------------------------------
    Public Function xFEGetPARAM_CTZ2(ByVal strMon_id As String, ByVal cfecha As String) As Double
        ' Same as xFEGetPARAM_CTZ1, but for the date in cfecha. With xVersion 0 it fails with
        ' error 13 before the fields are cleared, so every result field except the error number
        ' and message still holds the previous call's values.
        If xVersion = 0 Then
            ' Only xVersion 0 is refused. Every other value, not just 1, continues to the lookup.
            iUltimoNumeroError = 13
            strUltimoMensajeError = "No soportado por el servicio WSFEX0, usar xversion = 1"
            Return 0
        End If

        Dim xBln As Boolean
        Dim rn As Integer
        Dim vn As Integer
        Dim xret As Double
        xret = 0.0

        xBln = True

        IndiceItem = 0
        vn = 0
        rn = 0


        nxRespuestaMonedaCtz = 0
        strxRespuestaMonedaCtzFecha = ""
        strUltimaRespuestaXML = ""
        ixerrcode = 0
        strxerrmsg = ""
        ixEventCode = 0
        strxEventMsg = ""
        iUltimoNumeroError = 0

        If xTicketValido = True Then
            If Modo = modoFiscal.Test Then
                Dim lFEAuthRequest As xAFIP1.ClsFEXAuthRequest
                lFEAuthRequest = New xAFIP1.ClsFEXAuthRequest

                Try
                    lFEAuthRequest.Cuit = CLng(cuit)
                    lFEAuthRequest.Token = xtoken
                    lFEAuthRequest.Sign = xsign
                Catch ex As Exception
                    iUltimoNumeroError = 55
                    strUltimoMensajeError = ex.Message
                    xBln = False
                End Try

                If xBln = True Then
                    Try
                        ' Neither branch of this function sets Url or Timeout. Test and production
                        ' requests both go to the address the xAFIP1.Service client starts with
                        ' and use its default timeout, so Modo changes nothing in the request
                        ' sent.
                        Dim svcWSAFIPFE As New xAFIP1.Service

                        If ProxyUserName = "" Then
                        Else
                            svcWSAFIPFE.Proxy = proxydatos()
                        End If


                        Dim lFEXResponseMonCtz As xAFIP1.FEXResponse_Ctz
                        ' cfecha is sent unchanged; xFEGetPARAM_CTZ1 builds this same argument as
                        ' yyyyMMdd.
                        lFEXResponseMonCtz = svcWSAFIPFE.FEXGetPARAM_Ctz(lFEAuthRequest, strMon_id, cfecha)

                        If lFEXResponseMonCtz.FEXResultGet Is Nothing Then
                            nxRespuestaMonedaCtz = 0
                            strxRespuestaMonedaCtzFecha = ""
                        Else
                            nxRespuestaMonedaCtz = CDbl(lFEXResponseMonCtz.FEXResultGet.Mon_ctz)
                            strxRespuestaMonedaCtzFecha = lFEXResponseMonCtz.FEXResultGet.Mon_fecha
                        End If

                        ixerrcode = lFEXResponseMonCtz.FEXErr.ErrCode
                        strxerrmsg = lFEXResponseMonCtz.FEXErr.ErrMsg

                        If lFEXResponseMonCtz.FEXEvents Is Nothing Then
                        Else
                            ixEventCode = lFEXResponseMonCtz.FEXEvents.EventCode
                            strxEventMsg = lFEXResponseMonCtz.FEXEvents.EventMsg

                        End If

                        If ixerrcode = 0 Then
                            xret = CDbl(lFEXResponseMonCtz.FEXResultGet.Mon_ctz)
                        Else
                            xBln = False
                        End If

                    Catch ex As Exception
                        strUltimoMensajeError = ex.Message

                        iUltimoNumeroError = 616
                        xBln = False
                    End Try
                Else
                    Exit Function
                End If

            Else
                Dim lFEAuthRequest As xAFIP1.ClsFEXAuthRequest
                lFEAuthRequest = New xAFIP1.ClsFEXAuthRequest

                Try
                    lFEAuthRequest.Cuit = CLng(cuit)
                    lFEAuthRequest.Token = xtoken
                    lFEAuthRequest.Sign = xsign
                Catch ex As Exception
                    iUltimoNumeroError = 55
                    strUltimoMensajeError = ex.Message
                    xBln = False
                End Try

                If xBln = True Then
                    Try
                        ' Unlike the test branch, the response variable starts as Nothing. It is
                        ' assigned before any use, so the two branches behave the same.
                        Dim lFEXResponseMonCtz As xAFIP1.FEXResponse_Ctz = Nothing
                        Dim svcWSAFIPFE As New xAFIP1.Service

                        If ProxyUserName = "" Then
                        Else
                            svcWSAFIPFE.Proxy = proxydatos()
                        End If

                        lFEXResponseMonCtz = svcWSAFIPFE.FEXGetPARAM_Ctz(lFEAuthRequest, strMon_id, cfecha)

                        If lFEXResponseMonCtz.FEXResultGet Is Nothing Then
                            nxRespuestaMonedaCtz = 0
                            strxRespuestaMonedaCtzFecha = ""
                        Else
                            nxRespuestaMonedaCtz = CDbl(lFEXResponseMonCtz.FEXResultGet.Mon_ctz)
                            strxRespuestaMonedaCtzFecha = lFEXResponseMonCtz.FEXResultGet.Mon_fecha
                        End If

                        ixerrcode = lFEXResponseMonCtz.FEXErr.ErrCode
                        strxerrmsg = lFEXResponseMonCtz.FEXErr.ErrMsg

                        If lFEXResponseMonCtz.FEXEvents Is Nothing Then
                        Else
                            ixEventCode = lFEXResponseMonCtz.FEXEvents.EventCode
                            strxEventMsg = lFEXResponseMonCtz.FEXEvents.EventMsg
                        End If

                        If ixerrcode = 0 Then

                            xret = CDbl(lFEXResponseMonCtz.FEXResultGet.Mon_ctz)

                        Else
                            xBln = False
                        End If

                    Catch ex As Exception
                        strUltimoMensajeError = ex.Message

                        iUltimoNumeroError = 616
                        xBln = False
                    End Try
                Else
                    Exit Function
                End If
            End If
        Else
            xBln = False
            Exit Function
        End If

        ' The returned number answers for cfecha. strxRespuestaMonedaCtzFecha holds the date the
        ' service reported with it, not a copy of cfecha.
        Return xret
    End Function

#End Region

    ''' <summary>
    ''' Pads the currency id on the left with zeros to three characters before asking
    ''' xFEGetPARAM_CTZ. For example, "1" becomes "001" and "12" becomes "012", while longer ids
    ''' pass unchanged.
    ''' </summary>
    Public Function xFEGetPARAM_CTZS(ByVal strMon_ids As String) As Double

        ' Padding builds new strings, so the caller's argument is left as it was.
        Dim s As String = strMon_ids
        ' Each If adds at most one zero, so both are needed to pad a one-character id. A Nothing
        ' argument throws here.
        If s.Length < 3 Then
            s = "0" & s
        End If
        ' An empty id passes both checks and becomes "00", not three zeros, and is sent in that
        ' form.
        If s.Length < 3 Then
            s = "0" & s
        End If

        ' Assigning to the function name sets the result. The 0 is replaced at once by the
        ' lookup's return value, and any exception from the lookup passes through to the caller.
        xFEGetPARAM_CTZS = 0
        xFEGetPARAM_CTZS = xFEGetPARAM_CTZ(s)

    End Function
    ''' <summary>
    ''' Availability check for the export service. It sends no credentials, so no ticket is needed.
    ''' With xVersion 1, the work goes to xDummy1.
    ''' </summary>
    Public Function xDummy() As Boolean
        ' xVersion 1 is the only value routed to xDummy1. Version 0 and any other value use the
        ' xAFIP and xAFIPTest clients below.
        If xVersion = 1 Then
            xDummy = xDummy1()
            Exit Function
        End If

        ' The result starts True and turns False only in the Catch blocks, so any reply counts as
        ' success whatever the three server fields say.
        xDummy = True
        ' Cleared first, so a failed check leaves empty answers rather than the previous ones.
        strxRespuestaDummyDbServer = ""
        strxRespuestaDummyAuthServer = ""
        strxRespuestaDummyAppServer = ""

        ' The test client keeps its built-in address and timeout. The production branch applies
        ' xDireccionServicioURL and, when set, TimeOut.
        If Modo = modoFiscal.Test Then
            If xDummy = True Then
                Try
                    Dim xResponse As WSAFIPFE.xAFIPTest.DummyResponse
                    Dim SvWSAFIPFE As New WSAFIPFE.xAFIPTest.Service

                    If ProxyUserName = "" Then
                    Else
                        SvWSAFIPFE.Proxy = proxydatos()
                    End If

                    xResponse = SvWSAFIPFE.FEXDummy
                    ' The three server answers are copied as the service sent them, one per field,
                    ' with no interpretation.
                    strxRespuestaDummyDbServer = xResponse.DbServer
                    strxRespuestaDummyAuthServer = xResponse.AuthServer
                    strxRespuestaDummyAppServer = xResponse.AppServer

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message

                    ' Any failure to reach the service or read its answer returns False with error
                    ' 6.
                    iUltimoNumeroError = 6
                    xDummy = False
                End Try
            Else
                Exit Function
            End If

        Else
            If xDummy = True Then
                Try
                    Dim xResponse As WSAFIPFE.xAFIP.DummyResponse
                    Dim SvWSAFIPFE As New WSAFIPFE.xAFIP.Service

                    If ProxyUserName = "" Then
                    Else
                        SvWSAFIPFE.Proxy = proxydatos()
                    End If

                    ' This is xDireccionServicioURL, not the xDireccionServicioURL1 used by
                    ' xDummy1 and by the version 1 lookups.
                    SvWSAFIPFE.Url = xDireccionServicioURL
                    If TimeOut <> 0 Then
                        SvWSAFIPFE.Timeout = TimeOut
                    End If
                    xResponse = SvWSAFIPFE.FEXDummy
                    strxRespuestaDummyDbServer = xResponse.DbServer
                    strxRespuestaDummyAuthServer = xResponse.AuthServer
                    strxRespuestaDummyAppServer = xResponse.AppServer

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message

                    iUltimoNumeroError = 6
                    xDummy = False
                End Try
            Else
                Exit Function
            End If
        End If
    End Function
    ''' <summary>
    ''' Same check against the version 1 export clients; it returns False with error 6 when the call
    ''' fails.
    ''' </summary>
    Public Function xDummy1() As Boolean
        ' xDummy1 works like xDummy but uses the xAFIP1 client in both modes. It can also be
        ' called directly, which skips the xVersion check in xDummy.
        xDummy1 = True
        strxRespuestaDummyDbServer = ""
        strxRespuestaDummyAuthServer = ""
        strxRespuestaDummyAppServer = ""

        ' In test mode the xAFIP1 client keeps its built-in address. The currency list call
        ' instead points it at xDireccionServicioTestURL1.
        If Modo = modoFiscal.Test Then
            If xDummy1 = True Then
                Try
                    Dim xResponse As xAFIP1.DummyResponse
                    Dim SvWSAFIPFE As New xAFIP1.Service

                    If ProxyUserName = "" Then
                    Else
                        SvWSAFIPFE.Proxy = proxydatos()
                    End If

                    xResponse = SvWSAFIPFE.FEXDummy
                    strxRespuestaDummyDbServer = xResponse.DbServer
                    strxRespuestaDummyAuthServer = xResponse.AuthServer
                    strxRespuestaDummyAppServer = xResponse.AppServer

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message

                    iUltimoNumeroError = 6
                    xDummy1 = False
                End Try
            Else
                Exit Function
            End If

        Else
            If xDummy1 = True Then
                Try
                    Dim xResponse As WSAFIPFE.xAFIP1.DummyResponse
                    Dim SvWSAFIPFE As New WSAFIPFE.xAFIP1.Service

                    If ProxyUserName = "" Then
                    Else
                        SvWSAFIPFE.Proxy = proxydatos()
                    End If

                    ' Production points the client at xDireccionServicioURL1, the same address the
                    ' version 1 lookups use in production, and applies TimeOut when it is not 0.
                    SvWSAFIPFE.Url = xDireccionServicioURL1
                    If TimeOut <> 0 Then
                        SvWSAFIPFE.Timeout = TimeOut
                    End If
                    xResponse = SvWSAFIPFE.FEXDummy
                    strxRespuestaDummyDbServer = xResponse.DbServer
                    strxRespuestaDummyAuthServer = xResponse.AuthServer
                    strxRespuestaDummyAppServer = xResponse.AppServer

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message

                    iUltimoNumeroError = 6
                    xDummy1 = False
                End Try
            Else
                Exit Function
            End If
        End If
    End Function

    ''' <summary>
    ''' Checks the other electronic invoicing service and fills the f1 fields, leaving the fields
    ''' set by xDummy untouched.
    ''' </summary>
    Public Function f1Dummy() As Boolean
        'Cuando la respuesta no es correcta, se genera la Excepcion de Web Service (de Tipo System.Web.Services.Protocols.SoapException) 
        'con los codigos de error en la propiedad "detail" de dicha Excepción
        f1Dummy = True
        strf1RespuestaDummyDbServer = ""
        strf1RespuestaDummyAuthServer = ""
        strf1RespuestaDummyAppServer = ""

        ' Unlike xDummy, this method ignores xVersion, and the mode alone chooses between
        ' f1DireccionServicioTestURL and f1DireccionServicioURL.
        If Modo = modoFiscal.Test Then
            If f1Dummy = True Then

                Try
                    ' The test branch sets the address explicitly. Neither branch of this method
                    ' applies TimeOut, so the client default timeout always holds.
                    Dim SvWSAFIPFE As New WSAFIPFE.f1AFIPTest.Service
                    If ProxyUserName = "" Then
                    Else
                        SvWSAFIPFE.Proxy = proxydatos()
                    End If
                    SvWSAFIPFE.Url = f1DireccionServicioTestURL
                    Dim xResponse As WSAFIPFE.f1AFIPTest.DummyResponse
                    ' Any failure of FEDummy, whether a SOAP fault or a network error, is recorded
                    ' as error 6, the same number the x checks use. Only strUltimoMensajeError
                    ' tells which service failed.
                    xResponse = SvWSAFIPFE.FEDummy
                    strf1RespuestaDummyDbServer = xResponse.DbServer
                    strf1RespuestaDummyAuthServer = xResponse.AuthServer
                    strf1RespuestaDummyAppServer = xResponse.AppServer

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 6
                    f1Dummy = False
                End Try

            Else
                Exit Function
            End If

        Else
            If f1Dummy = True Then

                Try
                    ' Production builds the same f1AFIPTest.Service class as the test branch, so
                    ' only the Url set below separates the two modes.
                    Dim SvWSAFIPFE As New WSAFIPFE.f1AFIPTest.Service
                    If ProxyUserName = "" Then
                    Else
                        SvWSAFIPFE.Proxy = proxydatos()
                    End If
                    SvWSAFIPFE.Url = f1DireccionServicioURL
                    Dim xResponse As WSAFIPFE.f1AFIPTest.DummyResponse
                    xResponse = SvWSAFIPFE.FEDummy
                    strf1RespuestaDummyDbServer = xResponse.DbServer
                    strf1RespuestaDummyAuthServer = xResponse.AuthServer
                    strf1RespuestaDummyAppServer = xResponse.AppServer

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 6
                    f1Dummy = False
                End Try

            Else
                Exit Function
            End If
        End If

    End Function


End Class
