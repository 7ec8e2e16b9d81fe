' Registers one invoice with a caller-chosen number through a remote authorization service and
' leaves the outcome in fields of the class for the caller to read afterwards. bRegistrarConNumero
' either hands off to bRegistrarConNumero1 or builds a request from the invoice and item values
' already stored on the object, sends it with the test or production client picked by Modo, and
' copies the reply back into the response fields. Its Boolean result is True only when a reply
' came back approved. Optional XML copies of the request and reply and a QR image are written as
' side effects of the same call.
Partial Public Class Factura

#Region "supersedes"
    Public Function bRegistrarConNumero(nPuntoVenta As Integer, nTipoComprobante As Integer, cIdentificador As String, nNumero As Integer) As Boolean
        ' When bVersion is 1 the call is handed off before anything below runs, so none of the
        ' response or error fields are reset by this method in that case.
        If bVersion = 1 Then Return bRegistrarConNumero1(nPuntoVenta, nTipoComprobante, cIdentificador, nNumero)

        ' All response fields are cleared before any exit, so a failed call never leaves
        ' values from an earlier invoice.
        iPaso = 0
        iberrcode = 0
        strberrmsg = ""
        Dim fRetorno As Boolean = True
        ' The same counter drives the item loops of both the test and the production branches.
        Dim i As Integer
        Dim nControl As Integer = 1

        strbRespuestaCAE = ""
        strbRespuestafch_venc_cae = ""
        strbRespuestaFch_cbte = ""
        strbRespuestaObs = ""
        strbRespuestaReProceso = ""
        strbRespuestaResultado = ""
        ibRespuestaId = "0"
        iBEventCode = 0
        strBEventMsg = ""
        ibRespuestaCbte_numero = 0
        strbRespuestaCUIT = ""
        ' This is set later only when writing one of the optional XML copies fails; such a failure
        ' never changes the Boolean result.
        strArchivoXMLError = ""

        ' The two branches differ in order and bookkeeping. The test branch checks BTicketValido
        ' before building the credentials and never moves iPaso. The production branch builds the
        ' credentials first, then checks the ticket and the credential step together, and counts
        ' its progress in iPaso.
        If Modo = modoFiscal.Test Then
            ' Test
            If BTicketValido Then
                Dim bfeAuthRequest = New bAFIPTest.ClsBFEAuthRequest
                Try
                    ' Any exception while assigning the credentials is caught and reported as
                    ' error 520, and the request is then not built or sent.
                    bfeAuthRequest.Cuit = cuit
                    bfeAuthRequest.Token = btoken
                    bfeAuthRequest.Sign = bsign
                Catch ex As Exception
                    iUltimoNumeroError = 520
                    strUltimoMensajeError = ex.Message
                    fRetorno = False
                End Try
                If fRetorno Then
                    Dim bfeRequest = New bAFIPTest.ClsBFERequest
                    Dim Item() As bAFIPTest.Item
                    ' The array is sized from bItemCantidad. For example, 3 gives slots 0 to 2. A
                    ' count of 0 gives an empty array, the loop below does not run, and the
                    ' request is sent with no items.
                    ReDim Item(0 To bItemCantidad - 1)
                    Dim Item1 As bAFIPTest.Item
                    ' A blank or whitespace-only identifier is sent as "0".
                    If cIdentificador.Trim = "" Then
                        bfeRequest.Id = "0"
                    Else
                        bfeRequest.Id = cIdentificador
                    End If
                    ' The requested number is stored before the call, so this field holds it even
                    ' when the call later fails.
                    ibRespuestaCbte_numero = nNumero
                    bfeRequest.Cbte_nro = nNumero
                    bfeRequest.Fecha_cbte = bFecha_cbte
                    bfeRequest.Imp_iibb = bImp_iibb
                    bfeRequest.Imp_internos = bImp_internos
                    bfeRequest.Imp_moneda_ctz = bImp_moneda_ctz
                    bfeRequest.Imp_moneda_Id = bImp_moneda_id
                    bfeRequest.Imp_neto = bImp_neto
                    bfeRequest.Imp_op_ex = bimp_op_ex
                    bfeRequest.Imp_perc = bImp_perc
                    bfeRequest.Imp_perc_mun = bImp_perc_mun
                    bfeRequest.Imp_total = bImp_total
                    bfeRequest.Impto_liq = bimpto_liq
                    bfeRequest.Imp_tot_conc = bImp_total_conc
                    bfeRequest.Impto_liq_rni = bimpto_liq_rni
                    bfeRequest.Nro_doc = bNro_doc
                    bfeRequest.Punto_vta = nPuntoVenta
                    bfeRequest.Tipo_cbte = nTipoComprobante
                    bfeRequest.Tipo_doc = bTipo_Doc
                    bfeRequest.Zona = bZona

                    For i = 0 To bItemCantidad - 1
                        Item1 = New bAFIPTest.Item
                        ' Only IndiceItem changes on each pass, so every item is built from
                        ' whatever the bITEM values return once IndiceItem has been set to i.
                        IndiceItem = i
                        Item1.Imp_bonif = bITEMimp_bonif
                        Item1.Imp_total = bITEMimp_total
                        Item1.Pro_codigo_ncm = bITEMpro_codigo_ncm
                        Item1.Pro_codigo_sec = bITEMpro_codigo_sec
                        Item1.Pro_ds = bITEMpro_ds
                        Item1.Pro_precio_uni = bITEMpro_precio_uni
                        Item1.Pro_qty = bITEMpro_qty
                        Item1.Pro_umed = bITEMpro_umed
                        Item1.Iva_id = bITEMIva_id
                        Item(i) = Item1
                    Next
                    bfeRequest.Items = Item

                    Dim objAuthorize As New bAFIPTest.Service
                    ' A proxy is attached only when a proxy user name is set. Otherwise the
                    ' service object keeps its default connection settings.
                    If ProxyUserName = "" Then
                        'notado 
                    Else
                        objAuthorize.Proxy = proxydatos()
                    End If

                    ' The request is written before it is sent, so the file exists even if the
                    ' call then fails. A write error is only recorded and does not stop the call.
                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim enviadoSerializer = New System.Xml.Serialization.XmlSerializer(GetType(bAFIPTest.ClsBFERequest))
                            Dim fenviado As New System.IO.StreamWriter(ArchivoXMLEnviado)
                            enviadoSerializer.Serialize(fenviado, bfeRequest)
                            fenviado.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    ' This call sits outside any Try, so a transport or service exception reaches
                    ' the caller with the response fields already cleared.
                    Dim beResponseAuthorize As bAFIPTest.BFEResponseAuthorize = objAuthorize.BFEAuthorize(bfeAuthRequest, bfeRequest)

                    ' A missing reply is reported as error 100 and leaves every response field at
                    ' its cleared value.
                    If beResponseAuthorize Is Nothing Then
                        fRetorno = False
                        iUltimoNumeroError = 100
                        strUltimoMensajeError = "Sin respuesta"
                    Else
                        ' Obtengo las respuestas.
                        iberrcode = beResponseAuthorize.BFEErr.ErrCode
                        strberrmsg = beResponseAuthorize.BFEErr.ErrMsg

                        ' The error and event codes are copied from every reply, whether or not it
                        ' was approved.
                        iBEventCode = beResponseAuthorize.BFEEvents.EventCode
                        strBEventMsg = beResponseAuthorize.BFEEvents.EventMsg
                        ' Both tests are evaluated. A Cae equal to the text "NULL", or any
                        ' Resultado other than "A" (for example "R"), makes the call return False.
                        If beResponseAuthorize.BFEResultAuth.Cae = "NULL" Or beResponseAuthorize.BFEResultAuth.Resultado <> "A" Then
                            fRetorno = False
                        End If

                        ' The result fields are copied even for a rejected reply, so the caller
                        ' can still read Obs and Resultado to see why.
                        strbRespuestaCAE = beResponseAuthorize.BFEResultAuth.Cae
                        strbRespuestaFch_cbte = beResponseAuthorize.BFEResultAuth.Fch_cbte
                        strbRespuestaCUIT = beResponseAuthorize.BFEResultAuth.Cuit.ToString
                        strbRespuestaObs = beResponseAuthorize.BFEResultAuth.Obs
                        strbRespuestaReProceso = beResponseAuthorize.BFEResultAuth.Reproceso
                        strbRespuestaResultado = beResponseAuthorize.BFEResultAuth.Resultado
                        strbRespuestafch_venc_cae = beResponseAuthorize.BFEResultAuth.Fch_venc_Cae

                        ibRespuestaId = beResponseAuthorize.BFEResultAuth.Id

                        ' Genero el archivo PNG con el QrCode
                        If fRetorno AndAlso bQrArchivo <> "" Then
                            ' Only an approved invoice gets a QR.
                            f1qrGenerar(100)
                        End If

                        ' The reply is saved whether it was approved or not, and after the QR
                        ' step. A failure here is recorded in strArchivoXMLError only.
                        If ArchivoXMLRecibido <> "" Then
                            Try
                                Dim recibidoSerializer = New System.Xml.Serialization.XmlSerializer(GetType(bAFIPTest.BFEResponseAuthorize))
                                Dim frecibido As New System.IO.StreamWriter(ArchivoXMLRecibido)
                                recibidoSerializer.Serialize(frecibido, beResponseAuthorize)
                                frecibido.Close()
                            Catch ex As Exception
                                strArchivoXMLError = ex.Message
                            End Try
                        End If
                    End If
                End If
            Else
                ' This path sets a message but leaves iUltimoNumeroError unchanged.
                fRetorno = False
                strUltimoMensajeError = "ticket invalido"
            End If
        Else
            'Produccion
            iPaso += 1
            Dim bfeAuthRequest = New bAFIP.ClsBFEAuthRequest
            Try
                bfeAuthRequest.Cuit = cuit
                bfeAuthRequest.Token = btoken
                bfeAuthRequest.Sign = bsign

            Catch ex As Exception
                iUltimoNumeroError = 520
                strUltimoMensajeError = ex.Message
                fRetorno = False
            End Try
            ' iPaso marks how far the production path got. A full run with a reply ends at 1008
            ' (seven single steps plus 1001). A missing reply ends at 107. An invalid ticket or a
            ' failed credential step ends at 80 (2 plus 78).
            iPaso += 1

            ' Unlike the test branch, a credential failure also lands in the Else below. There the
            ' number 520 is replaced by 900 while the exception message is kept.
            If BTicketValido And fRetorno Then
                iPaso += 1

                Dim bfeRequest = New bAFIP.ClsBFERequest
                Dim Item() As bAFIP.Item
                ReDim Item(0 To bItemCantidad - 1)
                Dim Item1 As bAFIP.Item

                If cIdentificador.Trim = "" Then
                    bfeRequest.Id = "0"
                Else
                    bfeRequest.Id = cIdentificador
                End If
                iPaso += 1
                ibRespuestaCbte_numero = nNumero
                bfeRequest.Cbte_nro = nNumero
                bfeRequest.Fecha_cbte = bFecha_cbte
                bfeRequest.Imp_iibb = bImp_iibb
                bfeRequest.Imp_internos = bImp_internos
                bfeRequest.Imp_moneda_ctz = bImp_moneda_ctz
                bfeRequest.Imp_moneda_Id = bImp_moneda_id
                bfeRequest.Imp_neto = bImp_neto
                bfeRequest.Imp_op_ex = bimp_op_ex
                bfeRequest.Imp_perc = bImp_perc
                bfeRequest.Imp_perc_mun = bImp_perc_mun
                bfeRequest.Imp_total = bImp_total
                bfeRequest.Impto_liq = bimpto_liq
                bfeRequest.Imp_tot_conc = bImp_total_conc
                bfeRequest.Impto_liq_rni = bimpto_liq_rni
                bfeRequest.Nro_doc = bNro_doc
                bfeRequest.Punto_vta = nPuntoVenta
                bfeRequest.Tipo_cbte = nTipoComprobante
                bfeRequest.Tipo_doc = bTipo_Doc
                bfeRequest.Zona = bZona
                iPaso += 1

                For i = 0 To bItemCantidad - 1
                    Item1 = New bAFIP.Item
                    IndiceItem = i
                    Item1.Imp_bonif = bITEMimp_bonif
                    Item1.Imp_total = bITEMimp_total
                    Item1.Pro_codigo_ncm = bITEMpro_codigo_ncm
                    Item1.Pro_codigo_sec = bITEMpro_codigo_sec
                    Item1.Pro_ds = bITEMpro_ds
                    Item1.Pro_precio_uni = bITEMpro_precio_uni
                    Item1.Pro_qty = bITEMpro_qty
                    Item1.Pro_umed = bITEMpro_umed
                    Item1.Iva_id = bITEMIva_id
                    Item(i) = Item1
                Next
                bfeRequest.Items = Item


                Dim objAuthorize As New bAFIP.Service
                If ProxyUserName = "" Then
                    'Notado
                Else
                    objAuthorize.Proxy = proxydatos()
                End If

                ' Only production sets the endpoint address. The test client keeps the address
                ' built into its service class.
                objAuthorize.Url = bDireccionServicioURL
                iPaso += 1

                If ArchivoXMLEnviado <> "" Then
                    Try
                        Dim enviadoSerializer = New System.Xml.Serialization.XmlSerializer(GetType(bAFIP.ClsBFERequest))
                        Dim fenviado As New System.IO.StreamWriter(ArchivoXMLEnviado)
                        enviadoSerializer.Serialize(fenviado, bfeRequest)
                        fenviado.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If

                Dim beResponseAuthorize As bAFIP.BFEResponseAuthorize

                ' As in the test branch, this call is not wrapped in a Try.
                beResponseAuthorize = objAuthorize.BFEAuthorize(bfeAuthRequest, bfeRequest)
                iPaso += 1

                If beResponseAuthorize Is Nothing Then
                    fRetorno = False
                    iUltimoNumeroError = 100
                    strUltimoMensajeError = "Sin respuesta"
                    iPaso += 100
                Else
                    ' The extra 1000 makes a run that got a reply easy to tell apart from one that
                    ' did not (107) when reading iPaso afterwards.
                    iPaso += 1 + 1000
                    ' Obtengo las respuestas.
                    iberrcode = beResponseAuthorize.BFEErr.ErrCode
                    strberrmsg = beResponseAuthorize.BFEErr.ErrMsg
                    iBEventCode = beResponseAuthorize.BFEEvents.EventCode
                    strBEventMsg = beResponseAuthorize.BFEEvents.EventMsg
                    ' Same approval rule as in the test branch: "NULL" as Cae, or a Resultado
                    ' other than "A", gives False while the reply fields are still filled in.
                    If beResponseAuthorize.BFEResultAuth.Cae = "NULL" Or beResponseAuthorize.BFEResultAuth.Resultado <> "A" Then
                        fRetorno = False
                    End If

                    strbRespuestaCAE = beResponseAuthorize.BFEResultAuth.Cae
                    strbRespuestafch_venc_cae = beResponseAuthorize.BFEResultAuth.Fch_venc_Cae
                    strbRespuestaCUIT = beResponseAuthorize.BFEResultAuth.Cuit.ToString
                    strbRespuestaFch_cbte = beResponseAuthorize.BFEResultAuth.Fch_cbte
                    strbRespuestaObs = beResponseAuthorize.BFEResultAuth.Obs
                    strbRespuestaReProceso = beResponseAuthorize.BFEResultAuth.Reproceso
                    strbRespuestaResultado = beResponseAuthorize.BFEResultAuth.Resultado
                    ibRespuestaId = beResponseAuthorize.BFEResultAuth.Id

                    ' Genero el archivo PNG con el QrCode
                    If fRetorno AndAlso bQrArchivo <> "" Then
                        ' The QR image is produced only for an approved reply and only when an
                        ' output file name is set.
                        f1qrGenerar(100)
                    End If

                    If ArchivoXMLRecibido <> "" Then
                        Try
                            Dim recibidoSerializer = New System.Xml.Serialization.XmlSerializer(GetType(bAFIP.BFEResponseAuthorize))
                            Dim frecibido As New System.IO.StreamWriter(ArchivoXMLRecibido)
                            recibidoSerializer.Serialize(frecibido, beResponseAuthorize)
                            frecibido.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                End If
            Else
                fRetorno = False
                ' An invalid ticket is reported as 900 with no new message text.
                iUltimoNumeroError = 900
                iPaso += 1 + 77
            End If
        End If

        ' True here means a reply came back approved. Failures in the optional file writes are
        ' only visible in strArchivoXMLError.
        Return fRetorno
    End Function
#End Region

#Region "Propiedades"
#End Region

#Region "WSAFIP Variables Encapsuladas"
    ' Encapsulamiento
#End Region

#Region "Variables WSAFIP"
#End Region

End Class
