' Queries the grain liquidation web service for reference lists (campaigns, grain types, reference
' grades, delivered grades for one grain type, deposit certificate types) and for the last order
' number of an emission point. Each query method clears the shared error fields and item counters,
' then picks the test or production client from Modo and builds credentials from cuit, lpgtoken
' and lpgSign. It then sets the service URL and an optional proxy, calls the service and copies
' the returned entries into alpgLista. Reported errors go to lpgCargarErrores in test mode and to
' lpgCargarErroresReal otherwise. Results are held in instance fields, so a caller must read
' alpgLista, lpgListaItemCantidad and the error fields after one call and before the next, because
' every call overwrites them. Code 55 marks a failure while building credentials and code 6 marks
' a failure during or after the service call.
Partial Public Class Factura

    ''' <summary>
    ''' Returns the last order number as text. The result is "0" when the call fails, when the
    ''' response is null, or when nroOrden is not specified. bResultado is never returned here, so
    ''' callers must read iUltimoNumeroError to tell a real zero from a failure.
    ''' </summary>
    Public Function lpgliquidacionUltimoNroOrdenConsultarS(ByVal strPtoEmision As String) As String

        ' version liquidacion secundaria
        If lpgVersion = 1 Then
            ' When lpgVersion is 1 the whole query is handed off and the function returns before
            ' the error fields below are reset, so strUltimoMensajeError and iUltimoNumeroError
            ' then hold only what the delegate sets.
            lpgliquidacionUltimoNroOrdenConsultarS = lsgconsultaultimonroordenS(strPtoEmision)
            Exit Function
        End If
        If lpgVersion = 2 Then
            ' Version 2 likewise goes to its own routine; every other value, including 0, falls
            ' through to the direct service call below.
            lpgliquidacionUltimoNroOrdenConsultarS = cgConsultarUltimoNroOrdenS(strPtoEmision)
            Exit Function
        End If

        ' Clearing the shared error fields first keeps a code or message left by an earlier call
        ' from showing up as this call's outcome.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim bResultado As Boolean = True

        'AFIP - 20150626 - No traigo la lista por aplicar solo el último número de orden de liquidación
        lpgListaItemCantidad = 0
        lpgErrorItemCantidad = 0
        ' Starting at 0 as a Long is what makes "0" the fallback text when no number is read.
        Dim ultimoNroOrden As Long = 0

        ' Any Modo other than Test takes the production branch, which differs only in the proxy
        ' namespace and in using lpgDireccionServicioURL.
        If Modo = modoFiscal.Test Then
            ' variable de authentificacion
            Dim lauthentype As New lpgAFIPTest.LpgAuthType
            Try
                ' CLng throws for a cuit that is not numeric text, for example one containing
                ' letters; the catch turns that into code 55 and the service is never called.
                lauthentype.cuit = CLng(cuit)
                lauthentype.token = lpgtoken
                lauthentype.sign = lpgSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                ' Setting bResultado to False here only serves to skip the call block; the
                ' function's result is built from ultimoNroOrden, not from this flag.
                bResultado = False
            End Try
            ' ejecutamos
            If bResultado = True Then
                Try
                    ' A new client is created for every call, so the URL and proxy set next apply
                    ' to this request alone.
                    Dim lpgFE As New lpgAFIPTest.LpgService
                    Dim respuesta As lpgAFIPTest.LpgLiqUltNroOrdenReturnType
                    lpgFE.Url = lpgDireccionServicioTestURL

                    ' An empty ProxyUserName leaves the client's default proxy in place, and so
                    ' does Nothing, because VB compares a Nothing string equal to "". Any other
                    ' name makes proxydatos() supply the proxy.
                    If ProxyUserName = "" Then
                    Else
                        lpgFE.Proxy = proxydatos()
                    End If
                    ' CLng(strPtoEmision) runs inside the Try, so a non-numeric emission point is
                    ' reported as code 6, not 55. A fractional string is rounded to the nearest
                    ' even number on ties, so "2.5" sends 2.
                    respuesta = lpgFE.liquidacionUltimoNroOrdenConsultar(lauthentype, CLng(strPtoEmision))

                    ' A null response sets no code and no message, so iUltimoNumeroError stays 0
                    ' and the caller sees "0" with nothing to mark it as a failure.
                    If respuesta Is Nothing Then
                        bResultado = False
                        ' Exit Try jumps past End Try, so the nroOrden read below is skipped and
                        ' ultimoNroOrden stays 0.
                        Exit Try
                    End If

                    ' aplicamos el ultimo numero de liquidacion en la variable para devolver
                    If respuesta.nroOrdenSpecified = True Then
                        ' The Specified flag tells whether the element arrived in the reply;
                        ' without this check an absent order number would be read as the type's
                        ' default value.
                        ultimoNroOrden = respuesta.nroOrden
                    End If

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    ' Code 6 covers every exception raised by the call or by the conversions
                    ' inside this block, such as network errors, SOAP faults and bad strPtoEmision
                    ' text.
                    iUltimoNumeroError = 6
                    bResultado = False
                End Try
            End If
        Else
            ' variable de authentificacion
            Dim lauthentype As New lpgAFIP.LpgAuthType
            Try
                lauthentype.cuit = CLng(cuit)
                lauthentype.token = lpgtoken
                lauthentype.sign = lpgSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bResultado = False
            End Try
            ' ejecutamos
            If bResultado = True Then
                Try
                    Dim lpgFE As New lpgAFIP.LpgService
                    Dim respuesta As lpgAFIP.LpgLiqUltNroOrdenReturnType
                    lpgFE.Url = lpgDireccionServicioURL

                    If ProxyUserName = "" Then
                    Else
                        lpgFE.Proxy = proxydatos()
                    End If
                    ' This is the same call as the test branch; only the client type and URL
                    ' differ.
                    respuesta = lpgFE.liquidacionUltimoNroOrdenConsultar(lauthentype, CLng(strPtoEmision))

                    If respuesta Is Nothing Then
                        bResultado = False
                        Exit Try
                    End If

                    ' aplicamos el ultimo numero de liquidacion en la variable para devolver
                    If respuesta.nroOrdenSpecified = True Then
                        ultimoNroOrden = respuesta.nroOrden
                    End If

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 6
                    bResultado = False
                End Try
            End If
        End If

        ' ultimoNroOrden stays 0 unless nroOrden is specified, so "0" is the result of every path
        ' below the version checks that gets no number.
        lpgliquidacionUltimoNroOrdenConsultarS = ultimoNroOrden.ToString()

    End Function

    ''' <summary>
    ''' Returns True when the campaign query completes, and False on a credential error, an
    ''' exception or a null response. Entries land in alpgLista[0 .. lpgListaItemCantidad-1]. Errors
    ''' that the service reports in the response do not make the result False.
    ''' </summary>
    Public Function lpgcampaniasConsultar() As Boolean

        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim bResultado As Boolean = True

        ' Resetting both counters before the call means that after any failure the caller sees an
        ' empty list, not the previous call's count.
        lpgListaItemCantidad = 0
        lpgErrorItemCantidad = 0
        ' The loop index is declared once and used by both branches.
        Dim li As Integer
        If Modo = modoFiscal.Test Then
            ' variable de authentificacion
            Dim lauthentype As New lpgAFIPTest.LpgAuthType
            Try
                lauthentype.cuit = CLng(cuit)
                lauthentype.token = lpgtoken
                lauthentype.sign = lpgSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bResultado = False
            End Try
            ' ejecutamos
            If bResultado = True Then
                Try
                    Dim lpgFE As New lpgAFIPTest.LpgService
                    Dim respuesta As lpgAFIPTest.LpgCampaniaReturnType
                    lpgFE.Url = lpgDireccionServicioTestURL

                    If ProxyUserName = "" Then
                    Else
                        lpgFE.Proxy = proxydatos()
                    End If
                    ' Campaigns need only the credentials, with no filter argument.
                    respuesta = lpgFE.campaniasConsultar(lauthentype)

                    If respuesta Is Nothing Then
                        ' A null response returns False but leaves iUltimoNumeroError at 0 and the
                        ' message empty; that combination is how a caller can recognise this case.
                        bResultado = False
                        Exit Try
                    End If

                    ' cargamos la lista de campañas para devolver
                    If respuesta.campanias IsNot Nothing Then
                        ' alpgLista must already hold at least this many slots. An index past its
                        ' bounds throws inside the loop and ends in the catch with code 6, while
                        ' lpgListaItemCantidad already holds the full response length.
                        lpgListaItemCantidad = respuesta.campanias.Length
                        For li = 0 To lpgListaItemCantidad - 1
                            ' Entries are overwritten in place by index, and slots past the new
                            ' count are not cleared. For example, a call returning 5 items after
                            ' one returning 8 leaves slots 5 to 7 holding the earlier data, so
                            ' only the counted prefix is valid.
                            alpgLista(li).codigo = respuesta.campanias(li).codigo
                            alpgLista(li).descripcion = respuesta.campanias(li).descripcion
                        Next
                    End If

                    ' aplicar los errores en la lista de errores
                    If respuesta.errores IsNot Nothing Then lpgCargarErrores(respuesta.errores, 0)
                    ' Both error arrays go to the same loader with the same second argument.
                    ' bResultado is not touched, so True only means the call completed, not that
                    ' the service accepted it.
                    If respuesta.erroresFormato IsNot Nothing Then lpgCargarErrores(respuesta.erroresFormato, 0)

                Catch ex As Exception
                    ' This catch also receives exceptions raised by the list copy and by the error
                    ' loader, so code 6 does not always mean the network call itself failed.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 6
                    bResultado = False
                End Try
            End If
        Else
            ' variable de authentificacion
            Dim lauthentype As New lpgAFIP.LpgAuthType
            Try
                lauthentype.cuit = CLng(cuit)
                lauthentype.token = lpgtoken
                lauthentype.sign = lpgSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bResultado = False
            End Try
            ' ejecutamos
            If bResultado = True Then
                Try
                    Dim lpgFE As New lpgAFIP.LpgService
                    Dim respuesta As lpgAFIP.LpgCampaniaReturnType
                    lpgFE.Url = lpgDireccionServicioURL

                    If ProxyUserName = "" Then
                    Else
                        lpgFE.Proxy = proxydatos()
                    End If
                    ' The production call is identical apart from the client namespace and URL set
                    ' above.
                    respuesta = lpgFE.campaniasConsultar(lauthentype)

                    If respuesta Is Nothing Then
                        bResultado = False
                        Exit Try
                    End If

                    ' cargamos la lista de campañas para devolver
                    If respuesta.campanias IsNot Nothing Then
                        lpgListaItemCantidad = respuesta.campanias.Length
                        For li = 0 To lpgListaItemCantidad - 1
                            alpgLista(li).codigo = respuesta.campanias(li).codigo
                            alpgLista(li).descripcion = respuesta.campanias(li).descripcion
                        Next
                    End If

                    ' aplicar los errores en la lista de errores
                    If respuesta.errores IsNot Nothing Then lpgCargarErroresReal(respuesta.errores, 0)
                    ' The production branch sends errors to lpgCargarErroresReal instead of
                    ' lpgCargarErrores; that is the only behavioural difference from the test
                    ' branch besides the client and URL.
                    If respuesta.erroresFormato IsNot Nothing Then lpgCargarErroresReal(respuesta.erroresFormato, 0)

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 6
                    bResultado = False
                End Try
            End If
        End If

        ' The result reflects only whether credentials were built, no exception occurred and a
        ' response arrived.
        lpgcampaniasConsultar = bResultado
    End Function


    ''' <summary>
    ''' Returns True when the grain-type query completes, and False on a credential error, an
    ''' exception or a null response. Grain codes and descriptions land in alpgLista[0 ..
    ''' lpgListaItemCantidad-1], and service-reported errors go to the error loader without changing
    ''' the result.
    ''' </summary>
    Public Function lpgtipoGranoConsultar() As Boolean

        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim bResultado As Boolean = True

        lpgListaItemCantidad = 0
        ' Both counters start at zero so a failed call never presents a stale list or error count.
        lpgErrorItemCantidad = 0
        Dim li As Integer
        If Modo = modoFiscal.Test Then
            ' variable de authentificacion
            Dim lauthentype As New lpgAFIPTest.LpgAuthType
            Try
                lauthentype.cuit = CLng(cuit)
                lauthentype.token = lpgtoken
                lauthentype.sign = lpgSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bResultado = False
            End Try
            ' ejecutamos
            If bResultado = True Then
                Try
                    Dim lpgFE As New lpgAFIPTest.LpgService
                    Dim respuesta As lpgAFIPTest.LpgTipoGranoReturnType
                    lpgFE.Url = lpgDireccionServicioTestURL

                    If ProxyUserName = "" Then
                    Else
                        lpgFE.Proxy = proxydatos()
                    End If
                    ' Grain types, like campaigns, are requested with the credentials alone.
                    respuesta = lpgFE.tipoGranoConsultar(lauthentype)

                    If respuesta Is Nothing Then
                        ' A null response returns False with no error code set, the same as in the
                        ' other queries here.
                        bResultado = False
                        Exit Try
                    End If

                    ' cargamos la lista de granos para devolver
                    If respuesta.granos IsNot Nothing Then
                        ' The same alpgLista capacity rule applies: the array must have at least
                        ' granos.Length slots or the loop throws into the code 6 catch.
                        lpgListaItemCantidad = respuesta.granos.Length
                        For li = 0 To lpgListaItemCantidad - 1
                            alpgLista(li).codigo = respuesta.granos(li).codigo
                            alpgLista(li).descripcion = respuesta.granos(li).descripcion
                        Next
                    End If

                    ' aplicar los errores en la lista de errores
                    If respuesta.errores IsNot Nothing Then lpgCargarErrores(respuesta.errores, 0)
                    ' Service errors are loaded but leave bResultado True.
                    If respuesta.erroresFormato IsNot Nothing Then lpgCargarErrores(respuesta.erroresFormato, 0)

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 6
                    bResultado = False
                End Try
            End If
        Else
            ' variable de authentificacion
            Dim lauthentype As New lpgAFIP.LpgAuthType
            Try
                lauthentype.cuit = CLng(cuit)
                lauthentype.token = lpgtoken
                lauthentype.sign = lpgSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bResultado = False
            End Try
            ' ejecutamos
            If bResultado = True Then
                Try
                    Dim lpgFE As New lpgAFIP.LpgService
                    Dim respuesta As lpgAFIP.LpgTipoGranoReturnType
                    lpgFE.Url = lpgDireccionServicioURL

                    If ProxyUserName = "" Then
                    Else
                        lpgFE.Proxy = proxydatos()
                    End If
                    ' The production branch performs the same grain-type request through the
                    ' production client.
                    respuesta = lpgFE.tipoGranoConsultar(lauthentype)

                    If respuesta Is Nothing Then
                        bResultado = False
                        Exit Try
                    End If

                    ' cargamos la lista de granos para devolver
                    If respuesta.granos IsNot Nothing Then
                        lpgListaItemCantidad = respuesta.granos.Length
                        For li = 0 To lpgListaItemCantidad - 1
                            alpgLista(li).codigo = respuesta.granos(li).codigo
                            alpgLista(li).descripcion = respuesta.granos(li).descripcion
                        Next
                    End If

                    ' aplicar los errores en la lista de errores
                    If respuesta.errores IsNot Nothing Then lpgCargarErroresReal(respuesta.errores, 0)
                    ' The production branch uses lpgCargarErroresReal for both error arrays.
                    If respuesta.erroresFormato IsNot Nothing Then lpgCargarErroresReal(respuesta.erroresFormato, 0)

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 6
                    bResultado = False
                End Try
            End If
        End If

        ' True here does not mean the list is non-empty; a reply with no granos array returns True
        ' with lpgListaItemCantidad at 0.
        lpgtipoGranoConsultar = bResultado
    End Function

    ''' <summary>
    ''' Returns True when the reference-grade query completes, and False on a credential error, an
    ''' exception or a null response. Each returned grade's code and description is copied into
    ''' alpgLista, while the valor of those slots is left untouched.
    ''' </summary>
    Public Function lpgcodigoGradoReferenciaConsultar() As Boolean

        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim bResultado As Boolean = True

        ' The reset here also makes a failed call report zero items instead of the count from a
        ' previous query.
        lpgListaItemCantidad = 0
        lpgErrorItemCantidad = 0
        Dim li As Integer
        If Modo = modoFiscal.Test Then
            ' variable de authentificacion
            Dim lauthentype As New lpgAFIPTest.LpgAuthType
            Try
                lauthentype.cuit = CLng(cuit)
                lauthentype.token = lpgtoken
                lauthentype.sign = lpgSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bResultado = False
            End Try
            ' ejecutamos
            If bResultado = True Then
                Try
                    Dim lpgFE As New lpgAFIPTest.LpgService
                    Dim respuesta As lpgAFIPTest.LpgGradoRefReturnType
                    lpgFE.Url = lpgDireccionServicioTestURL

                    If ProxyUserName = "" Then
                    Else
                        lpgFE.Proxy = proxydatos()
                    End If
                    ' The reference grades take no filter, only the credentials.
                    respuesta = lpgFE.codigoGradoReferenciaConsultar(lauthentype)

                    If respuesta Is Nothing Then
                        bResultado = False
                        Exit Try
                    End If

                    ' cargamos la lista de grados de referencia para devolver
                    If respuesta.gradosRef IsNot Nothing Then
                        ' The count is set before the copy loop, so if the loop throws part way,
                        ' lpgListaItemCantidad still holds the full length even though fewer slots
                        ' were written.
                        lpgListaItemCantidad = respuesta.gradosRef.Length
                        For li = 0 To lpgListaItemCantidad - 1
                            alpgLista(li).codigo = respuesta.gradosRef(li).codigo
                            alpgLista(li).descripcion = respuesta.gradosRef(li).descripcion
                        Next
                    End If

                    ' aplicar los errores en la lista de errores
                    If respuesta.errores IsNot Nothing Then lpgCargarErrores(respuesta.errores, 0)
                    ' Format errors and service errors are loaded the same way and leave the
                    ' result True.
                    If respuesta.erroresFormato IsNot Nothing Then lpgCargarErrores(respuesta.erroresFormato, 0)

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 6
                    bResultado = False
                End Try
            End If
        Else
            ' variable de authentificacion
            Dim lauthentype As New lpgAFIP.LpgAuthType
            Try
                lauthentype.cuit = CLng(cuit)
                lauthentype.token = lpgtoken
                lauthentype.sign = lpgSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bResultado = False
            End Try
            ' ejecutamos
            If bResultado = True Then
                Try
                    Dim lpgFE As New lpgAFIP.LpgService
                    Dim respuesta As lpgAFIP.LpgGradoRefReturnType
                    lpgFE.Url = lpgDireccionServicioURL

                    If ProxyUserName = "" Then
                    Else
                        lpgFE.Proxy = proxydatos()
                    End If
                    ' This production request mirrors the test one.
                    respuesta = lpgFE.codigoGradoReferenciaConsultar(lauthentype)

                    If respuesta Is Nothing Then
                        bResultado = False
                        Exit Try
                    End If

                    ' cargamos la lista de grados de referencia para devolver
                    If respuesta.gradosRef IsNot Nothing Then
                        lpgListaItemCantidad = respuesta.gradosRef.Length
                        For li = 0 To lpgListaItemCantidad - 1
                            alpgLista(li).codigo = respuesta.gradosRef(li).codigo
                            alpgLista(li).descripcion = respuesta.gradosRef(li).descripcion
                        Next
                    End If

                    ' aplicar los errores en la lista de errores
                    If respuesta.errores IsNot Nothing Then lpgCargarErroresReal(respuesta.errores, 0)
                    ' lpgCargarErroresReal handles production errors for both arrays.
                    If respuesta.erroresFormato IsNot Nothing Then lpgCargarErroresReal(respuesta.erroresFormato, 0)

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 6
                    bResultado = False
                End Try
            End If
        End If

        ' The Boolean covers only completion; the item count and error fields carry the rest of
        ' the outcome.
        lpgcodigoGradoReferenciaConsultar = bResultado
    End Function

    ''' <summary>
    ''' Returns True when the delivered-grade query for one grain type completes. Unlike the other
    ''' lists, each entry here also fills valor, and strcodGrano must be numeric text.
    ''' </summary>
    Public Function lpgcodigoGradoEntregadoXTipoGranoConsultar(ByVal strcodGrano As String) As Boolean

        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim bResultado As Boolean = True

        lpgListaItemCantidad = 0
        ' Counters are reset before the credential step, so even a code 55 failure leaves an empty
        ' list.
        lpgErrorItemCantidad = 0
        Dim li As Integer
        If Modo = modoFiscal.Test Then
            ' variable de authentificacion
            Dim lauthentype As New lpgAFIPTest.LpgAuthType
            Try
                lauthentype.cuit = CLng(cuit)
                lauthentype.token = lpgtoken
                lauthentype.sign = lpgSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bResultado = False
            End Try
            ' ejecutamos
            If bResultado = True Then
                Try
                    Dim lpgFE As New lpgAFIPTest.LpgService
                    Dim respuesta As lpgAFIPTest.LpgGradoEntReturnType
                    lpgFE.Url = lpgDireccionServicioTestURL

                    If ProxyUserName = "" Then
                    Else
                        lpgFE.Proxy = proxydatos()
                    End If
                    ' CLng(strcodGrano) runs inside the Try, so a non-numeric grain code becomes
                    ' code 6 after the credentials have already been built successfully.
                    respuesta = lpgFE.codigoGradoEntregadoXTipoGranoConsultar(lauthentype, CLng(strcodGrano))

                    If respuesta Is Nothing Then
                        bResultado = False
                        Exit Try
                    End If

                    ' cargamos la lista de grados entregados para devolver
                    If respuesta.gradoEnt IsNot Nothing Then
                        lpgListaItemCantidad = respuesta.gradoEnt.Length
                        For li = 0 To lpgListaItemCantidad - 1
                            ' Code and description come from the nested codigoDescripcion object.
                            ' If that object is null the access throws, the catch records code 6,
                            ' and lpgListaItemCantidad keeps the full length.
                            alpgLista(li).codigo = respuesta.gradoEnt(li).codigoDescripcion.codigo
                            alpgLista(li).descripcion = respuesta.gradoEnt(li).codigoDescripcion.descripcion
                            ' Only this query writes valor. Slots later refilled by the other
                            ' lists here keep the valor last written by this method, so valor is
                            ' meaningful only right after this call.
                            alpgLista(li).valor = respuesta.gradoEnt(li).valor
                        Next
                    End If

                    ' aplicar los errores en la lista de errores
                    If respuesta.errores IsNot Nothing Then lpgCargarErrores(respuesta.errores, 0)
                    ' Errors do not change bResultado here either.
                    If respuesta.erroresFormato IsNot Nothing Then lpgCargarErrores(respuesta.erroresFormato, 0)

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 6
                    bResultado = False
                End Try
            End If
        Else
            ' variable de authentificacion
            Dim lauthentype As New lpgAFIP.LpgAuthType
            Try
                lauthentype.cuit = CLng(cuit)
                lauthentype.token = lpgtoken
                lauthentype.sign = lpgSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bResultado = False
            End Try
            ' ejecutamos
            If bResultado = True Then
                Try
                    Dim lpgFE As New lpgAFIP.LpgService
                    Dim respuesta As lpgAFIP.LpgGradoEntReturnType
                    lpgFE.Url = lpgDireccionServicioURL

                    If ProxyUserName = "" Then
                    Else
                        lpgFE.Proxy = proxydatos()
                    End If
                    ' The production request uses the same CLng conversion and the same code 6
                    ' failure.
                    respuesta = lpgFE.codigoGradoEntregadoXTipoGranoConsultar(lauthentype, CLng(strcodGrano))

                    If respuesta Is Nothing Then
                        bResultado = False
                        Exit Try
                    End If

                    ' cargamos la lista de grados entregados para devolver
                    If respuesta.gradoEnt IsNot Nothing Then
                        lpgListaItemCantidad = respuesta.gradoEnt.Length
                        For li = 0 To lpgListaItemCantidad - 1
                            alpgLista(li).codigo = respuesta.gradoEnt(li).codigoDescripcion.codigo
                            alpgLista(li).descripcion = respuesta.gradoEnt(li).codigoDescripcion.descripcion
                            ' The production branch copies valor in the same way.
                            alpgLista(li).valor = respuesta.gradoEnt(li).valor
                        Next
                    End If

                    ' aplicar los errores en la lista de errores
                    If respuesta.errores IsNot Nothing Then lpgCargarErroresReal(respuesta.errores, 0)
                    ' The production branch sends both error arrays to lpgCargarErroresReal.
                    If respuesta.erroresFormato IsNot Nothing Then lpgCargarErroresReal(respuesta.erroresFormato, 0)

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 6
                    bResultado = False
                End Try
            End If
        End If

        ' The result is True for a completed call even when the service returned no grades or
        ' reported errors.
        lpgcodigoGradoEntregadoXTipoGranoConsultar = bResultado
    End Function

    ''' <summary>
    ''' Returns True when the deposit certificate type query completes, and False on a credential
    ''' error, an exception or a null response. Types land in alpgLista up to lpgListaItemCantidad.
    ''' </summary>
    Public Function lpgtipoCertificadoDepositoConsultar() As Boolean

        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim bResultado As Boolean = True

        ' The same up-front reset keeps a failed call from exposing an earlier list.
        lpgListaItemCantidad = 0
        lpgErrorItemCantidad = 0
        Dim li As Integer
        If Modo = modoFiscal.Test Then
            ' variable de authentificacion
            Dim lauthentype As New lpgAFIPTest.LpgAuthType
            Try
                lauthentype.cuit = CLng(cuit)
                lauthentype.token = lpgtoken
                lauthentype.sign = lpgSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bResultado = False
            End Try
            ' ejecutamos
            If bResultado = True Then
                Try
                    Dim lpgFE As New lpgAFIPTest.LpgService
                    Dim respuesta As lpgAFIPTest.LpgTipoCertDepReturnType
                    lpgFE.Url = lpgDireccionServicioTestURL

                    If ProxyUserName = "" Then
                    Else
                        lpgFE.Proxy = proxydatos()
                    End If
                    ' Certificate types are requested with credentials only.
                    respuesta = lpgFE.tipoCertificadoDepositoConsultar(lauthentype)

                    If respuesta Is Nothing Then
                        bResultado = False
                        Exit Try
                    End If

                    ' cargamos la lista de tipos de certificado para devolver
                    If respuesta.tiposCertDep IsNot Nothing Then
                        ' alpgLista must have at least tiposCertDep.Length slots; a shortfall
                        ' throws into the code 6 catch, with the count already set.
                        lpgListaItemCantidad = respuesta.tiposCertDep.Length
                        For li = 0 To lpgListaItemCantidad - 1
                            alpgLista(li).codigo = respuesta.tiposCertDep(li).codigo
                            alpgLista(li).descripcion = respuesta.tiposCertDep(li).descripcion
                        Next
                    End If

                    ' aplicar los errores en la lista de errores
                    If respuesta.errores IsNot Nothing Then lpgCargarErrores(respuesta.errores, 0)
                    ' Errors are loaded but the result stays True.
                    If respuesta.erroresFormato IsNot Nothing Then lpgCargarErrores(respuesta.erroresFormato, 0)

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 6
                    bResultado = False
                End Try
            End If
        Else
            ' variable de authentificacion
            Dim lauthentype As New lpgAFIP.LpgAuthType
            Try
                lauthentype.cuit = CLng(cuit)
                lauthentype.token = lpgtoken
                lauthentype.sign = lpgSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bResultado = False
            End Try
            ' ejecutamos
            If bResultado = True Then
                Try
                    Dim lpgFE As New lpgAFIP.LpgService
                    Dim respuesta As lpgAFIP.LpgTipoCertDepReturnType
                    lpgFE.Url = lpgDireccionServicioURL

                    If ProxyUserName = "" Then
                    Else
                        lpgFE.Proxy = proxydatos()
                    End If
                    ' The production request matches the test one.
                    respuesta = lpgFE.tipoCertificadoDepositoConsultar(lauthentype)

                    If respuesta Is Nothing Then
                        bResultado = False
                        Exit Try
                    End If

                    ' cargamos la lista de tipos de certificado para devolver
                    If respuesta.tiposCertDep IsNot Nothing Then
                        lpgListaItemCantidad = respuesta.tiposCertDep.Length
                        For li = 0 To lpgListaItemCantidad - 1
                            alpgLista(li).codigo = respuesta.tiposCertDep(li).codigo
                            alpgLista(li).descripcion = respuesta.tiposCertDep(li).descripcion
                        Next
                    End If

                    ' aplicar los errores en la lista de errores
                    If respuesta.errores IsNot Nothing Then lpgCargarErroresReal(respuesta.errores, 0)
                    ' Production errors go to lpgCargarErroresReal.
                    If respuesta.erroresFormato IsNot Nothing Then lpgCargarErroresReal(respuesta.erroresFormato, 0)

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 6
                    bResultado = False
                End Try
            End If
        End If

        ' As in the other queries, True means only that a response arrived without an exception.
        lpgtipoCertificadoDepositoConsultar = bResultado
    End Function

End Class
