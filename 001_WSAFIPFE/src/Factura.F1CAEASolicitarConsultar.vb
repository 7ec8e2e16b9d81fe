' Requests a CAEA, or looks up one already assigned, for a period and order from the web service
' behind f1AFIPTest.Service, and copies the reply into shared fields of Factura. Two string
' wrappers convert their arguments with CInt and forward them to F1CAEASolicitar and
' F1CAEAConsultar. Each of those clears the answer fields and requires f1TicketValido. It then
' builds an FEAuthRequest from cuit, f1token and f1sign, calls the service (through proxydatos
' when ProxyUserName is set) and optionally writes the raw reply to ArchivoXMLRecibido. Finally it
' fills the error, event and observation arrays and the strF1RespuestaCAEA fields. Callers read
' the Boolean result, iUltimoNumeroError and strUltimoMensajeError, then the answer fields; when
' f1ErrorCode1 is 15008, F1CAEASolicitar hands over to F1CAEAConsultar for the same period and
' order.
Imports QRCoder
Imports System.IO

Imports Google.GData.Spreadsheets
Imports Google.GData.Client
Imports MySql.Data.MySqlClient

Partial Public Class Factura




    ''' <summary>
    ''' String front end for F1CAEASolicitar. Both arguments go through CInt, so "3" gives 3 and
    ''' "2.5" rounds to 2. A non-numeric string throws InvalidCastException before any field is
    ''' reset or the service is contacted.
    ''' </summary>
    Public Function f1CAEASolicitarS(ByVal strPeriodo As String, ByVal strOrden As String) As Boolean
        Dim periodo As Integer = CInt(strPeriodo)
        Dim orden As Integer = CInt(strOrden)

        f1CAEASolicitarS = F1CAEASolicitar(periodo, orden)
    End Function

    ''' <summary>
    ''' Returns True only when a reply with a ResultGet holding a non-Nothing CAEA comes back, or
    ''' when the 15008 hand-over to F1CAEAConsultar succeeds. The function name serves as the result
    ''' variable: it starts True and each failing step sets it to False.
    ''' </summary>
    Public Function F1CAEASolicitar(ByVal iPeriodo As Integer, ByVal iOrden As Integer) As Boolean

        ' Counters are zeroed first, so an early exit (invalid ticket or failed auth) reports no
        ' errors or events left over from a previous call.
        if1ErrorItemCantidad = 0
        if1EventItemCantidad = 0


        ' Every answer field is cleared up front, so after any failure the caller sees empty
        ' strings and zeros rather than the previous CAEA.
        F1CAEASolicitar = True
        iUltimoNumeroError = 0
        strUltimoMensajeError = ""
        strF1RespuestaCAEA = ""
        iF1RespuestaCAEAPeriodo = 0
        iF1RespuestaCAEAOrden = 0
        strF1RespuestaCAEAFchVigDesde = ""
        strF1RespuestaCAEAFchVigHasta = ""
        strF1RespuestaCAEAFchTopeInf = ""
        strF1RespuestaCAEAFchProceso = ""


        ' The two branches run the same steps, except that the non-test branch points the service
        ' at f1DireccionServicioURL.
        If Modo = modoFiscal.Test Then

            ' Without a valid ticket no request is sent, and the Else below reports error 15.
            If f1TicketValido Then

                Dim FEAuth As New f1AFIPTest.FEAuthRequest
                ' Any exception while filling the auth request becomes error 20 with the exception
                ' text. Setting the result to False also skips the service call below.
                Try
                    FEAuth.Cuit = cuit
                    FEAuth.Token = f1token
                    FEAuth.Sign = f1sign
                Catch ex As Exception
                    iUltimoNumeroError = 20
                    strUltimoMensajeError = ex.Message
                    F1CAEASolicitar = False
                End Try

                If F1CAEASolicitar Then

                    Dim wsAfip As New f1AFIPTest.Service
                    ' An empty ProxyUserName leaves the service object's proxy as created;
                    ' otherwise proxydatos() supplies it.
                    If ProxyUserName = "" Then

                    Else
                        wsAfip.Proxy = proxydatos()
                    End If


                    ' The order is copied into an Int16 before the call, so only values within
                    ' -32768..32767 can be carried.
                    Dim iOrden2 As Int16
                    iOrden2 = iOrden

                    ' The call is not inside a Try. Network or SOAP faults reach the caller with
                    ' the answer fields cleared and iUltimoNumeroError still 0.
                    Dim autRes As f1AFIPTest.FECAEAGetResponse = wsAfip.FECAEASolicitar(FEAuth, iPeriodo, iOrden2)


                    ' When a path is set, the raw reply is written there, replacing any existing
                    ' file, before it is checked for Nothing. A write failure only records its
                    ' message in strArchivoXMLError and leaves the result unchanged.
                    If ArchivoXMLRecibido <> "" Then
                        Try
                            Dim Serializer As New System.Xml.Serialization.XmlSerializer(GetType(f1AFIPTest.FECAEAGetResponse))
                            Dim sw As StreamWriter = New StreamWriter(ArchivoXMLRecibido)
                            Serializer.Serialize(sw, autRes)
                            sw.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    ' IndiceItem is reset to 0 on every call that got this far.
                    IndiceItem = 0

                    ' No reply object means error 100. This message is later replaced by the
                    ' assignment that follows the whole If block.
                    If autRes Is Nothing Then
                        F1CAEASolicitar = False
                        iUltimoNumeroError = 100
                        strUltimoMensajeError = "Sin respuesta"
                    Else

                        ' With no Errors array the count is set to 0 and af1Error is redimensioned
                        ' from f1ErrorItemCantidad; the loop only runs if that value is above 0.
                        If autRes.Errors Is Nothing Then
                            if1ErrorItemCantidad = 0
                            ReDim af1Error(f1ErrorItemCantidad - 1)
                            For i As Integer = 0 To f1ErrorItemCantidad - 1
                                af1Error(i).code = autRes.Errors(i).Code
                                af1Error(i).msg = autRes.Errors(i).Msg
                            Next
                        Else
                            ' One af1Error entry per service error, copied in order: two errors
                            ' fill af1Error(0) and af1Error(1) and set the count to 2.
                            if1ErrorItemCantidad = autRes.Errors.Length
                            ReDim af1Error(f1ErrorItemCantidad - 1)
                            For i As Integer = 0 To f1ErrorItemCantidad - 1
                                af1Error(i).code = autRes.Errors(i).Code
                                af1Error(i).msg = autRes.Errors(i).Msg
                            Next
                        End If

                        ' Events are handled the same way as errors, filling af1Event with code
                        ' and message pairs and setting their count.
                        If autRes.Events Is Nothing Then
                            if1EventItemCantidad = 0
                            ReDim af1Event(f1EventItemCantidad - 1)
                            For i As Integer = 0 To f1EventItemCantidad - 1
                                af1Event(i).code = autRes.Events(i).Code
                                af1Event(i).msg = autRes.Events(i).Msg
                            Next
                        Else
                            if1EventItemCantidad = autRes.Events.Length
                            ReDim af1Event(f1EventItemCantidad - 1)
                            For i As Integer = 0 To f1EventItemCantidad - 1
                                af1Event(i).code = autRes.Events(i).Code
                                af1Event(i).msg = autRes.Events(i).Msg
                            Next
                        End If

                        ' A reply without ResultGet is error 101, and the answer fields stay as
                        ' cleared at the start.
                        If autRes.ResultGet Is Nothing Then
                            iUltimoNumeroError = 101
                            strUltimoMensajeError = "Sin detalle en la respuesta"
                            F1CAEASolicitar = False
                        Else
                            ' The answer fields are copied before CAEA is checked, so period,
                            ' order and dates can be filled even when the result turns out False.
                            strF1RespuestaCAEA = autRes.ResultGet.CAEA
                            iF1RespuestaCAEAPeriodo = autRes.ResultGet.Periodo
                            iF1RespuestaCAEAOrden = autRes.ResultGet.Orden
                            strF1RespuestaCAEAFchVigDesde = autRes.ResultGet.FchVigDesde
                            strF1RespuestaCAEAFchVigHasta = autRes.ResultGet.FchVigHasta
                            strF1RespuestaCAEAFchTopeInf = autRes.ResultGet.FchTopeInf
                            strF1RespuestaCAEAFchProceso = autRes.ResultGet.FchProceso

                            ' A missing CAEA makes the result False without setting an error
                            ' number; the reason is left in the error arrays filled above.
                            If autRes.ResultGet.CAEA Is Nothing Then
                                F1CAEASolicitar = False
                            End If

                            ' Observations go into afxObervacion as codigo/descripcion pairs, with
                            ' their count in ifxObervacionItemCantidad.
                            If autRes.ResultGet.Observaciones Is Nothing Then
                                ifxObervacionItemCantidad = 0
                                ' With no observations the count is 0 but the array keeps one
                                ' default element, unlike the error and event arrays. Its length
                                ' therefore cannot stand in for the count.
                                ReDim afxObervacion(0)
                            Else
                                ifxObervacionItemCantidad = autRes.ResultGet.Observaciones.Length
                                ReDim afxObervacion(fxObervacionItemCantidad - 1)
                                For i As Integer = 0 To fxObervacionItemCantidad - 1
                                    afxObervacion(i).codigo = autRes.ResultGet.Observaciones(i).Code
                                    afxObervacion(i).descripcion = autRes.ResultGet.Observaciones(i).Msg
                                Next
                            End If

                        End If

                        ' Checked only when a reply arrived. F1CAEAConsultar clears and refills
                        ' every answer field, and its Boolean becomes this call's result. The
                        ' Return also skips the message assignment below.
                        If f1ErrorCode1 = 15008 Then
                            ' la CAEA ya fue otorgada
                            Return F1CAEAConsultar(iPeriodo, iOrden)
                        End If
                    End If
                    ' Runs after every reply branch except the 15008 return. It therefore
                    ' overwrites "Sin respuesta" and "Sin detalle en la respuesta" with
                    ' f1ErrorMsg1.
                    strUltimoMensajeError = f1ErrorMsg1
                End If
            Else
                ' Invalid ticket: error 15. Apart from the cleared fields, no other shared state
                ' is touched.
                F1CAEASolicitar = False
                iUltimoNumeroError = 15
                strUltimoMensajeError = "Ticket inválido"
            End If

        Else

            ' Non-test mode runs the same sequence; only the target address differs.
            If f1TicketValido Then

                Dim FEAuth As New f1AFIPTest.FEAuthRequest
                Try
                    FEAuth.Cuit = cuit
                    FEAuth.Token = f1token
                    FEAuth.Sign = f1sign
                Catch ex As Exception
                    iUltimoNumeroError = 20
                    strUltimoMensajeError = ex.Message
                    F1CAEASolicitar = False
                End Try

                If F1CAEASolicitar Then

                    Dim wsAfip As New f1AFIPTest.Service
                    If ProxyUserName = "" Then

                    Else
                        wsAfip.Proxy = proxydatos()
                    End If

                    ' This is the only step missing from the test branch. The call goes to
                    ' f1DireccionServicioURL instead of the address the service object was created
                    ' with.
                    wsAfip.Url = f1DireccionServicioURL

                    Dim iOrden2 As Int16
                    iOrden2 = iOrden

                    ' As in the test branch, the call is unguarded and its exceptions reach the
                    ' caller.
                    Dim autRes As f1AFIPTest.FECAEAGetResponse = wsAfip.FECAEASolicitar(FEAuth, iPeriodo, iOrden2)


                    ' Same optional raw dump as in the test branch; failures are kept in
                    ' strArchivoXMLError only.
                    If ArchivoXMLRecibido <> "" Then
                        Try
                            Dim Serializer As New System.Xml.Serialization.XmlSerializer(GetType(f1AFIPTest.FECAEAGetResponse))
                            Dim sw As StreamWriter = New StreamWriter(ArchivoXMLRecibido)
                            Serializer.Serialize(sw, autRes)
                            sw.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    IndiceItem = 0

                    ' Error 100 here as well, and its message is overwritten further down.
                    If autRes Is Nothing Then
                        F1CAEASolicitar = False
                        iUltimoNumeroError = 100
                        strUltimoMensajeError = "Sin respuesta"
                    Else

                        ' Errors, events and observations are copied exactly as in the test
                        ' branch, into the same shared arrays and counters.
                        If autRes.Errors Is Nothing Then
                            if1ErrorItemCantidad = 0
                            ReDim af1Error(f1ErrorItemCantidad - 1)
                            For i As Integer = 0 To f1ErrorItemCantidad - 1
                                af1Error(i).code = autRes.Errors(i).Code
                                af1Error(i).msg = autRes.Errors(i).Msg
                            Next
                        Else
                            if1ErrorItemCantidad = autRes.Errors.Length
                            ReDim af1Error(f1ErrorItemCantidad - 1)
                            For i As Integer = 0 To f1ErrorItemCantidad - 1
                                af1Error(i).code = autRes.Errors(i).Code
                                af1Error(i).msg = autRes.Errors(i).Msg
                            Next
                        End If

                        If autRes.Events Is Nothing Then
                            if1EventItemCantidad = 0
                            ReDim af1Event(f1EventItemCantidad - 1)
                            For i As Integer = 0 To f1EventItemCantidad - 1
                                af1Event(i).code = autRes.Events(i).Code
                                af1Event(i).msg = autRes.Events(i).Msg
                            Next
                        Else
                            if1EventItemCantidad = autRes.Events.Length
                            ReDim af1Event(f1EventItemCantidad - 1)
                            For i As Integer = 0 To f1EventItemCantidad - 1
                                af1Event(i).code = autRes.Events(i).Code
                                af1Event(i).msg = autRes.Events(i).Msg
                            Next
                        End If

                        ' A missing ResultGet is error 101 in this mode too.
                        If autRes.ResultGet Is Nothing Then
                            iUltimoNumeroError = 101
                            strUltimoMensajeError = "Sin detalle en la respuesta"
                            F1CAEASolicitar = False
                        Else
                            strF1RespuestaCAEA = autRes.ResultGet.CAEA
                            iF1RespuestaCAEAPeriodo = autRes.ResultGet.Periodo
                            iF1RespuestaCAEAOrden = autRes.ResultGet.Orden
                            strF1RespuestaCAEAFchVigDesde = autRes.ResultGet.FchVigDesde
                            strF1RespuestaCAEAFchVigHasta = autRes.ResultGet.FchVigHasta
                            strF1RespuestaCAEAFchTopeInf = autRes.ResultGet.FchTopeInf
                            strF1RespuestaCAEAFchProceso = autRes.ResultGet.FchProceso

                            ' The result goes False on a missing CAEA even though the other answer
                            ' fields were just copied.
                            If autRes.ResultGet.CAEA Is Nothing Then
                                F1CAEASolicitar = False
                            End If

                            If autRes.ResultGet.Observaciones Is Nothing Then
                                ifxObervacionItemCantidad = 0
                                ReDim afxObervacion(0)
                            Else
                                ifxObervacionItemCantidad = autRes.ResultGet.Observaciones.Length
                                ReDim afxObervacion(fxObervacionItemCantidad - 1)
                                For i As Integer = 0 To fxObervacionItemCantidad - 1
                                    afxObervacion(i).codigo = autRes.ResultGet.Observaciones(i).Code
                                    afxObervacion(i).descripcion = autRes.ResultGet.Observaciones(i).Msg
                                Next
                            End If

                        End If

                        ' Same hand-over: the already assigned CAEA is fetched for the same period
                        ' and order, and that lookup's result is returned directly.
                        If f1ErrorCode1 = 15008 Then
                            ' la CAEA ya fue otorgada
                            Return F1CAEAConsultar(iPeriodo, iOrden)
                        End If
                    End If
                    ' Replaces whatever message the reply branches set, as in the test branch.
                    strUltimoMensajeError = f1ErrorMsg1
                End If
            Else
                ' Invalid ticket in non-test mode, error 15.
                F1CAEASolicitar = False
                iUltimoNumeroError = 15
                strUltimoMensajeError = "Ticket inválido"
            End If

        End If

    End Function

    ''' <summary>
    ''' String front end for F1CAEAConsultar, with the same CInt conversion and the same exceptions
    ''' as f1CAEASolicitarS.
    ''' </summary>
    Public Function f1CAEAConsultarS(ByVal strPeriodo As String, ByVal strOrden As String) As Boolean
        Dim periodo As Integer = CInt(strPeriodo)
        Dim orden As Integer = CInt(strOrden)

        f1CAEAConsultarS = F1CAEAConsultar(periodo, orden)
    End Function

    ''' <summary>
    ''' Looks up a CAEA already assigned for the period and order. It follows F1CAEASolicitar step
    ''' for step and uses the same error numbers 15, 20, 100 and 101. Its answer lands in the same
    ''' shared fields and arrays, but there is no 15008 hand-over.
    ''' </summary>
    Public Function F1CAEAConsultar(ByVal iPeriodo As Integer, ByVal iOrden As Integer) As Boolean

        if1ErrorItemCantidad = 0
        if1EventItemCantidad = 0


        ' This reset also clears whatever F1CAEASolicitar copied in before handing over on 15008,
        ' so only this lookup's answer remains.
        F1CAEAConsultar = True
        iUltimoNumeroError = 0
        strUltimoMensajeError = ""
        strF1RespuestaCAEA = ""
        iF1RespuestaCAEAPeriodo = 0
        iF1RespuestaCAEAOrden = 0
        strF1RespuestaCAEAFchVigDesde = ""
        strF1RespuestaCAEAFchVigHasta = ""
        strF1RespuestaCAEAFchTopeInf = ""
        strF1RespuestaCAEAFchProceso = ""


        ' As in the request, the branches differ only in the service URL.
        If Modo = modoFiscal.Test Then

            If f1TicketValido Then

                Dim FEAuth As New f1AFIPTest.FEAuthRequest
                Try
                    FEAuth.Cuit = cuit
                    FEAuth.Token = f1token
                    FEAuth.Sign = f1sign
                Catch ex As Exception
                    iUltimoNumeroError = 20
                    strUltimoMensajeError = ex.Message
                    F1CAEAConsultar = False
                End Try

                ' The service is contacted only if the auth request was filled without an
                ' exception.
                If F1CAEAConsultar Then

                    Dim wsAfip As New f1AFIPTest.Service
                    If ProxyUserName = "" Then

                    Else
                        wsAfip.Proxy = proxydatos()
                    End If

                    ' Unlike the request, the order is passed as the Integer parameter without an
                    ' Int16 copy.
                    Dim autRes As f1AFIPTest.FECAEAGetResponse = wsAfip.FECAEAConsultar(FEAuth, iPeriodo, iOrden)


                    ' The raw lookup reply goes to the same ArchivoXMLRecibido path, so after a
                    ' 15008 hand-over this lookup's reply replaces the request's reply.
                    If ArchivoXMLRecibido <> "" Then
                        Try
                            Dim Serializer As New System.Xml.Serialization.XmlSerializer(GetType(f1AFIPTest.FECAEAGetResponse))
                            Dim sw As StreamWriter = New StreamWriter(ArchivoXMLRecibido)
                            Serializer.Serialize(sw, autRes)
                            sw.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    IndiceItem = 0

                    ' No reply object gives error 100, later overwritten by f1ErrorMsg1.
                    If autRes Is Nothing Then
                        F1CAEAConsultar = False
                        iUltimoNumeroError = 100
                        strUltimoMensajeError = "Sin respuesta"
                    Else

                        If autRes.Errors Is Nothing Then
                            if1ErrorItemCantidad = 0
                            ReDim af1Error(f1ErrorItemCantidad - 1)
                            For i As Integer = 0 To f1ErrorItemCantidad - 1
                                af1Error(i).code = autRes.Errors(i).Code
                                af1Error(i).msg = autRes.Errors(i).Msg
                            Next
                        Else
                            if1ErrorItemCantidad = autRes.Errors.Length
                            ReDim af1Error(f1ErrorItemCantidad - 1)
                            For i As Integer = 0 To f1ErrorItemCantidad - 1
                                af1Error(i).code = autRes.Errors(i).Code
                                af1Error(i).msg = autRes.Errors(i).Msg
                            Next
                        End If

                        If autRes.Events Is Nothing Then
                            if1EventItemCantidad = 0
                            ReDim af1Event(f1EventItemCantidad - 1)
                            For i As Integer = 0 To f1EventItemCantidad - 1
                                af1Event(i).code = autRes.Events(i).Code
                                af1Event(i).msg = autRes.Events(i).Msg
                            Next
                        Else
                            if1EventItemCantidad = autRes.Events.Length
                            ReDim af1Event(f1EventItemCantidad - 1)
                            For i As Integer = 0 To f1EventItemCantidad - 1
                                af1Event(i).code = autRes.Events(i).Code
                                af1Event(i).msg = autRes.Events(i).Msg
                            Next
                        End If

                        ' A missing ResultGet is error 101, and the answer fields remain cleared.
                        If autRes.ResultGet Is Nothing Then
                            iUltimoNumeroError = 101
                            strUltimoMensajeError = "Sin detalle en la respuesta"
                            F1CAEAConsultar = False
                        Else
                            strF1RespuestaCAEA = autRes.ResultGet.CAEA
                            iF1RespuestaCAEAPeriodo = autRes.ResultGet.Periodo
                            iF1RespuestaCAEAOrden = autRes.ResultGet.Orden
                            strF1RespuestaCAEAFchVigDesde = autRes.ResultGet.FchVigDesde
                            strF1RespuestaCAEAFchVigHasta = autRes.ResultGet.FchVigHasta
                            strF1RespuestaCAEAFchTopeInf = autRes.ResultGet.FchTopeInf
                            strF1RespuestaCAEAFchProceso = autRes.ResultGet.FchProceso

                            ' As in the request, a missing CAEA turns the result False after the
                            ' other fields are copied.
                            If autRes.ResultGet.CAEA Is Nothing Then
                                F1CAEAConsultar = False
                            End If

                            ' Here too an empty observation list leaves a one-element array with a
                            ' count of 0.
                            If autRes.ResultGet.Observaciones Is Nothing Then
                                ifxObervacionItemCantidad = 0
                                ReDim afxObervacion(0)
                            Else
                                ifxObervacionItemCantidad = autRes.ResultGet.Observaciones.Length
                                ReDim afxObervacion(fxObervacionItemCantidad - 1)
                                For i As Integer = 0 To fxObervacionItemCantidad - 1
                                    afxObervacion(i).codigo = autRes.ResultGet.Observaciones(i).Code
                                    afxObervacion(i).descripcion = autRes.ResultGet.Observaciones(i).Msg
                                Next
                            End If
                        End If

                    End If
                    ' Runs after every reply branch, replacing any message set above with
                    ' f1ErrorMsg1.
                    strUltimoMensajeError = f1ErrorMsg1
                End If
            Else
                ' Invalid ticket: error 15, and no request is sent.
                F1CAEAConsultar = False
                iUltimoNumeroError = 15
                strUltimoMensajeError = "Ticket inválido"
            End If

        Else

            If f1TicketValido Then

                Dim FEAuth As New f1AFIPTest.FEAuthRequest
                Try
                    FEAuth.Cuit = cuit
                    FEAuth.Token = f1token
                    FEAuth.Sign = f1sign
                Catch ex As Exception
                    iUltimoNumeroError = 20
                    strUltimoMensajeError = ex.Message
                    F1CAEAConsultar = False
                End Try

                ' Non-test lookup, gated by the same auth check.
                If F1CAEAConsultar Then

                    Dim wsAfip As New f1AFIPTest.Service
                    If ProxyUserName = "" Then

                    Else
                        wsAfip.Proxy = proxydatos()
                    End If

                    ' The only difference from the test branch of the lookup is this configured
                    ' URL.
                    wsAfip.Url = f1DireccionServicioURL

                    ' This lookup call is also outside any Try, so its faults propagate to the
                    ' caller or through F1CAEASolicitar's hand-over.
                    Dim autRes As f1AFIPTest.FECAEAGetResponse = wsAfip.FECAEAConsultar(FEAuth, iPeriodo, iOrden)


                    If ArchivoXMLRecibido <> "" Then
                        Try
                            Dim Serializer As New System.Xml.Serialization.XmlSerializer(GetType(f1AFIPTest.FECAEAGetResponse))
                            Dim sw As StreamWriter = New StreamWriter(ArchivoXMLRecibido)
                            Serializer.Serialize(sw, autRes)
                            sw.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    IndiceItem = 0

                    ' Error 100 when no reply object came back.
                    If autRes Is Nothing Then
                        F1CAEAConsultar = False
                        iUltimoNumeroError = 100
                        strUltimoMensajeError = "Sin respuesta"
                    Else

                        If autRes.Errors Is Nothing Then
                            if1ErrorItemCantidad = 0
                            ReDim af1Error(f1ErrorItemCantidad - 1)
                            For i As Integer = 0 To f1ErrorItemCantidad - 1
                                af1Error(i).code = autRes.Errors(i).Code
                                af1Error(i).msg = autRes.Errors(i).Msg
                            Next
                        Else
                            if1ErrorItemCantidad = autRes.Errors.Length
                            ReDim af1Error(f1ErrorItemCantidad - 1)
                            For i As Integer = 0 To f1ErrorItemCantidad - 1
                                af1Error(i).code = autRes.Errors(i).Code
                                af1Error(i).msg = autRes.Errors(i).Msg
                            Next
                        End If

                        If autRes.Events Is Nothing Then
                            if1EventItemCantidad = 0
                            ReDim af1Event(f1EventItemCantidad - 1)
                            For i As Integer = 0 To f1EventItemCantidad - 1
                                af1Event(i).code = autRes.Events(i).Code
                                af1Event(i).msg = autRes.Events(i).Msg
                            Next
                        Else
                            if1EventItemCantidad = autRes.Events.Length
                            ReDim af1Event(f1EventItemCantidad - 1)
                            For i As Integer = 0 To f1EventItemCantidad - 1
                                af1Event(i).code = autRes.Events(i).Code
                                af1Event(i).msg = autRes.Events(i).Msg
                            Next
                        End If

                        ' Error 101 when the reply carries no ResultGet.
                        If autRes.ResultGet Is Nothing Then
                            iUltimoNumeroError = 101
                            strUltimoMensajeError = "Sin detalle en la respuesta"
                            F1CAEAConsultar = False
                        Else
                            strF1RespuestaCAEA = autRes.ResultGet.CAEA
                            iF1RespuestaCAEAPeriodo = autRes.ResultGet.Periodo
                            iF1RespuestaCAEAOrden = autRes.ResultGet.Orden
                            strF1RespuestaCAEAFchVigDesde = autRes.ResultGet.FchVigDesde
                            strF1RespuestaCAEAFchVigHasta = autRes.ResultGet.FchVigHasta
                            strF1RespuestaCAEAFchTopeInf = autRes.ResultGet.FchTopeInf
                            strF1RespuestaCAEAFchProceso = autRes.ResultGet.FchProceso

                            ' A missing CAEA gives False with no error number of its own.
                            If autRes.ResultGet.CAEA Is Nothing Then
                                F1CAEAConsultar = False
                            End If

                            If autRes.ResultGet.Observaciones Is Nothing Then
                                ifxObervacionItemCantidad = 0
                                ReDim afxObervacion(0)
                            Else
                                ifxObervacionItemCantidad = autRes.ResultGet.Observaciones.Length
                                ReDim afxObervacion(fxObervacionItemCantidad - 1)
                                For i As Integer = 0 To fxObervacionItemCantidad - 1
                                    afxObervacion(i).codigo = autRes.ResultGet.Observaciones(i).Code
                                    afxObervacion(i).descripcion = autRes.ResultGet.Observaciones(i).Msg
                                Next
                            End If
                        End If

                    End If
                    ' Last step of the non-test lookup. It overwrites the message with
                    ' f1ErrorMsg1, as in the other branches.
                    strUltimoMensajeError = f1ErrorMsg1
                End If
            Else
                ' Invalid ticket in non-test mode: error 15 and a False result.
                F1CAEAConsultar = False
                iUltimoNumeroError = 15
                strUltimoMensajeError = "Ticket inválido"
            End If

        End If

    End Function

End Class
