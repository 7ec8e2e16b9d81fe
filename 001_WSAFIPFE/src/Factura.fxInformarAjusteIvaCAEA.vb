Imports WSAFIPFEC
Imports System.Xml.Serialization
Imports WSAFIPFEC.FXTEST

Partial Public Class Factura

#Region " Factura Methods "

    ''' <summary>
    ''' Returns True only when the authentication fields convert, the request is built and sent
    ''' without an exception, and the reply carries a ComprobanteCAEAResponseType. Callers read the
    ''' outcome details from the class members this method fills, not from the return value.
    ''' </summary>
    Public Function fxInformarAjusteIvaCAEA() As Boolean
        Dim result As Boolean = True
        ' fxIndiceItem is the shared row cursor that the request loops move below; it is reset
        ' here so a row position left by an earlier call does not leak into this one.
        fxIndiceItem = 0

        ' intFor drives the loops that build the request and intffor drives the loops that copy
        ' the reply, so the two never interfere.
        Dim intFor As Integer = 0
        Dim intCantidadItems As Integer = 0

        Dim dtProcesada As Date

        Dim intffor As Integer = 0

        Dim intCantidadEventos As Integer
        Dim intCantidadErrores As Integer

        ' The three counters are zeroed before anything else, so a call that fails early reports
        ' no list, error or event entries left over from a previous call.
        ifxListaItemCantidad = 0
        ifxErrorItemCantidad = 0
        ifxEventItemCantidad = 0

        ' Response fields are cleared up front; on every path that does not reach the success
        ' assignments they stay at zero or Nothing, which tells a caller that no voucher
        ' identifiers came back.
        lfxRespuestaCAE = 0
        ifxRespuestaNumeroPuntoVenta = 0
        lfxRespuestaNumeroComprobante = 0
        dfxRespuestaFechaEmision = Nothing
        ifxRespuestaCodigoTipoComprobante = 0
        dfxRespuestaFechaVencimientoCAE = Nothing

        ' dtProcesada is captured once, so the processing date sent to the service and the dates
        ' copied into the response fields afterwards are the same day even if the call runs past
        ' midnight.
        dtProcesada = Date.Today
        ' aFxCAEAs is rebuilt as a one-element array with an empty code and 20010101 dates;
        ' ParseExact on these literals cannot fail. Only index 0 is ever written on success, and
        ' 20010101 is the same value used below to mean a date was not supplied.
        ifxCAEAItemCantidad = 1
        ReDim aFxCAEAs(0)
        aFxCAEAs(0).strFxRespuestaCAEA = ""
        aFxCAEAs(0).iFxRespuestaCAEAPeriodo = 0
        aFxCAEAs(0).iFxRespuestaCAEAOrden = 0
        aFxCAEAs(0).dFxRespuestaCAEAFechaDesde = Date.ParseExact("20010101", "yyyyMMdd", Nothing)
        aFxCAEAs(0).dFxRespuestaCAEAFechaHasta = Date.ParseExact("20010101", "yyyyMMdd", Nothing)
        aFxCAEAs(0).dFxRespuestaCAEAFechaTopeInforme = Date.ParseExact("20010101", "yyyyMMdd", Nothing)
        aFxCAEAs(0).dFxRespuestaCAEAFechaProceso = Date.ParseExact("20010101", "yyyyMMdd", Nothing)


        ' A valid ticket is always required; Test mode needs nothing more, while Fiscal mode also
        ' needs fxLicenciaValidaCAEA. Any other combination, including a mode that is neither Test
        ' nor Fiscal, falls through to the Else at the end.
        If fxTicketValido And ((Modo = modoFiscal.Test) Or ((Modo = modoFiscal.Fiscal) And (fxLicenciaValidaCAEA))) Then
            If Modo = modoFiscal.Test Then
                ' The header is filled in its own Try because CLng(cuit) throws for non-numeric or
                ' overflowing text. That failure is recorded as error 55, and result False then
                ' skips the whole service step.
                Dim iniAuth As New WSAFIPFEC.FXTEST.AuthRequestType
                Try
                    iniAuth.cuitRepresentada = CLng(cuit)
                    iniAuth.token = fxtoken
                    iniAuth.sign = fxsign
                Catch ex As Exception
                    iUltimoNumeroError = 55
                    strUltimoMensajeError = ex.Message
                    result = False
                End Try
                If result Then

                    Dim FXTestComprobante As FXTEST.ComprobanteType
                    Dim FXTestResultadoAjusteIVACAEAResponse As FXTEST.ComprobanteCAEAResponseType
                    Dim FXTestResultadoObservacionType() As FXTEST.CodigoDescripcionType
                    Dim FXTestCAEARespuesta As FXTEST.CodigoDescripcionType
                    Dim FXTestResultadoEventosType() As FXTEST.CodigoDescripcionType
                    Dim FXTestResultado As FXTEST.ResultadoSimpleType
                    ' Everything from building the request to reading the reply runs in this one
                    ' Try. A failed conversion of any fx* field, a failed service call or a bad
                    ' reply ends the method with result False; SOAP faults and other exceptions
                    ' are recorded differently in the two handlers below.
                    Try
                        FXTestComprobante = New FXTEST.ComprobanteType
                        Dim wsafipfeTest As FXTEST.MTXCAService = New FXTEST.MTXCAService()

                        Dim FXTestComprobanteAsociado As FXTEST.ComprobanteAsociadoType
                        Dim FXTestDatoAdicional As FXTEST.DatoAdicionalType
                        Dim FXTestItem As FXTEST.ItemType
                        Dim FXTestSubtotalIVA As FXTEST.SubtotalIVAType
                        Dim FXTestOtroTributo As FXTEST.OtroTributoType

                        Dim FXTestComprobantesAsociados() As FXTEST.ComprobanteAsociadoType
                        Dim FXTestSubtotalesIVA() As FXTEST.SubtotalIVAType
                        Dim FXTestOtrosTributos() As FXTEST.OtroTributoType
                        Dim FXTestDatosAdicionales() As FXTEST.DatoAdicionalType
                        Dim FXTestItems() As FXTEST.ItemType

                        ' The reply holders start as Nothing; after the call, each Nothing check
                        ' below treats that value as nothing returned for that part of the reply.
                        FXTestCAEARespuesta = Nothing
                        FXTestResultadoAjusteIVACAEAResponse = Nothing
                        FXTestResultadoObservacionType = Nothing
                        FXTestResultadoEventosType = Nothing

                        ' An empty ProxyUserName means no proxy is assigned and the service object
                        ' keeps the connection settings it has after construction; otherwise
                        ' proxydatos supplies the proxy.
                        If ProxyUserName = "" Then
                        Else
                            wsafipfeTest.Proxy = proxydatos()
                        End If

                        ' This value is replaced before any list is sized, but the CInt conversion
                        ' still runs, so a value CInt cannot convert ends up in the general
                        ' exception handler.
                        intCantidadItems = CInt(fxItemCantidad)

                        ' These one-element arrays are placeholders: each list is either replaced
                        ' by an array of exactly its count or set to Nothing before it is attached
                        ' to the voucher.
                        ReDim FXTestComprobantesAsociados(0)
                        ReDim FXTestSubtotalesIVA(0)
                        ReDim FXTestOtrosTributos(0)
                        ReDim FXTestDatosAdicionales(0)
                        ReDim FXTestItems(0)

                        ' 20010101 acts as the no-value marker for the optional dates, and "0" or
                        ' an empty string does the same for the authorization fields; a match
                        ' turns the matching NO flag on. This method only ever sets these flags to
                        ' True, so a flag turned on here stays on for later calls on the same
                        ' instance unless other code clears it.
                        If fxFechaServicioDesde = "20010101" Then fxFechaServicioDesdeNO = True
                        If fxFechaServicioHasta = "20010101" Then fxFechaServicioHastaNO = True
                        If fxFechaVencimiento = "20010101" Then fxFechaVencimientoNO = True
                        If fxFechaVencimientoPago = "20010101" Then fxFechaVencimientoPagoNO = True
                        If fxCodigoAutorizacion = "0" Then fxCodigoAutorizacionNO = True
                        If fxCodigoTipoAutorizacion = "" Then fxCodigoTipoAutorizacionNO = True

                        ' Each xxxSpecified property tells XmlSerializer whether to emit the
                        ' matching optional element. A NO flag of True therefore keeps that
                        ' element out of both the SOAP request and the saved request file, even
                        ' though its value is still assigned below. Example: fxFechaVencimiento =
                        ' "20010101" sets fxFechaVencimientoNO, so fechaVencimientoSpecified
                        ' becomes False and no fechaVencimiento element is sent.
                        FXTestComprobante.codigoAutorizacionSpecified = Not fxCodigoAutorizacionNO
                        FXTestComprobante.codigoTipoAutorizacionSpecified = Not fxCodigoTipoAutorizacionNO
                        FXTestComprobante.codigoTipoDocumentoSpecified = Not fxCodigoTipoDocumentoNO
                        FXTestComprobante.fechaServicioHastaSpecified = Not fxFechaServicioHastaNO
                        FXTestComprobante.fechaEmisionSpecified = Not fxFechaEmisionNO
                        FXTestComprobante.fechaServicioDesdeSpecified = Not fxFechaServicioDesdeNO
                        FXTestComprobante.fechaServicioHastaSpecified = Not fxFechaServicioHastaNO
                        FXTestComprobante.fechaVencimientoPagoSpecified = Not fxFechaVencimientoPagoNO
                        FXTestComprobante.fechaVencimientoSpecified = Not fxFechaVencimientoNO
                        FXTestComprobante.importeExentoSpecified = Not fxImporteExentoNO
                        FXTestComprobante.importeGravadoSpecified = Not fxImporteGravadoNO
                        FXTestComprobante.importeNoGravadoSpecified = Not fxImporteNoGravadoNO
                        FXTestComprobante.importeOtrosTributosSpecified = Not fxImporteOtrosTributosNO
                        FXTestComprobante.numeroDocumentoSpecified = Not fxNumeroDocumentoNO
                        FXTestComprobante.fechaHoraGenSpecified = Not fxfechaHoraGenNO
                        ' Values are converted even when their Specified flag is False, so an
                        ' omitted field must still hold convertible text. For example, CLng on an
                        ' empty authorization code throws and sends the call to the general
                        ' handler as error 516.
                        FXTestComprobante.codigoAutorizacion = CLng(fxCodigoAutorizacion)
                        FXTestComprobante.codigoConcepto = CShort(fxCodigoConcepto)
                        FXTestComprobante.codigoMoneda = fxCodigoMoneda

                        ' Only the string "E" selects type E; every other value maps to A,
                        ' including an empty one whose element has already been switched off
                        ' above.
                        If fxCodigoTipoAutorizacion = "E" Then
                            FXTestComprobante.codigoTipoAutorizacion = FXTEST.CodigoTipoAutorizacionSimpleType.E
                        Else
                            FXTestComprobante.codigoTipoAutorizacion = FXTEST.CodigoTipoAutorizacionSimpleType.A
                        End If


                        FXTestComprobante.codigoTipoComprobante = CShort(fxCodigoTipoComprobante)
                        FXTestComprobante.codigoTipoDocumento = CShort(fxCodigoTipoDocumento)
                        FXTestComprobante.cotizacionMoneda = CDec(fxCotizacionMoneda)
                        ' ParseExact with a Nothing provider uses the current culture and requires
                        ' the exact yyyyMMdd layout, so an empty or differently formatted date
                        ' throws FormatException and is recorded as error 516. fechaHoraGen is
                        ' parsed with the same date-only pattern, so its time part is always
                        ' midnight.
                        FXTestComprobante.fechaEmision = Date.ParseExact(fxFechaEmision, "yyyyMMdd", Nothing)
                        FXTestComprobante.fechaServicioDesde = Date.ParseExact(fxFechaServicioDesde, "yyyyMMdd", Nothing)
                        FXTestComprobante.fechaServicioHasta = Date.ParseExact(fxFechaServicioHasta, "yyyyMMdd", Nothing)
                        FXTestComprobante.fechaVencimiento = Date.ParseExact(fxFechaVencimiento, "yyyyMMdd", Nothing)
                        FXTestComprobante.fechaVencimientoPago = Date.ParseExact(fxFechaVencimientoPago, "yyyyMMdd", Nothing)
                        FXTestComprobante.fechaHoraGen = Date.ParseExact(fxFechaHoraGen, "yyyyMMdd", Nothing)
                        ' CDec converts text using the current culture's decimal separator, so the
                        ' amount text must match the regional settings of the machine running this
                        ' code.
                        FXTestComprobante.importeExento = CDec(fxImporteExento)
                        FXTestComprobante.importeGravado = CDec(fxImporteGravado)
                        FXTestComprobante.importeNoGravado = CDec(fxImporteNoGravado)
                        FXTestComprobante.importeOtrosTributos = CDec(fxImporteOtrosTributos)
                        FXTestComprobante.importeSubtotal = CDec(fxImporteSubTotal)
                        FXTestComprobante.importeTotal = CDec(fxImporteTotal)
                        FXTestComprobante.numeroComprobante = fxNumeroComprobante
                        FXTestComprobante.numeroDocumento = CLng(fxNumeroDocumento)
                        FXTestComprobante.numeroPuntoVenta = fxNumeroPuntoVenta
                        FXTestComprobante.observaciones = fxObservaciones

                        ' Each optional list follows the same pattern: a count of zero attaches
                        ' Nothing so no array is sent, and any other count builds an array with
                        ' one entry per row.
                        If fxComprobantesAsociadosItemCantidad = 0 Then

                            FXTestComprobantesAsociados = Nothing
                        Else
                            intCantidadItems = fxComprobantesAsociadosItemCantidad
                            ReDim FXTestComprobantesAsociados(intCantidadItems - 1)
                            ' Inside each of these loops only fxIndiceItem changes between
                            ' iterations, so row values can differ only through members that
                            ' consult that index. With fxComprobantesAsociadosItemCantidad = 3,
                            ' the index takes the values 0, 1 and 2, and
                            ' FXTestComprobantesAsociados(0) through (2) are filled.
                            For intFor = 0 To fxComprobantesAsociadosItemCantidad - 1
                                ' A new object is created for every row, so no two array elements
                                ' share a reference even when their values are equal.
                                FXTestComprobanteAsociado = New FXTEST.ComprobanteAsociadoType
                                fxIndiceItem = intFor
                                FXTestComprobanteAsociado.codigoTipoComprobante = CShort(fxComprobanteAsosiadoCodigoTipoComprobante)
                                FXTestComprobanteAsociado.numeroComprobante = CLng(fxComprobanteAsosiadoNumeroComprobante)
                                FXTestComprobanteAsociado.numeroPuntoVenta = fxComprobanteAsosiadoNumeroPuntoVenta
                                FXTestComprobanteAsociado.cuit = CLng(fxComprobanteAsosiadoCUIT)
                                ' The CUIT goes through CLng even when cuitSpecified ends up
                                ' False, so an omitted CUIT still needs numeric text.
                                FXTestComprobanteAsociado.cuitSpecified = Not fxComprobanteAsosiadoCUITNO
                                FXTestComprobantesAsociados(intFor) = FXTestComprobanteAsociado
                            Next intFor
                        End If
                        FXTestComprobante.arrayComprobantesAsociados = FXTestComprobantesAsociados

                        ' IVA subtotals: codigo is narrowed with CShort, which throws for values
                        ' outside -32768 to 32767, and importe is converted with CDec.
                        If fxSubTotalesItemCantidad = 0 Then

                            FXTestSubtotalesIVA = Nothing
                        Else
                            intCantidadItems = fxSubTotalesItemCantidad
                            ReDim FXTestSubtotalesIVA(intCantidadItems - 1)
                            For intFor = 0 To fxSubTotalesItemCantidad - 1
                                FXTestSubtotalIVA = New FXTEST.SubtotalIVAType
                                fxIndiceItem = intFor
                                FXTestSubtotalIVA.codigo = CShort(fxSubTotalesIvaCodigo)
                                FXTestSubtotalIVA.importe = CDec(fxSubTotalesIvaImporte)
                                FXTestSubtotalesIVA(intFor) = FXTestSubtotalIVA
                            Next intFor
                        End If
                        FXTestComprobante.arraySubtotalesIVA = FXTestSubtotalesIVA

                        ' Other taxes: base, code and amount are converted per row, while
                        ' descripcion is passed through unchanged.
                        If fxOtrosTributosItemCantidad = 0 Then

                            FXTestOtrosTributos = Nothing
                        Else
                            intCantidadItems = fxOtrosTributosItemCantidad
                            ReDim FXTestOtrosTributos(intCantidadItems - 1)
                            For intFor = 0 To fxOtrosTributosItemCantidad - 1
                                FXTestOtroTributo = New FXTEST.OtroTributoType
                                fxIndiceItem = intFor
                                FXTestOtroTributo.baseImponible = CDec(fxOtrosTributosBaseImponible)
                                FXTestOtroTributo.codigo = CShort(fxOtrosTributosCodigo)
                                FXTestOtroTributo.descripcion = fxOtrosTributosDescripcion
                                FXTestOtroTributo.importe = CDec(fxOtrosTributosImporte)
                                FXTestOtrosTributos(intFor) = FXTestOtroTributo
                            Next intFor
                        End If
                        FXTestComprobante.arrayOtrosTributos = FXTestOtrosTributos

                        ' Additional data rows copy c1 to c6 unchanged and narrow only the t field
                        ' with CShort.
                        If fxDatosAdicionalesItemCantidad = 0 Then

                            FXTestDatosAdicionales = Nothing
                        Else
                            intCantidadItems = fxDatosAdicionalesItemCantidad
                            ReDim FXTestDatosAdicionales(intCantidadItems - 1)
                            For intFor = 0 To fxDatosAdicionalesItemCantidad - 1
                                FXTestDatoAdicional = New FXTEST.DatoAdicionalType
                                fxIndiceItem = intFor
                                FXTestDatoAdicional.c1 = fxDatosAdicionalesC1
                                FXTestDatoAdicional.c2 = fxDatosAdicionalesC2
                                FXTestDatoAdicional.c3 = fxDatosAdicionalesC3
                                FXTestDatoAdicional.c4 = fxDatosAdicionalesC4
                                FXTestDatoAdicional.c5 = fxDatosAdicionalesC5
                                FXTestDatoAdicional.c6 = fxDatosAdicionalesC6
                                FXTestDatoAdicional.t = CShort(fxDatosAdicionalest1)
                                FXTestDatosAdicionales(intFor) = FXTestDatoAdicional
                            Next intFor
                        End If
                        FXTestComprobante.arrayDatosAdicionales = FXTestDatosAdicionales
                        ' The item count comes from fxItemsItemCantidad, while fxItemCantidad, the
                        ' member converted with CInt near the top of this block, is read per row
                        ' as the item quantity.
                        If fxItemsItemCantidad = 0 Then

                            FXTestItems = Nothing
                        Else
                            intCantidadItems = fxItemsItemCantidad
                            ReDim FXTestItems(intCantidadItems - 1)
                            For intFor = 0 To fxItemsItemCantidad - 1
                                ' The five item Specified flags are read after fxIndiceItem is
                                ' set, like the row values. This method sets no switch for codigo,
                                ' descripcion or importeItem.
                                FXTestItem = New FXTEST.ItemType
                                fxIndiceItem = intFor
                                FXTestItem.cantidadSpecified = Not fxItemCantidadNO
                                FXTestItem.importeBonificacionSpecified = Not fxItemImporteBonificacionNO
                                FXTestItem.importeIVASpecified = Not fxItemImporteIvaNO
                                FXTestItem.precioUnitarioSpecified = Not fxItemPrecioUnitarioNO
                                FXTestItem.unidadesMtxSpecified = Not fxItemUnidadesMtxNO
                                FXTestItem.cantidad = CDec(fxItemCantidad)
                                FXTestItem.codigo = fxItemCodigo
                                FXTestItem.codigoCondicionIVA = CShort(fxItemCodigoCondicionIva)
                                FXTestItem.codigoMtx = fxItemCodigoMtx
                                FXTestItem.codigoUnidadMedida = CShort(fxItemCodigoUnidadMedida)
                                FXTestItem.descripcion = fxItemDescripcion
                                FXTestItem.importeBonificacion = CDec(fxItemImporteBonificacion)
                                FXTestItem.importeItem = CDec(fxItemImporteItem)
                                FXTestItem.importeIVA = CDec(fxItemImporteIva)
                                FXTestItem.precioUnitario = CDec(fxItemPrecioUnitario)
                                FXTestItem.unidadesMtx = fxItemUnidadesMtx
                                FXTestItems(intFor) = FXTestItem
                            Next intFor
                        End If
                        FXTestComprobante.arrayItems = FXTestItems

                        ''''''   ENVIAR
                        If ArchivoXMLEnviado <> "" Then
                            ' When ArchivoXMLEnviado names a file, the voucher is serialized there
                            ' before the call, so the request body can be inspected; StreamWriter
                            ' creates or overwrites the file. A failure here only stores its
                            ' message in strArchivoXMLError, and the service call still goes
                            ' ahead.
                            Try
                                Dim serializerModel As New XmlSerializer(GetType(FXTEST.ComprobanteType))
                                Dim strWriterModel As New System.IO.StreamWriter(ArchivoXMLEnviado)
                                serializerModel.Serialize(strWriterModel, FXTestComprobante)
                                strWriterModel.Close()
                            Catch Excepcion As Exception
                                strArchivoXMLError = Excepcion.Message
                            End Try
                        End If

                        ' The single service call: authentication, voucher and processing date go
                        ' in, and the reply holders passed after them are read below for the
                        ' adjusted voucher data, observations, events and a single CAEA response
                        ' item. The return value is kept as the overall result.
                        FXTestResultado = wsafipfeTest.informarAjusteIVACAEA(iniAuth, FXTestComprobante, dtProcesada, FXTestResultadoAjusteIVACAEAResponse, FXTestResultadoObservacionType, FXTestResultadoEventosType, FXTestCAEARespuesta)

                        ''''' RECIBIDO
                        If ArchivoXMLRecibido <> "" Then
                            ' When ArchivoXMLRecibido is set, four files are written: the reply
                            ' voucher under the given name, plus three side files whose names
                            ' insert Error, Obs or Respuesta before the extension.
                            Try
                                Dim serializerModel As New XmlSerializer(GetType(FXTEST.ComprobanteCAEAResponseType))
                                Dim strWriterModel As New System.IO.StreamWriter(ArchivoXMLRecibido)
                                serializerModel.Serialize(strWriterModel, FXTestResultadoAjusteIVACAEAResponse)
                                strWriterModel.Close()

                                ' Only the first event, at index 0, goes into the Error file. When
                                ' no events came back, Nothing is serialized, which XmlSerializer
                                ' writes as a nil root element.
                                Dim CodigoDescripcionTypeModel As FXTEST.CodigoDescripcionType
                                If FXTestResultadoEventosType Is Nothing Then
                                    CodigoDescripcionTypeModel = Nothing
                                Else
                                    CodigoDescripcionTypeModel = FXTestResultadoEventosType(0)
                                End If
                                ' Side-file naming: for "respuesta.xml" the last dot is at index
                                ' 9, which gives "respuesta" & "Error." & "xml" =
                                ' "respuestaError.xml"; a name with no dot, such as "respuesta",
                                ' becomes "respuestaError".
                                Dim intModeloLugarPunto As Integer = ArchivoXMLRecibido.LastIndexOf(".")
                                Dim ArchivoXMLRecibidoModelo As String
                                If intModeloLugarPunto < 0 Then
                                    ArchivoXMLRecibidoModelo = (ArchivoXMLRecibido & "Error")
                                Else
                                    ArchivoXMLRecibidoModelo = (ArchivoXMLRecibido.Substring(0, intModeloLugarPunto) & "Error." & ArchivoXMLRecibido.Substring(intModeloLugarPunto + 1, ArchivoXMLRecibido.Length - intModeloLugarPunto - 1))
                                End If
                                ' The serializer and writer variables are reused for each side
                                ' file, and each writer is closed before the next one is opened on
                                ' a different path.
                                serializerModel = New XmlSerializer(GetType(FXTEST.CodigoDescripcionType))
                                strWriterModel = New System.IO.StreamWriter(ArchivoXMLRecibidoModelo)
                                serializerModel.Serialize(strWriterModel, CodigoDescripcionTypeModel)
                                strWriterModel.Close()


                                ' The Obs file applies the same rule to the first observation, so
                                ' any further observations appear only in afxObervacion, not on
                                ' disk.
                                If FXTestResultadoObservacionType Is Nothing Then
                                    CodigoDescripcionTypeModel = Nothing
                                Else
                                    CodigoDescripcionTypeModel = FXTestResultadoObservacionType(0)
                                End If


                                intModeloLugarPunto = ArchivoXMLRecibido.LastIndexOf(".")
                                If intModeloLugarPunto < 0 Then
                                    ArchivoXMLRecibidoModelo = (ArchivoXMLRecibido & "Obs")
                                Else
                                    ArchivoXMLRecibidoModelo = ArchivoXMLRecibido.Substring(0, intModeloLugarPunto) & "Obs." & ArchivoXMLRecibido.Substring(intModeloLugarPunto + 1, ArchivoXMLRecibido.Length - intModeloLugarPunto - 1)
                                End If
                                serializerModel = New XmlSerializer(GetType(FXTEST.CodigoDescripcionType))
                                strWriterModel = New System.IO.StreamWriter(ArchivoXMLRecibidoModelo)
                                serializerModel.Serialize(strWriterModel, CodigoDescripcionTypeModel)
                                strWriterModel.Close()

                                ' The Respuesta file holds the call's return value rather than a
                                ' reply object, so it gets its own serializer type.
                                intModeloLugarPunto = ArchivoXMLRecibido.LastIndexOf(".")
                                If intModeloLugarPunto < 0 Then
                                    ArchivoXMLRecibidoModelo = (ArchivoXMLRecibido & "Respuesta")
                                Else
                                    ArchivoXMLRecibidoModelo = ArchivoXMLRecibido.Substring(0, intModeloLugarPunto) & "Respuesta." & ArchivoXMLRecibido.Substring(intModeloLugarPunto + 1, ArchivoXMLRecibido.Length - intModeloLugarPunto - 1)
                                End If
                                serializerModel = New XmlSerializer(GetType(FXTEST.ResultadoSimpleType))
                                strWriterModel = New System.IO.StreamWriter(ArchivoXMLRecibidoModelo)
                                serializerModel.Serialize(strWriterModel, FXTestResultado)
                                strWriterModel.Close()

                            Catch Excepcion As Exception
                                ' A failure while writing the reply files only sets
                                ' strArchivoXMLError; the reply is still copied into the fields
                                ' below and result is unaffected.
                                strArchivoXMLError = Excepcion.Message
                            End Try
                        End If
                        ' The CAEA response item is a single object, so when present it is copied
                        ' into every slot of afxEvent. ifxEventItemCantidad is set to 1 before
                        ' fxEventItemCantidad is read to size the array. With no item, afxEvent is
                        ' reset to one empty entry and the count stays 0.
                        If FXTestCAEARespuesta Is Nothing Then
                            ifxEventItemCantidad = 0
                            intCantidadEventos = fxEventItemCantidad
                            ReDim afxEvent(0)
                        Else
                            ifxEventItemCantidad = 1
                            intCantidadEventos = fxEventItemCantidad
                            ReDim afxEvent(intCantidadEventos - 1)
                            For intffor = 0 To fxEventItemCantidad - 1
                                afxEvent(intffor).code = FXTestCAEARespuesta.codigo
                                afxEvent(intffor).msg = FXTestCAEARespuesta.descripcion
                            Next intffor
                        End If
                        ' Errors come from the events array: when it is present,
                        ' ifxErrorItemCantidad becomes 1, and fxErrorItemCantidad then decides how
                        ' many entries are copied, index for index, from
                        ' FXTestResultadoEventosType.
                        If FXTestResultadoEventosType Is Nothing Then
                            ifxErrorItemCantidad = 0
                            intCantidadErrores = fxErrorItemCantidad
                            ReDim afxError(0)
                        Else
                            ifxErrorItemCantidad = 1
                            intCantidadErrores = fxErrorItemCantidad
                            ReDim afxError(intCantidadErrores - 1)
                            For intffor = 0 To fxErrorItemCantidad - 1
                                afxError(intffor).code = FXTestResultadoEventosType(intffor).codigo
                                afxError(intffor).msg = FXTestResultadoEventosType(intffor).descripcion
                            Next intffor
                        End If
                        ' Observations use the same scheme for afxObervacion and reuse
                        ' intCantidadErrores for their count.
                        If FXTestResultadoObservacionType Is Nothing Then
                            ifxObervacionItemCantidad = 0
                            intCantidadErrores = fxObervacionItemCantidad
                            ReDim afxObervacion(0)
                        Else
                            ifxObervacionItemCantidad = 1
                            intCantidadErrores = fxObervacionItemCantidad
                            ReDim afxObervacion(intCantidadErrores - 1)
                            For intffor = 0 To fxObervacionItemCantidad - 1
                                afxObervacion(intffor).codigo = FXTestResultadoObservacionType(intffor).codigo
                                afxObervacion(intffor).descripcion = FXTestResultadoObservacionType(intffor).descripcion
                            Next intffor
                        End If

                        ' strfxRespuestaResultado receives the text form of the returned result;
                        ' the SOAP fault handler sets "R" instead.
                        strfxRespuestaResultado = FXTestResultado.ToString

                        ' A missing reply voucher makes the method return False even though the
                        ' call completed. Exit Try leaves the block with the event, error and
                        ' observation arrays already filled, so the caller can still read the
                        ' reasons.
                        If FXTestResultadoAjusteIVACAEAResponse Is Nothing Then
                            result = False
                            Exit Try
                        Else
                            ' On success only index 0 of aFxCAEAs is written. Both the emission
                            ' date and the CAE expiry field receive dtProcesada, the date of the
                            ' call, rather than a date from the reply.
                            fxIndiceItem = 0
                            aFxCAEAs(fxIndiceItem).strFxRespuestaCAEA = CStr(FXTestResultadoAjusteIVACAEAResponse.CAEA)
                            ifxRespuestaNumeroPuntoVenta = FXTestResultadoAjusteIVACAEAResponse.numeroPuntoVenta
                            lfxRespuestaNumeroComprobante = FXTestResultadoAjusteIVACAEAResponse.numeroComprobante
                            dfxRespuestaFechaEmision = dtProcesada
                            ifxRespuestaCodigoTipoComprobante = FXTestResultadoAjusteIVACAEAResponse.codigoTipoComprobante
                            dfxRespuestaFechaVencimientoCAE = dtProcesada
                        End If

                    Catch SoapEx As System.Web.Services.Protocols.SoapException
                        ' A SOAP fault is reported as result "R", stored in gstrErrorMensaje and
                        ' gstrErrorCodigo, and copied into afxError with code 0. The message
                        ' joined with the fault code goes to strUltimoMensajeError, with error
                        ' number 13.
                        result = False
                        strfxRespuestaResultado = "R"
                        gstrErrorMensaje = SoapEx.Message
                        gstrErrorCodigo = SoapEx.Code.ToString
                        ifxErrorItemCantidad = 1
                        intCantidadErrores = fxErrorItemCantidad
                        ReDim afxError(intCantidadErrores - 1)
                        For intffor = 0 To fxErrorItemCantidad - 1
                            afxError(intffor).msg = SoapEx.Message
                            afxError(intffor).code = 0
                        Next intffor
                        strUltimoMensajeError = SoapEx.Message & "." & SoapEx.Code.ToString
                        iUltimoNumeroError = 13
                    Catch ex As Exception
                        ' Any other exception is recorded as error 516 with its message, including
                        ' the CLng, CShort, CDec and ParseExact conversions above and transport
                        ' errors that are not SOAP faults.
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 516
                        result = False
                    End Try
                End If
            Else
                ' cuit, fxtoken and fxsign are read as they stand at call time, since nothing in
                ' this method refreshes them; a bad cuit again yields error 55.
                Dim iniAuth As New WSAFIPFEC.FXTEST.AuthRequestType
                Try
                    iniAuth.cuitRepresentada = CLng(cuit)
                    iniAuth.token = fxtoken
                    iniAuth.sign = fxsign
                Catch ex As Exception
                    iUltimoNumeroError = 55
                    strUltimoMensajeError = ex.Message
                    result = False
                End Try
                If result Then

                    Dim FXTestComprobante As WSAFIPFEC.FXTEST.ComprobanteType
                    Dim FXTestResultadoAjusteIVACAEAResponse As WSAFIPFEC.FXTEST.ComprobanteCAEAResponseType
                    Dim FXTestResultadoObservacionType() As WSAFIPFEC.FXTEST.CodigoDescripcionType
                    Dim FXTestCAEARespuesta As WSAFIPFEC.FXTEST.CodigoDescripcionType
                    Dim FXTestResultadoEventosType() As WSAFIPFEC.FXTEST.CodigoDescripcionType
                    Dim FXTestResultado As WSAFIPFEC.FXTEST.ResultadoSimpleType
                    Try
                        FXTestComprobante = New WSAFIPFEC.FXTEST.ComprobanteType
                        Dim wsafipfeTest As WSAFIPFEC.FXTEST.MTXCAService = New WSAFIPFEC.FXTEST.MTXCAService()

                        Dim FXTestComprobanteAsociado As WSAFIPFEC.FXTEST.ComprobanteAsociadoType
                        Dim FXTestDatoAdicional As WSAFIPFEC.FXTEST.DatoAdicionalType
                        Dim FXTestItem As WSAFIPFEC.FXTEST.ItemType
                        Dim FXTestSubtotalIVA As WSAFIPFEC.FXTEST.SubtotalIVAType
                        Dim FXTestOtroTributo As WSAFIPFEC.FXTEST.OtroTributoType

                        Dim FXTestComprobantesAsociados() As WSAFIPFEC.FXTEST.ComprobanteAsociadoType
                        Dim FXTestSubtotalesIVA() As WSAFIPFEC.FXTEST.SubtotalIVAType
                        Dim FXTestOtrosTributos() As WSAFIPFEC.FXTEST.OtroTributoType
                        Dim FXTestDatosAdicionales() As WSAFIPFEC.FXTEST.DatoAdicionalType
                        Dim FXTestItems() As WSAFIPFEC.FXTEST.ItemType

                        FXTestCAEARespuesta = Nothing
                        FXTestResultadoAjusteIVACAEAResponse = Nothing
                        FXTestResultadoObservacionType = Nothing
                        FXTestResultadoEventosType = Nothing

                        If ProxyUserName = "" Then
                        Else
                            wsafipfeTest.Proxy = proxydatos()
                        End If
                        ' Unlike the Test branch, which leaves Url as the proxy object has it
                        ' after construction, this branch sends to fxDireccionServicioURL. An
                        ' unusable address makes either this assignment or the call throw, and
                        ' both cases land in the general handler as error 516.
                        wsafipfeTest.Url = fxDireccionServicioURL

                        intCantidadItems = CInt(fxItemCantidad)

                        ReDim FXTestComprobantesAsociados(0)
                        ReDim FXTestSubtotalesIVA(0)
                        ReDim FXTestOtrosTributos(0)
                        ReDim FXTestDatosAdicionales(0)
                        ReDim FXTestItems(0)

                        ' The marker checks run before the Specified flags are copied, so a flag
                        ' turned on here already takes effect in this same request.
                        If fxFechaServicioDesde = "20010101" Then fxFechaServicioDesdeNO = True
                        If fxFechaServicioHasta = "20010101" Then fxFechaServicioHastaNO = True
                        If fxFechaVencimiento = "20010101" Then fxFechaVencimientoNO = True
                        If fxFechaVencimientoPago = "20010101" Then fxFechaVencimientoPagoNO = True
                        If fxCodigoAutorizacion = "0" Then fxCodigoAutorizacionNO = True
                        If fxCodigoTipoAutorizacion = "" Then fxCodigoTipoAutorizacionNO = True

                        ' NO flags that no marker check sets, such as fxCodigoTipoDocumentoNO,
                        ' fxFechaEmisionNO or the amount flags, are used as they stand on the
                        ' instance.
                        FXTestComprobante.codigoAutorizacionSpecified = Not fxCodigoAutorizacionNO
                        FXTestComprobante.codigoTipoAutorizacionSpecified = Not fxCodigoTipoAutorizacionNO
                        FXTestComprobante.codigoTipoDocumentoSpecified = Not fxCodigoTipoDocumentoNO
                        FXTestComprobante.fechaServicioHastaSpecified = Not fxFechaServicioHastaNO
                        FXTestComprobante.fechaEmisionSpecified = Not fxFechaEmisionNO
                        FXTestComprobante.fechaServicioDesdeSpecified = Not fxFechaServicioDesdeNO
                        FXTestComprobante.fechaServicioHastaSpecified = Not fxFechaServicioHastaNO
                        FXTestComprobante.fechaVencimientoPagoSpecified = Not fxFechaVencimientoPagoNO
                        FXTestComprobante.fechaVencimientoSpecified = Not fxFechaVencimientoNO
                        FXTestComprobante.importeExentoSpecified = Not fxImporteExentoNO
                        FXTestComprobante.importeGravadoSpecified = Not fxImporteGravadoNO
                        FXTestComprobante.importeNoGravadoSpecified = Not fxImporteNoGravadoNO
                        FXTestComprobante.importeOtrosTributosSpecified = Not fxImporteOtrosTributosNO
                        FXTestComprobante.numeroDocumentoSpecified = Not fxNumeroDocumentoNO
                        FXTestComprobante.fechaHoraGenSpecified = Not fxfechaHoraGenNO
                        FXTestComprobante.codigoAutorizacion = CLng(fxCodigoAutorizacion)
                        ' codigoConcepto, codigoTipoComprobante and codigoTipoDocumento are
                        ' narrowed with CShort, so a value outside the Short range throws
                        ' OverflowException and ends the call as error 516.
                        FXTestComprobante.codigoConcepto = CShort(fxCodigoConcepto)
                        FXTestComprobante.codigoMoneda = fxCodigoMoneda

                        If fxCodigoTipoAutorizacion = "E" Then
                            FXTestComprobante.codigoTipoAutorizacion = WSAFIPFEC.FXTEST.CodigoTipoAutorizacionSimpleType.E
                        Else
                            FXTestComprobante.codigoTipoAutorizacion = WSAFIPFEC.FXTEST.CodigoTipoAutorizacionSimpleType.A
                        End If


                        FXTestComprobante.codigoTipoComprobante = CShort(fxCodigoTipoComprobante)
                        FXTestComprobante.codigoTipoDocumento = CShort(fxCodigoTipoDocumento)
                        FXTestComprobante.cotizacionMoneda = CDec(fxCotizacionMoneda)
                        ' The emission date is parsed whether or not fechaEmisionSpecified is
                        ' True, so even a suppressed emission date must be valid yyyyMMdd text.
                        FXTestComprobante.fechaEmision = Date.ParseExact(fxFechaEmision, "yyyyMMdd", Nothing)
                        FXTestComprobante.fechaServicioDesde = Date.ParseExact(fxFechaServicioDesde, "yyyyMMdd", Nothing)
                        FXTestComprobante.fechaServicioHasta = Date.ParseExact(fxFechaServicioHasta, "yyyyMMdd", Nothing)
                        FXTestComprobante.fechaVencimiento = Date.ParseExact(fxFechaVencimiento, "yyyyMMdd", Nothing)
                        FXTestComprobante.fechaVencimientoPago = Date.ParseExact(fxFechaVencimientoPago, "yyyyMMdd", Nothing)
                        FXTestComprobante.fechaHoraGen = Date.ParseExact(fxFechaHoraGen, "yyyyMMdd", Nothing)
                        FXTestComprobante.importeExento = CDec(fxImporteExento)
                        FXTestComprobante.importeGravado = CDec(fxImporteGravado)
                        FXTestComprobante.importeNoGravado = CDec(fxImporteNoGravado)
                        FXTestComprobante.importeOtrosTributos = CDec(fxImporteOtrosTributos)
                        ' This method sets no Specified switch for importeSubtotal or
                        ' importeTotal; they are filled on every request.
                        FXTestComprobante.importeSubtotal = CDec(fxImporteSubTotal)
                        FXTestComprobante.importeTotal = CDec(fxImporteTotal)
                        FXTestComprobante.numeroComprobante = fxNumeroComprobante
                        FXTestComprobante.numeroDocumento = CLng(fxNumeroDocumento)
                        FXTestComprobante.numeroPuntoVenta = fxNumeroPuntoVenta
                        FXTestComprobante.observaciones = fxObservaciones

                        If fxComprobantesAsociadosItemCantidad = 0 Then

                            FXTestComprobantesAsociados = Nothing
                        Else
                            intCantidadItems = fxComprobantesAsociadosItemCantidad
                            ReDim FXTestComprobantesAsociados(intCantidadItems - 1)
                            For intFor = 0 To fxComprobantesAsociadosItemCantidad - 1
                                FXTestComprobanteAsociado = New WSAFIPFEC.FXTEST.ComprobanteAsociadoType
                                fxIndiceItem = intFor
                                FXTestComprobanteAsociado.codigoTipoComprobante = CShort(fxComprobanteAsosiadoCodigoTipoComprobante)
                                ' Here numeroComprobante is assigned without CLng, so it relies on
                                ' implicit conversion of the member's value; the rest of the row
                                ' is built as in the Test branch.
                                FXTestComprobanteAsociado.numeroComprobante = fxComprobanteAsosiadoNumeroComprobante
                                FXTestComprobanteAsociado.numeroPuntoVenta = fxComprobanteAsosiadoNumeroPuntoVenta
                                FXTestComprobanteAsociado.cuit = CLng(fxComprobanteAsosiadoCUIT)
                                FXTestComprobanteAsociado.cuitSpecified = Not fxComprobanteAsosiadoCUITNO
                                FXTestComprobantesAsociados(intFor) = FXTestComprobanteAsociado
                            Next intFor
                        End If
                        FXTestComprobante.arrayComprobantesAsociados = FXTestComprobantesAsociados

                        ' With fxSubTotalesItemCantidad = 2, FXTestSubtotalesIVA gets two entries,
                        ' filled at indexes 0 and 1 while fxIndiceItem is set to 0 and then 1.
                        If fxSubTotalesItemCantidad = 0 Then

                            FXTestSubtotalesIVA = Nothing
                        Else
                            intCantidadItems = fxSubTotalesItemCantidad
                            ReDim FXTestSubtotalesIVA(intCantidadItems - 1)
                            For intFor = 0 To fxSubTotalesItemCantidad - 1
                                FXTestSubtotalIVA = New WSAFIPFEC.FXTEST.SubtotalIVAType
                                fxIndiceItem = intFor
                                FXTestSubtotalIVA.codigo = CShort(fxSubTotalesIvaCodigo)
                                FXTestSubtotalIVA.importe = CDec(fxSubTotalesIvaImporte)
                                FXTestSubtotalesIVA(intFor) = FXTestSubtotalIVA
                            Next intFor
                        End If
                        FXTestComprobante.arraySubtotalesIVA = FXTestSubtotalesIVA

                        If fxOtrosTributosItemCantidad = 0 Then

                            FXTestOtrosTributos = Nothing
                        Else
                            intCantidadItems = fxOtrosTributosItemCantidad
                            ReDim FXTestOtrosTributos(intCantidadItems - 1)
                            For intFor = 0 To fxOtrosTributosItemCantidad - 1
                                FXTestOtroTributo = New WSAFIPFEC.FXTEST.OtroTributoType
                                fxIndiceItem = intFor
                                FXTestOtroTributo.baseImponible = CDec(fxOtrosTributosBaseImponible)
                                FXTestOtroTributo.codigo = CShort(fxOtrosTributosCodigo)
                                FXTestOtroTributo.descripcion = fxOtrosTributosDescripcion
                                FXTestOtroTributo.importe = CDec(fxOtrosTributosImporte)
                                FXTestOtrosTributos(intFor) = FXTestOtroTributo
                            Next intFor
                        End If
                        FXTestComprobante.arrayOtrosTributos = FXTestOtrosTributos

                        ' A zero count leaves the additional data array as Nothing; otherwise
                        ' every row gets its own DatoAdicionalType.
                        If fxDatosAdicionalesItemCantidad = 0 Then

                            FXTestDatosAdicionales = Nothing
                        Else
                            intCantidadItems = fxDatosAdicionalesItemCantidad
                            ReDim FXTestDatosAdicionales(intCantidadItems - 1)
                            For intFor = 0 To fxDatosAdicionalesItemCantidad - 1
                                FXTestDatoAdicional = New WSAFIPFEC.FXTEST.DatoAdicionalType
                                fxIndiceItem = intFor
                                FXTestDatoAdicional.c1 = fxDatosAdicionalesC1
                                FXTestDatoAdicional.c2 = fxDatosAdicionalesC2
                                FXTestDatoAdicional.c3 = fxDatosAdicionalesC3
                                FXTestDatoAdicional.c4 = fxDatosAdicionalesC4
                                FXTestDatoAdicional.c5 = fxDatosAdicionalesC5
                                FXTestDatoAdicional.c6 = fxDatosAdicionalesC6
                                FXTestDatoAdicional.t = CShort(fxDatosAdicionalest1)
                                FXTestDatosAdicionales(intFor) = FXTestDatoAdicional
                            Next intFor
                        End If
                        FXTestComprobante.arrayDatosAdicionales = FXTestDatosAdicionales
                        If fxItemsItemCantidad = 0 Then

                            FXTestItems = Nothing
                        Else
                            intCantidadItems = fxItemsItemCantidad
                            ReDim FXTestItems(intCantidadItems - 1)
                            For intFor = 0 To fxItemsItemCantidad - 1
                                FXTestItem = New WSAFIPFEC.FXTEST.ItemType
                                fxIndiceItem = intFor
                                FXTestItem.cantidadSpecified = Not fxItemCantidadNO
                                FXTestItem.importeBonificacionSpecified = Not fxItemImporteBonificacionNO
                                FXTestItem.importeIVASpecified = Not fxItemImporteIvaNO
                                FXTestItem.precioUnitarioSpecified = Not fxItemPrecioUnitarioNO
                                FXTestItem.unidadesMtxSpecified = Not fxItemUnidadesMtxNO
                                FXTestItem.cantidad = CDec(fxItemCantidad)
                                FXTestItem.codigo = fxItemCodigo
                                FXTestItem.codigoCondicionIVA = CShort(fxItemCodigoCondicionIva)
                                FXTestItem.codigoMtx = fxItemCodigoMtx
                                FXTestItem.codigoUnidadMedida = CShort(fxItemCodigoUnidadMedida)
                                FXTestItem.descripcion = fxItemDescripcion
                                FXTestItem.importeBonificacion = CDec(fxItemImporteBonificacion)
                                FXTestItem.importeItem = CDec(fxItemImporteItem)
                                FXTestItem.importeIVA = CDec(fxItemImporteIva)
                                FXTestItem.precioUnitario = CDec(fxItemPrecioUnitario)
                                FXTestItem.unidadesMtx = fxItemUnidadesMtx
                                FXTestItems(intFor) = FXTestItem
                            Next intFor
                        End If
                        FXTestComprobante.arrayItems = FXTestItems
                        ''''''   ENVIAR
                        If ArchivoXMLEnviado <> "" Then
                            ' The request file is written before the network call, so it exists
                            ' even when the call then fails.
                            Try
                                Dim serializerModel As New XmlSerializer(GetType(WSAFIPFEC.FXTEST.ComprobanteType))
                                Dim strWriterModel As New System.IO.StreamWriter(ArchivoXMLEnviado)
                                serializerModel.Serialize(strWriterModel, FXTestComprobante)
                                strWriterModel.Close()
                            Catch Excepcion As Exception
                                strArchivoXMLError = Excepcion.Message
                            End Try
                        End If

                        ' If this call throws, no reply files are written and the response fields
                        ' keep the zero values set at the top of the method.
                        FXTestResultado = wsafipfeTest.informarAjusteIVACAEA(iniAuth, FXTestComprobante, dtProcesada, FXTestResultadoAjusteIVACAEAResponse, FXTestResultadoObservacionType, FXTestResultadoEventosType, FXTestCAEARespuesta)

                        ''''' RECIBIDO
                        If ArchivoXMLRecibido <> "" Then
                            ' The reply voucher is written even when it is Nothing; XmlSerializer
                            ' then produces a nil root element instead of failing.
                            Try
                                Dim serializerModel As New XmlSerializer(GetType(WSAFIPFEC.FXTEST.ComprobanteCAEAResponseType))
                                Dim strWriterModel As New System.IO.StreamWriter(ArchivoXMLRecibido)
                                serializerModel.Serialize(strWriterModel, FXTestResultadoAjusteIVACAEAResponse)
                                strWriterModel.Close()


                                Dim CodigoDescripcionTypeModel As WSAFIPFEC.FXTEST.CodigoDescripcionType
                                If FXTestResultadoEventosType Is Nothing Then
                                    CodigoDescripcionTypeModel = Nothing
                                Else
                                    CodigoDescripcionTypeModel = FXTestResultadoEventosType(0)
                                End If
                                ' The dot search runs over the whole ArchivoXMLRecibido string, so
                                ' when the file name itself has no dot, a dot earlier in the path
                                ' is the one used.
                                Dim intModeloLugarPunto As Integer = ArchivoXMLRecibido.LastIndexOf(".")
                                Dim ArchivoXMLRecibidoModelo As String
                                If intModeloLugarPunto < 0 Then
                                    ArchivoXMLRecibidoModelo = (ArchivoXMLRecibido & "Error")
                                Else
                                    ArchivoXMLRecibidoModelo = (ArchivoXMLRecibido.Substring(0, intModeloLugarPunto) & "Error." & ArchivoXMLRecibido.Substring(intModeloLugarPunto + 1, ArchivoXMLRecibido.Length - intModeloLugarPunto - 1))
                                End If
                                serializerModel = New XmlSerializer(GetType(WSAFIPFEC.FXTEST.CodigoDescripcionType))
                                strWriterModel = New System.IO.StreamWriter(ArchivoXMLRecibidoModelo)
                                serializerModel.Serialize(strWriterModel, CodigoDescripcionTypeModel)
                                strWriterModel.Close()


                                If FXTestResultadoObservacionType Is Nothing Then
                                    CodigoDescripcionTypeModel = Nothing
                                Else
                                    CodigoDescripcionTypeModel = FXTestResultadoObservacionType(0)
                                End If


                                ' Each side-file name is recomputed from ArchivoXMLRecibido, not
                                ' from the previous side-file name, so suffixes never accumulate:
                                ' "respuesta.xml" gives respuestaObs.xml, not
                                ' respuestaErrorObs.xml.
                                intModeloLugarPunto = ArchivoXMLRecibido.LastIndexOf(".")
                                If intModeloLugarPunto < 0 Then
                                    ArchivoXMLRecibidoModelo = (ArchivoXMLRecibido & "Obs")
                                Else
                                    ArchivoXMLRecibidoModelo = ArchivoXMLRecibido.Substring(0, intModeloLugarPunto) & "Obs." & ArchivoXMLRecibido.Substring(intModeloLugarPunto + 1, ArchivoXMLRecibido.Length - intModeloLugarPunto - 1)
                                End If
                                serializerModel = New XmlSerializer(GetType(WSAFIPFEC.FXTEST.CodigoDescripcionType))
                                strWriterModel = New System.IO.StreamWriter(ArchivoXMLRecibidoModelo)
                                serializerModel.Serialize(strWriterModel, CodigoDescripcionTypeModel)
                                strWriterModel.Close()

                                ' The third side file holds the return value; for "respuesta.xml"
                                ' it is respuestaRespuesta.xml.
                                intModeloLugarPunto = ArchivoXMLRecibido.LastIndexOf(".")
                                If intModeloLugarPunto < 0 Then
                                    ArchivoXMLRecibidoModelo = (ArchivoXMLRecibido & "Respuesta")
                                Else
                                    ArchivoXMLRecibidoModelo = ArchivoXMLRecibido.Substring(0, intModeloLugarPunto) & "Respuesta." & ArchivoXMLRecibido.Substring(intModeloLugarPunto + 1, ArchivoXMLRecibido.Length - intModeloLugarPunto - 1)
                                End If
                                serializerModel = New XmlSerializer(GetType(WSAFIPFEC.FXTEST.ResultadoSimpleType))
                                strWriterModel = New System.IO.StreamWriter(ArchivoXMLRecibidoModelo)
                                serializerModel.Serialize(strWriterModel, FXTestResultado)
                                strWriterModel.Close()

                            Catch Excepcion As Exception
                                strArchivoXMLError = Excepcion.Message
                            End Try
                        End If
                        ' If fxEventItemCantidad reads 2 after a CAEA response item arrives,
                        ' afxEvent gets two entries that both hold that item's codigo and
                        ' descripcion.
                        If FXTestCAEARespuesta Is Nothing Then
                            ifxEventItemCantidad = 0
                            intCantidadEventos = fxEventItemCantidad
                            ReDim afxEvent(0)
                        Else
                            ifxEventItemCantidad = 1
                            intCantidadEventos = fxEventItemCantidad
                            ReDim afxEvent(intCantidadEventos - 1)
                            For intffor = 0 To fxEventItemCantidad - 1
                                afxEvent(intffor).code = FXTestCAEARespuesta.codigo
                                afxEvent(intffor).msg = FXTestCAEARespuesta.descripcion
                            Next intffor
                        End If
                        ' Error entries are copied by position, so afxError(i) matches
                        ' FXTestResultadoEventosType(i) for i from 0 to fxErrorItemCantidad - 1.
                        If FXTestResultadoEventosType Is Nothing Then
                            ifxErrorItemCantidad = 0
                            intCantidadErrores = fxErrorItemCantidad
                            ReDim afxError(0)
                        Else
                            ifxErrorItemCantidad = 1
                            intCantidadErrores = fxErrorItemCantidad
                            ReDim afxError(intCantidadErrores - 1)
                            For intffor = 0 To fxErrorItemCantidad - 1
                                afxError(intffor).code = FXTestResultadoEventosType(intffor).codigo
                                afxError(intffor).msg = FXTestResultadoEventosType(intffor).descripcion
                            Next intffor
                        End If
                        ' With no observations, afxObervacion is still resized to one default
                        ' entry, so callers should go by ifxObervacionItemCantidad rather than by
                        ' the array length.
                        If FXTestResultadoObservacionType Is Nothing Then
                            ifxObervacionItemCantidad = 0
                            intCantidadErrores = fxObervacionItemCantidad
                            ReDim afxObervacion(0)
                        Else
                            ifxObervacionItemCantidad = 1
                            intCantidadErrores = fxObervacionItemCantidad
                            ReDim afxObervacion(intCantidadErrores - 1)
                            For intffor = 0 To fxObervacionItemCantidad - 1
                                afxObervacion(intffor).codigo = FXTestResultadoObservacionType(intffor).codigo
                                afxObervacion(intffor).descripcion = FXTestResultadoObservacionType(intffor).descripcion
                            Next intffor
                        End If

                        ' This runs before the Nothing check below, so strfxRespuestaResultado is
                        ' set even when the method then returns False.
                        strfxRespuestaResultado = FXTestResultado.ToString

                        ' Exit Try skips the assignments in the Else part, so the response fields
                        ' keep the values cleared at the top.
                        If FXTestResultadoAjusteIVACAEAResponse Is Nothing Then
                            result = False
                            Exit Try
                        Else
                            fxIndiceItem = 0
                            ' CStr turns the returned CAEA into the text stored in aFxCAEAs(0);
                            ' the period, order and date fields of that entry keep their reset
                            ' values.
                            aFxCAEAs(fxIndiceItem).strFxRespuestaCAEA = CStr(FXTestResultadoAjusteIVACAEAResponse.CAEA)
                            ifxRespuestaNumeroPuntoVenta = FXTestResultadoAjusteIVACAEAResponse.numeroPuntoVenta
                            lfxRespuestaNumeroComprobante = FXTestResultadoAjusteIVACAEAResponse.numeroComprobante
                            dfxRespuestaFechaEmision = dtProcesada
                            ifxRespuestaCodigoTipoComprobante = FXTestResultadoAjusteIVACAEAResponse.codigoTipoComprobante
                            dfxRespuestaFechaVencimientoCAE = dtProcesada
                        End If

                    Catch SoapEx As System.Web.Services.Protocols.SoapException
                        ' In this path every afxError slot carries the same fault message with
                        ' code 0, and ifxErrorItemCantidad is set to 1 whatever the service
                        ' returned before the fault.
                        result = False
                        strfxRespuestaResultado = "R"
                        gstrErrorMensaje = SoapEx.Message
                        gstrErrorCodigo = SoapEx.Code.ToString
                        ifxErrorItemCantidad = 1
                        intCantidadErrores = fxErrorItemCantidad
                        ReDim afxError(intCantidadErrores - 1)
                        For intffor = 0 To fxErrorItemCantidad - 1
                            afxError(intffor).msg = SoapEx.Message
                            afxError(intffor).code = 0
                        Next intffor
                        strUltimoMensajeError = SoapEx.Message & "." & SoapEx.Code.ToString
                        iUltimoNumeroError = 13
                    Catch ex As Exception
                        ' Non-SOAP failures leave gstrErrorMensaje and gstrErrorCodigo untouched;
                        ' only the last-error number, its message and result change.
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 516
                        result = False
                    End Try
                End If
            End If
        Else
            ' Rejected before any request is built: the method returns False and the response
            ' fields keep their cleared values.
            result = False
            ' A valid ticket in Fiscal mode without a CAEA licence is the only rejected case that
            ' gets a message; the text from getLicenciaMal replaces the fixed text assigned just
            ' before it. An invalid ticket leaves strUltimoMensajeError as it was.
            If fxTicketValido And (Modo = modoFiscal.Fiscal) And (Not fxLicenciaValidaCAEA) Then
                strUltimoMensajeError = "Licencia no válida"
                result = False
                strUltimoMensajeError = getLicenciaMal()
            End If
            ' ccfxNoEspecificar is cleared and the row cursor reset only on this rejected path.
            ccfxNoEspecificar = Nothing
            fxIndiceItem = 0
        End If
        ' The result reflects only the gate, the authentication conversion and the service
        ' outcome; problems writing the XML files are reported separately in strArchivoXMLError.
        Return result
    End Function

#End Region

End Class
