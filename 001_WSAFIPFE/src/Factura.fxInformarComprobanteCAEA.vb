' Reports one voucher issued under a CAEA to the MTXCA SOAP service and copies the outcome into
' the Factura's shared fields. fxInformarComprobanteCAEA first clears the response fields and the
' single aFxCAEAs slot. The service is called only when the ticket is valid and the mode is Test,
' or Fiscal with a valid CAEA license. It builds a ComprobanteType from the instance's fx values,
' can write it to ArchivoXMLEnviado, calls informarComprobanteCAEA, and can write the reply to
' ArchivoXMLRecibido and three sibling files. The reply's code/description entries fill afxEvent,
' afxError and afxObervacion, and a returned response object fills the voucher fields and can
' trigger the QR file. The caller must set cuit, fxtoken, fxsign and every fx value read here
' before calling, including the per-entry values the loops read after moving fxIndiceItem.
Imports System.Xml
Imports System.IO
Imports System.Web.Services.Protocols

Partial Public Class Factura

#Region "Métodos"


#Region "CAEA"
    ''' <summary>
    ''' Returns True only when the guard passes, the credentials are assigned, the SOAP call returns
    ''' and it hands back a ComprobanteCAEAResponseType. Every other path returns False. A
    ''' credential error sets iUltimoNumeroError to 55, a SOAP fault to 13 and any other exception
    ''' to 13's sibling code 516, each with strUltimoMensajeError. A rejected ticket or license
    ''' skips the service entirely. Callers read the detailed outcome from instance fields, not from
    ''' the return value.
    ''' </summary>
    Public Function fxInformarComprobanteCAEA() As Boolean

        ' Starts True and is only ever lowered. After the credential block it also decides whether
        ' the SOAP block runs at all.
        Dim lretorno As Boolean = True
        ' Set to today's local date further down, not parsed from fxFechaEmision. It is sent as
        ' the service's date argument and echoed into both response date fields.
        Dim datFechaEmision As Date


        ' Rewound to 0 before the building loops, which move it to each entry index in turn. Code
        ' that reads it after a failed call sees the last index a loop reached.
        fxIndiceItem = 0
        ' Reused as the loop counter when copying events, errors and observations into the result
        ' arrays.
        Dim ifxErrorItem As Integer = 0
        ' Scratch size that is reassigned just before each ReDim it sizes. The value from the item
        ' count is overwritten before it is used.
        Dim LNGfxItem As Integer = 0


        ' Counts are zeroed so a call that fails early does not report entries left over from a
        ' previous call. On a SOAP fault, only the error count is raised again.
        ifxListaItemCantidad = 0
        ifxErrorItemCantidad = 0
        ifxEventItemCantidad = 0
        ifxObervacionItemCantidad = 0

        ' Response fields are cleared up front. Assigning Nothing to the Date fields gives Date's
        ' default value, so a failed call leaves no voucher data from an earlier success.
        lfxRespuestaCAE = 0
        ifxRespuestaNumeroPuntoVenta = 0
        lfxRespuestaNumeroComprobante = 0
        dfxRespuestaFechaEmision = Nothing
        ifxRespuestaCodigoTipoComprobante = 0
        dfxRespuestaFechaVencimientoCAE = Nothing
        ' Cleared on every call together with the QR code type, which is reset to "A" before any
        ' QR generation this call may trigger.
        strArchivoQRError = ""
        fxqrTipoCodigo = "A"

        ' Taken once here, so the date sent to the service and the two date fields filled on
        ' success always agree.
        datFechaEmision = Date.Today

        ' Exactly one CAEA slot exists after this call. A success only overwrites its
        ' strFxRespuestaCAEA.
        ifxCAEAItemCantidad = 1
        ReDim aFxCAEAs(0)
        aFxCAEAs(0).strFxRespuestaCAEA = ""
        aFxCAEAs(0).iFxRespuestaCAEAPeriodo = 0
        aFxCAEAs(0).iFxRespuestaCAEAOrden = 0
        ' The placeholder 20010101 is the same value this method treats as "no date" for the
        ' voucher's dates. Periodo, orden and these four dates are never filled from the reply
        ' here, so they stay at these placeholders.
        aFxCAEAs(0).dFxRespuestaCAEAFechaDesde = Date.ParseExact("20010101", "yyyyMMdd", Nothing)
        aFxCAEAs(0).dFxRespuestaCAEAFechaHasta = Date.ParseExact("20010101", "yyyyMMdd", Nothing)
        aFxCAEAs(0).dFxRespuestaCAEAFechaTopeInforme = Date.ParseExact("20010101", "yyyyMMdd", Nothing)
        aFxCAEAs(0).dFxRespuestaCAEAFechaProceso = Date.ParseExact("20010101", "yyyyMMdd", Nothing)

        ' VB's And does not short-circuit, so every operand is evaluated. Test mode needs only a
        ' valid ticket, and Fiscal mode also needs fxLicenciaValidaCAEA. Example: Fiscal with a
        ' valid ticket but an invalid license falls to the Else branch and gets the license
        ' message. Any other mode value is rejected the same way.
        If fxTicketValido And (Modo = modoFiscal.Test Or (Modo = modoFiscal.Fiscal And fxLicenciaValidaCAEA)) Then

            ' The two branches build the same request with the same FXTEST types. The Test branch
            ' leaves the proxy at its built-in Url, while the Fiscal branch points it at
            ' fxDireccionServicioURL and also decides condicionIVAReceptorSpecified.
            If Modo = modoFiscal.Test Then

                ' The credentials go with the call as its first argument. The service identifies
                ' the represented CUIT and checks the token/sign pair from the access ticket.
                Dim fxAuth As WSAFIPFEC.FXTEST.AuthRequestType = New WSAFIPFEC.FXTEST.AuthRequestType()


                ' A failure here only records error 55 and lowers lretorno. The If below then
                ' skips building and sending the voucher.
                Try
                    fxAuth.cuitRepresentada = cuit
                    fxAuth.token = fxtoken
                    fxAuth.sign = fxsign
                Catch ex As Exception
                    iUltimoNumeroError = 55
                    strUltimoMensajeError = ex.Message
                    lretorno = False
                End Try

                ' Everything from building the request to reading the reply sits in one Try. Any
                ' exception before the call therefore means nothing was sent.
                If lretorno Then

                    Try

                        'Instanciar el objeto del Web Service
                        Dim objFactura As New WSAFIPFEC.FXTEST.ComprobanteType
                        ' A new proxy per call, so Proxy, Timeout and Url settings never carry
                        ' over between invocations.
                        Dim proxy As New WSAFIPFEC.FXTEST.MTXCAService
                        'Asignar los datos
                        Dim actividad(0) As WSAFIPFEC.FXTEST.ActividadType
                        Dim fxcodigositem As WSAFIPFEC.FXTEST.CodigoDescripcionType = Nothing
                        Dim rtaComprobanteCAEA As WSAFIPFEC.FXTEST.ComprobanteCAEAResponseType = Nothing
                        Dim fxobservaciones() As WSAFIPFEC.FXTEST.CodigoDescripcionType = Nothing
                        Dim fxEvento() As WSAFIPFEC.FXTEST.CodigoDescripcionType = Nothing
                        Dim rtaResultado As WSAFIPFEC.FXTEST.ResultadoSimpleType

                        ' An empty ProxyUserName leaves the proxy's network settings untouched.
                        ' Only a non-empty one makes proxydatos() supply the proxy to use.
                        If ProxyUserName = "" Then
                        Else
                            proxy.Proxy = proxydatos()
                        End If

                        ' Overwritten by each event, error and observation sizing step below, so
                        ' this value is never used for a ReDim.
                        LNGfxItem = fxItemsItemCantidad

                        ' These one-element arrays are placeholders. Each is replaced below by
                        ' Nothing when its count is 0, or re-dimensioned to exactly that count.
                        Dim objArrayComprobanteAsociado(0) As WSAFIPFEC.FXTEST.ComprobanteAsociadoType
                        Dim objArraySubtotalesIVA(0) As WSAFIPFEC.FXTEST.SubtotalIVAType
                        Dim objArrayOtrosTributos(0) As WSAFIPFEC.FXTEST.OtroTributoType
                        Dim objArrayDatosAdicionales(0) As WSAFIPFEC.FXTEST.DatoAdicionalType
                        Dim objArrayItems(0) As WSAFIPFEC.FXTEST.ItemType


                        ' "20010101" is the sentinel for "no date": the matching flag is raised so
                        ' the element is left out of the request, yet the string still parses
                        ' without error further down. Example: fxFechaVencimiento = "20010101"
                        ' sets fxFechaVencimientoNO and makes fechaVencimientoSpecified False.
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

                        ' An authorization code of "0" counts as "not given" and turns
                        ' codigoAutorizacion off.
                        If fxCodigoAutorizacion = "0" Then
                            fxCodigoAutorizacionNO = True
                        End If

                        ' An empty authorization-type string turns codigoTipoAutorizacion off. The
                        ' type itself is still set to A below.
                        If fxCodigoTipoAutorizacion = "" Then
                            fxCodigoTipoAutorizacionNO = True
                        End If

                        ' These six checks only ever raise flags and never lower one, so a flag
                        ' already True stays True. The other flags (document type, issue date,
                        ' amounts, document number, generation date) are used exactly as the
                        ' caller left them. Under the XmlSerializer Specified convention, False
                        ' omits the element from the request.
                        objFactura.codigoAutorizacionSpecified = Not fxCodigoAutorizacionNO
                        objFactura.codigoTipoAutorizacionSpecified = Not fxCodigoTipoAutorizacionNO
                        objFactura.codigoTipoDocumentoSpecified = Not fxCodigoTipoDocumentoNO
                        objFactura.fechaServicioHastaSpecified = Not fxFechaServicioHastaNO
                        objFactura.fechaEmisionSpecified = Not fxFechaEmisionNO
                        objFactura.fechaServicioDesdeSpecified = Not fxFechaServicioDesdeNO
                        objFactura.fechaServicioHastaSpecified = Not fxFechaServicioHastaNO
                        objFactura.fechaVencimientoPagoSpecified = Not fxFechaVencimientoPagoNO
                        objFactura.fechaVencimientoSpecified = Not fxFechaVencimientoNO
                        objFactura.importeExentoSpecified = Not fxImporteExentoNO
                        objFactura.importeGravadoSpecified = Not fxImporteGravadoNO
                        objFactura.importeNoGravadoSpecified = Not fxImporteNoGravadoNO
                        objFactura.importeOtrosTributosSpecified = Not fxImporteOtrosTributosNO
                        objFactura.numeroDocumentoSpecified = Not fxNumeroDocumentoNO
                        objFactura.fechaHoraGenSpecified = Not fxfechaHoraGenNO

                        objFactura.codigoAutorizacion = fxCodigoAutorizacion
                        objFactura.codigoConcepto = fxCodigoConcepto
                        objFactura.codigoMoneda = fxCodigoMoneda


                        ' Only an upper-case "E" selects E. Any other value, including "e" or an
                        ' empty string, selects A.
                        If fxCodigoTipoAutorizacion = "E" Then
                            objFactura.codigoTipoAutorizacion = WSAFIPFEC.FXTEST.CodigoTipoAutorizacionSimpleType.E
                        Else
                            objFactura.codigoTipoAutorizacion = WSAFIPFEC.FXTEST.CodigoTipoAutorizacionSimpleType.A
                        End If

                        objFactura.codigoTipoComprobante = fxCodigoTipoComprobante
                        objFactura.codigoTipoDocumento = fxCodigoTipoDocumento
                        objFactura.cotizacionMoneda = fxCotizacionMoneda
                        ' A zero exchange rate is left out of the request rather than sent as 0.
                        If objFactura.cotizacionMoneda = 0 Then
                            objFactura.cotizacionMonedaSpecified = False
                        Else
                            objFactura.cotizacionMonedaSpecified = True
                        End If

                        ' Specified is set first and cleared only by the Else case. Matching is
                        ' case-insensitive: "Si", "SI" and "si" give S, "no" gives N, and anything
                        ' else, such as "", omits the element.
                        objFactura.cancelaEnMismaMonedaExtranjeraSpecified = True
                        Select Case fxCanMisMonExt.ToUpper
                            Case "si".ToUpper
                                objFactura.cancelaEnMismaMonedaExtranjera = WSAFIPFEC.FXTEST.SiNoSimpleType.S
                            Case "no".ToUpper
                                objFactura.cancelaEnMismaMonedaExtranjera = WSAFIPFEC.FXTEST.SiNoSimpleType.N
                            Case Else
                                objFactura.cancelaEnMismaMonedaExtranjeraSpecified = False
                        End Select

                        ' Each date is parsed with "yyyyMMdd" and the current culture, even when
                        ' its Specified flag is off. An empty or malformed string throws
                        ' FormatException, which ends in error 516 before anything is sent.
                        ' fxFechaHoraGen is parsed with the date-only format, so its time part is
                        ' always midnight.
                        objFactura.fechaEmision = Date.ParseExact(fxFechaEmision, "yyyyMMdd", Nothing)
                        objFactura.fechaServicioDesde = Date.ParseExact(fxFechaServicioDesde, "yyyyMMdd", Nothing)
                        objFactura.fechaServicioHasta = Date.ParseExact(fxFechaServicioHasta, "yyyyMMdd", Nothing)
                        objFactura.fechaVencimiento = Date.ParseExact(fxFechaVencimiento, "yyyyMMdd", Nothing)
                        objFactura.fechaVencimientoPago = Date.ParseExact(fxFechaVencimientoPago, "yyyyMMdd", Nothing)
                        objFactura.fechaHoraGen = Date.ParseExact(fxFechaHoraGen, "yyyyMMdd", Nothing)
                        ' The amounts are copied as given. No check here ties the subtotal or
                        ' total to the other amounts.
                        objFactura.importeExento = fxImporteExento
                        objFactura.importeGravado = fxImporteGravado
                        objFactura.importeNoGravado = fxImporteNoGravado
                        objFactura.importeOtrosTributos = fxImporteOtrosTributos
                        objFactura.importeSubtotal = fxImporteSubTotal
                        objFactura.importeTotal = fxImporteTotal
                        objFactura.numeroComprobante = fxNumeroComprobante
                        objFactura.numeroDocumento = fxNumeroDocumento
                        ' In this branch condicionIVAReceptorSpecified is not assigned, so it
                        ' keeps whatever the new ComprobanteType starts with.
                        objFactura.condicionIVAReceptor = fxCondicionIvaReceptor

                        objFactura.numeroPuntoVenta = fxNumeroPuntoVenta
                        objFactura.observaciones = Me.fxObservaciones

                        Dim largoComprobanteAsociado As Integer


                        ' A zero count sends no associated-voucher array at all. A count of n
                        ' yields n entries, with indices 0 to n-1.
                        If fxComprobantesAsociadosItemCantidad = 0 Then
                            objArrayComprobanteAsociado = Nothing
                        Else
                            largoComprobanteAsociado = fxComprobantesAsociadosItemCantidad
                            ReDim objArrayComprobanteAsociado(largoComprobanteAsociado - 1)

                            For i As Integer = 0 To fxComprobantesAsociadosItemCantidad - 1
                                Dim comprobanteAsociado As New WSAFIPFEC.FXTEST.ComprobanteAsociadoType()
                                ' fxIndiceItem is moved to i before the fxComprobanteAsosiado
                                ' values are read, so each entry takes what those members yield
                                ' for position i.
                                fxIndiceItem = i
                                comprobanteAsociado.codigoTipoComprobante = fxComprobanteAsosiadoCodigoTipoComprobante
                                comprobanteAsociado.numeroComprobante = fxComprobanteAsosiadoNumeroComprobante
                                comprobanteAsociado.numeroPuntoVenta = fxComprobanteAsosiadoNumeroPuntoVenta
                                comprobanteAsociado.cuit = fxComprobanteAsosiadoCUIT
                                ' A per-entry flag lets one associated voucher carry a CUIT while
                                ' another omits it.
                                comprobanteAsociado.cuitSpecified = Not fxComprobanteAsosiadoCUITNO
                                objArrayComprobanteAsociado(i) = comprobanteAsociado
                            Next

                        End If

                        objFactura.arrayComprobantesAsociados = objArrayComprobanteAsociado

                        ' The period object is created only when a start date is given; without
                        ' one, no period is sent.
                        If fxComprobanteAsociadoPeridoFechaDesde <> "" Then
                            objFactura.periodoComprobantesAsociados = New WSAFIPFEC.FXTEST.PeriodoComprobantesAsociadosType()
                            objFactura.periodoComprobantesAsociados.fechaDesde = Date.ParseExact(fxComprobanteAsociadoPeridoFechaDesde, "yyyyMMdd", Nothing)
                        End If

                        ' The end date is written into the object created above. With an empty
                        ' start date and a non-empty end date, periodoComprobantesAsociados is
                        ' Nothing, the assignment throws, and the call ends in error 516 without
                        ' sending.
                        If fxComprobanteAsociadoPeridoFechaHasta <> "" Then
                            objFactura.periodoComprobantesAsociados.fechaHasta = Date.ParseExact(fxComprobanteAsociadoPeridoFechaHasta, "yyyyMMdd", Nothing)
                        End If

                        Dim largoSubtotalesIVA As Integer


                        ' Same count-to-array rule as the associated vouchers. Each IVA subtotal
                        ' carries a code and an amount read after fxIndiceItem is set to the
                        ' entry's position.
                        If fxSubTotalesItemCantidad = 0 Then
                            objArraySubtotalesIVA = Nothing
                        Else
                            largoSubtotalesIVA = fxSubTotalesItemCantidad
                            ReDim objArraySubtotalesIVA(largoSubtotalesIVA - 1)

                            For i As Integer = 0 To fxSubTotalesItemCantidad - 1
                                Dim SubTotalesIVA As New WSAFIPFEC.FXTEST.SubtotalIVAType()
                                fxIndiceItem = i
                                SubTotalesIVA.codigo = fxSubTotalesIvaCodigo
                                SubTotalesIVA.importe = fxSubTotalesIvaImporte
                                objArraySubtotalesIVA(i) = SubTotalesIVA
                            Next

                        End If
                        objFactura.arraySubtotalesIVA = objArraySubtotalesIVA

                        Dim largoOtrosTributos As Integer


                        ' Each other-tax entry takes its taxable base, code, description and
                        ' amount from the position that fxIndiceItem selects.
                        If fxOtrosTributosItemCantidad = 0 Then
                            objArrayOtrosTributos = Nothing
                        Else
                            largoOtrosTributos = fxOtrosTributosItemCantidad
                            ReDim objArrayOtrosTributos(largoOtrosTributos - 1)

                            For i As Integer = 0 To fxOtrosTributosItemCantidad - 1
                                Dim OtrosTributos As New WSAFIPFEC.FXTEST.OtroTributoType()
                                fxIndiceItem = i
                                OtrosTributos.baseImponible = fxOtrosTributosBaseImponible
                                OtrosTributos.codigo = fxOtrosTributosCodigo
                                OtrosTributos.descripcion = fxOtrosTributosDescripcion
                                OtrosTributos.importe = fxOtrosTributosImporte
                                objArrayOtrosTributos(i) = OtrosTributos
                            Next
                        End If
                        objFactura.arrayOtrosTributos = objArrayOtrosTributos

                        Dim largoDatosAdicionales As Integer


                        ' Each additional-data entry copies the six c fields and t for the
                        ' position selected through fxIndiceItem.
                        If fxDatosAdicionalesItemCantidad = 0 Then
                            objArrayDatosAdicionales = Nothing
                        Else
                            largoDatosAdicionales = fxDatosAdicionalesItemCantidad
                            ReDim objArrayDatosAdicionales(largoDatosAdicionales - 1)

                            For i As Integer = 0 To fxDatosAdicionalesItemCantidad - 1
                                Dim DatosAdicionales As New WSAFIPFEC.FXTEST.DatoAdicionalType()
                                fxIndiceItem = i
                                DatosAdicionales.c1 = fxDatosAdicionalesC1
                                DatosAdicionales.c2 = fxDatosAdicionalesC2
                                DatosAdicionales.c3 = fxDatosAdicionalesC3
                                DatosAdicionales.c4 = fxDatosAdicionalesC4
                                DatosAdicionales.c5 = fxDatosAdicionalesC5
                                DatosAdicionales.c6 = fxDatosAdicionalesC6
                                DatosAdicionales.t = fxDatosAdicionalest1
                                objArrayDatosAdicionales(i) = DatosAdicionales
                            Next

                        End If
                        objFactura.arrayDatosAdicionales = objArrayDatosAdicionales

                        'solo PARA WSAFIP
                        Try

                            ' Activities use IndiceItem, not fxIndiceItem, to select each
                            ' F1DetalleActividadId. The empty Catch swallows any failure here. The
                            ' voucher is then sent with whatever arrayActividades held when the
                            ' exception occurred, Nothing if the assignment below was never
                            ' reached.
                            Dim largoActividades As Integer

                            If F1DetalleActividadItemCantidad = 0 Then
                                actividad = Nothing
                            Else
                                largoActividades = F1DetalleActividadItemCantidad
                                ReDim actividad(largoActividades - 1)

                                For i As Integer = 0 To F1DetalleActividadItemCantidad - 1
                                    Dim detalleActividad As New WSAFIPFEC.FXTEST.ActividadType()
                                    IndiceItem = i
                                    detalleActividad.codigo = F1DetalleActividadId
                                    actividad(i) = detalleActividad

                                Next
                            End If
                            ' A zero activity count sends Nothing, leaving the element out.
                            objFactura.arrayActividades = actividad


                        Catch ex As Exception

                        End Try

                        'fin solo para WSAFIP
                        'llena el array de items con los items existentes 
                        Dim largoItems As Integer


                        ' Example: with fxItemsItemCantidad = 2, objArrayItems is re-dimensioned
                        ' to indices 0 and 1. Each ItemType is filled after fxIndiceItem moves to
                        ' that index.
                        If fxItemsItemCantidad = 0 Then
                            objArrayItems = Nothing
                        Else
                            largoItems = fxItemsItemCantidad
                            ReDim objArrayItems(largoItems - 1)

                            For i As Integer = 0 To fxItemsItemCantidad - 1
                                Dim objItem As New WSAFIPFEC.FXTEST.ItemType()
                                fxIndiceItem = i
                                ' Each item decides separately which optional numeric fields
                                ' (quantity, discount, IVA, unit price, MTX units) are sent,
                                ' through the No flags read for its position.
                                objItem.cantidadSpecified = Not fxItemCantidadNO
                                objItem.importeBonificacionSpecified = Not fxItemImporteBonificacionNO
                                objItem.importeIVASpecified = Not fxItemImporteIvaNO
                                objItem.precioUnitarioSpecified = Not fxItemPrecioUnitarioNO
                                objItem.unidadesMtxSpecified = Not fxItemUnidadesMtxNO
                                objItem.cantidad = fxItemCantidad
                                objItem.codigo = fxItemCodigo
                                objItem.codigoCondicionIVA = fxItemCodigoCondicionIva
                                objItem.codigoMtx = fxItemCodigoMtx
                                objItem.codigoUnidadMedida = fxItemCodigoUnidadMedida
                                objItem.descripcion = fxItemDescripcion
                                objItem.importeBonificacion = fxItemImporteBonificacion
                                objItem.importeItem = fxItemImporteItem
                                objItem.importeIVA = fxItemImporteIva
                                objItem.precioUnitario = fxItemPrecioUnitario
                                objItem.unidadesMtx = fxItemUnidadesMtx
                                objArrayItems(i) = objItem
                            Next

                        End If
                        'carga el item/producto en la factura
                        objFactura.arrayItems = objArrayItems


                        ' The request is written exactly as it will be sent, before the call. A
                        ' write failure is only recorded in strArchivoXMLError and does not stop
                        ' the voucher from being sent.
                        If ArchivoXMLEnviado <> "" Then
                            Try

                                Dim fXMLser As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFEC.FXTEST.ComprobanteType))
                                Using fSWr2 As New StreamWriter(ArchivoXMLEnviado)
                                    fXMLser.Serialize(fSWr2, objFactura)
                                End Using

                            Catch ex As Exception
                                strArchivoXMLError = ex.Message
                            End Try

                        End If


                        ' A zero TimeOut keeps the proxy's own default timeout.
                        If TimeOut <> 0 Then
                            proxy.Timeout = TimeOut
                        End If

                        ' The response, observations, events and the remaining code/description
                        ' come back through the reference arguments; rtaResultado is the only return
                        ' value. All of them start as Nothing, and the checks below depend on
                        ' that.
                        rtaResultado = proxy.informarComprobanteCAEA(fxAuth, objFactura, datFechaEmision, rtaComprobanteCAEA, fxobservaciones, fxEvento, fxcodigositem)

                        ' ArchivoXMLRecibido receives rtaComprobanteCAEA, and three sibling files receive
                        ' the first fxEvento entry, the first observation and rtaResultado. If
                        ' one write fails, strArchivoXMLError is set and the remaining files are
                        ' skipped. The response is still processed either way.
                        If ArchivoXMLRecibido <> "" Then

                            Try
                                Dim fXMLser As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFEC.FXTEST.ComprobanteCAEAResponseType))
                                Using fSWr1 As New StreamWriter(ArchivoXMLRecibido)
                                    fXMLser.Serialize(fSWr1, rtaComprobanteCAEA)
                                End Using

                                ' Reused for each of the two CodigoDescripcionType snapshots
                                ' below. Only the first element of each reply array is written.
                                Dim fxcodigositemAConvertir As WSAFIPFEC.FXTEST.CodigoDescripcionType
                                Dim cArchivo As String
                                Dim posPunto As Integer

                                If fxEvento Is Nothing Then
                                    fxcodigositemAConvertir = Nothing
                                Else
                                    ' Only entry 0 is kept. If the reply held an empty but
                                    ' non-Nothing array, this index would throw and the file Try
                                    ' would record that in strArchivoXMLError.
                                    fxcodigositemAConvertir = fxEvento(0)
                                End If

                                ' The last dot anywhere in the path splits name from extension. A
                                ' path with no dot just gets the suffix appended.
                                posPunto = ArchivoXMLRecibido.LastIndexOf(".")

                                If posPunto < 0 Then
                                    cArchivo = ArchivoXMLRecibido & "Error"
                                Else
                                    ' Example: "resp.xml" becomes "respError.xml", and "resp" with
                                    ' no dot becomes "respError". A dot in a folder name would
                                    ' also be taken as the split point.
                                    cArchivo = ArchivoXMLRecibido.Substring(0, posPunto) + "Error." + ArchivoXMLRecibido.Substring(posPunto + 1, ArchivoXMLRecibido.Length - posPunto - 1)
                                End If


                                fXMLser = New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFEC.FXTEST.CodigoDescripcionType))
                                Using fSWr1 As New StreamWriter(cArchivo)
                                    fXMLser.Serialize(fSWr1, fxcodigositemAConvertir)
                                End Using


                                ' Same first-entry rule for the observations file, which gets the
                                ' "Obs" suffix by the same splitting.
                                If fxobservaciones Is Nothing Then
                                    fxcodigositemAConvertir = Nothing
                                Else
                                    fxcodigositemAConvertir = fxobservaciones(0)
                                End If

                                posPunto = ArchivoXMLRecibido.LastIndexOf(".")

                                If posPunto < 0 Then
                                    cArchivo = ArchivoXMLRecibido & "Obs"
                                Else
                                    cArchivo = ArchivoXMLRecibido.Substring(0, posPunto) + "Obs." + ArchivoXMLRecibido.Substring(posPunto + 1, ArchivoXMLRecibido.Length - posPunto - 1)
                                End If

                                fXMLser = New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFEC.FXTEST.CodigoDescripcionType))
                                Using fSWr1 As New StreamWriter(cArchivo)
                                    fXMLser.Serialize(fSWr1, fxcodigositemAConvertir)
                                End Using

                                ' The split is recomputed for each file name, so all three sibling
                                ' names derive from the original ArchivoXMLRecibido.
                                posPunto = ArchivoXMLRecibido.LastIndexOf(".")

                                If posPunto < 0 Then
                                    cArchivo = ArchivoXMLRecibido & "Respuesta"
                                Else
                                    cArchivo = ArchivoXMLRecibido.Substring(0, posPunto) + "Respuesta." + ArchivoXMLRecibido.Substring(posPunto + 1, ArchivoXMLRecibido.Length - posPunto - 1)
                                End If

                                ' The enum result is written on its own so the outcome is kept
                                ' even when the reply object itself is Nothing.
                                fXMLser = New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFEC.FXTEST.ResultadoSimpleType))
                                Using fSWr1 As New StreamWriter(cArchivo)
                                    fXMLser.Serialize(fSWr1, rtaResultado)
                                End Using

                            Catch ex As Exception
                                strArchivoXMLError = ex.Message
                            End Try

                        End If

                        'carga eventos
                        If fxcodigositem Is Nothing Then
                            ' With no single code/description returned, the event count is 0,
                            ' while afxEvent still keeps one empty slot.
                            ifxEventItemCantidad = 0
                            LNGfxItem = fxEventItemCantidad

                            ' One empty slot instead of an empty array, so readers indexing
                            ' position 0 do not fail. The count above tells them it holds nothing.
                            ReDim afxEvent(0)

                        Else
                            ' The count is fixed at 1, and afxEvent is sized from
                            ' fxEventItemCantidad read right after. The loop copies the same
                            ' fxcodigositem into every slot it covers.
                            ifxEventItemCantidad = 1
                            LNGfxItem = fxEventItemCantidad

                            ReDim afxEvent(LNGfxItem - 1)

                            For ifxErrorItem = 0 To fxEventItemCantidad - 1
                                afxEvent(ifxErrorItem).code = fxcodigositem.codigo
                                afxEvent(ifxErrorItem).msg = fxcodigositem.descripcion

                            Next
                        End If
                        'fin carga los eventos


                        'carga error
                        If fxEvento Is Nothing Then
                            ' afxError is filled from the fxEvento reply array, not from
                            ' fxcodigositem. With no entries, it keeps one empty slot and a count
                            ' of 0.
                            ifxErrorItemCantidad = 0
                            LNGfxItem = fxErrorItemCantidad

                            ReDim afxError(0)

                        Else

                            ' The count is fixed at 1, so at most the first fxEvento entry becomes
                            ' an error entry and any later entries are not copied.
                            ifxErrorItemCantidad = 1
                            LNGfxItem = fxErrorItemCantidad

                            ReDim afxError(LNGfxItem - 1)

                            For ifxErrorItem = 0 To fxErrorItemCantidad - 1
                                ' An empty but non-Nothing fxEvento would make this index throw,
                                ' ending in error 516 although the call itself completed.
                                afxError(ifxErrorItem).code = fxEvento(ifxErrorItem).codigo
                                afxError(ifxErrorItem).msg = fxEvento(ifxErrorItem).descripcion
                            Next

                        End If
                        'fin carga los errores

                        'carga observaciones
                        If fxobservaciones Is Nothing Then
                            ' With no observations, afxObervacion keeps one empty slot and a count
                            ' of 0, the same pattern as events and errors.
                            ifxObervacionItemCantidad = 0
                            LNGfxItem = fxObervacionItemCantidad

                            ReDim afxObervacion(0)

                        Else
                            ' As with errors, the count of 1 means only the first observation's
                            ' code and description are copied.
                            ifxObervacionItemCantidad = 1
                            LNGfxItem = fxObervacionItemCantidad

                            ReDim afxObervacion(LNGfxItem - 1)

                            For ifxErrorItem = 0 To fxObervacionItemCantidad - 1
                                afxObervacion(ifxErrorItem).codigo = fxobservaciones(ifxErrorItem).codigo
                                afxObervacion(ifxErrorItem).descripcion = fxobservaciones(ifxErrorItem).descripcion
                            Next

                        End If
                        'fin carga las observaciones


                        strfxRespuestaResultado = rtaResultado.ToString

                        ' rtaResultado is an enum, so strfxRespuestaResultado holds the member name. A
                        ' missing rtaComprobanteCAEA makes the method return False, but the events, errors
                        ' and observations loaded above stay readable.
                        If rtaComprobanteCAEA Is Nothing Then
                            ' The call completed but carries no voucher data. The response fields
                            ' keep the values cleared at the start.
                            lretorno = False
                        Else

                            ' Rewound to 0 so the CAEA lands in the single slot created at the
                            ' start. The building loops had left it at their last index.
                            fxIndiceItem = 0
                            ' Only the CAEA string comes from the reply. The slot's periodo, orden
                            ' and dates keep their placeholders.
                            aFxCAEAs(fxIndiceItem).strFxRespuestaCAEA = rtaComprobanteCAEA.CAEA
                            ifxRespuestaNumeroPuntoVenta = rtaComprobanteCAEA.numeroPuntoVenta
                            lfxRespuestaNumeroComprobante = rtaComprobanteCAEA.numeroComprobante
                            ' Both date fields receive the local date that was sent, not a date
                            ' returned by the service.
                            dfxRespuestaFechaEmision = datFechaEmision
                            ifxRespuestaCodigoTipoComprobante = rtaComprobanteCAEA.codigoTipoComprobante
                            dfxRespuestaFechaVencimientoCAE = datFechaEmision

                            ' carga el QR
                            If fxQrArchivo <> "" Then
                                ' QR generation runs only after a successful reply and only when a
                                ' QR output file is configured. The argument 11 is passed as it
                                ' stands.
                                f1qrGenerar(11)
                            End If


                        End If


                    Catch sEx As SoapException

                        ' A SOAP fault means no reply arrived: the result string is forced to "R",
                        ' and the fault's message and code go to the global error fields.
                        lretorno = False
                        strfxRespuestaResultado = "R"
                        gstrErrorMensaje = sEx.Message
                        gstrErrorCodigo = sEx.Code.ToString()

                        ' A single error entry carries the fault message with code 0. Events and
                        ' observations stay at the zero counts set at the start.
                        ifxErrorItemCantidad = 1
                        LNGfxItem = fxErrorItemCantidad

                        ReDim afxError(LNGfxItem - 1)

                        For ifxErrorItem = 0 To fxErrorItemCantidad - 1
                            afxError(ifxErrorItem).msg = sEx.Message
                            afxError(ifxErrorItem).code = 0
                        Next

                        ' Message and fault code are joined with a dot, e.g.
                        ' "text.soap:Client"-style.
                        strUltimoMensajeError = sEx.Message & "." & sEx.Code.ToString()
                        iUltimoNumeroError = 13

                    Catch ex As Exception
                        ' This also catches exceptions raised while building the request, such as
                        ' a date that does not parse. In that case nothing was sent and every
                        ' response field stays as reset.
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 516
                        lretorno = False
                    End Try

                End If

            Else

                ' The Fiscal branch repeats the Test branch step for step. The differences are the
                ' explicit service Url, the condicionIVAReceptorSpecified decision, and activities
                ' being built after items, which does not change the request.
                Dim fxAuth As WSAFIPFEC.FXTEST.AuthRequestType = New WSAFIPFEC.FXTEST.AuthRequestType()


                ' Same credential handling as the Test branch: an assignment failure sets 55 and
                ' skips the call.
                Try
                    fxAuth.cuitRepresentada = cuit
                    fxAuth.token = fxtoken
                    fxAuth.sign = fxsign
                Catch ex As Exception
                    iUltimoNumeroError = 55
                    strUltimoMensajeError = ex.Message
                    lretorno = False
                End Try

                If lretorno Then

                    Try

                        'Instanciar el objeto del Web Service
                        Dim objFactura As New WSAFIPFEC.FXTEST.ComprobanteType
                        ' The Fiscal path uses the same FXTEST proxy and types, with only the Url
                        ' below changing the endpoint.
                        Dim proxy As New WSAFIPFEC.FXTEST.MTXCAService
                        'Asignar los datos
                        Dim fxcodigositem As WSAFIPFEC.FXTEST.CodigoDescripcionType = Nothing
                        Dim rtaComprobanteCAEA As WSAFIPFEC.FXTEST.ComprobanteCAEAResponseType = Nothing
                        Dim rtaResultado As WSAFIPFEC.FXTEST.ResultadoSimpleType
                        Dim fxobservaciones As WSAFIPFEC.FXTEST.CodigoDescripcionType() = Nothing
                        Dim fxEvento As WSAFIPFEC.FXTEST.CodigoDescripcionType() = Nothing

                        If ProxyUserName = "" Then
                        Else
                            proxy.Proxy = proxydatos()
                        End If

                        ' The endpoint comes from fxDireccionServicioURL, which must be set before
                        ' calling. The Test branch relies on the proxy's built-in address instead.
                        proxy.Url = fxDireccionServicioURL

                        LNGfxItem = fxItemsItemCantidad

                        Dim objArrayComprobanteAsociado(0) As WSAFIPFEC.FXTEST.ComprobanteAsociadoType
                        Dim objArraySubtotalesIVA(0) As WSAFIPFEC.FXTEST.SubtotalIVAType
                        Dim objArrayOtrosTributos(0) As WSAFIPFEC.FXTEST.OtroTributoType
                        Dim objArrayDatosAdicionales(0) As WSAFIPFEC.FXTEST.DatoAdicionalType
                        Dim objArrayItems(0) As WSAFIPFEC.FXTEST.ItemType
                        Dim actividad(0) As WSAFIPFEC.FXTEST.ActividadType

                        ' Same "20010101" sentinel rule as in the Test branch. The flags are only
                        ' raised here, never cleared.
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

                        ' Same Specified mapping as the Test branch. A False flag keeps the
                        ' element out of the serialized request.
                        objFactura.codigoAutorizacionSpecified = Not fxCodigoAutorizacionNO
                        objFactura.codigoTipoAutorizacionSpecified = Not fxCodigoTipoAutorizacionNO
                        objFactura.codigoTipoDocumentoSpecified = Not fxCodigoTipoDocumentoNO
                        objFactura.fechaServicioHastaSpecified = Not fxFechaServicioHastaNO
                        objFactura.fechaEmisionSpecified = Not fxFechaEmisionNO
                        objFactura.fechaServicioDesdeSpecified = Not fxFechaServicioDesdeNO
                        objFactura.fechaServicioHastaSpecified = Not fxFechaServicioHastaNO
                        objFactura.fechaVencimientoPagoSpecified = Not fxFechaVencimientoPagoNO
                        objFactura.fechaVencimientoSpecified = Not fxFechaVencimientoNO
                        objFactura.importeExentoSpecified = Not fxImporteExentoNO
                        objFactura.importeGravadoSpecified = Not fxImporteGravadoNO
                        objFactura.importeNoGravadoSpecified = Not fxImporteNoGravadoNO
                        objFactura.importeOtrosTributosSpecified = Not fxImporteOtrosTributosNO
                        objFactura.numeroDocumentoSpecified = Not fxNumeroDocumentoNO
                        objFactura.fechaHoraGenSpecified = Not fxfechaHoraGenNO

                        objFactura.codigoAutorizacion = fxCodigoAutorizacion
                        objFactura.codigoConcepto = fxCodigoConcepto
                        objFactura.codigoMoneda = fxCodigoMoneda

                        ' Only an upper-case "E" selects E; every other value maps to A.
                        If fxCodigoTipoAutorizacion = "E" Then
                            objFactura.codigoTipoAutorizacion = WSAFIPFEC.FXTEST.CodigoTipoAutorizacionSimpleType.E
                        Else
                            objFactura.codigoTipoAutorizacion = WSAFIPFEC.FXTEST.CodigoTipoAutorizacionSimpleType.A
                        End If

                        objFactura.codigoTipoComprobante = fxCodigoTipoComprobante
                        objFactura.codigoTipoDocumento = fxCodigoTipoDocumento
                        objFactura.cotizacionMoneda = fxCotizacionMoneda
                        ' Tested on the source value rather than the copied property. A zero rate
                        ' is omitted as in the Test branch.
                        If fxCotizacionMoneda = 0 Then
                            objFactura.cotizacionMonedaSpecified = False
                        Else
                            objFactura.cotizacionMonedaSpecified = True
                        End If

                        ' Case-insensitive "si"/"no" mapping. Any other text omits the element.
                        objFactura.cancelaEnMismaMonedaExtranjeraSpecified = True
                        Select Case fxCanMisMonExt.ToUpper
                            Case "si".ToUpper
                                objFactura.cancelaEnMismaMonedaExtranjera = WSAFIPFEC.FXTEST.SiNoSimpleType.S
                            Case "no".ToUpper
                                objFactura.cancelaEnMismaMonedaExtranjera = WSAFIPFEC.FXTEST.SiNoSimpleType.N
                            Case Else
                                objFactura.cancelaEnMismaMonedaExtranjeraSpecified = False
                        End Select

                        ' Same parsing rule as the Test branch: an empty or badly formed date
                        ' aborts with error 516 before the call.
                        objFactura.fechaEmision = Date.ParseExact(fxFechaEmision, "yyyyMMdd", Nothing)
                        objFactura.fechaServicioDesde = Date.ParseExact(fxFechaServicioDesde, "yyyyMMdd", Nothing)
                        objFactura.fechaServicioHasta = Date.ParseExact(fxFechaServicioHasta, "yyyyMMdd", Nothing)
                        objFactura.fechaVencimiento = Date.ParseExact(fxFechaVencimiento, "yyyyMMdd", Nothing)
                        objFactura.fechaVencimientoPago = Date.ParseExact(fxFechaVencimientoPago, "yyyyMMdd", Nothing)
                        objFactura.fechaHoraGen = Date.ParseExact(fxFechaHoraGen, "yyyyMMdd", Nothing)
                        objFactura.importeExento = fxImporteExento
                        objFactura.importeGravado = fxImporteGravado
                        objFactura.importeNoGravado = fxImporteNoGravado
                        objFactura.importeOtrosTributos = fxImporteOtrosTributos
                        objFactura.importeSubtotal = fxImporteSubTotal
                        objFactura.importeTotal = fxImporteTotal
                        objFactura.numeroComprobante = fxNumeroComprobante
                        objFactura.numeroDocumento = fxNumeroDocumento
                        objFactura.numeroPuntoVenta = fxNumeroPuntoVenta
                        objFactura.condicionIVAReceptor = fxCondicionIvaReceptor

                        ' A zero receptor IVA condition is left out of the request. Any other
                        ' value is sent.
                        If fxCondicionIvaReceptor = 0 Then
                            objFactura.condicionIVAReceptorSpecified = False
                        Else
                            objFactura.condicionIVAReceptorSpecified = True
                        End If

                        objFactura.observaciones = Me.fxObservaciones


                        Dim largoComprobanteAsociado As Integer


                        ' Same count-to-array rule: 0 sends Nothing, n sends n entries read
                        ' position by position through fxIndiceItem.
                        If fxComprobantesAsociadosItemCantidad = 0 Then
                            objArrayComprobanteAsociado = Nothing
                        Else
                            largoComprobanteAsociado = fxComprobantesAsociadosItemCantidad
                            ReDim objArrayComprobanteAsociado(largoComprobanteAsociado - 1)

                            For i As Integer = 0 To fxComprobantesAsociadosItemCantidad - 1
                                Dim comprobanteAsociado As New WSAFIPFEC.FXTEST.ComprobanteAsociadoType()
                                fxIndiceItem = i
                                comprobanteAsociado.codigoTipoComprobante = fxComprobanteAsosiadoCodigoTipoComprobante
                                comprobanteAsociado.numeroComprobante = fxComprobanteAsosiadoNumeroComprobante
                                comprobanteAsociado.numeroPuntoVenta = fxComprobanteAsosiadoNumeroPuntoVenta
                                comprobanteAsociado.cuit = fxComprobanteAsosiadoCUIT
                                comprobanteAsociado.cuitSpecified = Not fxComprobanteAsosiadoCUITNO
                                objArrayComprobanteAsociado(i) = comprobanteAsociado
                            Next

                        End If

                        objFactura.arrayComprobantesAsociados = objArrayComprobanteAsociado

                        ' As in the Test branch, the period object exists only with a start date.
                        ' An end date without a start date throws and ends in error 516.
                        If fxComprobanteAsociadoPeridoFechaDesde <> "" Then
                            objFactura.periodoComprobantesAsociados = New WSAFIPFEC.FXTEST.PeriodoComprobantesAsociadosType()
                            objFactura.periodoComprobantesAsociados.fechaDesde = Date.ParseExact(fxComprobanteAsociadoPeridoFechaDesde, "yyyyMMdd", Nothing)
                        End If

                        If fxComprobanteAsociadoPeridoFechaHasta <> "" Then
                            objFactura.periodoComprobantesAsociados.fechaHasta = Date.ParseExact(fxComprobanteAsociadoPeridoFechaHasta, "yyyyMMdd", Nothing)
                        End If

                        Dim largoSubtotalesIVA As Integer


                        ' IVA subtotals follow the same rule: no entries means the element is
                        ' omitted.
                        If fxSubTotalesItemCantidad = 0 Then
                            objArraySubtotalesIVA = Nothing
                        Else
                            largoSubtotalesIVA = fxSubTotalesItemCantidad
                            ReDim objArraySubtotalesIVA(largoSubtotalesIVA - 1)

                            For i As Integer = 0 To fxSubTotalesItemCantidad - 1
                                Dim SubTotalesIVA As New WSAFIPFEC.FXTEST.SubtotalIVAType()
                                fxIndiceItem = i
                                SubTotalesIVA.codigo = fxSubTotalesIvaCodigo
                                SubTotalesIVA.importe = fxSubTotalesIvaImporte
                                objArraySubtotalesIVA(i) = SubTotalesIVA
                            Next

                        End If
                        objFactura.arraySubtotalesIVA = objArraySubtotalesIVA

                        Dim largoOtrosTributos As Integer


                        ' Other taxes follow the same count-to-array rule and per-position reads.
                        If fxOtrosTributosItemCantidad = 0 Then
                            objArrayOtrosTributos = Nothing
                        Else
                            largoOtrosTributos = fxOtrosTributosItemCantidad
                            ReDim objArrayOtrosTributos(largoOtrosTributos - 1)

                            For i As Integer = 0 To fxOtrosTributosItemCantidad - 1
                                Dim OtrosTributos As New WSAFIPFEC.FXTEST.OtroTributoType()
                                fxIndiceItem = i
                                OtrosTributos.baseImponible = fxOtrosTributosBaseImponible
                                OtrosTributos.codigo = fxOtrosTributosCodigo
                                OtrosTributos.descripcion = fxOtrosTributosDescripcion
                                OtrosTributos.importe = fxOtrosTributosImporte
                                objArrayOtrosTributos(i) = OtrosTributos
                            Next
                        End If
                        objFactura.arrayOtrosTributos = objArrayOtrosTributos

                        Dim largoDatosAdicionales As Integer


                        ' Additional data entries copy c1 to c6 and t per position.
                        If fxDatosAdicionalesItemCantidad = 0 Then
                            objArrayDatosAdicionales = Nothing
                        Else
                            largoDatosAdicionales = fxDatosAdicionalesItemCantidad
                            ReDim objArrayDatosAdicionales(largoDatosAdicionales - 1)

                            For i As Integer = 0 To fxDatosAdicionalesItemCantidad - 1
                                Dim DatosAdicionales As New WSAFIPFEC.FXTEST.DatoAdicionalType()
                                fxIndiceItem = i
                                DatosAdicionales.c1 = fxDatosAdicionalesC1
                                DatosAdicionales.c2 = fxDatosAdicionalesC2
                                DatosAdicionales.c3 = fxDatosAdicionalesC3
                                DatosAdicionales.c4 = fxDatosAdicionalesC4
                                DatosAdicionales.c5 = fxDatosAdicionalesC5
                                DatosAdicionales.c6 = fxDatosAdicionalesC6
                                DatosAdicionales.t = fxDatosAdicionalest1
                                objArrayDatosAdicionales(i) = DatosAdicionales
                            Next

                        End If
                        objFactura.arrayDatosAdicionales = objArrayDatosAdicionales

                        'llena el array de items con los items existentes 
                        Dim largoItems As Integer


                        ' Items are built before activities here. The two arrays are independent
                        ' properties, so the order does not change the request.
                        If fxItemsItemCantidad = 0 Then
                            objArrayItems = Nothing
                        Else
                            largoItems = fxItemsItemCantidad
                            ReDim objArrayItems(largoItems - 1)

                            For i As Integer = 0 To fxItemsItemCantidad - 1
                                Dim objItem As New WSAFIPFEC.FXTEST.ItemType()
                                fxIndiceItem = i
                                objItem.cantidadSpecified = Not fxItemCantidadNO
                                objItem.importeBonificacionSpecified = Not fxItemImporteBonificacionNO
                                objItem.importeIVASpecified = Not fxItemImporteIvaNO
                                objItem.precioUnitarioSpecified = Not fxItemPrecioUnitarioNO
                                objItem.unidadesMtxSpecified = Not fxItemUnidadesMtxNO
                                objItem.cantidad = fxItemCantidad
                                objItem.codigo = fxItemCodigo
                                objItem.codigoCondicionIVA = fxItemCodigoCondicionIva
                                objItem.codigoMtx = fxItemCodigoMtx
                                objItem.codigoUnidadMedida = fxItemCodigoUnidadMedida
                                objItem.descripcion = fxItemDescripcion
                                objItem.importeBonificacion = fxItemImporteBonificacion
                                objItem.importeItem = fxItemImporteItem
                                objItem.importeIVA = fxItemImporteIva
                                objItem.precioUnitario = fxItemPrecioUnitario
                                objItem.unidadesMtx = fxItemUnidadesMtx
                                objArrayItems(i) = objItem
                            Next

                        End If
                        'carga el item/producto en la factura
                        objFactura.arrayItems = objArrayItems

                        'solo PARA WSAFIP
                        Try

                            ' Activity failures are swallowed here too, and the voucher is still
                            ' sent.
                            Dim largoActividades As Integer

                            If F1DetalleActividadItemCantidad = 0 Then
                                actividad = Nothing
                            Else
                                largoActividades = F1DetalleActividadItemCantidad
                                ReDim actividad(largoActividades - 1)

                                For i As Integer = 0 To F1DetalleActividadItemCantidad - 1
                                    Dim detalleActividad As New WSAFIPFEC.FXTEST.ActividadType()
                                    IndiceItem = i
                                    detalleActividad.codigo = F1DetalleActividadId
                                    actividad(i) = detalleActividad

                                Next
                            End If
                            objFactura.arrayActividades = actividad


                        Catch ex As Exception

                        End Try

                        ' The request snapshot is written before sending. A write error is only
                        ' recorded and does not block the call.
                        If ArchivoXMLEnviado <> "" Then
                            Try

                                Dim fXMLser As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFEC.FXTEST.ComprobanteType))
                                Using fSWr2 As New StreamWriter(ArchivoXMLEnviado)
                                    fXMLser.Serialize(fSWr2, objFactura)
                                End Using

                            Catch ex As Exception
                                strArchivoXMLError = ex.Message
                            End Try

                        End If

                        ' A zero TimeOut keeps the proxy's own default.
                        If TimeOut <> 0 Then
                            proxy.Timeout = TimeOut
                        End If

                        ' The same reference-argument call as the Test branch, against the
                        ' endpoint set from fxDireccionServicioURL.
                        rtaResultado = proxy.informarComprobanteCAEA(fxAuth, objFactura, datFechaEmision, rtaComprobanteCAEA, fxobservaciones, fxEvento, fxcodigositem)

                        ' The response and its three sibling files are written as in the Test
                        ' branch. A failing write records strArchivoXMLError and skips the files
                        ' after it.
                        If ArchivoXMLRecibido <> "" Then

                            Try
                                Dim fXMLser As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFEC.FXTEST.ComprobanteCAEAResponseType))
                                Using fSWr1 As New StreamWriter(ArchivoXMLRecibido)
                                    fXMLser.Serialize(fSWr1, rtaComprobanteCAEA)
                                End Using

                                Dim fxcodigositemAConvertir As WSAFIPFEC.FXTEST.CodigoDescripcionType
                                Dim cArchivo As String
                                Dim posPunto As Integer


                                If fxEvento Is Nothing Then
                                    fxcodigositemAConvertir = Nothing
                                Else
                                    fxcodigositemAConvertir = fxEvento(0)
                                End If

                                ' Same name derivation: "resp.xml" gives "respError.xml",
                                ' "respObs.xml" and "respRespuesta.xml".
                                posPunto = ArchivoXMLRecibido.LastIndexOf(".")

                                If posPunto < 0 Then
                                    cArchivo = ArchivoXMLRecibido & "Error"
                                Else
                                    cArchivo = ArchivoXMLRecibido.Substring(0, posPunto) + "Error." + ArchivoXMLRecibido.Substring(posPunto + 1, ArchivoXMLRecibido.Length - posPunto - 1)
                                End If

                                fXMLser = New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFEC.FXTEST.CodigoDescripcionType))
                                Using fSWr1 As New StreamWriter(cArchivo)
                                    fXMLser.Serialize(fSWr1, fxcodigositemAConvertir)
                                End Using

                                If fxobservaciones Is Nothing Then
                                    fxcodigositemAConvertir = Nothing
                                Else
                                    fxcodigositemAConvertir = fxobservaciones(0)
                                End If

                                posPunto = ArchivoXMLRecibido.LastIndexOf(".")

                                If posPunto < 0 Then
                                    cArchivo = ArchivoXMLRecibido & "Obs"
                                Else
                                    cArchivo = ArchivoXMLRecibido.Substring(0, posPunto) + "Obs." + ArchivoXMLRecibido.Substring(posPunto + 1, ArchivoXMLRecibido.Length - posPunto - 1)
                                End If

                                fXMLser = New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFEC.FXTEST.CodigoDescripcionType))
                                Using fSWr1 As New StreamWriter(cArchivo)
                                    fXMLser.Serialize(fSWr1, fxcodigositemAConvertir)
                                End Using

                                posPunto = ArchivoXMLRecibido.LastIndexOf(".")

                                If posPunto < 0 Then
                                    cArchivo = ArchivoXMLRecibido & "Respuesta"
                                Else
                                    cArchivo = ArchivoXMLRecibido.Substring(0, posPunto) + "Respuesta." + ArchivoXMLRecibido.Substring(posPunto + 1, ArchivoXMLRecibido.Length - posPunto - 1)
                                End If

                                fXMLser = New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFEC.FXTEST.ResultadoSimpleType))
                                Using fSWr1 As New StreamWriter(cArchivo)
                                    fXMLser.Serialize(fSWr1, rtaResultado)
                                End Using

                            Catch ex As Exception
                                strArchivoXMLError = ex.Message
                            End Try

                        End If


                        'carga los eventos
                        If fxcodigositem Is Nothing Then
                            ' With no single code/description returned, the event count is 0 and
                            ' afxEvent keeps one empty slot.
                            ifxEventItemCantidad = 0
                            LNGfxItem = fxEventItemCantidad

                            ReDim afxEvent(0)

                        Else
                            ' The count is fixed at 1, and the same fxcodigositem fills each slot
                            ' the loop covers.
                            ifxEventItemCantidad = 1
                            LNGfxItem = fxEventItemCantidad

                            ReDim afxEvent(LNGfxItem - 1)

                            For ifxErrorItem = 0 To fxEventItemCantidad - 1
                                afxEvent(ifxErrorItem).code = fxcodigositem.codigo
                                afxEvent(ifxErrorItem).msg = fxcodigositem.descripcion

                            Next
                        End If
                        'fin carga los eventos


                        'carga error
                        If fxEvento Is Nothing Then
                            ' Errors come from fxEvento. With none, the count is 0 and one empty
                            ' slot remains.
                            ifxErrorItemCantidad = 0
                            LNGfxItem = fxErrorItemCantidad

                            ReDim afxError(0)

                        Else

                            ' Only the first fxEvento entry is copied, because the count is fixed
                            ' at 1.
                            ifxErrorItemCantidad = 1
                            LNGfxItem = fxErrorItemCantidad

                            ReDim afxError(LNGfxItem - 1)

                            For ifxErrorItem = 0 To fxErrorItemCantidad - 1
                                afxError(ifxErrorItem).code = fxEvento(ifxErrorItem).codigo
                                afxError(ifxErrorItem).msg = fxEvento(ifxErrorItem).descripcion
                            Next

                        End If
                        'fin carga los errores

                        'carga observaciones
                        If fxobservaciones Is Nothing Then
                            ' With no observations, the count is 0 and one empty slot remains.
                            ifxObervacionItemCantidad = 0
                            LNGfxItem = fxObervacionItemCantidad

                            ReDim afxObervacion(0)

                        Else
                            ' Only the first observation is copied.
                            ifxObervacionItemCantidad = 1
                            LNGfxItem = fxObervacionItemCantidad

                            ReDim afxObervacion(LNGfxItem - 1)

                            For ifxErrorItem = 0 To fxObervacionItemCantidad - 1
                                afxObervacion(ifxErrorItem).codigo = fxobservaciones(ifxErrorItem).codigo
                                afxObervacion(ifxErrorItem).descripcion = fxobservaciones(ifxErrorItem).descripcion
                            Next

                        End If
                        'fin carga las observaciones

                        strfxRespuestaResultado = rtaResultado.ToString

                        ' The method returns False when the reply carries no voucher, yet the
                        ' events, errors, observations and result string loaded above stay
                        ' available.
                        If rtaComprobanteCAEA Is Nothing Then
                            lretorno = False
                        Else

                            ' Rewound so the CAEA is stored in the only slot aFxCAEAs has.
                            fxIndiceItem = 0
                            aFxCAEAs(fxIndiceItem).strFxRespuestaCAEA = rtaComprobanteCAEA.CAEA
                            ifxRespuestaNumeroPuntoVenta = rtaComprobanteCAEA.numeroPuntoVenta
                            lfxRespuestaNumeroComprobante = rtaComprobanteCAEA.numeroComprobante
                            ' Both dates take the local date that was sent with the request.
                            dfxRespuestaFechaEmision = datFechaEmision
                            ifxRespuestaCodigoTipoComprobante = rtaComprobanteCAEA.codigoTipoComprobante
                            dfxRespuestaFechaVencimientoCAE = datFechaEmision

                            ' carga el QR
                            If fxQrArchivo <> "" Then
                                ' A QR file is produced only on success and only when fxQrArchivo
                                ' is set.
                                f1qrGenerar(11)
                            End If
                        End If

                    Catch sEx As SoapException

                        ' Same fault handling as the Test branch: result "R", global error fields
                        ' set, and one error entry with code 0.
                        lretorno = False
                        strfxRespuestaResultado = "R"
                        gstrErrorMensaje = sEx.Message
                        gstrErrorCodigo = sEx.Code.ToString()

                        ifxErrorItemCantidad = 1
                        LNGfxItem = fxErrorItemCantidad

                        ReDim afxError(LNGfxItem - 1)

                        For ifxErrorItem = 0 To fxErrorItemCantidad - 1
                            afxError(ifxErrorItem).msg = sEx.Message
                            afxError(ifxErrorItem).code = 0
                        Next

                        ' Error 13 marks a SOAP fault, and the message carries the fault code
                        ' after a dot.
                        strUltimoMensajeError = sEx.Message & "." & sEx.Code.ToString()
                        iUltimoNumeroError = 13


                    Catch ex As Exception
                        ' Error 516 covers every non-SOAP failure in building, sending or reading,
                        ' including date parsing and array indexing.
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 516
                        lretorno = False
                    End Try

                End If

            End If
        Else
            ' Reached when the ticket is invalid, the mode is neither Test nor Fiscal, or a Fiscal
            ' call lacks a valid CAEA license. No request is built or sent.
            lretorno = False
            ' A message is set only for the license case, and getLicenciaMal() replaces the fixed
            ' text written just before it. With an invalid ticket, strUltimoMensajeError keeps its
            ' previous value.
            If fxTicketValido And Modo = modoFiscal.Fiscal And Not fxLicenciaValidaCAEA Then
                strUltimoMensajeError = "Licencia no válida"
                lretorno = False
                strUltimoMensajeError = getLicenciaMal()
            End If

            ' Cleared together with the item index on the rejected path. The success and fault
            ' paths leave ccfxNoEspecificar untouched.
            ccfxNoEspecificar = Nothing
            fxIndiceItem = 0
        End If


        ' The caller should read strfxRespuestaResultado, afxError and the
        ' iUltimoNumeroError/strUltimoMensajeError pair for detail, since False covers every
        ' failure kind.
        Return lretorno
    End Function

#End Region

#End Region

End Class
