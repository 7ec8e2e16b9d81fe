Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic
Imports VB = Microsoft.VisualBasic
Imports System

Partial Public Class Factura

    ''' <summary>
    ''' Fetches the tax type list for the current mode and stores it with the service's errors and
    ''' events. It returns True whenever no exception occurs, even if the service reported errors,
    ''' so callers must check the error list as well as the result.
    ''' </summary>
    Public Function f1ParamGetTiposTributo() As Boolean
        ' The result starts as True, and only the ticket check, the credential step or the service
        ' step turn it False. Reaching the end untouched means the call and all copying finished
        ' without an exception.
        f1ParamGetTiposTributo = True
        ' iItemCount is reused as the array size for the error, event and tax type lists in turn,
        ' so each ReDim has to read it right after it is set for its own list.
        Dim iItemCount As Integer = 0
        ' IndiceItem is reset on every call, including one that fails the ticket check.
        Me.IndiceItem = 0
        ' The single counter l is shared by every copy loop in the function. Each For statement
        ' restarts it at zero, so no loop depends on the value another one left behind.
        Dim l As Integer = 0
        ' The counts are cleared before the ticket check, so a call that fails early reports empty
        ' lists rather than the previous results.
        Me.if1TiposTributoItemCantidad = 0
        ' Because these counts are cleared before the ticket check, a caller that reads them after
        ' a failed check sees zero entries, even though af1Error and af1Event keep their old
        ' contents until a reply rebuilds them.
        Me.if1ErrorItemCantidad = 0
        Me.if1EventItemCantidad = 0
        ' Without a valid ticket, no request is built and the function returns False with the last
        ' error left unchanged.
        If Me.f1TicketValido Then
            ' Only modoFiscal.Test selects this branch. Any other Modo value takes the second
            ' branch, which also sets the service address.
            If Me.Modo = modoFiscal.Test Then
                ' The request object is created outside the Try, so the error 55 handler covers
                ' only the assignments of Cuit, Token and Sign.
                Dim xFEAuthRequest As New f1AFIPTest.FEAuthRequest


                ' Building the credentials is wrapped separately so that a failure here is
                ' reported as error 55 and the service is never called.
                Try
                    ' The three credentials are read from the instance as they stand at this
                    ' moment. Nothing here checks that they are non-empty or that they match the
                    ' ticket.
                    xFEAuthRequest.Cuit = Me.cuit
                    xFEAuthRequest.Token = Me.f1token
                    xFEAuthRequest.Sign = Me.f1sign
                Catch ex As Exception
                    ' Error 55 marks a failure before any network traffic, so a caller can tell it
                    ' apart from 516, which is recorded for failures during or after the service
                    ' call.
                    Me.iUltimoNumeroError = 55
                    Me.strUltimoMensajeError = ex.Message
                    f1ParamGetTiposTributo = False

                End Try

                ' The function result doubles as the success flag of the credential step.
                If f1ParamGetTiposTributo = True Then
                    ' Response and service are declared inside the success branch, so they exist
                    ' only when the credentials were built and never hold a value from an earlier
                    ' call.
                    Dim xResponse As f1AFIPTest.FETributoResponse
                    Dim xService As f1AFIPTest.Service
                    Try
                        ' A new service object is created on every call, so proxy and address
                        ' settings made on it never carry over to later calls.
                        xService = New f1AFIPTest.Service
                        ' A proxy is set only when a proxy user name is given. Otherwise the
                        ' service object keeps the proxy it was created with.
                        If Me.ProxyUserName = "" Then
                        Else
                            ' The proxy is assigned before the request is sent, so the remote call
                            ' goes through it.
                            xService.Proxy = proxydatos()
                        End If
                        ' This is the only remote call. If it throws, the Catch below records 516,
                        ' the tax type count stays at the zero set at the start, and
                        ' af1TiposTributo keeps its old contents behind that zero count.
                        xResponse = xService.FEParamGetTiposTributos(xFEAuthRequest)
                        ' A count of zero makes ReDim produce an empty array and the loop run no
                        ' times, so the missing Errors array is never indexed.
                        If xResponse.Errors Is Nothing Then
                            Me.if1ErrorItemCantidad = 0
                            iItemCount = f1ErrorItemCantidad
                            ' The size is read back through f1ErrorItemCantidad immediately after
                            ' setting the field. The array and the loop both depend on that
                            ' property matching the field.
                            ReDim Me.af1Error(iItemCount - 1)
                            For l = 0 To Me.f1ErrorItemCantidad - 1
                                ' These two lines run only when Errors holds entries. In the
                                ' Nothing branch the loop bound is minus one, so the body is
                                ' skipped.
                                Me.af1Error(l).code = xResponse.Errors(l).Code
                                Me.af1Error(l).msg = xResponse.Errors(l).Msg
                            Next
                        Else
                            ' For example, a reply with two errors sets the count to 2, ReDim(1)
                            ' gives indices 0 and 1, and the loop copies Code and Msg for both.
                            Me.if1ErrorItemCantidad = xResponse.Errors.Length
                            iItemCount = f1ErrorItemCantidad
                            ' ReDim without Preserve discards the previous error entries, so after
                            ' this step the array holds only the errors of this reply.
                            ReDim Me.af1Error(iItemCount - 1)
                            For l = 0 To Me.f1ErrorItemCantidad - 1
                                Me.af1Error(l).code = xResponse.Errors(l).Code
                                Me.af1Error(l).msg = xResponse.Errors(l).Msg
                            Next
                        End If
                        ' Events follow the same pattern: a missing array gives a count of zero
                        ' and an empty list.
                        If xResponse.Events Is Nothing Then
                            ' A missing Events array is treated the same as an empty one, giving
                            ' zero events instead of an exception.
                            Me.if1EventItemCantidad = 0
                            iItemCount = f1EventItemCantidad
                            ReDim Me.af1Event(iItemCount - 1)
                            For l = 0 To Me.f1EventItemCantidad - 1
                                Me.af1Event(l).code = xResponse.Events(l).Code
                                Me.af1Event(l).msg = xResponse.Events(l).Msg
                            Next
                        Else
                            ' For example, one event in the reply gives a count of 1, ReDim(0)
                            ' makes a single slot, and the loop runs once with l equal to 0.
                            Me.if1EventItemCantidad = xResponse.Events.Length
                            iItemCount = f1EventItemCantidad
                            ReDim Me.af1Event(iItemCount - 1)
                            For l = 0 To Me.f1EventItemCantidad - 1
                                Me.af1Event(l).code = xResponse.Events(l).Code
                                Me.af1Event(l).msg = xResponse.Events(l).Msg
                            Next
                        End If

                        ' These are set only after the error and event lists are rebuilt, so any
                        ' value they draw from those lists belongs to this reply and not an
                        ' earlier one.
                        Me.strUltimoMensajeError = Me.f1ErrorMsg1
                        Me.iUltimoNumeroError = Me.f1ErrorCode1
                        ' A reply with errors only has no ResultGet and gives a count of zero.
                        If xResponse.ResultGet Is Nothing Then
                            Me.if1TiposTributoItemCantidad = 0
                        Else
                            ' When ResultGet is present its length is used as it is, so an empty
                            ' array and a missing one both end with a count of zero.
                            Me.if1TiposTributoItemCantidad = xResponse.ResultGet.Length
                        End If
                        iItemCount = f1TiposTributoItemCantidad
                        ' For example, three returned types give a count of 3 and ReDim(2), which
                        ' makes indices 0 to 2.
                        ReDim Me.af1TiposTributo(iItemCount - 1)

                        For l = 0 To Me.f1TiposTributoItemCantidad - 1

                            ' Entries are copied in reply order, so index l in af1TiposTributo
                            ' matches index l in ResultGet, with id, desc and both dates.
                            Me.af1TiposTributo(l).id = xResponse.ResultGet(l).Id
                            Me.af1TiposTributo(l).desc = xResponse.ResultGet(l).Desc
                            Me.af1TiposTributo(l).fchDesde = xResponse.ResultGet(l).FchDesde
                            Me.af1TiposTributo(l).fchHasta = xResponse.ResultGet(l).FchHasta
                        Next l
                    Catch ex As Exception
                        ' Any failure during the call or the copy ends here. The message is the
                        ' exception text and the code is always 516.
                        Me.strUltimoMensajeError = ex.Message
                        ' If the exception comes after the error and event lists were rebuilt, the
                        ' message and code set from them are overwritten here, but those lists and
                        ' their counts stay as the reply left them.
                        Me.iUltimoNumeroError = 516
                        ' The tax type count is set before the copy loop, so an exception inside
                        ' the loop leaves a count equal to the full reply length while only the
                        ' earlier entries were filled.
                        f1ParamGetTiposTributo = False
                    End Try
                End If
            Else
                ' The production branch repeats the test branch but uses the production proxy
                ' classes.
                Dim xFEAuthRequest As New f1AFIPTest.FEAuthRequest


                ' The credential step in this branch works the same way, and a failure again gives
                ' error 55 without contacting the service.
                Try
                    xFEAuthRequest.Cuit = Me.cuit
                    xFEAuthRequest.Token = Me.f1token
                    xFEAuthRequest.Sign = Me.f1sign
                Catch ex As Exception
                    ' Error 55 has the same meaning in both modes, so a caller can read it without
                    ' knowing which mode was active.
                    Me.iUltimoNumeroError = 55
                    Me.strUltimoMensajeError = ex.Message
                    f1ParamGetTiposTributo = False

                End Try

                If f1ParamGetTiposTributo = True Then
                    ' The response and service here are declared with the same f1AFIPTest types as
                    ' in the first branch. The two branches differ in the Url assignment.
                    Dim xResponse As f1AFIPTest.FETributoResponse
                    Dim xService As f1AFIPTest.Service
                    Try
                        xService = New f1AFIPTest.Service
                        ' An empty ProxyUserName leaves the proxy untouched here too. Any other
                        ' value, even one made only of spaces, installs the proxy from proxydatos.
                        If Me.ProxyUserName = "" Then
                        Else
                            xService.Proxy = proxydatos()
                        End If
                        ' Only the production branch overrides the service Url. The test service
                        ' keeps the address it is constructed with.
                        xService.Url = Me.f1DireccionServicioURL
                        ' The call goes to whatever address f1DireccionServicioURL held just
                        ' before it. If setting the Url throws, the call is skipped and the Catch
                        ' records 516.
                        xResponse = xService.FEParamGetTiposTributos(xFEAuthRequest)
                        If xResponse.Errors Is Nothing Then
                            Me.if1ErrorItemCantidad = 0
                            iItemCount = f1ErrorItemCantidad
                            ReDim Me.af1Error(iItemCount - 1)
                            For l = 0 To Me.f1ErrorItemCantidad - 1
                                Me.af1Error(l).code = xResponse.Errors(l).Code
                                Me.af1Error(l).msg = xResponse.Errors(l).Msg
                            Next
                        Else
                            ' Error entries are copied in reply order, so af1Error(0) holds the
                            ' first error the service returned.
                            Me.if1ErrorItemCantidad = xResponse.Errors.Length
                            iItemCount = f1ErrorItemCantidad
                            ReDim Me.af1Error(iItemCount - 1)
                            For l = 0 To Me.f1ErrorItemCantidad - 1
                                Me.af1Error(l).code = xResponse.Errors(l).Code
                                Me.af1Error(l).msg = xResponse.Errors(l).Msg
                            Next
                        End If
                        If xResponse.Events Is Nothing Then
                            ' With no events in the reply the count is zero and af1Event becomes
                            ' empty, which drops the events of any earlier call.
                            Me.if1EventItemCantidad = 0
                            iItemCount = f1EventItemCantidad
                            ReDim Me.af1Event(iItemCount - 1)
                            For l = 0 To Me.f1EventItemCantidad - 1
                                Me.af1Event(l).code = xResponse.Events(l).Code
                                Me.af1Event(l).msg = xResponse.Events(l).Msg
                            Next
                        Else
                            Me.if1EventItemCantidad = xResponse.Events.Length
                            iItemCount = f1EventItemCantidad
                            ReDim Me.af1Event(iItemCount - 1)
                            For l = 0 To Me.f1EventItemCantidad - 1
                                Me.af1Event(l).code = xResponse.Events(l).Code
                                Me.af1Event(l).msg = xResponse.Events(l).Msg
                            Next
                        End If

                        Me.strUltimoMensajeError = Me.f1ErrorMsg1
                        Me.iUltimoNumeroError = Me.f1ErrorCode1
                        If xResponse.ResultGet Is Nothing Then
                            Me.if1TiposTributoItemCantidad = 0
                        Else
                            Me.if1TiposTributoItemCantidad = xResponse.ResultGet.Length
                        End If
                        iItemCount = f1TiposTributoItemCantidad
                        ' When iItemCount is zero, ReDim yields an empty array, so reading
                        ' af1TiposTributo(0) would throw. Callers should loop only up to the
                        ' count.
                        ReDim Me.af1TiposTributo(iItemCount - 1)

                        For l = 0 To Me.f1TiposTributoItemCantidad - 1

                            Me.af1TiposTributo(l).id = xResponse.ResultGet(l).Id
                            Me.af1TiposTributo(l).desc = xResponse.ResultGet(l).Desc
                            Me.af1TiposTributo(l).fchDesde = xResponse.ResultGet(l).FchDesde
                            Me.af1TiposTributo(l).fchHasta = xResponse.ResultGet(l).FchHasta
                        Next l
                    Catch ex As Exception
                        Me.strUltimoMensajeError = ex.Message
                        Me.iUltimoNumeroError = 516
                        ' The production branch ends the same way: False, with the exception text
                        ' and code 516. The lists keep whatever was built before the failure.
                        f1ParamGetTiposTributo = False
                    End Try
                End If
            End If
        Else
            f1ParamGetTiposTributo = False
        End If

    End Function
    ''' <summary>
    ''' Fetches the optional data types. The flow, the error codes and the True/False rules are the
    ''' same as for f1ParamGetTiposTributo.
    ''' </summary>
    Public Function f1ParamGetTiposOpcional() As Boolean
        ' As in the tax type function, True is the starting result and also decides whether the
        ' service is called after the credential step.
        f1ParamGetTiposOpcional = True
        Dim iItemCount As Integer = 0
        Me.IndiceItem = 0
        Dim l As Integer = 0
        ' Only the optional type count is cleared here. The tax type list from an earlier call is
        ' left as it was.
        Me.if1TiposOpcionalItemCantidad = 0
        ' The error and event counts are cleared by each of the three functions at the start, so
        ' after this call they describe this request and not an earlier tax type or country
        ' request.
        Me.if1ErrorItemCantidad = 0
        Me.if1EventItemCantidad = 0
        If Me.f1TicketValido Then
            If Me.Modo = modoFiscal.Test Then
                ' The credential object is built the same way in both modes. Only the service
                ' address differs between them.
                Dim xFEAuthRequest As New f1AFIPTest.FEAuthRequest


                Try
                    xFEAuthRequest.Cuit = Me.cuit
                    xFEAuthRequest.Token = Me.f1token
                    xFEAuthRequest.Sign = Me.f1sign
                Catch ex As Exception
                    Me.iUltimoNumeroError = 55
                    Me.strUltimoMensajeError = ex.Message
                    f1ParamGetTiposOpcional = False

                End Try

                ' The service is called only if the credentials were built without an exception.
                If f1ParamGetTiposOpcional = True Then
                    ' The reply type here is OpcionalTipoResponse. Its ResultGet entries are read
                    ' for the same four fields as the tax type entries.
                    Dim xResponse As f1AFIPTest.OpcionalTipoResponse
                    Dim xService As f1AFIPTest.Service
                    Try
                        xService = New f1AFIPTest.Service
                        If Me.ProxyUserName = "" Then
                        Else
                            xService.Proxy = proxydatos()
                        End If
                        ' Test mode sends the request to the service object's own address, with no
                        ' Url override.
                        xResponse = xService.FEParamGetTiposOpcional(xFEAuthRequest)
                        ' Error and event lists are rebuilt exactly as for tax types, so they
                        ' replace any lists left by a previous tax type or country call.
                        If xResponse.Errors Is Nothing Then
                            Me.if1ErrorItemCantidad = 0
                            iItemCount = f1ErrorItemCantidad
                            ReDim Me.af1Error(iItemCount - 1)
                            For l = 0 To Me.f1ErrorItemCantidad - 1
                                Me.af1Error(l).code = xResponse.Errors(l).Code
                                Me.af1Error(l).msg = xResponse.Errors(l).Msg
                            Next
                        Else
                            Me.if1ErrorItemCantidad = xResponse.Errors.Length
                            iItemCount = f1ErrorItemCantidad
                            ReDim Me.af1Error(iItemCount - 1)
                            For l = 0 To Me.f1ErrorItemCantidad - 1
                                Me.af1Error(l).code = xResponse.Errors(l).Code
                                Me.af1Error(l).msg = xResponse.Errors(l).Msg
                            Next
                        End If
                        If xResponse.Events Is Nothing Then
                            Me.if1EventItemCantidad = 0
                            iItemCount = f1EventItemCantidad
                            ReDim Me.af1Event(iItemCount - 1)
                            For l = 0 To Me.f1EventItemCantidad - 1
                                Me.af1Event(l).code = xResponse.Events(l).Code
                                Me.af1Event(l).msg = xResponse.Events(l).Msg
                            Next
                        Else
                            Me.if1EventItemCantidad = xResponse.Events.Length
                            iItemCount = f1EventItemCantidad
                            ReDim Me.af1Event(iItemCount - 1)
                            For l = 0 To Me.f1EventItemCantidad - 1
                                Me.af1Event(l).code = xResponse.Events(l).Code
                                Me.af1Event(l).msg = xResponse.Events(l).Msg
                            Next
                        End If

                        Me.strUltimoMensajeError = Me.f1ErrorMsg1
                        Me.iUltimoNumeroError = Me.f1ErrorCode1
                        ' The optional types replace the contents of af1TiposOpcional entirely.
                        ' Any earlier list in that array, including a country list, is
                        ' overwritten.
                        If xResponse.ResultGet Is Nothing Then
                            Me.if1TiposOpcionalItemCantidad = 0
                        Else
                            ' For example, a reply with four optional types gives a count of 4,
                            ' ReDim(3) and indices 0 to 3.
                            Me.if1TiposOpcionalItemCantidad = xResponse.ResultGet.Length
                        End If
                        iItemCount = f1TiposOpcionalItemCantidad
                        ReDim Me.af1TiposOpcional(iItemCount - 1)

                        For l = 0 To Me.f1TiposOpcionalItemCantidad - 1

                            ' All four fields are copied here, unlike the country function, which
                            ' leaves the dates at their defaults.
                            Me.af1TiposOpcional(l).id = xResponse.ResultGet(l).Id
                            Me.af1TiposOpcional(l).desc = xResponse.ResultGet(l).Desc
                            Me.af1TiposOpcional(l).fchDesde = xResponse.ResultGet(l).FchDesde
                            Me.af1TiposOpcional(l).fchHasta = xResponse.ResultGet(l).FchHasta
                        Next l
                    Catch ex As Exception
                        ' A failure while copying leaves af1TiposOpcional partly filled while its
                        ' count already holds the full reply length. A False result therefore
                        ' means the entries cannot be relied on.
                        Me.strUltimoMensajeError = ex.Message
                        Me.iUltimoNumeroError = 516
                        f1ParamGetTiposOpcional = False
                    End Try
                End If
            Else
                Dim xFEAuthRequest As New f1AFIPTest.FEAuthRequest


                Try
                    xFEAuthRequest.Cuit = Me.cuit
                    xFEAuthRequest.Token = Me.f1token
                    xFEAuthRequest.Sign = Me.f1sign
                Catch ex As Exception
                    Me.iUltimoNumeroError = 55
                    Me.strUltimoMensajeError = ex.Message
                    f1ParamGetTiposOpcional = False

                End Try

                ' When the credential step raises no exception, the production call proceeds
                ' exactly like the test one, apart from the address.
                If f1ParamGetTiposOpcional = True Then
                    Dim xResponse As f1AFIPTest.OpcionalTipoResponse
                    Dim xService As f1AFIPTest.Service
                    Try
                        xService = New f1AFIPTest.Service
                        If Me.ProxyUserName = "" Then
                        Else
                            xService.Proxy = proxydatos()
                        End If
                        ' The production address comes from f1DireccionServicioURL and is applied
                        ' before the call.
                        xService.Url = Me.f1DireccionServicioURL
                        xResponse = xService.FEParamGetTiposOpcional(xFEAuthRequest)
                        If xResponse.Errors Is Nothing Then
                            Me.if1ErrorItemCantidad = 0
                            iItemCount = f1ErrorItemCantidad
                            ReDim Me.af1Error(iItemCount - 1)
                            For l = 0 To Me.f1ErrorItemCantidad - 1
                                Me.af1Error(l).code = xResponse.Errors(l).Code
                                Me.af1Error(l).msg = xResponse.Errors(l).Msg
                            Next
                        Else
                            Me.if1ErrorItemCantidad = xResponse.Errors.Length
                            iItemCount = f1ErrorItemCantidad
                            ReDim Me.af1Error(iItemCount - 1)
                            For l = 0 To Me.f1ErrorItemCantidad - 1
                                Me.af1Error(l).code = xResponse.Errors(l).Code
                                Me.af1Error(l).msg = xResponse.Errors(l).Msg
                            Next
                        End If
                        If xResponse.Events Is Nothing Then
                            Me.if1EventItemCantidad = 0
                            iItemCount = f1EventItemCantidad
                            ReDim Me.af1Event(iItemCount - 1)
                            For l = 0 To Me.f1EventItemCantidad - 1
                                Me.af1Event(l).code = xResponse.Events(l).Code
                                Me.af1Event(l).msg = xResponse.Events(l).Msg
                            Next
                        Else
                            ' For example, three events give a count of 3, ReDim(2) and three
                            ' copied entries, and no event from an earlier call survives.
                            Me.if1EventItemCantidad = xResponse.Events.Length
                            iItemCount = f1EventItemCantidad
                            ReDim Me.af1Event(iItemCount - 1)
                            For l = 0 To Me.f1EventItemCantidad - 1
                                Me.af1Event(l).code = xResponse.Events(l).Code
                                Me.af1Event(l).msg = xResponse.Events(l).Msg
                            Next
                        End If

                        Me.strUltimoMensajeError = Me.f1ErrorMsg1
                        Me.iUltimoNumeroError = Me.f1ErrorCode1
                        If xResponse.ResultGet Is Nothing Then
                            Me.if1TiposOpcionalItemCantidad = 0
                        Else
                            Me.if1TiposOpcionalItemCantidad = xResponse.ResultGet.Length
                        End If
                        iItemCount = f1TiposOpcionalItemCantidad
                        ReDim Me.af1TiposOpcional(iItemCount - 1)

                        For l = 0 To Me.f1TiposOpcionalItemCantidad - 1

                            Me.af1TiposOpcional(l).id = xResponse.ResultGet(l).Id
                            Me.af1TiposOpcional(l).desc = xResponse.ResultGet(l).Desc
                            Me.af1TiposOpcional(l).fchDesde = xResponse.ResultGet(l).FchDesde
                            Me.af1TiposOpcional(l).fchHasta = xResponse.ResultGet(l).FchHasta
                        Next l
                    Catch ex As Exception
                        ' As elsewhere, any exception after the credentials were built is recorded
                        ' as 516 with the exception text, whatever step raised it.
                        Me.strUltimoMensajeError = ex.Message
                        Me.iUltimoNumeroError = 516
                        f1ParamGetTiposOpcional = False
                    End Try
                End If
            End If
        Else
            ' A missing ticket leaves af1TiposOpcional untouched, but its count was already
            ' cleared, so the old list is hidden behind a zero count.
            f1ParamGetTiposOpcional = False
        End If

    End Function

    ''' <summary>
    ''' Fetches the country list. It has no list of its own and uses the optional type array and
    ''' count.
    ''' </summary>
    Public Function f1ParamGetTiposPaises() As Boolean
        ' The same True-until-failure rule applies here, and the result again decides whether the
        ' service call is made.
        f1ParamGetTiposPaises = True
        Dim iItemCount As Integer = 0
        Me.IndiceItem = 0
        Dim l As Integer = 0
        ' This clears the optional type count, so calling this function hides any optional types
        ' fetched earlier, even if the call then fails.
        Me.if1TiposOpcionalItemCantidad = 0
        ' This function never touches af1TiposTributo or if1TiposTributoItemCantidad, so a country
        ' request leaves the tax type list as it was.
        Me.if1ErrorItemCantidad = 0
        Me.if1EventItemCantidad = 0
        If Me.f1TicketValido Then
            ' The request, response and service variables are declared here, before the Try,
            ' unlike in the other two functions.
            If Me.Modo = modoFiscal.Test Then
                Dim xFEAuthRequest As New f1AFIPTest.FEAuthRequest
                ' The FEPaisResponse entries are read only for Id and Desc below.
                Dim xResponse As f1AFIPTest.FEPaisResponse
                Dim xService As f1AFIPTest.Service

                Try
                    xFEAuthRequest.Cuit = Me.cuit
                    xFEAuthRequest.Token = Me.f1token
                    xFEAuthRequest.Sign = Me.f1sign
                Catch ex As Exception
                    ' A credential failure here gives error 55 and leaves the optional type count
                    ' at the zero set above.
                    Me.iUltimoNumeroError = 55
                    Me.strUltimoMensajeError = ex.Message
                    f1ParamGetTiposPaises = False

                End Try

                If f1ParamGetTiposPaises = True Then

                    Try
                        xService = New f1AFIPTest.Service
                        If Me.ProxyUserName = "" Then
                        Else
                            xService.Proxy = proxydatos()
                        End If
                        ' The same authorization object is sent as in the other two functions.
                        ' Only the service method called differs.
                        xResponse = xService.FEParamGetTiposPaises(xFEAuthRequest)
                        If xResponse.Errors Is Nothing Then
                            Me.if1ErrorItemCantidad = 0
                            iItemCount = f1ErrorItemCantidad
                            ReDim Me.af1Error(iItemCount - 1)
                            For l = 0 To Me.f1ErrorItemCantidad - 1
                                Me.af1Error(l).code = xResponse.Errors(l).Code
                                Me.af1Error(l).msg = xResponse.Errors(l).Msg
                            Next
                        Else
                            Me.if1ErrorItemCantidad = xResponse.Errors.Length
                            iItemCount = f1ErrorItemCantidad
                            ReDim Me.af1Error(iItemCount - 1)
                            For l = 0 To Me.f1ErrorItemCantidad - 1
                                Me.af1Error(l).code = xResponse.Errors(l).Code
                                Me.af1Error(l).msg = xResponse.Errors(l).Msg
                            Next
                        End If
                        ' Events are rebuilt for the country reply, so events from an earlier tax
                        ' type or optional type call are replaced.
                        If xResponse.Events Is Nothing Then
                            Me.if1EventItemCantidad = 0
                            iItemCount = f1EventItemCantidad
                            ReDim Me.af1Event(iItemCount - 1)
                            For l = 0 To Me.f1EventItemCantidad - 1
                                Me.af1Event(l).code = xResponse.Events(l).Code
                                Me.af1Event(l).msg = xResponse.Events(l).Msg
                            Next
                        Else
                            Me.if1EventItemCantidad = xResponse.Events.Length
                            iItemCount = f1EventItemCantidad
                            ReDim Me.af1Event(iItemCount - 1)
                            For l = 0 To Me.f1EventItemCantidad - 1
                                Me.af1Event(l).code = xResponse.Events(l).Code
                                Me.af1Event(l).msg = xResponse.Events(l).Msg
                            Next
                        End If

                        Me.strUltimoMensajeError = Me.f1ErrorMsg1
                        Me.iUltimoNumeroError = Me.f1ErrorCode1
                        ' Countries are stored in af1TiposOpcional and counted in
                        ' if1TiposOpcionalItemCantidad. Each call to this function or
                        ' f1ParamGetTiposOpcional replaces what the other stored.
                        If xResponse.ResultGet Is Nothing Then
                            Me.if1TiposOpcionalItemCantidad = 0
                        Else
                            ' For example, a reply with 200 countries sets the count to 200, and
                            ' ReDim(199) gives indices 0 to 199.
                            Me.if1TiposOpcionalItemCantidad = xResponse.ResultGet.Length
                        End If
                        iItemCount = f1TiposOpcionalItemCantidad
                        ReDim Me.af1TiposOpcional(iItemCount - 1)

                        ' Only id and desc are copied for countries. fchDesde and fchHasta of each
                        ' entry keep the default values that ReDim gives them.
                        For l = 0 To Me.f1TiposOpcionalItemCantidad - 1

                            Me.af1TiposOpcional(l).id = xResponse.ResultGet(l).Id
                            Me.af1TiposOpcional(l).desc = xResponse.ResultGet(l).Desc
                        Next l
                    Catch ex As Exception
                        ' If the exception occurs during the copy loop, the count already equals
                        ' the reply length while only the earlier entries were filled.
                        Me.strUltimoMensajeError = ex.Message
                        Me.iUltimoNumeroError = 516
                        f1ParamGetTiposPaises = False
                    End Try
                End If
            Else
                Dim xFEAuthRequest As New f1AFIPTest.FEAuthRequest
                Dim xResponse As f1AFIPTest.FEPaisResponse
                Dim xService As f1AFIPTest.Service

                Try
                    xFEAuthRequest.Cuit = Me.cuit
                    xFEAuthRequest.Token = Me.f1token
                    xFEAuthRequest.Sign = Me.f1sign
                Catch ex As Exception
                    Me.iUltimoNumeroError = 55
                    Me.strUltimoMensajeError = ex.Message
                    f1ParamGetTiposPaises = False

                End Try

                If f1ParamGetTiposPaises = True Then

                    Try
                        xService = New f1AFIPTest.Service
                        If Me.ProxyUserName = "" Then
                        Else
                            xService.Proxy = proxydatos()
                        End If
                        ' The production address is applied before the call, as in the other two
                        ' functions.
                        xService.Url = Me.f1DireccionServicioURL
                        xResponse = xService.FEParamGetTiposPaises(xFEAuthRequest)
                        ' In this branch the missing-Errors case only sizes an empty array and has
                        ' no copy loop. With a count of zero the outcome matches the test branch.
                        If xResponse.Errors Is Nothing Then
                            Me.if1ErrorItemCantidad = 0
                            iItemCount = f1ErrorItemCantidad
                            ReDim Me.af1Error(iItemCount - 1)
                        Else
                            Me.if1ErrorItemCantidad = xResponse.Errors.Length
                            iItemCount = f1ErrorItemCantidad
                            ReDim Me.af1Error(iItemCount - 1)
                            For l = 0 To Me.f1ErrorItemCantidad - 1
                                Me.af1Error(l).code = xResponse.Errors(l).Code
                                Me.af1Error(l).msg = xResponse.Errors(l).Msg
                            Next
                        End If
                        ' Events follow the same shortened form here: an empty array with no loop
                        ' when Events is missing.
                        If xResponse.Events Is Nothing Then
                            Me.if1EventItemCantidad = 0
                            iItemCount = f1EventItemCantidad
                            ReDim Me.af1Event(iItemCount - 1)
                        Else
                            Me.if1EventItemCantidad = xResponse.Events.Length
                            iItemCount = f1EventItemCantidad
                            ReDim Me.af1Event(iItemCount - 1)
                            For l = 0 To Me.f1EventItemCantidad - 1
                                Me.af1Event(l).code = xResponse.Events(l).Code
                                Me.af1Event(l).msg = xResponse.Events(l).Msg
                            Next
                        End If

                        Me.strUltimoMensajeError = Me.f1ErrorMsg1
                        Me.iUltimoNumeroError = Me.f1ErrorCode1
                        If xResponse.ResultGet Is Nothing Then
                            Me.if1TiposOpcionalItemCantidad = 0
                        Else
                            Me.if1TiposOpcionalItemCantidad = xResponse.ResultGet.Length
                        End If
                        iItemCount = f1TiposOpcionalItemCantidad
                        ' Any optional types fetched earlier are discarded at this point and
                        ' replaced with country entries.
                        ReDim Me.af1TiposOpcional(iItemCount - 1)

                        For l = 0 To Me.f1TiposOpcionalItemCantidad - 1

                            ' Only Id and Desc are copied in this branch too, so both modes give
                            ' countries without dates.
                            Me.af1TiposOpcional(l).id = xResponse.ResultGet(l).Id
                            Me.af1TiposOpcional(l).desc = xResponse.ResultGet(l).Desc
                        Next l
                    Catch ex As Exception
                        Me.strUltimoMensajeError = ex.Message
                        ' Code 516 covers every exception after the credentials were built,
                        ' including one raised while setting the production address.
                        Me.iUltimoNumeroError = 516
                        f1ParamGetTiposPaises = False
                    End Try
                End If
            End If
        Else
            ' As in the other functions, a missing ticket gives False and leaves the counts at
            ' zero.
            f1ParamGetTiposPaises = False
        End If

    End Function

End Class
