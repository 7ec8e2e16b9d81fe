' Asks a SOAP service to authorize a VAT adjustment voucher and copies the answer back into the
' Factura object's response fields. The function first clears the previous response. It then
' checks the ticket, the mode and, in fiscal mode, the license, and runs one of two nearly
' identical branches: the test branch uses the proxy's default address, and the fiscal branch
' sends to fxDireccionServicioURL. Each branch builds the auth header and the voucher, fills five
' optional lists by moving fxIndiceItem over each list, can save the sent and received XML, calls
' autorizarAjusteIVA, and maps events, errors, observations and the CAE data. Every failure lowers
' the Boolean result and records an error number and message.
Imports System.Xml.Serialization
Imports System.IO
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports WSAFIPFEC
Partial Public Class Factura
#Region "Campos API FE COM "

    ''' <summary>
    ''' Returns True only when the gate passes, nothing throws and the service returns a non-null
    ''' response. Errors or observations that the service reports alongside a non-null response do
    ''' not lower the result, so callers must also check strfxRespuestaResultado and the error
    ''' count.
    ''' </summary>
    Public Function fxAutorizarAjusteIva() As Boolean
        ' Starts True and is only ever set to False below. The single Return at the end reports
        ' it.
        Dim lOk As Boolean = True
        ' Reset to the first position. Each list loop below moves it, so after a call with items
        ' it is left at the last index of the last non-empty list that was built.
        fxIndiceItem = 0
        Dim i As Integer
        Dim ii As Integer
        Dim lCantidad As Integer = 0
        ' Counts are zeroed before anything else so that a call failing early does not expose the
        ' events, errors or observations of the previous call.
        ifxListaItemCantidad = 0
        ifxErrorItemCantidad = 0
        ifxEventItemCantidad = 0
        ifxObervacionItemCantidad = 0
        ' Response fields are cleared up front. When the call fails, or the service returns no
        ' response object, callers see zeros and Nothing instead of the previous invoice's CAE.
        lfxRespuestaCAE = 0L
        ifxRespuestaNumeroPuntoVenta = 0
        lfxRespuestaNumeroComprobante = 0
        dfxRespuestaFechaEmision = Nothing
        ifxRespuestaCodigoTipoComprobante = 0
        dfxRespuestaFechaVencimientoCAE = Nothing


        ' Test mode needs only a valid ticket, while fiscal mode also needs fxLicenciaValidaCAE.
        ' Any other Modo value fails the gate. VB's And and Or do not short-circuit, so every
        ' operand, including the license check, is evaluated on each call.
        If fxTicketValido And (Modo = modoFiscal.Test Or (Modo = modoFiscal.Fiscal And fxLicenciaValidaCAE)) Then
            ' Unlike the fiscal branch, the test branch never sets the proxy Url, so requests go
            ' to the address built into the service class.
            If Modo = modoFiscal.Test Then
                Dim FEAuthRequestT As New FXTEST.AuthRequestType
                Try
                    ' The auth header carries the represented CUIT and the token and sign held
                    ' from the access ticket. The service call needs all three.
                    FEAuthRequestT.cuitRepresentada = cuit
                    FEAuthRequestT.token = fxtoken
                    FEAuthRequestT.sign = fxsign
                Catch ex As Exception
                    ' Error number 55. Because lOk becomes False, the whole request block below is
                    ' skipped and no call is made.
                    iUltimoNumeroError = 50 + 5
                    strUltimoMensajeError = ex.Message
                    lOk = False
                End Try
                ' Declaracion de variables
                If lOk Then
                    ' One Try covers building, XML saving, the call and mapping. SOAP faults and
                    ' all other exceptions are handled separately at the end.
                    Try
                        Dim FEFacturaT As New FXTEST.ComprobanteType
                        Dim miProxyT As New FXTEST.MTXCAService
                        ' These are passed ByRef to the service call and start as Nothing, so the
                        ' Is Nothing checks after the call tell whether the service filled each
                        ' one.
                        Dim fxEventosT As FXTEST.CodigoDescripcionType = Nothing
                        Dim resultadoT As FXTEST.ComprobanteCAEResponseType = Nothing
                        Dim fxObservacionT() As FXTEST.CodigoDescripcionType = Nothing
                        Dim fxErrorT() As FXTEST.CodigoDescripcionType = Nothing

                        Dim FEResultT As FXTEST.ResultadoSimpleType
                        ' An empty proxy user name means no proxy is assigned and the service
                        ' class's default connection is used. Otherwise proxydatos() supplies the
                        ' proxy settings.
                        If ProxyUserName = "" Then
                        Else
                            miProxyT.Proxy = proxydatos()
                        End If
                        lCantidad = fxItemCantidad
                        ' Each list is declared with one slot and is later either set to Nothing
                        ' or resized to the exact count, so the initial slot is never sent as is.
                        Dim aComprobantesAsociadosT(0) As FXTEST.ComprobanteAsociadoType
                        Dim aSubtotalesIVAT(0) As FXTEST.SubtotalIVAType
                        Dim aOtrosTributosT(0) As FXTEST.OtroTributoType
                        Dim aDatosAdicionalesT(0) As FXTEST.DatoAdicionalType
                        Dim aItemsT(0) As FXTEST.ItemType

                        ' A date equal to this placeholder counts as not provided and raises its
                        ' NO flag. The flags are only set here, never cleared, so once raised they
                        ' stay raised on this object unless other code resets them.
                        If fxFechaServicioDesde = "20010101" Then
                            fxFechaServicioDesdeNO = True
                        End If
                        If fxFechaServicioHasta = "20010101" Then
                            fxFechaServicioHastaNO = True
                        End If
                        If fxFechaVencimiento = "20010101" Then
                            fxFechaVencimientoNO = True
                        End If
                        If fxFechaVencimientoPago = "20010101" Then
                            fxFechaVencimientoPagoNO = True
                        End If
                        ' An authorization code of "0", or an empty authorization type, is treated
                        ' as absent in the same way as the placeholder dates.
                        If fxCodigoAutorizacion = "0" Then
                            fxCodigoAutorizacionNO = True
                        End If
                        If fxCodigoTipoAutorizacion = "" Then
                            fxCodigoTipoAutorizacionNO = True
                        End If

                        ' XmlSerializer writes a value-type element only when its matching
                        ' ...Specified property is True. Each NO flag therefore removes that
                        ' element from the request rather than sending a default value.
                        FEFacturaT.codigoAutorizacionSpecified = Not fxCodigoAutorizacionNO
                        FEFacturaT.codigoTipoAutorizacionSpecified = Not fxCodigoTipoAutorizacionNO
                        FEFacturaT.codigoTipoDocumentoSpecified = Not fxCodigoTipoDocumentoNO
                        FEFacturaT.fechaServicioHastaSpecified = Not fxFechaServicioHastaNO
                        FEFacturaT.fechaEmisionSpecified = Not fxFechaEmisionNO
                        FEFacturaT.fechaServicioDesdeSpecified = Not fxFechaServicioDesdeNO
                        FEFacturaT.fechaServicioHastaSpecified = Not fxFechaServicioHastaNO
                        FEFacturaT.fechaVencimientoPagoSpecified = Not fxFechaVencimientoPagoNO
                        FEFacturaT.fechaVencimientoSpecified = Not fxFechaVencimientoNO
                        FEFacturaT.importeExentoSpecified = Not fxImporteExentoNO
                        FEFacturaT.importeGravadoSpecified = Not fxImporteGravadoNO
                        FEFacturaT.importeNoGravadoSpecified = Not fxImporteNoGravadoNO
                        FEFacturaT.importeOtrosTributosSpecified = Not fxImporteOtrosTributosNO
                        FEFacturaT.numeroDocumentoSpecified = Not fxNumeroDocumentoNO

                        FEFacturaT.codigoAutorizacion = fxCodigoAutorizacion
                        FEFacturaT.codigoConcepto = fxCodigoConcepto
                        FEFacturaT.codigoMoneda = fxCodigoMoneda
                        ' "A" maps to A, and any other text maps to E, including an empty string.
                        ' When the text is empty, codigoTipoAutorizacionSpecified is False, so the
                        ' E is not sent.
                        If fxCodigoTipoAutorizacion = "A" Then
                            FEFacturaT.codigoTipoAutorizacion = FXTEST.CodigoTipoAutorizacionSimpleType.A
                        Else
                            FEFacturaT.codigoTipoAutorizacion = FXTEST.CodigoTipoAutorizacionSimpleType.E
                        End If

                        FEFacturaT.codigoTipoComprobante = fxCodigoTipoComprobante
                        FEFacturaT.codigoTipoDocumento = fxCodigoTipoDocumento
                        FEFacturaT.cotizacionMoneda = fxCotizacionMoneda
                        ' Each date must be exactly eight digits in year, month, day order. A
                        ' Nothing provider means the current culture. Bad input throws
                        ' FormatException, which the general handler turns into error 516 before
                        ' any call. Placeholder dates still parse but are not sent because their
                        ' Specified flag is False.
                        FEFacturaT.fechaEmision = DateTime.ParseExact(fxFechaEmision, "yyyyMMdd", Nothing)
                        FEFacturaT.fechaServicioDesde = DateTime.ParseExact(fxFechaServicioDesde, "yyyyMMdd", Nothing)
                        FEFacturaT.fechaServicioHasta = DateTime.ParseExact(fxFechaServicioHasta, "yyyyMMdd", Nothing)
                        FEFacturaT.fechaVencimiento = DateTime.ParseExact(fxFechaVencimiento, "yyyyMMdd", Nothing)
                        FEFacturaT.fechaVencimientoPago = DateTime.ParseExact(fxFechaVencimientoPago, "yyyyMMdd", Nothing)
                        FEFacturaT.importeExento = fxImporteExento
                        FEFacturaT.importeGravado = fxImporteGravado
                        FEFacturaT.importeNoGravado = fxImporteNoGravado
                        FEFacturaT.importeOtrosTributos = fxImporteOtrosTributos
                        FEFacturaT.importeSubtotal = fxImporteSubTotal
                        FEFacturaT.importeTotal = fxImporteTotal
                        FEFacturaT.numeroComprobante = fxNumeroComprobante
                        FEFacturaT.numeroDocumento = fxNumeroDocumento
                        FEFacturaT.numeroPuntoVenta = fxNumeroPuntoVenta
                        FEFacturaT.observaciones = fxObservaciones

                        ' *** ComprobantesAsociados [0..n] ComprobanteAsociadoType ***
                        If fxComprobantesAsociadosItemCantidad = 0 Then
                            ' With a count of zero the array is set to Nothing, so the whole list
                            ' element is left out of the request instead of being sent empty.
                            aComprobantesAsociadosT = Nothing
                        Else
                            ii = fxComprobantesAsociadosItemCantidad
                            ' Resized to count minus one because ReDim takes the upper bound. For
                            ' example, a count of 3 gives slots 0, 1 and 2, matching the loop
                            ' range.
                            ReDim aComprobantesAsociadosT(ii - 1)
                            For x = 0 To fxComprobantesAsociadosItemCantidad - 1
                                Dim fxComprobanteAsociadoT As New FXTEST.ComprobanteAsociadoType
                                ' fxIndiceItem is set to x immediately before the per-item values
                                ' are read, so any of those values that depend on the index come
                                ' from position x.
                                fxIndiceItem = x
                                fxComprobanteAsociadoT.codigoTipoComprobante = fxComprobanteAsosiadoCodigoTipoComprobante
                                fxComprobanteAsociadoT.numeroComprobante = fxComprobanteAsosiadoNumeroComprobante
                                fxComprobanteAsociadoT.numeroPuntoVenta = fxComprobanteAsosiadoNumeroPuntoVenta
                                aComprobantesAsociadosT(x) = fxComprobanteAsociadoT
                            Next
                        End If
                        ' Assigned after the branch so the voucher gets either Nothing or the
                        ' fully built array.
                        FEFacturaT.arrayComprobantesAsociados = aComprobantesAsociadosT

                        ' *** Tributos [0..n] SubtotalIVAType ***
                        If fxSubTotalesItemCantidad = 0 Then
                            ' An empty VAT subtotal list is omitted from the request in the same
                            ' way as the associated vouchers.
                            aSubtotalesIVAT = Nothing
                        Else
                            ii = fxSubTotalesItemCantidad
                            ReDim aSubtotalesIVAT(ii - 1)
                            For x = 0 To fxSubTotalesItemCantidad - 1
                                Dim fxSubtotalIVAT As New FXTEST.SubtotalIVAType
                                fxIndiceItem = x
                                ' Each subtotal takes the code and amount read at the current
                                ' fxIndiceItem position.
                                fxSubtotalIVAT.codigo = fxSubTotalesIvaCodigo
                                fxSubtotalIVAT.importe = fxSubTotalesIvaImporte
                                aSubtotalesIVAT(x) = fxSubtotalIVAT
                            Next
                        End If
                        FEFacturaT.arraySubtotalesIVA = aSubtotalesIVAT

                        ' *** Tributos [0..n] OtroTributoType ***
                        If fxOtrosTributosItemCantidad = 0 Then
                            aOtrosTributosT = Nothing
                        Else
                            ii = fxOtrosTributosItemCantidad
                            ReDim aOtrosTributosT(ii - 1)
                            For x = 0 To fxOtrosTributosItemCantidad - 1
                                Dim fxOtroTributoT As New FXTEST.OtroTributoType
                                fxIndiceItem = x
                                ' Each other-tax entry takes its base amount, code, description
                                ' and amount at the current index.
                                fxOtroTributoT.baseImponible = fxOtrosTributosBaseImponible
                                fxOtroTributoT.codigo = fxOtrosTributosCodigo
                                fxOtroTributoT.descripcion = fxOtrosTributosDescripcion
                                fxOtroTributoT.importe = fxOtrosTributosImporte
                                aOtrosTributosT(x) = fxOtroTributoT
                            Next
                        End If
                        FEFacturaT.arrayOtrosTributos = aOtrosTributosT

                        ' *** Tributos [0..n] DatoAdicionalType ***
                        If fxDatosAdicionalesItemCantidad = 0 Then
                            aDatosAdicionalesT = Nothing
                        Else
                            ii = fxDatosAdicionalesItemCantidad
                            ReDim aDatosAdicionalesT(ii - 1)
                            For x = 0 To fxDatosAdicionalesItemCantidad - 1
                                Dim fxDatoAdicionalT As New FXTEST.DatoAdicionalType
                                fxIndiceItem = x
                                ' The additional-data fields c1 to c6 and t are copied unchanged.
                                ' No check is made on their content.
                                fxDatoAdicionalT.c1 = fxDatosAdicionalesC1
                                fxDatoAdicionalT.c2 = fxDatosAdicionalesC2
                                fxDatoAdicionalT.c3 = fxDatosAdicionalesC3
                                fxDatoAdicionalT.c4 = fxDatosAdicionalesC4
                                fxDatoAdicionalT.c5 = fxDatosAdicionalesC5
                                fxDatoAdicionalT.c6 = fxDatosAdicionalesC6
                                fxDatoAdicionalT.t = fxDatosAdicionalest1
                                aDatosAdicionalesT(x) = fxDatoAdicionalT
                            Next
                        End If
                        FEFacturaT.arrayDatosAdicionales = aDatosAdicionalesT

                        ' *** Items [0..n] ItemType ***
                        If fxItemsItemCantidad = 0 Then
                            aItemsT = Nothing
                        Else
                            ii = fxItemsItemCantidad
                            ReDim aItemsT(ii - 1)
                            For x = 0 To fxItemsItemCantidad - 1
                                Dim fxItemT As New FXTEST.ItemType
                                fxIndiceItem = x
                                ' The Specified flags are set per item, so an item NO flag
                                ' suppresses that element in every item read while the flag is
                                ' raised.
                                fxItemT.cantidadSpecified = Not fxItemCantidadNO
                                fxItemT.importeBonificacionSpecified = Not fxItemImporteBonificacionNO
                                fxItemT.importeIVASpecified = Not fxItemImporteIvaNO
                                fxItemT.precioUnitarioSpecified = Not fxItemPrecioUnitarioNO
                                fxItemT.unidadesMtxSpecified = Not fxItemUnidadesMtxNO

                                ' fxItemCantidad is the per-item quantity read at fxIndiceItem. It
                                ' is distinct from fxItemsItemCantidad, the number of items that
                                ' bounds this loop.
                                fxItemT.cantidad = fxItemCantidad
                                fxItemT.codigo = fxItemCodigo
                                fxItemT.codigoCondicionIVA = fxItemCodigoCondicionIva
                                fxItemT.codigoMtx = fxItemCodigoMtx
                                fxItemT.codigoUnidadMedida = fxItemCodigoUnidadMedida
                                fxItemT.descripcion = fxItemDescripcion
                                fxItemT.importeBonificacion = fxItemImporteBonificacion
                                fxItemT.importeItem = fxItemImporteItem
                                fxItemT.importeIVA = fxItemImporteIva
                                fxItemT.precioUnitario = fxItemPrecioUnitario
                                fxItemT.unidadesMtx = fxItemUnidadesMtx

                                aItemsT(x) = fxItemT
                            Next
                        End If
                        FEFacturaT.arrayItems = aItemsT

                        ' SERIALIZAR ENVIADO
                        If ArchivoXMLEnviado <> "" Then
                            ' The request copy is written before the call. A failure here is only
                            ' recorded in strArchivoXMLError and does not stop the call.
                            ' StreamWriter replaces any existing file, and Using closes it even on
                            ' error.
                            Try
                                Dim serializerT As New XmlSerializer(GetType(FXTEST.ComprobanteType))
                                Using writerEnviadoT As New StreamWriter(ArchivoXMLEnviado)
                                    serializerT.Serialize(writerEnviadoT, FEFacturaT)
                                End Using
                            Catch ex As Exception
                                strArchivoXMLError = ex.Message
                            End Try
                        End If

                        ' *** INVOCACION SERVICIO ***
                        FEResultT = miProxyT.autorizarAjusteIVA(FEAuthRequestT, FEFacturaT, resultadoT, fxObservacionT, fxErrorT, fxEventosT)
                        ' Recepcion RECIBIDO
                        If ArchivoXMLRecibido <> "" Then
                            ' The response copy is written after the call, whatever the result. As
                            ' with the request file, a write failure only sets strArchivoXMLError.
                            Try
                                Dim serializerRecibidoT As New XmlSerializer(GetType(FXTEST.ComprobanteCAEResponseType))
                                Using writerRRecibidoT As New StreamWriter(ArchivoXMLRecibido)
                                    serializerRecibidoT.Serialize(writerRRecibidoT, resultadoT)
                                End Using
                            Catch ex As Exception
                                strArchivoXMLError = ex.Message
                            End Try
                        End If

                        ' *** EVENTOS ***
                        If fxEventosT Is Nothing Then
                            ' With no event the count is 0, but afxEvent is still resized to a
                            ' single empty slot. Readers must go by the count, not the array
                            ' length.
                            ifxEventItemCantidad = 0
                            i = fxEventItemCantidad
                            ReDim afxEvent(0)
                        Else
                            ' The service returns at most one event object, so the count is set to
                            ' 1 and the loop copies just that object.
                            ifxEventItemCantidad = 1
                            i = fxEventItemCantidad
                            ReDim afxEvent(i - 1)
                            For j = 0 To fxEventItemCantidad - 1
                                afxEvent(j).code = fxEventosT.codigo
                                afxEvent(j).msg = fxEventosT.descripcion
                            Next
                        End If

                        ' *** ERRORES ***
                        If fxErrorT Is Nothing Then
                            ifxErrorItemCantidad = 0
                            i = fxErrorItemCantidad
                            ReDim afxError(0)
                        Else
                            ' The count is fixed at 1 whenever an error array comes back, so only
                            ' its first entry is copied even if the service returns more.
                            ifxErrorItemCantidad = 1
                            i = fxErrorItemCantidad
                            ReDim afxError(i - 1)
                            For j = 0 To fxErrorItemCantidad - 1
                                afxError(j).code = fxErrorT(j).codigo
                                afxError(j).msg = fxErrorT(j).descripcion
                            Next
                        End If

                        ' *** OBSERVACIONES ***
                        If fxObservacionT Is Nothing Then
                            ifxObervacionItemCantidad = 0
                            i = fxObervacionItemCantidad
                            ReDim afxObervacion(0)
                        Else
                            ' Observations follow the same rule: a non-null array yields a count
                            ' of 1 and only its first entry is copied into afxObervacion.
                            ifxObervacionItemCantidad = 1
                            i = fxObervacionItemCantidad
                            ReDim afxObervacion(i - 1)
                            For j = 0 To fxObervacionItemCantidad - 1
                                afxObervacion(j).codigo = fxObservacionT(j).codigo
                                afxObervacion(j).descripcion = fxObservacionT(j).descripcion
                            Next
                        End If

                        ' The result text is stored before the null check, so it stays available
                        ' to callers even when no response object came back.
                        strfxRespuestaResultado = FEResultT.ToString
                        ' A missing response lowers lOk, and Exit Try leaves the CAE fields at the
                        ' values cleared at the start.
                        If resultadoT Is Nothing Then
                            lOk = False
                            Exit Try
                        Else
                            ' CAE, point of sale, voucher number, issue date, voucher type and CAE
                            ' expiry come from the service's response, not from the values that
                            ' were sent.
                            lfxRespuestaCAE = resultadoT.CAE
                            ifxRespuestaNumeroPuntoVenta = resultadoT.numeroPuntoVenta
                            lfxRespuestaNumeroComprobante = resultadoT.numeroComprobante
                            dfxRespuestaFechaEmision = resultadoT.fechaEmision
                            ifxRespuestaCodigoTipoComprobante = resultadoT.codigoTipoComprobante
                            dfxRespuestaFechaVencimientoCAE = resultadoT.fechaVencimientoCAE
                        End If

                    Catch ex As SoapException
                        ' On a SOAP fault the result is forced to "R" and a single error with code
                        ' 0 carries the fault message. The last error message joins the message
                        ' and the fault code with a dot, and the error number is 13.
                        lOk = False
                        strfxRespuestaResultado = "R"
                        gstrErrorMensaje = ex.Message
                        gstrErrorCodigo = ex.Code.ToString
                        ifxErrorItemCantidad = 1
                        i = fxErrorItemCantidad
                        ReDim afxError(i - 1)
                        For j = 0 To fxErrorItemCantidad - 1
                            afxError(j).msg = ex.Message
                            afxError(j).code = 0
                        Next
                        strUltimoMensajeError = ex.Message & "." & ex.Code.ToString
                        iUltimoNumeroError = 13
                    Catch ex As Exception
                        ' Any other exception, including date parsing failures, gives error 516
                        ' without touching the error list, so its count stays at the zero set at
                        ' the start.
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 516
                        lOk = False
                    End Try
                End If
            Else
                ' The fiscal branch repeats the test branch step by step. The differences are the
                ' service Url and the associated vouchers' cuitSpecified flag.
                Dim FEAuthRequest As New WSAFIPFEC.FXTEST.AuthRequestType
                Try
                    FEAuthRequest.cuitRepresentada = cuit
                    FEAuthRequest.token = fxtoken
                    FEAuthRequest.sign = fxsign
                Catch ex As Exception
                    ' The same error number 55 as the test branch when filling the auth header
                    ' fails, and the request is skipped.
                    iUltimoNumeroError = 50 + 5
                    strUltimoMensajeError = ex.Message
                    lOk = False
                End Try
                ' Declaracion de variables
                If lOk Then
                    Try
                        Dim FEFactura As New WSAFIPFEC.FXTEST.ComprobanteType
                        Dim miProxy As New WSAFIPFEC.FXTEST.MTXCAService
                        Dim fxEventos As WSAFIPFEC.FXTEST.CodigoDescripcionType = Nothing
                        Dim resultado As WSAFIPFEC.FXTEST.ComprobanteCAEResponseType = Nothing
                        Dim fxObservacion() As WSAFIPFEC.FXTEST.CodigoDescripcionType = Nothing
                        Dim fxError() As WSAFIPFEC.FXTEST.CodigoDescripcionType = Nothing

                        Dim FEResult As WSAFIPFEC.FXTEST.ResultadoSimpleType
                        If ProxyUserName = "" Then
                        Else
                            ' The proxy is assigned before the Url, and both only configure the
                            ' service class. Nothing is sent until autorizarAjusteIVA.
                            miProxy.Proxy = proxydatos()
                        End If
                        ' Fiscal requests go to the address held in fxDireccionServicioURL instead
                        ' of the service class's default.
                        miProxy.Url = fxDireccionServicioURL

                        lCantidad = fxItemCantidad
                        Dim aComprobantesAsociados(0) As WSAFIPFEC.FXTEST.ComprobanteAsociadoType
                        Dim aSubtotalesIVA(0) As WSAFIPFEC.FXTEST.SubtotalIVAType
                        Dim aOtrosTributos(0) As WSAFIPFEC.FXTEST.OtroTributoType
                        Dim aDatosAdicionales(0) As WSAFIPFEC.FXTEST.DatoAdicionalType
                        Dim aItems(0) As WSAFIPFEC.FXTEST.ItemType

                        ' The same placeholder date marks a field as not provided. The NO flags
                        ' raised here also stay raised.
                        If fxFechaServicioDesde = "20010101" Then
                            fxFechaServicioDesdeNO = True
                        End If
                        If fxFechaServicioHasta = "20010101" Then
                            fxFechaServicioHastaNO = True
                        End If
                        If fxFechaVencimiento = "20010101" Then
                            fxFechaVencimientoNO = True
                        End If
                        If fxFechaVencimientoPago = "20010101" Then
                            fxFechaVencimientoPagoNO = True
                        End If
                        If fxCodigoAutorizacion = "0" Then
                            fxCodigoAutorizacionNO = True
                        End If
                        If fxCodigoTipoAutorizacion = "" Then
                            fxCodigoTipoAutorizacionNO = True
                        End If

                        ' As in the test branch, each False Specified flag keeps that element out
                        ' of the serialized request.
                        FEFactura.codigoAutorizacionSpecified = Not fxCodigoAutorizacionNO
                        FEFactura.codigoTipoAutorizacionSpecified = Not fxCodigoTipoAutorizacionNO
                        FEFactura.codigoTipoDocumentoSpecified = Not fxCodigoTipoDocumentoNO
                        FEFactura.fechaServicioHastaSpecified = Not fxFechaServicioHastaNO
                        FEFactura.fechaEmisionSpecified = Not fxFechaEmisionNO
                        FEFactura.fechaServicioDesdeSpecified = Not fxFechaServicioDesdeNO
                        FEFactura.fechaServicioHastaSpecified = Not fxFechaServicioHastaNO
                        FEFactura.fechaVencimientoPagoSpecified = Not fxFechaVencimientoPagoNO
                        FEFactura.fechaVencimientoSpecified = Not fxFechaVencimientoNO
                        FEFactura.importeExentoSpecified = Not fxImporteExentoNO
                        FEFactura.importeGravadoSpecified = Not fxImporteGravadoNO
                        FEFactura.importeNoGravadoSpecified = Not fxImporteNoGravadoNO
                        FEFactura.importeOtrosTributosSpecified = Not fxImporteOtrosTributosNO
                        FEFactura.numeroDocumentoSpecified = Not fxNumeroDocumentoNO

                        FEFactura.codigoAutorizacion = fxCodigoAutorizacion
                        FEFactura.codigoConcepto = fxCodigoConcepto
                        FEFactura.codigoMoneda = fxCodigoMoneda
                        ' Any value other than "A" selects E. With an empty type the element is
                        ' not sent at all.
                        If fxCodigoTipoAutorizacion = "A" Then
                            FEFactura.codigoTipoAutorizacion = WSAFIPFEC.FXTEST.CodigoTipoAutorizacionSimpleType.A
                        Else
                            FEFactura.codigoTipoAutorizacion = WSAFIPFEC.FXTEST.CodigoTipoAutorizacionSimpleType.E
                        End If
                        FEFactura.codigoTipoComprobante = fxCodigoTipoComprobante
                        FEFactura.codigoTipoDocumento = fxCodigoTipoDocumento
                        FEFactura.cotizacionMoneda = fxCotizacionMoneda
                        ' A malformed eight-digit date throws here, before the call, and ends in
                        ' error 516.
                        FEFactura.fechaEmision = DateTime.ParseExact(fxFechaEmision, "yyyyMMdd", Nothing)
                        FEFactura.fechaServicioDesde = DateTime.ParseExact(fxFechaServicioDesde, "yyyyMMdd", Nothing)
                        FEFactura.fechaServicioHasta = DateTime.ParseExact(fxFechaServicioHasta, "yyyyMMdd", Nothing)
                        FEFactura.fechaVencimiento = DateTime.ParseExact(fxFechaVencimiento, "yyyyMMdd", Nothing)
                        FEFactura.fechaVencimientoPago = DateTime.ParseExact(fxFechaVencimientoPago, "yyyyMMdd", Nothing)
                        FEFactura.importeExento = fxImporteExento
                        FEFactura.importeGravado = fxImporteGravado
                        FEFactura.importeNoGravado = fxImporteNoGravado
                        FEFactura.importeOtrosTributos = fxImporteOtrosTributos
                        FEFactura.importeSubtotal = fxImporteSubTotal
                        FEFactura.importeTotal = fxImporteTotal
                        FEFactura.numeroComprobante = fxNumeroComprobante
                        FEFactura.numeroDocumento = fxNumeroDocumento
                        FEFactura.numeroPuntoVenta = fxNumeroPuntoVenta
                        FEFactura.observaciones = fxObservaciones

                        ' *** ComprobantesAsociados [0..n] ComprobanteAsociadoType ***
                        If fxComprobantesAsociadosItemCantidad = 0 Then
                            ' A zero count leaves the associated voucher list out of the request.
                            aComprobantesAsociados = Nothing
                        Else
                            ii = fxComprobantesAsociadosItemCantidad
                            ReDim aComprobantesAsociados(ii - 1)
                            For x = 0 To fxComprobantesAsociadosItemCantidad - 1
                                Dim fxComprobanteAsociado As New WSAFIPFEC.FXTEST.ComprobanteAsociadoType
                                fxIndiceItem = x
                                fxComprobanteAsociado.codigoTipoComprobante = fxComprobanteAsosiadoCodigoTipoComprobante
                                fxComprobanteAsociado.numeroComprobante = fxComprobanteAsosiadoNumeroComprobante
                                fxComprobanteAsociado.numeroPuntoVenta = fxComprobanteAsosiadoNumeroPuntoVenta
                                ' Only the fiscal branch sets this. It keeps each associated
                                ' voucher's cuit element out of the request.
                                fxComprobanteAsociado.cuitSpecified = False
                                aComprobantesAsociados(x) = fxComprobanteAsociado
                            Next
                        End If
                        FEFactura.arrayComprobantesAsociados = aComprobantesAsociados

                        ' *** Tributos [0..n] SubtotalIVAType ***
                        If fxSubTotalesItemCantidad = 0 Then
                            ' An empty subtotal list is sent as Nothing, which omits the element.
                            aSubtotalesIVA = Nothing
                        Else
                            ii = fxSubTotalesItemCantidad
                            ReDim aSubtotalesIVA(ii - 1)
                            For x = 0 To fxSubTotalesItemCantidad - 1
                                Dim fxSubtotalIVA As New WSAFIPFEC.FXTEST.SubtotalIVAType
                                fxIndiceItem = x
                                fxSubtotalIVA.codigo = fxSubTotalesIvaCodigo
                                fxSubtotalIVA.importe = fxSubTotalesIvaImporte
                                aSubtotalesIVA(x) = fxSubtotalIVA
                            Next
                        End If
                        FEFactura.arraySubtotalesIVA = aSubtotalesIVA

                        ' *** Tributos [0..n] OtroTributoType ***
                        If fxOtrosTributosItemCantidad = 0 Then
                            ' An empty other-tax list is omitted in the same way.
                            aOtrosTributos = Nothing
                        Else
                            ii = fxOtrosTributosItemCantidad
                            ReDim aOtrosTributos(ii - 1)
                            For x = 0 To fxOtrosTributosItemCantidad - 1
                                Dim fxOtroTributo As New WSAFIPFEC.FXTEST.OtroTributoType
                                fxIndiceItem = x
                                fxOtroTributo.baseImponible = fxOtrosTributosBaseImponible
                                fxOtroTributo.codigo = fxOtrosTributosCodigo
                                fxOtroTributo.descripcion = fxOtrosTributosDescripcion
                                fxOtroTributo.importe = fxOtrosTributosImporte
                                aOtrosTributos(x) = fxOtroTributo
                            Next
                        End If
                        FEFactura.arrayOtrosTributos = aOtrosTributos

                        ' *** Tributos [0..n] DatoAdicionalType ***
                        If fxDatosAdicionalesItemCantidad = 0 Then
                            ' An empty additional-data list is omitted in the same way.
                            aDatosAdicionales = Nothing
                        Else
                            ii = fxDatosAdicionalesItemCantidad
                            ReDim aDatosAdicionales(ii - 1)
                            For x = 0 To fxDatosAdicionalesItemCantidad - 1
                                Dim fxDatoAdicional As New WSAFIPFEC.FXTEST.DatoAdicionalType
                                fxIndiceItem = x
                                fxDatoAdicional.c1 = fxDatosAdicionalesC1
                                fxDatoAdicional.c2 = fxDatosAdicionalesC2
                                fxDatoAdicional.c3 = fxDatosAdicionalesC3
                                fxDatoAdicional.c4 = fxDatosAdicionalesC4
                                fxDatoAdicional.c5 = fxDatosAdicionalesC5
                                fxDatoAdicional.c6 = fxDatosAdicionalesC6
                                fxDatoAdicional.t = fxDatosAdicionalest1
                                aDatosAdicionales(x) = fxDatoAdicional
                            Next
                        End If
                        FEFactura.arrayDatosAdicionales = aDatosAdicionales

                        ' *** Items [0..n] ItemType ***
                        If fxItemsItemCantidad = 0 Then
                            ' With no items the items element is left out of the request.
                            aItems = Nothing
                        Else
                            ii = fxItemsItemCantidad
                            ReDim aItems(ii - 1)
                            For x = 0 To fxItemsItemCantidad - 1
                                Dim fxItem As New WSAFIPFEC.FXTEST.ItemType
                                fxIndiceItem = x
                                ' Item Specified flags are applied per item, as in the test
                                ' branch.
                                fxItem.cantidadSpecified = Not fxItemCantidadNO
                                fxItem.importeBonificacionSpecified = Not fxItemImporteBonificacionNO
                                fxItem.importeIVASpecified = Not fxItemImporteIvaNO
                                fxItem.precioUnitarioSpecified = Not fxItemPrecioUnitarioNO
                                fxItem.unidadesMtxSpecified = Not fxItemUnidadesMtxNO

                                fxItem.cantidad = fxItemCantidad
                                fxItem.codigo = fxItemCodigo
                                fxItem.codigoCondicionIVA = fxItemCodigoCondicionIva
                                fxItem.codigoMtx = fxItemCodigoMtx
                                fxItem.codigoUnidadMedida = fxItemCodigoUnidadMedida
                                fxItem.descripcion = fxItemDescripcion
                                fxItem.importeBonificacion = fxItemImporteBonificacion
                                fxItem.importeItem = fxItemImporteItem
                                fxItem.importeIVA = fxItemImporteIva
                                fxItem.precioUnitario = fxItemPrecioUnitario
                                fxItem.unidadesMtx = fxItemUnidadesMtx

                                aItems(x) = fxItem
                            Next
                        End If
                        FEFactura.arrayItems = aItems

                        ' SERIALIZAR ENVIADO
                        If ArchivoXMLEnviado <> "" Then
                            ' A failure to write the request copy is only recorded and does not
                            ' stop the call.
                            Try
                                Dim serializer As New XmlSerializer(GetType(WSAFIPFEC.FXTEST.ComprobanteType))
                                Using writer As New StreamWriter(ArchivoXMLEnviado)
                                    serializer.Serialize(writer, FEFactura)
                                End Using
                            Catch ex As Exception
                                strArchivoXMLError = ex.Message
                            End Try
                        End If

                        ' *** INVOCACION SERVICIO ***
                        FEResult = miProxy.autorizarAjusteIVA(FEAuthRequest, FEFactura, resultado, fxObservacion, fxError, fxEventos)

                        ' Recepcion RECIBIDO
                        If ArchivoXMLRecibido <> "" Then
                            ' The response copy is written after the call, even when the response
                            ' is Nothing.
                            Try
                                Dim serializerRecibido As New XmlSerializer(GetType(WSAFIPFEC.FXTEST.ComprobanteCAEResponseType))
                                Using writerRRecibido As New StreamWriter(ArchivoXMLRecibido)
                                    serializerRecibido.Serialize(writerRRecibido, resultado)
                                End Using
                            Catch ex As Exception
                                strArchivoXMLError = ex.Message
                            End Try
                        End If

                        ' *** EVENTOS ***
                        If fxEventos Is Nothing Then
                            ' No event gives a count of 0 and one empty slot in afxEvent.
                            ifxEventItemCantidad = 0
                            i = fxEventItemCantidad
                            ReDim afxEvent(0)
                        Else
                            ifxEventItemCantidad = 1
                            i = fxEventItemCantidad
                            ReDim afxEvent(i - 1)
                            For j = 0 To fxEventItemCantidad - 1
                                afxEvent(j).code = fxEventos.codigo
                                afxEvent(j).msg = fxEventos.descripcion
                            Next
                        End If

                        ' *** ERRORES ***
                        If fxError Is Nothing Then
                            ' A non-null error array gives a count of 1. Only its first entry is
                            ' copied.
                            ifxErrorItemCantidad = 0
                            i = fxErrorItemCantidad
                            ReDim afxError(0)
                        Else
                            ifxErrorItemCantidad = 1
                            i = fxErrorItemCantidad
                            ReDim afxError(i - 1)
                            For j = 0 To fxErrorItemCantidad - 1
                                afxError(j).code = fxError(j).codigo
                                afxError(j).msg = fxError(j).descripcion
                            Next
                        End If

                        ' *** OBSERVACIONES ***
                        If fxObservacion Is Nothing Then
                            ' The observation handling matches the error handling: a count of 1
                            ' and the first entry when the array is present.
                            ifxObervacionItemCantidad = 0
                            i = fxObervacionItemCantidad
                            ReDim afxObervacion(0)
                        Else
                            ifxObervacionItemCantidad = 1
                            i = fxObervacionItemCantidad
                            ReDim afxObervacion(i - 1)
                            For j = 0 To fxObervacionItemCantidad - 1
                                afxObervacion(j).codigo = fxObservacion(j).codigo
                                afxObervacion(j).descripcion = fxObservacion(j).descripcion
                            Next
                        End If

                        ' The result text is recorded before the response is checked for Nothing.
                        strfxRespuestaResultado = FEResult.ToString
                        ' A missing response ends the Try with lOk False, and the response fields
                        ' stay cleared.
                        If resultado Is Nothing Then
                            lOk = False
                            Exit Try
                        Else
                            ' The response values are copied only when the service returned a
                            ' response object.
                            lfxRespuestaCAE = resultado.CAE
                            ifxRespuestaNumeroPuntoVenta = resultado.numeroPuntoVenta
                            lfxRespuestaNumeroComprobante = resultado.numeroComprobante
                            dfxRespuestaFechaEmision = resultado.fechaEmision
                            ifxRespuestaCodigoTipoComprobante = resultado.codigoTipoComprobante
                            dfxRespuestaFechaVencimientoCAE = resultado.fechaVencimientoCAE
                        End If

                    Catch ex As SoapException
                        ' A SOAP fault gives result "R", a single error with code 0 and error
                        ' number 13.
                        lOk = False
                        strfxRespuestaResultado = "R"
                        gstrErrorMensaje = ex.Message
                        gstrErrorCodigo = ex.Code.ToString
                        ifxErrorItemCantidad = 1
                        i = fxErrorItemCantidad
                        ReDim afxError(i - 1)
                        For j = 0 To fxErrorItemCantidad - 1
                            afxError(j).msg = ex.Message
                            afxError(j).code = 0
                        Next
                        strUltimoMensajeError = ex.Message & "." & ex.Code.ToString
                        iUltimoNumeroError = 13
                    Catch ex As Exception
                        ' Other exceptions give error 516 and leave the error count at zero.
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 516
                        lOk = False
                    End Try
                End If
            End If
        Else
            ' Reached when the ticket is invalid, when fiscal mode lacks a valid license, or when
            ' Modo is neither value. No request is built.
            lOk = False
            ' Only the license case sets a message here. The text finally kept comes from
            ' getLicenciaMal(), and an invalid ticket leaves strUltimoMensajeError as it was.
            If fxTicketValido And Modo = modoFiscal.Fiscal And Not fxLicenciaValidaCAE Then
                strUltimoMensajeError = "Licencia no válida"
                lOk = False
                strUltimoMensajeError = getLicenciaMal()
            End If
        End If
        ' Cleared on every path, success or failure, just before the result is returned.
        ccfxNoEspecificar = Nothing

        Return lOk

    End Function
#End Region


End Class
