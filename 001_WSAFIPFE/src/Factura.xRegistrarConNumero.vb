' Registers an export invoice under a receipt number the caller chooses. It sends one FEXAuthorize
' request to the AFIP web service and copies the reply into the class's response fields. Version 1
' is handed to xRegistrarConNumero1. Otherwise Modo picks the test or production proxy types, and
' both paths run the same steps: check the ticket, build credentials, fill the request from the
' x-prefixed members, optionally dump the request and reply as XML, call the service and read the
' result. Callers read the outcome from the Boolean return plus the shared error and
' strxRespuesta/ixRespuesta fields.
Imports System.Xml.Serialization
Imports System.IO
Imports System.Web.Services


Partial Public Class Factura


#Region "ENTRADA Y SALIDA"

#End Region

#Region "RETORNO ENCABEZADO"


#End Region


#Region "RETORNOS SIMPLES"

#End Region


    ''' <summary>
    ''' Returns True only when the ticket is valid, the credentials were built, a response arrived
    ''' with a result, its Cae is not "NULL" and its Resultado is "A". Every other path returns
    ''' False with the reason in the error fields.
    ''' </summary>
    Public Function xRegistrarConNumero(nPuntoVenta As Integer, nTipoComprobante As Integer, cIdentificador As String, nNumero As Integer) As Boolean


        'para 1.0 limitación interna
        If xVersion = 1 Then
            ' The hand-off happens before any field is reset, so for version 1 the resets below
            ' are left entirely to xRegistrarConNumero1.
            Return xRegistrarConNumero1(nPuntoVenta, nTipoComprobante, cIdentificador, nNumero)
        End If

        ' Server-side error and response fields are cleared first. A call that fails before a
        ' reply then leaves them empty instead of holding values from the previous invoice.
        ixerrcode = 0
        strxerrmsg = ""

        Dim ok As Boolean = True

        Dim i As Integer

        strxRespuestaCAE = ""
        strxRespuestaFch_vence_cae = ""
        strxRespuestaFch_cbte = ""
        strxRespuestaMotivos_obs = ""
        strxRespuestaReproceso = ""
        strxRespuestaResultado = ""
        ixRespuestaId = "0"

        ixRespuestaCbte_numero = 0

        ' Only modoFiscal.Test uses the test proxy. Any other mode value falls through to the
        ' production branch.
        If Modo = modoFiscal.Test Then


            '******************** INICIAR VARIABLES Test

            If xTicketValido() Then

                ' Credentials come from the ticket state. Any exception while assigning them is
                ' recorded as local error 520 and the request is never sent.
                Dim AuthTest As New WSAFIPFE.xAFIPTest.ClsFEXAuthRequest
                Try
                    AuthTest.Cuit = cuit
                    AuthTest.Token = xtoken
                    AuthTest.Sign = xsign
                Catch ex As Exception
                    ' iUltimoNumeroError and strUltimoMensajeError hold errors raised by this
                    ' code. ixerrcode and strxerrmsg hold errors reported by the service.
                    iUltimoNumeroError = 520
                    strUltimoMensajeError = ex.Message
                    ok = False
                End Try

                If ok Then


                    Dim reqTest As New WSAFIPFE.xAFIPTest.ClsFEXRequest
                    ' VB arrays are declared by upper bound, so count - 1 gives exactly count
                    ' elements. A count of 0 gives an empty array and the matching loop body never
                    ' runs.
                    Dim items(xItemCantidad - 1) As WSAFIPFE.xAFIPTest.Item
                    Dim perms(xPermisoCantidad - 1) As WSAFIPFE.xAFIPTest.Permiso
                    Dim cmps_asoc(xCmps_asocCantidad - 1) As WSAFIPFE.xAFIPTest.Cmp_asoc

                    ' A blank or whitespace-only identifier is sent as "0" instead of an empty
                    ' string.
                    If cIdentificador.Trim = "" Then
                        reqTest.Id = "0"
                    Else
                        reqTest.Id = cIdentificador
                    End If

                    ' The requested number is stored up front so the field reflects it even when
                    ' no result comes back. It is replaced by the server's Cbte_nro when a result
                    ' arrives.
                    ixRespuestaCbte_numero = nNumero
                    reqTest.Cbte_nro = nNumero

                    reqTest.Cliente = xCliente
                    reqTest.Cuit_pais_cliente = xCuit_pais_cliente
                    reqTest.Domicilio_cliente = xDomicilio_cliente
                    reqTest.Dst_cmp = xDst_cmp
                    reqTest.Fecha_cbte = xFecha_cbte

                    reqTest.Forma_pago = xForma_pago
                    reqTest.Id_impositivo = xId_impositivo
                    reqTest.Idioma_cbte = xIdioma_cbte


                    reqTest.Imp_total = xImp_total
                    reqTest.Incoterms = xIncoTerms
                    reqTest.Incoterms_Ds = xIncoTerms_ds
                    reqTest.Moneda_ctz = xMoneda_ctz

                    reqTest.Moneda_Id = xMoneda_id

                    reqTest.Obs = xObs
                    reqTest.Obs_comerciales = xObs_comerciales

                    reqTest.Permiso_existente = xPermiso_existente

                    reqTest.Punto_vta = nPuntoVenta
                    reqTest.Tipo_cbte = nTipoComprobante
                    reqTest.Tipo_expo = xtipo_expo


                    ' xIndiceItem is set to i before the xITEM members are read on each pass.
                    ' After the loop it is left at the last index, and the next two loops reuse
                    ' the same shared index.
                    For i = 0 To xItemCantidad - 1
                        Dim item As New WSAFIPFE.xAFIPTest.Item
                        xIndiceItem = i 'ITEMPRoducto
                        item.Pro_codigo = xITEMPro_codigo
                        item.Pro_ds = xITEMPro_ds
                        item.Pro_precio_uni = xITEMPro_precio_uni
                        item.Pro_total_item = xITEMPro_precio_item
                        item.Pro_umed = xITEMPro_umed
                        item.Pro_qty = xITEMPro_qty
                        items(i) = item
                    Next

                    reqTest.Items = items

                    'permisos
                    For i = 0 To xPermisoCantidad - 1
                        xIndiceItem = i
                        Dim perm As New WSAFIPFE.xAFIPTest.Permiso
                        perm.Dst_merc = xPERMISO_dst_merc
                        perm.Id_permiso = xPERMISO_id_permiso
                        perms(i) = perm
                    Next

                    ' The permit array is built regardless. When xPermisoNoInformar is 1, Permisos
                    ' is left as Nothing, so the permits are not sent even if xPermisoCantidad is
                    ' above zero.
                    If xPermisoNoInformar = 1 Then
                        reqTest.Permisos = Nothing
                    Else
                        reqTest.Permisos = perms
                    End If

                    'comprobantes Asoc
                    For i = 0 To xCmps_asocCantidad - 1
                        xIndiceItem = i
                        Dim cmp_asoc As New WSAFIPFE.xAFIPTest.Cmp_asoc


                        cmp_asoc.Cbte_nro = xCMPS_ASOC_cbte_nroS
                        cmp_asoc.Cbte_punto_vta = xCMPS_ASOC_cbte_punto_venta
                        cmp_asoc.CBte_tipo = xCMPS_ASOC_cbte_tipo
                        cmps_asoc(i) = cmp_asoc
                    Next
                    reqTest.Cmps_asoc = cmps_asoc


                    Dim serTest As New WSAFIPFE.xAFIPTest.Service

                    ' A proxy is attached only when a proxy user name is set. Otherwise the
                    ' service object keeps its default connection settings.
                    If ProxyUserName = "" Then
                    Else
                        serTest.Proxy = proxydatos()
                    End If

                    ' The request is written before the call. A write failure only sets
                    ' strArchivoXMLError and does not stop the request. StreamWriter(path)
                    ' replaces any existing file at that path.
                    If ArchivoXMLEnviado <> "" Then
                        Try


                            Dim serializerTest As XmlSerializer = New XmlSerializer(GetType(WSAFIPFE.xAFIPTest.ClsFEXRequest))
                            Dim swTest As New StreamWriter(ArchivoXMLEnviado)
                            serializerTest.Serialize(swTest, reqTest)
                            swTest.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    ' In this branch neither Url nor Timeout is assigned, so the test proxy's
                    ' built-in endpoint and default timeout apply.
                    Dim resTest As WSAFIPFE.xAFIPTest.FEXResponseAuthorize = serTest.FEXAuthorize(AuthTest, reqTest)


                    ' A Nothing reply is reported as local error 100 and no response field is
                    ' filled.
                    If resTest Is Nothing Then
                        ok = False
                        iUltimoNumeroError = 100
                        strUltimoMensajeError = "Sin respuesta"

                    Else

                        ' Error and event data are copied from every non-Nothing reply, whether or
                        ' not a result was authorized.
                        ixerrcode = resTest.FEXErr.ErrCode
                        strxerrmsg = resTest.FEXErr.ErrMsg

                        ixEventCode = resTest.FEXEvents.EventCode
                        strxEventMsg = resTest.FEXEvents.EventMsg

                        If resTest.FEXResultAuth Is Nothing Then
                            ok = False
                        End If

                        If ok Then
                            ' Both conditions are checked, for example Resultado "R" with Cae
                            ' "NULL" gives False, and Resultado "A" with a real Cae keeps ok True.
                            If resTest.FEXResultAuth.Cae = "NULL" Or resTest.FEXResultAuth.Resultado <> "A" Then
                                ok = False
                            End If
                        End If


                        ' The result fields are copied even when the invoice was rejected, so a
                        ' caller receiving False can still read Motivos_obs and Resultado.
                        If resTest.FEXResultAuth Is Nothing Then
                        Else

                            strxRespuestaCAE = resTest.FEXResultAuth.Cae
                            strxRespuestaFch_cbte = resTest.FEXResultAuth.Fch_cbte
                            strxRespuestaCuit = CLng(resTest.FEXResultAuth.Cuit.ToString)
                            strxRespuestaMotivos_obs = resTest.FEXResultAuth.Motivos_Obs
                            strxRespuestaReproceso = resTest.FEXResultAuth.Reproceso
                            strxRespuestaResultado = resTest.FEXResultAuth.Resultado
                            strxRespuestaFch_vence_cae = resTest.FEXResultAuth.Fch_venc_Cae
                            ixRespuestaCbte_numero = resTest.FEXResultAuth.Cbte_nro
                            ixRespuestaTipo_cbte = resTest.FEXResultAuth.Tipo_cbte
                            ixRespuestaPunto_vta = resTest.FEXResultAuth.Punto_vta
                            ixRespuestaId = resTest.FEXResultAuth.Id

                        End If
                        ' The reply is saved whenever a response arrived, including rejected ones,
                        ' which keeps the service's explanation on disk.
                        If ArchivoXMLRecibido <> "" Then
                            Try
                                Dim serializerTest As XmlSerializer = New XmlSerializer(GetType(WSAFIPFE.xAFIPTest.FEXResponseAuthorize))
                                Dim swTest As New StreamWriter(ArchivoXMLRecibido)
                                serializerTest.Serialize(swTest, resTest)
                                swTest.Close()

                            Catch ex As Exception
                                strArchivoXMLError = ex.Message
                            End Try
                        End If
                    End If


                End If

            Else
                ' With an invalid ticket no request is built or sent, and only the message field
                ' is set.
                ok = False
                strUltimoMensajeError = "ticket invalido"

            End If

            '******************** FIN

        Else
            '**************Produccion**************
            If xTicketValido() Then

                ' Production repeats the test steps with the xAFIP proxy types. The only additions
                ' are the configured service URL and timeout.
                Dim Auth As New WSAFIPFE.xAFIP.ClsFEXAuthRequest
                Try
                    Auth.Cuit = cuit
                    Auth.Token = xtoken
                    Auth.Sign = xsign
                Catch ex As Exception
                    iUltimoNumeroError = 520
                    strUltimoMensajeError = ex.Message
                    ok = False
                End Try

                If ok Then


                    Dim req As New WSAFIPFE.xAFIP.ClsFEXRequest
                    Dim items(xItemCantidad - 1) As WSAFIPFE.xAFIP.Item
                    Dim perms(xPermisoCantidad - 1) As WSAFIPFE.xAFIP.Permiso
                    ' Same sizing rule as the test branch: each array holds exactly its count of
                    ' elements, and empty when the count is 0.
                    Dim cmps_asoc(xCmps_asocCantidad - 1) As WSAFIPFE.xAFIP.Cmp_asoc


                    ' As in test, a blank identifier is sent as "0".
                    If cIdentificador.Trim = "" Then
                        req.Id = "0"
                    Else
                        req.Id = cIdentificador
                    End If

                    ixRespuestaCbte_numero = nNumero
                    req.Cbte_nro = nNumero

                    req.Cliente = xCliente
                    req.Cuit_pais_cliente = xCuit_pais_cliente
                    req.Domicilio_cliente = xDomicilio_cliente
                    req.Dst_cmp = xDst_cmp
                    req.Fecha_cbte = xFecha_cbte

                    req.Forma_pago = xForma_pago
                    req.Id_impositivo = xId_impositivo
                    req.Idioma_cbte = xIdioma_cbte


                    req.Imp_total = xImp_total
                    req.Incoterms = xIncoTerms
                    req.Incoterms_Ds = xIncoTerms_ds
                    req.Moneda_ctz = xMoneda_ctz

                    req.Moneda_Id = xMoneda_id

                    req.Obs = xObs
                    req.Obs_comerciales = xObs_comerciales

                    req.Permiso_existente = xPermiso_existente

                    req.Punto_vta = nPuntoVenta
                    req.Tipo_cbte = nTipoComprobante
                    req.Tipo_expo = xtipo_expo


                    ' Items, permits and associated receipts are read through the shared
                    ' xIndiceItem, in the same order as the test branch.
                    For i = 0 To xItemCantidad - 1
                        Dim item As New WSAFIPFE.xAFIP.Item
                        xIndiceItem = i 'ITEMPRoducto
                        item.Pro_codigo = xITEMPro_codigo
                        item.Pro_ds = xITEMPro_ds
                        item.Pro_precio_uni = xITEMPro_precio_uni
                        item.Pro_total_item = xITEMPro_precio_item
                        item.Pro_umed = xITEMPro_umed
                        item.Pro_qty = xITEMPro_qty
                        items(i) = item
                    Next

                    req.Items = items

                    'permisos
                    For i = 0 To xPermisoCantidad - 1
                        xIndiceItem = i
                        Dim perm As New WSAFIPFE.xAFIP.Permiso
                        perm.Dst_merc = xPERMISO_dst_merc
                        perm.Id_permiso = xPERMISO_id_permiso
                        perms(i) = perm
                    Next

                    ' A value of 1 sends Nothing for Permisos even though perms was filled.
                    If xPermisoNoInformar = 1 Then
                        req.Permisos = Nothing
                    Else
                        req.Permisos = perms
                    End If

                    'comprobantes Asoc
                    For i = 0 To xCmps_asocCantidad - 1
                        xIndiceItem = i
                        Dim cmp_asoc As New WSAFIPFE.xAFIP.Cmp_asoc

                        cmp_asoc.Cbte_nro = xCMPS_ASOC_cbte_nroS
                        cmp_asoc.Cbte_punto_vta = xCMPS_ASOC_cbte_punto_venta
                        cmp_asoc.CBte_tipo = xCMPS_ASOC_cbte_tipo
                        cmps_asoc(i) = cmp_asoc
                    Next
                    req.Cmps_asoc = cmps_asoc

                    Dim ser As New WSAFIPFE.xAFIP.Service

                    If ProxyUserName = "" Then
                    Else
                        ser.Proxy = proxydatos()
                    End If
                    ' The endpoint comes from xDireccionServicioURL, so production can be pointed
                    ' at another address without changing the proxy.
                    ser.Url = xDireccionServicioURL
                    ' Comparing with Nothing tests against the type's default value. A default
                    ' TimeOut leaves the proxy's own timeout in place.
                    If Me.TimeOut <> Nothing Then
                        ser.Timeout = Me.TimeOut
                    End If

                    ' Write failures are recorded in strArchivoXMLError but do not block the
                    ' request.
                    If ArchivoXMLEnviado <> "" Then
                        Try


                            Dim serializer As XmlSerializer = New XmlSerializer(GetType(WSAFIPFE.xAFIP.ClsFEXRequest))
                            Dim sw As New StreamWriter(ArchivoXMLEnviado)
                            serializer.Serialize(sw, req)
                            sw.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    ' The call blocks until the service answers or the timeout expires. Exceptions
                    ' from the call itself are not caught here and reach the caller.
                    Dim res As WSAFIPFE.xAFIP.FEXResponseAuthorize = ser.FEXAuthorize(Auth, req)


                    ' A missing reply is reported as local error 100.
                    If res Is Nothing Then
                        ok = False
                        iUltimoNumeroError = 100
                        strUltimoMensajeError = "Sin respuesta"

                    Else

                        ixerrcode = res.FEXErr.ErrCode
                        strxerrmsg = res.FEXErr.ErrMsg

                        ixEventCode = res.FEXEvents.EventCode
                        strxEventMsg = res.FEXEvents.EventMsg

                        If res.FEXResultAuth Is Nothing Then
                            ok = False
                        End If

                        If ok Then
                            ' The same acceptance rule applies as in test: a non-"NULL" Cae and
                            ' Resultado "A" are both required.
                            If res.FEXResultAuth.Cae = "NULL" Or res.FEXResultAuth.Resultado <> "A" Then
                                ok = False
                            End If
                        End If


                        ' Fields are filled from any result, accepted or not, and
                        ' ixRespuestaCbte_numero then holds the number the server reports.
                        If res.FEXResultAuth Is Nothing Then
                        Else

                            strxRespuestaCAE = res.FEXResultAuth.Cae
                            strxRespuestaFch_cbte = res.FEXResultAuth.Fch_cbte
                            strxRespuestaCuit = CLng(res.FEXResultAuth.Cuit.ToString)
                            strxRespuestaMotivos_obs = res.FEXResultAuth.Motivos_Obs
                            strxRespuestaReproceso = res.FEXResultAuth.Reproceso
                            strxRespuestaResultado = res.FEXResultAuth.Resultado
                            strxRespuestaFch_vence_cae = res.FEXResultAuth.Fch_venc_Cae
                            ixRespuestaCbte_numero = res.FEXResultAuth.Cbte_nro
                            ixRespuestaTipo_cbte = res.FEXResultAuth.Tipo_cbte
                            ixRespuestaPunto_vta = res.FEXResultAuth.Punto_vta
                            ixRespuestaId = res.FEXResultAuth.Id

                        End If

                        ' The received XML is written for every non-Nothing reply, independent of
                        ' the returned Boolean.
                        If ArchivoXMLRecibido <> "" Then
                            Try
                                Dim serializer As XmlSerializer = New XmlSerializer(GetType(WSAFIPFE.xAFIP.FEXResponseAuthorize))
                                Dim sw As New StreamWriter(ArchivoXMLRecibido)
                                serializer.Serialize(sw, res)
                                sw.Close()

                            Catch ex As Exception
                                strArchivoXMLError = ex.Message
                            End Try
                        End If

                    End If


                End If

            Else
                ' No service call is made when the ticket is invalid.
                ok = False

                strUltimoMensajeError = "ticket invalido"

            End If

        End If


        ' ok starts True and is only ever set to False along the way, so True means no step
        ' failed.
        Return ok

    End Function

End Class
