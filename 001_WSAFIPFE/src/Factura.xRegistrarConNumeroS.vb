' Asks the export invoice authorization web service to approve an invoice under a caller-chosen
' receipt number, copies the answer into the Factura's response fields, and returns whether it was
' approved. Version 1 is handed off to xRegistrarConNumero1S. Otherwise the method resets error
' and response state, then picks the test proxy types (xAFIPTest) or the production ones (xAFIP)
' from Modo; the two branches do the same work. Each branch builds credentials and a request from
' values already set on the object, sends the request, and optionally writes the request and
' response as XML files. Before calling, the caller must have a valid ticket (xTicketValido) and
' must have set the header, item, permit and associated-receipt members.
Imports System.Xml.Serialization
Imports System.IO
Imports System.Security.Cryptography.X509Certificates
Imports WSAFIPFE.xAFIP


Partial Public Class Factura

#Region "Factura Exportacion"
    ''' <summary>
    ''' Returns True only if the service answers with a result whose Cae is not "NULL" and whose
    ''' Resultado is "A". Only the credential setup and the XML file writes sit inside Try, so a
    ''' cIdentificador or cNumero that CLng cannot convert, or an exception from FEXAuthorize,
    ''' leaves this function as an exception.
    ''' </summary>
    Public Function xRegistrarConNumeroS(ByVal nPuntoVenta As Integer, ByVal nTipoComprobante As Integer, ByVal cIdentificador As String, ByVal cNumero As String) As Boolean
        ' With xVersion 1 the other implementation runs and its result is returned unchanged; none
        ' of the state below is reset on that path.
        If xVersion = 1 Then
            xRegistrarConNumeroS = xRegistrarConNumero1S(nPuntoVenta, nTipoComprobante, cIdentificador, cNumero)
            Exit Function
        End If

        ' The service error code and message are cleared, so a call that fails before getting a
        ' response does not show the previous call's service error.
        ixerrcode = 0
        strxerrmsg = ""

        Dim isOK As Boolean
        Dim p As Integer
        Dim n As Integer
        Dim i As Integer

        isOK = True
        n = 1

        ' The response fields are cleared, so a failed or rejected call does not leave the
        ' previous invoice's CAE, dates or result in place.
        strxRespuestaCAE = ""
        strxRespuestaFch_vence_cae = ""
        strxRespuestaFch_cbte = ""
        strxRespuestaMotivos_obs = ""
        strxRespuestaReproceso = ""
        strxRespuestaResultado = ""
        ixRespuestaId = CLng("0")
        ixRespuestaCbte_numero = 0

        ' Modo Test selects the xAFIPTest proxy types; any other mode falls to the production
        ' branch using xAFIP.
        If Modo = modoFiscal.Test Then
            ' Ambiente Testing ********************************************************************************************************
            If xTicketValido Then
                Dim objAuth As New xAFIPTest.ClsFEXAuthRequest
                Dim objReq As xAFIPTest.ClsFEXRequest
                ' Filling the credentials from cuit, xtoken and xsign is wrapped so that a failure
                ' there records error 520 with the exception text and skips the request.
                Try
                    objAuth.Cuit = Me.cuit
                    objAuth.Token = xtoken
                    objAuth.Sign = xsign

                Catch ex As Exception
                    iUltimoNumeroError = 520
                    strUltimoMensajeError = ex.Message
                    isOK = False
                End Try
                If isOK = True Then
                    objReq = New xAFIPTest.ClsFEXRequest
                    ' Each array gets Cantidad entries at indices 0 to Cantidad-1, for example
                    ' xItemCantidad = 3 gives indices 0, 1 and 2. A count of 0 gives an empty
                    ' array, and the matching loop below then runs zero times.
                    Dim objItem(xItemCantidad - 1) As xAFIPTest.Item
                    Dim objPermiso(xPermisoCantidad - 1) As xAFIPTest.Permiso
                    Dim objAsoc(xCmps_asocCantidad - 1) As xAFIPTest.Cmp_asoc

                    ' A blank or all-space identifier is sent as Id 0; any other value must parse
                    ' as a Long.
                    If cIdentificador.Trim = "" Then
                        objReq.Id = CLng("0")
                    Else
                        objReq.Id = CLng(cIdentificador)
                    End If

                    ' The requested number is stored as the response number before the call, so
                    ' the caller can read it even when the service returns no result; a result
                    ' overwrites it with the number the service returns.
                    ixRespuestaCbte_numero = CLng(cNumero)

                    objReq.Cbte_nro = CLng(cNumero)

                    objReq.Cliente = xCliente
                    objReq.Cuit_pais_cliente = xCuit_pais_cliente
                    objReq.Domicilio_cliente = xDomicilio_cliente
                    objReq.Dst_cmp = xDst_cmp
                    objReq.Fecha_cbte = xFecha_cbte
                    objReq.Forma_pago = xForma_pago
                    objReq.Id_impositivo = xId_impositivo
                    objReq.Idioma_cbte = xIdioma_cbte
                    objReq.Imp_total = xImp_total
                    objReq.Incoterms = xIncoTerms
                    objReq.Incoterms_Ds = xIncoTerms_ds
                    objReq.Moneda_ctz = xMoneda_ctz
                    objReq.Moneda_Id = xMoneda_id
                    objReq.Obs = xObs
                    objReq.Obs_comerciales = xObs_comerciales
                    objReq.Permiso_existente = xPermiso_existente
                    objReq.Punto_vta = nPuntoVenta
                    objReq.Tipo_cbte = nTipoComprobante
                    objReq.Tipo_expo = xtipo_expo

                    ' xIndiceItem is set before the xITEM members are read, so each read takes row
                    ' p; reading them in a different order would copy the wrong row. Note that the
                    ' request's total per item comes from xITEMPro_precio_item.
                    For p = 0 To xItemCantidad - 1
                        Dim objTempItem As New xAFIPTest.Item
                        xIndiceItem = p

                        objTempItem.Pro_codigo = xITEMPro_codigo
                        objTempItem.Pro_ds = xITEMPro_ds
                        objTempItem.Pro_precio_uni = xITEMPro_precio_uni
                        objTempItem.Pro_total_item = xITEMPro_precio_item
                        objTempItem.Pro_umed = xITEMPro_umed
                        objTempItem.Pro_qty = xITEMPro_qty
                        objItem(p) = objTempItem
                    Next
                    objReq.Items = objItem

                    ' The permit loop sets the same xIndiceItem index before reading the xPERMISO
                    ' members for row p.
                    For p = 0 To xPermisoCantidad - 1
                        xIndiceItem = p
                        Dim objTempPermiso As New xAFIPTest.Permiso
                        objTempPermiso.Dst_merc = xPERMISO_dst_merc
                        objTempPermiso.Id_permiso = xPERMISO_id_permiso
                        objPermiso(p) = objTempPermiso
                    Next
                    ' With xPermisoNoInformar = 1 the built permit array is discarded and Permisos
                    ' is left as Nothing, so the XML serializer leaves the permits element out of
                    ' the request completely.
                    If xPermisoNoInformar = 1 Then
                        'accedemos asi para que ni aparezca el campo  cuando no tiene que informarse --> xx_permiso Nothing
                        'en el xml generado para serializar no existe el xx_permiso
                        objReq.Permisos = Nothing
                    Else
                        objReq.Permisos = objPermiso
                    End If


                    ' Associated receipts follow the same index-then-read pattern; an empty array
                    ' is still attached when the count is 0.
                    For p = 0 To xCmps_asocCantidad - 1
                        xIndiceItem = p
                        Dim objTempCmp_asoc As New xAFIPTest.Cmp_asoc
                        objTempCmp_asoc.Cbte_nro = xCMPS_ASOC_cbte_nro
                        objTempCmp_asoc.Cbte_punto_vta = xCMPS_ASOC_cbte_punto_venta
                        objTempCmp_asoc.CBte_tipo = xCMPS_ASOC_cbte_tipo
                        objAsoc(p) = objTempCmp_asoc
                    Next

                    objReq.Cmps_asoc = objAsoc

                    ' The test branch does not set Url or Timeout, so it uses the proxy's own
                    ' defaults.
                    Dim objWebService As New xAFIPTest.Service
                    ' A proxy is configured only when ProxyUserName is non-empty; proxydatos()
                    ' supplies it.
                    If ProxyUserName = "" Then
                    Else
                        objWebService.Proxy = proxydatos()
                    End If


                    ' The request is written to file before the service call, so the file exists
                    ' even if the call then throws. A write failure only sets strArchivoXMLError
                    ' and does not stop the authorization.
                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim objXMLSend As XmlSerializer
                            objXMLSend = New XmlSerializer(GetType(xAFIPTest.ClsFEXRequest))
                            ' Create a new file stream for writing the XML
                            Dim objFileDetalle As StreamWriter
                            objFileDetalle = New StreamWriter(ArchivoXMLEnviado)
                            objXMLSend.Serialize(objFileDetalle, objReq)
                            ' tidy up
                            objFileDetalle.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    Dim objResp As xAFIPTest.FEXResponseAuthorize

                    ' This is the single network call; its response drives every result field
                    ' below.
                    objResp = objWebService.FEXAuthorize(objAuth, objReq)

                    'se debe validar la respuesta del objeto para ver si hay datos
                    If objResp Is Nothing Then
                        'Se recibio el objeto pero sin respuesta
                        isOK = False
                        iUltimoNumeroError = 100
                        strUltimoMensajeError = "Sin respuesta"
                    Else
                        'Hay respuesta
                        ixerrcode = objResp.FEXErr.ErrCode
                        strxerrmsg = objResp.FEXErr.ErrMsg
                        ixEventCode = objResp.FEXEvents.EventCode
                        strxEventMsg = objResp.FEXEvents.EventMsg
                        ' A missing result means failure. The Cae and Resultado test is reached
                        ' only when isOK is still True, which keeps it from reading a Nothing
                        ' result.
                        If objResp.FEXResultAuth Is Nothing Then
                            isOK = False
                        End If
                        If isOK Then
                            ' Or evaluates both sides, but FEXResultAuth is known to be non-null
                            ' here. For example Cae "NULL" with Resultado "A" fails, and any Cae
                            ' with Resultado "R" also fails.
                            If objResp.FEXResultAuth.Cae = "NULL" Or Not objResp.FEXResultAuth.Resultado = "A" Then
                                isOK = False
                            End If
                        End If
                        'Datos en caso de exito
                        If objResp.FEXResultAuth Is Nothing Then
                        Else
                            ' The result fields are copied whenever a result exists, even if it
                            ' was rejected, so the caller can read Motivos_obs and Resultado to
                            ' see why.
                            strxRespuestaCAE = objResp.FEXResultAuth.Cae
                            strxRespuestaFch_cbte = objResp.FEXResultAuth.Fch_cbte
                            ' The Cuit is converted through its string form into a Long.
                            strxRespuestaCuit = CLng(objResp.FEXResultAuth.Cuit.ToString)
                            strxRespuestaMotivos_obs = objResp.FEXResultAuth.Motivos_Obs
                            strxRespuestaReproceso = objResp.FEXResultAuth.Reproceso
                            strxRespuestaResultado = objResp.FEXResultAuth.Resultado
                            strxRespuestaFch_vence_cae = objResp.FEXResultAuth.Fch_venc_Cae
                            ixRespuestaCbte_numero = objResp.FEXResultAuth.Cbte_nro
                            ixRespuestaTipo_cbte = objResp.FEXResultAuth.Tipo_cbte
                            ixRespuestaPunto_vta = objResp.FEXResultAuth.Punto_vta
                            ixRespuestaId = objResp.FEXResultAuth.Id
                        End If



                        ' The response is saved after the result is processed; as with the request
                        ' file, a write error only sets strArchivoXMLError.
                        If ArchivoXMLRecibido <> "" Then
                            Try
                                Dim objXMLRec As XmlSerializer
                                objXMLRec = New XmlSerializer(GetType(xAFIPTest.FEXResponseAuthorize))
                                ' Create a new file stream for writing the XML
                                Dim objFileDetalle As StreamWriter
                                objFileDetalle = New StreamWriter(ArchivoXMLRecibido)
                                objXMLRec.Serialize(objFileDetalle, objResp)
                                ' tidy up
                                objFileDetalle.Close()

                            Catch ex As Exception
                                strArchivoXMLError = ex.Message
                            End Try
                        End If

                    End If
                End If 'si todos los datos iniciales son correctos
            Else
                ' This path sets a message but not iUltimoNumeroError, so that number keeps
                ' whatever value it had before.
                isOK = False
                strUltimoMensajeError = "ticket invalido"
            End If
        Else


            ' Ambiente Operativo ********************************************************************************************************
            If xTicketValido Then
                ' The production branch repeats the test logic with the xAFIP types; a change to
                ' one branch usually needs the same change in the other.
                Dim objAuth As New xAFIP.ClsFEXAuthRequest
                Dim objReq As xAFIP.ClsFEXRequest
                Try
                    objAuth.Cuit = Me.cuit
                    objAuth.Token = xtoken
                    objAuth.Sign = xsign

                Catch ex As Exception
                    ' As in the test branch, a failure while setting the credentials records error
                    ' 520 and skips the request.
                    iUltimoNumeroError = 520
                    strUltimoMensajeError = ex.Message
                    isOK = False
                End Try
                If isOK = True Then
                    objReq = New xAFIP.ClsFEXRequest
                    Dim objItem(xItemCantidad - 1) As xAFIP.Item
                    Dim objPermiso(xPermisoCantidad - 1) As xAFIP.Permiso
                    Dim objAsoc(xCmps_asocCantidad - 1) As xAFIP.Cmp_asoc
                    ' A blank identifier is sent as Id 0, and cNumero is again stored as the
                    ' response number ahead of the call.
                    If cIdentificador.Trim = "" Then
                        objReq.Id = CLng("0")
                    Else
                        objReq.Id = CLng(cIdentificador)
                    End If


                    ixRespuestaCbte_numero = CLng(cNumero)
                    objReq.Cbte_nro = CLng(cNumero)

                    objReq.Cliente = xCliente
                    objReq.Cuit_pais_cliente = xCuit_pais_cliente
                    objReq.Domicilio_cliente = xDomicilio_cliente
                    objReq.Dst_cmp = xDst_cmp
                    objReq.Fecha_cbte = xFecha_cbte
                    objReq.Forma_pago = xForma_pago
                    objReq.Id_impositivo = xId_impositivo
                    objReq.Idioma_cbte = xIdioma_cbte
                    objReq.Imp_total = xImp_total
                    objReq.Incoterms = xIncoTerms
                    objReq.Incoterms_Ds = xIncoTerms_ds
                    objReq.Moneda_ctz = xMoneda_ctz
                    objReq.Moneda_Id = xMoneda_id
                    objReq.Obs = xObs
                    objReq.Obs_comerciales = xObs_comerciales
                    objReq.Permiso_existente = xPermiso_existente
                    objReq.Punto_vta = nPuntoVenta
                    objReq.Tipo_cbte = nTipoComprobante
                    objReq.Tipo_expo = xtipo_expo

                    ' The production loops use the same rule of setting xIndiceItem first and then
                    ' reading the row's members.
                    For p = 0 To xItemCantidad - 1
                        Dim objTempItem As New xAFIP.Item
                        xIndiceItem = p

                        objTempItem.Pro_codigo = xITEMPro_codigo
                        objTempItem.Pro_ds = xITEMPro_ds
                        objTempItem.Pro_precio_uni = xITEMPro_precio_uni
                        objTempItem.Pro_total_item = xITEMPro_precio_item
                        objTempItem.Pro_umed = xITEMPro_umed
                        objTempItem.Pro_qty = xITEMPro_qty
                        objItem(p) = objTempItem
                    Next
                    objReq.Items = objItem

                    For p = 0 To xPermisoCantidad - 1
                        xIndiceItem = p
                        Dim objTempPermiso As New xAFIP.Permiso
                        objTempPermiso.Dst_merc = xPERMISO_dst_merc
                        objTempPermiso.Id_permiso = xPERMISO_id_permiso
                        objPermiso(p) = objTempPermiso
                    Next
                    ' Setting Permisos to Nothing leaves the permits element out of the serialized
                    ' production request as well.
                    If xPermisoNoInformar = 1 Then
                        'accedemos asi para que ni aparezca el campo  cuando no tiene que informarse --> xx_permiso Nothing
                        'en el xml generado para serializar no existe el xx_permiso
                        objReq.Permisos = Nothing
                    Else
                        objReq.Permisos = objPermiso
                    End If


                    For p = 0 To xCmps_asocCantidad - 1
                        xIndiceItem = p
                        Dim objTempCmp_asoc As New xAFIP.Cmp_asoc
                        objTempCmp_asoc.Cbte_nro = xCMPS_ASOC_cbte_nro
                        objTempCmp_asoc.Cbte_punto_vta = xCMPS_ASOC_cbte_punto_venta
                        objTempCmp_asoc.CBte_tipo = xCMPS_ASOC_cbte_tipo
                        objAsoc(p) = objTempCmp_asoc
                    Next

                    objReq.Cmps_asoc = objAsoc

                    Dim objWebService As New xAFIP.Service
                    ' The proxy rule is the same as in the test branch: it applies only with a
                    ' non-empty ProxyUserName.
                    If ProxyUserName = "" Then
                    Else
                        objWebService.Proxy = proxydatos()
                    End If
                    ' Unlike the test branch, production sends the request to
                    ' xDireccionServicioURL.
                    objWebService.Url = xDireccionServicioURL
                    ' A TimeOut of 0 keeps the proxy's default timeout; any other value replaces
                    ' it.
                    If TimeOut <> 0 Then objWebService.Timeout = TimeOut
                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim objXMLSend As XmlSerializer
                            objXMLSend = New XmlSerializer(GetType(xAFIP.ClsFEXRequest))
                            ' Create a new file stream for writing the XML
                            Dim objFileDetalle As StreamWriter
                            objFileDetalle = New StreamWriter(ArchivoXMLEnviado)
                            objXMLSend.Serialize(objFileDetalle, objReq)
                            ' tidy up
                            objFileDetalle.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    Dim objResp As xAFIP.FEXResponseAuthorize
                    ' The production request is dumped to file before this call, so a call that
                    ' throws still leaves the request file.
                    objResp = objWebService.FEXAuthorize(objAuth, objReq)

                    'se debe validar la respuesta del objeto para ver si hay datos
                    If objResp Is Nothing Then
                        'Se recibio el objeto pero sin respuesta
                        isOK = False
                        iUltimoNumeroError = 100
                        strUltimoMensajeError = "Sin respuesta"
                    Else
                        'Hay respuesta
                        ixerrcode = objResp.FEXErr.ErrCode
                        strxerrmsg = objResp.FEXErr.ErrMsg
                        ixEventCode = objResp.FEXEvents.EventCode
                        strxEventMsg = objResp.FEXEvents.EventMsg

                        ' The approval rule matches the test branch: a result must exist, its Cae
                        ' must not be "NULL", and its Resultado must be "A".
                        If objResp.FEXResultAuth Is Nothing Then
                            isOK = False
                        End If
                        If isOK Then
                            If objResp.FEXResultAuth.Cae = "NULL" Or Not objResp.FEXResultAuth.Resultado = "A" Then
                                isOK = False
                            End If
                        End If
                        'Datos en caso de exito
                        If objResp.FEXResultAuth Is Nothing Then
                        Else
                            strxRespuestaCAE = objResp.FEXResultAuth.Cae
                            strxRespuestaFch_cbte = objResp.FEXResultAuth.Fch_cbte
                            strxRespuestaCuit = CLng(objResp.FEXResultAuth.Cuit.ToString)
                            strxRespuestaMotivos_obs = objResp.FEXResultAuth.Motivos_Obs
                            strxRespuestaReproceso = objResp.FEXResultAuth.Reproceso
                            strxRespuestaResultado = objResp.FEXResultAuth.Resultado
                            strxRespuestaFch_vence_cae = objResp.FEXResultAuth.Fch_venc_Cae
                            ixRespuestaCbte_numero = objResp.FEXResultAuth.Cbte_nro
                            ixRespuestaTipo_cbte = objResp.FEXResultAuth.Tipo_cbte
                            ixRespuestaPunto_vta = objResp.FEXResultAuth.Punto_vta
                            ixRespuestaId = objResp.FEXResultAuth.Id
                        End If



                        ' The production response file is written only when a response object
                        ' arrived.
                        If ArchivoXMLRecibido <> "" Then
                            Try
                                Dim objXMLRec As XmlSerializer
                                objXMLRec = New XmlSerializer(GetType(xAFIP.FEXResponseAuthorize))
                                ' Create a new file stream for writing the XML
                                Dim objFileDetalle As StreamWriter
                                objFileDetalle = New StreamWriter(ArchivoXMLRecibido)
                                objXMLRec.Serialize(objFileDetalle, objResp)
                                ' tidy up
                                objFileDetalle.Close()

                            Catch ex As Exception
                                strArchivoXMLError = ex.Message
                            End Try
                        End If

                    End If
                End If 'si todos los datos iniciales son correctos
            Else
                isOK = False
                strUltimoMensajeError = "ticket invalido"
            End If

        End If

        ' The outcome is True only when neither the ticket check, the credential setup nor the
        ' response checks set isOK to False.
        xRegistrarConNumeroS = isOK

    End Function

#End Region

End Class
