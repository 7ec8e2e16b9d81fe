Imports System.Xml.Serialization
Imports System.IO
Imports System.Web.Mail
Imports System.Web.Services

Imports System.ServiceModel

Imports System.Web

Imports WSAFIPFEC
Imports System.Net.Mail
Imports System.Data.OleDb
Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Cryptography

Imports QRCoder
Imports System.Drawing.Drawing2D
Imports System.Drawing
Imports System.Drawing.Imaging

Imports Google.GData.Client
Imports MySql.Data.MySqlClient


Partial Public Class Factura


#Region "---------------------------------------------------------------------------------- MTXCAService"
    ''' <summary>
    ''' Looks up one authorized voucher by point of sale, type and number, and copies the reply into
    ''' the component's fields. Returns True only when a reply arrived and was copied. On False,
    ''' iUltimoNumeroError tells the cause: 20 means the auth fields could not be set, 13 a SOAP
    ''' fault, 516 any other call failure, and 100 an empty reply. An invalid ticket leaves it at 0.
    ''' </summary>
    Public Function fxConsultarComprobante(iPtoVta As Integer, iCbteTipo As Integer, iCbteNro As Integer) As Boolean
        ' ENTRADA
        ' iPtoVta Número de punto de venta 
        ' iCbteTipo Código tipo de comprobante (ver tabla de parámetros) 
        ' iCbteNro Número de factura
        ' SALIDA
        ' ErrItemCantidad ITEMS DE ERROR
        ' ErrMsg()
        ' ErrCode()
        ' EventItemCantidad ITEMS DE EVENTOS
        ' EventMsg ()
        ' EventCode ()
        ' CAEA1ItemCantidad
        ' CAEA1()
        Dim i As Integer
        ' Reset everything this method reports, so that a failure partway through does not leave
        ' results from a previous call readable as current.
        ifxErrorItemCantidad = 0
        ' Start as success; every failure path below clears this, and later steps check it to
        ' decide whether to go on.
        fxConsultarComprobante = True
        ' Reset to 0 because later steps read it to pick the outcome. The empty-reply check writes
        ' 100 only while it is still 0, and the final message step keeps exception text only when
        ' it is 516. For example, a SOAP fault sets 13, the reply is then Nothing, and the 13
        ' survives instead of becoming 100.
        iUltimoNumeroError = 0
        ' Cleared so that each failure path fills it with its own text. The ticket check writes
        ' "ticket invalido", the auth-field catch writes the exception message, and the reply
        ' paths are later replaced by fxErrorMsg1 unless the cause is 516.
        strUltimoMensajeError = ""
        ' Exactly one CAEA slot is kept, and it is blanked with the fixed date 2001-01-01. If the
        ' reply carries a CAE ("E"), this slot stays blank; otherwise slot 0 receives the code.
        ifxCAEAItemCantidad = 1
        ' ReDim without Preserve drops any CAEA data left from an earlier call. It leaves a
        ' one-element array, index 0 only, which the non-"E" branch further down writes into.
        ReDim aFxCAEAs(0)
        aFxCAEAs(0).strFxRespuestaCAEA = ""
        aFxCAEAs(0).iFxRespuestaCAEAPeriodo = 0
        aFxCAEAs(0).iFxRespuestaCAEAOrden = 0
        ' ParseExact with the all-digit "yyyyMMdd" pattern gives the same placeholder on any
        ' machine, even though the Nothing provider means the current culture. All four date
        ' fields of the slot get that identical value.
        aFxCAEAs(0).dFxRespuestaCAEAFechaDesde = Date.ParseExact("20010101", "yyyyMMdd", Nothing)
        aFxCAEAs(0).dFxRespuestaCAEAFechaHasta = Date.ParseExact("20010101", "yyyyMMdd", Nothing)
        aFxCAEAs(0).dFxRespuestaCAEAFechaTopeInforme = Date.ParseExact("20010101", "yyyyMMdd", Nothing)
        aFxCAEAs(0).dFxRespuestaCAEAFechaProceso = Date.ParseExact("20010101", "yyyyMMdd", Nothing)
        ' fxIndiceItem starts at 0 so that it is defined even when the reply has no list entries.
        fxIndiceItem = 0
        ' Cleared at the start of every call, including calls that stop at the ticket check and
        ' never reach the QR step.
        strArchivoQRError = ""
        ' The test and production branches use separate proxy namespaces (FXTEST and fxAFIP) and
        ' cannot share variables, so every step is written out once per mode.
        If Modo = modoFiscal.Test Then
            ' Without a valid ticket no request is sent. The result is False with the message
            ' "ticket invalido" and error number 0.
            If fxTicketValido Then
                ' A new auth object is built on each call from cuit, fxtoken and fxsign as they
                ' stand at that moment. This method neither obtains nor refreshes those three
                ' values.
                Dim xFAAuth As New FXTEST.AuthRequestType
                ' If setting cuit, fxtoken or fxsign throws, the call is not attempted: error 20
                ' is set and the check below skips the request.
                Try
                    xFAAuth.cuitRepresentada = cuit
                    xFAAuth.token = fxtoken
                    xFAAuth.sign = fxsign
                Catch exAuthData As System.Exception
                    iUltimoNumeroError = 20
                    strUltimoMensajeError = exAuthData.Message
                    fxConsultarComprobante = False
                End Try
                ' This reads the function's own return variable. It is still True only if none of
                ' the three credential assignments above threw.
                If fxConsultarComprobante Then
                    ' Starts as Nothing so that, if the service call throws, the received-XML step
                    ' and the Nothing checks below see an absent reply.
                    Dim fxCbteEncabezado As FXTEST.ComprobanteType = Nothing
                    Dim fxCbteConsulta As FXTEST.ConsultaComprobanteRequestType = New FXTEST.ConsultaComprobanteRequestType
                    ' jj only carries the size used to dimension the scratch arrays below, and is
                    ' reused for each list.
                    Dim jj As Integer = 0
                    Dim UBObservacionesMsg As FXTEST.CodigoDescripcionType() = Nothing
                    ' The service fills these through ByRef arguments: errors as an array, events
                    ' as a single object. They stay Nothing until the call returns, and Nothing is
                    ' what the count logic below tests for.
                    Dim UBErroresMsg As FXTEST.CodigoDescripcionType() = Nothing
                    Dim UBEventosMsg As FXTEST.CodigoDescripcionType = Nothing
                    ' The three arguments go into the request unchanged and unchecked. For
                    ' example, iPtoVta = 3, iCbteTipo = 1 and iCbteNro = 250 ask for voucher 250
                    ' of type 1 at point of sale 3. Any range check is left to the service.
                    fxCbteConsulta.codigoTipoComprobante = iCbteTipo
                    fxCbteConsulta.numeroComprobante = iCbteNro
                    fxCbteConsulta.numeroPuntoVenta = iPtoVta
                    ' A new service proxy object is created on every call, so proxy and connection
                    ' settings do not carry over from one call to the next.
                    Dim fxProvFX As New FXTEST.MTXCAService
                    ' A proxy is set only when ProxyUserName is non-empty; otherwise the service
                    ' class's default connection is used.
                    If ProxyUserName = "" Then
                    Else
                        ' The proxy comes from proxydatos(). Only the non-empty ProxyUserName test
                        ' decides whether it is applied at all.
                        fxProvFX.Proxy = proxydatos()
                    End If
                    '-------------------------------------------------------------------------
                    If ArchivoXMLEnviado = "" Then
                    Else
                        Dim writerEnviado As System.IO.StreamWriter
                        Try
                            ' Only the query object is serialized. The file shows type, number and
                            ' point of sale, not the auth object sent alongside it.
                            Dim serializerEnviado As New XmlSerializer(GetType(FXTEST.ConsultaComprobanteRequestType))
                            ' The StreamWriter is closed only when serialization succeeds; if
                            ' Serialize throws, the file is left open until the writer is
                            ' collected.
                            writerEnviado = New System.IO.StreamWriter(ArchivoXMLEnviado)
                            serializerEnviado.Serialize(writerEnviado, fxCbteConsulta)
                            writerEnviado.Close()
                        Catch exXMLenviado As System.Exception
                            ' A failed dump only records its message in strArchivoXMLError. It
                            ' changes neither the return value nor iUltimoNumeroError, and the
                            ' query still goes ahead.
                            strArchivoXMLError = exXMLenviado.Message
                        End Try
                    End If

                    ' The Catch clauses are matched in order, so a SoapException is handled by the
                    ' first one as 13. If the general clause came first, faults would be reported
                    ' as 516.
                    Try
                        ' Errors, events and observations come back through the ByRef arguments,
                        ' separate from the returned voucher.
                        fxCbteEncabezado = fxProvFX.consultarComprobante(xFAAuth, fxCbteConsulta, UBObservacionesMsg, UBErroresMsg, UBEventosMsg)
                    Catch ex As System.Web.Services.Protocols.SoapException
                        ' A SOAP fault yields exactly one error entry, holding the fault message
                        ' with code 0, because no numeric service code is read from the exception.
                        fxConsultarComprobante = False
                        ifxErrorItemCantidad = 1
                        ReDim afxError(fxErrorItemCantidad - 1)
                        For i = 0 To fxErrorItemCantidad - 1
                            afxError(i).msg = ex.Message
                            afxError(i).code = 0
                        Next
                        ' ex.Code is the fault's qualified code name. It is appended to the
                        ' message after a ".", giving text such as the message followed by the
                        ' code name.
                        strUltimoMensajeError = ex.Message & "." & ex.Code.ToString()
                        iUltimoNumeroError = 13
                        fxConsultarComprobante = False
                    Catch fexException As System.Exception
                        ' Any exception other than a SoapException lands here, for example a
                        ' transport failure. The error array is not rebuilt on this path, so
                        ' afxError keeps whatever it held before while ifxErrorItemCantidad stays
                        ' at the 0 from the reset.
                        strUltimoMensajeError = fexException.Message
                        iUltimoNumeroError = 516
                        fxConsultarComprobante = False
                    End Try
                    '-------------------------------------------------------------------------
                    If ArchivoXMLRecibido = "" Then
                    Else
                        Dim writerRecibido As System.IO.StreamWriter
                        Try
                            ' The serializer is built for the reply type, so the file holds only
                            ' the returned voucher. The errors and events that came back through
                            ' the ByRef arguments are not in it.
                            Dim serializerRecibido As New XmlSerializer(GetType(FXTEST.ComprobanteType))
                            writerRecibido = New System.IO.StreamWriter(ArchivoXMLRecibido)
                            serializerRecibido.Serialize(writerRecibido, fxCbteEncabezado)
                            writerRecibido.Close()
                        Catch exXMLrecibido As System.Exception
                            strArchivoXMLError = exXMLrecibido.Message
                        End Try
                    End If
                    '-------------------------------------------------------------------------
                    indice = 0
                    IndiceItem = 0
                    ' A call that did not throw but returned no voucher also counts as failure,
                    ' with error 100.
                    If fxCbteEncabezado Is Nothing Then
                        fxConsultarComprobante = False
                        ' After a SOAP fault (13) or any other exception (516) the reply is also
                        ' Nothing. This check keeps that earlier cause instead of overwriting it
                        ' with 100.
                        If iUltimoNumeroError = 0 Then
                            iUltimoNumeroError = 100
                            strUltimoMensajeError = "Sin respuesta"
                        End If
                    Else
                        If fxCbteEncabezado Is Nothing Then
                            strfxRespuestaResultado = ""
                            fxConsultarComprobante = False
                        Else
                            ' A missing error list means a count of 0. The errors and events are
                            ' copied before the voucher fields, so callers can read service errors
                            ' even when the voucher data is partial.
                            If UBErroresMsg Is Nothing Then
                                ' With the count at 0 and fxErrorItemCantidad reading 0, ReDim
                                ' with an upper bound of -1 gives an empty array. The loop then
                                ' runs zero times, so UBErroresMsg, which is Nothing here, is
                                ' never indexed.
                                ifxErrorItemCantidad = 0
                                ReDim afxError(fxErrorItemCantidad - 1)
                                For i = 0 To fxErrorItemCantidad - 1
                                    afxError(i).code = UBErroresMsg(i).codigo
                                    afxError(i).msg = UBErroresMsg(i).descripcion
                                Next
                            Else
                                ' Service errors in the reply do not make the method return False;
                                ' a voucher that arrives with errors still ends as True. With two
                                ' returned errors, entries 0 and 1 receive their codes and
                                ' descriptions in the order received.
                                ifxErrorItemCantidad = UBErroresMsg.Length
                                ReDim afxError(fxErrorItemCantidad - 1)
                                For i = 0 To fxErrorItemCantidad - 1
                                    afxError(i).code = UBErroresMsg(i).codigo
                                    afxError(i).msg = UBErroresMsg(i).descripcion
                                Next
                            End If
                            ' Events come back as a single object rather than an array, so the
                            ' count is 0 or 1.
                            If UBEventosMsg Is Nothing Then
                                ' No event leaves an empty afxEvent array, using the same
                                ' ReDim(-1) pattern as the error list.
                                ifxEventItemCantidad = 0
                                ReDim afxEvent(fxEventItemCantidad - 1)
                            Else
                                ifxEventItemCantidad = 1
                                ReDim afxEvent(fxEventItemCantidad - 1)
                                For i = 0 To fxEventItemCantidad - 1
                                    ' The one event object is copied into entry 0. The loop runs a
                                    ' single pass when fxEventItemCantidad reads 1.
                                    afxEvent(i).code = UBEventosMsg.codigo
                                    afxEvent(i).msg = UBEventosMsg.descripcion
                                Next
                            End If
                            'procesar datos obtenidos del servicio
                            If fxCbteEncabezado Is Nothing Then
                                fxConsultarComprobante = False
                            Else
                                ' The authorization code is kept twice: as text here and as the
                                ' raw value in lfxCodigoAutorizacion a few lines below.
                                fxCodigoAutorizacion = fxCbteEncabezado.codigoAutorizacion.ToString()
                                fxCodigoConcepto = fxCbteEncabezado.codigoConcepto
                                fxCodigoMoneda = fxCbteEncabezado.codigoMoneda
                                ' The authorization type is turned into text with ToString. That
                                ' text is what the "E" comparison below tests, and what callers
                                ' read from fxCodigoTipoAutorizacion.
                                fxCodigoTipoAutorizacion = fxCbteEncabezado.codigoTipoAutorizacion.ToString
                                ' "E" marks a CAE, kept in lfxRespuestaCAE. Any other type,
                                ' including an unspecified one, is treated as a CAEA, kept in
                                ' aFxCAEAs(0), with QR type "A".
                                If fxCodigoTipoAutorizacion = "E" Then
                                    ' lfxRespuestaCAE is assigned only on this branch. When the
                                    ' reply is a CAEA, lfxRespuestaCAE is not touched and keeps
                                    ' any value from an earlier call.
                                    lfxRespuestaCAE = fxCbteEncabezado.codigoAutorizacion
                                    fxqrTipoCodigo = "E"
                                Else
                                    ' Only the code text goes into the slot. Its period, order and
                                    ' four dates keep the placeholder values set during the reset.
                                    aFxCAEAs(0).strFxRespuestaCAEA = fxCbteEncabezado.codigoAutorizacion.ToString()
                                    fxqrTipoCodigo = "A"
                                End If

                                lfxCodigoAutorizacion = fxCbteEncabezado.codigoAutorizacion
                                ' The voucher type, number and point of sale are each copied into
                                ' two fields, an ifx/lfx response field and a plain fx field. Both
                                ' of a pair hold the same reply value.
                                ifxRespuestaCodigoTipoComprobante = fxCbteEncabezado.codigoTipoComprobante
                                ' This method always sets lfxRespuestaCUIT to "0".
                                lfxRespuestaCUIT = "0"
                                lfxRespuestaNumeroComprobante = fxCbteEncabezado.numeroComprobante
                                ifxRespuestaNumeroPuntoVenta = fxCbteEncabezado.numeroPuntoVenta
                                ' Cleared on every successful reply; nothing from this reply is
                                ' read into it.
                                strfxRespuestaResultado = ""

                                fxCodigoTipoComprobante = fxCbteEncabezado.codigoTipoComprobante()

                                fxCodigoTipoDocumento = fxCbteEncabezado.codigoTipoDocumento
                                ' Copied without checking any Specified flag, so an absent rate
                                ' shows the type's default.
                                fxCotizacionMoneda = fxCbteEncabezado.cotizacionMoneda
                                ' The XmlSerializer proxy uses a ...Specified flag for optional
                                ' value fields. fxCanMisMonExt is three-state: "SI", "NO", or ""
                                ' when the element was absent.
                                If fxCbteEncabezado.cancelaEnMismaMonedaExtranjeraSpecified Then
                                    If fxCbteEncabezado.cancelaEnMismaMonedaExtranjera = FXTEST.SiNoSimpleType.S Then
                                        fxCanMisMonExt = "SI"
                                    Else
                                        fxCanMisMonExt = "NO"
                                    End If
                                Else
                                    fxCanMisMonExt = ""
                                End If

                                ' These dates are copied even when their Specified flag is False,
                                ' in which case they hold the type's default. Check the matching
                                ' ...NO flag before using them.
                                dfxFechaEmision = fxCbteEncabezado.fechaEmision()
                                dfxFechaServicioDesde = fxCbteEncabezado.fechaServicioDesde()
                                dfxFechaServicioHasta = fxCbteEncabezado.fechaServicioHasta()
                                dfxFechaVencimiento = fxCbteEncabezado.fechaVencimiento()
                                dfxFechaVencimientoPago = fxCbteEncabezado.fechaVencimientoPago()
                                ' The six amounts are copied as they arrive. An absent amount
                                ' shows its default here, and the matching NO flag further down
                                ' marks it.
                                fxImporteExento = fxCbteEncabezado.importeExento
                                fxImporteGravado = fxCbteEncabezado.importeGravado
                                fxImporteNoGravado = fxCbteEncabezado.importeNoGravado
                                fxImporteOtrosTributos = fxCbteEncabezado.importeOtrosTributos
                                fxImporteSubTotal = fxCbteEncabezado.importeSubtotal
                                fxImporteTotal = fxCbteEncabezado.importeTotal
                                fxNumeroComprobante = fxCbteEncabezado.numeroComprobante
                                fxNumeroDocumento = fxCbteEncabezado.numeroDocumento

                                ' Copied as returned, with no Specified check.
                                fxCondicionIvaReceptor = fxCbteEncabezado.condicionIVAReceptor

                                fxNumeroPuntoVenta = fxCbteEncabezado.numeroPuntoVenta()
                                fxObservaciones = fxCbteEncabezado.observaciones()
                                ' Each ...NO flag is True when the element was absent from the
                                ' reply. This lets callers tell a missing amount or date from a
                                ' real zero or default value.
                                fxCodigoAutorizacionNO = Not fxCbteEncabezado.codigoAutorizacionSpecified
                                fxCodigoTipoAutorizacionNO = Not fxCbteEncabezado.codigoTipoAutorizacionSpecified
                                fxCodigoTipoDocumentoNO = Not fxCbteEncabezado.codigoTipoDocumentoSpecified
                                fxFechaServicioHastaNO = Not fxCbteEncabezado.fechaServicioHastaSpecified
                                fxFechaEmisionNO = Not fxCbteEncabezado.fechaEmisionSpecified
                                fxFechaServicioDesdeNO = Not fxCbteEncabezado.fechaServicioDesdeSpecified
                                fxFechaServicioHastaNO = Not fxCbteEncabezado.fechaServicioHastaSpecified
                                fxFechaVencimientoPagoNO = Not fxCbteEncabezado.fechaVencimientoPagoSpecified
                                fxFechaVencimientoNO = Not fxCbteEncabezado.fechaVencimientoSpecified
                                fxImporteExentoNO = Not fxCbteEncabezado.importeExentoSpecified
                                fxImporteGravadoNO = Not fxCbteEncabezado.importeGravadoSpecified
                                fxImporteNoGravadoNO = Not fxCbteEncabezado.importeNoGravadoSpecified
                                fxImporteOtrosTributosNO = Not fxCbteEncabezado.importeOtrosTributosSpecified
                                fxNumeroDocumentoNO = Not fxCbteEncabezado.numeroDocumentoSpecified
                                Dim cti As FXTEST.ComprobanteAsociadoType
                                Dim UBlfxComprobanteAsociado As FXTEST.ComprobanteAsociadoType()
                                ' A missing list gives a count of 0 and the loop does not run.
                                If fxCbteEncabezado.arrayComprobantesAsociados Is Nothing Then
                                    fxComprobantesAsociadosItemCantidad = 0
                                Else
                                    fxComprobantesAsociadosItemCantidad = fxCbteEncabezado.arrayComprobantesAsociados.Length()
                                End If
                                jj = fxComprobantesAsociadosItemCantidad
                                ' With 0 entries, jj - 1 is -1, and ReDim gives an empty array
                                ' rather than raising an error.
                                ReDim UBlfxComprobanteAsociado(jj - 1)
                                ' In each pass, fxIndiceItem is set before that entry's fields, so
                                ' every assignment in the pass happens with the index already at
                                ' i. Keep that order.
                                For i = 0 To fxComprobantesAsociadosItemCantidad - 1
                                    ' With three associated vouchers the pass runs for i = 0, 1
                                    ' and 2, leaving fxIndiceItem at 2. With none, fxIndiceItem
                                    ' keeps the 0 set during the reset.
                                    cti = fxCbteEncabezado.arrayComprobantesAsociados(i)
                                    fxIndiceItem = i
                                    fxComprobanteAsosiadoCodigoTipoComprobante = cti.codigoTipoComprobante
                                    fxComprobanteAsosiadoNumeroComprobante = cti.numeroComprobante
                                    fxComprobanteAsosiadoNumeroPuntoVenta = cti.numeroPuntoVenta
                                Next
                                ' Both period texts are cleared first, so a reply without a period
                                ' does not leave text from an earlier call readable.
                                fxComprobanteAsociadoPeridoFechaDesde = ""
                                fxComprobanteAsociadoPeridoFechaHasta = ""
                                ' The period dates stay "" when the reply has no period; otherwise
                                ' they are stored as text from ToString().
                                If fxCbteEncabezado.periodoComprobantesAsociados Is Nothing Then
                                Else
                                    ' Only the period object is tested for Nothing; its two dates
                                    ' are then read from it without further checks.
                                    fxComprobanteAsociadoPeridoFechaDesde = fxCbteEncabezado.periodoComprobantesAsociados.fechaDesde.ToString()
                                    fxComprobanteAsociadoPeridoFechaHasta = fxCbteEncabezado.periodoComprobantesAsociados.fechaHasta.ToString()
                                End If
                                Dim cst As FXTEST.SubtotalIVAType
                                Dim fxlSubtotalIva As FXTEST.SubtotalIVAType()
                                ' Same rule as the associated list: a missing subtotal list counts
                                ' as 0 and its loop is skipped.
                                If fxCbteEncabezado.arraySubtotalesIVA Is Nothing Then
                                    fxSubTotalesItemCantidad = 0
                                Else
                                    fxSubTotalesItemCantidad = fxCbteEncabezado.arraySubtotalesIVA.Length()
                                End If
                                jj = fxSubTotalesItemCantidad
                                ReDim fxlSubtotalIva(jj - 1)
                                ' Same pattern as above: the index is set first, then the code and
                                ' amount of subtotal i.
                                For i = 0 To fxSubTotalesItemCantidad - 1
                                    ' With two IVA subtotals the pass runs for i = 0 and 1,
                                    ' copying each code and amount with fxIndiceItem already at
                                    ' that index.
                                    cst = fxCbteEncabezado.arraySubtotalesIVA(i)
                                    fxIndiceItem = i
                                    fxSubTotalesIvaCodigo = cst.codigo
                                    fxSubTotalesIvaImporte = cst.importe
                                Next


                                Dim cot As FXTEST.OtroTributoType
                                Dim lfxOtroTributo As FXTEST.OtroTributoType()
                                ' A missing list of other taxes counts as 0, exactly as for the
                                ' lists above.
                                If fxCbteEncabezado.arrayOtrosTributos Is Nothing Then
                                    fxOtrosTributosItemCantidad = 0
                                Else
                                    fxOtrosTributosItemCantidad = fxCbteEncabezado.arrayOtrosTributos.Length()
                                End If
                                jj = fxOtrosTributosItemCantidad
                                ReDim lfxOtroTributo(jj - 1)
                                ' The index is set first, then base, code, description and amount
                                ' of other tax i.
                                For i = 0 To fxOtrosTributosItemCantidad - 1
                                    cot = fxCbteEncabezado.arrayOtrosTributos(i)
                                    fxIndiceItem = i
                                    ' Base, code, description and amount are copied as returned,
                                    ' with no Specified checks.
                                    fxOtrosTributosBaseImponible = cot.baseImponible
                                    fxOtrosTributosCodigo = cot.codigo
                                    fxOtrosTributosDescripcion = cot.descripcion
                                    fxOtrosTributosImporte = cot.importe
                                Next

                                Dim cit As FXTEST.ItemType
                                ' A missing item list gives 0 items. In that case the item fields
                                ' keep their earlier values, since the loop body never runs.
                                If fxCbteEncabezado.arrayItems Is Nothing Then
                                    fxItemsItemCantidad = 0
                                Else
                                    fxItemsItemCantidad = fxCbteEncabezado.arrayItems.Length
                                End If
                                jj = fxItemsItemCantidad
                                ' Optional numeric item fields are set to 0 when absent, and the
                                ' matching ...NO flag is set to True. A caller seeing 0 must check
                                ' the flag to know whether 0 was sent.
                                For i = 0 To fxItemsItemCantidad - 1
                                    cit = fxCbteEncabezado.arrayItems(i)
                                    fxIndiceItem = i
                                    If cit.cantidadSpecified Then
                                        fxItemCantidad = cit.cantidad
                                    Else
                                        fxItemCantidad = 0
                                    End If
                                    ' Code, Mtx code and description are copied as returned, with
                                    ' no default substituted when they are absent.
                                    fxItemCodigo = cit.codigo
                                    fxItemCodigoMtx = cit.codigoMtx
                                    fxItemDescripcion = cit.descripcion
                                    If cit.importeBonificacionSpecified Then
                                        fxItemImporteBonificacion = cit.importeBonificacion
                                    Else
                                        fxItemImporteBonificacion = 0
                                    End If
                                    If cit.importeIVASpecified Then
                                        fxItemImporteIva = cit.importeIVA
                                    Else
                                        fxItemImporteIva = 0
                                    End If
                                    If cit.precioUnitarioSpecified Then
                                        fxItemPrecioUnitario = cit.precioUnitario
                                    Else
                                        fxItemPrecioUnitario = 0
                                    End If
                                    If cit.unidadesMtxSpecified Then
                                        fxItemUnidadesMtx = cit.unidadesMtx
                                    Else
                                        fxItemUnidadesMtx = 0
                                    End If
                                    ' importeItem, codigoCondicionIVA and codigoUnidadMedida are
                                    ' copied without a Specified check.
                                    fxItemImporteItem = cit.importeItem
                                    fxItemCodigoCondicionIva = cit.codigoCondicionIVA
                                    fxItemCodigoUnidadMedida = cit.codigoUnidadMedida
                                    ' For example, an item sent with cantidad 0 ends with
                                    ' fxItemCantidad 0 and fxItemCantidadNO False. An item sent
                                    ' without cantidad ends with 0 and True.
                                    fxItemCantidadNO = Not cit.cantidadSpecified
                                    fxItemImporteBonificacionNO = Not cit.importeBonificacionSpecified
                                    fxItemImporteIvaNO = Not cit.importeIVASpecified
                                    fxItemPrecioUnitarioNO = Not cit.precioUnitarioSpecified()
                                    fxItemUnidadesMtxNO = Not cit.unidadesMtxSpecified()
                                Next
                                ' QR generation comes after the header is copied so that
                                ' fxqrTipoCodigo and the authorization code are set for this
                                ' voucher. It is skipped when fxQrArchivo is empty.
                                If fxQrArchivo <> "" Then
                                    ' The QR call is not inside a Try. If it throws, the exception
                                    ' reaches the caller instead of a Boolean result, and the
                                    ' message step after this block does not run.
                                    f1qrGenerar(10)
                                End If

                                ' Set True again only after every section has been copied.
                                fxConsultarComprobante = True
                            End If
                        End If
                    End If
                    ' This runs after every call attempt, successful or not. So the text set by
                    ' the SOAP catch block or by "Sin respuesta" is replaced here with fxErrorMsg1,
                    ' and only iUltimoNumeroError keeps the specific cause. After any other
                    ' failure (516) the exception text stays.
                    If iUltimoNumeroError <> 516 Then strUltimoMensajeError = fxErrorMsg1
                Else
                    ' Reached when setting the auth fields failed; error 20 and its message are
                    ' already set.
                    fxConsultarComprobante = False
                End If
            Else
                ' No error number is set here, so iUltimoNumeroError stays at the 0 set during the
                ' reset.
                fxConsultarComprobante = False
                strUltimoMensajeError = "ticket invalido"
            End If
        Else
            ' Production follows the test branch step for step. The differences are the Url
            ' assignment, reading the associated voucher's CUIT, and the order of a few copies.
            If fxTicketValido Then
                ' Production builds its auth object from WSAFIPFEC.FXTEST.AuthRequestType, with
                ' the same three credential fields as in test mode.
                Dim xFAAuth As New WSAFIPFEC.FXTEST.AuthRequestType
                Try
                    xFAAuth.cuitRepresentada = cuit
                    xFAAuth.token = fxtoken
                    xFAAuth.sign = fxsign
                Catch exAuthData As System.Exception
                    iUltimoNumeroError = 20
                    strUltimoMensajeError = exAuthData.Message
                    fxConsultarComprobante = False
                End Try
                ' As in test mode, a throw while setting credentials has already cleared the
                ' return value, so no request is built.
                If fxConsultarComprobante Then
                    Dim fxCbteEncabezado As WSAFIPFEC.FXTEST.ComprobanteType = Nothing
                    Dim fxCbteConsulta As WSAFIPFEC.FXTEST.ConsultaComprobanteRequestType = New WSAFIPFEC.FXTEST.ConsultaComprobanteRequestType
                    Dim jj As Integer = 0
                    Dim UBObservacionesMsg As WSAFIPFEC.FXTEST.CodigoDescripcionType() = Nothing
                    Dim UBErroresMsg As WSAFIPFEC.FXTEST.CodigoDescripcionType() = Nothing
                    Dim UBEventosMsg As WSAFIPFEC.FXTEST.CodigoDescripcionType = Nothing
                    fxCbteConsulta.codigoTipoComprobante = iCbteTipo
                    fxCbteConsulta.numeroComprobante = iCbteNro
                    fxCbteConsulta.numeroPuntoVenta = iPtoVta
                    ' A new proxy object is created per call here too. Its Url is then overwritten
                    ' below.
                    Dim fxProvFX As New WSAFIPFEC.FXTEST.MTXCAService
                    If ProxyUserName = "" Then
                    Else
                        ' The proxy is applied only when ProxyUserName is non-empty, the same rule
                        ' as in test mode.
                        fxProvFX.Proxy = proxydatos()
                    End If
                    ' Only production sets Url, to fxDireccionServicioURL. The test branch leaves
                    ' Url as the FXTEST proxy constructor set it, so changing
                    ' fxDireccionServicioURL has no effect in test mode.
                    fxProvFX.Url = fxDireccionServicioURL
                    '-------------------------------------------------------------------------
                    If ArchivoXMLEnviado = "" Then
                    Else
                        Dim writerEnviado As System.IO.StreamWriter
                        Try
                            Dim serializerEnviado As New XmlSerializer(GetType(WSAFIPFEC.FXTEST.ConsultaComprobanteRequestType))
                            writerEnviado = New System.IO.StreamWriter(ArchivoXMLEnviado)
                            serializerEnviado.Serialize(writerEnviado, fxCbteConsulta)
                            writerEnviado.Close()
                        Catch exXMLenviado As System.Exception
                            ' A failed request dump is recorded only in strArchivoXMLError, and
                            ' the query still runs.
                            strArchivoXMLError = exXMLenviado.Message
                        End Try
                    End If
                    Try
                        ' Same call as in test mode, against the production service and the URL
                        ' set above.
                        fxCbteEncabezado = fxProvFX.consultarComprobante(xFAAuth, fxCbteConsulta, UBObservacionesMsg, UBErroresMsg, UBEventosMsg)
                    Catch ex As System.Web.Services.Protocols.SoapException
                        ' Same handling as test mode: one error entry carrying the fault message
                        ' with code 0, then cause 13.
                        fxConsultarComprobante = False
                        ifxErrorItemCantidad = 1
                        ReDim afxError(fxErrorItemCantidad - 1)
                        For i = 0 To fxErrorItemCantidad - 1
                            afxError(i).msg = ex.Message
                            afxError(i).code = 0
                        Next
                        strUltimoMensajeError = ex.Message & "." & ex.Code.ToString()
                        iUltimoNumeroError = 13
                        fxConsultarComprobante = False
                    Catch fexException As System.Exception
                        ' A non-SOAP failure keeps its exception text, because the message step at
                        ' the end skips cause 516.
                        strUltimoMensajeError = fexException.Message
                        iUltimoNumeroError = 516
                        fxConsultarComprobante = False
                    End Try
                    '-------------------------------------------------------------------------
                    If ArchivoXMLRecibido = "" Then
                    Else
                        Dim writerRecibido As System.IO.StreamWriter
                        Try
                            Dim serializerRecibido As New XmlSerializer(GetType(WSAFIPFEC.FXTEST.ComprobanteType))
                            ' Written even after a failed call, when fxCbteEncabezado is still
                            ' Nothing.
                            writerRecibido = New System.IO.StreamWriter(ArchivoXMLRecibido)
                            serializerRecibido.Serialize(writerRecibido, fxCbteEncabezado)
                            writerRecibido.Close()
                        Catch exXMLrecibido As System.Exception
                            strArchivoXMLError = exXMLrecibido.Message
                        End Try
                    End If
                    '-------------------------------------------------------------------------
                    indice = 0
                    IndiceItem = 0
                    ' A call that returned no voucher sets error 100, as in test mode.
                    If fxCbteEncabezado Is Nothing Then
                        fxConsultarComprobante = False
                        ' An earlier 13 or 516 is kept; only a call that threw nothing yet
                        ' returned no voucher gets 100.
                        If iUltimoNumeroError = 0 Then
                            iUltimoNumeroError = 100
                            strUltimoMensajeError = "Sin respuesta"
                        End If
                    Else
                        If fxCbteEncabezado Is Nothing Then
                            strfxRespuestaResultado = ""
                            fxConsultarComprobante = False
                        Else
                            If UBErroresMsg Is Nothing Then
                                ' If fxErrorItemCantidad reads 0, the empty array means the loop
                                ' never indexes the Nothing error list.
                                ifxErrorItemCantidad = 0
                                ReDim afxError(fxErrorItemCantidad - 1)
                                For i = 0 To fxErrorItemCantidad - 1
                                    afxError(i).code = UBErroresMsg(i).codigo
                                    afxError(i).msg = UBErroresMsg(i).descripcion
                                Next
                            Else
                                ' Returned service errors are stored but do not turn the result
                                ' False.
                                ifxErrorItemCantidad = UBErroresMsg.Length
                                ReDim afxError(fxErrorItemCantidad - 1)
                                For i = 0 To fxErrorItemCantidad - 1
                                    afxError(i).code = UBErroresMsg(i).codigo
                                    afxError(i).msg = UBErroresMsg(i).descripcion
                                Next
                            End If
                            If UBEventosMsg Is Nothing Then
                                ifxEventItemCantidad = 0
                                ReDim afxEvent(fxEventItemCantidad - 1)
                            Else
                                ' A present event gives exactly one entry at index 0.
                                ifxEventItemCantidad = 1
                                ReDim afxEvent(fxEventItemCantidad - 1)
                                For i = 0 To fxEventItemCantidad - 1
                                    afxEvent(i).code = UBEventosMsg.codigo
                                    afxEvent(i).msg = UBEventosMsg.descripcion
                                Next
                            End If
                            'procesar datos obtenidos del servicio
                            If fxCbteEncabezado Is Nothing Then
                                fxConsultarComprobante = False
                            Else
                                ' As in test mode, the code is kept as text here and raw in
                                ' lfxCodigoAutorizacion.
                                fxCodigoAutorizacion = fxCbteEncabezado.codigoAutorizacion.ToString()
                                fxCodigoConcepto = fxCbteEncabezado.codigoConcepto
                                fxCodigoMoneda = fxCbteEncabezado.codigoMoneda
                                fxCodigoTipoAutorizacion = fxCbteEncabezado.codigoTipoAutorizacion.ToString
                                ' Same CAE/CAEA split as in test mode: "E" goes to
                                ' lfxRespuestaCAE, anything else to aFxCAEAs(0).
                                If fxCodigoTipoAutorizacion = "E" Then
                                    ' Only this branch assigns lfxRespuestaCAE; a CAEA reply
                                    ' leaves it as it was.
                                    lfxRespuestaCAE = fxCbteEncabezado.codigoAutorizacion
                                    fxqrTipoCodigo = "E"
                                Else
                                    ' In production too, only the code text enters the CAEA slot;
                                    ' its dates stay at the placeholder.
                                    aFxCAEAs(0).strFxRespuestaCAEA = fxCbteEncabezado.codigoAutorizacion.ToString()
                                    fxqrTipoCodigo = "A"
                                End If

                                lfxCodigoAutorizacion = fxCbteEncabezado.codigoAutorizacion
                                ifxRespuestaCodigoTipoComprobante = fxCbteEncabezado.codigoTipoComprobante
                                ' Set to "0" on every successful reply in production as well.
                                lfxRespuestaCUIT = "0"
                                lfxRespuestaNumeroComprobante = fxCbteEncabezado.numeroComprobante
                                ifxRespuestaNumeroPuntoVenta = fxCbteEncabezado.numeroPuntoVenta
                                strfxRespuestaResultado = ""
                                fxCodigoTipoComprobante = fxCbteEncabezado.codigoTipoComprobante

                                fxCodigoTipoDocumento = fxCbteEncabezado.codigoTipoDocumento
                                fxCotizacionMoneda = fxCbteEncabezado.cotizacionMoneda
                                dfxFechaEmision = fxCbteEncabezado.fechaEmision()
                                dfxFechaServicioDesde = fxCbteEncabezado.fechaServicioDesde()
                                dfxFechaServicioHasta = fxCbteEncabezado.fechaServicioHasta()
                                dfxFechaVencimiento = fxCbteEncabezado.fechaVencimiento()
                                dfxFechaVencimientoPago = fxCbteEncabezado.fechaVencimientoPago()
                                fxImporteExento = fxCbteEncabezado.importeExento
                                fxImporteGravado = fxCbteEncabezado.importeGravado
                                fxImporteNoGravado = fxCbteEncabezado.importeNoGravado
                                fxImporteOtrosTributos = fxCbteEncabezado.importeOtrosTributos
                                fxImporteSubTotal = fxCbteEncabezado.importeSubtotal
                                fxImporteTotal = fxCbteEncabezado.importeTotal
                                fxNumeroComprobante = fxCbteEncabezado.numeroComprobante
                                fxNumeroDocumento = fxCbteEncabezado.numeroDocumento

                                fxCondicionIvaReceptor = fxCbteEncabezado.condicionIVAReceptor

                                ' Same three-state result as in test mode: "SI", "NO", or "" when
                                ' the element is absent.
                                If fxCbteEncabezado.cancelaEnMismaMonedaExtranjeraSpecified Then
                                    If fxCbteEncabezado.cancelaEnMismaMonedaExtranjera = WSAFIPFEC.FXTEST.SiNoSimpleType.S Then
                                        fxCanMisMonExt = "SI"
                                    Else
                                        fxCanMisMonExt = "NO"
                                    End If
                                Else
                                    fxCanMisMonExt = ""
                                End If

                                fxNumeroPuntoVenta = fxCbteEncabezado.numeroPuntoVenta()
                                fxObservaciones = fxCbteEncabezado.observaciones()
                                ' Each NO flag is the negation of the reply's Specified flag,
                                ' computed after the values have been copied.
                                fxCodigoAutorizacionNO = Not fxCbteEncabezado.codigoAutorizacionSpecified
                                fxCodigoTipoAutorizacionNO = Not fxCbteEncabezado.codigoTipoAutorizacionSpecified
                                fxCodigoTipoDocumentoNO = Not fxCbteEncabezado.codigoTipoDocumentoSpecified
                                fxFechaServicioHastaNO = Not fxCbteEncabezado.fechaServicioHastaSpecified
                                fxFechaEmisionNO = Not fxCbteEncabezado.fechaEmisionSpecified
                                fxFechaServicioDesdeNO = Not fxCbteEncabezado.fechaServicioDesdeSpecified
                                fxFechaServicioHastaNO = Not fxCbteEncabezado.fechaServicioHastaSpecified
                                fxFechaVencimientoPagoNO = Not fxCbteEncabezado.fechaVencimientoPagoSpecified
                                fxFechaVencimientoNO = Not fxCbteEncabezado.fechaVencimientoSpecified
                                fxImporteExentoNO = Not fxCbteEncabezado.importeExentoSpecified
                                fxImporteGravadoNO = Not fxCbteEncabezado.importeGravadoSpecified
                                fxImporteNoGravadoNO = Not fxCbteEncabezado.importeNoGravadoSpecified
                                fxImporteOtrosTributosNO = Not fxCbteEncabezado.importeOtrosTributosSpecified
                                fxNumeroDocumentoNO = Not fxCbteEncabezado.numeroDocumentoSpecified
                                Dim cti As WSAFIPFEC.FXTEST.ComprobanteAsociadoType
                                Dim UBlfxComprobanteAsociado As WSAFIPFEC.FXTEST.ComprobanteAsociadoType()
                                ' A missing associated list counts as 0 here as well.
                                If fxCbteEncabezado.arrayComprobantesAsociados Is Nothing Then
                                    fxComprobantesAsociadosItemCantidad = 0
                                Else
                                    fxComprobantesAsociadosItemCantidad = fxCbteEncabezado.arrayComprobantesAsociados.Length()
                                End If
                                jj = fxComprobantesAsociadosItemCantidad
                                ReDim UBlfxComprobanteAsociado(jj - 1)
                                For i = 0 To fxComprobantesAsociadosItemCantidad - 1
                                    cti = fxCbteEncabezado.arrayComprobantesAsociados(i)
                                    fxIndiceItem = i
                                    fxComprobanteAsosiadoCodigoTipoComprobante = cti.codigoTipoComprobante
                                    fxComprobanteAsosiadoNumeroComprobante = cti.numeroComprobante
                                    fxComprobanteAsosiadoNumeroPuntoVenta = cti.numeroPuntoVenta
                                    ' The associated voucher's CUIT is read only in production,
                                    ' and only when present. If it is absent,
                                    ' fxComprobanteAsosiadoCUIT is not assigned for that entry and
                                    ' keeps whatever value it already had.
                                    If cti.cuitSpecified Then
                                        fxComprobanteAsosiadoCUIT = cti.cuit
                                    End If
                                Next
                                ' Cleared before the optional fill, so an absent period leaves "".
                                fxComprobanteAsociadoPeridoFechaDesde = ""
                                fxComprobanteAsociadoPeridoFechaHasta = ""
                                If fxCbteEncabezado.periodoComprobantesAsociados Is Nothing Then
                                Else
                                    fxComprobanteAsociadoPeridoFechaDesde = fxCbteEncabezado.periodoComprobantesAsociados.fechaDesde.ToString()
                                    fxComprobanteAsociadoPeridoFechaHasta = fxCbteEncabezado.periodoComprobantesAsociados.fechaHasta.ToString()
                                End If
                                Dim cst As WSAFIPFEC.FXTEST.SubtotalIVAType
                                Dim fxlSubtotalIva As WSAFIPFEC.FXTEST.SubtotalIVAType()
                                ' Same Nothing-means-zero rule for the IVA subtotals.
                                If fxCbteEncabezado.arraySubtotalesIVA Is Nothing Then
                                    fxSubTotalesItemCantidad = 0
                                Else
                                    fxSubTotalesItemCantidad = fxCbteEncabezado.arraySubtotalesIVA.Length()
                                End If
                                jj = fxSubTotalesItemCantidad
                                ReDim fxlSubtotalIva(jj - 1)
                                For i = 0 To fxSubTotalesItemCantidad - 1
                                    cst = fxCbteEncabezado.arraySubtotalesIVA(i)
                                    fxIndiceItem = i
                                    fxSubTotalesIvaCodigo = cst.codigo
                                    fxSubTotalesIvaImporte = cst.importe
                                Next


                                Dim cot As WSAFIPFEC.FXTEST.OtroTributoType
                                Dim lfxOtroTributo As WSAFIPFEC.FXTEST.OtroTributoType()
                                ' Same rule for other taxes.
                                If fxCbteEncabezado.arrayOtrosTributos Is Nothing Then
                                    fxOtrosTributosItemCantidad = 0
                                Else
                                    fxOtrosTributosItemCantidad = fxCbteEncabezado.arrayOtrosTributos.Length()
                                End If
                                jj = fxOtrosTributosItemCantidad
                                ReDim lfxOtroTributo(jj - 1)
                                For i = 0 To fxOtrosTributosItemCantidad - 1
                                    cot = fxCbteEncabezado.arrayOtrosTributos(i)
                                    fxIndiceItem = i
                                    fxOtrosTributosBaseImponible = cot.baseImponible
                                    fxOtrosTributosCodigo = cot.codigo
                                    fxOtrosTributosDescripcion = cot.descripcion
                                    fxOtrosTributosImporte = cot.importe
                                Next

                                Dim cit As WSAFIPFEC.FXTEST.ItemType
                                ' Same rule for items. When the item list is missing, the item
                                ' loop does not run.
                                If fxCbteEncabezado.arrayItems Is Nothing Then
                                    fxItemsItemCantidad = 0
                                Else
                                    fxItemsItemCantidad = fxCbteEncabezado.arrayItems.Length
                                End If
                                jj = fxItemsItemCantidad
                                For i = 0 To fxItemsItemCantidad - 1
                                    cit = fxCbteEncabezado.arrayItems(i)
                                    cit = fxCbteEncabezado.arrayItems(i)
                                    ' The index is set before the item's fields, as in the other
                                    ' loops.
                                    fxIndiceItem = i
                                    ' As in test mode, an absent quantity becomes 0, with
                                    ' fxItemCantidadNO set to True further down.
                                    If cit.cantidadSpecified Then
                                        fxItemCantidad = cit.cantidad
                                    Else
                                        fxItemCantidad = 0
                                    End If
                                    fxItemCodigo = cit.codigo
                                    fxItemCodigoMtx = cit.codigoMtx
                                    fxItemDescripcion = cit.descripcion
                                    If cit.importeBonificacionSpecified Then
                                        fxItemImporteBonificacion = cit.importeBonificacion
                                    Else
                                        fxItemImporteBonificacion = 0
                                    End If
                                    If cit.importeIVASpecified Then
                                        fxItemImporteIva = cit.importeIVA
                                    Else
                                        fxItemImporteIva = 0
                                    End If
                                    If cit.precioUnitarioSpecified Then
                                        fxItemPrecioUnitario = cit.precioUnitario
                                    Else
                                        fxItemPrecioUnitario = 0
                                    End If
                                    If cit.unidadesMtxSpecified Then
                                        fxItemUnidadesMtx = cit.unidadesMtx
                                    Else
                                        fxItemUnidadesMtx = 0
                                    End If
                                    ' Copied without a Specified check, as in test mode.
                                    fxItemImporteItem = cit.importeItem
                                    fxItemCodigoCondicionIva = cit.codigoCondicionIVA
                                    fxItemCodigoUnidadMedida = cit.codigoUnidadMedida
                                    fxItemCantidadNO = Not cit.cantidadSpecified
                                    fxItemImporteBonificacionNO = Not cit.importeBonificacionSpecified
                                    fxItemImporteIvaNO = Not cit.importeIVASpecified
                                    fxItemPrecioUnitarioNO = Not cit.precioUnitarioSpecified()
                                    fxItemUnidadesMtxNO = Not cit.unidadesMtxSpecified()
                                Next
                                ' As in test mode, f1qrGenerar runs once, after all items.
                                If fxQrArchivo <> "" Then
                                    f1qrGenerar(10)
                                End If
                                ' Reached only once the header, lists and items are all copied.
                                fxConsultarComprobante = True
                            End If
                        End If
                    End If
                    ' Runs after every production call attempt too. Only cause 516 keeps its own
                    ' exception text.
                    If iUltimoNumeroError <> 516 Then strUltimoMensajeError = fxErrorMsg1
                Else
                    ' Reached when the credential assignments threw; cause 20 and its message are
                    ' already set.
                    fxConsultarComprobante = False
                End If
            Else
                ' No error number is set, so iUltimoNumeroError stays 0. Callers can tell this
                ' case apart only by the False result and the "ticket invalido" text.
                fxConsultarComprobante = False
                strUltimoMensajeError = "ticket invalido"
            End If
        End If
    End Function

#End Region


End Class
