' Queries the tax web service for the CAEA codes issued between two dates and unpacks the reply
' into shared fields of the Factura partial class; a second function loads a code list from the
' other service. Each function first resets its counters and error fields, then builds an auth
' request from the stored cuit, token and sign, and calls the SOAP proxy. It then copies errors,
' events and result items into arrays, and callers read each array together with its count. The
' Boolean return value reports success, while iUltimoNumeroError and strUltimoMensajeError carry
' the cause of a failure. The ticket must be valid before either query is called, or the service
' call is skipped.
Imports Google.GData.Client
Imports Google.GData.Spreadsheets
Imports MySql.Data.MySqlClient
Imports System
Imports WSAFIPFEC.FXTEST
Imports QRCoder
Imports System.IO
Imports System.Drawing.Imaging
Partial Public Class Factura

    ''' <summary>
    ''' strDesde and strHasta must be in yyyyMMdd form. The test and non-test branches run the same
    ''' steps, except that only the non-test branch overrides the service URL.
    ''' </summary>
    Public Function fxConsultarCAEAEntreFechas(ByVal strDesde As String, ByVal strHasta As String) As Boolean
        ' Counts are cleared before anything else, so a caller reading them after an early failure
        ' does not see figures from a previous query.
        ifxErrorItemCantidad = 0
        ifxEventItemCantidad = 0

        ' The function's own name doubles as the success flag: later steps set it False and then
        ' test it to decide whether to continue.
        fxConsultarCAEAEntreFechas = True
        ' ParseExact runs outside any Try, so a string with separators or fewer than eight digits
        ' throws FormatException straight to the caller, before the error fields below are reset.
        Dim dDesde As Date = Date.ParseExact(strDesde, "yyyyMMdd", Nothing)
        Dim dHasta As Date = Date.ParseExact(strHasta, "yyyyMMdd", Nothing)

        iUltimoNumeroError = 0
        strUltimoMensajeError = ""

        ' Until a reply replaces it, aFxCAEAs holds a single placeholder entry and the count
        ' reports 1. The entry has an empty code, zero period and order, and all four dates set to
        ' the same fixed value, so failures before the reply is unpacked still leave one readable
        ' entry.
        ifxCAEAItemCantidad = 1
        ReDim aFxCAEAs(0)

        aFxCAEAs(0).strFxRespuestaCAEA = ""
        aFxCAEAs(0).iFxRespuestaCAEAPeriodo = 0
        aFxCAEAs(0).iFxRespuestaCAEAOrden = 0
        aFxCAEAs(0).dFxRespuestaCAEAFechaDesde = Date.ParseExact("20010101", "yyyyMMdd", Nothing)
        aFxCAEAs(0).dFxRespuestaCAEAFechaHasta = Date.ParseExact("20010101", "yyyyMMdd", Nothing)
        aFxCAEAs(0).dFxRespuestaCAEAFechaTopeInforme = Date.ParseExact("20010101", "yyyyMMdd", Nothing)
        aFxCAEAs(0).dFxRespuestaCAEAFechaProceso = Date.ParseExact("20010101", "yyyyMMdd", Nothing)

        ' The copy loop leaves fxIndiceItem at the last filled entry. It starts at 0 here to match
        ' the placeholder.
        fxIndiceItem = 0

        ' Both branches build their requests from the WSAFIPFEC.FXTEST proxy types; they differ
        ' only in whether the endpoint URL is replaced.
        If Modo = modoFiscal.Test Then
            ' Without a valid ticket, no request is sent and the method reports error 15.
            If fxTicketValido Then
                Dim ocAuth As New WSAFIPFEC.FXTEST.AuthRequestType
                ' If reading any credential throws, error 20 is recorded and the success flag
                ' stays False, which skips the service call below.
                Try
                    ocAuth.cuitRepresentada = cuit
                    ocAuth.token = fxtoken
                    ocAuth.sign = fxsign
                Catch ex As Exception
                    iUltimoNumeroError = 20
                    strUltimoMensajeError = ex.Message

                    fxConsultarCAEAEntreFechas = False
                End Try

                If fxConsultarCAEAEntreFechas = True Then
                    Dim SolicitudCAEA As New WSAFIPFEC.FXTEST.SolicitudCAEAType
                    Dim res As WSAFIPFEC.FXTEST.CAEAResponseType() = Nothing
                    Dim y As WSAFIPFEC.FXTEST.CodigoDescripcionType = Nothing
                    Dim ferror As WSAFIPFEC.FXTEST.CodigoDescripcionType() = Nothing
                    Dim COCService As New WSAFIPFEC.FXTEST.MTXCAService


                    ' ProxyUserName se establece fuera con información 
                    If ProxyUserName = "" Then
                    Else
                        ' Proxy settings from proxydatos are attached only when a proxy user name
                        ' is configured; with an empty name the Proxy property is not set.
                        COCService.Proxy = proxydatos()

                    End If
                    Try
                        ' ferror and y are filled by the call: ferror with a list of error entries
                        ' and y with a single event entry. Either may come back Nothing.
                        res = COCService.consultarCAEAEntreFechas(ocAuth, dDesde, dHasta, ferror, y)
                        ' When ArchivoXMLRecibido names a file, only the first CAEA of the reply
                        ' is written there as XML. Any exception raised while writing is stored in
                        ' strArchivoXMLError and does not change the result of the query.
                        If ArchivoXMLRecibido <> "" Then
                            Try
                                Dim serializer As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFEC.FXTEST.CAEAResponseType))
                                Dim file As New System.IO.StreamWriter(ArchivoXMLRecibido)
                                serializer.Serialize(file, res(0))
                                file.Close()
                            Catch ex As Exception
                                strArchivoXMLError = ex.Message
                            End Try
                        End If
                        ' A Nothing reply sets error 100 and jumps to Salida. The placeholder CAEA
                        ' entry and the cleared error and event counts stay in place.
                        If res Is Nothing Then
                            fxConsultarCAEAEntreFechas = False
                            iUltimoNumeroError = 100
                            strUltimoMensajeError = "Sin respuesta"
                            GoTo Salida
                        Else
                            ' The loop bounds read fxErrorItemCantidad. When it is 0, ReDim to -1
                            ' gives an empty afxError and the loop body never runs; otherwise one
                            ' entry is copied per service error, keeping its code and description.
                            If ferror Is Nothing Then
                                ifxErrorItemCantidad = 0
                                ReDim afxError(fxErrorItemCantidad - 1)
                                For i = 0 To fxErrorItemCantidad - 1
                                    afxError(i).code = ferror(i).codigo
                                    afxError(i).msg = ferror(i).descripcion
                                Next
                            Else
                                ifxErrorItemCantidad = ferror.Length
                                ReDim afxError(fxErrorItemCantidad - 1)
                                For i = 0 To fxErrorItemCantidad - 1
                                    afxError(i).code = ferror(i).codigo
                                    afxError(i).msg = ferror(i).descripcion
                                Next
                            End If
                            ' The service hands back at most one event, so afxEvent ends with
                            ' either zero entries or one entry copied from y.
                            If y Is Nothing Then
                                ifxEventItemCantidad = 0
                                ReDim afxEvent(fxEventItemCantidad - 1)
                                For i = 0 To fxEventItemCantidad - 1
                                    afxEvent(i).code = y.codigo
                                    afxEvent(i).msg = y.descripcion
                                Next
                            Else
                                ifxEventItemCantidad = 1
                                ReDim afxEvent(fxEventItemCantidad - 1)
                                For i = 0 To fxEventItemCantidad - 1
                                    afxEvent(i).code = y.codigo
                                    afxEvent(i).msg = y.descripcion
                                Next
                            End If

                            If res Is Nothing Then
                                iUltimoNumeroError = 101
                                strUltimoMensajeError = "Sin detalle en la respuesta"
                                fxConsultarCAEAEntreFechas = False
                            Else
                                ' Each element of res becomes one aFxCAEAs entry, replacing the
                                ' placeholder. For example, a reply of three CAEAs gives entries 0
                                ' to 2, with period, order and the four dates copied field by
                                ' field.
                                ifxCAEAItemCantidad = res.Length
                                ReDim aFxCAEAs(fxCAEAItemCantidad - 1)

                                For i = 0 To fxCAEAItemCantidad - 1
                                    fxIndiceItem = i

                                    aFxCAEAs(fxIndiceItem).strFxRespuestaCAEA = res(i).CAEA

                                    aFxCAEAs(fxIndiceItem).iFxRespuestaCAEAPeriodo = res(i).periodo
                                    aFxCAEAs(fxIndiceItem).iFxRespuestaCAEAOrden = res(i).orden
                                    aFxCAEAs(fxIndiceItem).dFxRespuestaCAEAFechaHasta = res(i).fechaHasta
                                    aFxCAEAs(fxIndiceItem).dFxRespuestaCAEAFechaDesde = res(i).fechaDesde
                                    aFxCAEAs(fxIndiceItem).dFxRespuestaCAEAFechaTopeInforme = res(i).fechaTopeInforme
                                    aFxCAEAs(fxIndiceItem).dFxRespuestaCAEAFechaProceso = res(i).fechaProceso
                                Next i
                                fxConsultarCAEAEntreFechas = True
                            End If
                        End If

                    Catch ex As System.Web.Services.Protocols.SoapException
                        ' A SOAP fault becomes one afxError entry, with code 0 and the fault text,
                        ' and sets error 13. The combined message and fault code built below is
                        ' then replaced at Salida, because 13 differs from 516.
                        fxConsultarCAEAEntreFechas = False
                        ifxErrorItemCantidad = 1
                        ReDim afxError(fxErrorItemCantidad - 1)

                        For i = 0 To fxErrorItemCantidad - 1
                            afxError(i).msg = ex.Message
                            afxError(i).code = 0
                        Next
                        strUltimoMensajeError = ex.Message & "." & ex.Code.ToString
                        iUltimoNumeroError = 13
                    Catch ex As Exception
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 516
                        fxConsultarCAEAEntreFechas = False

                    End Try
Salida:
                    ' On every path that reaches this line except error 516, strUltimoMensajeError
                    ' ends up set to fxErrorMsg1. This includes a successful query with error
                    ' number 0.
                    If iUltimoNumeroError <> 516 Then strUltimoMensajeError = fxErrorMsg1
                End If
            Else
                fxConsultarCAEAEntreFechas = False
                iUltimoNumeroError = 15
                strUltimoMensajeError = "Ticket inválido"
            End If
        Else
            If fxTicketValido Then
                Dim ocAuth As New WSAFIPFEC.FXTEST.AuthRequestType
                Try
                    ocAuth.cuitRepresentada = cuit
                    ocAuth.token = fxtoken
                    ocAuth.sign = fxsign
                Catch ex As Exception
                    iUltimoNumeroError = 20
                    strUltimoMensajeError = ex.Message

                    fxConsultarCAEAEntreFechas = False
                End Try

                If fxConsultarCAEAEntreFechas = True Then
                    Dim SolicitudCAEA As New WSAFIPFEC.FXTEST.SolicitudCAEAType
                    Dim res As WSAFIPFEC.FXTEST.CAEAResponseType() = Nothing
                    Dim y As WSAFIPFEC.FXTEST.CodigoDescripcionType = Nothing
                    Dim Ferror As WSAFIPFEC.FXTEST.CodigoDescripcionType() = Nothing
                    Dim COCService As New WSAFIPFEC.FXTEST.MTXCAService

                    ' ProxyUserName se establece fuera con información 
                    If ProxyUserName = "" Then
                    Else
                        COCService.Proxy = proxydatos()

                    End If
                    ' Only this branch points the proxy at fxDireccionServicioURL, so the endpoint
                    ' used here depends on that field being set before the call.
                    COCService.Url = fxDireccionServicioURL
                    Try
                        res = COCService.consultarCAEAEntreFechas(ocAuth, dDesde, dHasta, Ferror, y)
                        If ArchivoXMLRecibido <> "" Then
                            Try
                                Dim serializer As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFEC.FXTEST.CAEAResponseType))
                                Dim file As New System.IO.StreamWriter(ArchivoXMLRecibido)
                                serializer.Serialize(file, res(0))
                                file.Close()
                            Catch ex As Exception
                                strArchivoXMLError = ex.Message
                            End Try
                        End If
                        If res Is Nothing Then
                            fxConsultarCAEAEntreFechas = False
                            iUltimoNumeroError = 100
                            strUltimoMensajeError = "Sin respuesta"
                            GoTo Salida2
                        Else
                            If Ferror Is Nothing Then
                                ifxErrorItemCantidad = 0
                                ReDim afxError(fxErrorItemCantidad - 1)
                                For i = 0 To fxErrorItemCantidad - 1
                                    afxError(i).code = Ferror(i).codigo
                                    afxError(i).msg = Ferror(i).descripcion
                                Next
                            Else
                                ifxErrorItemCantidad = Ferror.Length
                                ReDim afxError(fxErrorItemCantidad - 1)
                                For i = 0 To fxErrorItemCantidad - 1
                                    afxError(i).code = Ferror(i).codigo
                                    afxError(i).msg = Ferror(i).descripcion
                                Next
                            End If
                            If y Is Nothing Then
                                ifxEventItemCantidad = 0
                                ReDim afxEvent(fxEventItemCantidad - 1)
                                For i = 0 To fxEventItemCantidad - 1
                                    afxEvent(i).code = y.codigo
                                    afxEvent(i).msg = y.descripcion
                                Next
                            Else
                                ifxEventItemCantidad = 1
                                ReDim afxEvent(fxEventItemCantidad - 1)
                                For i = 0 To fxEventItemCantidad - 1
                                    afxEvent(i).code = y.codigo
                                    afxEvent(i).msg = y.descripcion
                                Next
                            End If

                            If res Is Nothing Then
                                iUltimoNumeroError = 101
                                strUltimoMensajeError = "Sin detalle en la respuesta"
                                fxConsultarCAEAEntreFechas = False
                            Else
                                ifxCAEAItemCantidad = res.Length
                                ReDim aFxCAEAs(fxCAEAItemCantidad - 1)
                                For i = 0 To fxCAEAItemCantidad - 1
                                    fxIndiceItem = i

                                    aFxCAEAs(fxIndiceItem).strFxRespuestaCAEA = res(i).CAEA

                                    aFxCAEAs(fxIndiceItem).iFxRespuestaCAEAPeriodo = res(i).periodo
                                    aFxCAEAs(fxIndiceItem).iFxRespuestaCAEAOrden = res(i).orden
                                    aFxCAEAs(fxIndiceItem).dFxRespuestaCAEAFechaHasta = res(i).fechaHasta
                                    aFxCAEAs(fxIndiceItem).dFxRespuestaCAEAFechaDesde = res(i).fechaDesde
                                    aFxCAEAs(fxIndiceItem).dFxRespuestaCAEAFechaTopeInforme = res(i).fechaTopeInforme
                                    aFxCAEAs(fxIndiceItem).dFxRespuestaCAEAFechaProceso = res(i).fechaProceso
                                Next i
                                fxConsultarCAEAEntreFechas = True
                            End If
                        End If

                    Catch ex As System.Web.Services.Protocols.SoapException
                        fxConsultarCAEAEntreFechas = False
                        ifxErrorItemCantidad = 1
                        ReDim afxError(fxErrorItemCantidad - 1)

                        For i = 0 To fxErrorItemCantidad - 1
                            afxError(i).msg = ex.Message
                            afxError(i).code = 0
                        Next
                        strUltimoMensajeError = ex.Message & "." & ex.Code.ToString
                        iUltimoNumeroError = 13
                    Catch ex As Exception
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 516
                        fxConsultarCAEAEntreFechas = False

                    End Try
Salida2:
                    If iUltimoNumeroError <> 516 Then strUltimoMensajeError = fxErrorMsg1
                End If
            Else
                fxConsultarCAEAEntreFechas = False
                iUltimoNumeroError = 15
                strUltimoMensajeError = "Ticket inválido"
            End If
        End If

    End Function
    ''' <summary>
    ''' Loads a list of code and description pairs from the other service into aocLista, with any
    ''' format errors in aocError; strTipo selects the list. Returns False when ocTicketValido is
    ''' False, when reading the credentials fails (error 55) or when the call throws (error 516).
    ''' </summary>
    Friend Function ocConsultarLista(ByVal strTipo As String) As Boolean
        ocConsultarLista = True
        fxIndiceItem = 0

        Dim iCuantos As Integer = 0
        Dim i As Integer = 0

        iocListaItemCantidad = 0
        iocErrorItemCantidad = 0

        ' Upper-casing lets callers pass "TiposEstado" or "tiposestado" and still reach the same
        ' Case.
        strTipo = strTipo.ToUpper
        If ocTicketValido Then
            If Modo = modoFiscal.Test Then


                Dim authreq As New ocAFIPTest.AuthRequestType
                ' A failure while reading the credentials records error 55 and leaves the flag
                ' False, so the block below that calls the service is skipped.
                Try
                    authreq.cuitRepresentada = cuit
                    authreq.token = octoken
                    authreq.sign = ocsign
                Catch ex As Exception
                    iUltimoNumeroError = 55
                    strUltimoMensajeError = ex.Message

                    ocConsultarLista = False
                End Try

                If ocConsultarLista = True Then
                    Dim cocAfip As ocAFIPTest.COCService
                    Dim cocReturn As ocAFIPTest.ConsultarTiposEstadoSolicitudReturnType
                    Dim x, y As ocAFIPTest.CodigoDescripcionStringType()
                    Try
                        cocAfip = New ocAFIPTest.COCService
                        y = Nothing
                        x = Nothing
                        cocReturn = Nothing
                        If ProxyUserName = "" Then
                        Else
                            cocAfip.Proxy = proxydatos()

                        End If

                        ' "TIPOSESTADO" is the only value that calls the service. Any other value
                        ' leaves cocReturn Nothing and takes the empty-result path, which still
                        ' returns True.
                        Select Case strTipo
                            Case "TIPOSESTADO"
                                cocReturn = cocAfip.consultarTiposEstadoSolicitud(authreq)
                            Case Else
                                cocReturn = Nothing
                        End Select
                        ' aocError is reset to one default element before the reply is inspected,
                        ' so it does not keep entries from an earlier call.
                        ReDim aocError(0)

                        ' An empty result leaves both counts at 0, while aocLista and aocError
                        ' each hold one default element. Callers must therefore loop by the
                        ' counts, not by array length.
                        If cocReturn Is Nothing Then
                            iocListaItemCantidad = 0
                            iCuantos = ocListaItemCantidad
                            ReDim aocLista(0)
                            iocErrorItemCantidad = 0
                            iCuantos = ocErrorItemCantidad
                            ReDim aocError(0)
                            GoTo Salida
                        Else
                            x = cocReturn.arrayTiposEstadoSolicitud
                            y = cocReturn.arrayErroresFormato
                            If y Is Nothing Then
                                iocErrorItemCantidad = 0
                                iCuantos = ocErrorItemCantidad
                                ReDim aocError(0)
                            Else
                                iocErrorItemCantidad = y.Length
                                iCuantos = ocErrorItemCantidad
                                ' iCuantos mirrors the count just stored, sizing aocError to
                                ' exactly y.Length elements.
                                ReDim aocError(iCuantos - 1)

                                For i = 0 To ocErrorItemCantidad - 1
                                    ' Error codes are converted through their text form. A code
                                    ' that is not a whole number makes CInt throw, which lands in
                                    ' the Catch below as error 516.
                                    aocError(i).code = CInt(y(i).codigo.ToString)
                                    aocError(i).msg = y(i).descripcion
                                Next
                            End If
                        End If


                        ' Same one-placeholder convention as above when the reply carries no list.
                        If x Is Nothing Then
                            iocListaItemCantidad = 0
                            iCuantos = ocListaItemCantidad
                            ReDim aocLista(0)
                        Else
                            iocListaItemCantidad = x.Length
                            iCuantos = ocListaItemCantidad
                            ' For example, a reply of four states sizes aocLista to indices 0 to
                            ' 3, each receiving the code text and description.
                            ReDim aocLista(iCuantos - 1)

                            For i = 0 To ocListaItemCantidad - 1
                                ' State codes are text, so they go into codigo2.
                                ' codigo is left at its default.
                                aocLista(i).codigo2 = x(i).codigo
                                aocLista(i).descripcion = x(i).descripcion
                            Next

                        End If
                    Catch ex As Exception
                        ' No message substitution follows here, unlike in
                        ' fxConsultarCAEAEntreFechas; the exception text is kept as is.
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 516
                        ocConsultarLista = False

                    End Try
                End If
Salida:
            End If
        Else
            ' A missing ticket returns False without touching iUltimoNumeroError or
            ' strUltimoMensajeError, so they still hold whatever the previous call left there.
            ocConsultarLista = False
        End If
    End Function
End Class
