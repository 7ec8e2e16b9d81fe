' Sends insurance-invoice authorization requests to the tax authority's web service under a number
' the caller picks, and reads back a voucher that was already authorized. Each public function
' picks the test or production proxy classes from Modo, builds the credential header from the
' stored CUIT, token and sign, calls the service and copies the response into the class's shared
' response and error members. Callers read the results from those members, not from the Boolean
' return. A valid access ticket for the matching service has to be in place first, because without
' one both functions return False without calling anything. Optional XML dumps of the traffic go
' to the paths held in ArchivoXMLEnviado and ArchivoXMLRecibido.
Imports WSAFIPFE.bAFIP
Imports WSAFIPFE.bAFIPTest
Imports WSAFIPFE.sAFIP
Imports WSAFIPFE.sAFIPTest
Imports WSAFIPFE.facAFIP
Imports QRCoder
Partial Public Class Factura
    'Valores Devueltos por la Red
#Region "ServicioPE"
    'Valores Devueltos por la Red Entrantes

    'Valores Devueltos por la Red salientes PEs
    'Errores

#End Region
    'Contributos

#Region "ServicioFE"

    'Errores

#End Region
    ''' <summary>
    ''' Builds a SEGAuthorize request for the given point of sale, voucher type and number, with
    ''' amounts and items taken from the s-prefixed members, and sends it. It returns True only when
    ''' the call answers with Resultado "A" and a CAE other than the literal "NULL". A rejection
    ''' still fills the s-prefixed response members, so callers can read Obs, ErrCode and EventMsg
    ''' after a False result.
    ''' </summary>
    Public Function sRegistrarConNumero(ByVal nPuntoVenta As Integer, ByVal nTipoComprobante As Integer, ByVal cIdentificador As String, ByVal nNumero As Integer) As Boolean
        Dim bOperationResult As Boolean
        Dim j As Integer
        Dim nSecuencia As Integer

        Dim objSEGRequest As sAFIPTest.ClsSEGRequest
        Dim objSEGItem As sAFIPTest.Item
        Dim objSEGItems() As sAFIPTest.Item
        Dim objservice As sAFIPTest.Service
        Dim objSEGAuthRequest As sAFIPTest.ClsSEGAuthRequest
        Dim objSEGResponseAuthorize As sAFIPTest.SEGResponseAuthorize
        'Modo Prod
        Dim objSEGRequestProd As sAFIP.ClsSEGRequest
        Dim objSEGItemProd As sAFIP.Item
        Dim objSEGItemsProd() As sAFIP.Item
        Dim objserviceProd As sAFIP.Service
        Dim objSEGAuthRequestProd As sAFIP.ClsSEGAuthRequest
        Dim objSEGResponseAuthorizeProd As sAFIP.SEGResponseAuthorize

        ' The AFIP error code and message are cleared on every call, so a value left from an
        ' earlier request is never mistaken for this one's.
        iserrcode = 0 'Deja vacia la propiedad de error de AFIP - genera el tag si hay error.
        strserrmsg = "" 'Deja vacia la propiedad de error de AFIP - genera el tag si hay error.

        bOperationResult = True
        nSecuencia = 1

        ' Each response member is reset before the mode check, so a call that fails early leaves
        ' empty or zero values instead of the previous invoice's CAE. strsRespuestaCUIT is not in
        ' this list, so it keeps its old value until a response overwrites it.
        strsRespuestaCAE = ""
        strsRespuestaFch_cbte = ""
        strsRespuestaObs = ""
        strsRespuestaReProceso = ""
        strsRespuestaResultado = ""
        strsRespuestafch_venc_cae = ""
        isRespuestaId = "0"
        isEventCode = 0
        strsEventMsg = ""
        isRespuestaCbte_numero = 0

        ' Every mode other than Test takes the production branch. The two branches match step for
        ' step and differ only in the proxy namespace they use.
        If Modo = modoFiscal.Test Then
            ' With no valid ticket the function returns False without setting iUltimoNumeroError
            ' or its message, so those still hold whatever an earlier call left in them.
            If sTicketValido Then
                'si existe un ticket valido para ese servicio

                'Cabecera Sin Contador
                'Inicio Ok.
                objSEGAuthRequest = New sAFIPTest.ClsSEGAuthRequest
                ' A failure while the header is built is reported as error 520 with the exception
                ' text. The request is then never built or sent.
                Try
                    objSEGAuthRequest.Cuit = cuit 'iCUIT
                    objSEGAuthRequest.Token = stoken
                    objSEGAuthRequest.Sign = ssign
                Catch ex As Exception
                    'Rutina Catastrofica.
                    iUltimoNumeroError = 520
                    strUltimoMensajeError = ex.Message
                    bOperationResult = False
                End Try
                ' From here on, the request is built only when the credential header was filled
                ' without an exception.
                If bOperationResult Then
                    objSEGRequest = New sAFIPTest.ClsSEGRequest
                    ' The item array is sized from sItemCantidad, while the loop below runs over
                    ' iItemCantidad, so the two counts need to agree for every slot to be filled
                    ' and no index to go out of range.
                    ReDim objSEGItems(sItemCantidad - 1)
                    ' A blank or whitespace-only identifier is sent as "0". For example, "   "
                    ' trims to "" and becomes Id "0", while "ABC" is sent unchanged.
                    If cIdentificador.Trim = "" Then
                        objSEGRequest.Id = "0"
                    Else
                        objSEGRequest.Id = cIdentificador
                    End If
                    ' The caller's number is stored as the response voucher number before the
                    ' service answers, because this operation registers under that number instead
                    ' of taking one from the service.
                    isRespuestaCbte_numero = nNumero 'en la respuesta siempre se informan los nros metidos por wsAFIP. las PEs deben informarlos en el registro
                    objSEGRequest.Cbte_nro = nNumero
                    objSEGRequest.Fecha_cbte = sFecha_cbte
                    objSEGRequest.Imp_iibb = sImp_iibb
                    objSEGRequest.Imp_internos = sImp_internos
                    objSEGRequest.Imp_moneda_ctz = sImp_moneda_ctz
                    objSEGRequest.Imp_moneda_Id = sImp_moneda_id
                    objSEGRequest.Imp_neto = sImp_neto
                    objSEGRequest.Imp_op_ex = simp_op_ex
                    objSEGRequest.Imp_perc = sImp_perc
                    objSEGRequest.Imp_perc_mun = sImp_perc_mun
                    objSEGRequest.Imp_total = sImp_total
                    objSEGRequest.Impto_liq = simpto_liq
                    objSEGRequest.Imp_tot_conc = sImp_total_conc
                    objSEGRequest.Impto_liq_rni = simpto_liq_rni
                    objSEGRequest.Nro_doc = sNro_doc
                    objSEGRequest.Punto_vta = nPuntoVenta
                    objSEGRequest.Tipo_cbte = nTipoComprobante
                    objSEGRequest.Tipo_doc = sTipo_Doc
                    objSEGRequest.Imp_otrib_prov = sImp_otrib_prov
                    'Items
                    For j = 0 To iItemCantidad - 1
                        objSEGItem = New sAFIPTest.Item()
                        ' IndiceItem is set to j before any item value is read, so each item
                        ' member that depends on the current index returns the values for item j.
                        IndiceItem = j
                        objSEGItem.Imp_bonif = sItemimp_bonif
                        objSEGItem.Imp_total = sItemimp_total
                        objSEGItem.Ds = sItemds
                        objSEGItem.Iva_id = sItemIva_id
                        objSEGItem.Poliza = sItemPoliza
                        objSEGItem.Precio_uni = sItemprecio_uni
                        objSEGItem.Qty = sItemqty
                        objSEGItem.Endoso = sItemEndoso
                        objSEGItem.Imp_moneda_vaseg = sItemimp_moneda_vaseg
                        objSEGItem.Imp_valor_aseg = sItemimp_valor_aseg
                        objSEGItems(j) = objSEGItem
                    Next
                    ' The filled array is attached only after the loop, so the request carries
                    ' every item at once.
                    objSEGRequest.Items = objSEGItems
                    'Service
                    objservice = New sAFIPTest.Service
                    ' A proxy is attached only when a proxy user name is configured. With an empty
                    ' name the service object keeps its default connection settings.
                    If ProxyUserName = "" Then
                    Else
                        objservice.Proxy = proxydatos()
                    End If

                    ' The request is written to disk before the call, so the file exists even if
                    ' SEGAuthorize later throws. A write failure only records its message in
                    ' strArchivoXMLError and does not change the result.
                    If ArchivoXMLEnviado <> "" Then
                        'Grabar un xml con la Request.
                        Dim xmlEnv As System.Xml.Serialization.XmlSerializer
                        Dim IOEnv As System.IO.StreamWriter
                        Try
                            xmlEnv = New System.Xml.Serialization.XmlSerializer(GetType(sAFIPTest.ClsSEGRequest))
                            IOEnv = New System.IO.StreamWriter(ArchivoXMLEnviado)
                            xmlEnv.Serialize(IOEnv, objSEGRequest)
                            IOEnv.Close()

                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If


                    ' The call is synchronous, and any exception it raises is not caught here, so
                    ' it propagates to the caller.
                    objSEGResponseAuthorize = objservice.SEGAuthorize(objSEGAuthRequest, objSEGRequest)
                    ' A missing response becomes error 100 "Sin respuesta". The response members
                    ' then keep the empty values set at the start.
                    If objSEGResponseAuthorize Is Nothing Then
                        bOperationResult = False
                        iUltimoNumeroError = 100
                        strUltimoMensajeError = "Sin respuesta"
                    Else
                        ' The service's error and event blocks are copied whatever the result, so
                        ' a rejected request still exposes the service's reason to the caller.
                        iserrcode = objSEGResponseAuthorize.SEGErr.ErrCode
                        strserrmsg = objSEGResponseAuthorize.SEGErr.ErrMsg
                        isEventCode = objSEGResponseAuthorize.SEGEvents.EventCode
                        strsEventMsg = objSEGResponseAuthorize.SEGEvents.EventMsg

                        ' Approval needs both conditions. Resultado "A" with Cae "NULL" gives
                        ' False, Resultado "R" with any CAE gives False, and only "A" with a real
                        ' CAE keeps True.
                        If objSEGResponseAuthorize.SEGResultAuth.Cae = "NULL" Or objSEGResponseAuthorize.SEGResultAuth.Resultado <> "A" Then
                            bOperationResult = False
                        End If
                        ' These fields are copied even when the result above set False, because
                        ' rejections carry observations and a reprocess flag that callers may
                        ' need.
                        strsRespuestaCAE = objSEGResponseAuthorize.SEGResultAuth.Cae
                        strsRespuestaCUIT = objSEGResponseAuthorize.SEGResultAuth.Cuit.ToString
                        strsRespuestaFch_cbte = objSEGResponseAuthorize.SEGResultAuth.Fch_cbte
                        strsRespuestaObs = objSEGResponseAuthorize.SEGResultAuth.Obs
                        strsRespuestaReProceso = objSEGResponseAuthorize.SEGResultAuth.Reproceso
                        strsRespuestaResultado = objSEGResponseAuthorize.SEGResultAuth.Resultado
                        strsRespuestafch_venc_cae = objSEGResponseAuthorize.SEGResultAuth.Fch_venc_Cae
                        ' The service's echoed identifier replaces the "0" that was stored as the
                        ' default at the start.
                        isRespuestaId = objSEGResponseAuthorize.SEGResultAuth.Id

                        ' The response is dumped only when one arrived. Like the request dump, a
                        ' failure here is recorded without affecting the return value.
                        If ArchivoXMLRecibido <> "" Then
                            'Grabar un xml con la Response.
                            Dim xmlEnv As System.Xml.Serialization.XmlSerializer
                            Dim IOEnv As System.IO.StreamWriter
                            Try
                                xmlEnv = New System.Xml.Serialization.XmlSerializer(GetType(sAFIPTest.SEGResponseAuthorize))
                                IOEnv = New System.IO.StreamWriter(ArchivoXMLRecibido)
                                xmlEnv.Serialize(IOEnv, objSEGResponseAuthorize)
                                IOEnv.Close()
                            Catch ex As Exception
                                strArchivoXMLError = ex.Message
                            End Try
                        End If
                    End If
                End If
            Else
                ' Missing test ticket: the function returns False with no error code set.
                bOperationResult = False
            End If
        Else
            ' The production branch repeats the test sequence against the production proxy classes
            ' and needs the same ticket flag.
            If sTicketValido Then
                'si existe un ticket valido para ese servicio

                'Cabecera Sin Contador
                'Inicio Ok.
                objSEGAuthRequestProd = New sAFIP.ClsSEGAuthRequest
                ' Credential failure is again reported as 520 with the exception text, and the
                ' request is skipped.
                Try
                    objSEGAuthRequestProd.Cuit = cuit 'iCUIT
                    objSEGAuthRequestProd.Token = stoken
                    objSEGAuthRequestProd.Sign = ssign
                Catch ex As Exception
                    'Rutina Catastrofica.
                    iUltimoNumeroError = 520
                    strUltimoMensajeError = ex.Message
                    bOperationResult = False
                End Try
                If bOperationResult Then
                    objSEGRequestProd = New sAFIP.ClsSEGRequest
                    ' As in test mode, the array size comes from sItemCantidad and the loop bound
                    ' from iItemCantidad.
                    ReDim objSEGItemsProd(sItemCantidad - 1)
                    ' Same identifier rule as in test mode: blank becomes "0".
                    If cIdentificador.Trim = "" Then
                        objSEGRequestProd.Id = "0"
                    Else
                        objSEGRequestProd.Id = cIdentificador
                    End If
                    ' The caller's number becomes the response number before the call, as in test
                    ' mode.
                    isRespuestaCbte_numero = nNumero 'en la respuesta siempre se informan los nros metidos por wsAFIP. las PEs deben informarlos en el registro
                    objSEGRequestProd.Cbte_nro = nNumero
                    objSEGRequestProd.Fecha_cbte = sFecha_cbte
                    objSEGRequestProd.Imp_iibb = sImp_iibb
                    objSEGRequestProd.Imp_internos = sImp_internos
                    objSEGRequestProd.Imp_moneda_ctz = sImp_moneda_ctz
                    objSEGRequestProd.Imp_moneda_Id = sImp_moneda_id
                    objSEGRequestProd.Imp_neto = sImp_neto
                    objSEGRequestProd.Imp_op_ex = simp_op_ex
                    objSEGRequestProd.Imp_perc = sImp_perc
                    objSEGRequestProd.Imp_perc_mun = sImp_perc_mun
                    objSEGRequestProd.Imp_total = sImp_total
                    objSEGRequestProd.Impto_liq = simpto_liq
                    objSEGRequestProd.Imp_tot_conc = sImp_total_conc
                    objSEGRequestProd.Impto_liq_rni = simpto_liq_rni
                    objSEGRequestProd.Nro_doc = sNro_doc
                    objSEGRequestProd.Punto_vta = nPuntoVenta
                    objSEGRequestProd.Tipo_cbte = nTipoComprobante
                    objSEGRequestProd.Tipo_doc = sTipo_Doc
                    objSEGRequestProd.Imp_otrib_prov = sImp_otrib_prov
                    'Items
                    For j = 0 To iItemCantidad - 1
                        objSEGItemProd = New sAFIP.Item()
                        ' Setting IndiceItem before the reads lets each index-dependent item
                        ' member return item j's values.
                        IndiceItem = j
                        objSEGItemProd.Imp_bonif = sItemimp_bonif
                        objSEGItemProd.Imp_total = sItemimp_total
                        objSEGItemProd.Ds = sItemds
                        objSEGItemProd.Iva_id = sItemIva_id
                        objSEGItemProd.Poliza = sItemPoliza
                        objSEGItemProd.Precio_uni = sItemprecio_uni
                        objSEGItemProd.Qty = sItemqty
                        objSEGItemProd.Endoso = sItemEndoso
                        objSEGItemProd.Imp_moneda_vaseg = sItemimp_moneda_vaseg
                        objSEGItemProd.Imp_valor_aseg = sItemimp_valor_aseg
                        objSEGItemsProd(j) = objSEGItemProd
                    Next
                    objSEGRequestProd.Items = objSEGItemsProd
                    'Service
                    objserviceProd = New sAFIP.Service
                    ' A proxy is attached only when a user name is configured.
                    If ProxyUserName = "" Then
                    Else
                        objserviceProd.Proxy = proxydatos()
                    End If

                    ' The request is saved before sending, and a failure only records
                    ' strArchivoXMLError.
                    If ArchivoXMLEnviado <> "" Then
                        'Grabar un xml con la Request.
                        Dim xmlEnv As System.Xml.Serialization.XmlSerializer
                        Dim IOEnv As System.IO.StreamWriter
                        Try
                            xmlEnv = New System.Xml.Serialization.XmlSerializer(GetType(sAFIP.ClsSEGRequest))
                            IOEnv = New System.IO.StreamWriter(ArchivoXMLEnviado)
                            xmlEnv.Serialize(IOEnv, objSEGRequestProd)
                            IOEnv.Close()

                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If


                    ' Unlike bFEGetCMP, no Url is assigned before this call, so the proxy uses
                    ' whatever address it already holds.
                    objSEGResponseAuthorizeProd = objserviceProd.SEGAuthorize(objSEGAuthRequestProd, objSEGRequestProd)
                    ' A null production response is reported with the same code 100 as in test
                    ' mode.
                    If objSEGResponseAuthorizeProd Is Nothing Then
                        bOperationResult = False
                        iUltimoNumeroError = 100
                        strUltimoMensajeError = "Sin respuesta"
                    Else
                        iserrcode = objSEGResponseAuthorizeProd.SEGErr.ErrCode
                        strserrmsg = objSEGResponseAuthorizeProd.SEGErr.ErrMsg
                        isEventCode = objSEGResponseAuthorizeProd.SEGEvents.EventCode
                        strsEventMsg = objSEGResponseAuthorizeProd.SEGEvents.EventMsg

                        ' Same approval rule: Resultado "A" and a CAE other than "NULL".
                        If objSEGResponseAuthorizeProd.SEGResultAuth.Cae = "NULL" Or objSEGResponseAuthorizeProd.SEGResultAuth.Resultado <> "A" Then
                            bOperationResult = False
                        End If
                        strsRespuestaCAE = objSEGResponseAuthorizeProd.SEGResultAuth.Cae
                        strsRespuestaCUIT = objSEGResponseAuthorizeProd.SEGResultAuth.Cuit.ToString
                        strsRespuestaFch_cbte = objSEGResponseAuthorizeProd.SEGResultAuth.Fch_cbte
                        strsRespuestaObs = objSEGResponseAuthorizeProd.SEGResultAuth.Obs
                        strsRespuestaReProceso = objSEGResponseAuthorizeProd.SEGResultAuth.Reproceso
                        strsRespuestaResultado = objSEGResponseAuthorizeProd.SEGResultAuth.Resultado
                        strsRespuestafch_venc_cae = objSEGResponseAuthorizeProd.SEGResultAuth.Fch_venc_Cae
                        isRespuestaId = objSEGResponseAuthorizeProd.SEGResultAuth.Id

                        ' The response dump follows the same rule as in test mode.
                        If ArchivoXMLRecibido <> "" Then
                            'Grabar un xml con la Response.
                            Dim xmlEnv As System.Xml.Serialization.XmlSerializer
                            Dim IOEnv As System.IO.StreamWriter
                            Try
                                xmlEnv = New System.Xml.Serialization.XmlSerializer(GetType(sAFIP.SEGResponseAuthorize))
                                IOEnv = New System.IO.StreamWriter(ArchivoXMLRecibido)
                                xmlEnv.Serialize(IOEnv, objSEGResponseAuthorizeProd)
                                IOEnv.Close()
                            Catch ex As Exception
                                strArchivoXMLError = ex.Message
                            End Try
                        End If
                    End If
                End If
            Else
                ' Missing production ticket: False with no error code set.
                bOperationResult = False
            End If

        End If


        ' The Boolean only tells whether an authorized CAE came back. All details stay in the
        ' shared members.
        Return bOperationResult

    End Function

    ''' <summary>
    ''' Asks the voucher-query service (BFEGetCMP) for one voucher by point of sale, type and
    ''' number, and copies its header, CAE data and items into the b-prefixed members. It returns
    ''' True only when the response holds a result with a non-null item array, and it can also write
    ''' a QR image when bQrArchivo is set.
    ''' </summary>
    Public Function bFEGetCMP(ByVal nPuntoVenta As Integer, ByVal nTipoComprobante As Integer, ByVal nNumeroComprobante As Integer) As Boolean
        ' With bVersion 1 the work goes to bFEGetCMP1 and its result is returned as is. This exit
        ' comes before any field is reset, so that path leaves clearing to bFEGetCMP1.
        If bVersion = 1 Then
            bFEGetCMP = bFEGetCMP1(nPuntoVenta, nTipoComprobante, nNumeroComprobante)
            Exit Function
        End If
        Dim bOperationResult As Boolean
        Dim j As Integer
        Dim nSecuencia As Integer
        '---------------------------------------
        'Requests Ajunte
        '---------------------------------------
        'Modo Test
        Dim objRequestTest As bAFIPTest.ClsBFEAuthRequest
        Dim objOpGetTest As bAFIPTest.ClsBFEGetCMP
        Dim objResponseTest As bAFIPTest.BFEGetCMPResponse
        Dim objserviceTest As bAFIPTest.Service
        'Modo Prod
        Dim objRequestProd As bAFIP.ClsBFEAuthRequest
        Dim objOpGetProd As bAFIP.ClsBFEGetCMP
        Dim objResponseProd As bAFIP.BFEGetCMPResponse
        Dim objserviceProd As bAFIP.Service
        ' The error code and message are cleared on each call, so stale values from an earlier
        ' query don't survive.
        iberrcode = 0 'Deja vacia la propiedad de error de AFIP - genera el tag si hay error.
        strberrmsg = "" 'Deja vacia la propiedad de error de AFIP - genera el tag si hay error.

        bOperationResult = True
        nSecuencia = 1
        ' The QR error text is cleared before a possible f1qrGenerar call, so after the call it
        ' only reflects this query.
        strArchivoQRError = ""
        'errores de WSFE
        iBEventCode = 0
        strBEventMsg = ""
        ' Test and production follow the same steps. Only production assigns an explicit service
        ' URL.
        If Modo = modoFiscal.Test Then

            'Inici en Modo Test
            If BTicketValido Then
                'Cabecera Sin Contador 
                'Inicio Ok.
                objRequestTest = New bAFIPTest.ClsBFEAuthRequest
                ' A failure while the header is set is reported as 520 with the exception text,
                ' and the query is skipped.
                Try
                    objRequestTest.Cuit = cuit
                    objRequestTest.Token = btoken
                    objRequestTest.Sign = bsign
                Catch ex As Exception
                    'Rutina Catastrofica.
                    iUltimoNumeroError = 520
                    strUltimoMensajeError = ex.Message
                    bOperationResult = False
                End Try
                If bOperationResult Then
                    'inico en Modo Test paso 2
                    'Adquiere objeto Servicio.
                    objserviceTest = New bAFIPTest.Service()


                    ' A proxy is set only when a proxy user name is configured.
                    If ProxyUserName = "" Then
                    Else
                        objserviceTest.Proxy = proxydatos()
                    End If
                    'Hacer el request
                    objOpGetTest = New bAFIPTest.ClsBFEGetCMP
                    ' Only the three key fields are sent. Everything else comes back from the
                    ' service.
                    objOpGetTest.Cbte_nro = nNumeroComprobante
                    objOpGetTest.Punto_vta = nPuntoVenta
                    objOpGetTest.Tipo_cbte = nTipoComprobante

                    ' Exceptions from the call are not caught here and reach the caller.
                    objResponseTest = objserviceTest.BFEGetCMP(objRequestTest, objOpGetTest)

                    ' A null response is error 519 here, not the 100 that sRegistrarConNumero
                    ' uses.
                    If objResponseTest Is Nothing Then
                        bOperationResult = False
                        strUltimoMensajeError = "sin respuesta "
                        iUltimoNumeroError = 519
                    Else
                        ' On any response, the last-error message takes the service's ErrMsg and
                        ' the last-error number is set to 520 even when ErrCode is zero. Callers
                        ' should judge success from the return value or iberrcode, not from
                        ' iUltimoNumeroError.
                        strUltimoMensajeError = objResponseTest.BFEErr.ErrMsg
                        iberrcode = objResponseTest.BFEErr.ErrCode
                        strberrmsg = objResponseTest.BFEErr.ErrMsg
                        iBEventCode = objResponseTest.BFEEvents.EventCode
                        strBEventMsg = objResponseTest.BFEEvents.EventMsg
                        iUltimoNumeroError = 520

                        ' The count and CAE are cleared before the result is examined, so a
                        ' response without BFEResultGet leaves zero items and an empty CAE.
                        bItemCantidad = 0
                        strbRespuestaCAE = ""
                        'Informacion del comprobantes

                        If Not (objResponseTest.BFEResultGet Is Nothing) Then
                            ' Both bFecha_cbte and bFecha_cbte_orig take the original voucher
                            ' date, and bFecha_cae takes the CAE expiry date, not the CAE issue
                            ' date.
                            bNro_doc = objResponseTest.BFEResultGet.Nro_doc.ToString
                            bFecha_cbte = objResponseTest.BFEResultGet.Fecha_cbte_orig
                            bFecha_cae = objResponseTest.BFEResultGet.Fch_venc_Cae
                            bFecha_cbte_orig = objResponseTest.BFEResultGet.Fecha_cbte_orig
                            bFecha_cbte_cae = objResponseTest.BFEResultGet.Fecha_cbte_cae
                            bImp_iibb = objResponseTest.BFEResultGet.Imp_iibb
                            bImp_internos = objResponseTest.BFEResultGet.Imp_internos
                            bImp_moneda_id = objResponseTest.BFEResultGet.Imp_moneda_Id
                            bImp_moneda_ctz = objResponseTest.BFEResultGet.Imp_moneda_ctz
                            bImp_neto = objResponseTest.BFEResultGet.Imp_neto
                            bimp_op_ex = objResponseTest.BFEResultGet.Imp_op_ex
                            bImp_perc = objResponseTest.BFEResultGet.Imp_perc
                            bImp_perc_mun = objResponseTest.BFEResultGet.Imp_perc_mun
                            bImp_total = objResponseTest.BFEResultGet.Imp_total
                            bImp_total_conc = objResponseTest.BFEResultGet.Imp_tot_conc
                            bimpto_liq = objResponseTest.BFEResultGet.Impto_liq
                            bimpto_liq_rni = objResponseTest.BFEResultGet.Impto_liq_rni
                            bPunto_vta = objResponseTest.BFEResultGet.Punto_vta
                            bTipo_Doc = objResponseTest.BFEResultGet.Tipo_doc

                            bcbte_nro = objResponseTest.BFEResultGet.Cbte_nro

                            strbRespuestaCUIT = objResponseTest.BFEResultGet.Cuit.ToString()
                            ' An empty strbRespuestaCAE after this call means no result block came
                            ' back, because the CAE was cleared above.
                            strbRespuestaCAE = objResponseTest.BFEResultGet.Cae  'Es ok
                            strbRespuestaFch_cbte = objResponseTest.BFEResultGet.Fecha_cbte_orig
                            strbRespuestafch_venc_cae = objResponseTest.BFEResultGet.Fch_venc_Cae
                            strbRespuestaObs = objResponseTest.BFEResultGet.Obs
                            strbRespuestaResultado = objResponseTest.BFEResultGet.Resultado
                            ' The voucher number comes from the service's answer, not from the
                            ' requested number.
                            ibRespuestaCbte_numero = objResponseTest.BFEResultGet.Cbte_nro

                            'finazlido CAE Debo generar el QR de regimen de facturas de crédito electrónicas MiPyMEs
                            'nomenclatura <número_de_cuit_emisor><tipo_de_comprobante><punto_de_venta><cae><fecha_de_emisión>.PNG
                            If Me.bQrArchivo <> "" Then
                                ' The QR image is made once the header and CAE fields are filled,
                                ' since it is built from them. This happens before the items are
                                ' checked, so a QR can be written even when the function then
                                ' returns False.
                                Me.f1qrGenerar(100)
                            End If
                            ' A null item array counts as failure. abProductoItem is reset to a
                            ' single slot, and the header fields above keep their values.
                            If objResponseTest.BFEResultGet.Items Is Nothing Then
                                bItemCantidad = 0
                                ReDim abProductoItem(0)
                                bOperationResult = False
                            Else
                                ' The count is the array length: 3 items give bItemCantidad = 3,
                                ' abProductoItem is ReDim(2) with three slots, and the loop reads
                                ' Items(0) to Items(2).
                                bItemCantidad = objResponseTest.BFEResultGet.Items.Length

                                ' An item array that is present but empty gives bItemCantidad 0,
                                ' so ReDim(-1) makes a zero-length array, the loop body never runs
                                ' and the result stays True.
                                ReDim abProductoItem(bItemCantidad - 1)
                                ' Each item's values are written through the bITEM members after
                                ' IndiceItem is set to j, so any member that depends on the index
                                ' stores into slot j.
                                For j = 0 To bItemCantidad - 1
                                    IndiceItem = j
                                    bITEMimp_bonif = objResponseTest.BFEResultGet.Items(j).Imp_bonif
                                    bITEMimp_total = objResponseTest.BFEResultGet.Items(j).Imp_total
                                    bITEMIva_id = objResponseTest.BFEResultGet.Items(j).Iva_id
                                    bITEMpro_codigo_ncm = objResponseTest.BFEResultGet.Items(j).Pro_codigo_ncm
                                    bITEMpro_codigo_sec = objResponseTest.BFEResultGet.Items(j).Pro_codigo_sec
                                    bITEMpro_ds = objResponseTest.BFEResultGet.Items(j).Pro_ds
                                    bITEMpro_precio_uni = objResponseTest.BFEResultGet.Items(j).Pro_precio_uni
                                    bITEMpro_qty = objResponseTest.BFEResultGet.Items(j).Pro_qty
                                    bITEMpro_umed = objResponseTest.BFEResultGet.Items(j).Pro_umed

                                Next
                            End If
                        Else
                            ' Without a result block the function returns False, but the response
                            ' dump below still runs.
                            bOperationResult = False
                        End If


                        ' The response is saved whenever one arrived, including when it held no
                        ' result. A write failure only records strArchivoXMLError.
                        If ArchivoXMLRecibido <> "" Then
                            'Grabar un xml con la Response.
                            Dim xmlEnv As System.Xml.Serialization.XmlSerializer
                            Dim IOEnv As System.IO.StreamWriter
                            Try
                                xmlEnv = New System.Xml.Serialization.XmlSerializer(GetType(bAFIPTest.BFEGetCMPResponse))
                                IOEnv = New System.IO.StreamWriter(ArchivoXMLRecibido)
                                xmlEnv.Serialize(IOEnv, objResponseTest)
                                IOEnv.Close()

                            Catch ex As Exception
                                strArchivoXMLError = ex.Message
                            End Try
                        End If
                    End If
                End If
            Else
                ' Missing ticket: False with no error code set.
                bOperationResult = False
            End If
            'completo
            'Cabecera Sin Contador 
        Else
            ' The production branch repeats the test steps against the production proxy classes.
            If BTicketValido Then
                'Cabecera Sin Contador 
                'Inicio Ok.
                objRequestProd = New bAFIP.ClsBFEAuthRequest
                ' A credential failure is reported as 520, and the query is skipped.
                Try
                    objRequestProd.Cuit = cuit
                    objRequestProd.Token = btoken
                    objRequestProd.Sign = bsign
                Catch ex As Exception
                    'Rutina Catastrofica.
                    iUltimoNumeroError = 520
                    strUltimoMensajeError = ex.Message
                    bOperationResult = False
                End Try
                If bOperationResult Then
                    'Adquiere objeto Servicio.
                    objserviceProd = New bAFIP.Service()


                    If ProxyUserName = "" Then
                    Else
                        objserviceProd.Proxy = proxydatos()
                    End If
                    ' Production always points the proxy at bDireccionServicioURL, so that member
                    ' must hold a usable address before this call.
                    objserviceProd.Url = bDireccionServicioURL
                    'Hacer el request
                    objOpGetProd = New bAFIP.ClsBFEGetCMP
                    objOpGetProd.Cbte_nro = nNumeroComprobante
                    objOpGetProd.Punto_vta = nPuntoVenta
                    objOpGetProd.Tipo_cbte = nTipoComprobante

                    ' As in test mode, exceptions from the call go to the caller.
                    objResponseProd = objserviceProd.BFEGetCMP(objRequestProd, objOpGetProd)

                    ' A null production response is error 519, as in test mode.
                    If objResponseProd Is Nothing Then
                        bOperationResult = False
                        strUltimoMensajeError = "sin respuesta "
                        iUltimoNumeroError = 519
                    Else
                        strUltimoMensajeError = objResponseProd.BFEErr.ErrMsg
                        iberrcode = objResponseProd.BFEErr.ErrCode
                        strberrmsg = objResponseProd.BFEErr.ErrMsg
                        iBEventCode = objResponseProd.BFEEvents.EventCode
                        strBEventMsg = objResponseProd.BFEEvents.EventMsg
                        ' Set to 520 on every answer, as in test mode.
                        iUltimoNumeroError = 520

                        bItemCantidad = 0
                        strbRespuestaCAE = ""
                        'Informacion del comprobantes

                        If Not (objResponseProd.BFEResultGet Is Nothing) Then
                            ' The same mapping as in test mode: both voucher dates come from
                            ' Fecha_cbte_orig, and bFecha_cae holds the CAE expiry.
                            bNro_doc = objResponseProd.BFEResultGet.Nro_doc.ToString
                            bFecha_cae = objResponseProd.BFEResultGet.Fch_venc_Cae
                            bFecha_cbte = objResponseProd.BFEResultGet.Fecha_cbte_orig
                            bFecha_cbte_orig = objResponseProd.BFEResultGet.Fecha_cbte_orig
                            bFecha_cbte_cae = objResponseProd.BFEResultGet.Fecha_cbte_cae
                            bImp_iibb = objResponseProd.BFEResultGet.Imp_iibb
                            bImp_internos = objResponseProd.BFEResultGet.Imp_internos
                            bImp_moneda_id = objResponseProd.BFEResultGet.Imp_moneda_Id
                            bImp_moneda_ctz = objResponseProd.BFEResultGet.Imp_moneda_ctz
                            bImp_neto = objResponseProd.BFEResultGet.Imp_neto
                            bimp_op_ex = objResponseProd.BFEResultGet.Imp_op_ex
                            bImp_perc = objResponseProd.BFEResultGet.Imp_perc
                            bImp_perc_mun = objResponseProd.BFEResultGet.Imp_perc_mun
                            bImp_total = objResponseProd.BFEResultGet.Imp_total
                            bImp_total_conc = objResponseProd.BFEResultGet.Imp_tot_conc
                            bimpto_liq = objResponseProd.BFEResultGet.Impto_liq
                            bimpto_liq_rni = objResponseProd.BFEResultGet.Impto_liq_rni
                            bPunto_vta = objResponseProd.BFEResultGet.Punto_vta
                            bTipo_Doc = objResponseProd.BFEResultGet.Tipo_doc

                            bcbte_nro = objResponseProd.BFEResultGet.Cbte_nro

                            strbRespuestaCUIT = objResponseProd.BFEResultGet.Cuit.ToString()
                            strbRespuestaCAE = objResponseProd.BFEResultGet.Cae  'Es ok
                            strbRespuestaFch_cbte = objResponseProd.BFEResultGet.Fecha_cbte_orig
                            strbRespuestafch_venc_cae = objResponseProd.BFEResultGet.Fch_venc_Cae
                            strbRespuestaObs = objResponseProd.BFEResultGet.Obs
                            strbRespuestaResultado = objResponseProd.BFEResultGet.Resultado
                            ibRespuestaCbte_numero = objResponseProd.BFEResultGet.Cbte_nro

                            'finazlido CAE Debo generar el QR de regimen de facturas de crédito electrónicas MiPyMEs
                            'nomenclatura <número_de_cuit_emisor><tipo_de_comprobante><punto_de_venta><cae><fecha_de_emisión>.PNG
                            If Me.bQrArchivo <> "" Then
                                ' The QR is produced before the item check, as in test mode.
                                Me.f1qrGenerar(100)
                            End If
                            ' A null item array gives False with a one-slot abProductoItem.
                            If objResponseProd.BFEResultGet.Items Is Nothing Then
                                bItemCantidad = 0
                                ReDim abProductoItem(0)
                                bOperationResult = False
                            Else
                                ' The same count rule as in test mode: the item array length.
                                bItemCantidad = objResponseProd.BFEResultGet.Items.Length

                                ' An empty item array gives a zero-length abProductoItem and skips
                                ' the loop while the result stays True.
                                ReDim abProductoItem(bItemCantidad - 1)
                                For j = 0 To bItemCantidad - 1
                                    IndiceItem = j
                                    bITEMimp_bonif = objResponseProd.BFEResultGet.Items(j).Imp_bonif
                                    bITEMimp_total = objResponseProd.BFEResultGet.Items(j).Imp_total
                                    bITEMIva_id = objResponseProd.BFEResultGet.Items(j).Iva_id
                                    bITEMpro_codigo_ncm = objResponseProd.BFEResultGet.Items(j).Pro_codigo_ncm
                                    bITEMpro_codigo_sec = objResponseProd.BFEResultGet.Items(j).Pro_codigo_sec
                                    bITEMpro_ds = objResponseProd.BFEResultGet.Items(j).Pro_ds
                                    bITEMpro_precio_uni = objResponseProd.BFEResultGet.Items(j).Pro_precio_uni
                                    bITEMpro_qty = objResponseProd.BFEResultGet.Items(j).Pro_qty
                                    bITEMpro_umed = objResponseProd.BFEResultGet.Items(j).Pro_umed

                                Next
                            End If
                        Else
                            ' No result block: False, but the response is still dumped.
                            bOperationResult = False
                        End If


                        ' The response dump follows the same rule as in test mode.
                        If ArchivoXMLRecibido <> "" Then
                            'Grabar un xml con la Response.
                            Dim xmlEnv As System.Xml.Serialization.XmlSerializer
                            Dim IOEnv As System.IO.StreamWriter
                            Try
                                xmlEnv = New System.Xml.Serialization.XmlSerializer(GetType(bAFIP.BFEGetCMPResponse))
                                IOEnv = New System.IO.StreamWriter(ArchivoXMLRecibido)
                                xmlEnv.Serialize(IOEnv, objResponseProd)
                                IOEnv.Close()

                            Catch ex As Exception
                                strArchivoXMLError = ex.Message
                            End Try
                        End If
                    End If
                End If
            Else
                ' Missing production ticket: False with no error code set.
                bOperationResult = False
            End If
        End If

        ' The result is returned by assigning to the function name, the same way the bVersion 1
        ' path above does.
        bFEGetCMP = bOperationResult
    End Function

End Class
