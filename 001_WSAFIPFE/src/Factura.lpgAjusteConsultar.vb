' Queries the LPG adjustment web service for one adjustment, either by contract number or by
' emission point and order number, and copies the reply into shared fields of Factura. Each query
' clears the last error, the item counters and the earlier responses, picks the test or production
' service proxy from Modo, authenticates with cuit, lpgtoken and lpgSign, and calls the service.
' Service-reported errors go to lpgCargarErrores or lpgCargarErroresReal, the raw adjustment goes
' to lpgRespuestaAjuste or lpgRespuestaAjusteReal, and a summary goes to lpgxRespuesta. When
' ArchivoXMLRecibido is set, the raw reply is also written there as XML, and the order-number
' query can save the returned PDF to lpgPDF. Except on the lpgVersion 1 path, the Boolean result
' tells whether a reply arrived, with details in strUltimoMensajeError and iUltimoNumeroError.
Imports System.ServiceModel
Imports System.Xml.Serialization
Imports System.IO


Partial Public Class Factura


#Region "Funciones para LPG AJUSTE de Cuenta"

    ''' <summary>
    ''' Returns True only when the service answered, and a True result can still carry service
    ''' errors that the caller must read from what the error loaders filled. False means the auth
    ''' setup threw (code 55), the call or the mapping threw (code 66), or the reply was Nothing,
    ''' and in that last case the message and code stay cleared.
    ''' </summary>
    Public Function lpgAjustePorContratoConsultar(ByVal cNumeroContrato As String) As Boolean

        ' All per-call state is reset first, so a message, code, counter or adjustment from an
        ' earlier query is never read as this call's result.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        lpgListaItemCantidad = 0
        lpgErrorItemCantidad = 0
        lpgRespuestaAjuste = Nothing
        lpgRespuestaAjusteReal = Nothing
        lpgxRespuesta = Nothing
        Dim iResult As Boolean = True

        Dim i As Integer = 0
        ' Test mode uses the lpgAFIPTest proxy types and lpgDireccionServicioTestURL, and every
        ' other Modo value uses lpgAFIP and lpgDireccionServicioURL. The two branches follow the
        ' same steps with separate generated types, so a change to one usually needs the same
        ' change in the other.
        If Modo = modoFiscal.Test Then

            Dim lpgAuth As New lpgAFIPTest.LpgAuthType

            ' If filling the auth object throws, the code becomes 55 and both the service call and
            ' the XML dump are skipped, because each of them sits under If iResult = True.
            Try

                lpgAuth.cuit = cuit
                lpgAuth.token = lpgtoken
                lpgAuth.sign = lpgSign

            Catch ex As Exception
                '' error al crear el objeto de autenticacion 
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                iResult = False
            End Try

            If iResult = True Then

                ' Declared outside the Try so the XML dump below can still serialize whatever was
                ' received, even when the mapping of the reply threw.
                Dim lpgres As lpgAFIPTest.LpgAjusteConsReturnType = Nothing
                Try


                    ' A new proxy is created on every call, so Url and Proxy settings never carry
                    ' over from one query to the next.
                    Dim lServicioTest As New lpgAFIPTest.LpgService

                    lServicioTest.Url = lpgDireccionServicioTestURL
                    ' An empty ProxyUserName leaves the proxy's default connection settings in
                    ' place, and any other value routes the call through proxydatos().
                    If ProxyUserName = "" Then
                    Else
                        lServicioTest.Proxy = proxydatos()
                    End If
                    Dim cptoEmisionN As Long

                    ' Implicit String-to-Long conversion: "1234" becomes 1234, while empty or
                    ' non-numeric text throws here and the call ends with code 66.
                    cptoEmisionN = cNumeroContrato

                    lpgres = lServicioTest.ajustePorContratoConsultar(lpgAuth, cptoEmisionN)

                    ' A Nothing reply returns False without setting any message or error code.
                    If lpgres Is Nothing Then
                        '' no hay respuesta del web service!
                        iResult = False
                    Else

                        ' True here only means a reply arrived. Business errors and format errors
                        ' are loaded below and do not change the result.
                        iResult = True

                        ' errores and erroresFormato are loaded separately, each tagged with its
                        ' TipoError, so a caller can tell business errors apart from
                        ' request-format errors.
                        If lpgres.errores IsNot Nothing Then
                            lpgCargarErrores(lpgres.errores, TipoError.Errores)
                        End If
                        If lpgres.erroresFormato IsNot Nothing Then
                            lpgCargarErrores(lpgres.erroresFormato, TipoError.ErroresFormato)
                        End If

                        ' When the reply has no ajusteUnificado, for example when only errors came
                        ' back, lpgRespuestaAjuste and lpgxRespuesta keep the values cleared at
                        ' the start.
                        If lpgres.ajusteUnificado IsNot Nothing Then
                            lpgRespuestaAjuste = lpgres.ajusteUnificado

                            lpgxRespuesta.codTipoOperacion = lpgres.ajusteUnificado.codTipoOperacion
                            ' coe is copied only when the reply marks it as present, and otherwise
                            ' the summary keeps its cleared value.
                            If lpgres.ajusteUnificado.coeSpecified = True Then
                                lpgxRespuesta.coe = lpgres.ajusteUnificado.coe
                            End If
                            ' In the test branch coeAjustado is taken when it is non-zero and also
                            ' when coeAjustadoSpecified is set, so either condition fills it.
                            If lpgres.ajusteUnificado.coeAjustado <> 0 Then
                                lpgxRespuesta.coeAjustado = lpgres.ajusteUnificado.coeAjustado
                            End If
                            lpgxRespuesta.numeroContrato = lpgres.ajusteUnificado.nroContrato
                            lpgxRespuesta.nroOrden = lpgres.ajusteUnificado.nroOrden
                            lpgxRespuesta.estado = lpgres.ajusteUnificado.estado
                            lpgxRespuesta.ptoemision = lpgres.ajusteUnificado.ptoEmision
                            If lpgres.ajusteUnificado.coeAjustadoSpecified = True Then
                                lpgxRespuesta.coeAjustado = lpgres.ajusteUnificado.coeAjustado
                            End If

                            If lpgres.ajusteUnificado.coeSpecified = True Then
                                lpgxRespuesta.coe = lpgres.ajusteUnificado.coe
                            End If
                            lpgxRespuesta.numeroContrato = lpgres.ajusteUnificado.nroContrato

                            ' subTotalGeneral is read only when totalesUnificados exists, and the
                            ' Is Nothing check further down zeroes subtotal in the other case.
                            If lpgres.ajusteUnificado.totalesUnificados IsNot Nothing Then
                                lpgxRespuesta.subtotal = lpgres.ajusteUnificado.totalesUnificados.subTotalGeneral
                                lpgxRespuesta.subtotal = lpgres.ajusteUnificado.totalesUnificados.subTotalGeneral
                            End If

                            ' The net amount is the debit total minus the credit total.
                            ' Convert.ToBoolean on a number is True for any non-zero value, so a
                            ' side whose total is zero is skipped. Example: debit 1000 and credit
                            ' 300 give 700, a credit of 300 alone gives -300, and neither side
                            ' gives 0.
                            lpgxRespuesta.totalNetoAPagar = 0
                            If Not lpgres.ajusteUnificado.ajusteDebito Is Nothing Then
                                If Convert.ToBoolean(lpgres.ajusteUnificado.ajusteDebito.totalNetoAPagar) Then
                                    lpgxRespuesta.totalNetoAPagar = lpgres.ajusteUnificado.ajusteDebito.totalNetoAPagar
                                End If
                            End If
                            If Not lpgres.ajusteUnificado.ajusteCredito Is Nothing Then
                                If Convert.ToBoolean(lpgres.ajusteUnificado.ajusteCredito.totalNetoAPagar) Then
                                    lpgxRespuesta.totalNetoAPagar = lpgxRespuesta.totalNetoAPagar - lpgres.ajusteUnificado.ajusteCredito.totalNetoAPagar
                                End If
                            End If
                            If lpgres.ajusteUnificado.totalesUnificados Is Nothing Then
                                lpgxRespuesta.subtotal = 0
                            Else
                                lpgRespuestaAjuste.totalesUnificados.pagoSCondicion = lpgres.ajusteUnificado.totalesUnificados.pagoSCondicion
                            End If
                        End If

                    End If

                Catch ex As Exception
                    ' Any exception from the proxy, the Long conversion or the mapping lands here
                    ' as code 66. Summary fields copied before the failure stay set.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    iResult = False
                End Try


                ' The raw reply is dumped whenever ArchivoXMLRecibido is non-empty, whether or not
                ' the call or the mapping succeeded, and StreamWriter replaces any existing file
                ' at that path. A failure here is recorded only in strArchivoXMLError and changes
                ' neither the return value nor the main error fields.
                If ArchivoXMLRecibido <> "" Then
                    Try

                        Dim SerLpgAjusteCons As New XmlSerializer(GetType(lpgAFIPTest.LpgAjusteConsReturnType))
                        Dim swlpgAjusteConsDetalle As New StreamWriter(ArchivoXMLRecibido)
                        SerLpgAjusteCons.Serialize(swlpgAjusteConsDetalle, lpgres)
                        swlpgAjusteConsDetalle.Close()

                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If

            End If

        Else

            ' The production branch repeats the test steps with lpgAFIP types, and it stores
            ' results through lpgCargarErroresReal and lpgRespuestaAjusteReal instead of the test
            ' counterparts.
            Dim lpgAuth As New lpgAFIP.LpgAuthType

            Try

                lpgAuth.cuit = cuit
                lpgAuth.token = lpgtoken
                lpgAuth.sign = lpgSign

            Catch ex As Exception
                '' error al crear el objeto de autenticacion 
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                iResult = False
            End Try

            If iResult = True Then

                Dim lpgres As lpgAFIP.LpgAjusteConsReturnType = Nothing

                Try


                    Dim lServicio As New lpgAFIP.LpgService

                    lServicio.Url = lpgDireccionServicioURL
                    If ProxyUserName = "" Then
                    Else
                        lServicio.Proxy = proxydatos()
                    End If
                    Dim cptoEmisionN As Long

                    ' The same implicit conversion as in the test branch, so non-numeric contract
                    ' text ends with code 66.
                    cptoEmisionN = cNumeroContrato

                    lpgres = lServicio.ajustePorContratoConsultar(lpgAuth, cptoEmisionN)
                    If lpgres Is Nothing Then
                        '' no hay respuesta del web service!
                        iResult = False
                    Else

                        iResult = True

                        If lpgres.errores IsNot Nothing Then
                            ' Production errors use lpgCargarErroresReal because the reply types
                            ' come from lpgAFIP rather than lpgAFIPTest.
                            lpgCargarErroresReal(lpgres.errores, TipoError.Errores)
                        End If
                        If lpgres.erroresFormato IsNot Nothing Then
                            lpgCargarErroresReal(lpgres.erroresFormato, TipoError.ErroresFormato)
                        End If


                        If lpgres.ajusteUnificado IsNot Nothing Then
                            lpgRespuestaAjusteReal = lpgres.ajusteUnificado

                            lpgxRespuesta.codTipoOperacion = lpgres.ajusteUnificado.codTipoOperacion
                            If lpgres.ajusteUnificado.coeSpecified = True Then
                                lpgxRespuesta.coe = lpgres.ajusteUnificado.coe
                            End If
                            lpgxRespuesta.numeroContrato = lpgres.ajusteUnificado.nroContrato
                            lpgxRespuesta.nroOrden = lpgres.ajusteUnificado.nroOrden
                            lpgxRespuesta.estado = lpgres.ajusteUnificado.estado
                            lpgxRespuesta.ptoemision = lpgres.ajusteUnificado.ptoEmision
                            ' In this branch coeAjustado is copied only when coeAjustadoSpecified
                            ' is set, with no separate non-zero check.
                            If lpgres.ajusteUnificado.coeAjustadoSpecified = True Then
                                lpgxRespuesta.coeAjustado = lpgres.ajusteUnificado.coeAjustado
                            End If

                            lpgxRespuesta.numeroContrato = lpgres.ajusteUnificado.nroContrato

                            If lpgres.ajusteUnificado.totalesUnificados IsNot Nothing Then
                                lpgxRespuesta.subtotal = lpgres.ajusteUnificado.totalesUnificados.subTotalGeneral
                                lpgxRespuesta.subtotal = lpgres.ajusteUnificado.totalesUnificados.subTotalGeneral
                            End If

                            ' The same debit-minus-credit rule as in the test branch, applied to
                            ' the production reply.
                            lpgxRespuesta.totalNetoAPagar = 0
                            If Not lpgres.ajusteUnificado.ajusteDebito Is Nothing Then
                                If Convert.ToBoolean(lpgres.ajusteUnificado.ajusteDebito.totalNetoAPagar) Then
                                    lpgxRespuesta.totalNetoAPagar = lpgres.ajusteUnificado.ajusteDebito.totalNetoAPagar
                                End If
                            End If
                            If Not lpgres.ajusteUnificado.ajusteCredito Is Nothing Then
                                If Convert.ToBoolean(lpgres.ajusteUnificado.ajusteCredito.totalNetoAPagar) Then
                                    lpgxRespuesta.totalNetoAPagar = lpgxRespuesta.totalNetoAPagar - lpgres.ajusteUnificado.ajusteCredito.totalNetoAPagar
                                End If
                            End If
                            If lpgres.ajusteUnificado.totalesUnificados Is Nothing Then
                                lpgxRespuesta.subtotal = 0
                            Else
                                lpgRespuestaAjusteReal.totalesUnificados.pagoSCondicion = lpgres.ajusteUnificado.totalesUnificados.pagoSCondicion
                            End If

                        End If

                    End If

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    iResult = False
                End Try

                ' The production reply is dumped with an XmlSerializer built for
                ' lpgAFIP.LpgAjusteConsReturnType, and errors go to strArchivoXMLError as above.
                If ArchivoXMLRecibido <> "" Then
                    Try

                        Dim SerLpgAjusteCons As New XmlSerializer(GetType(lpgAFIP.LpgAjusteConsReturnType))
                        Dim swlpgAjusteConsDetalle As New StreamWriter(ArchivoXMLRecibido)
                        SerLpgAjusteCons.Serialize(swlpgAjusteConsDetalle, lpgres)
                        swlpgAjusteConsDetalle.Close()

                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If

            End If

        End If

        ' The result comes from the last stage that set it: the auth setup, the reply check or the
        ' Catch. The XML dump never changes it.
        Return iResult

    End Function

#End Region

    ''' <summary>
    ''' Looks up one adjustment by emission point and order number. Apart from the lpgVersion 1
    ''' path, the steps, the meaning of the result and the error codes match the contract query,
    ''' with one addition: the returned PDF can be saved.
    ''' </summary>
    Public Function lpgAjustexNroConsultar(ByVal cptoEmision As String, ByVal cNumeroOrden As String) As Boolean
        ' With lpgVersion 1 the query goes to lsgConsultarXNroOrden and its result is returned
        ' unchanged. This happens before any state is cleared, so the reset below applies only to
        ' other versions.
        If lpgVersion = 1 Then
            Return lsgConsultarXNroOrden(cptoEmision, cNumeroOrden)
        End If
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        lpgListaItemCantidad = 0
        lpgErrorItemCantidad = 0
        lpgRespuestaAjuste = Nothing
        lpgRespuestaAjusteReal = Nothing
        lpgxRespuesta = Nothing
        Dim iResult As Boolean = True

        Dim i As Integer = 0
        If Modo = modoFiscal.Test Then

            Dim lpgAuth As New lpgAFIPTest.LpgAuthType

            Try

                lpgAuth.cuit = cuit
                lpgAuth.token = lpgtoken
                lpgAuth.sign = lpgSign

            Catch ex As Exception
                '' error al crear el objeto de autenticacion 
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                iResult = False
            End Try

            If iResult = True Then

                Dim lpgres As lpgAFIPTest.LpgAjusteConsReturnType = Nothing
                Try


                    ' A new test proxy is created per call, and the proxy rule is the same as in
                    ' the contract query: none when ProxyUserName is empty.
                    Dim lServicioTest As New lpgAFIPTest.LpgService

                    lServicioTest.Url = lpgDireccionServicioTestURL
                    If ProxyUserName = "" Then
                    Else
                        lServicioTest.Proxy = proxydatos()
                    End If
                    Dim cptoEmisionN As Long
                    Dim cNumeroOrdenN As Long
                    ' Both strings convert to Long implicitly, so non-numeric text in either one
                    ' throws and the call ends with code 66.
                    cptoEmisionN = cptoEmision
                    cNumeroOrdenN = cNumeroOrden

                    ' The reply has the same shape as the contract query's reply, plus the pdf
                    ' bytes used just below.
                    lpgres = lServicioTest.ajusteXNroOrdenConsultar(lpgAuth, cptoEmisionN, cNumeroOrdenN)

                    If lpgres Is Nothing Then
                        '' no hay respuesta del web service!
                        iResult = False
                    Else

                        ' The PDF is saved only when lpgPDF is non-empty and the reply carries PDF
                        ' bytes, and File.WriteAllBytes replaces any existing file. VB's Or
                        ' evaluates both sides, which works here because lpgres is already known
                        ' not to be Nothing. Since this runs before the errors and the adjustment
                        ' are loaded, a failed write jumps to the Catch with code 66 and leaves
                        ' them unloaded.
                        If lpgPDF = "" Or lpgres.pdf Is Nothing Then
                            ' no se indico ruta para pdf
                        Else
                            File.WriteAllBytes(lpgPDF, lpgres.pdf)
                        End If
                        iResult = True


                        If lpgres.errores IsNot Nothing Then
                            lpgCargarErrores(lpgres.errores, TipoError.Errores)
                        End If
                        If lpgres.erroresFormato IsNot Nothing Then
                            lpgCargarErrores(lpgres.erroresFormato, TipoError.ErroresFormato)
                        End If

                        If lpgres.ajusteUnificado IsNot Nothing Then
                            lpgRespuestaAjuste = lpgres.ajusteUnificado

                            lpgxRespuesta.codTipoOperacion = lpgres.ajusteUnificado.codTipoOperacion
                            If lpgres.ajusteUnificado.coeSpecified = True Then
                                lpgxRespuesta.coe = lpgres.ajusteUnificado.coe
                            End If
                            ' As in the contract query's test branch, coeAjustado is taken
                            ' whenever it is non-zero.
                            If lpgres.ajusteUnificado.coeAjustado <> 0 Then
                                lpgxRespuesta.coeAjustado = lpgres.ajusteUnificado.coeAjustado
                            End If


                            lpgRespuestaAjuste = lpgres.ajusteUnificado

                            lpgxRespuesta.codTipoOperacion = lpgres.ajusteUnificado.codTipoOperacion
                            lpgxRespuesta.numeroContrato = lpgres.ajusteUnificado.nroContrato
                            lpgxRespuesta.nroOrden = lpgres.ajusteUnificado.nroOrden
                            lpgxRespuesta.estado = lpgres.ajusteUnificado.estado
                            lpgxRespuesta.ptoemision = lpgres.ajusteUnificado.ptoEmision


                            lpgxRespuesta.numeroContrato = lpgres.ajusteUnificado.nroContrato
                            If lpgres.ajusteUnificado.totalesUnificados IsNot Nothing Then
                                lpgxRespuesta.subtotal = lpgres.ajusteUnificado.totalesUnificados.subTotalGeneral
                                lpgxRespuesta.subtotal = lpgres.ajusteUnificado.totalesUnificados.subTotalGeneral
                            End If

                            ' Net to pay follows the same rule as in the contract query: the
                            ' non-zero debit total minus the non-zero credit total.
                            lpgxRespuesta.totalNetoAPagar = 0
                            If Not lpgres.ajusteUnificado.ajusteDebito Is Nothing Then
                                If Convert.ToBoolean(lpgres.ajusteUnificado.ajusteDebito.totalNetoAPagar) Then
                                    lpgxRespuesta.totalNetoAPagar = lpgres.ajusteUnificado.ajusteDebito.totalNetoAPagar
                                End If
                            End If
                            If Not lpgres.ajusteUnificado.ajusteCredito Is Nothing Then
                                If Convert.ToBoolean(lpgres.ajusteUnificado.ajusteCredito.totalNetoAPagar) Then
                                    lpgxRespuesta.totalNetoAPagar = lpgxRespuesta.totalNetoAPagar - lpgres.ajusteUnificado.ajusteCredito.totalNetoAPagar
                                End If
                            End If
                            If lpgres.ajusteUnificado.totalesUnificados Is Nothing Then
                                lpgxRespuesta.subtotal = 0
                            Else
                                lpgRespuestaAjuste.totalesUnificados.pagoSCondicion = lpgres.ajusteUnificado.totalesUnificados.pagoSCondicion
                            End If

                        End If

                    End If

                Catch ex As Exception
                    ' Code 66 covers failures in the proxy call, the Long conversions, the PDF
                    ' write and the mapping alike, so strUltimoMensajeError is what tells them
                    ' apart.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    iResult = False
                End Try


                ' The XML dump runs after any failure as well, so a reply that arrived but could
                ' not be mapped or saved as PDF is still written to ArchivoXMLRecibido.
                If ArchivoXMLRecibido <> "" Then
                    Try

                        Dim SerLpgAjusteCons As New XmlSerializer(GetType(lpgAFIPTest.LpgAjusteConsReturnType))
                        Dim swlpgAjusteConsDetalle As New StreamWriter(ArchivoXMLRecibido)
                        SerLpgAjusteCons.Serialize(swlpgAjusteConsDetalle, lpgres)
                        swlpgAjusteConsDetalle.Close()

                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If

            End If

        Else

            ' The production branch of the order-number query uses lpgAFIP types,
            ' lpgDireccionServicioURL, lpgCargarErroresReal and lpgRespuestaAjusteReal.
            Dim lpgAuth As New lpgAFIP.LpgAuthType

            Try

                lpgAuth.cuit = cuit
                lpgAuth.token = lpgtoken
                lpgAuth.sign = lpgSign

            Catch ex As Exception
                '' error al crear el objeto de autenticacion 
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                iResult = False
            End Try

            If iResult = True Then

                Dim lpgres As lpgAFIP.LpgAjusteConsReturnType = Nothing

                Try


                    Dim lServicio As New lpgAFIP.LpgService

                    lServicio.Url = lpgDireccionServicioURL
                    If ProxyUserName = "" Then
                    Else
                        lServicio.Proxy = proxydatos()
                    End If
                    Dim cptoEmisionN As Long
                    Dim cNumeroOrdenN As Long
                    cptoEmisionN = cptoEmision
                    cNumeroOrdenN = cNumeroOrden

                    ' A Nothing reply here also returns False with no message or code set.
                    lpgres = lServicio.ajusteXNroOrdenConsultar(lpgAuth, cptoEmisionN, cNumeroOrdenN)
                    If lpgres Is Nothing Then
                        '' no hay respuesta del web service!
                        iResult = False
                    Else

                        ' iResult is set to True before the PDF write in this branch, but a write
                        ' failure still reaches the Catch, which sets it back to False.
                        iResult = True
                        If lpgPDF = "" Or lpgres.pdf Is Nothing Then
                            ' no se indico ruta para pdf
                        Else
                            File.WriteAllBytes(lpgPDF, lpgres.pdf)
                        End If


                        If lpgres.errores IsNot Nothing Then
                            lpgCargarErroresReal(lpgres.errores, TipoError.Errores)
                        End If
                        If lpgres.erroresFormato IsNot Nothing Then
                            lpgCargarErroresReal(lpgres.erroresFormato, TipoError.ErroresFormato)
                        End If


                        If lpgres.ajusteUnificado IsNot Nothing Then
                            lpgRespuestaAjusteReal = lpgres.ajusteUnificado

                            lpgxRespuesta.codTipoOperacion = lpgres.ajusteUnificado.codTipoOperacion
                            If lpgres.ajusteUnificado.coeSpecified = True Then
                                lpgxRespuesta.coe = lpgres.ajusteUnificado.coe
                            End If
                            ' Production copies coeAjustado only when coeAjustadoSpecified is set.
                            If lpgres.ajusteUnificado.coeAjustadoSpecified = True Then
                                lpgxRespuesta.coeAjustado = lpgres.ajusteUnificado.coeAjustado
                            End If


                            lpgRespuestaAjusteReal = lpgres.ajusteUnificado

                            lpgxRespuesta.codTipoOperacion = lpgres.ajusteUnificado.codTipoOperacion
                            If lpgres.ajusteUnificado.coeSpecified = True Then
                                lpgxRespuesta.coe = lpgres.ajusteUnificado.coe
                            End If
                            lpgxRespuesta.numeroContrato = lpgres.ajusteUnificado.nroContrato
                            lpgxRespuesta.nroOrden = lpgres.ajusteUnificado.nroOrden
                            lpgxRespuesta.estado = lpgres.ajusteUnificado.estado
                            lpgxRespuesta.ptoemision = lpgres.ajusteUnificado.ptoEmision

                            If lpgres.ajusteUnificado.coeSpecified = True Then
                                lpgxRespuesta.coe = lpgres.ajusteUnificado.coe
                            End If
                            lpgxRespuesta.numeroContrato = lpgres.ajusteUnificado.nroContrato

                            If lpgres.ajusteUnificado.totalesUnificados IsNot Nothing Then
                                lpgxRespuesta.subtotal = lpgres.ajusteUnificado.totalesUnificados.subTotalGeneral
                                lpgxRespuesta.subtotal = lpgres.ajusteUnificado.totalesUnificados.subTotalGeneral
                            End If

                            ' The production net amount is computed the same way: for example, a
                            ' debit of 500 and a credit of 0 give 500, because the zero credit is
                            ' skipped.
                            lpgxRespuesta.totalNetoAPagar = 0
                            If Not lpgres.ajusteUnificado.ajusteDebito Is Nothing Then
                                If Convert.ToBoolean(lpgres.ajusteUnificado.ajusteDebito.totalNetoAPagar) Then
                                    lpgxRespuesta.totalNetoAPagar = lpgres.ajusteUnificado.ajusteDebito.totalNetoAPagar
                                End If
                            End If
                            If Not lpgres.ajusteUnificado.ajusteCredito Is Nothing Then
                                If Convert.ToBoolean(lpgres.ajusteUnificado.ajusteCredito.totalNetoAPagar) Then
                                    lpgxRespuesta.totalNetoAPagar = lpgxRespuesta.totalNetoAPagar - lpgres.ajusteUnificado.ajusteCredito.totalNetoAPagar
                                End If
                            End If
                            If lpgres.ajusteUnificado.totalesUnificados Is Nothing Then
                                lpgxRespuesta.subtotal = 0
                            Else
                                lpgRespuestaAjusteReal.totalesUnificados.pagoSCondicion = lpgres.ajusteUnificado.totalesUnificados.pagoSCondicion
                            End If

                        End If


                    End If

                Catch ex As Exception
                    ' Any exception in the production call or mapping becomes code 66, and summary
                    ' fields copied before it stay as they were.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    iResult = False
                End Try

                ' The production dump uses the lpgAFIP reply type, and its errors go only to
                ' strArchivoXMLError.
                If ArchivoXMLRecibido <> "" Then
                    Try

                        Dim SerLpgAjusteCons As New XmlSerializer(GetType(lpgAFIP.LpgAjusteConsReturnType))
                        Dim swlpgAjusteConsDetalle As New StreamWriter(ArchivoXMLRecibido)
                        SerLpgAjusteCons.Serialize(swlpgAjusteConsDetalle, lpgres)
                        swlpgAjusteConsDetalle.Close()

                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If

            End If

        End If

        ' The returned value never reflects service-reported errors; callers check those through
        ' the loaded error lists.
        Return iResult

    End Function

End Class
