' Queries two families of SOAP services with the CUIT, token and sign held in the partial Factura
' class, and copies their answers back into shared fields of that class. SEGGetCMP fetches one
' stored voucher by point of sale, type and number. BFEGetPARAM_NCM loads the NCM product table
' into aBProducto, and BFEGetLastId reads the last used id. Each method picks the test or
' production proxy from Modo and routes through proxydatos() when ProxyUserName is set; the BFE
' calls switch to a second proxy family when bVersion is 1. The ticket flag and the cuit, token
' and sign fields must be set before any call, and callers read most results from class fields
' afterwards, not from return values.
Imports System.Security
Imports System.Xml
Imports System.IO
Imports System.Web.Script.Serialization

Imports QRCoder
Imports System.Drawing.Imaging
Imports MySql.Data
Imports MySql.Data.MySqlClient

Partial Public Class Factura

    ''' <summary>
    ''' Returns True only when sTicketValido is set, cuit converts, the service answers,
    ''' SEGResultGet is present and ErrCode is 0; every other path returns False and leaves the
    ''' details in the error fields. The test and production branches are identical except for the
    ''' proxy namespace, so a change to one must be mirrored in the other.
    ''' </summary>
    Public Function SEGGetCMP(ByVal nPuntoVenta As Integer, ByVal nTipoComprobante As Integer, ByVal nNumeroComprobante As Integer) As Boolean
        Dim bRta As Boolean = True
        Dim iItem As Integer
        Dim iLlamadoConectar As Integer = 1

        ' The service error and event fields are cleared first, so a run that stops early (invalid
        ' ticket, bad cuit) does not leave values from a previous call.
        iserrcode = 0
        strserrmsg = ""

        isEventCode = 0
        strsEventMsg = ""

        If Modo = modoFiscal.Test Then

            ' The voucher query is sent only when sTicketValido is already True; otherwise the
            ' method returns False without any network call and without setting an error number.
            If sTicketValido = True Then

                Dim authRequest As New sAFIPTest.ClsSEGAuthRequest
                Try
                    ' CLng throws if cuit is not a numeric string within Long range; the Catch
                    ' turns that into error number 520 with the exception text, and bRta = False
                    ' blocks the service call.
                    authRequest.Cuit = CLng(cuit)
                    authRequest.Token = stoken
                    authRequest.Sign = ssign
                Catch ex As Exception

                    iUltimoNumeroError = 520
                    strUltimoMensajeError = ex.Message
                    bRta = False
                End Try

                If bRta Then

                    Dim FEservice As New sAFIPTest.Service
                    ' An empty ProxyUserName leaves the service's proxy setting as it is; any
                    ' other value installs the object returned by proxydatos().
                    If ProxyUserName = "" Then
                    Else
                        FEservice.Proxy = proxydatos()
                    End If

                    Dim FEComproba_PV_nro As New sAFIPTest.ClsSEGGetCMP
                    FEComproba_PV_nro.Cbte_nro = nNumeroComprobante
                    FEComproba_PV_nro.Punto_vta = nPuntoVenta
                    FEComproba_PV_nro.Tipo_cbte = nTipoComprobante


                    ' This call sits outside any Try, so a transport or SOAP exception is not
                    ' turned into an error code here and reaches the caller.
                    Dim FEResultGet As sAFIPTest.SEGGetCMPResponse = FEservice.SEGGetCMP(authRequest, FEComproba_PV_nro)

                    ' A Nothing response is recorded as error 519 with the text "sin respuesta ",
                    ' and no XML file is written in that case.
                    If FEResultGet Is Nothing Then
                        bRta = False
                        strUltimoMensajeError = "sin respuesta "
                        iUltimoNumeroError = 519
                    Else
                        ' For any non-null response the service error and event details are copied
                        ' out first. iUltimoNumeroError is then set to 520 even when ErrCode is 0,
                        ' so to judge success callers should read iserrcode and the return value,
                        ' not iUltimoNumeroError.
                        strUltimoMensajeError = FEResultGet.SEGErr.ErrMsg
                        iserrcode = FEResultGet.SEGErr.ErrCode
                        strserrmsg = FEResultGet.SEGErr.ErrMsg
                        isEventCode = FEResultGet.SEGEvents.EventCode
                        strsEventMsg = FEResultGet.SEGEvents.EventMsg
                        iUltimoNumeroError = 520
                        ' sItemCantidad and strsRespuestaCAE are reset before the checks below, so
                        ' a response without data or with a non-zero ErrCode leaves them at 0 and
                        ' empty rather than holding stale values.
                        sItemCantidad = 0
                        strsRespuestaCAE = ""
                        ' Header fields are copied only when a result object exists and ErrCode is
                        ' 0. Both sFecha_cbte and sFecha_cbte_orig receive Fecha_cbte_orig, and
                        ' strsRespuestaFch_cbte receives the CAE date.
                        If Not FEResultGet.SEGResultGet Is Nothing Then
                            If FEResultGet.SEGErr.ErrCode = 0 Then
                                sNro_doc = FEResultGet.SEGResultGet.Nro_doc.ToString
                                sFecha_cbte = FEResultGet.SEGResultGet.Fecha_cbte_orig
                                sFecha_cbte_orig = FEResultGet.SEGResultGet.Fecha_cbte_orig
                                sFecha_cbte_cae = FEResultGet.SEGResultGet.Fecha_cbte_cae
                                sImp_iibb = FEResultGet.SEGResultGet.Imp_iibb
                                sImp_internos = FEResultGet.SEGResultGet.Imp_internos
                                sImp_moneda_id = FEResultGet.SEGResultGet.Imp_moneda_Id
                                sImp_moneda_ctz = FEResultGet.SEGResultGet.Imp_moneda_ctz
                                sImp_neto = FEResultGet.SEGResultGet.Imp_neto
                                simp_op_ex = FEResultGet.SEGResultGet.Imp_op_ex
                                sImp_perc = FEResultGet.SEGResultGet.Imp_perc
                                sImp_perc_mun = FEResultGet.SEGResultGet.Imp_perc_mun
                                sImp_total = FEResultGet.SEGResultGet.Imp_total
                                sImp_total_conc = FEResultGet.SEGResultGet.Imp_tot_conc
                                simpto_liq = FEResultGet.SEGResultGet.Impto_liq
                                simpto_liq_rni = FEResultGet.SEGResultGet.Impto_liq_rni
                                sPunto_vta = FEResultGet.SEGResultGet.Punto_vta
                                sTipo_Doc = FEResultGet.SEGResultGet.Tipo_doc
                                scbte_nro = FEResultGet.SEGResultGet.Cbte_nro
                                sImp_otrib_prov = FEResultGet.SEGResultGet.Imp_otrib_prov
                                strsRespuestaCUIT = FEResultGet.SEGResultGet.Cuit.ToString
                                strsRespuestaCAE = FEResultGet.SEGResultGet.Cae
                                strsRespuestaFch_cbte = FEResultGet.SEGResultGet.Fecha_cbte_cae
                                strsRespuestaObs = FEResultGet.SEGResultGet.Obs
                                strsRespuestaResultado = FEResultGet.SEGResultGet.Resultado
                                ' The item count comes from Items.Length. With three items,
                                ' sItemCantidad becomes 3 and ReDim asItem(2) gives indices 0 to
                                ' 2; with zero items, ReDim asItem(-1) gives an empty array.
                                sItemCantidad = FEResultGet.SEGResultGet.Items.Length

                                ReDim asItem(sItemCantidad - 1)
                                For iItem = 0 To bItemCantidad - 1
                                    ' IndiceItem is set to the loop position before the sItem
                                    ' members are assigned for that item.
                                    IndiceItem = iItem
                                    sItemds = FEResultGet.SEGResultGet.Items(iItem).Ds
                                    sItemEndoso = FEResultGet.SEGResultGet.Items(iItem).Endoso
                                    sItemimp_bonif = FEResultGet.SEGResultGet.Items(iItem).Imp_bonif
                                    sItemimp_total = FEResultGet.SEGResultGet.Items(iItem).Imp_total
                                    sItemIva_id = FEResultGet.SEGResultGet.Items(iItem).Iva_id
                                    sItemPoliza = FEResultGet.SEGResultGet.Items(iItem).Poliza
                                    sItemprecio_uni = FEResultGet.SEGResultGet.Items(iItem).Precio_uni
                                    sItemqty = FEResultGet.SEGResultGet.Items(iItem).Qty
                                    sItemimp_valor_aseg = FEResultGet.SEGResultGet.Items(iItem).Imp_valor_aseg
                                    sItemimp_moneda_vaseg = FEResultGet.SEGResultGet.Items(iItem).Imp_moneda_vaseg
                                Next
                            Else
                                bRta = False
                            End If
                        Else
                            bRta = False
                        End If


                        ' When ArchivoXMLRecibido names a file, the whole response is serialized
                        ' there, error responses included, and StreamWriter replaces any existing
                        ' file. A write failure only sets strArchivoXMLError and does not change
                        ' the return value.
                        If ArchivoXMLRecibido <> "" Then
                            Try
                                Dim serializador As System.Xml.Serialization.XmlSerializer = New _
                                   System.Xml.Serialization.XmlSerializer(GetType(sAFIPTest.SEGGetCMPResponse))
                                Dim writer As System.IO.StreamWriter = New System.IO.StreamWriter(ArchivoXMLRecibido)
                                serializador.Serialize(writer, FEResultGet)
                                writer.Close()
                            Catch ex As Exception
                                strArchivoXMLError = ex.Message
                            End Try
                        End If


                    End If

                End If

            Else
                ' Without a valid ticket the result is False; only the cleared service error and
                ' event fields reflect this call.
                bRta = False
            End If

        Else
            ' Production branch: the same steps as the test branch, built on the sAFIP proxy
            ' types. Url is not assigned here, so the service object keeps its own default
            ' address.
            If sTicketValido = True Then

                Dim authRequest As New sAFIP.ClsSEGAuthRequest
                Try
                    authRequest.Cuit = CLng(cuit)
                    authRequest.Token = stoken
                    authRequest.Sign = ssign
                Catch ex As Exception

                    iUltimoNumeroError = 520
                    strUltimoMensajeError = ex.Message
                    bRta = False
                End Try

                If bRta Then

                    Dim FEservice As New sAFIP.Service
                    If ProxyUserName = "" Then
                    Else
                        FEservice.Proxy = proxydatos()
                    End If

                    Dim FEComproba_PV_nro As New sAFIP.ClsSEGGetCMP
                    FEComproba_PV_nro.Cbte_nro = nNumeroComprobante
                    FEComproba_PV_nro.Punto_vta = nPuntoVenta
                    FEComproba_PV_nro.Tipo_cbte = nTipoComprobante


                    Dim FEResultGet As sAFIP.SEGGetCMPResponse = FEservice.SEGGetCMP(authRequest, FEComproba_PV_nro)

                    If FEResultGet Is Nothing Then
                        bRta = False
                        strUltimoMensajeError = "sin respuesta "
                        iUltimoNumeroError = 519
                    Else
                        strUltimoMensajeError = FEResultGet.SEGErr.ErrMsg
                        iserrcode = FEResultGet.SEGErr.ErrCode
                        strserrmsg = FEResultGet.SEGErr.ErrMsg
                        isEventCode = FEResultGet.SEGEvents.EventCode
                        strsEventMsg = FEResultGet.SEGEvents.EventMsg
                        iUltimoNumeroError = 520
                        sItemCantidad = 0
                        strsRespuestaCAE = ""
                        If Not FEResultGet.SEGResultGet Is Nothing Then
                            If FEResultGet.SEGErr.ErrCode = 0 Then
                                sNro_doc = FEResultGet.SEGResultGet.Nro_doc.ToString
                                sFecha_cbte = FEResultGet.SEGResultGet.Fecha_cbte_orig
                                sFecha_cbte_orig = FEResultGet.SEGResultGet.Fecha_cbte_orig
                                sFecha_cbte_cae = FEResultGet.SEGResultGet.Fecha_cbte_cae
                                sImp_iibb = FEResultGet.SEGResultGet.Imp_iibb
                                sImp_internos = FEResultGet.SEGResultGet.Imp_internos
                                sImp_moneda_id = FEResultGet.SEGResultGet.Imp_moneda_Id
                                sImp_moneda_ctz = FEResultGet.SEGResultGet.Imp_moneda_ctz
                                sImp_neto = FEResultGet.SEGResultGet.Imp_neto
                                simp_op_ex = FEResultGet.SEGResultGet.Imp_op_ex
                                sImp_perc = FEResultGet.SEGResultGet.Imp_perc
                                sImp_perc_mun = FEResultGet.SEGResultGet.Imp_perc_mun
                                sImp_total = FEResultGet.SEGResultGet.Imp_total
                                sImp_total_conc = FEResultGet.SEGResultGet.Imp_tot_conc
                                simpto_liq = FEResultGet.SEGResultGet.Impto_liq
                                simpto_liq_rni = FEResultGet.SEGResultGet.Impto_liq_rni
                                sPunto_vta = FEResultGet.SEGResultGet.Punto_vta
                                sTipo_Doc = FEResultGet.SEGResultGet.Tipo_doc
                                scbte_nro = FEResultGet.SEGResultGet.Cbte_nro
                                sImp_otrib_prov = FEResultGet.SEGResultGet.Imp_otrib_prov
                                strsRespuestaCUIT = FEResultGet.SEGResultGet.Cuit.ToString
                                strsRespuestaCAE = FEResultGet.SEGResultGet.Cae
                                strsRespuestaFch_cbte = FEResultGet.SEGResultGet.Fecha_cbte_cae
                                strsRespuestaObs = FEResultGet.SEGResultGet.Obs
                                strsRespuestaResultado = FEResultGet.SEGResultGet.Resultado
                                sItemCantidad = FEResultGet.SEGResultGet.Items.Length

                                ReDim asItem(sItemCantidad - 1)
                                For iItem = 0 To bItemCantidad - 1
                                    IndiceItem = iItem
                                    sItemds = FEResultGet.SEGResultGet.Items(iItem).Ds
                                    sItemEndoso = FEResultGet.SEGResultGet.Items(iItem).Endoso
                                    sItemimp_bonif = FEResultGet.SEGResultGet.Items(iItem).Imp_bonif
                                    sItemimp_total = FEResultGet.SEGResultGet.Items(iItem).Imp_total
                                    sItemIva_id = FEResultGet.SEGResultGet.Items(iItem).Iva_id
                                    sItemPoliza = FEResultGet.SEGResultGet.Items(iItem).Poliza
                                    sItemprecio_uni = FEResultGet.SEGResultGet.Items(iItem).Precio_uni
                                    sItemqty = FEResultGet.SEGResultGet.Items(iItem).Qty
                                    sItemimp_valor_aseg = FEResultGet.SEGResultGet.Items(iItem).Imp_valor_aseg
                                    sItemimp_moneda_vaseg = FEResultGet.SEGResultGet.Items(iItem).Imp_moneda_vaseg
                                Next
                            Else
                                bRta = False
                            End If
                        Else
                            bRta = False
                        End If


                        ' The serializer type must match the sAFIP response type used in this
                        ' branch, since the response object passed to Serialize is of that type.
                        If ArchivoXMLRecibido <> "" Then
                            Try
                                Dim serializador As System.Xml.Serialization.XmlSerializer = New _
                                   System.Xml.Serialization.XmlSerializer(GetType(sAFIP.SEGGetCMPResponse))
                                Dim writer As System.IO.StreamWriter = New System.IO.StreamWriter(ArchivoXMLRecibido)
                                serializador.Serialize(writer, FEResultGet)
                                writer.Close()
                            Catch ex As Exception
                                strArchivoXMLError = ex.Message
                            End Try
                        End If


                    End If

                End If

            Else
                bRta = False
            End If
        End If

        Return bRta
    End Function

    ''' <summary>
    ''' Loads the NCM parameter table from the BFE service into aBProducto and returns True when the
    ''' service reports ErrCode 0. When bVersion is 1, the whole request goes through
    ''' BFEGetPARAM_NCM1 and the second proxy family instead, and nothing below runs.
    ''' </summary>
    Public Function BFEGetPARAM_NCM() As Boolean
        If bVersion = 1 Then
            Return BFEGetPARAM_NCM1()
        End If
        Dim bRta As Boolean = True
        Dim iProducto As Integer = 0

        ' IndiceItem and ibProductoItemCantidad are reset before the ticket check, so even an
        ' early False return leaves the count at 0. aBProducto is replaced only on success, so a
        ' failed call keeps the previous array.
        IndiceItem = 0

        ibProductoItemCantidad = 0

        ' BTicketValido gates the BFE calls; it is a separate flag from the sTicketValido checked
        ' by SEGGetCMP.
        If BTicketValido Then
            If Modo = modoFiscal.Test Then

                Dim FEAuthRequest As New bAFIPTest.ClsBFEAuthRequest
                Try
                    ' A cuit that CLng cannot convert is reported as error 56, a different number
                    ' from the 520 that SEGGetCMP uses for the same failure.
                    FEAuthRequest.Cuit = CLng(cuit)
                    FEAuthRequest.Token = btoken
                    FEAuthRequest.Sign = bsign
                Catch ex As Exception
                    iUltimoNumeroError = 56
                    strUltimoMensajeError = ex.Message
                    bRta = False
                End Try

                If bRta Then

                    ' Everything from creating the service to copying the results is inside one
                    ' Try. A transport failure, a Nothing response or a Nothing result array
                    ' becomes error 517 with the exception message and a False return.
                    Try
                        Dim FEservice As New bAFIPTest.Service

                        If ProxyUserName <> "" Then
                            FEservice.Proxy = proxydatos()
                        End If

                        ' The test branch leaves Url at the service's default, whereas the
                        ' production branch below overrides it with bDireccionServicioURL.
                        Dim FEParamGetNCM As bAFIPTest.BFEResponse_NCM = FEservice.BFEGetPARAM_NCM(FEAuthRequest)

                        ' The error code and message go into iberrcode and strberrmsg; they decide
                        ' the branch below and stay readable by callers after the call.
                        iberrcode = FEParamGetNCM.BFEErr.ErrCode
                        strberrmsg = FEParamGetNCM.BFEErr.ErrMsg

                        iberrcode = FEParamGetNCM.BFEErr.ErrCode
                        strberrmsg = FEParamGetNCM.BFEErr.ErrMsg

                        'Si no hubo error
                        If iberrcode = 0 Then
                            ' On success the number of returned NCM records is stored and the
                            ' array is reallocated; ReDim without Preserve discards all earlier
                            ' entries.
                            ibProductoItemCantidad = FEParamGetNCM.BFEResultGet.Length

                            ReDim aBProducto(bProductoItemCantidad - 1)


                            ' Each returned record's code, description, note and validity start
                            ' and end are copied into the aBProducto element at the same index.
                            For iProducto = 0 To bProductoItemCantidad - 1
                                aBProducto(iProducto).NCM_codigo = FEParamGetNCM.BFEResultGet(iProducto).NCM_Codigo
                                aBProducto(iProducto).NCM_ds = FEParamGetNCM.BFEResultGet(iProducto).NCM_Ds
                                aBProducto(iProducto).NCM_nota = FEParamGetNCM.BFEResultGet(iProducto).NCM_Nota
                                aBProducto(iProducto).NCM_Vig_Desde = FEParamGetNCM.BFEResultGet(iProducto).NCM_vig_desde
                                aBProducto(iProducto).NCM_Vig_hasta = FEParamGetNCM.BFEResultGet(iProducto).NCM_vig_hasta
                            Next


                        Else
                            ' A non-zero ErrCode returns False but leaves iUltimoNumeroError
                            ' untouched; the service's reason is only in iberrcode and strberrmsg.
                            bRta = False
                        End If

                    Catch ex As Exception
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 517
                        bRta = False
                    End Try


                End If


            Else

                ' Production branch: the same sequence as the test branch, with the bAFIP proxy
                ' types.
                Dim FEAuthRequest As New bAFIP.ClsBFEAuthRequest
                Try
                    FEAuthRequest.Cuit = CLng(cuit)
                    FEAuthRequest.Token = btoken
                    FEAuthRequest.Sign = bsign
                Catch ex As Exception
                    iUltimoNumeroError = 56
                    strUltimoMensajeError = ex.Message
                    bRta = False
                End Try

                If bRta Then

                    Try
                        Dim FEservice As New bAFIP.Service
                        If ProxyUserName <> "" Then
                            FEservice.Proxy = proxydatos()
                        End If
                        ' The production endpoint comes from bDireccionServicioURL, so that field
                        ' must hold a usable address before this call.
                        FEservice.Url = bDireccionServicioURL

                        Dim FEParamGetNCM As bAFIP.BFEResponse_NCM = FEservice.BFEGetPARAM_NCM(FEAuthRequest)

                        iberrcode = FEParamGetNCM.BFEErr.ErrCode
                        strberrmsg = FEParamGetNCM.BFEErr.ErrMsg

                        iberrcode = FEParamGetNCM.BFEErr.ErrCode
                        strberrmsg = FEParamGetNCM.BFEErr.ErrMsg

                        'Si no hubo error
                        If iberrcode = 0 Then
                            ibProductoItemCantidad = FEParamGetNCM.BFEResultGet.Length

                            ReDim aBProducto(bProductoItemCantidad - 1)


                            For iProducto = 0 To bProductoItemCantidad - 1
                                aBProducto(iProducto).NCM_codigo = FEParamGetNCM.BFEResultGet(iProducto).NCM_Codigo
                                aBProducto(iProducto).NCM_ds = FEParamGetNCM.BFEResultGet(iProducto).NCM_Ds
                                aBProducto(iProducto).NCM_nota = FEParamGetNCM.BFEResultGet(iProducto).NCM_Nota
                                aBProducto(iProducto).NCM_Vig_Desde = FEParamGetNCM.BFEResultGet(iProducto).NCM_vig_desde
                                aBProducto(iProducto).NCM_Vig_hasta = FEParamGetNCM.BFEResultGet(iProducto).NCM_vig_hasta
                            Next


                        Else
                            bRta = False
                        End If

                    Catch ex As Exception
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 517
                        bRta = False
                    End Try


                End If
            End If
        Else
            bRta = False
        End If
        Return bRta
    End Function

    ''' <summary>
    ''' Does the same NCM table load as BFEGetPARAM_NCM, which calls it when bVersion is 1, but with
    ''' the bAFIPTest1 and bAFIP1 proxy types; in production it points at bDireccionServicioURL1. It
    ''' writes the same shared fields with the same error numbers (56 and 517), so callers see the
    ''' same kind of result whichever path ran.
    ''' </summary>
    Public Function BFEGetPARAM_NCM1() As Boolean
        Dim bRta As Boolean = True
        Dim iProducto As Integer = 0

        IndiceItem = 0

        ibProductoItemCantidad = 0

        If BTicketValido Then
            If Modo = modoFiscal.Test Then

                Dim FEAuthRequest As New bAFIPTest1.ClsBFEAuthRequest
                Try
                    FEAuthRequest.Cuit = CLng(cuit)
                    FEAuthRequest.Token = btoken
                    FEAuthRequest.Sign = bsign
                Catch ex As Exception
                    iUltimoNumeroError = 56
                    strUltimoMensajeError = ex.Message
                    bRta = False
                End Try

                If bRta Then

                    Try
                        Dim FEservice As New bAFIPTest1.Service

                        If ProxyUserName <> "" Then
                            FEservice.Proxy = proxydatos()
                        End If

                        Dim FEParamGetNCM As bAFIPTest1.BFEResponse_NCM = FEservice.BFEGetPARAM_NCM(FEAuthRequest)

                        iberrcode = FEParamGetNCM.BFEErr.ErrCode
                        strberrmsg = FEParamGetNCM.BFEErr.ErrMsg

                        iberrcode = FEParamGetNCM.BFEErr.ErrCode
                        strberrmsg = FEParamGetNCM.BFEErr.ErrMsg

                        'Si no hubo error
                        If iberrcode = 0 Then
                            ibProductoItemCantidad = FEParamGetNCM.BFEResultGet.Length

                            ReDim aBProducto(bProductoItemCantidad - 1)


                            For iProducto = 0 To bProductoItemCantidad - 1
                                aBProducto(iProducto).NCM_codigo = FEParamGetNCM.BFEResultGet(iProducto).NCM_Codigo
                                aBProducto(iProducto).NCM_ds = FEParamGetNCM.BFEResultGet(iProducto).NCM_Ds
                                aBProducto(iProducto).NCM_nota = FEParamGetNCM.BFEResultGet(iProducto).NCM_Nota
                                aBProducto(iProducto).NCM_Vig_Desde = FEParamGetNCM.BFEResultGet(iProducto).NCM_vig_desde
                                aBProducto(iProducto).NCM_Vig_hasta = FEParamGetNCM.BFEResultGet(iProducto).NCM_vig_hasta
                            Next


                        Else
                            bRta = False
                        End If

                    Catch ex As Exception
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 517
                        bRta = False
                    End Try


                End If


            Else

                Dim FEAuthRequest As New bAFIP1.ClsBFEAuthRequest
                Try
                    FEAuthRequest.Cuit = CLng(cuit)
                    FEAuthRequest.Token = btoken
                    FEAuthRequest.Sign = bsign
                Catch ex As Exception
                    iUltimoNumeroError = 56
                    strUltimoMensajeError = ex.Message
                    bRta = False
                End Try

                If bRta Then

                    Try
                        Dim FEservice As New bAFIP1.Service
                        If ProxyUserName <> "" Then
                            FEservice.Proxy = proxydatos()
                        End If
                        ' The production URL for this proxy family is bDireccionServicioURL1, not
                        ' the bDireccionServicioURL used by the non-versioned method.
                        FEservice.Url = bDireccionServicioURL1

                        Dim FEParamGetNCM As bAFIP1.BFEResponse_NCM = FEservice.BFEGetPARAM_NCM(FEAuthRequest)

                        iberrcode = FEParamGetNCM.BFEErr.ErrCode
                        strberrmsg = FEParamGetNCM.BFEErr.ErrMsg

                        iberrcode = FEParamGetNCM.BFEErr.ErrCode
                        strberrmsg = FEParamGetNCM.BFEErr.ErrMsg

                        'Si no hubo error
                        If iberrcode = 0 Then
                            ibProductoItemCantidad = FEParamGetNCM.BFEResultGet.Length

                            ReDim aBProducto(bProductoItemCantidad - 1)


                            For iProducto = 0 To bProductoItemCantidad - 1
                                aBProducto(iProducto).NCM_codigo = FEParamGetNCM.BFEResultGet(iProducto).NCM_Codigo
                                aBProducto(iProducto).NCM_ds = FEParamGetNCM.BFEResultGet(iProducto).NCM_Ds
                                aBProducto(iProducto).NCM_nota = FEParamGetNCM.BFEResultGet(iProducto).NCM_Nota
                                aBProducto(iProducto).NCM_Vig_Desde = FEParamGetNCM.BFEResultGet(iProducto).NCM_vig_desde
                                aBProducto(iProducto).NCM_Vig_hasta = FEParamGetNCM.BFEResultGet(iProducto).NCM_vig_hasta
                            Next


                        Else
                            bRta = False
                        End If

                    Catch ex As Exception
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 517
                        bRta = False
                    End Try


                End If
            End If
        Else
            bRta = False
        End If
        Return bRta
    End Function
    ''' <summary>
    ''' Returns the last id reported by the BFE service as a string. The Boolean bRta only decides
    ''' whether the request is sent; failures show up as an empty string plus the error fields. When
    ''' bVersion is 1 the work is delegated to BFEGetLastId1.
    ''' </summary>
    Public Function BFEGetLastId() As String
        If bVersion = 1 Then
            Return BFEGetLastId1()
        End If
        Dim bRta As Boolean = True

        Dim LastID As String = ""
        ' Both the service error fields and the general error fields are cleared up front, so
        ' after the call they describe only this request.
        strberrmsg = ""
        iberrcode = 0
        iUltimoNumeroError = 0
        strUltimoMensajeError = ""


        ' An invalid ticket skips everything and returns an empty string, with all error fields
        ' still cleared.
        If BTicketValido Then
            If Modo = modoFiscal.Test Then
                Dim LastIDReq As New bAFIPTest.ClsBFEAuthRequest
                Try
                    LastIDReq.Cuit = CLng(cuit)
                    LastIDReq.Token = btoken
                    LastIDReq.Sign = bsign
                Catch ex As Exception
                    iUltimoNumeroError = 56
                    strUltimoMensajeError = ex.Message
                    bRta = False
                End Try

                If bRta Then

                    Try
                        Dim FEservice As New bAFIPTest.Service
                        If ProxyUserName <> "" Then
                            FEservice.Proxy = proxydatos()
                        End If


                        Dim LastIDResp As bAFIPTest.BFEResponse_LastID = FEservice.BFEGetLast_ID(LastIDReq)

                        iberrcode = LastIDResp.BFEErr.ErrCode
                        strberrmsg = LastIDResp.BFEErr.ErrMsg


                        ' Unlike the NCM methods, this copies the service error code and message
                        ' into iUltimoNumeroError and strUltimoMensajeError too, so a service-side
                        ' error shows up in both pairs of fields.
                        iUltimoNumeroError = LastIDResp.BFEErr.ErrCode
                        strUltimoMensajeError = LastIDResp.BFEErr.ErrMsg


                        ' The id is read whatever ErrCode says: if the service returns Id 1234,
                        ' the method returns "1234". A missing BFEResultGet raises an exception,
                        ' which the Catch turns into error 517 and an empty return.
                        LastID = LastIDResp.BFEResultGet.Id.ToString
                    Catch ex As Exception
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 517
                        bRta = False
                    End Try
                End If

            Else
                Dim LastIDReq As New bAFIP.ClsBFEAuthRequest
                Try
                    LastIDReq.Cuit = CLng(cuit)
                    LastIDReq.Token = btoken
                    LastIDReq.Sign = bsign
                Catch ex As Exception
                    iUltimoNumeroError = 56
                    strUltimoMensajeError = ex.Message
                    bRta = False
                End Try

                If bRta Then

                    Try
                        Dim FEservice As New bAFIP.Service
                        If ProxyUserName <> "" Then
                            FEservice.Proxy = proxydatos()
                        End If
                        ' As in the NCM method, production overrides Url with
                        ' bDireccionServicioURL, while the test branch uses the service default.
                        FEservice.Url = bDireccionServicioURL

                        Dim LastIDResp As bAFIP.BFEResponse_LastID = FEservice.BFEGetLast_ID(LastIDReq)

                        iberrcode = LastIDResp.BFEErr.ErrCode
                        strberrmsg = LastIDResp.BFEErr.ErrMsg


                        iUltimoNumeroError = LastIDResp.BFEErr.ErrCode
                        strUltimoMensajeError = LastIDResp.BFEErr.ErrMsg


                        LastID = LastIDResp.BFEResultGet.Id.ToString
                    Catch ex As Exception
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 517
                        bRta = False
                    End Try
                End If
            End If
        Else
            bRta = False
        End If


        ' LastID is empty when the ticket is invalid, the cuit cannot be converted or an exception
        ' occurs. When the service answers with an error it may still carry an id, so callers
        ' should check iberrcode as well as the string.
        Return LastID
    End Function

End Class
