' Fetches the export parameter tables (export types, IncoTerms and destination countries) from the
' AFIP export web service and copies them into arrays on the Factura instance. Each public method
' checks xVersion and hands off to its "1" variant when it is 1. Otherwise it uses the xAFIPTest
' client in test mode, or the xAFIP client at xDireccionServicioURL in production. Every path
' keeps the same order: require a valid ticket, build the auth request from cuit, xtoken and
' xsign, call the service, store its error code and message, then copy the entries by index and
' set the item count. Failures are reported through the Boolean return and the shared error
' fields, not through exceptions.
Imports WSAFIPFE.ModuloComunes
Imports MySql.Data.MySqlClient
Imports System.Web.Services

Partial Public Class Factura

    'AFIP

    Public Function xFEGetPARAM_Tipo_expo() As Boolean
        ' Version 1 goes to a separate method that uses the xAFIP1 client in production; every
        ' other xVersion value falls through to the code below.
        If xVersion = 1 Then
            Return xFEGetPARAM_Tipo_expo1()
        End If
        ' result starts True and any failing step clears it; later steps check it, so a bad CUIT
        ' skips the service call entirely.
        Dim result As Boolean = True
        ' IndiceItem is reset before any check, so it is zero even when the call fails.
        IndiceItem = 0
        Dim ix As Integer = 0
        ' The count is set only after the service returns code 0; any failure before that point
        ' leaves it at 0, even if an earlier axTipo_expo array is still assigned.
        ixTipo_expoItemCantidad = 0
        ' Without a valid ticket the method returns False without touching iUltimoNumeroError or
        ' ixerrcode, so those still hold values from an earlier call.
        If xTicketValido Then
            ' The test and production branches use different generated client types that cannot be
            ' shared, so the request-building and copying code appears once per branch.
            If Modo = modoFiscal.Test Then
                ' The auth request carries the cuit, xtoken and xsign values held on this instance
                ' and is built anew on each call.
                Dim xClaveAcceso As New xAFIPTest.ClsFEXAuthRequest
                Try
                    ' CLng throws when cuit is empty or not numeric, for example "20-1234", and
                    ' that is reported as error 55; Token and Sign are plain assignments.
                    xClaveAcceso.Cuit = CLng(cuit)
                    xClaveAcceso.Token = xtoken
                    xClaveAcceso.Sign = xsign
                Catch err As Exception
                    iUltimoNumeroError = 55 ' Cuit no válida. Reportar al soporte técnico
                    strUltimoMensajeError = err.Message
                    result = False
                End Try
                ' This is reached with result still True only when the CUIT converted; the empty
                ' Else below does nothing.
                If result Then
                    Try
                        Dim servicio As New xAFIPTest.Service
                        ' The proxy is set only when a proxy user name is given; an empty name
                        ' leaves the client's default connection settings.
                        If ProxyUserName = "" Then
                        Else
                            servicio.Proxy = proxydatos()
                        End If
                        ' This test branch assigns neither Url nor Timeout, so the call uses
                        ' whatever endpoint and timeout the xAFIPTest client carries by default.
                        Dim xFEXResult As xAFIPTest.FEXResponse_Tex
                        xFEXResult = servicio.FEXGetPARAM_Tipo_Expo(xClaveAcceso)
                        ' The service reports its own errors inside the response. ixerrcode and
                        ' strxerrmsg are overwritten only once a response arrives, so a network
                        ' failure leaves the previous values in place.
                        ixerrcode = xFEXResult.FEXErr.ErrCode
                        strxerrmsg = xFEXResult.FEXErr.ErrMsg
                        ' A nonzero code returns False without setting iUltimoNumeroError; callers
                        ' must read ixerrcode and strxerrmsg to learn why.
                        If ixerrcode = 0 Then
                            ' If FEXResultGet is Nothing, reading Length throws and the call ends
                            ' as error 516. An empty array sets the count to 0 and the copy loop
                            ' runs no times.
                            ixTipo_expoItemCantidad = xFEXResult.FEXResultGet.Length
                            Me.axTipo_expo = New xTipo_expos(xTipo_expoItemCantidad - 1) {}
                            ' Each entry's id, description and validity from/to values are copied
                            ' to the same index in axTipo_expo.
                            For ix = 0 To ixTipo_expoItemCantidad - 1
                                axTipo_expo(ix).tex_id = xFEXResult.FEXResultGet(ix).Tex_Id
                                axTipo_expo(ix).tex_ds = xFEXResult.FEXResultGet(ix).Tex_Ds
                                axTipo_expo(ix).tex_Vig_Desde = xFEXResult.FEXResultGet(ix).Tex_vig_desde
                                axTipo_expo(ix).tex_Vig_hasta = xFEXResult.FEXResultGet(ix).Tex_vig_hasta
                            Next
                        Else
                            result = False
                        End If
                    Catch er As Exception
                        ' Any exception during the call or the copy, including a timeout or a
                        ' Nothing entry, is reported as error 516 with the exception text.
                        strUltimoMensajeError = er.Message
                        iUltimoNumeroError = 516 ' Error General
                        result = False
                    End Try
                Else

                End If
            Else
                ' Production branch: the same steps as above, but with the xAFIP client and an
                ' explicit endpoint and timeout.
                Dim xClaveAcceso As New xAFIP.ClsFEXAuthRequest
                Try
                    xClaveAcceso.Cuit = CLng(cuit)
                    xClaveAcceso.Token = xtoken
                    xClaveAcceso.Sign = xsign
                Catch err As Exception
                    iUltimoNumeroError = 55 ' Cuit no válida. Reportar al soporte técnico
                    strUltimoMensajeError = err.Message
                    result = False
                End Try
                If result Then
                    Try
                        Dim servicio As New xAFIP.Service
                        If ProxyUserName = "" Then
                        Else
                            servicio.Proxy = proxydatos()
                        End If
                        ' The endpoint comes from xDireccionServicioURL, not from the client's
                        ' built-in address.
                        servicio.Url = xDireccionServicioURL
                        ' A TimeOut of 0 keeps the client's default timeout; any other value is
                        ' passed on as is.
                        If TimeOut <> 0 Then
                            servicio.Timeout = TimeOut
                        End If
                        Dim xFEXResult As xAFIP.FEXResponse_Tex
                        xFEXResult = servicio.FEXGetPARAM_Tipo_Expo(xClaveAcceso)
                        ixerrcode = xFEXResult.FEXErr.ErrCode
                        strxerrmsg = xFEXResult.FEXErr.ErrMsg
                        ' On code 0 the count and array are replaced with the new response; on any
                        ' other code the count stays at the 0 set above.
                        If ixerrcode = 0 Then
                            ixTipo_expoItemCantidad = xFEXResult.FEXResultGet.Length
                            Me.axTipo_expo = New xTipo_expos(xTipo_expoItemCantidad - 1) {}
                            For ix = 0 To ixTipo_expoItemCantidad - 1
                                axTipo_expo(ix).tex_id = xFEXResult.FEXResultGet(ix).Tex_Id
                                axTipo_expo(ix).tex_ds = xFEXResult.FEXResultGet(ix).Tex_Ds
                                axTipo_expo(ix).tex_Vig_Desde = xFEXResult.FEXResultGet(ix).Tex_vig_desde
                                axTipo_expo(ix).tex_Vig_hasta = xFEXResult.FEXResultGet(ix).Tex_vig_hasta
                            Next ix
                        Else
                            result = False
                        End If
                    Catch er As Exception
                        strUltimoMensajeError = er.Message
                        iUltimoNumeroError = 516 ' Error General
                        result = False
                    End Try
                Else

                End If

            End If
        Else
            ' Covers the case where no ticket has been obtained or the ticket is no longer valid.
            result = False 'Ticket no valido
        End If
        Return result
    End Function
    ''' <summary>
    ''' Reached only through xFEGetPARAM_Tipo_expo when xVersion is 1. Its test branch matches the
    ''' one there; only the production branch changes client and address.
    ''' </summary>
    Friend Function xFEGetPARAM_Tipo_expo1() As Boolean
        Dim result As Boolean = True
        ' The index and count are reset just as in the public method, since callers reach this
        ' code in its place.
        IndiceItem = 0
        Dim ix As Integer = 0
        ixTipo_expoItemCantidad = 0
        If xTicketValido Then
            ' Test mode still uses the xAFIPTest client with its default endpoint and timeout.
            If Modo = modoFiscal.Test Then
                Dim xClaveAcceso As New xAFIPTest.ClsFEXAuthRequest
                Try
                    xClaveAcceso.Cuit = CLng(cuit)
                    xClaveAcceso.Token = xtoken
                    xClaveAcceso.Sign = xsign
                Catch err As Exception
                    iUltimoNumeroError = 55 ' Cuit no válida. Reportar al soporte técnico
                    strUltimoMensajeError = err.Message
                    result = False
                End Try
                If result Then
                    Try
                        Dim servicio As New xAFIPTest.Service
                        If ProxyUserName = "" Then
                        Else
                            servicio.Proxy = proxydatos()
                        End If
                        Dim xFEXResult As xAFIPTest.FEXResponse_Tex
                        xFEXResult = servicio.FEXGetPARAM_Tipo_Expo(xClaveAcceso)
                        ixerrcode = xFEXResult.FEXErr.ErrCode
                        strxerrmsg = xFEXResult.FEXErr.ErrMsg
                        If ixerrcode = 0 Then
                            ixTipo_expoItemCantidad = xFEXResult.FEXResultGet.Length
                            Me.axTipo_expo = New xTipo_expos(xTipo_expoItemCantidad - 1) {}
                            For ix = 0 To ixTipo_expoItemCantidad - 1
                                axTipo_expo(ix).tex_id = xFEXResult.FEXResultGet(ix).Tex_Id
                                axTipo_expo(ix).tex_ds = xFEXResult.FEXResultGet(ix).Tex_Ds
                                axTipo_expo(ix).tex_Vig_Desde = xFEXResult.FEXResultGet(ix).Tex_vig_desde
                                axTipo_expo(ix).tex_Vig_hasta = xFEXResult.FEXResultGet(ix).Tex_vig_hasta
                            Next
                        Else
                            result = False
                        End If
                    Catch er As Exception
                        strUltimoMensajeError = er.Message
                        iUltimoNumeroError = 516 ' Error General
                        result = False
                    End Try
                Else

                End If
            Else
                ' Production uses the xAFIP1 client types, whose request and response classes are
                ' distinct from those of xAFIP.
                Dim xClaveAcceso As New xAFIP1.ClsFEXAuthRequest
                Try
                    xClaveAcceso.Cuit = CLng(cuit)
                    xClaveAcceso.Token = xtoken
                    xClaveAcceso.Sign = xsign
                Catch err As Exception
                    iUltimoNumeroError = 55 ' Cuit no válida. Reportar al soporte técnico
                    strUltimoMensajeError = err.Message
                    result = False
                End Try
                If result Then
                    Try
                        Dim servicio As New xAFIP1.Service
                        If ProxyUserName = "" Then
                        Else
                            servicio.Proxy = proxydatos()
                        End If
                        ' xDireccionServicioURL1 is used here, so the two versions can point at
                        ' different endpoints.
                        servicio.Url = xDireccionServicioURL1
                        If TimeOut <> 0 Then
                            servicio.Timeout = TimeOut
                        End If
                        ' The response type differs from xAFIP's, but the fields read from it are
                        ' the same.
                        Dim xFEXResult As xAFIP1.FEXResponse_Tex
                        xFEXResult = servicio.FEXGetPARAM_Tipo_Expo(xClaveAcceso)
                        ixerrcode = xFEXResult.FEXErr.ErrCode
                        strxerrmsg = xFEXResult.FEXErr.ErrMsg
                        ' As elsewhere, a nonzero code gives False and the count stays 0.
                        If ixerrcode = 0 Then
                            ixTipo_expoItemCantidad = xFEXResult.FEXResultGet.Length
                            Me.axTipo_expo = New xTipo_expos(xTipo_expoItemCantidad - 1) {}
                            For ix = 0 To ixTipo_expoItemCantidad - 1
                                axTipo_expo(ix).tex_id = xFEXResult.FEXResultGet(ix).Tex_Id
                                axTipo_expo(ix).tex_ds = xFEXResult.FEXResultGet(ix).Tex_Ds
                                axTipo_expo(ix).tex_Vig_Desde = xFEXResult.FEXResultGet(ix).Tex_vig_desde
                                axTipo_expo(ix).tex_Vig_hasta = xFEXResult.FEXResultGet(ix).Tex_vig_hasta
                            Next ix
                        Else
                            result = False
                        End If
                    Catch er As Exception
                        strUltimoMensajeError = er.Message
                        iUltimoNumeroError = 516 ' Error General
                        result = False
                    End Try
                Else

                End If
            End If
        Else
            result = False 'Ticket no valido
        End If
        Return result
    End Function
    ''' <summary>
    ''' Follows the same pattern as xFEGetPARAM_Tipo_expo, but calls FEXGetPARAM_Incoterms and fills
    ''' axIncoTerms and ixIncoTermsItemCantidad.
    ''' </summary>
    Public Function xFEGetPARAM_IncoTerms() As Boolean
        ' Version 1 goes to xFEGetPARAM_IncoTerms1, whose test branch differs from this one.
        If xVersion = 1 Then
            Return xFEGetPARAM_IncoTerms1()
        End If
        Dim result As Boolean = True
        IndiceItem = 0
        Dim ix As Integer = 0
        ' The count is zeroed up front, so it is non-zero only after a response with code 0.
        ixIncoTermsItemCantidad = 0
        If xTicketValido Then
            If Modo = modoFiscal.Test Then
                Dim xClaveAcceso As New xAFIPTest.ClsFEXAuthRequest
                Try
                    xClaveAcceso.Cuit = CLng(cuit)
                    xClaveAcceso.Token = xtoken
                    xClaveAcceso.Sign = xsign
                Catch err As Exception
                    iUltimoNumeroError = 55 ' Cuit no válida. Reportar al soporte técnico
                    strUltimoMensajeError = err.Message
                    result = False
                End Try
                If result Then
                    Try
                        ' Like the other xAFIPTest branches, this one leaves the client's Url and
                        ' Timeout at their defaults.
                        Dim servicio As New xAFIPTest.Service
                        If ProxyUserName = "" Then
                        Else
                            servicio.Proxy = proxydatos()
                        End If
                        Dim xFEXResult As xAFIPTest.FEXResponse_Inc
                        xFEXResult = servicio.FEXGetPARAM_Incoterms(xClaveAcceso)
                        ixerrcode = xFEXResult.FEXErr.ErrCode
                        strxerrmsg = xFEXResult.FEXErr.ErrMsg
                        If ixerrcode = 0 Then
                            ' A missing FEXResultGet makes Length throw and ends as error 516. An
                            ' empty one sets the count to 0 and skips the loop.
                            ixIncoTermsItemCantidad = xFEXResult.FEXResultGet.Length
                            Me.axIncoTerms = New xIncotermss(xIncoTermsItemCantidad - 1) {}
                            ' Any Nothing entry makes the field reads below throw, so one bad
                            ' entry fails the whole call with 516.
                            For ix = 0 To ixIncoTermsItemCantidad - 1
                                axIncoTerms(ix).inc_id = xFEXResult.FEXResultGet(ix).Inc_Id
                                axIncoTerms(ix).inc_ds = xFEXResult.FEXResultGet(ix).Inc_Ds
                                axIncoTerms(ix).inc_Vig_Desde = xFEXResult.FEXResultGet(ix).Inc_vig_desde
                                axIncoTerms(ix).inc_Vig_hasta = xFEXResult.FEXResultGet(ix).Inc_vig_hasta
                            Next
                        Else
                            result = False
                        End If
                    Catch er As Exception
                        strUltimoMensajeError = er.Message
                        iUltimoNumeroError = 516 ' Error General
                        result = False
                    End Try
                Else

                End If
            Else
                ' Production branch: the xAFIP client at xDireccionServicioURL, with the optional
                ' timeout.
                Dim xClaveAcceso As New xAFIP.ClsFEXAuthRequest
                Try
                    xClaveAcceso.Cuit = CLng(cuit)
                    xClaveAcceso.Token = xtoken
                    xClaveAcceso.Sign = xsign
                Catch err As Exception
                    iUltimoNumeroError = 55 ' Cuit no válida. Reportar al soporte técnico
                    strUltimoMensajeError = err.Message
                    result = False
                End Try
                If result Then
                    Try
                        Dim servicio As New xAFIP.Service
                        If ProxyUserName = "" Then
                        Else
                            servicio.Proxy = proxydatos()
                        End If
                        ' This is the same production endpoint used by xFEGetPARAM_Tipo_expo and
                        ' xFEGetPARAM_DST_PAIS.
                        servicio.Url = xDireccionServicioURL
                        If TimeOut <> 0 Then
                            servicio.Timeout = TimeOut
                        End If
                        Dim xFEXResult As xAFIP.FEXResponse_Inc
                        xFEXResult = servicio.FEXGetPARAM_Incoterms(xClaveAcceso)
                        ixerrcode = xFEXResult.FEXErr.ErrCode
                        strxerrmsg = xFEXResult.FEXErr.ErrMsg
                        If ixerrcode = 0 Then
                            ixIncoTermsItemCantidad = xFEXResult.FEXResultGet.Length
                            Me.axIncoTerms = New xIncotermss(xIncoTermsItemCantidad - 1) {}
                            For ix = 0 To ixIncoTermsItemCantidad - 1
                                axIncoTerms(ix).inc_id = xFEXResult.FEXResultGet(ix).Inc_Id
                                axIncoTerms(ix).inc_ds = xFEXResult.FEXResultGet(ix).Inc_Ds
                                axIncoTerms(ix).inc_Vig_Desde = xFEXResult.FEXResultGet(ix).Inc_vig_desde
                                axIncoTerms(ix).inc_Vig_hasta = xFEXResult.FEXResultGet(ix).Inc_vig_hasta
                            Next ix
                        Else
                            result = False
                        End If
                    Catch er As Exception
                        strUltimoMensajeError = er.Message
                        iUltimoNumeroError = 516 ' Error General
                        result = False
                    End Try
                Else

                End If

            End If
        Else
            ' Returns False with no error number, as in the other methods.
            result = False 'Ticket no valido
        End If
        Return result
    End Function
    ''' <summary>
    ''' Version 1 variant. Its test branch differs from the other methods: it uses the xAFIP1
    ''' client at xDireccionServicioTestURL1 and can save the received response as XML.
    ''' </summary>
    Friend Function xFEGetPARAM_IncoTerms1() As Boolean
        ' Unlike xFEGetPARAM_IncoTerms, both branches here use the xAFIP1 types and accept Nothing
        ' entries in the result.
        Dim result As Boolean = True
        IndiceItem = 0
        Dim ix As Integer = 0
        ixIncoTermsItemCantidad = 0
        If xTicketValido Then
            If Modo = modoFiscal.Test Then
                ' Test mode uses xAFIP1 as well, so the same request and response classes serve
                ' both modes in this method.
                Dim xClaveAcceso As New xAFIP1.ClsFEXAuthRequest
                Try
                    xClaveAcceso.Cuit = CLng(cuit)
                    xClaveAcceso.Token = xtoken
                    xClaveAcceso.Sign = xsign
                Catch err As Exception
                    iUltimoNumeroError = 55 ' Cuit no válida. Reportar al soporte técnico
                    strUltimoMensajeError = err.Message
                    result = False
                End Try
                If result Then
                    Try
                        Dim servicio As New xAFIP1.Service
                        If ProxyUserName = "" Then
                        Else
                            servicio.Proxy = proxydatos()
                        End If
                        ' This branch applies no Timeout, so the client's default holds even when
                        ' TimeOut is set.
                        servicio.Url = xDireccionServicioTestURL1
                        Dim xFEXResult As xAFIP1.FEXResponse_Inc
                        xFEXResult = servicio.FEXGetPARAM_Incoterms(xClaveAcceso)
                        ' The response is saved before its error code is checked, so a file is
                        ' written for error responses too. An empty ArchivoXMLRecibido skips the
                        ' save.
                        If ArchivoXMLRecibido = "" Then
                        Else
                            Try
                                ' A failed write records its message only in strArchivoXMLError.
                                ' It changes neither result nor the error number, so the
                                ' parameters are still processed.
                                Dim serializer As New Xml.Serialization.XmlSerializer(GetType(xAFIP1.FEXResponse_Inc))
                                Dim writer As New System.IO.StreamWriter(ArchivoXMLRecibido)
                                serializer.Serialize(writer, xFEXResult)
                                writer.Close()
                            Catch er As Exception
                                strArchivoXMLError = er.Message
                            End Try
                        End If
                        ' The error code and message are read after the optional save and mean the
                        ' same as in the other methods.
                        ixerrcode = xFEXResult.FEXErr.ErrCode
                        strxerrmsg = xFEXResult.FEXErr.ErrMsg
                        ' Only a code of 0 leads to the copy; with any other code the count stays
                        ' 0 from the reset above.
                        If ixerrcode = 0 Then
                            ixIncoTermsItemCantidad = xFEXResult.FEXResultGet.Length
                            Me.axIncoTerms = New xIncotermss(xIncoTermsItemCantidad - 1) {}
                            For ix = 0 To ixIncoTermsItemCantidad - 1
                                ' A Nothing entry is stored as four empty strings instead of
                                ' throwing, so indices stay aligned with the count. Example: three
                                ' entries with the second one Nothing give a count of 3, with
                                ' element 1 all empty.
                                Dim r As xAFIP1.ClsFEXResponse_Inc = xFEXResult.FEXResultGet(ix)
                                If r Is Nothing Then
                                    axIncoTerms(ix).inc_id = ""
                                    axIncoTerms(ix).inc_ds = ""
                                    axIncoTerms(ix).inc_Vig_Desde = ""
                                    axIncoTerms(ix).inc_Vig_hasta = ""
                                Else
                                    axIncoTerms(ix).inc_id = xFEXResult.FEXResultGet(ix).Inc_Id
                                    axIncoTerms(ix).inc_ds = xFEXResult.FEXResultGet(ix).Inc_Ds
                                    axIncoTerms(ix).inc_Vig_Desde = xFEXResult.FEXResultGet(ix).Inc_vig_desde
                                    axIncoTerms(ix).inc_Vig_hasta = xFEXResult.FEXResultGet(ix).Inc_vig_hasta
                                End If
                            Next
                        Else
                            result = False
                        End If
                    Catch er As Exception
                        strUltimoMensajeError = er.Message
                        iUltimoNumeroError = 516 ' Error General
                        result = False
                    End Try
                Else

                End If
            Else
                ' The production branch uses the same xAFIP1 types with xDireccionServicioURL1 and
                ' the optional timeout, and it does not save the response.
                Dim xClaveAcceso As New xAFIP1.ClsFEXAuthRequest
                Try
                    xClaveAcceso.Cuit = CLng(cuit)
                    xClaveAcceso.Token = xtoken
                    xClaveAcceso.Sign = xsign
                Catch err As Exception
                    iUltimoNumeroError = 55 ' Cuit no válida. Reportar al soporte técnico
                    strUltimoMensajeError = err.Message
                    result = False
                End Try
                If result Then
                    Try
                        Dim servicio As New xAFIP1.Service
                        If ProxyUserName = "" Then
                        Else
                            servicio.Proxy = proxydatos()
                        End If
                        ' This is the version 1 production endpoint, also used by
                        ' xFEGetPARAM_Tipo_expo1.
                        servicio.Url = xDireccionServicioURL1
                        If TimeOut <> 0 Then
                            servicio.Timeout = TimeOut
                        End If
                        Dim xFEXResult As xAFIP1.FEXResponse_Inc
                        xFEXResult = servicio.FEXGetPARAM_Incoterms(xClaveAcceso)
                        ixerrcode = xFEXResult.FEXErr.ErrCode
                        strxerrmsg = xFEXResult.FEXErr.ErrMsg
                        If ixerrcode = 0 Then
                            ixIncoTermsItemCantidad = xFEXResult.FEXResultGet.Length
                            Me.axIncoTerms = New xIncotermss(xIncoTermsItemCantidad - 1) {}
                            For ix = 0 To ixIncoTermsItemCantidad - 1
                                ' Same null handling as the test branch: empty strings fill the
                                ' slot and the count is unchanged.
                                Dim r As xAFIP1.ClsFEXResponse_Inc = xFEXResult.FEXResultGet(ix)
                                If r Is Nothing Then
                                    axIncoTerms(ix).inc_id = ""
                                    axIncoTerms(ix).inc_ds = ""
                                    axIncoTerms(ix).inc_Vig_Desde = ""
                                    axIncoTerms(ix).inc_Vig_hasta = ""
                                Else
                                    axIncoTerms(ix).inc_id = xFEXResult.FEXResultGet(ix).Inc_Id
                                    axIncoTerms(ix).inc_ds = xFEXResult.FEXResultGet(ix).Inc_Ds
                                    axIncoTerms(ix).inc_Vig_Desde = xFEXResult.FEXResultGet(ix).Inc_vig_desde
                                    axIncoTerms(ix).inc_Vig_hasta = xFEXResult.FEXResultGet(ix).Inc_vig_hasta
                                End If
                            Next ix
                        Else
                            result = False
                        End If
                    Catch er As Exception
                        strUltimoMensajeError = er.Message
                        iUltimoNumeroError = 516 ' Error General
                        result = False
                    End Try
                Else

                End If

            End If
        Else
            result = False 'Ticket no valido
        End If
        Return result
    End Function
    ''' <summary>
    ''' Fetches destination countries into axPais, one code and one description per entry; version 1
    ''' is handled by xFEGetPARAM_DST_PAIS1.
    ''' </summary>
    Public Function xFEGetPARAM_DST_PAIS() As Boolean
        If xVersion = 1 Then
            Return xFEGetPARAM_DST_PAIS1()
        End If
        Dim result As Boolean = True
        IndiceItem = 0
        Dim ix As Integer = 0
        ' ixPaisItemCantidad is zeroed here and later holds the number of entries actually copied.
        ixPaisItemCantidad = 0
        If xTicketValido Then
            If Modo = modoFiscal.Test Then
                Dim xClaveAcceso As New xAFIPTest.ClsFEXAuthRequest
                Try
                    xClaveAcceso.Cuit = CLng(cuit)
                    xClaveAcceso.Token = xtoken
                    xClaveAcceso.Sign = xsign
                Catch err As Exception
                    iUltimoNumeroError = 55 ' Cuit no válida. Reportar al soporte técnico
                    strUltimoMensajeError = err.Message
                    result = False
                End Try
                If result Then
                    Try
                        ' The test branch uses the xAFIPTest client with its default Url and
                        ' Timeout.
                        Dim servicio As New xAFIPTest.Service
                        If ProxyUserName = "" Then
                        Else
                            servicio.Proxy = proxydatos()
                        End If
                        Dim xFEXResult As xAFIPTest.FEXResponse_DST_pais
                        xFEXResult = servicio.FEXGetPARAM_DST_pais(xClaveAcceso)
                        ixerrcode = xFEXResult.FEXErr.ErrCode
                        strxerrmsg = xFEXResult.FEXErr.ErrMsg
                        If ixerrcode = 0 Then
                            ' This branch has no per-entry guard, so a single Nothing entry fails
                            ' the whole call with 516, unlike the production branch below.
                            ixPaisItemCantidad = xFEXResult.FEXResultGet.Length
                            Me.axPais = New xPais(xPaisItemCantidad - 1) {}
                            For ix = 0 To ixPaisItemCantidad - 1
                                axPais(ix).codigo = xFEXResult.FEXResultGet(ix).DST_Codigo
                                axPais(ix).ds = xFEXResult.FEXResultGet(ix).DST_Ds
                            Next
                        Else
                            result = False
                        End If
                    Catch er As Exception
                        strUltimoMensajeError = er.Message
                        iUltimoNumeroError = 516 ' Error General
                        result = False
                    End Try
                Else

                End If
            Else
                Dim xClaveAcceso As New xAFIP.ClsFEXAuthRequest
                Try
                    xClaveAcceso.Cuit = CLng(cuit)
                    xClaveAcceso.Token = xtoken
                    xClaveAcceso.Sign = xsign
                Catch err As Exception
                    iUltimoNumeroError = 55 ' Cuit no válida. Reportar al soporte técnico
                    strUltimoMensajeError = err.Message
                    result = False
                End Try
                If result Then
                    Try
                        Dim servicio As New xAFIP.Service
                        If ProxyUserName = "" Then
                        Else
                            servicio.Proxy = proxydatos()
                        End If
                        ' Production endpoint and optional timeout, as in the other methods.
                        servicio.Url = xDireccionServicioURL
                        If TimeOut <> 0 Then
                            servicio.Timeout = TimeOut
                        End If
                        Dim xFEXResult As xAFIP.FEXResponse_DST_pais
                        xFEXResult = servicio.FEXGetPARAM_DST_pais(xClaveAcceso)
                        ixerrcode = xFEXResult.FEXErr.ErrCode
                        strxerrmsg = xFEXResult.FEXErr.ErrMsg
                        If ixerrcode = 0 Then
                            ' The count is first set to the full length and may be lowered by the
                            ' loop below.
                            ixPaisItemCantidad = xFEXResult.FEXResultGet.Length
                            Me.axPais = New xPais(xPaisItemCantidad - 1) {}
                            ' The loop walks the entries in order, so a failure keeps every entry
                            ' before it.
                            For ix = 0 To ixPaisItemCantidad - 1
                                ' Each entry is copied inside its own Try, so a failure on one
                                ' entry does not become error 516.
                                Try
                                    axPais(ix).codigo = xFEXResult.FEXResultGet(ix).DST_Codigo
                                    axPais(ix).ds = xFEXResult.FEXResultGet(ix).DST_Ds
                                Catch err As Exception
                                    ' On the first failing entry the count is cut to the number
                                    ' copied so far and the loop stops, while result stays True.
                                    ' Example: five entries with index 2 Nothing give a count of
                                    ' 2, keeping entries 0 and 1.
                                    ixPaisItemCantidad = ix
                                    Exit For
                                End Try
                            Next ix
                        Else
                            ' A nonzero service code gives False, and ixerrcode and strxerrmsg
                            ' hold the reason.
                            result = False
                        End If
                    Catch er As Exception
                        strUltimoMensajeError = er.Message
                        iUltimoNumeroError = 516 ' Error General
                        result = False
                    End Try
                Else

                End If

            End If
        Else
            ' No valid ticket gives False and leaves the error fields untouched.
            result = False 'Ticket no valido
        End If
        ' True means the service answered with code 0, and the data is in axPais and
        ' ixPaisItemCantidad.
        Return result
    End Function

End Class
