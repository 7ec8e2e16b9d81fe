' Fetches three reference tables (IVA types, document types and concept types) from the
' electronic-invoice web service, builds a printable barcode string with a check digit, and
' resizes the per-batch detail arrays. The three fetch methods share one pattern. They check
' f1TicketValido, build an FEAuthRequest from cuit, f1token and f1sign, and optionally attach a
' proxy. They then call the service and copy the reply's Errors and Events into the shared
' af1Error and af1Event arrays, set the last-error fields, and copy ResultGet into their own table
' array and count. Each call overwrites the shared error, event and last-error state, so a caller
' must read it before the next call, and a valid ticket with token and sign must already exist.
Option Explicit On
Option Infer Off
Imports System.Web.Services.Protocols
Imports System.ServiceModel
Imports System.Net.Security
Imports System.Web
Imports System.Security.Cryptography

Partial Public Class Factura


#Region "Variables privadas Propiedades:"


#End Region


#Region "Parametros del WS:"
    ''' <summary>
    ''' Loads the IVA-type list into af1TiposIva and its count into if1TiposIvaItemCantidad. It
    ''' returns False only when the ticket is invalid, the auth request can't be built, or the call
    ''' or copy throws. A reply that carries service errors still returns True, so callers must also
    ''' check f1ErrorItemCantidad or iUltimoNumeroError.
    ''' </summary>
    Public Function f1ParamGetTiposIva() As Boolean
        Dim blnRetorno As Boolean = True 'No hay Error
        IndiceItem = 0
        Dim iTotal As Integer = 0
        Dim n As Integer = 0

        ' The counts are cleared before the ticket check, so an early False leaves callers seeing
        ' zero items. The arrays themselves keep whatever an earlier call put in them.
        if1TiposIvaItemCantidad = 0
        if1ErrorItemCantidad = 0
        if1EventItemCantidad = 0

        ' Without a valid ticket nothing is sent and the method falls through to return False.
        ' iUltimoNumeroError and strUltimoMensajeError are left unchanged on that path.
        If Me.f1TicketValido Then
            ' Both branches run the same steps with the same f1AFIPTest types. Only the Else
            ' branch assigns serv.Url; the Test branch keeps the URL the service class was created
            ' with.
            If Modo = modoFiscal.Test Then
                Dim objFeAuthRequest As New f1AFIPTest.FEAuthRequest
                Try
                    ' CLng throws when cuit is not a whole number that fits in a Long, for example
                    ' text holding dashes or letters. The Catch records that as error 55 and the
                    ' service is never called.
                    objFeAuthRequest.Cuit = CLng(Me.cuit)
                    objFeAuthRequest.Token = Me.f1token
                    objFeAuthRequest.Sign = Me.f1sign
                Catch ex As Exception

                    iUltimoNumeroError = 55
                    strUltimoMensajeError = ex.Message
                    blnRetorno = False

                End Try

                ' blnRetorno is still True here only if the auth request was built, so a 55
                ' failure is never overwritten by a call attempt.
                If blnRetorno Then
                    Try
                        Dim serv As New f1AFIPTest.Service
                        ' A proxy from proxydatos is attached only when ProxyUserName is
                        ' non-empty; otherwise no proxy is assigned here.
                        If ProxyUserName = "" Then
                        Else
                            serv.Proxy = proxydatos()
                        End If

                        Dim wsFEParamGetTiposIva As f1AFIPTest.IvaTipoResponse
                        ' Any exception from this call, such as a network failure, timeout or SOAP
                        ' fault, jumps to the Catch below and becomes error 516, and every later
                        ' copy step is skipped.
                        wsFEParamGetTiposIva = serv.FEParamGetTiposIva(objFeAuthRequest)
                        'Errores---------------------------------------------------------------
                        If wsFEParamGetTiposIva.Errors Is Nothing Then
                            ' When Errors is Nothing the count is 0, so ReDim af1Error(-1)
                            ' produces a zero-length array. The loop body never runs, so Errors(n)
                            ' is never read on a Nothing array.
                            Me.if1ErrorItemCantidad = 0
                            iTotal = Me.f1ErrorItemCantidad
                            ReDim af1Error(iTotal - 1)
                            n = 0
                            Do While n <= Me.f1ErrorItemCantidad - 1
                                af1Error(n).code = wsFEParamGetTiposIva.Errors(n).Code
                                af1Error(n).msg = wsFEParamGetTiposIva.Errors(n).Msg
                                n = n + 1
                            Loop
                        Else
                            ' With, say, 2 errors, the count is 2, ReDim af1Error(1) gives indices
                            ' 0 and 1, and the loop copies code and msg for n = 0 and n = 1.
                            Me.if1ErrorItemCantidad = wsFEParamGetTiposIva.Errors.Length
                            iTotal = Me.f1ErrorItemCantidad
                            ReDim af1Error(iTotal - 1)
                            n = 0
                            Do While n <= Me.f1ErrorItemCantidad - 1
                                af1Error(n).code = wsFEParamGetTiposIva.Errors(n).Code
                                af1Error(n).msg = wsFEParamGetTiposIva.Errors(n).Msg
                                n = n + 1
                            Loop
                        End If
                        'Events---------------------------------------------------------------
                        If wsFEParamGetTiposIva.Events Is Nothing Then
                            ' Events follow the same rule as Errors: Nothing yields an empty
                            ' af1Event array and a count of 0, and the loop is skipped.
                            Me.if1EventItemCantidad = 0
                            iTotal = Me.f1EventItemCantidad
                            ReDim af1Event(iTotal - 1)
                            n = 0
                            Do While n <= Me.f1EventItemCantidad - 1
                                af1Event(n).code = wsFEParamGetTiposIva.Events(n).Code
                                af1Event(n).msg = wsFEParamGetTiposIva.Events(n).Msg
                                n = n + 1
                            Loop
                        Else
                            ' The event count is stored before copying. If a copy throws part way,
                            ' the count still shows the full length while the later entries stay
                            ' default.
                            Me.if1EventItemCantidad = wsFEParamGetTiposIva.Events.Length
                            iTotal = Me.f1EventItemCantidad
                            ReDim af1Event(iTotal - 1)
                            n = 0
                            Do While n <= Me.f1EventItemCantidad - 1
                                af1Event(n).code = wsFEParamGetTiposIva.Events(n).Code
                                af1Event(n).msg = wsFEParamGetTiposIva.Events(n).Msg
                                n = n + 1
                            Loop
                        End If

                        'Reultado------------------------------------------------------------
                        strUltimoMensajeError = Me.f1ErrorMsg1
                        ' Together with the message taken just above, this reads the code only
                        ' after af1Error and af1Event have been rebuilt for this reply. It
                        ' replaces any code left by an earlier call, including 55 or 516.
                        iUltimoNumeroError = Me.f1ErrorCode1
                        ' A reply with errors only has no ResultGet and gives a count of zero.
                        If wsFEParamGetTiposIva.ResultGet Is Nothing Then
                            if1TiposIvaItemCantidad = 0
                        Else
                            if1TiposIvaItemCantidad = wsFEParamGetTiposIva.ResultGet.Length
                        End If
                        ' A count of 0 gives ReDim af1TiposIva(-1), an empty array, so callers can
                        ' iterate it without a Nothing check.
                        iTotal = Me.f1TiposIvaItemCantidad
                        ReDim af1TiposIva(iTotal - 1)
                        n = 0
                        Do While n <= Me.f1TiposIvaItemCantidad - 1
                            ' CInt converts the returned Id. A value outside the Integer range
                            ' throws, which ends in the 516 path with af1TiposIva only partly
                            ' filled.
                            af1TiposIva(n).id = CInt(wsFEParamGetTiposIva.ResultGet(n).Id)
                            af1TiposIva(n).desc = wsFEParamGetTiposIva.ResultGet(n).Desc
                            af1TiposIva(n).fchDesde = wsFEParamGetTiposIva.ResultGet(n).FchDesde
                            af1TiposIva(n).fchHasta = wsFEParamGetTiposIva.ResultGet(n).FchHasta
                            n = n + 1
                        Loop
                    Catch exception As Exception
                        ' Only the message and code 516 are set here. Counts and arrays already
                        ' rebuilt before the exception keep the values they had reached.
                        strUltimoMensajeError = exception.Message
                        iUltimoNumeroError = 516
                        blnRetorno = False
                    End Try
                End If

            Else
                ' This non-Test branch repeats the Test steps exactly; the only difference is the
                ' endpoint override below.
                Dim objFeAuthRequest As New f1AFIPTest.FEAuthRequest
                Try
                    objFeAuthRequest.Cuit = CLng(cuit)
                    objFeAuthRequest.Token = Me.f1token
                    objFeAuthRequest.Sign = Me.f1sign
                Catch ex As Exception

                    iUltimoNumeroError = 55
                    strUltimoMensajeError = ex.Message
                    blnRetorno = False

                End Try

                If blnRetorno Then
                    Try
                        Dim serv As New f1AFIPTest.Service
                        If ProxyUserName = "" Then
                        Else
                            serv.Proxy = proxydatos()
                        End If

                        ' The endpoint comes from f1DireccionServicioURL, so whatever that member
                        ' returns decides which server receives the request.
                        serv.Url = f1DireccionServicioURL

                        Dim wsFEParamGetTiposIva As f1AFIPTest.IvaTipoResponse
                        wsFEParamGetTiposIva = serv.FEParamGetTiposIva(objFeAuthRequest)
                        'Errores---------------------------------------------------------------
                        If wsFEParamGetTiposIva.Errors Is Nothing Then
                            Me.if1ErrorItemCantidad = 0
                            iTotal = Me.f1ErrorItemCantidad
                            ReDim af1Error(iTotal - 1)
                            n = 0
                            Do While n <= Me.f1ErrorItemCantidad - 1
                                af1Error(n).code = wsFEParamGetTiposIva.Errors(n).Code
                                af1Error(n).msg = wsFEParamGetTiposIva.Errors(n).Msg
                                n = n + 1
                            Loop
                        Else
                            ' Same copy as the Test branch: the count is taken from Errors.Length
                            ' and the array is sized one below it, so the highest index equals the
                            ' count minus 1.
                            Me.if1ErrorItemCantidad = wsFEParamGetTiposIva.Errors.Length
                            iTotal = Me.f1ErrorItemCantidad
                            ReDim af1Error(iTotal - 1)
                            n = 0
                            Do While n <= Me.f1ErrorItemCantidad - 1
                                af1Error(n).code = wsFEParamGetTiposIva.Errors(n).Code
                                af1Error(n).msg = wsFEParamGetTiposIva.Errors(n).Msg
                                n = n + 1
                            Loop
                        End If
                        'Events---------------------------------------------------------------
                        If wsFEParamGetTiposIva.Events Is Nothing Then
                            Me.if1EventItemCantidad = 0
                            iTotal = Me.f1EventItemCantidad
                            ReDim af1Event(iTotal - 1)
                            n = 0
                            Do While n <= Me.f1EventItemCantidad - 1
                                af1Event(n).code = wsFEParamGetTiposIva.Events(n).Code
                                af1Event(n).msg = wsFEParamGetTiposIva.Events(n).Msg
                                n = n + 1
                            Loop
                        Else
                            ' Events are copied the same way as in the Test branch. Service
                            ' notices therefore land in af1Event even when ResultGet holds data.
                            Me.if1EventItemCantidad = wsFEParamGetTiposIva.Events.Length
                            iTotal = Me.f1EventItemCantidad
                            ReDim af1Event(iTotal - 1)
                            n = 0
                            Do While n <= Me.f1EventItemCantidad - 1
                                af1Event(n).code = wsFEParamGetTiposIva.Events(n).Code
                                af1Event(n).msg = wsFEParamGetTiposIva.Events(n).Msg
                                n = n + 1
                            Loop
                        End If
                        'Reultado------------------------------------------------------------
                        strUltimoMensajeError = Me.f1ErrorMsg1
                        ' As in the Test branch, the last-error fields are refreshed from the
                        ' rebuilt arrays before the result list is copied.
                        iUltimoNumeroError = Me.f1ErrorCode1
                        If wsFEParamGetTiposIva.ResultGet Is Nothing Then
                            if1TiposIvaItemCantidad = 0
                        Else
                            if1TiposIvaItemCantidad = wsFEParamGetTiposIva.ResultGet.Length
                        End If
                        ' The sizing and copy here mirror the Test branch. An empty or missing
                        ' ResultGet leaves af1TiposIva empty and the count at 0.
                        iTotal = Me.f1TiposIvaItemCantidad
                        ReDim af1TiposIva(iTotal - 1)
                        n = 0
                        Do While n <= Me.f1TiposIvaItemCantidad - 1
                            af1TiposIva(n).id = CInt(wsFEParamGetTiposIva.ResultGet(n).Id)
                            af1TiposIva(n).desc = wsFEParamGetTiposIva.ResultGet(n).Desc
                            af1TiposIva(n).fchDesde = wsFEParamGetTiposIva.ResultGet(n).FchDesde
                            af1TiposIva(n).fchHasta = wsFEParamGetTiposIva.ResultGet(n).FchHasta
                            n = n + 1
                        Loop
                    Catch exception As Exception
                        ' A failure in either the call or the copy loop ends here with code 516
                        ' and a False return.
                        strUltimoMensajeError = exception.Message
                        iUltimoNumeroError = 516
                        blnRetorno = False
                    End Try
                End If
            End If
        Else
            ' Reached only when f1TicketValido is False; no request object or service instance is
            ' created.
            blnRetorno = False
        End If
        ' True means the exchange completed, not that the service reported no errors.
        Return blnRetorno
    End Function

    ''' <summary>
    ''' Loads the document-type list into af1TiposDoc and if1TiposDocItemCantidad using the same
    ''' steps, shared state and return rules as f1ParamGetTiposIva.
    ''' </summary>
    Public Function f1ParamGetTiposDoc() As Boolean

        Dim blnRetorno As Boolean = True 'No hay Error
        IndiceItem = 0
        Dim iTotal As Integer = 0
        Dim n As Integer = 0

        ' Only the document-type count is cleared here. The IVA and concept counts from other
        ' calls are left untouched, so each table can be loaded independently.
        if1TiposDocItemCantidad = 0

        if1ErrorItemCantidad = 0
        if1EventItemCantidad = 0

        ' With no valid ticket, False is returned with the counts already cleared above.
        If Me.f1TicketValido Then
            If Modo = modoFiscal.Test Then

                Dim objFeAuthRequest As New f1AFIPTest.FEAuthRequest
                Try
                    objFeAuthRequest.Cuit = CLng(Me.cuit)
                    objFeAuthRequest.Token = Me.f1token
                    ' Token and sign come from the current ticket. Their assignment sits inside
                    ' the Try with the CUIT conversion, so any exception here is recorded as code
                    ' 55.
                    objFeAuthRequest.Sign = Me.f1sign
                Catch ex As Exception

                    iUltimoNumeroError = 55
                    strUltimoMensajeError = ex.Message
                    blnRetorno = False

                End Try

                If blnRetorno Then
                    Try
                        Dim serv As New f1AFIPTest.Service
                        If ProxyUserName = "" Then
                        Else
                            serv.Proxy = proxydatos()
                        End If

                        Dim wsFEParamGetTiposDoc As f1AFIPTest.DocTipoResponse
                        ' This uses the document-type operation and response type. Everything
                        ' after it copies into the same af1Error and af1Event arrays as the other
                        ' fetch methods, replacing their contents.
                        wsFEParamGetTiposDoc = serv.FEParamGetTiposDoc(objFeAuthRequest)

                        'Errores---------------------------------------------------------------
                        If wsFEParamGetTiposDoc.Errors Is Nothing Then
                            ' A Nothing Errors list makes af1Error empty with a count of 0.
                            Me.if1ErrorItemCantidad = 0
                            iTotal = Me.f1ErrorItemCantidad
                            ReDim af1Error(iTotal - 1)
                            n = 0
                            Do While n <= Me.f1ErrorItemCantidad - 1
                                af1Error(n).code = wsFEParamGetTiposDoc.Errors(n).Code
                                af1Error(n).msg = wsFEParamGetTiposDoc.Errors(n).Msg
                                n = n + 1
                            Loop
                        Else
                            Me.if1ErrorItemCantidad = wsFEParamGetTiposDoc.Errors.Length
                            iTotal = Me.f1ErrorItemCantidad
                            ReDim af1Error(iTotal - 1)
                            n = 0
                            Do While n <= Me.f1ErrorItemCantidad - 1
                                af1Error(n).code = wsFEParamGetTiposDoc.Errors(n).Code
                                af1Error(n).msg = wsFEParamGetTiposDoc.Errors(n).Msg
                                n = n + 1
                            Loop
                        End If
                        'Events---------------------------------------------------------------
                        If wsFEParamGetTiposDoc.Events Is Nothing Then
                            Me.if1EventItemCantidad = 0
                            iTotal = Me.f1EventItemCantidad
                            ReDim af1Event(iTotal - 1)
                            n = 0
                            Do While n <= Me.f1EventItemCantidad - 1
                                af1Event(n).code = wsFEParamGetTiposDoc.Events(n).Code
                                af1Event(n).msg = wsFEParamGetTiposDoc.Events(n).Msg
                                n = n + 1
                            Loop
                        Else
                            Me.if1EventItemCantidad = wsFEParamGetTiposDoc.Events.Length
                            iTotal = Me.f1EventItemCantidad
                            ReDim af1Event(iTotal - 1)
                            n = 0
                            Do While n <= Me.f1EventItemCantidad - 1
                                af1Event(n).code = wsFEParamGetTiposDoc.Events(n).Code
                                af1Event(n).msg = wsFEParamGetTiposDoc.Events(n).Msg
                                n = n + 1
                            Loop
                        End If
                        'Reultado------------------------------------------------------------
                        strUltimoMensajeError = Me.f1ErrorMsg1
                        ' The code is read after the arrays are rebuilt, matching the order used
                        ' in the IVA method.
                        iUltimoNumeroError = Me.f1ErrorCode1
                        If wsFEParamGetTiposDoc.ResultGet Is Nothing Then
                            if1TiposDocItemCantidad = 0
                        Else
                            if1TiposDocItemCantidad = wsFEParamGetTiposDoc.ResultGet.Length
                        End If
                        iTotal = Me.f1TiposDocItemCantidad
                        ReDim af1TiposDoc(iTotal - 1)
                        n = 0
                        Do While n <= Me.f1TiposDocItemCantidad - 1
                            ' Unlike the IVA method, Id is assigned without CInt. Any conversion
                            ' depends on the declared types of af1TiposDoc's id and the response's
                            ' Id.
                            af1TiposDoc(n).id = wsFEParamGetTiposDoc.ResultGet(n).Id
                            af1TiposDoc(n).desc = wsFEParamGetTiposDoc.ResultGet(n).Desc
                            af1TiposDoc(n).fchDesde = wsFEParamGetTiposDoc.ResultGet(n).FchDesde
                            af1TiposDoc(n).fchHasta = wsFEParamGetTiposDoc.ResultGet(n).FchHasta
                            n = n + 1
                        Loop

                    Catch exception As Exception
                        strUltimoMensajeError = exception.Message
                        ' Code 516 covers both the service call and the copy loops in this method.
                        iUltimoNumeroError = 516
                        blnRetorno = False
                    End Try
                End If

            Else

                'REALIZAR LA AUTENTIFICACION
                Dim objFeAuthRequest As New f1AFIPTest.FEAuthRequest
                Try
                    ' Same CUIT conversion and 55 failure rule as the Test branch.
                    objFeAuthRequest.Cuit = CLng(cuit)
                    objFeAuthRequest.Token = Me.f1token
                    objFeAuthRequest.Sign = Me.f1sign
                Catch ex As Exception

                    iUltimoNumeroError = 55
                    strUltimoMensajeError = ex.Message
                    blnRetorno = False

                End Try

                If blnRetorno Then
                    Try
                        Dim serv As New f1AFIPTest.Service
                        If ProxyUserName = "" Then
                        Else
                            serv.Proxy = proxydatos()
                        End If

                        ' The endpoint override applies only to this non-Test branch.
                        serv.Url = f1DireccionServicioURL

                        Dim wsFEParamGetTiposDoc As f1AFIPTest.DocTipoResponse

                        ' The request here is identical to the Test branch apart from the
                        ' endpoint; the reply handling below is the same as well.
                        wsFEParamGetTiposDoc = serv.FEParamGetTiposDoc(objFeAuthRequest)

                        'Errores---------------------------------------------------------------
                        If wsFEParamGetTiposDoc.Errors Is Nothing Then
                            Me.if1ErrorItemCantidad = 0
                            iTotal = Me.f1ErrorItemCantidad
                            ReDim af1Error(iTotal - 1)
                            n = 0
                            Do While n <= Me.f1ErrorItemCantidad - 1
                                af1Error(n).code = wsFEParamGetTiposDoc.Errors(n).Code
                                af1Error(n).msg = wsFEParamGetTiposDoc.Errors(n).Msg
                                n = n + 1
                            Loop
                        Else
                            ' The error count is taken from Errors.Length before copying.
                            Me.if1ErrorItemCantidad = wsFEParamGetTiposDoc.Errors.Length
                            iTotal = Me.f1ErrorItemCantidad
                            ReDim af1Error(iTotal - 1)
                            n = 0
                            Do While n <= Me.f1ErrorItemCantidad - 1
                                af1Error(n).code = wsFEParamGetTiposDoc.Errors(n).Code
                                af1Error(n).msg = wsFEParamGetTiposDoc.Errors(n).Msg
                                n = n + 1
                            Loop
                        End If
                        'Events---------------------------------------------------------------
                        If wsFEParamGetTiposDoc.Events Is Nothing Then
                            Me.if1EventItemCantidad = 0
                            iTotal = Me.f1EventItemCantidad
                            ReDim af1Event(iTotal - 1)
                            n = 0
                            Do While n <= Me.f1EventItemCantidad - 1
                                af1Event(n).code = wsFEParamGetTiposDoc.Events(n).Code
                                af1Event(n).msg = wsFEParamGetTiposDoc.Events(n).Msg
                                n = n + 1
                            Loop
                        Else
                            ' The event count is taken from Events.Length, with an array sized to
                            ' match.
                            Me.if1EventItemCantidad = wsFEParamGetTiposDoc.Events.Length
                            iTotal = Me.f1EventItemCantidad
                            ReDim af1Event(iTotal - 1)
                            n = 0
                            Do While n <= Me.f1EventItemCantidad - 1
                                af1Event(n).code = wsFEParamGetTiposDoc.Events(n).Code
                                af1Event(n).msg = wsFEParamGetTiposDoc.Events(n).Msg
                                n = n + 1
                            Loop
                        End If

                        'Reultado------------------------------------------------------------
                        strUltimoMensajeError = Me.f1ErrorMsg1
                        iUltimoNumeroError = Me.f1ErrorCode1
                        If wsFEParamGetTiposDoc.ResultGet Is Nothing Then
                            ' A missing ResultGet gives zero document types rather than an
                            ' exception.
                            if1TiposDocItemCantidad = 0
                        Else
                            if1TiposDocItemCantidad = wsFEParamGetTiposDoc.ResultGet.Length
                        End If
                        iTotal = Me.f1TiposDocItemCantidad
                        ReDim af1TiposDoc(iTotal - 1)
                        n = 0
                        Do While n <= Me.f1TiposDocItemCantidad - 1
                            ' Id is copied directly, as in the Test branch.
                            af1TiposDoc(n).id = wsFEParamGetTiposDoc.ResultGet(n).Id
                            af1TiposDoc(n).desc = wsFEParamGetTiposDoc.ResultGet(n).Desc
                            af1TiposDoc(n).fchDesde = wsFEParamGetTiposDoc.ResultGet(n).FchDesde
                            af1TiposDoc(n).fchHasta = wsFEParamGetTiposDoc.ResultGet(n).FchHasta
                            n = n + 1
                        Loop
                    Catch exception As Exception
                        strUltimoMensajeError = exception.Message
                        iUltimoNumeroError = 516
                        ' The call or copy failed; counts and arrays may hold partial data from
                        ' this call.
                        blnRetorno = False
                    End Try
                End If

            End If
        Else
            'aqui hay un error
            blnRetorno = False
        End If
        ' False covers an invalid ticket, a bad CUIT (55) or a failed call or copy (516).
        Return blnRetorno
    End Function

    ''' <summary>
    ''' Loads the concept-type list into af1TiposConcepto and if1TiposConceptoItemCantidad using the
    ''' same steps, shared state and return rules as the other two fetch methods.
    ''' </summary>
    Public Function f1ParamGetTiposConcepto() As Boolean
        Dim blnRetorno As Boolean = True 'No hay Error
        IndiceItem = 0
        Dim iTotal As Integer = 0
        Dim n As Integer = 0

        ' Only this table's count is cleared, along with the shared error and event counts.
        if1TiposConceptoItemCantidad = 0
        if1ErrorItemCantidad = 0
        if1EventItemCantidad = 0

        ' With no valid ticket, False is returned and no request is made.
        If Me.f1TicketValido Then
            If Modo = modoFiscal.Test Then

                Dim objFeAuthRequest As New f1AFIPTest.FEAuthRequest
                Try
                    ' CLng failure on cuit is recorded as 55 and the service call below is
                    ' skipped.
                    objFeAuthRequest.Cuit = CLng(Me.cuit)
                    objFeAuthRequest.Token = Me.f1token
                    objFeAuthRequest.Sign = Me.f1sign
                Catch ex As Exception

                    iUltimoNumeroError = 55
                    strUltimoMensajeError = ex.Message
                    blnRetorno = False

                End Try

                If blnRetorno Then
                    Try
                        Dim serv As New f1AFIPTest.Service
                        ' The proxy is attached only for a non-empty ProxyUserName.
                        If ProxyUserName = "" Then
                        Else
                            serv.Proxy = proxydatos()
                        End If

                        Dim wsFEParamGetTiposConcepto As f1AFIPTest.ConceptoTipoResponse
                        ' The concept-type operation fills the same shared error and event arrays
                        ' as the other fetch methods.
                        wsFEParamGetTiposConcepto = serv.FEParamGetTiposConcepto(objFeAuthRequest)

                        'Errores---------------------------------------------------------------
                        If wsFEParamGetTiposConcepto.Errors Is Nothing Then
                            ' No Errors list leaves af1Error empty with a count of 0.
                            Me.if1ErrorItemCantidad = 0
                            iTotal = Me.f1ErrorItemCantidad
                            ReDim af1Error(iTotal - 1)
                            n = 0
                            Do While n <= Me.f1ErrorItemCantidad - 1
                                af1Error(n).code = wsFEParamGetTiposConcepto.Errors(n).Code
                                af1Error(n).msg = wsFEParamGetTiposConcepto.Errors(n).Msg
                                n = n + 1
                            Loop
                        Else
                            Me.if1ErrorItemCantidad = wsFEParamGetTiposConcepto.Errors.Length
                            iTotal = Me.f1ErrorItemCantidad
                            ReDim af1Error(iTotal - 1)
                            n = 0
                            Do While n <= Me.f1ErrorItemCantidad - 1
                                af1Error(n).code = wsFEParamGetTiposConcepto.Errors(n).Code
                                af1Error(n).msg = wsFEParamGetTiposConcepto.Errors(n).Msg
                                n = n + 1
                            Loop
                        End If
                        'Events---------------------------------------------------------------
                        If wsFEParamGetTiposConcepto.Events Is Nothing Then
                            Me.if1EventItemCantidad = 0
                            iTotal = Me.f1EventItemCantidad
                            ReDim af1Event(iTotal - 1)
                            n = 0
                            Do While n <= Me.f1EventItemCantidad - 1
                                af1Event(n).code = wsFEParamGetTiposConcepto.Events(n).Code
                                af1Event(n).msg = wsFEParamGetTiposConcepto.Events(n).Msg
                                n = n + 1
                            Loop
                        Else
                            ' The event count and array come from Events.Length.
                            Me.if1EventItemCantidad = wsFEParamGetTiposConcepto.Events.Length
                            iTotal = Me.f1EventItemCantidad
                            ReDim af1Event(iTotal - 1)
                            n = 0
                            Do While n <= Me.f1EventItemCantidad - 1
                                af1Event(n).code = wsFEParamGetTiposConcepto.Events(n).Code
                                af1Event(n).msg = wsFEParamGetTiposConcepto.Events(n).Msg
                                n = n + 1
                            Loop
                        End If
                        'Reultado------------------------------------------------------------
                        strUltimoMensajeError = Me.f1ErrorMsg1
                        ' The last-error code is taken from the rebuilt arrays, replacing 55, 516
                        ' or older values.
                        iUltimoNumeroError = Me.f1ErrorCode1
                        If wsFEParamGetTiposConcepto.ResultGet Is Nothing Then
                            if1TiposConceptoItemCantidad = 0
                        Else
                            if1TiposConceptoItemCantidad = wsFEParamGetTiposConcepto.ResultGet.Length
                        End If
                        iTotal = Me.f1TiposConceptoItemCantidad
                        ReDim af1TiposConcepto(iTotal - 1)
                        n = 0
                        Do While n <= Me.f1TiposConceptoItemCantidad - 1
                            ' Id, Desc, FchDesde and FchHasta are copied field by field; the dates
                            ' are passed on as the response gives them.
                            af1TiposConcepto(n).id = wsFEParamGetTiposConcepto.ResultGet(n).Id
                            af1TiposConcepto(n).desc = wsFEParamGetTiposConcepto.ResultGet(n).Desc
                            af1TiposConcepto(n).fchDesde = wsFEParamGetTiposConcepto.ResultGet(n).FchDesde
                            af1TiposConcepto(n).fchHasta = wsFEParamGetTiposConcepto.ResultGet(n).FchHasta
                            n = n + 1
                        Loop
                    Catch exception As Exception
                        strUltimoMensajeError = exception.Message
                        ' Any exception in the call or copy becomes 516 and a False return.
                        iUltimoNumeroError = 516
                        blnRetorno = False
                    End Try
                End If
            Else
                ' Non-Test branch: same auth request, with the endpoint set below.
                Dim objFeAuthRequest As New f1AFIPTest.FEAuthRequest
                Try
                    objFeAuthRequest.Cuit = CLng(cuit)
                    objFeAuthRequest.Token = Me.f1token
                    objFeAuthRequest.Sign = Me.f1sign
                Catch ex As Exception

                    iUltimoNumeroError = 55
                    strUltimoMensajeError = ex.Message
                    blnRetorno = False

                End Try

                If blnRetorno Then
                    Try
                        Dim serv As New f1AFIPTest.Service
                        If ProxyUserName = "" Then
                        Else
                            serv.Proxy = proxydatos()
                        End If

                        ' The endpoint comes from f1DireccionServicioURL, as in the other fetch
                        ' methods.
                        serv.Url = f1DireccionServicioURL

                        Dim wsFEParamGetTiposConcepto As f1AFIPTest.ConceptoTipoResponse
                        wsFEParamGetTiposConcepto = serv.FEParamGetTiposConcepto(objFeAuthRequest)

                        'Errores---------------------------------------------------------------
                        If wsFEParamGetTiposConcepto.Errors Is Nothing Then
                            Me.if1ErrorItemCantidad = 0
                            iTotal = Me.f1ErrorItemCantidad
                            ReDim af1Error(iTotal - 1)
                            n = 0
                            Do While n <= Me.f1ErrorItemCantidad - 1
                                af1Error(n).code = wsFEParamGetTiposConcepto.Errors(n).Code
                                af1Error(n).msg = wsFEParamGetTiposConcepto.Errors(n).Msg
                                n = n + 1
                            Loop
                        Else
                            ' Error entries are copied index by index up to count minus 1.
                            Me.if1ErrorItemCantidad = wsFEParamGetTiposConcepto.Errors.Length
                            iTotal = Me.f1ErrorItemCantidad
                            ReDim af1Error(iTotal - 1)
                            n = 0
                            Do While n <= Me.f1ErrorItemCantidad - 1
                                af1Error(n).code = wsFEParamGetTiposConcepto.Errors(n).Code
                                af1Error(n).msg = wsFEParamGetTiposConcepto.Errors(n).Msg
                                n = n + 1
                            Loop
                        End If
                        'Events---------------------------------------------------------------
                        If wsFEParamGetTiposConcepto.Events Is Nothing Then
                            Me.if1EventItemCantidad = 0
                            iTotal = Me.f1EventItemCantidad
                            ReDim af1Event(iTotal - 1)
                            n = 0
                            Do While n <= Me.f1EventItemCantidad - 1
                                af1Event(n).code = wsFEParamGetTiposConcepto.Events(n).Code
                                af1Event(n).msg = wsFEParamGetTiposConcepto.Events(n).Msg
                                n = n + 1
                            Loop
                        Else
                            ' Event entries are copied the same way.
                            Me.if1EventItemCantidad = wsFEParamGetTiposConcepto.Events.Length
                            iTotal = Me.f1EventItemCantidad
                            ReDim af1Event(iTotal - 1)
                            n = 0
                            Do While n <= Me.f1EventItemCantidad - 1
                                af1Event(n).code = wsFEParamGetTiposConcepto.Events(n).Code
                                af1Event(n).msg = wsFEParamGetTiposConcepto.Events(n).Msg
                                n = n + 1
                            Loop
                        End If
                        'Reultado------------------------------------------------------------
                        strUltimoMensajeError = Me.f1ErrorMsg1
                        iUltimoNumeroError = Me.f1ErrorCode1
                        If wsFEParamGetTiposConcepto.ResultGet Is Nothing Then
                            if1TiposConceptoItemCantidad = 0
                        Else
                            ' The count equals ResultGet.Length; the existing comment's Nothing
                            ' case gives 0.
                            if1TiposConceptoItemCantidad = wsFEParamGetTiposConcepto.ResultGet.Length
                        End If
                        iTotal = Me.f1TiposConceptoItemCantidad
                        ReDim af1TiposConcepto(iTotal - 1)
                        n = 0
                        Do While n <= Me.f1TiposConceptoItemCantidad - 1
                            af1TiposConcepto(n).id = wsFEParamGetTiposConcepto.ResultGet(n).Id
                            af1TiposConcepto(n).desc = wsFEParamGetTiposConcepto.ResultGet(n).Desc
                            af1TiposConcepto(n).fchDesde = wsFEParamGetTiposConcepto.ResultGet(n).FchDesde
                            af1TiposConcepto(n).fchHasta = wsFEParamGetTiposConcepto.ResultGet(n).FchHasta
                            ' n counts from 0 up to count minus 1, so every returned concept is
                            ' copied once, in reply order.
                            n = n + 1
                        Loop
                    Catch exception As Exception
                        strUltimoMensajeError = exception.Message
                        iUltimoNumeroError = 516
                        blnRetorno = False
                    End Try
                End If

            End If
        Else
            'aqui hay un error
            blnRetorno = False
        End If
        ' True means only that the exchange and copy finished; service-side errors must be checked
        ' separately.
        Return blnRetorno
    End Function


#End Region

#Region "Funciones de ayuda"


    'Código de barra para impresión de factura.
    Public Function CodigoDeBarraAFIP(ByVal strCUIT As String, ByVal iCodigoComprobante As Integer, ByVal iPuntoVenta As Integer, ByVal strCAE As String, ByVal dFecha As String) As String
        ' This variable holds the date text first and is then reused for the final result. It is
        ' cleared before the Try, so any failure returns an empty string.
        Dim strCodigoDeBarraCalculado As String
        Dim strMensaje, strDigito, strRespuesta As String
        Dim i As Integer
        Dim imPar As Integer
        Dim imImpar As Integer
        Dim vIntermedio As String
        Dim vSuma1 As String
        Dim vSuma2 As String
        Dim vBase10 As String

        strCUIT = strCUIT.Trim
        ' D2 pads the code to at least two digits, so 1 becomes "01". A code of 100 or more keeps
        ' all its digits, which shifts every later character's position in the checksum.
        strRespuesta = iCodigoComprobante.ToString("D2")
        ' D4 pads the point of sale to four digits, so 3 becomes "0003".
        Dim strVtaPos As String = iPuntoVenta.ToString("D4")
        strDigito = strCAE
        strCodigoDeBarraCalculado = dFecha
        ' The message is CUIT, code, point of sale, CAE and date, each trimmed and joined with no
        ' separators. For example, 11 + 2 + 4 + 14 + 8 characters add up to the 39 that the loop
        ' reads.
        strMensaje = strCUIT.Trim + strRespuesta.Trim + strVtaPos.Trim + strDigito.Trim + strCodigoDeBarraCalculado.Trim
        strCodigoDeBarraCalculado = ""

        Try
            imPar = 0
            imImpar = 0

            ' Only positions 1 to 39 are summed. Characters beyond 39 stay in the output but don't
            ' affect the check digit.
            For i = 1 To 39
                ' Mid is 1-based, so odd i are the 1st, 3rd, 5th characters. A message shorter
                ' than 39 makes Mid return "", and CLng("") throws; a non-digit throws as well.
                ' Either way the Catch returns "".
                If i Mod 2 = 0 Then
                    imPar = CInt(imPar + CLng(Mid(strMensaje, i, 1)))
                Else
                    imImpar = CInt(imImpar + CLng(Mid(strMensaje, i, 1)))
                End If
            Next i

            vSuma2 = imImpar.ToString
            vSuma1 = imPar.ToString
            ' Odd-position digits are weighted by 3 and even-position digits by 1. For example,
            ' odd sum 47 and even sum 38 give 141 + 38 = 179.
            vIntermedio = (3 * CLng(vSuma2)).ToString
            vBase10 = (CLng(vSuma1) + CLng(vIntermedio)).ToString

            ' For 179, 179 Mod 10 = 9, so the digit is 10 - 9 = 1. A total such as 190 ends in 0
            ' and takes this branch, which gives "0" instead of "10".
            If CLng(vBase10) Mod 10 = 0 Then
                strDigito = "0"
            Else
                strDigito = (10 - (CLng(vBase10) Mod 10)).ToString
            End If

            ' The result is the full message with the single check digit appended, so a
            ' 39-character message yields 40 characters.
            strRespuesta = strMensaje + strDigito
            strCodigoDeBarraCalculado = strRespuesta
        Catch ex As Exception

        End Try
        ' The empty string here signals any conversion failure; no error code or message is
        ' recorded for it.
        Return strCodigoDeBarraCalculado
    End Function


#End Region

#Region "Para soporte de lotes DAT"
    ''' <summary>
    ''' Sizes six two-dimensional detail arrays to (nLimite, aif1LimiteLote), meaning nLimite + 1
    ''' rows by aif1LimiteLote + 1 columns. For example, nLimite = 9 with aif1LimiteLote = 4 gives
    ''' 10 × 5 = 50 slots each. ReDim without Preserve discards every existing entry, so this must
    ''' run before the arrays are filled, not after. The method returns True unconditionally.
    ''' </summary>
    Public Function f1ExtenderLote(ByVal nLimite As Integer) As Boolean
        ReDim aF1DetalleCbtesAsoc(nLimite, Me.aif1LimiteLote)
        ReDim aF1DetalleTributo(nLimite, Me.aif1LimiteLote)
        ReDim aF1DetalleIva(nLimite, Me.aif1LimiteLote)
        ReDim aF1DetalleOpcional(nLimite, Me.aif1LimiteLote)
        ReDim aF1DetalleComprador(nLimite, Me.aif1LimiteLote)
        ReDim aF1RespuestaDetalleObs(nLimite, Me.aif1LimiteLote)

        Return True
    End Function
#End Region


End Class
