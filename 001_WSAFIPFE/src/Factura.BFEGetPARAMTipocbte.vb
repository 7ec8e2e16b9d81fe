#Region "Imports"
Imports System.Web.Configuration
Imports System.Web
Imports QRCoder
Imports System.Xml.Serialization
Imports System.IO
#End Region
Partial Public Class Factura

    ''' <summary>
    ''' Loads the VAT rate table from the S service, test or production according to Modo. Returns
    ''' False without calling the service if the S ticket is not valid or the sign-in request cannot
    ''' be built. Also returns False if the call throws or the service answers with a non-zero error
    ''' code.
    ''' </summary>
    Public Function SEGGetPARAM_TipoIva() As Boolean
        ' The function name is also the result variable. It starts True, and each failing step
        ' sets it False. Later steps test it to decide whether to go on, so a failure in the
        ' credential step stops the service call without an early exit.
        SEGGetPARAM_TipoIva = True
        ' IndiceItem goes back to 0 on every call, even one that fails before reaching the
        ' service.
        Me.IndiceItem = 0

        ' intCantidadActual is the loop index over the returned items, and intCantidadAObtener is
        ' the item count used to size the table. Both are local and start at 0 on every call.
        Dim intCantidadActual As Integer
        Dim intCantidadAObtener As Integer = 0
        intCantidadActual = 0
        ' The item count is cleared before the ticket check. So a False return for a missing
        ' ticket, a failed credential step or a service error code leaves the count at 0, even
        ' when asTipoIva still holds entries from an earlier call.
        Me.isTipoIvaItemCantidad = 0
        ' sTicketValido decides whether the S credentials can be used at all. This method only
        ' reads it and never changes it.
        If Me.sTicketValido Then
            ' Both branches do the same work against different generated proxies. The test and
            ' production classes are distinct types, so one branch cannot serve both.
            If Me.Modo = modoFiscal.Test Then
                ' The request carries cuit with the S pair stoken and ssign. The B fetches further
                ' down send the same cuit with btoken and bsign instead.
                Dim oAuth As New sAFIPTest.ClsSEGAuthRequest
                Try
                    oAuth.Cuit = Me.cuit
                    oAuth.Token = Me.stoken
                    oAuth.Sign = Me.ssign
                Catch ex As Exception
                    ' Reached only if reading cuit, token or sign throws. The service is then not
                    ' called.
                    Me.iUltimoNumeroError = 56
                    ' Error 56 marks a failure while the request is being filled, kept apart from
                    ' 518, which marks a failure during or after the service call.
                    Me.strUltimoMensajeError = ex.Message
                    SEGGetPARAM_TipoIva = False
                End Try
                ' Testing the result here is what keeps a failed credential step from reaching the
                ' service.
                If SEGGetPARAM_TipoIva Then
                    Dim oWA As sAFIPTest.Service
                    Dim oRes As sAFIPTest.SEGResponse_Tipo_IVA
                    Try
                        ' A new service object is created on every call, so a proxy assigned below
                        ' applies only to this one request.
                        oWA = New sAFIPTest.Service()
                        ' The proxy is set only when a user name is given. Otherwise the service
                        ' object keeps the proxy it was created with.
                        If Me.ProxyUserName = "" Then
                        Else
                            oWA.Proxy = Me.proxydatos
                        End If
                        ' The S services use the address built into the proxy class. Unlike the
                        ' production B calls, no Url is set here.
                        oRes = oWA.SEGGetPARAM_Tipo_IVA(oAuth)
                        ' Code and message are stored before the code is judged. After a
                        ' successful call iserrcode therefore holds 0 and strserrmsg holds
                        ' whatever message came back with it. A response without SEGErr throws
                        ' here and ends in the 518 branch.
                        Me.iserrcode = oRes.SEGErr.ErrCode
                        Me.strserrmsg = oRes.SEGErr.ErrMsg

                        Me.iserrcode = oRes.SEGErr.ErrCode
                        Me.strserrmsg = oRes.SEGErr.ErrMsg
                        ' On a non-zero service code the array is left as it was and the count
                        ' stays 0. Only iserrcode and strserrmsg tell the caller why.
                        If Me.iserrcode = 0 Then
                            ' ReDim has no Preserve, so a successful call replaces the earlier
                            ' table instead of adding to it. For example, a result of 5 items sets
                            ' the count to 5, ReDim (4) gives indexes 0 to 4, and the loop fills
                            ' those five slots.
                            Me.isTipoIvaItemCantidad = oRes.SEGResultGet.Length
                            intCantidadAObtener = Me.isTipoIvaItemCantidad
                            ' A result with zero items gives ReDim (-1), an empty array, and the
                            ' loop below does not run. A missing result array throws on Length and
                            ' ends in the 518 branch.
                            ReDim Me.asTipoIva(intCantidadAObtener - 1)
                            For intCantidadActual = 0 To sTipoIvaItemCantidad - 1
                                ' Each entry is copied field by field: id, description and the two
                                ' validity bounds, taken from the item at the same index.
                                Me.asTipoIva(intCantidadActual).id = oRes.SEGResultGet(intCantidadActual).IVA_Id
                                Me.asTipoIva(intCantidadActual).ds = oRes.SEGResultGet(intCantidadActual).IVA_Ds
                                Me.asTipoIva(intCantidadActual).Vig_Desde = oRes.SEGResultGet(intCantidadActual).IVA_vig_desde
                                Me.asTipoIva(intCantidadActual).Vig_hasta = oRes.SEGResultGet(intCantidadActual).IVA_vig_hasta
                            Next
                        Else
                            ' A service-level error returns False without touching
                            ' iUltimoNumeroError or strUltimoMensajeError, so those may still hold
                            ' a message from an earlier call.
                            SEGGetPARAM_TipoIva = False
                        End If
                    Catch ex As Exception
                        ' Any failure during the call or while copying lands here. If copying
                        ' stops part way, the count already holds the full result length while
                        ' only the first entries were filled.
                        Me.strUltimoMensajeError = ex.Message
                        ' Nothing in this method clears the error number or message on success.
                        ' Both stay as set here until another failure overwrites them.
                        Me.iUltimoNumeroError = 518
                        SEGGetPARAM_TipoIva = False
                    End Try
                End If
            Else
                ' The production branch repeats the test branch step by step with the sAFIP types.
                ' It uses the same error numbers 56 and 518 and handles empty and failed results
                ' the same way.
                Dim oAuth As New sAFIP.ClsSEGAuthRequest
                Try
                    oAuth.Cuit = Me.cuit
                    oAuth.Token = Me.stoken
                    oAuth.Sign = Me.ssign
                Catch ex As Exception
                    Me.iUltimoNumeroError = 56
                    Me.strUltimoMensajeError = ex.Message
                    SEGGetPARAM_TipoIva = False
                End Try
                If SEGGetPARAM_TipoIva Then
                    Dim oWA As sAFIP.Service
                    Dim oRes As sAFIP.SEGResponse_Tipo_IVA
                    Try
                        ' As in the test branch, no Url is assigned, so this production S call
                        ' goes to the address built into the sAFIP proxy class.
                        oWA = New sAFIP.Service()
                        If Me.ProxyUserName = "" Then
                        Else
                            oWA.Proxy = Me.proxydatos
                        End If
                        oRes = oWA.SEGGetPARAM_Tipo_IVA(oAuth)
                        Me.iserrcode = oRes.SEGErr.ErrCode
                        Me.strserrmsg = oRes.SEGErr.ErrMsg

                        Me.iserrcode = oRes.SEGErr.ErrCode
                        Me.strserrmsg = oRes.SEGErr.ErrMsg
                        If Me.iserrcode = 0 Then
                            ' Same sizing as the test branch: the response length becomes the
                            ' count and fixes the new bounds of asTipoIva.
                            Me.isTipoIvaItemCantidad = oRes.SEGResultGet.Length
                            intCantidadAObtener = Me.isTipoIvaItemCantidad
                            ReDim Me.asTipoIva(intCantidadAObtener - 1)
                            For intCantidadActual = 0 To sTipoIvaItemCantidad - 1
                                Me.asTipoIva(intCantidadActual).id = oRes.SEGResultGet(intCantidadActual).IVA_Id
                                Me.asTipoIva(intCantidadActual).ds = oRes.SEGResultGet(intCantidadActual).IVA_Ds
                                Me.asTipoIva(intCantidadActual).Vig_Desde = oRes.SEGResultGet(intCantidadActual).IVA_vig_desde
                                Me.asTipoIva(intCantidadActual).Vig_hasta = oRes.SEGResultGet(intCantidadActual).IVA_vig_hasta
                            Next
                        Else
                            ' A production service error is reported the same way as in test, only
                            ' through iserrcode and strserrmsg.
                            SEGGetPARAM_TipoIva = False
                        End If
                    Catch ex As Exception
                        Me.strUltimoMensajeError = ex.Message
                        Me.iUltimoNumeroError = 518
                        SEGGetPARAM_TipoIva = False
                    End Try
                End If
            End If
        Else
            ' No valid S ticket: returns False without setting an error number or message.
            SEGGetPARAM_TipoIva = False
        End If
    End Function
    ''' <summary>
    ''' Loads the voucher type table from the B service. With bVersion 1 the work goes to
    ''' BFEGetPARAM_Tipo_cbte1 and nothing below runs.
    ''' </summary>
    Public Function BFEGetPARAM_Tipo_cbte() As Boolean
        ' The version check comes first, so with bVersion 1 this method resets neither IndiceItem
        ' nor the count. BFEGetPARAM_Tipo_cbte1 does both at its own start. Any other bVersion
        ' value takes the path below.
        If Me.bVersion = 1 Then
            Return BFEGetPARAM_Tipo_cbte1()
        End If
        BFEGetPARAM_Tipo_cbte = True
        Me.IndiceItem = 0

        Dim intCantidadActual As Integer
        Dim intCantidadAObtener As Integer = 0
        intCantidadActual = 0
        ' ibTipo_CbteItemCantidad is cleared before the ticket check, so a False return leaves it
        ' at 0 unless copying failed part way.
        Me.ibTipo_CbteItemCantidad = 0
        ' The B services are checked against their own ticket, separate from the S ticket.
        If Me.BTicketValido Then
            ' Modo picks between the bAFIPTest and bAFIP proxies. Any value other than
            ' modoFiscal.Test takes the production branch.
            If Me.Modo = modoFiscal.Test Then
                ' The B request uses btoken and bsign, the pair that goes with the B ticket,
                ' together with the same cuit sent to the S services.
                Dim oAuth As New bAFIPTest.ClsBFEAuthRequest
                Try
                    oAuth.Cuit = Me.cuit
                    oAuth.Token = Me.btoken
                    oAuth.Sign = Me.bsign
                Catch ex As Exception
                    Me.iUltimoNumeroError = 56
                    Me.strUltimoMensajeError = ex.Message
                    BFEGetPARAM_Tipo_cbte = False
                End Try
                If BFEGetPARAM_Tipo_cbte Then
                    Dim oWA As bAFIPTest.Service
                    Dim oRes As bAFIPTest.BFEResponse_Tipo_Cbte
                    Try
                        ' As with the S fetches, a fresh service object per call means the proxy
                        ' choice below does not carry over between calls.
                        oWA = New bAFIPTest.Service()
                        If Me.ProxyUserName = "" Then
                        Else
                            oWA.Proxy = Me.proxydatos
                        End If
                        oRes = oWA.BFEGetPARAM_Tipo_Cbte(oAuth)
                        ' A response without BFEErr throws here and ends with error 517, not with
                        ' a service code.
                        Me.iberrcode = oRes.BFEErr.ErrCode
                        Me.strberrmsg = oRes.BFEErr.ErrMsg

                        Me.iberrcode = oRes.BFEErr.ErrCode
                        Me.strberrmsg = oRes.BFEErr.ErrMsg
                        ' On a non-zero service code aBTipo_cpte keeps its previous contents and
                        ' the count stays 0. Only iberrcode and strberrmsg carry the reason.
                        If Me.iberrcode = 0 Then
                            ' Example: with 12 voucher types returned, the count becomes 12 and
                            ' ReDim (11) gives indexes 0 to 11. The earlier aBTipo_cpte table is
                            ' discarded because ReDim has no Preserve.
                            Me.ibTipo_CbteItemCantidad = oRes.BFEResultGet.Length
                            intCantidadAObtener = Me.ibTipo_CbteItemCantidad
                            ' Zero items gives an empty array. A missing result array throws on
                            ' Length and ends with error 517.
                            ReDim Me.aBTipo_cpte(intCantidadAObtener - 1)
                            For intCantidadActual = 0 To bTipo_CbteItemCantidad - 1
                                ' Cbte_Id, Cbte_Ds and the two Cbte validity fields map to id, ds,
                                ' Vig_Desde and Vig_hasta, the same field names the VAT and
                                ' document tables use.
                                Me.aBTipo_cpte(intCantidadActual).id = oRes.BFEResultGet(intCantidadActual).Cbte_Id
                                Me.aBTipo_cpte(intCantidadActual).ds = oRes.BFEResultGet(intCantidadActual).Cbte_Ds
                                Me.aBTipo_cpte(intCantidadActual).Vig_Desde = oRes.BFEResultGet(intCantidadActual).Cbte_vig_desde
                                Me.aBTipo_cpte(intCantidadActual).Vig_hasta = oRes.BFEResultGet(intCantidadActual).Cbte_vig_hasta
                            Next
                        Else
                            ' The reason is left only in iberrcode and strberrmsg. A service error
                            ' does not set the general error number or message.
                            BFEGetPARAM_Tipo_cbte = False
                        End If
                    Catch ex As Exception
                        Me.strUltimoMensajeError = ex.Message
                        ' 517 is the number this fetch uses for every thrown failure: in the call,
                        ' in reading BFEErr or in copying items.
                        Me.iUltimoNumeroError = 517
                        BFEGetPARAM_Tipo_cbte = False
                    End Try
                End If
            Else
                ' The production branch repeats the test steps with the bAFIP types and adds an
                ' explicit service address before the call.
                Dim oAuth As New bAFIP.ClsBFEAuthRequest
                Try
                    oAuth.Cuit = Me.cuit
                    oAuth.Token = Me.btoken
                    oAuth.Sign = Me.bsign
                Catch ex As Exception
                    Me.iUltimoNumeroError = 56
                    Me.strUltimoMensajeError = ex.Message
                    BFEGetPARAM_Tipo_cbte = False
                End Try
                If BFEGetPARAM_Tipo_cbte Then
                    Dim oWA As bAFIP.Service
                    Dim oRes As bAFIP.BFEResponse_Tipo_Cbte
                    Try
                        oWA = New bAFIP.Service()
                        If Me.ProxyUserName = "" Then
                        Else
                            oWA.Proxy = Me.proxydatos
                        End If

                        ' Production only: the address comes from bDireccionServicioURL instead of
                        ' the one built into the proxy. The test branch keeps the built-in
                        ' address.
                        oWA.Url = Me.bDireccionServicioURL
                        ' The address is assigned before the call, so the request goes to
                        ' bDireccionServicioURL, routed through proxydatos when a proxy user name
                        ' is set.
                        oRes = oWA.BFEGetPARAM_Tipo_Cbte(oAuth)

                        Me.iberrcode = oRes.BFEErr.ErrCode
                        Me.strberrmsg = oRes.BFEErr.ErrMsg
                        Me.iberrcode = oRes.BFEErr.ErrCode
                        Me.strberrmsg = oRes.BFEErr.ErrMsg
                        If Me.iberrcode = 0 Then
                            ' Same sizing rule as in test: the response length fixes both the
                            ' count and the new bounds of aBTipo_cpte.
                            Me.ibTipo_CbteItemCantidad = oRes.BFEResultGet.Length
                            intCantidadAObtener = Me.ibTipo_CbteItemCantidad
                            ReDim Me.aBTipo_cpte(intCantidadAObtener - 1)
                            For intCantidadActual = 0 To bTipo_CbteItemCantidad - 1
                                Me.aBTipo_cpte(intCantidadActual).id = oRes.BFEResultGet(intCantidadActual).Cbte_Id
                                Me.aBTipo_cpte(intCantidadActual).ds = oRes.BFEResultGet(intCantidadActual).Cbte_Ds
                                Me.aBTipo_cpte(intCantidadActual).Vig_Desde = oRes.BFEResultGet(intCantidadActual).Cbte_vig_desde
                                Me.aBTipo_cpte(intCantidadActual).Vig_hasta = oRes.BFEResultGet(intCantidadActual).Cbte_vig_hasta
                            Next
                        Else
                            BFEGetPARAM_Tipo_cbte = False
                        End If
                    Catch ex As Exception
                        Me.strUltimoMensajeError = ex.Message
                        Me.iUltimoNumeroError = 517
                        ' Production failures are numbered 517, as in the test branch, so the
                        ' caller cannot tell from the number alone which mode failed.
                        BFEGetPARAM_Tipo_cbte = False
                    End Try
                End If
            End If
        Else
            ' No valid B ticket: returns False without setting an error number or message.
            BFEGetPARAM_Tipo_cbte = False
        End If
    End Function

    ''' <summary>
    ''' Version 1 of the voucher type fetch, using its own set of proxies. It follows the same rules
    ''' as BFEGetPARAM_Tipo_cbte. In addition, the test branch can save the raw response to
    ''' ArchivoXMLRecibido.
    ''' </summary>
    Friend Function BFEGetPARAM_Tipo_cbte1() As Boolean
        ' Same starting state as the other fetches: result True, IndiceItem 0 and count 0, all set
        ' before the ticket check.
        BFEGetPARAM_Tipo_cbte1 = True
        Me.IndiceItem = 0

        Dim intCantidadActual As Integer
        Dim intCantidadAObtener As Integer = 0
        intCantidadActual = 0
        Me.ibTipo_CbteItemCantidad = 0
        If Me.BTicketValido Then
            If Me.Modo = modoFiscal.Test Then
                ' bAFIPTest1 and bAFIP1 have their own request and response classes, separate from
                ' the version 0 ones. That is why this method repeats the whole flow instead of
                ' sharing it.
                Dim oAuth As New bAFIPTest1.ClsBFEAuthRequest
                Try
                    oAuth.Cuit = Me.cuit
                    oAuth.Token = Me.btoken
                    oAuth.Sign = Me.bsign
                Catch ex As Exception
                    Me.iUltimoNumeroError = 56
                    Me.strUltimoMensajeError = ex.Message
                    BFEGetPARAM_Tipo_cbte1 = False
                End Try
                If BFEGetPARAM_Tipo_cbte1 Then
                    Dim oWA As bAFIPTest1.Service
                    Dim oRes As bAFIPTest1.BFEResponse_Tipo_Cbte
                    Try
                        oWA = New bAFIPTest1.Service()
                        If Me.ProxyUserName = "" Then
                        Else
                            oWA.Proxy = Me.proxydatos
                        End If
                        ' The response is held in oRes so it can be written to disk first and then
                        ' read into the table.
                        oRes = oWA.BFEGetPARAM_Tipo_Cbte(oAuth)
                        ' Serializar response
                        If Me.ArchivoXMLRecibido <> "" Then
                            ' The file is written before the error code is checked, so a response
                            ' that carries a service error is saved too. An existing file at that
                            ' path is overwritten.
                            Try
                                ' Se crea el serializador para el formato de los datos
                                Dim formatter As New XmlSerializer(GetType(WSAFIPFE.bAFIPTest1.BFEResponse_Tipo_Cbte))
                                ' The Using block closes the file even when Serialize throws. The
                                ' inner catch then keeps that exception from reaching the 517
                                ' handler.
                                Using file As New StreamWriter(Me.ArchivoXMLRecibido)
                                    ' The serializer was built for the bAFIPTest1 response type,
                                    ' the same type as oRes, so the whole response object is
                                    ' written as XML.
                                    formatter.Serialize(file, oRes)
                                End Using
                            Catch exc As Exception
                                ' A write failure is only recorded in strArchivoXMLError. The
                                ' table is still loaded and the return value does not change.
                                Me.strArchivoXMLError = exc.Message
                            End Try
                        End If
                        ' Error code and message are read only after the optional save, so a saved
                        ' file and the stored code describe the same response.
                        Me.iberrcode = oRes.BFEErr.ErrCode
                        Me.strberrmsg = oRes.BFEErr.ErrMsg

                        Me.iberrcode = oRes.BFEErr.ErrCode
                        Me.strberrmsg = oRes.BFEErr.ErrMsg
                        If Me.iberrcode = 0 Then
                            ' With no items the count is 0, ReDim (-1) gives an empty array and
                            ' the loop body never runs. The method then returns True with an empty
                            ' table.
                            Me.ibTipo_CbteItemCantidad = oRes.BFEResultGet.Length
                            intCantidadAObtener = Me.ibTipo_CbteItemCantidad
                            ReDim Me.aBTipo_cpte(intCantidadAObtener - 1)
                            For intCantidadActual = 0 To bTipo_CbteItemCantidad - 1
                                Me.aBTipo_cpte(intCantidadActual).id = oRes.BFEResultGet(intCantidadActual).Cbte_Id
                                Me.aBTipo_cpte(intCantidadActual).ds = oRes.BFEResultGet(intCantidadActual).Cbte_Ds
                                Me.aBTipo_cpte(intCantidadActual).Vig_Desde = oRes.BFEResultGet(intCantidadActual).Cbte_vig_desde
                                Me.aBTipo_cpte(intCantidadActual).Vig_hasta = oRes.BFEResultGet(intCantidadActual).Cbte_vig_hasta
                            Next
                        Else
                            ' As in version 0, a service error code alone returns False and leaves
                            ' aBTipo_cpte as it was.
                            BFEGetPARAM_Tipo_cbte1 = False
                        End If
                    Catch ex As Exception
                        Me.strUltimoMensajeError = ex.Message
                        Me.iUltimoNumeroError = 517
                        BFEGetPARAM_Tipo_cbte1 = False
                    End Try
                End If
            Else
                ' The production version 1 branch does not save the response. ArchivoXMLRecibido
                ' is read only in the test branch.
                Dim oAuth As New bAFIP1.ClsBFEAuthRequest
                Try
                    oAuth.Cuit = Me.cuit
                    oAuth.Token = Me.btoken
                    oAuth.Sign = Me.bsign
                Catch ex As Exception
                    Me.iUltimoNumeroError = 56
                    Me.strUltimoMensajeError = ex.Message
                    BFEGetPARAM_Tipo_cbte1 = False
                End Try
                If BFEGetPARAM_Tipo_cbte1 Then
                    Dim oWA As bAFIP1.Service
                    Dim oRes As bAFIP1.BFEResponse_Tipo_Cbte
                    Try
                        oWA = New bAFIP1.Service()
                        If Me.ProxyUserName = "" Then
                        Else
                            oWA.Proxy = Me.proxydatos
                        End If
                        ' Production version 1 uses bDireccionServicioURL1, not
                        ' bDireccionServicioURL.
                        oWA.Url = Me.bDireccionServicioURL1
                        ' The request goes to bDireccionServicioURL1, so version 0 and version 1
                        ' production addresses can be set independently.
                        oRes = oWA.BFEGetPARAM_Tipo_Cbte(oAuth)

                        Me.iberrcode = oRes.BFEErr.ErrCode
                        Me.strberrmsg = oRes.BFEErr.ErrMsg
                        Me.iberrcode = oRes.BFEErr.ErrCode
                        Me.strberrmsg = oRes.BFEErr.ErrMsg
                        If Me.iberrcode = 0 Then
                            Me.ibTipo_CbteItemCantidad = oRes.BFEResultGet.Length
                            intCantidadAObtener = Me.ibTipo_CbteItemCantidad
                            ReDim Me.aBTipo_cpte(intCantidadAObtener - 1)
                            For intCantidadActual = 0 To bTipo_CbteItemCantidad - 1
                                Me.aBTipo_cpte(intCantidadActual).id = oRes.BFEResultGet(intCantidadActual).Cbte_Id
                                Me.aBTipo_cpte(intCantidadActual).ds = oRes.BFEResultGet(intCantidadActual).Cbte_Ds
                                Me.aBTipo_cpte(intCantidadActual).Vig_Desde = oRes.BFEResultGet(intCantidadActual).Cbte_vig_desde
                                Me.aBTipo_cpte(intCantidadActual).Vig_hasta = oRes.BFEResultGet(intCantidadActual).Cbte_vig_hasta
                            Next
                        Else
                            BFEGetPARAM_Tipo_cbte1 = False
                        End If
                    Catch ex As Exception
                        Me.strUltimoMensajeError = ex.Message
                        Me.iUltimoNumeroError = 517
                        ' A thrown failure in version 1 is numbered 517, the same as in version 0.
                        BFEGetPARAM_Tipo_cbte1 = False
                    End Try
                End If
            End If
        Else
            ' No valid B ticket returns False with no error number or message set, as in the
            ' version 0 method.
            BFEGetPARAM_Tipo_cbte1 = False
        End If
    End Function

    ''' <summary>
    ''' Loads the document type table from the S service. It follows the same rules as
    ''' SEGGetPARAM_TipoIva, with error 518 when the call throws.
    ''' </summary>
    Public Function SEGGetPARAM_TipoDoc() As Boolean
        ' The same pattern as the S VAT fetch fills asTipoDoc and isTipoDocItemCantidad instead of
        ' the VAT table.
        SEGGetPARAM_TipoDoc = True
        Me.IndiceItem = 0

        Dim intCantidadActual As Integer
        Dim intCantidadAObtener As Integer = 0
        intCantidadActual = 0
        Me.isTipoDocItemCantidad = 0
        ' The document table needs the S ticket, the same ticket as the S VAT table, not the B
        ' one.
        If Me.sTicketValido Then
            If Me.Modo = modoFiscal.Test Then
                Dim oAuth As New sAFIPTest.ClsSEGAuthRequest
                Try
                    oAuth.Cuit = Me.cuit
                    oAuth.Token = Me.stoken
                    oAuth.Sign = Me.ssign
                Catch ex As Exception
                    Me.iUltimoNumeroError = 56
                    Me.strUltimoMensajeError = ex.Message
                    SEGGetPARAM_TipoDoc = False
                End Try
                If SEGGetPARAM_TipoDoc Then
                    Dim oWA As sAFIPTest.Service
                    ' SEGResponse_Tipo_doc items carry Doc_ fields rather than IVA_ ones. Only the
                    ' copy loop differs from the VAT fetch.
                    Dim oRes As sAFIPTest.SEGResponse_Tipo_doc
                    Try
                        oWA = New sAFIPTest.Service()
                        If Me.ProxyUserName = "" Then
                        Else
                            oWA.Proxy = Me.proxydatos
                        End If
                        oRes = oWA.SEGGetPARAM_Tipo_doc(oAuth)
                        Me.iserrcode = oRes.SEGErr.ErrCode
                        Me.strserrmsg = oRes.SEGErr.ErrMsg

                        Me.iserrcode = oRes.SEGErr.ErrCode
                        Me.strserrmsg = oRes.SEGErr.ErrMsg
                        ' On a non-zero service code asTipoDoc keeps its previous contents and
                        ' isTipoDocItemCantidad stays 0.
                        If Me.iserrcode = 0 Then
                            ' Example: 3 document types give a count of 3, ReDim (2) and indexes 0
                            ' to 2. Zero types give an empty array and a True return.
                            Me.isTipoDocItemCantidad = oRes.SEGResultGet.Length
                            intCantidadAObtener = Me.isTipoDocItemCantidad
                            ReDim Me.asTipoDoc(intCantidadAObtener - 1)
                            For intCantidadActual = 0 To sTipoDocItemCantidad - 1
                                ' Doc_Id, Doc_Ds and the Doc validity bounds are copied into id,
                                ' ds, Vig_Desde and Vig_hasta of the entry at the same index.
                                Me.asTipoDoc(intCantidadActual).id = oRes.SEGResultGet(intCantidadActual).Doc_Id
                                Me.asTipoDoc(intCantidadActual).ds = oRes.SEGResultGet(intCantidadActual).Doc_Ds
                                Me.asTipoDoc(intCantidadActual).Vig_Desde = oRes.SEGResultGet(intCantidadActual).Doc_vig_desde
                                Me.asTipoDoc(intCantidadActual).Vig_hasta = oRes.SEGResultGet(intCantidadActual).Doc_vig_hasta
                            Next
                        Else
                            SEGGetPARAM_TipoDoc = False
                        End If
                    Catch ex As Exception
                        Me.strUltimoMensajeError = ex.Message
                        ' The document fetch shares 518 with the S VAT fetch, so the number alone
                        ' does not tell which table failed.
                        Me.iUltimoNumeroError = 518
                        SEGGetPARAM_TipoDoc = False
                    End Try
                End If
            Else
                Dim oAuth As New sAFIP.ClsSEGAuthRequest
                Try
                    oAuth.Cuit = Me.cuit
                    oAuth.Token = Me.stoken
                    oAuth.Sign = Me.ssign
                Catch ex As Exception
                    Me.iUltimoNumeroError = 56
                    Me.strUltimoMensajeError = ex.Message
                    SEGGetPARAM_TipoDoc = False
                End Try
                If SEGGetPARAM_TipoDoc Then
                    Dim oWA As sAFIP.Service
                    Dim oRes As sAFIP.SEGResponse_Tipo_doc
                    Try
                        oWA = New sAFIP.Service()
                        If Me.ProxyUserName = "" Then
                        Else
                            oWA.Proxy = Me.proxydatos
                        End If
                        ' The production document call also has no Url assigned and uses the
                        ' address built into the sAFIP proxy class.
                        oRes = oWA.SEGGetPARAM_Tipo_doc(oAuth)
                        Me.iserrcode = oRes.SEGErr.ErrCode
                        Me.strserrmsg = oRes.SEGErr.ErrMsg

                        Me.iserrcode = oRes.SEGErr.ErrCode
                        Me.strserrmsg = oRes.SEGErr.ErrMsg
                        If Me.iserrcode = 0 Then
                            Me.isTipoDocItemCantidad = oRes.SEGResultGet.Length
                            intCantidadAObtener = Me.isTipoDocItemCantidad
                            ReDim Me.asTipoDoc(intCantidadAObtener - 1)
                            For intCantidadActual = 0 To sTipoDocItemCantidad - 1
                                Me.asTipoDoc(intCantidadActual).id = oRes.SEGResultGet(intCantidadActual).Doc_Id
                                Me.asTipoDoc(intCantidadActual).ds = oRes.SEGResultGet(intCantidadActual).Doc_Ds
                                Me.asTipoDoc(intCantidadActual).Vig_Desde = oRes.SEGResultGet(intCantidadActual).Doc_vig_desde
                                Me.asTipoDoc(intCantidadActual).Vig_hasta = oRes.SEGResultGet(intCantidadActual).Doc_vig_hasta
                            Next
                        Else
                            ' A production service error leaves asTipoDoc as it was, with the
                            ' reason only in iserrcode and strserrmsg.
                            SEGGetPARAM_TipoDoc = False
                        End If
                    Catch ex As Exception
                        Me.strUltimoMensajeError = ex.Message
                        Me.iUltimoNumeroError = 518
                        SEGGetPARAM_TipoDoc = False
                    End Try
                End If
            End If
        Else
            ' No valid S ticket returns False with no error number or message set.
            SEGGetPARAM_TipoDoc = False
        End If
    End Function
    ''' <summary>
    ''' Loads VAT rates from the B service into abTipoIva, separate from the S table in asTipoIva.
    ''' With bVersion 1 the work goes to BFEGetPARAM_TipoIva1 and nothing below runs.
    ''' </summary>
    Public Function BFEGetPARAM_TipoIva() As Boolean
        ' As with the voucher types, bVersion 1 hands the whole call to the version 1 method
        ' before any state is reset here.
        If Me.bVersion = 1 Then
            Return BFEGetPARAM_TipoIva1()
        End If
        BFEGetPARAM_TipoIva = True
        Me.IndiceItem = 0

        Dim intCantidadActual As Integer
        Dim intCantidadAObtener As Integer = 0
        intCantidadActual = 0
        ' ibTipoIvaItemCantidad is cleared here and never touches isTipoIvaItemCantidad, so the S
        ' and B VAT counts are kept apart.
        Me.ibTipoIvaItemCantidad = 0
        If Me.BTicketValido Then
            If Me.Modo = modoFiscal.Test Then
                Dim oAuth As New bAFIPTest.ClsBFEAuthRequest
                Try
                    oAuth.Cuit = Me.cuit
                    oAuth.Token = Me.btoken
                    oAuth.Sign = Me.bsign
                Catch ex As Exception
                    Me.iUltimoNumeroError = 56
                    Me.strUltimoMensajeError = ex.Message
                    BFEGetPARAM_TipoIva = False
                End Try
                If BFEGetPARAM_TipoIva Then
                    Dim oWA As bAFIPTest.Service
                    Dim oRes As bAFIPTest.BFEResponse_Tipo_IVA
                    Try
                        oWA = New bAFIPTest.Service()
                        If Me.ProxyUserName = "" Then
                        Else
                            oWA.Proxy = Me.proxydatos
                        End If
                        ' The B VAT call sends the B credentials and returns BFEResponse_Tipo_IVA,
                        ' whose items use the same IVA_ field names as the S response.
                        oRes = oWA.BFEGetPARAM_Tipo_IVA(oAuth)
                        Me.iberrcode = oRes.BFEErr.ErrCode
                        Me.strberrmsg = oRes.BFEErr.ErrMsg

                        Me.iberrcode = oRes.BFEErr.ErrCode
                        Me.strberrmsg = oRes.BFEErr.ErrMsg
                        ' On a non-zero service code abTipoIva keeps its previous contents and the
                        ' count stays 0.
                        If Me.iberrcode = 0 Then
                            ' Example: 6 rates returned give a count of 6 and ReDim (5), indexes 0
                            ' to 5. The earlier abTipoIva contents are dropped.
                            Me.ibTipoIvaItemCantidad = oRes.BFEResultGet.Length
                            intCantidadAObtener = Me.ibTipoIvaItemCantidad
                            ReDim Me.abTipoIva(intCantidadAObtener - 1)
                            For intCantidadActual = 0 To bTipoIvaItemCantidad - 1
                                Me.abTipoIva(intCantidadActual).id = oRes.BFEResultGet(intCantidadActual).IVA_Id
                                Me.abTipoIva(intCantidadActual).ds = oRes.BFEResultGet(intCantidadActual).IVA_Ds
                                Me.abTipoIva(intCantidadActual).Vig_Desde = oRes.BFEResultGet(intCantidadActual).IVA_vig_desde
                                Me.abTipoIva(intCantidadActual).Vig_hasta = oRes.BFEResultGet(intCantidadActual).IVA_vig_hasta
                            Next
                        Else
                            ' The reason is left in iberrcode and strberrmsg. The S fields
                            ' iserrcode and strserrmsg are not touched by the B fetches.
                            BFEGetPARAM_TipoIva = False
                        End If
                    Catch ex As Exception
                        Me.strUltimoMensajeError = ex.Message
                        ' Unlike the B voucher type fetch, a thrown error here is recorded as 518,
                        ' the same number the S table fetches use.
                        Me.iUltimoNumeroError = 518
                        BFEGetPARAM_TipoIva = False
                    End Try
                End If
            Else
                ' The production branch repeats the test steps with the bAFIP types and the same
                ' 518 number for thrown failures.
                Dim oAuth As New bAFIP.ClsBFEAuthRequest
                Try
                    oAuth.Cuit = Me.cuit
                    oAuth.Token = Me.btoken
                    oAuth.Sign = Me.bsign
                Catch ex As Exception
                    Me.iUltimoNumeroError = 56
                    Me.strUltimoMensajeError = ex.Message
                    BFEGetPARAM_TipoIva = False
                End Try
                If BFEGetPARAM_TipoIva Then
                    Dim oWA As bAFIP.Service
                    Dim oRes As bAFIP.BFEResponse_Tipo_IVA
                    Try
                        oWA = New bAFIP.Service()
                        If Me.ProxyUserName = "" Then
                        Else
                            oWA.Proxy = Me.proxydatos
                        End If
                        ' Production only, as in the voucher type fetch: the address is taken from
                        ' bDireccionServicioURL.
                        oWA.Url = Me.bDireccionServicioURL
                        ' The request goes to bDireccionServicioURL, the same address the version
                        ' 0 voucher type fetch uses in production.
                        oRes = oWA.BFEGetPARAM_Tipo_IVA(oAuth)
                        Me.iberrcode = oRes.BFEErr.ErrCode
                        Me.strberrmsg = oRes.BFEErr.ErrMsg

                        Me.iberrcode = oRes.BFEErr.ErrCode
                        Me.strberrmsg = oRes.BFEErr.ErrMsg
                        If Me.iberrcode = 0 Then
                            Me.ibTipoIvaItemCantidad = oRes.BFEResultGet.Length
                            intCantidadAObtener = Me.ibTipoIvaItemCantidad
                            ' Same sizing as the test branch: the response length fixes the count
                            ' and the new bounds of abTipoIva.
                            ReDim Me.abTipoIva(intCantidadAObtener - 1)
                            For intCantidadActual = 0 To bTipoIvaItemCantidad - 1
                                Me.abTipoIva(intCantidadActual).id = oRes.BFEResultGet(intCantidadActual).IVA_Id
                                Me.abTipoIva(intCantidadActual).ds = oRes.BFEResultGet(intCantidadActual).IVA_Ds
                                Me.abTipoIva(intCantidadActual).Vig_Desde = oRes.BFEResultGet(intCantidadActual).IVA_vig_desde
                                Me.abTipoIva(intCantidadActual).Vig_hasta = oRes.BFEResultGet(intCantidadActual).IVA_vig_hasta
                            Next
                        Else
                            BFEGetPARAM_TipoIva = False
                        End If
                    Catch ex As Exception
                        Me.strUltimoMensajeError = ex.Message
                        Me.iUltimoNumeroError = 518
                        BFEGetPARAM_TipoIva = False
                    End Try
                End If
            End If
        Else
            ' No valid B ticket returns False with no error number or message set.
            BFEGetPARAM_TipoIva = False
        End If
    End Function

End Class
