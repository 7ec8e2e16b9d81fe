' Requests authorization codes for a batch of invoice records from the invoicing web service and
' stores the reply on the Factura object. Registrar first clears the error state and checks the
' batch license. It then fetches the last voucher number issued for the point of sale and voucher
' type, numbers each pending detail record after it, sends the batch, and copies the header and
' per-record results into the response fields and the aFERespuestaDetalle array. The request and
' the response can each be written as XML to the files named by ArchivoXMLEnviado and
' ArchivoXMLRecibido. Both modes use the afipTest proxy types; the production branch differs only
' in taking the service URL from DireccionServicioURL and the timeout from TimeOut.
Imports System.Xml
Imports System.Xml.XPath

Imports System.Web
Imports System.Web.Services.Protocols
Imports WSAFIPFE.facturaCAEA
Imports WSAFIPFE.afipTest
Imports WSAFIPFE.facturaCAEATest

Imports System.IO
Imports System.Xml.Serialization


Partial Public Class Factura

    'Propiedades 

    'datos detalle
    'respuesta datos detalle

    'Respuestas del server

    Public Function Registrar(ByVal pPuntoVenta As Integer, ByVal pTipoComprobante As TipoComprobante, ByVal cIdentificador As String) As Boolean

        ' Clears the service error code and message, so a failure before the service is reached
        ' does not leave values from an earlier call.
        iPerCode = 0
        strPermsg = ""

        ' Single success flag. Each later stage runs only while it is still True, so the first
        ' failure skips every network step after it.
        Dim bReturn As Boolean = True
        Dim iCantidadReg As Integer
        Dim i As Integer
        ' Last voucher number reported by the service. New records are numbered from uLastNumber +
        ' 1, and the value stays 0 if the lookup does not run.
        Dim uLastNumber As Int64 = 0

        ' Number of detail records to send, read once. It sizes the request array and bounds the
        ' loop, so aFEDetalle must hold at least this many entries.
        iCantidadReg = FECabeceraCantReg
        ' The caller inspects this error code and message when Registrar returns False. Each
        ' failing stage sets its own code (15, 20, 22, 100 or 989), and 1000 is set whenever a
        ' response object arrives.
        iUltimoNumeroError = 0
        strUltimoMensajeError = ""
        strPermsg = ""
        iPerCode = 0


        ' In fiscal mode, a batch of more than one record needs LicenciaLote; a single record, or
        ' test mode, passes without it. Example: Modo Fiscal with 3 records and no license gives
        ' code 989 and returns at once, before any network call.
        If (Modo = modoFiscal.Fiscal) And (iCantidadReg > 1) And (LicenciaLote = False) Then
            iUltimoNumeroError = 989
            strUltimoMensajeError = "Licencia inválida para el modo lote"

            Return False
        End If


        'Modo Test
        If Modo = modoFiscal.Test Then

        'esta en modo test
            If TicketValido Then


                'Autorizacion
                Dim oAuth As New afipTest.FEAuthRequest
                ' Copies the stored credentials into the authorization header that both service
                ' calls reuse. Any exception here is reported as code 20 and stops further work.
                Try
                    oAuth.cuit = cuit
                    oAuth.Token = token
                    oAuth.Sign = sign
                Catch Exep As Exception
                    iUltimoNumeroError = 20
                    strUltimoMensajeError = Exep.Message
                    bReturn = False
                End Try

                'Recupera ultimo comprobante impreso
                If bReturn Then
                    ' Asks the service for the last voucher number for this point of sale and
                    ' voucher type. Any exception from the call is reported as code 22 with the
                    ' exception message, and no batch is sent.
                    Try
                        Dim oLastCMPtype As New afipTest.FELastCMPtype
                        oLastCMPtype.TipoCbte = pTipoComprobante
                        oLastCMPtype.PtoVta = pPuntoVenta
                        ' In this branch the service object keeps its default URL and timeout,
                        ' unlike the production branch, which sets both.
                        Dim oRecupCMP As New afipTest.Service

                        ' A proxy is attached only when a proxy user name is configured; an empty
                        ' name means a direct connection.
                        If ProxyUserName = "" Then
                        Else
                            oRecupCMP.Proxy = proxydatos()
                        End If


                        Dim oReturnCMPResponse As afipTest.FERecuperaLastCMPResponse

                        oReturnCMPResponse = oRecupCMP.FERecuperaLastCMPRequest(oAuth, oLastCMPtype)

                        ' Example: if the service reports 150, the records built below are
                        ' numbered 151, 152 and so on.
                        uLastNumber = oReturnCMPResponse.cbte_nro

                    Catch Exp As Exception
                        strUltimoMensajeError = Exp.Message
                        iUltimoNumeroError = 22
                        bReturn = False
                    End Try
                End If

                'agregar los aFEDetalle a aFEDetaller
                If bReturn Then
                    Dim objFERequest As New afipTest.FERequest
                    Dim objFECabeceraRequest As New afipTest.FECabeceraRequest
                    ' Sized from iCantidadReg. With a count of 0 the array is empty and the loop
                    ' below does not run.
                    Dim aFEDetalleRequest(iCantidadReg - 1) As afipTest.FEDetalleRequest

                    ' A blank or whitespace-only identifier sends 0 as the batch id; otherwise the
                    ' caller's text is assigned as given.
                    If cIdentificador.Trim = "" Then
                        objFECabeceraRequest.id = 0
                    Else
                        objFECabeceraRequest.id = cIdentificador
                    End If


                    ' The header count comes from FECabeceraCantReg, the same value that sized the
                    ' detail array, so the declared count matches the number of records sent.
                    objFECabeceraRequest.cantidadreg = FECabeceraCantReg
                    objFECabeceraRequest.presta_serv = FECabeceraPresta_serv

                    objFERequest.Fecr = objFECabeceraRequest

                    Dim objFEDetalleRequest As afipTest.FEDetalleRequest
                    For i = 0 To iCantidadReg - 1
                        objFEDetalleRequest = New afipTest.FEDetalleRequest


                        ' Each record covers a single voucher, so desde and hasta are equal and
                        ' consecutive records get consecutive numbers. Example: last number 150
                        ' and three records give 151, 152 and 153 for i = 0, 1 and 2.
                        objFEDetalleRequest.cbt_desde = uLastNumber + 1 + i
                        objFEDetalleRequest.cbt_hasta = uLastNumber + 1 + i


                        objFEDetalleRequest.fecha_cbte = aFEDetalle(i).fecha_cbte
                        objFEDetalleRequest.fecha_serv_desde = aFEDetalle(i).fecha_serv_desde
                        objFEDetalleRequest.fecha_serv_hasta = aFEDetalle(i).fecha_serv_hasta
                        objFEDetalleRequest.fecha_venc_pago = aFEDetalle(i).fecha_venc_pago
                        objFEDetalleRequest.imp_neto = aFEDetalle(i).imp_neto
                        objFEDetalleRequest.imp_op_ex = aFEDetalle(i).imp_op_ex
                        objFEDetalleRequest.imp_tot_conc = aFEDetalle(i).imp_tot_conc
                        objFEDetalleRequest.imp_total = aFEDetalle(i).imp_total
                        objFEDetalleRequest.impto_liq = aFEDetalle(i).impto_liq
                        objFEDetalleRequest.impto_liq_rni = aFEDetalle(i).impto_liq_rni
                        objFEDetalleRequest.nro_doc = aFEDetalle(i).nro_doc
                        ' Point of sale and voucher type come from the parameters, not from
                        ' aFEDetalle, so every record in one batch shares them.
                        objFEDetalleRequest.punto_vta = pPuntoVenta
                        objFEDetalleRequest.tipo_cbte = pTipoComprobante
                        objFEDetalleRequest.tipo_doc = aFEDetalle(i).tipo_doc

                        aFEDetalleRequest(i) = objFEDetalleRequest
                    Next

                    objFERequest.Fedr = aFEDetalleRequest

                    Dim oServiceFierFECodAutRequest As New afipTest.Service

                    ' Applies the same proxy rule as the lookup call, this time to the service
                    ' object that sends the batch.
                    If ProxyUserName = "" Then
                    Else
                        oServiceFierFECodAutRequest.Proxy = proxydatos()
                    End If


                    ' Save XML
                    'objFERequest
                    If Not ArchivoXMLEnviado = "" Then
                        ' Writing the sent XML is optional. A failure here only records its
                        ' message in strArchivoXMLError; it does not change the result or stop the
                        ' request.
                        Try
                            Dim x As New XmlSerializer(GetType(afipTest.FERequest))
                            Dim writer As New StreamWriter(ArchivoXMLEnviado)

                            x.Serialize(writer, objFERequest)
                            writer.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    Dim objFEResponse As afipTest.FEResponse
                    ' Sends the whole batch in one call. This call is outside any Try, so an
                    ' exception thrown here leaves Registrar and reaches the caller.
                    objFEResponse = oServiceFierFECodAutRequest.FEAutRequest(oAuth, objFERequest)


                    ' A missing response object gives code 100 with the message "Sin respuesta".
                    If objFEResponse Is Nothing Then
                        bReturn = False
                        iUltimoNumeroError = 100
                        strUltimoMensajeError = "Sin respuesta"
                    Else
                        Dim objFECabeceraResponse As afipTest.FECabeceraResponse
                        objFECabeceraResponse = objFEResponse.FecResp

                        ' Without a header, the reply count is set to 0 and the call fails;
                        ' aFERespuestaDetalle is not resized on this path.
                        If objFECabeceraResponse Is Nothing Then
                            iFERespuestaCantidadReg = 0
                            bReturn = False
                        Else
                            ' The reply count is taken from the header, not from the length of
                            ' FedResp.
                            iFERespuestaCantidadReg = objFECabeceraResponse.cantidadreg

                            Dim iCantidadReg1 As Integer
                            ' The count is read back through the FERespuestaCantidadReg property
                            ' to size the results array. A count of 0 makes ReDim produce an empty
                            ' array.
                            iCantidadReg1 = Me.FERespuestaCantidadReg
                            'Asigno a la cantidad de elementos del array 
                            ReDim aFERespuestaDetalle(iCantidadReg1 - 1)

                            'datos del objFECabeceraResponse
                            iFERespuestaPresta_serv = objFECabeceraResponse.presta_serv
                            uFERespuestaCuit = objFECabeceraResponse.cuit
                            uFERespuestaId = objFECabeceraResponse.id
                            strFERespuestaFecha_cae = objFECabeceraResponse.fecha_cae
                            strFERespuestaMotivo = objFECabeceraResponse.motivo
                            strFERespuestaReproceso = objFECabeceraResponse.reproceso
                            strFERespuestaResultado = objFECabeceraResponse.resultado

                            Dim objFEDetalleResponse As afipTest.FEDetalleResponse
                            ' Copies only as many records as both the header count and FedResp
                            ' allow. Example: if the header says 3 but FedResp holds 2, only
                            ' indexes 0 and 1 are filled and index 2 keeps default values; a
                            ' missing FedResp copies none.
                            For i = 0 To Math.Min(If(objFEResponse.FedResp Is Nothing, 0, objFEResponse.FedResp.Length), iCantidadReg1) - 1
                                objFEDetalleResponse = objFEResponse.FedResp(i)
                                aFERespuestaDetalle(i).cae = objFEDetalleResponse.cae
                                ' A record whose cae comes back as the text "NULL" makes the whole
                                ' call return False, even when the header approves the batch.
                                If (objFEDetalleResponse.cae = "NULL") Then
                                    'Por las dudas obliga al reproceso
                                    bReturn = False
                                End If

                                aFERespuestaDetalle(i).cbt_desde = objFEDetalleResponse.cbt_desde
                                aFERespuestaDetalle(i).cbt_hasta = objFEDetalleResponse.cbt_hasta
                                aFERespuestaDetalle(i).fecha_cbte = objFEDetalleResponse.fecha_cbte
                                aFERespuestaDetalle(i).fecha_serv_desde = objFEDetalleResponse.fecha_serv_desde
                                aFERespuestaDetalle(i).fecha_serv_hasta = objFEDetalleResponse.fecha_serv_hasta
                                aFERespuestaDetalle(i).fecha_venc_pago = objFEDetalleResponse.fecha_venc_pago
                                aFERespuestaDetalle(i).fecha_vto = objFEDetalleResponse.fecha_vto
                                aFERespuestaDetalle(i).imp_neto = objFEDetalleResponse.imp_neto
                                aFERespuestaDetalle(i).imp_op_ex = objFEDetalleResponse.imp_op_ex
                                aFERespuestaDetalle(i).imp_tot_conc = objFEDetalleResponse.imp_tot_conc
                                aFERespuestaDetalle(i).imp_total = objFEDetalleResponse.imp_total
                                aFERespuestaDetalle(i).impto_liq = objFEDetalleResponse.impto_liq
                                aFERespuestaDetalle(i).impto_liq_rni = objFEDetalleResponse.impto_liq_rni
                                aFERespuestaDetalle(i).motivo = objFEDetalleResponse.motivo 'Solo lote D
                                aFERespuestaDetalle(i).nro_doc = objFEDetalleResponse.nro_doc
                                aFERespuestaDetalle(i).punto_vta = objFEDetalleResponse.punto_vta
                                aFERespuestaDetalle(i).resultado = objFEDetalleResponse.resultado
                                aFERespuestaDetalle(i).tipo_cbte = objFEDetalleResponse.tipo_cbte
                                aFERespuestaDetalle(i).tipo_doc = objFEDetalleResponse.tipo_doc

                            Next

                        End If
                    End If

                    ' Save XML
                    'objFEResponse
                    If Not ArchivoXMLRecibido = "" Then
                        ' In this branch the received XML is written outside the null checks, so
                        ' writing is attempted even when no response object came back. As with the
                        ' sent file, errors only go to strArchivoXMLError.
                        Try
                            Dim x As New XmlSerializer(GetType(afipTest.FEResponse))
                            Dim writer As New StreamWriter(ArchivoXMLRecibido)
                            x.Serialize(writer, objFEResponse)
                            writer.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If


                    ' Only a header resultado of "A" keeps success; any other value makes
                    ' Registrar return False. The check is skipped when an earlier step has
                    ' already failed.
                    If bReturn Then
                        If FERespuestaResultado = "A" Then
                        Else
                            bReturn = False
                        End If
                    End If

                    If objFEResponse IsNot Nothing Then
                        ' Any response copies the service's error message and code into Permsg and
                        ' PerCode, and sets the last error to 1000 with that message even when the
                        ' batch was approved. Success must therefore be judged from the return
                        ' value, not from the error code.
                        strPermsg = objFEResponse.RError.perrmsg
                        iPerCode = objFEResponse.RError.percode

                        strUltimoMensajeError = Me.Permsg
                        iUltimoNumeroError = 1000
                    End If

                End If
            Else
                ' When TicketValido is False, no network call is made and the call fails with code
                ' 15.
                bReturn = False
                iUltimoNumeroError = 15
                strUltimoMensajeError = "Ticket inválido"

            End If
        Else
            'ESTOY EN MODO DE PEDUCCION

            If TicketValido Then
                'Autorizacion
                Dim oAuth As New afipTest.FEAuthRequest
                ' Production branch: it follows the same stages and uses the same afipTest types
                ' as the test branch, and adds explicit endpoint and timeout settings on each
                ' service object.
                Try
                    oAuth.cuit = cuit
                    oAuth.Token = token
                    oAuth.Sign = sign
                Catch Exep As Exception
                    iUltimoNumeroError = 20
                    strUltimoMensajeError = Exep.Message
                    bReturn = False
                End Try

                If bReturn Then
                    Try
                        Dim oLastCMPtype As New afipTest.FELastCMPtype
                        oLastCMPtype.TipoCbte = pTipoComprobante
                        oLastCMPtype.PtoVta = pPuntoVenta
                        Dim oRecupCMP As New afipTest.Service

                        If ProxyUserName = "" Then
                        Else
                            oRecupCMP.Proxy = proxydatos()
                        End If

                        ' The lookup goes to the address in DireccionServicioURL instead of the
                        ' proxy class's default address.
                        oRecupCMP.Url = DireccionServicioURL

                        ' A TimeOut of 0 leaves the service object's default timeout in place; any
                        ' other value is passed on as given.
                        If TimeOut <> 0 Then
                            oRecupCMP.Timeout = TimeOut
                        End If

                        Dim oReturnCMPResponse As afipTest.FERecuperaLastCMPResponse

                        oReturnCMPResponse = oRecupCMP.FERecuperaLastCMPRequest(oAuth, oLastCMPtype)

                        uLastNumber = oReturnCMPResponse.cbte_nro

                    Catch Exp As Exception
                        strUltimoMensajeError = Exp.Message
                        iUltimoNumeroError = 22
                        bReturn = False
                    End Try
                End If

                'agregar los aFEDetalle a aFEDetaller
                If bReturn Then
                    Dim objFERequest As New afipTest.FERequest
                    Dim objFECabeceraRequest As New afipTest.FECabeceraRequest

                    Dim aFEDetalleRequest(iCantidadReg - 1) As afipTest.FEDetalleRequest

                    ' Same id rule as the test branch: blank text sends 0.
                    If cIdentificador.Trim = "" Then
                        objFECabeceraRequest.id = 0
                    Else
                        objFECabeceraRequest.id = cIdentificador
                    End If


                    objFECabeceraRequest.cantidadreg = FECabeceraCantReg
                    objFECabeceraRequest.presta_serv = FECabeceraPresta_serv

                    objFERequest.Fecr = objFECabeceraRequest

                    Dim objFEDetalleRequest As afipTest.FEDetalleRequest
                    'For each detalle 
                    For i = 0 To iCantidadReg - 1
                        objFEDetalleRequest = New afipTest.FEDetalleRequest

                        ' Same single-voucher numbering as the test branch, continuing from the
                        ' number the lookup returned.
                        objFEDetalleRequest.cbt_desde = uLastNumber + 1 + i
                        objFEDetalleRequest.cbt_hasta = uLastNumber + 1 + i

                        objFEDetalleRequest.fecha_cbte = aFEDetalle(i).fecha_cbte
                        objFEDetalleRequest.fecha_serv_desde = aFEDetalle(i).fecha_serv_desde
                        objFEDetalleRequest.fecha_serv_hasta = aFEDetalle(i).fecha_serv_hasta
                        objFEDetalleRequest.fecha_venc_pago = aFEDetalle(i).fecha_venc_pago
                        objFEDetalleRequest.imp_neto = aFEDetalle(i).imp_neto
                        objFEDetalleRequest.imp_op_ex = aFEDetalle(i).imp_op_ex
                        objFEDetalleRequest.imp_tot_conc = aFEDetalle(i).imp_tot_conc
                        objFEDetalleRequest.imp_total = aFEDetalle(i).imp_total
                        objFEDetalleRequest.impto_liq = aFEDetalle(i).impto_liq
                        objFEDetalleRequest.impto_liq_rni = aFEDetalle(i).impto_liq_rni
                        objFEDetalleRequest.nro_doc = aFEDetalle(i).nro_doc
                        objFEDetalleRequest.punto_vta = pPuntoVenta
                        objFEDetalleRequest.tipo_cbte = pTipoComprobante
                        objFEDetalleRequest.tipo_doc = aFEDetalle(i).tipo_doc
                        'Meter los objFECompImportDetalleRequest dentro del Requestet

                        aFEDetalleRequest(i) = objFEDetalleRequest
                    Next

                    objFERequest.Fedr = aFEDetalleRequest

                    Dim oServiceFierFECodAutRequest As New afipTest.Service

                    If ProxyUserName = "" Then
                    Else
                        oServiceFierFECodAutRequest.Proxy = proxydatos()
                    End If


                    ' The batch call uses the same URL and timeout rules as the lookup, so both
                    ' requests reach the same endpoint.
                    oServiceFierFECodAutRequest.Url = DireccionServicioURL
                    If TimeOut <> 0 Then
                        oServiceFierFECodAutRequest.Timeout = TimeOut
                    End If

                    ' Save XML
                    'objFERequest
                    If Not ArchivoXMLEnviado = "" Then
                        Try
                            Dim x As New XmlSerializer(GetType(afipTest.FERequest))
                            Dim writer As New StreamWriter(ArchivoXMLEnviado)

                            x.Serialize(writer, objFERequest)
                            writer.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try

                    End If

                    Dim objFEResponse As afipTest.FEResponse
                    ' As in the test branch, an exception from this call is not caught and reaches
                    ' the caller.
                    objFEResponse = oServiceFierFECodAutRequest.FEAutRequest(oAuth, objFERequest)


                    If objFEResponse Is Nothing Then
                        bReturn = False
                        iUltimoNumeroError = 100
                        strUltimoMensajeError = "Sin respuesta"
                    Else
                        Dim objFECabeceraResponse As afipTest.FECabeceraResponse
                        objFECabeceraResponse = objFEResponse.FecResp

                        ' A missing header sets the reply count to 0 and fails the call without
                        ' touching the results array.
                        If objFECabeceraResponse Is Nothing Then
                            iFERespuestaCantidadReg = 0
                            bReturn = False
                        Else
                            iFERespuestaCantidadReg = objFECabeceraResponse.cantidadreg

                            Dim iCantidadReg1 As Integer
                            iCantidadReg1 = Me.FERespuestaCantidadReg
                            'Asigno a la cantidad de elementos del array 
                            ReDim aFERespuestaDetalle(iCantidadReg1 - 1)

                            'datos del objFECabeceraResponse
                            iFERespuestaPresta_serv = objFECabeceraResponse.presta_serv
                            uFERespuestaCuit = objFECabeceraResponse.cuit
                            uFERespuestaId = objFECabeceraResponse.id
                            strFERespuestaFecha_cae = objFECabeceraResponse.fecha_cae
                            strFERespuestaMotivo = objFECabeceraResponse.motivo
                            strFERespuestaReproceso = objFECabeceraResponse.reproceso
                            strFERespuestaResultado = objFECabeceraResponse.resultado

                            Dim objFEDetalleResponse As afipTest.FEDetalleResponse
                            ' Uses the same bound as the test branch: the smaller of the header
                            ' count and the FedResp length, or zero records when FedResp is
                            ' missing.
                            For i = 0 To Math.Min(If(objFEResponse.FedResp Is Nothing, 0, objFEResponse.FedResp.Length), iCantidadReg1) - 1
                                objFEDetalleResponse = objFEResponse.FedResp(i)

                                aFERespuestaDetalle(i).cae = objFEDetalleResponse.cae
                                ' A cae of "NULL" fails the call here too, whatever the header
                                ' result says.
                                If (objFEDetalleResponse.cae = "NULL") Then
                                    'Por las dudas obliga al reproceso
                                    bReturn = False
                                End If

                                aFERespuestaDetalle(i).cbt_desde = objFEDetalleResponse.cbt_desde
                                aFERespuestaDetalle(i).cbt_hasta = objFEDetalleResponse.cbt_hasta
                                aFERespuestaDetalle(i).fecha_cbte = objFEDetalleResponse.fecha_cbte
                                aFERespuestaDetalle(i).fecha_serv_desde = objFEDetalleResponse.fecha_serv_desde
                                aFERespuestaDetalle(i).fecha_serv_hasta = objFEDetalleResponse.fecha_serv_hasta
                                aFERespuestaDetalle(i).fecha_venc_pago = objFEDetalleResponse.fecha_venc_pago
                                aFERespuestaDetalle(i).fecha_vto = objFEDetalleResponse.fecha_vto
                                aFERespuestaDetalle(i).imp_neto = objFEDetalleResponse.imp_neto
                                aFERespuestaDetalle(i).imp_op_ex = objFEDetalleResponse.imp_op_ex
                                aFERespuestaDetalle(i).imp_tot_conc = objFEDetalleResponse.imp_tot_conc
                                aFERespuestaDetalle(i).imp_total = objFEDetalleResponse.imp_total
                                aFERespuestaDetalle(i).impto_liq = objFEDetalleResponse.impto_liq
                                aFERespuestaDetalle(i).impto_liq_rni = objFEDetalleResponse.impto_liq_rni
                                aFERespuestaDetalle(i).motivo = objFEDetalleResponse.motivo 'Solo lote D
                                aFERespuestaDetalle(i).nro_doc = objFEDetalleResponse.nro_doc
                                aFERespuestaDetalle(i).punto_vta = objFEDetalleResponse.punto_vta
                                aFERespuestaDetalle(i).resultado = objFEDetalleResponse.resultado
                                aFERespuestaDetalle(i).tipo_cbte = objFEDetalleResponse.tipo_cbte
                                aFERespuestaDetalle(i).tipo_doc = objFEDetalleResponse.tipo_doc

                            Next

                        End If

                        ' Save XML
                        'objFEResponse
                        If Not ArchivoXMLRecibido = "" Then
                            ' In this branch the received XML is written only inside the Else, so
                            ' no file is attempted when the response object is Nothing.
                            Try
                                Dim x As New XmlSerializer(GetType(afipTest.FEResponse))
                                Dim writer As New StreamWriter(ArchivoXMLRecibido)
                                x.Serialize(writer, objFEResponse)
                                writer.Close()
                            Catch ex As Exception
                                strArchivoXMLError = ex.Message
                            End Try
                        End If
                    End If


                    ' Approval rule: only a header resultado of "A" keeps the call successful.
                    If bReturn Then
                        If FERespuestaResultado = "A" Then
                        Else
                            bReturn = False
                        End If
                    End If

                    ' Any response also overwrites the last error with code 1000 and the service
                    ' message here, including on approval.
                    If objFEResponse IsNot Nothing Then
                        strPermsg = objFEResponse.RError.perrmsg
                        iPerCode = objFEResponse.RError.percode

                        strUltimoMensajeError = Me.Permsg
                        iUltimoNumeroError = 1000
                    End If

                End If
            Else
                ' When the ticket is invalid, code 15 is set and no service is contacted.
                bReturn = False
                iUltimoNumeroError = 15
                strUltimoMensajeError = "Ticket inválido"

            End If

        End If

        ' The result is True only when every stage succeeded, no record returned a cae of "NULL",
        ' and the header resultado was "A".
        Return bReturn

    End Function

End Class
