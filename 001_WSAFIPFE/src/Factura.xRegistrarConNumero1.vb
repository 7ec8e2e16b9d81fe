' Builds an export invoice authorization request for the xAFIP1 web service from values already
' stored on the Factura instance, sends it through FEXAuthorize, and copies the reply into the
' instance's response fields. The caller must first fill the header fields (xCliente, xImp_total,
' and so on), the item, permit and associated-voucher counts with their per-index values, and the
' cuit/xtoken/xsign credentials. Modo picks one of two near-identical branches: the Test one also
' sends Actividades, and the other one sets the endpoint URL and timeout. Either branch can write
' the outgoing request and the incoming response as XML files, and the Boolean result reports
' acceptance.
Imports System.IO
Imports System.Xml.Serialization

Partial Public Class Factura



#Region "Factura exportación"

    ''' <summary>
    ''' Sends the voucher with the caller-supplied number nNumero as given, rather than looking one
    ''' up. It returns True only when credentials load, a response arrives, it holds a result, that
    ''' result's Cae is not the literal "NULL", and its Resultado is "A". Error details are left in
    ''' iUltimoNumeroError/strUltimoMensajeError for local failures and in ixerrcode/strxerrmsg for
    ''' service errors.
    ''' </summary>
    Public Function xRegistrarConNumero1(ByVal nPuntoVenta As Integer, _
                                        ByVal nTipoComprobante As Integer, _
                                        ByVal cIdentificador As String, _
                                        ByVal nNumero As Integer) As Boolean
        ' Because this starts True, the Test branch goes ahead whatever xTicketValido holds; the
        ' other branch tests xTicketValido alone.
        Dim ticketvalido As Boolean = True ' comentar para produccion
        Dim b As Boolean

        ' Clears the service error and the response outputs so a failed call does not leave the
        ' previous call's CAE or result readable. strxRespuestaCuit, ixRespuestaTipo_cbte,
        ' ixRespuestaPunto_vta, ixEventCode and strxEventMsg are not cleared here and keep earlier
        ' values until a reply overwrites them.
        ixerrcode = 0
        strxerrmsg = ""

        b = True
        Dim i As Integer = 0
        Dim ix As Integer = 1

        strxRespuestaCAE = ""
        strxRespuestaFch_vence_cae = ""
        strxRespuestaFch_cbte = ""
        strxRespuestaMotivos_obs = ""
        strxRespuestaReproceso = ""
        strxRespuestaResultado = ""
        ixRespuestaId = "0"
        ixRespuestaCbte_numero = 0

        If Modo = modoFiscal.Test Then
            Dim oTC As xAFIP1.ClsFEXAuthRequest
            Dim oFR As xAFIP1.ClsFEXRequest
            Dim oIT As xAFIP1.Item
            Dim oAC As xAFIP1.Actividad
            Dim oAX() As xAFIP1.Actividad
            Dim oIx() As xAFIP1.Item
            Dim oPR As xAFIP1.Permiso
            Dim oPX() As xAFIP1.Permiso
            Dim oCA As xAFIP1.Cmp_asoc
            Dim oCAX() As xAFIP1.Cmp_asoc
            Dim oRFEX As xAFIP1.FEXResponseAuthorize
            Dim oFE As xAFIP1.Service
            If ticketvalido Or xTicketValido Then
                oTC = New xAFIP1.ClsFEXAuthRequest
                ' Any exception while loading the credentials is recorded as error 520, and b
                ' turns False, so no request is built or sent.
                Try
                    oTC.Cuit = cuit
                    oTC.Token = xtoken
                    oTC.Sign = xsign
                Catch ex As Exception
                    iUltimoNumeroError = 520
                    strUltimoMensajeError = ex.Message
                    b = False
                End Try
                If b = True Then

                    oFR = New xAFIP1.ClsFEXRequest
                    ' ReDim to count minus one gives exactly count slots, and a count of 0 gives
                    ' ReDim (-1), a zero-length array. For example, xItemCantidad = 3 gives
                    ' oIx(2), which holds indices 0 to 2.
                    ReDim oIx(xItemCantidad - 1)
                    ReDim oPX(xPermisoCantidad - 1)
                    ReDim oCAX(xCmps_asocCantidad - 1)
                    ReDim oAX(0)
                    ' A blank or all-space identifier is sent as "0"; any other value is passed
                    ' unchanged.
                    If cIdentificador.Trim = "" Then
                        oFR.Id = "0"
                    Else
                        oFR.Id = cIdentificador
                    End If
                    ' Preloads the output number with the requested one so it is set even if no
                    ' result comes back; a returned result overwrites it further down.
                    ixRespuestaCbte_numero = nNumero
                    oFR.Cbte_nro = nNumero
                    oFR.Cliente = xCliente
                    oFR.Cuit_pais_cliente = xCuit_pais_cliente
                    oFR.Domicilio_cliente = xDomicilio_cliente
                    oFR.Dst_cmp = xDst_cmp
                    oFR.Fecha_cbte = xFecha_cbte
                    oFR.Fecha_pago = xFecha_pago
                    oFR.Forma_pago = xForma_pago
                    oFR.Id_impositivo = xId_impositivo
                    oFR.Idioma_cbte = xIdioma_cbte
                    oFR.Imp_total = xImp_total
                    oFR.Incoterms = xIncoTerms
                    oFR.Incoterms_Ds = xIncoTerms_ds
                    oFR.Moneda_ctz = xMoneda_ctz
                    ' Under the XmlSerializer "Specified" convention, a False flag drops
                    ' Moneda_ctz from the request. For example, xMoneda_ctz = 0 leaves the rate
                    ' out instead of sending 0.
                    oFR.Moneda_ctzSpecified = (xMoneda_ctz <> 0)
                    oFR.Moneda_Id = xMoneda_id
                    oFR.CanMisMonExt = xCanMisMonExt
                    oFR.Obs = xObs
                    oFR.Obs_comerciales = xObs_comerciales
                    oFR.Permiso_existente = xPermiso_existente
                    oFR.Punto_vta = nPuntoVenta
                    oFR.Cbte_Tipo = nTipoComprobante
                    oFR.Tipo_expo = xtipo_expo
                    ' Each pass sets xIndiceItem to i before reading the xITEMPro_ values, so
                    ' element i is built after the index has been moved. The same ordering is kept
                    ' in the permit and associated-voucher loops.
                    For i = 0 To xItemCantidad - 1
                        oIT = New xAFIP1.Item
                        xIndiceItem = i
                        oIT.Pro_codigo = xITEMPro_codigo
                        oIT.Pro_ds = xITEMPro_ds
                        oIT.Pro_precio_uni = xITEMPro_precio_uni
                        oIT.Pro_total_item = xITEMPro_precio_item
                        oIT.Pro_umed = xITEMPro_umed
                        oIT.Pro_qty = xITEMPro_qty
                        oIT.Pro_bonificacion = xITEMPro_bonificacion
                        oIx(i) = oIT
                    Next
                    oFR.Items = oIx
                    For i = 0 To xPermisoCantidad - 1
                        xIndiceItem = i
                        oPR = New xAFIP1.Permiso
                        oPR.Dst_merc = xPERMISO_dst_merc
                        oPR.Id_permiso = xPERMISO_id_permiso
                        oPX(i) = oPR
                    Next
                    ' When xPermisoNoInformar is 1, permits are omitted entirely. Otherwise the
                    ' array is sent even if xPermisoCantidad is 0, and then it is an empty array.
                    If xPermisoNoInformar = 1 Then
                        oFR.Permisos = Nothing
                    Else
                        oFR.Permisos = oPX
                    End If
                    ' Associated vouchers are omitted only when there are none and xVersion is 1.
                    ' For example, a count of 0 with xVersion 2 skips the loop and sends a
                    ' zero-length array instead of Nothing.
                    If xCmps_asocCantidad = 0 And xVersion = 1 Then
                        oFR.Cmps_asoc = Nothing
                    Else
                        For i = 0 To xCmps_asocCantidad - 1
                            xIndiceItem = i
                            oCA = New xAFIP1.Cmp_asoc
                            oCA.Cbte_nro = xCMPS_ASOC_cbte_nroS
                            oCA.Cbte_punto_vta = xCMPS_ASOC_cbte_punto_venta
                            oCA.Cbte_tipo = xCMPS_ASOC_cbte_tipo
                            oCA.Cbte_cuit = xCMPS_ASOC_cbte_cuit
                            oCAX(i) = oCA
                        Next
                        oFR.Cmps_asoc = oCAX
                    End If
                    ' Activities are sent only from this Test branch. A count of 0 sends Nothing.
                    ' Any exception while building them is discarded, and the request then goes
                    ' out with Actividades left unassigned.
                    Try
                        If F1DetalleActividadItemCantidad = 0 Then
                            oAX = Nothing
                        Else
                            ReDim oAX(F1DetalleActividadItemCantidad - 1)
                            For i = 0 To F1DetalleActividadItemCantidad - 1
                                oAC = New xAFIP1.Actividad
                                IndiceItem = i
                                oAC.Id = F1DetalleActividadId
                                oAX(i) = oAC
                            Next
                        End If
                        oFR.Actividades = oAX
                    Catch ex As Exception

                    End Try
                    oFE = New xAFIP1.Service
                    ' A proxy is attached only when ProxyUserName is non-empty; otherwise the
                    ' service object's default connection settings apply.
                    If ProxyUserName = "" Then
                    Else
                        oFE.Proxy = proxydatos()
                    End If
                    ' Writes the request as XML before sending it. A write failure only records
                    ' its message in strArchivoXMLError and does not stop the call.
                    If ArchivoXMLEnviado = "" Then
                    Else
                        Dim xserializer As XmlSerializer
                        Dim writer As StreamWriter
                        Try
                            xserializer = New XmlSerializer(GetType(xAFIP1.ClsFEXRequest))
                            writer = New StreamWriter(ArchivoXMLEnviado)
                            xserializer.Serialize(writer, oFR)
                            writer.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If
                    ' The call is outside any Try, so a transport or SOAP exception leaves the
                    ' method to the caller. In that case no return value is set, and the outputs
                    ' stay as they were reset above.
                    oRFEX = oFE.FEXAuthorize(oTC, oFR)
                    ' A Nothing reply is reported as local error 100, and none of the response
                    ' fields are touched.
                    If oRFEX Is Nothing Then
                        'Sin respuesta
                        b = False
                        iUltimoNumeroError = 100
                        strUltimoMensajeError = "Sin respuesta"
                    Else
                        ' Service error and event codes are copied before the result is checked,
                        ' so they stay readable when the voucher is rejected or no result is
                        ' returned.
                        ixerrcode = oRFEX.FEXErr.ErrCode
                        strxerrmsg = oRFEX.FEXErr.ErrMsg
                        ixEventCode = oRFEX.FEXEvents.EventCode
                        strxEventMsg = oRFEX.FEXEvents.EventMsg
                        If oRFEX.FEXResultAuth Is Nothing Then
                            b = False
                        End If
                        If b Then
                            ' Both conditions are evaluated because Or does not short-circuit,
                            ' which is safe only because b being True guarantees FEXResultAuth
                            ' exists. For example, Resultado "R" with a real Cae still returns
                            ' False.
                            If oRFEX.FEXResultAuth.Cae = "NULL" Or Not oRFEX.FEXResultAuth.Resultado = "A" Then
                                b = False
                            End If
                        End If
                        ' Result fields are copied whenever a result exists, even after rejection,
                        ' so callers can read Motivos_obs and Resultado for a refused voucher.
                        If oRFEX.FEXResultAuth Is Nothing Then
                        Else
                            strxRespuestaCAE = oRFEX.FEXResultAuth.Cae
                            strxRespuestaFch_cbte = oRFEX.FEXResultAuth.Fch_cbte
                            strxRespuestaCuit = oRFEX.FEXResultAuth.Cuit.ToString
                            strxRespuestaMotivos_obs = oRFEX.FEXResultAuth.Motivos_Obs
                            strxRespuestaReproceso = oRFEX.FEXResultAuth.Reproceso
                            strxRespuestaResultado = oRFEX.FEXResultAuth.Resultado
                            strxRespuestaFch_vence_cae = oRFEX.FEXResultAuth.Fch_venc_Cae
                            ixRespuestaCbte_numero = oRFEX.FEXResultAuth.Cbte_nro
                            ixRespuestaTipo_cbte = oRFEX.FEXResultAuth.Cbte_tipo
                            ixRespuestaPunto_vta = oRFEX.FEXResultAuth.Punto_vta
                            ixRespuestaId = oRFEX.FEXResultAuth.Id
                        End If
                        ' Writes the full reply, including errors and events, as XML when a path
                        ' is set. A failure only records its message in strArchivoXMLError.
                        If ArchivoXMLRecibido = "" Then
                        Else
                            Dim serializer As XmlSerializer
                            Dim writer As StreamWriter
                            Try
                                serializer = New XmlSerializer(GetType(xAFIP1.FEXResponseAuthorize))
                                writer = New StreamWriter(ArchivoXMLRecibido)
                                serializer.Serialize(writer, oRFEX)
                                writer.Close()
                            Catch ex As Exception
                                strArchivoXMLError = ex.Message
                            End Try
                        End If
                    End If
                End If
            Else
                ' Reached only if xTicketValido and the forced local flag are both False, which
                ' cannot happen while ticketvalido starts True.
                b = False
                strUltimoMensajeError = "ticket invalido"
            End If
        Else
            ' In non-Test mode, a valid ticket is required through xTicketValido alone; without
            ' one, the method returns False with the "ticket invalido" message.
            If xTicketValido Then
                Dim oTC As WSAFIPFE.xAFIP1.ClsFEXAuthRequest
                Dim oFR As WSAFIPFE.xAFIP1.ClsFEXRequest
                Dim oIT As WSAFIPFE.xAFIP1.Item
                Dim oPR As WSAFIPFE.xAFIP1.Permiso
                Dim oIx() As WSAFIPFE.xAFIP1.Item
                Dim oPX() As WSAFIPFE.xAFIP1.Permiso
                Dim oCA As WSAFIPFE.xAFIP1.Cmp_asoc
                Dim oCAX() As WSAFIPFE.xAFIP1.Cmp_asoc
                Dim oRFEX As WSAFIPFE.xAFIP1.FEXResponseAuthorize
                Dim oFE As WSAFIPFE.xAFIP1.Service
                oTC = New WSAFIPFE.xAFIP1.ClsFEXAuthRequest
                Try
                    oTC.Cuit = cuit
                    oTC.Token = xtoken
                    oTC.Sign = xsign
                Catch ex As Exception
                    iUltimoNumeroError = 520
                    strUltimoMensajeError = ex.Message
                    b = False
                End Try
                If b = True Then

                    oFR = New WSAFIPFE.xAFIP1.ClsFEXRequest
                    ' The same sizing rule as the Test branch applies: count minus one, and a
                    ' count of 0 yields an empty array. No activities array is prepared on this
                    ' branch.
                    ReDim oIx(xItemCantidad - 1)
                    ReDim oPX(xPermisoCantidad - 1)
                    ReDim oCAX(xCmps_asocCantidad - 1)
                    If cIdentificador.Trim = "" Then
                        oFR.Id = "0"
                    Else
                        oFR.Id = cIdentificador
                    End If
                    ixRespuestaCbte_numero = nNumero
                    oFR.Cbte_nro = nNumero
                    oFR.Cliente = xCliente
                    oFR.Cuit_pais_cliente = xCuit_pais_cliente
                    oFR.Domicilio_cliente = xDomicilio_cliente
                    oFR.Dst_cmp = xDst_cmp
                    oFR.Fecha_cbte = xFecha_cbte
                    oFR.Fecha_pago = xFecha_pago
                    oFR.Forma_pago = xForma_pago
                    oFR.Id_impositivo = xId_impositivo
                    oFR.Idioma_cbte = xIdioma_cbte
                    oFR.Imp_total = xImp_total
                    oFR.Incoterms = xIncoTerms
                    oFR.Incoterms_Ds = xIncoTerms_ds
                    oFR.Moneda_ctz = xMoneda_ctz
                    ' Gives the same result as the single assignment in the Test branch: a rate of
                    ' 0 is left out of the serialized request.
                    If xMoneda_ctz = 0 Then
                        oFR.Moneda_ctzSpecified = False
                    Else
                        oFR.Moneda_ctzSpecified = True
                    End If
                    oFR.Moneda_Id = xMoneda_id
                    oFR.Obs = xObs
                    oFR.Obs_comerciales = xObs_comerciales
                    oFR.Permiso_existente = xPermiso_existente
                    oFR.Punto_vta = nPuntoVenta
                    oFR.Cbte_Tipo = nTipoComprobante
                    oFR.Tipo_expo = xtipo_expo
                    oFR.CanMisMonExt = xCanMisMonExt
                    For i = 0 To xItemCantidad - 1
                        oIT = New WSAFIPFE.xAFIP1.Item
                        xIndiceItem = i
                        oIT.Pro_codigo = xITEMPro_codigo
                        oIT.Pro_ds = xITEMPro_ds
                        oIT.Pro_precio_uni = xITEMPro_precio_uni
                        oIT.Pro_total_item = xITEMPro_precio_item
                        oIT.Pro_umed = xITEMPro_umed
                        oIT.Pro_qty = xITEMPro_qty
                        oIT.Pro_bonificacion = xITEMPro_bonificacion
                        oIx(i) = oIT
                    Next
                    oFR.Items = oIx
                    For i = 0 To xPermisoCantidad - 1
                        xIndiceItem = i
                        oPR = New WSAFIPFE.xAFIP1.Permiso
                        oPR.Dst_merc = xPERMISO_dst_merc
                        oPR.Id_permiso = xPERMISO_id_permiso
                        oPX(i) = oPR
                    Next
                    If xPermisoNoInformar = 1 Then
                        oFR.Permisos = Nothing
                    Else
                        oFR.Permisos = oPX
                    End If
                    ' This matches the Test branch: with no vouchers and xVersion 1 the element is
                    ' omitted, and otherwise an array of xCmps_asocCantidad entries is sent.
                    If xCmps_asocCantidad = 0 And xVersion = 1 Then
                        oFR.Cmps_asoc = Nothing
                    Else
                        For i = 0 To xCmps_asocCantidad - 1
                            xIndiceItem = i
                            oCA = New WSAFIPFE.xAFIP1.Cmp_asoc
                            oCA.Cbte_nro = xCMPS_ASOC_cbte_nroS
                            oCA.Cbte_punto_vta = xCMPS_ASOC_cbte_punto_venta
                            oCA.Cbte_tipo = xCMPS_ASOC_cbte_tipo
                            oCA.Cbte_cuit = xCMPS_ASOC_cbte_cuit
                            oCAX(i) = oCA
                        Next
                        oFR.Cmps_asoc = oCAX
                    End If
                    oFE = New WSAFIPFE.xAFIP1.Service
                    If ProxyUserName = "" Then
                    Else
                        oFE.Proxy = proxydatos()
                    End If
                    ' Only this branch points the service at xDireccionServicioURL1. A TimeOut of
                    ' 0 keeps the service object's default timeout, and any other value replaces
                    ' it.
                    oFE.Url = xDireccionServicioURL1
                    If TimeOut = 0 Then
                    Else
                        oFE.Timeout = TimeOut
                    End If
                    If ArchivoXMLEnviado = "" Then
                    Else
                        Dim xserializer As XmlSerializer
                        Dim writer As StreamWriter
                        Try
                            xserializer = New XmlSerializer(GetType(WSAFIPFE.xAFIP1.ClsFEXRequest))
                            writer = New StreamWriter(ArchivoXMLEnviado)
                            xserializer.Serialize(writer, oFR)
                            writer.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If
                    ' As in the Test branch, exceptions from the call are not caught here and
                    ' reach the caller.
                    oRFEX = oFE.FEXAuthorize(oTC, oFR)
                    If oRFEX Is Nothing Then
                        'Sin respuesta
                        b = False
                        iUltimoNumeroError = 100
                        strUltimoMensajeError = "Sin respuesta"
                    Else
                        ixerrcode = oRFEX.FEXErr.ErrCode
                        strxerrmsg = oRFEX.FEXErr.ErrMsg
                        ixEventCode = oRFEX.FEXEvents.EventCode
                        strxEventMsg = oRFEX.FEXEvents.EventMsg
                        If oRFEX.FEXResultAuth Is Nothing Then
                            b = False
                        End If
                        If b Then
                            ' Applies the same acceptance rule as the Test branch: a result is
                            ' required, the Cae must not be "NULL", and Resultado must be exactly
                            ' "A".
                            If oRFEX.FEXResultAuth.Cae = "NULL" Or Not oRFEX.FEXResultAuth.Resultado = "A" Then
                                b = False
                            End If
                        End If
                        ' Result fields, including the number the service assigned, are copied
                        ' whether the voucher was accepted or not.
                        If oRFEX.FEXResultAuth Is Nothing Then
                        Else
                            strxRespuestaCAE = oRFEX.FEXResultAuth.Cae
                            strxRespuestaFch_cbte = oRFEX.FEXResultAuth.Fch_cbte
                            strxRespuestaCuit = oRFEX.FEXResultAuth.Cuit.ToString
                            strxRespuestaMotivos_obs = oRFEX.FEXResultAuth.Motivos_Obs
                            strxRespuestaReproceso = oRFEX.FEXResultAuth.Reproceso
                            strxRespuestaResultado = oRFEX.FEXResultAuth.Resultado
                            strxRespuestaFch_vence_cae = oRFEX.FEXResultAuth.Fch_venc_Cae
                            ixRespuestaCbte_numero = oRFEX.FEXResultAuth.Cbte_nro
                            ixRespuestaTipo_cbte = oRFEX.FEXResultAuth.Cbte_tipo
                            ixRespuestaPunto_vta = oRFEX.FEXResultAuth.Punto_vta
                            ixRespuestaId = oRFEX.FEXResultAuth.Id
                        End If
                        If ArchivoXMLRecibido = "" Then
                        Else
                            Dim serializer As XmlSerializer
                            Dim writer As StreamWriter
                            Try
                                serializer = New XmlSerializer(GetType(WSAFIPFE.xAFIP1.FEXResponseAuthorize))
                                writer = New StreamWriter(ArchivoXMLRecibido)
                                serializer.Serialize(writer, oRFEX)
                                writer.Close()
                            Catch ex As Exception
                                strArchivoXMLError = ex.Message
                            End Try
                        End If
                    End If
                End If
            Else
                b = False
                strUltimoMensajeError = "ticket invalido"
            End If
        End If
        ' b is the single success flag, and each failure path above only ever sets it to False.
        xRegistrarConNumero1 = b
    End Function

#End Region

End Class
