' Builds an electronic-invoice request from the Factura's fx-prefixed properties, sends it through
' the MTXCAService SOAP proxy's autorizarComprobante operation, and copies the reply into the
' class's response, error, observation and event fields. fxAutorizarComprobante first clears those
' outputs, then checks fxTicketValido and, in Fiscal mode, fxLicenciaValidaCAE. Its Test and
' Fiscal branches build the same ComprobanteType step by step, differing mainly in the service
' address, the receiver IVA flag and how a failure in the buyer block is handled. Repeated groups
' (associated vouchers, IVA subtotals, other taxes, additional data, buyers, activities, items)
' are read one position at a time after fxIndiceItem or IndiceItem is moved. Optional XML copies
' of the request and reply are written to disk around the call, and a QR step runs when
' fxQrArchivo is set.
Imports System.IO
Imports System.Xml.Serialization
Imports MySql.Data.MySqlClient
Imports System.Security.Cryptography
Imports System.Security.Cryptography.X509Certificates
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Net.Mail
Imports System.ServiceModel
Imports WSAFIPFEC


Partial Public Class Factura

#Region "Metodos Factura Electronica"
    ''' <summary>
    ''' Returns True only when every step up to the service call succeeded and the reply carried a
    ''' response object; a rejection code from the service alone does not make it False, so callers
    ''' read strfxRespuestaResultado and afxError for the outcome. Failures inside the request block
    ''' are reported through iUltimoNumeroError and strUltimoMensajeError rather than thrown.
    ''' </summary>
    Public Function fxAutorizarComprobante() As Boolean
        ' Cleared by a failing entry gate, an exception while filling the auth request, a reply
        ' without a response object, or any exception caught around the build and call.
        Dim lResultado As Boolean = True
        ' Restarts the shared per-item position at zero; the list blocks below move it before
        ' reading each entry's values.
        fxIndiceItem = 0
        ' Scratch size for whichever array is being rebuilt; each block copies its count here and
        ' ReDims to one less, since VB array bounds are upper indexes. indexPermisoItemCantidad is
        ' always zero when a loop starts.
        Dim iPermisoCantidadItemsOriginal As Integer = 0
        Dim indexPermisoItemCantidad As Integer = 0
        Dim index As Integer

        ' Every result counter and response field is cleared before any check, so a call that
        ' fails early leaves zeros and Nothing instead of values from an earlier invoice.
        ifxListaItemCantidad = 0
        ifxErrorItemCantidad = 0
        ifxEventItemCantidad = 0
        ifxObervacionItemCantidad = 0
        lfxRespuestaCAE = 0
        ifxRespuestaNumeroPuntoVenta = 0
        lfxRespuestaNumeroComprobante = 0
        dfxRespuestaFechaEmision = Nothing
        ifxRespuestaCodigoTipoComprobante = 0
        dfxRespuestaFechaVencimientoCAE = Nothing
        ' Cleared here so a QR error text from an earlier call does not survive into this one.
        strArchivoQRError = ""
        ' Reset to "E" on each call, before either branch runs.
        fxqrTipoCodigo = "E"
        ' And and Or do not short-circuit in VB, so fxLicenciaValidaCAE is evaluated even in Test
        ' mode. Test mode needs only a valid ticket; Fiscal mode also needs a valid license; any
        ' other Modo value falls to the Else at the end.
        If (fxTicketValido And (Modo = modoFiscal.Test Or (Modo = modoFiscal.Fiscal And fxLicenciaValidaCAE))) Then
            ' The Test branch keeps the proxy's built-in service address; the Else branch is
            ' reached only in Fiscal mode and sets the address from fxDireccionServicioURL.
            If Modo = Factura.modoFiscal.Test Then
                ' Authentication header sent with the request: the represented CUIT plus the
                ' fxtoken and fxsign values already held by the class.
                Dim authreq As FXTEST.AuthRequestType = New FXTEST.AuthRequestType()
                Try
                    ' Reading cuit, fxtoken and fxsign can run property code; any exception there
                    ' records error 55 and skips the whole request.
                    authreq.cuitRepresentada = cuit
                    authreq.token = fxtoken
                    authreq.sign = fxsign
                Catch ex As Exception
                    iUltimoNumeroError = 55
                    strUltimoMensajeError = ex.Message
                    lResultado = False
                End Try
                ' Only a fully filled auth request goes on to the build and call.
                If lResultado = True Then
                    Try
                        ' Define the variables
                        Dim t As FXTEST.ComprobanteType = New FXTEST.ComprobanteType()
                        ' A new proxy instance per call, so the Proxy and Timeout settings below
                        ' apply to this request only.
                        Dim srv As FXTEST.MTXCAService = New FXTEST.MTXCAService()
                        ' One-element placeholder arrays; each block below either ReDims them to
                        ' the real count, sets them to Nothing, or leaves them off the request, so
                        ' an empty slot is not sent.
                        Dim compradores() As FXTEST.CompradorType = New FXTEST.CompradorType(0) {}
                        Dim actividades() As FXTEST.ActividadType = New FXTEST.ActividadType(0) {}
                        ' evento, fi, observaciones and errores are filled by the service call
                        ' through ByRef arguments; they start as Nothing so any part missing from
                        ' the reply stays Nothing.
                        Dim evento As FXTEST.CodigoDescripcionType = Nothing
                        Dim fi As FXTEST.ComprobanteCAEResponseType = Nothing
                        Dim observaciones() As FXTEST.CodigoDescripcionType = Nothing
                        Dim errores() As FXTEST.CodigoDescripcionType = Nothing
                        Dim resultado As FXTEST.ResultadoSimpleType
                        ' Assign some values
                        If ProxyUserName <> "" Then
                            srv.Proxy = proxydatos()
                        End If

                        ' First use of the scratch size; every list block below overwrites it with
                        ' its own count before its ReDim.
                        iPermisoCantidadItemsOriginal = fxItemsItemCantidad
                        Dim asociado As FXTEST.ComprobanteAsociadoType
                        Dim asociados() As FXTEST.ComprobanteAsociadoType = New FXTEST.ComprobanteAsociadoType(0) {}

                        Dim subtotal As FXTEST.SubtotalIVAType
                        Dim subtotales() As FXTEST.SubtotalIVAType = New FXTEST.SubtotalIVAType(0) {}


                        Dim otrotributo As FXTEST.OtroTributoType
                        Dim otrotributos() As FXTEST.OtroTributoType = New FXTEST.OtroTributoType(0) {}


                        Dim datoadicional As FXTEST.DatoAdicionalType
                        Dim datoadicionales() As FXTEST.DatoAdicionalType = New FXTEST.DatoAdicionalType(0) {}


                        Dim item As FXTEST.ItemType
                        Dim items() As FXTEST.ItemType = New FXTEST.ItemType(0) {}


                        ' "20010101" acts as the "no date" value: the matching NO flag is raised
                        ' so the element is left out of the XML, yet the string is still parsed
                        ' below, so it must remain a valid yyyyMMdd date.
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
                        ' An authorization code of "0" is treated as absent. These NO flags are
                        ' only ever raised here, never lowered, so a later call on the same object
                        ' inherits them unless other code clears them.
                        If fxCodigoAutorizacion = "0" Then
                            fxCodigoAutorizacionNO = True
                        End If
                        ' An empty authorization type marks that element as absent.
                        If fxCodigoTipoAutorizacion = "" Then
                            fxCodigoTipoAutorizacionNO = True
                        End If

                        ' Each xxxSpecified flag decides whether XmlSerializer writes the matching
                        ' value element; the value is still assigned below but is omitted while
                        ' its flag is False.
                        t.codigoAutorizacionSpecified = Not fxCodigoAutorizacionNO
                        t.codigoTipoAutorizacionSpecified = Not fxCodigoTipoAutorizacionNO
                        t.codigoTipoDocumentoSpecified = Not fxCodigoTipoDocumentoNO
                        t.fechaServicioHastaSpecified = Not fxFechaServicioHastaNO
                        t.fechaEmisionSpecified = Not fxFechaEmisionNO
                        t.fechaServicioDesdeSpecified = Not fxFechaServicioDesdeNO
                        t.fechaServicioHastaSpecified = Not fxFechaServicioHastaNO
                        t.fechaVencimientoPagoSpecified = Not fxFechaVencimientoPagoNO
                        t.fechaVencimientoSpecified = Not fxFechaVencimientoNO
                        t.importeExentoSpecified = Not fxImporteExentoNO
                        t.importeGravadoSpecified = Not fxImporteGravadoNO
                        t.importeNoGravadoSpecified = Not fxImporteNoGravadoNO
                        t.importeOtrosTributosSpecified = Not fxImporteOtrosTributosNO
                        t.numeroDocumentoSpecified = Not fxNumeroDocumentoNO
                        ' Flags without a test above (document type, emission date, amounts,
                        ' document number, generation time) depend only on NO properties set by
                        ' the caller.
                        t.fechaHoraGenSpecified = Not fxfechaHoraGenNO

                        ' Assigned even when its flag above is False; the value is then dropped on
                        ' serialization.
                        t.codigoAutorizacion = fxCodigoAutorizacion
                        t.codigoConcepto = fxCodigoConcepto
                        t.codigoMoneda = fxCodigoMoneda
                        ' Only the exact string "A" selects type A; every other value, including
                        ' "", becomes E, though "" also cleared the Specified flag above so
                        ' nothing is sent.
                        If fxCodigoTipoAutorizacion = "A" Then
                            t.codigoTipoAutorizacion = FXTEST.CodigoTipoAutorizacionSimpleType.A
                        Else
                            t.codigoTipoAutorizacion = FXTEST.CodigoTipoAutorizacionSimpleType.E
                        End If
                        t.codigoTipoComprobante = fxCodigoTipoComprobante
                        t.codigoTipoDocumento = fxCodigoTipoDocumento
                        t.cotizacionMoneda = fxCotizacionMoneda
                        ' A zero exchange rate is left out of the request rather than sent as 0.
                        If t.cotizacionMoneda = 0 Then
                            t.cotizacionMonedaSpecified = False
                        Else
                            t.cotizacionMonedaSpecified = True
                        End If
                        ' Starts as specified and is cleared only when the text is neither si nor
                        ' no. Comparison is case-insensitive through ToUpper, so "Si", "SI" and
                        ' "si" all give S; a Nothing value throws here and lands in the general
                        ' handler as error 516.
                        t.cancelaEnMismaMonedaExtranjeraSpecified = True
                        Select Case fxCanMisMonExt.ToUpper
                            Case "si".ToUpper
                                t.cancelaEnMismaMonedaExtranjera = FXTEST.SiNoSimpleType.S
                            Case "no".ToUpper
                                t.cancelaEnMismaMonedaExtranjera = FXTEST.SiNoSimpleType.N
                            Case Else
                                t.cancelaEnMismaMonedaExtranjeraSpecified = False
                        End Select
                        ' ParseExact needs exactly eight digits in yyyyMMdd order; a blank or
                        ' differently formatted property throws a FormatException, caught below as
                        ' error 516 before anything is sent.
                        t.fechaEmision = Date.ParseExact(fxFechaEmision, "yyyyMMdd", Nothing)
                        t.fechaServicioDesde = Date.ParseExact(fxFechaServicioDesde, "yyyyMMdd", Nothing)
                        t.fechaServicioHasta = Date.ParseExact(fxFechaServicioHasta, "yyyyMMdd", Nothing)
                        t.fechaVencimiento = Date.ParseExact(fxFechaVencimiento, "yyyyMMdd", Nothing)
                        t.fechaVencimientoPago = Date.ParseExact(fxFechaVencimientoPago, "yyyyMMdd", Nothing)
                        ' Parsed with the same date-only pattern, so the generation time carries
                        ' midnight and no time of day.
                        t.fechaHoraGen = Date.ParseExact(fxFechaHoraGen, "yyyyMMdd", Nothing)
                        t.importeExento = fxImporteExento
                        t.importeGravado = fxImporteGravado
                        t.importeNoGravado = fxImporteNoGravado
                        t.importeOtrosTributos = fxImporteOtrosTributos
                        ' Amounts pass straight through; this method does not compare the subtotal
                        ' or total with the parts.
                        t.importeSubtotal = fxImporteSubTotal
                        t.importeTotal = fxImporteTotal
                        t.numeroComprobante = fxNumeroComprobante
                        t.numeroDocumento = fxNumeroDocumento
                        ' In this branch condicionIVAReceptor is assigned without touching its
                        ' Specified flag; the Fiscal branch sets that flag from a nonzero test.
                        t.condicionIVAReceptor = fxCondicionIvaReceptor
                        t.numeroPuntoVenta = fxNumeroPuntoVenta
                        t.observaciones = fxObservaciones

                        ' BANCO DE COMPROBANTES ASOCIADOS

                        If fxComprobantesAsociadosItemCantidad = 0 Then
                            ' With zero associated vouchers the array is sent as Nothing, so the
                            ' element is omitted instead of carrying one empty entry.
                            asociados = Nothing
                        Else
                            iPermisoCantidadItemsOriginal = fxComprobantesAsociadosItemCantidad
                            ' Example: a count of 3 gives ReDim asociados(2), slots 0 through 2,
                            ' filled by the loop below.
                            ReDim asociados(iPermisoCantidadItemsOriginal - 1)
                            indexPermisoItemCantidad = 0
                            For index = indexPermisoItemCantidad To fxComprobantesAsociadosItemCantidad - 1
                                ' cada Comprobante Asociado del banco de asociados
                                asociado = New FXTEST.ComprobanteAsociadoType()
                                ' The position is stored in fxIndiceItem just before the
                                ' per-voucher properties are read, the same pattern every list
                                ' block here follows.
                                fxIndiceItem = index
                                asociado.codigoTipoComprobante = fxComprobanteAsosiadoCodigoTipoComprobante
                                asociado.numeroComprobante = fxComprobanteAsosiadoNumeroComprobante
                                asociado.numeroPuntoVenta = fxComprobanteAsosiadoNumeroPuntoVenta
                                asociado.cuit = fxComprobanteAsosiadoCUIT
                                ' The associated voucher's CUIT is sent only when its NO flag is
                                ' False.
                                asociado.cuitSpecified = Not fxComprobanteAsosiadoCUITNO
                                asociados(index) = asociado
                            Next
                        End If
                        t.arrayComprobantesAsociados = asociados

                        ' A non-empty start date is what creates the period object.
                        If fxComprobanteAsociadoPeridoFechaDesde = "" Then
                        Else
                            t.periodoComprobantesAsociados = New FXTEST.PeriodoComprobantesAsociadosType
                            t.periodoComprobantesAsociados.fechaDesde = Date.ParseExact(fxComprobanteAsociadoPeridoFechaDesde, "yyyyMMdd", Nothing)
                        End If
                        If fxComprobanteAsociadoPeridoFechaHasta = "" Then
                        Else
                            ' fechaHasta is written into the object created by the start-date
                            ' branch, so an end date with an empty start date raises a
                            ' NullReferenceException, caught as error 516.
                            t.periodoComprobantesAsociados.fechaHasta = Date.ParseExact(fxComprobanteAsociadoPeridoFechaHasta, "yyyyMMdd", Nothing)
                        End If
                        ' BANCO DE SUBTOTALES

                        If fxSubTotalesItemCantidad = 0 Then
                            ' Zero IVA subtotals send no array.
                            subtotales = Nothing
                        Else
                            iPermisoCantidadItemsOriginal = fxSubTotalesItemCantidad
                            ReDim subtotales(iPermisoCantidadItemsOriginal - 1)
                            indexPermisoItemCantidad = 0
                            For index = indexPermisoItemCantidad To fxSubTotalesItemCantidad - 1
                                subtotal = New FXTEST.SubtotalIVAType()
                                fxIndiceItem = index
                                ' Code and amount are read right after the position moves, one
                                ' SubtotalIVAType per slot.
                                subtotal.codigo = fxSubTotalesIvaCodigo
                                subtotal.importe = fxSubTotalesIvaImporte
                                subtotales(index) = subtotal
                            Next
                        End If
                        t.arraySubtotalesIVA = subtotales

                        ' BANCO DE TRIBUTOS/IMPUESTOS/PERCEPCIONES

                        If fxOtrosTributosItemCantidad = 0 Then
                            ' Zero other taxes send no array.
                            otrotributos = Nothing
                        Else
                            iPermisoCantidadItemsOriginal = fxOtrosTributosItemCantidad
                            ReDim otrotributos(iPermisoCantidadItemsOriginal - 1)
                            indexPermisoItemCantidad = 0
                            For index = indexPermisoItemCantidad To fxOtrosTributosItemCantidad - 1
                                ' cada tributo del banco de otros tributos
                                otrotributo = New FXTEST.OtroTributoType()
                                fxIndiceItem = index
                                ' Four values per tax entry, base, code, description and amount,
                                ' all read after the position moves.
                                otrotributo.baseImponible = fxOtrosTributosBaseImponible
                                otrotributo.codigo = fxOtrosTributosCodigo
                                otrotributo.descripcion = fxOtrosTributosDescripcion
                                otrotributo.importe = fxOtrosTributosImporte
                                otrotributos(index) = otrotributo
                            Next
                        End If
                        t.arrayOtrosTributos = otrotributos

                        ' BANCO DE DATOS ADICIONALES

                        If fxDatosAdicionalesItemCantidad = 0 Then
                            ' Zero additional-data entries send no array.
                            datoadicionales = Nothing
                        Else
                            iPermisoCantidadItemsOriginal = fxDatosAdicionalesItemCantidad
                            ReDim datoadicionales(iPermisoCantidadItemsOriginal - 1)
                            indexPermisoItemCantidad = 0
                            For index = indexPermisoItemCantidad To fxDatosAdicionalesItemCantidad - 1
                                ' cada dato del banco de datos adicionales
                                datoadicional = New FXTEST.DatoAdicionalType()
                                fxIndiceItem = index
                                ' The c1 to c6 values are copied across unchanged.
                                datoadicional.c1 = fxDatosAdicionalesC1
                                datoadicional.c2 = fxDatosAdicionalesC2
                                datoadicional.c3 = fxDatosAdicionalesC3
                                datoadicional.c4 = fxDatosAdicionalesC4
                                datoadicional.c5 = fxDatosAdicionalesC5
                                datoadicional.c6 = fxDatosAdicionalesC6
                                ' The request's t field is filled from fxDatosAdicionalest1.
                                datoadicional.t = fxDatosAdicionalest1
                                datoadicionales(index) = datoadicional
                            Next
                        End If
                        t.arrayDatosAdicionales = datoadicionales

                        ' BANCO DE COMPRADORES
                        Try
                            ' Any exception in this block is swallowed by the empty Catch, so a
                            ' failure reading buyer data sends the request without buyers and
                            ' records no error number.
                            Dim comprador As FXTEST.CompradorType

                            ' With zero buyers arrayCompradores is simply not assigned, so the
                            ' request keeps the proxy type's default for it; comprador is only a
                            ' loop local.
                            If F1DetalleCompradorItemCantidad = 0 Then
                                comprador = Nothing
                            Else
                                iPermisoCantidadItemsOriginal = F1DetalleCompradorItemCantidad
                                ReDim compradores(iPermisoCantidadItemsOriginal - 1)
                                indexPermisoItemCantidad = 0
                                For index = indexPermisoItemCantidad To F1DetalleCompradorItemCantidad - 1
                                    ' cada comprador del banco de compradores
                                    comprador = New FXTEST.CompradorType()
                                    ' The buyer and activity loops move IndiceItem, not
                                    ' fxIndiceItem, before reading their F1Detalle values.
                                    IndiceItem = index
                                    comprador.numeroDocumento = F1DetalleCompradorDocNro
                                    comprador.codigoTipoDocumento = F1DetalleCompradorDocTipo
                                    comprador.porcentaje = F1DetalleCompradorPorcentaje
                                    compradores(index) = comprador
                                Next
                                ' Attached only after every slot is filled, so a partial buyer
                                ' list is never sent.
                                t.arrayCompradores = compradores
                            End If
                        Catch ex As Exception
                        End Try

                        ' BANCO DE ACTIVIDADES
                        Try
                            ' Same swallow-on-failure rule as the buyer block: an exception leaves
                            ' arrayActividades unassigned and records nothing.
                            Dim actividad As FXTEST.ActividadType

                            If F1DetalleActividadItemCantidad = 0 Then
                                ' Zero activities send Nothing explicitly, unlike the buyer block.
                                actividades = Nothing
                            Else
                                iPermisoCantidadItemsOriginal = F1DetalleActividadItemCantidad
                                ReDim actividades(iPermisoCantidadItemsOriginal - 1)
                                indexPermisoItemCantidad = 0
                                For index = indexPermisoItemCantidad To F1DetalleActividadItemCantidad - 1
                                    actividad = New FXTEST.ActividadType()
                                    IndiceItem = index
                                    ' Each activity slot takes F1DetalleActividadId as read at
                                    ' that IndiceItem position.
                                    actividad.codigo = F1DetalleActividadId
                                    actividades(index) = actividad
                                Next
                            End If
                            t.arrayActividades = actividades
                        Catch ex As Exception
                        End Try

                        ' Zero items send no item array.
                        If fxItemsItemCantidad = 0 Then
                            items = Nothing
                        Else
                            iPermisoCantidadItemsOriginal = fxItemsItemCantidad
                            ReDim items(iPermisoCantidadItemsOriginal - 1)
                            indexPermisoItemCantidad = 0
                            For index = indexPermisoItemCantidad To fxItemsItemCantidad - 1
                                item = New FXTEST.ItemType()
                                fxIndiceItem = index
                                ' Each item's optional numeric fields carry their own Specified
                                ' flags, taken from the NO properties at the current position.
                                item.cantidadSpecified = Not fxItemCantidadNO
                                item.importeBonificacionSpecified = Not fxItemImporteBonificacionNO
                                item.importeIVASpecified = Not fxItemImporteIvaNO
                                item.precioUnitarioSpecified = Not fxItemPrecioUnitarioNO
                                item.unidadesMtxSpecified = Not fxItemUnidadesMtxNO

                                ' Values are assigned even when their flag is False; fields
                                ' without a flag, such as codigo and descripcion, go out whenever
                                ' they are set.
                                item.cantidad = fxItemCantidad
                                item.codigo = fxItemCodigo
                                item.codigoCondicionIVA = fxItemCodigoCondicionIva
                                item.codigoMtx = fxItemCodigoMtx
                                item.codigoUnidadMedida = fxItemCodigoUnidadMedida
                                item.descripcion = fxItemDescripcion
                                item.importeBonificacion = fxItemImporteBonificacion
                                item.importeItem = fxItemImporteItem
                                item.importeIVA = fxItemImporteIva
                                item.precioUnitario = fxItemPrecioUnitario
                                item.unidadesMtx = fxItemUnidadesMtx
                                items(index) = item
                            Next
                        End If
                        t.arrayItems = items

                        ' Writes the request object to ArchivoXMLEnviado before the call; a write
                        ' failure only sets strArchivoXMLError and does not stop the request.
                        If ArchivoXMLEnviado <> "" Then
                            Try
                                Dim writer As StreamWriter
                                ' Serializes the same ComprobanteType instance passed to the
                                ' service, so the Specified flags shape this file the same way.
                                Dim serializer As XmlSerializer = New XmlSerializer(GetType(FXTEST.ComprobanteType))
                                writer = New StreamWriter(ArchivoXMLEnviado)
                                serializer.Serialize(writer, t)
                                writer.Close()
                            Catch ex As Exception
                                strArchivoXMLError = ex.Message
                            End Try
                        End If

                        ' call the service
                        If TimeOut <> Nothing Then
                            ' A TimeOut equal to Nothing, the type's default value, leaves the
                            ' proxy's own timeout in place.
                            srv.Timeout = TimeOut
                        End If
                        ' Synchronous SOAP call: the return value is the result code, while fi,
                        ' observaciones, errores and evento come back through the ByRef arguments.
                        ' A SOAP fault jumps to the SoapException handler with none of the copying
                        ' steps below run.
                        resultado = srv.autorizarComprobante(authreq, t, fi, observaciones, errores, evento)

                        ' Optional dump of the reply to four files named from ArchivoXMLRecibido:
                        ' the response object, the first error, the first observation and the
                        ' result code.
                        If ArchivoXMLRecibido <> "" Then
                            Try
                                Dim writer As StreamWriter
                                Dim archivoerror As String
                                Dim archivoobs As String
                                Dim codigoDescripcion As FXTEST.CodigoDescripcionType
                                Dim serializer As XmlSerializer = New XmlSerializer(GetType(FXTEST.ComprobanteCAEResponseType))
                                writer = New StreamWriter(ArchivoXMLRecibido)
                                ' fi may be Nothing here; it is still passed to the serializer.
                                serializer.Serialize(writer, fi)
                                writer.Close()
                                ' archivo de errores 
                                If errores Is Nothing Then
                                    codigoDescripcion = Nothing
                                Else
                                    ' Only the first error goes to the error file; the full list
                                    ' is copied into afxError further down.
                                    codigoDescripcion = errores(0)
                                End If
                                ' Inserts a suffix before the last dot. Example: "resp.xml" gives
                                ' ka = 4 and "respError.xml"; a name with no dot, such as "resp",
                                ' becomes "respError".
                                Dim ka As Integer = ArchivoXMLRecibido.LastIndexOf(".")
                                If ka < 0 Then
                                    archivoerror = ArchivoXMLRecibido & "Error"
                                Else
                                    archivoerror = ArchivoXMLRecibido.Substring(0, ka) + "Error." + ArchivoXMLRecibido.Substring(ka + 1, ArchivoXMLRecibido.Length - ka - 1)
                                End If
                                serializer = New XmlSerializer(GetType(FXTEST.CodigoDescripcionType))
                                writer = New StreamWriter(archivoerror)
                                serializer.Serialize(writer, codigoDescripcion)
                                writer.Close()
                                ' archivo de observaciones
                                If observaciones Is Nothing Then
                                    codigoDescripcion = Nothing
                                Else
                                    codigoDescripcion = observaciones(0)
                                End If
                                ' Same suffix rule with "Obs": "resp.xml" becomes "respObs.xml".
                                ka = ArchivoXMLRecibido.LastIndexOf(".")
                                If ka < 0 Then
                                    archivoobs = ArchivoXMLRecibido & "Obs"
                                Else
                                    archivoobs = ArchivoXMLRecibido.Substring(0, ka) + "Obs." + ArchivoXMLRecibido.Substring(ka + 1, ArchivoXMLRecibido.Length - ka - 1)
                                End If
                                serializer = New XmlSerializer(GetType(FXTEST.CodigoDescripcionType))
                                writer = New StreamWriter(archivoobs)
                                serializer.Serialize(writer, codigoDescripcion)
                                writer.Close()
                                ' archivo de resultado 
                                ka = ArchivoXMLRecibido.LastIndexOf(".")
                                If ka < 0 Then
                                    ' archivoerror is reused for the result file, "resp.xml"
                                    ' giving "respRespuesta.xml".
                                    archivoerror = ArchivoXMLRecibido & "Respuesta"
                                Else
                                    archivoerror = ArchivoXMLRecibido.Substring(0, ka) + "Respuesta." + ArchivoXMLRecibido.Substring(ka + 1, ArchivoXMLRecibido.Length - ka - 1)
                                End If
                                serializer = New XmlSerializer(GetType(FXTEST.ResultadoSimpleType))
                                writer = New StreamWriter(archivoerror)
                                ' resultado is the enum returned by the call, written on its own.
                                serializer.Serialize(writer, resultado)
                                writer.Close()
                            Catch ex As Exception
                                ' A failure in any of the four writes skips the ones after it and
                                ' is kept only in strArchivoXMLError; the reply is still processed
                                ' below.
                                strArchivoXMLError = ex.Message
                            End Try
                        End If

                        ' The reply holds at most one event, so the counter is 0 or 1; the array
                        ' size itself comes from fxEventItemCantidad.
                        If evento Is Nothing Then
                            ifxEventItemCantidad = 0
                            iPermisoCantidadItemsOriginal = fxEventItemCantidad
                            ' With no event the array still keeps one empty slot while
                            ' ifxEventItemCantidad is 0, so callers must check the counter, not
                            ' the array length.
                            ReDim afxEvent(0)
                        Else
                            ' The counter is set before fxEventItemCantidad is read for the array
                            ' size, the same order used for errors and observations.
                            ifxEventItemCantidad = 1

                            iPermisoCantidadItemsOriginal = fxEventItemCantidad
                            ReDim afxEvent(iPermisoCantidadItemsOriginal - 1)

                            indexPermisoItemCantidad = 0
                            ' Every slot receives the same single evento code and message.
                            For index = indexPermisoItemCantidad To fxEventItemCantidad - 1
                                afxEvent(index).code = evento.codigo
                                afxEvent(index).msg = evento.descripcion
                            Next
                        End If

                        ' The counter is 0 or 1 even when errores holds several entries; how many
                        ' are copied comes from fxErrorItemCantidad.
                        If errores Is Nothing Then
                            ifxErrorItemCantidad = 0
                            iPermisoCantidadItemsOriginal = fxErrorItemCantidad
                            ' As with events, one empty slot remains; ifxErrorItemCantidad is the
                            ' count to trust.
                            ReDim afxError(0)
                        Else
                            ifxErrorItemCantidad = 1

                            iPermisoCantidadItemsOriginal = fxErrorItemCantidad
                            ReDim afxError(iPermisoCantidadItemsOriginal - 1)

                            indexPermisoItemCantidad = 0
                            For index = indexPermisoItemCantidad To fxErrorItemCantidad - 1
                                ' Entries are copied by index from errores, so the loop reads as
                                ' many entries as fxErrorItemCantidad gives.
                                afxError(index).code = errores(index).codigo
                                afxError(index).msg = errores(index).descripcion
                            Next
                        End If

                        ' Observations follow the same 0-or-1 counter and one-empty-slot rule as
                        ' errors.
                        If observaciones Is Nothing Then
                            ifxObervacionItemCantidad = 0
                            iPermisoCantidadItemsOriginal = fxObervacionItemCantidad
                            ReDim afxObervacion(0)
                        Else
                            ifxObervacionItemCantidad = 1
                            iPermisoCantidadItemsOriginal = fxObervacionItemCantidad
                            ReDim afxObervacion(iPermisoCantidadItemsOriginal - 1)
                            indexPermisoItemCantidad = 0
                            For index = indexPermisoItemCantidad To fxObervacionItemCantidad - 1
                                ' Observation entries use codigo and descripcion, while error and
                                ' event entries use code and msg.
                                afxObervacion(index).codigo = observaciones(index).codigo
                                afxObervacion(index).descripcion = observaciones(index).descripcion
                            Next
                        End If

                        ' Stores the result enum's member name as text; this is the outcome
                        ' callers should read, since the Boolean result depends only on fi.
                        strfxRespuestaResultado = resultado.ToString
                        ' No response object means no authorization data to copy; the fields
                        ' cleared at the top stay empty and the method returns False.
                        If fi Is Nothing Then
                            lResultado = False
                        Else
                            ' Copies CAE, point of sale, voucher number, emission date, voucher
                            ' type and CAE expiry from the reply into the response fields.
                            lfxRespuestaCAE = fi.CAE
                            ifxRespuestaNumeroPuntoVenta = fi.numeroPuntoVenta
                            lfxRespuestaNumeroComprobante = fi.numeroComprobante
                            dfxRespuestaFechaEmision = fi.fechaEmision
                            ifxRespuestaCodigoTipoComprobante = fi.codigoTipoComprobante
                            dfxRespuestaFechaVencimientoCAE = fi.fechaVencimientoCAE
                            If fxQrArchivo <> "" Then
                                ' QR generation runs only after a response object was copied and
                                ' only when a QR file path is set.
                                f1qrGenerar(10)
                            End If
                        End If

                    Catch ex As SoapException
                        ' A SOAP fault means the call itself failed: the result text is forced to
                        ' "R" and error number 13 is recorded with the fault message and code.
                        lResultado = False
                        strfxRespuestaResultado = "R"
                        gstrErrorMensaje = ex.Message
                        ' Message and fault code are also stored in gstrErrorMensaje and
                        ' gstrErrorCodigo, shared fields set outside this method too.
                        gstrErrorCodigo = ex.Code.ToString
                        ifxErrorItemCantidad = 1
                        iPermisoCantidadItemsOriginal = fxErrorItemCantidad
                        ' The error array is sized by fxErrorItemCantidad after the counter is set
                        ' to 1; every slot gets the fault message with code 0.
                        ReDim afxError(iPermisoCantidadItemsOriginal - 1)
                        indexPermisoItemCantidad = 0
                        For index = indexPermisoItemCantidad To fxErrorItemCantidad - 1
                            afxError(index).msg = ex.Message
                            afxError(index).code = 0
                        Next
                        strUltimoMensajeError = ex.Message & "." & ex.Code.ToString
                        iUltimoNumeroError = 13
                    Catch ex As Exception
                        ' Anything else, such as a date parse failure or an end date without a
                        ' start date, ends here as error 516; ifxErrorItemCantidad stays 0 and
                        ' afxError is not touched.
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 516
                        lResultado = False
                    End Try
                End If
            Else
                ' Fiscal branch: same auth header and error 55 rule as the Test branch.
                Dim authreq As WSAFIPFEC.FXTEST.AuthRequestType = New WSAFIPFEC.FXTEST.AuthRequestType()
                Try
                    authreq.cuitRepresentada = cuit
                    authreq.token = fxtoken
                    authreq.sign = fxsign
                Catch ex As Exception
                    iUltimoNumeroError = 55
                    strUltimoMensajeError = ex.Message
                    lResultado = False
                End Try
                If lResultado = True Then
                    Try
                        ' Define the variables
                        Dim t As WSAFIPFEC.FXTEST.ComprobanteType = New WSAFIPFEC.FXTEST.ComprobanteType()
                        ' Built from WSAFIPFEC.FXTEST proxy types; unlike the Test branch, the
                        ' endpoint is taken from fxDireccionServicioURL below.
                        Dim srv As WSAFIPFEC.FXTEST.MTXCAService = New WSAFIPFEC.FXTEST.MTXCAService()
                        Dim compradores() As WSAFIPFEC.FXTEST.CompradorType = New WSAFIPFEC.FXTEST.CompradorType(0) {}
                        Dim evento As WSAFIPFEC.FXTEST.CodigoDescripcionType = Nothing
                        Dim fi As WSAFIPFEC.FXTEST.ComprobanteCAEResponseType = Nothing
                        Dim observaciones() As WSAFIPFEC.FXTEST.CodigoDescripcionType = Nothing
                        Dim errores() As WSAFIPFEC.FXTEST.CodigoDescripcionType = Nothing
                        Dim resultado As WSAFIPFEC.FXTEST.ResultadoSimpleType
                        ' Assign some values
                        If ProxyUserName <> "" Then
                            srv.Proxy = proxydatos()
                        End If
                        ' The service address comes from the caller here, so a bad
                        ' fxDireccionServicioURL only shows up as an exception at the call.
                        srv.Url = fxDireccionServicioURL

                        iPermisoCantidadItemsOriginal = fxItemsItemCantidad
                        Dim asociado As WSAFIPFEC.FXTEST.ComprobanteAsociadoType
                        Dim asociados() As WSAFIPFEC.FXTEST.ComprobanteAsociadoType = New WSAFIPFEC.FXTEST.ComprobanteAsociadoType(0) {}

                        Dim subtotal As WSAFIPFEC.FXTEST.SubtotalIVAType
                        Dim subtotales() As WSAFIPFEC.FXTEST.SubtotalIVAType = New WSAFIPFEC.FXTEST.SubtotalIVAType(0) {}


                        Dim otrotributo As WSAFIPFEC.FXTEST.OtroTributoType
                        Dim otrotributos() As WSAFIPFEC.FXTEST.OtroTributoType = New WSAFIPFEC.FXTEST.OtroTributoType(0) {}


                        Dim datoadicional As WSAFIPFEC.FXTEST.DatoAdicionalType
                        Dim datoadicionales() As WSAFIPFEC.FXTEST.DatoAdicionalType = New WSAFIPFEC.FXTEST.DatoAdicionalType(0) {}


                        Dim item As WSAFIPFEC.FXTEST.ItemType
                        Dim items() As WSAFIPFEC.FXTEST.ItemType = New WSAFIPFEC.FXTEST.ItemType(0) {}

                        ' Activities use their own array name in this branch and are filled after
                        ' the items.
                        Dim actividad As WSAFIPFEC.FXTEST.ActividadType
                        Dim actividadesItemsAFIP1() As WSAFIPFEC.FXTEST.ActividadType = New WSAFIPFEC.FXTEST.ActividadType(0) {}

                        ' Declared at this level; the buyer block in this branch has no Try of its
                        ' own, so a failure reading buyer data goes to the general handler.
                        Dim comprador As WSAFIPFEC.FXTEST.CompradorType


                        ' Same "20010101" and "0" absent-value rules, with the same raise-only NO
                        ' flags, as the Test branch.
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

                        ' Specified flags copied from the NO properties as in the Test branch.
                        t.codigoAutorizacionSpecified = Not fxCodigoAutorizacionNO
                        t.codigoTipoAutorizacionSpecified = Not fxCodigoTipoAutorizacionNO
                        t.codigoTipoDocumentoSpecified = Not fxCodigoTipoDocumentoNO
                        t.fechaServicioHastaSpecified = Not fxFechaServicioHastaNO
                        t.fechaEmisionSpecified = Not fxFechaEmisionNO
                        t.fechaServicioDesdeSpecified = Not fxFechaServicioDesdeNO
                        t.fechaServicioHastaSpecified = Not fxFechaServicioHastaNO
                        t.fechaVencimientoPagoSpecified = Not fxFechaVencimientoPagoNO
                        t.fechaVencimientoSpecified = Not fxFechaVencimientoNO
                        t.importeExentoSpecified = Not fxImporteExentoNO
                        t.importeGravadoSpecified = Not fxImporteGravadoNO
                        t.importeNoGravadoSpecified = Not fxImporteNoGravadoNO
                        t.importeOtrosTributosSpecified = Not fxImporteOtrosTributosNO
                        t.numeroDocumentoSpecified = Not fxNumeroDocumentoNO
                        t.fechaHoraGenSpecified = Not fxfechaHoraGenNO

                        t.codigoAutorizacion = fxCodigoAutorizacion
                        t.codigoConcepto = fxCodigoConcepto
                        t.codigoMoneda = fxCodigoMoneda
                        If fxCodigoTipoAutorizacion = "A" Then
                            t.codigoTipoAutorizacion = WSAFIPFEC.FXTEST.CodigoTipoAutorizacionSimpleType.A
                        Else
                            t.codigoTipoAutorizacion = WSAFIPFEC.FXTEST.CodigoTipoAutorizacionSimpleType.E
                        End If
                        t.codigoTipoComprobante = fxCodigoTipoComprobante
                        t.codigoTipoDocumento = fxCodigoTipoDocumento
                        t.cotizacionMoneda = fxCotizacionMoneda
                        If fxCotizacionMoneda = 0 Then
                            t.cotizacionMonedaSpecified = False
                        Else
                            t.cotizacionMonedaSpecified = True
                        End If
                        t.fechaEmision = Date.ParseExact(fxFechaEmision, "yyyyMMdd", Nothing)
                        t.fechaServicioDesde = Date.ParseExact(fxFechaServicioDesde, "yyyyMMdd", Nothing)
                        t.fechaServicioHasta = Date.ParseExact(fxFechaServicioHasta, "yyyyMMdd", Nothing)
                        t.fechaVencimiento = Date.ParseExact(fxFechaVencimiento, "yyyyMMdd", Nothing)
                        t.fechaVencimientoPago = Date.ParseExact(fxFechaVencimientoPago, "yyyyMMdd", Nothing)
                        t.fechaHoraGen = Date.ParseExact(fxFechaHoraGen, "yyyyMMdd", Nothing)
                        t.importeExento = fxImporteExento
                        t.importeGravado = fxImporteGravado
                        t.importeNoGravado = fxImporteNoGravado
                        t.importeOtrosTributos = fxImporteOtrosTributos
                        t.importeSubtotal = fxImporteSubTotal
                        t.importeTotal = fxImporteTotal
                        t.numeroComprobante = fxNumeroComprobante
                        t.numeroDocumento = fxNumeroDocumento
                        ' Unlike the Test branch, a condicionIVAReceptor of 0 is left out of the
                        ' request here.
                        If fxCondicionIvaReceptor = 0 Then
                            t.condicionIVAReceptorSpecified = False
                        Else
                            t.condicionIVAReceptorSpecified = True
                        End If

                        t.condicionIVAReceptor = fxCondicionIvaReceptor
                        t.numeroPuntoVenta = fxNumeroPuntoVenta
                        t.observaciones = fxObservaciones
                        t.cotizacionMoneda = fxCotizacionMoneda
                        If fxCotizacionMoneda = 0 Then
                            t.cotizacionMonedaSpecified = False
                        Else
                            t.cotizacionMonedaSpecified = True
                        End If
                        ' Same case-insensitive si/no mapping as the Test branch, applied after
                        ' the amounts and dates.
                        t.cancelaEnMismaMonedaExtranjeraSpecified = True
                        Select Case fxCanMisMonExt.ToUpper
                            Case "si".ToUpper
                                t.cancelaEnMismaMonedaExtranjera = WSAFIPFEC.FXTEST.SiNoSimpleType.S
                            Case "no".ToUpper
                                t.cancelaEnMismaMonedaExtranjera = WSAFIPFEC.FXTEST.SiNoSimpleType.N
                            Case Else
                                t.cancelaEnMismaMonedaExtranjeraSpecified = False
                        End Select

                        ' BANCO DE COMPROBANTES ASOCIADOS

                        If fxComprobantesAsociadosItemCantidad = 0 Then
                            ' Associated vouchers, subtotals, taxes and additional data are built
                            ' as in the Test branch, each sent as Nothing when its count is zero.
                            asociados = Nothing
                        Else
                            iPermisoCantidadItemsOriginal = fxComprobantesAsociadosItemCantidad
                            ReDim asociados(iPermisoCantidadItemsOriginal - 1)
                            indexPermisoItemCantidad = 0
                            For index = indexPermisoItemCantidad To fxComprobantesAsociadosItemCantidad - 1
                                ' cada Comprobante Asociado del banco de asociados
                                asociado = New WSAFIPFEC.FXTEST.ComprobanteAsociadoType()
                                fxIndiceItem = index
                                asociado.codigoTipoComprobante = fxComprobanteAsosiadoCodigoTipoComprobante
                                asociado.numeroComprobante = fxComprobanteAsosiadoNumeroComprobante
                                asociado.numeroPuntoVenta = fxComprobanteAsosiadoNumeroPuntoVenta
                                ' Here the CUIT flag is set before the value; the order has no
                                ' effect on serialization.
                                asociado.cuitSpecified = Not fxComprobanteAsosiadoCUITNO
                                asociado.cuit = fxComprobanteAsosiadoCUIT
                                asociados(index) = asociado
                            Next
                        End If
                        t.arrayComprobantesAsociados = asociados

                        If fxComprobanteAsociadoPeridoFechaDesde = "" Then
                        Else
                            t.periodoComprobantesAsociados = New WSAFIPFEC.FXTEST.PeriodoComprobantesAsociadosType
                            t.periodoComprobantesAsociados.fechaDesde = Date.ParseExact(fxComprobanteAsociadoPeridoFechaDesde, "yyyyMMdd", Nothing)
                        End If
                        If fxComprobanteAsociadoPeridoFechaHasta = "" Then
                        Else
                            ' Same rule: an end date without a start date throws, since only the
                            ' start date creates the period object.
                            t.periodoComprobantesAsociados.fechaHasta = Date.ParseExact(fxComprobanteAsociadoPeridoFechaHasta, "yyyyMMdd", Nothing)
                        End If
                        ' BANCO DE SUBTOTALES

                        If fxSubTotalesItemCantidad = 0 Then
                            subtotales = Nothing
                        Else
                            iPermisoCantidadItemsOriginal = fxSubTotalesItemCantidad
                            ReDim subtotales(iPermisoCantidadItemsOriginal - 1)
                            indexPermisoItemCantidad = 0
                            For index = indexPermisoItemCantidad To fxSubTotalesItemCantidad - 1
                                subtotal = New WSAFIPFEC.FXTEST.SubtotalIVAType()
                                fxIndiceItem = index
                                subtotal.codigo = fxSubTotalesIvaCodigo
                                subtotal.importe = fxSubTotalesIvaImporte
                                subtotales(index) = subtotal
                            Next
                        End If
                        t.arraySubtotalesIVA = subtotales

                        ' BANCO DE TRIBUTOS/IMPUESTOS/PERCEPCIONES

                        If fxOtrosTributosItemCantidad = 0 Then
                            otrotributos = Nothing
                        Else
                            iPermisoCantidadItemsOriginal = fxOtrosTributosItemCantidad
                            ReDim otrotributos(iPermisoCantidadItemsOriginal - 1)
                            indexPermisoItemCantidad = 0
                            For index = indexPermisoItemCantidad To fxOtrosTributosItemCantidad - 1
                                ' cada tributo del banco de otros tributos
                                otrotributo = New WSAFIPFEC.FXTEST.OtroTributoType()
                                fxIndiceItem = index
                                otrotributo.baseImponible = fxOtrosTributosBaseImponible
                                otrotributo.codigo = fxOtrosTributosCodigo
                                otrotributo.descripcion = fxOtrosTributosDescripcion
                                otrotributo.importe = fxOtrosTributosImporte
                                otrotributos(index) = otrotributo
                            Next
                        End If
                        t.arrayOtrosTributos = otrotributos

                        ' BANCO DE DATOS ADICIONALES

                        If fxDatosAdicionalesItemCantidad = 0 Then
                            datoadicionales = Nothing
                        Else
                            iPermisoCantidadItemsOriginal = fxDatosAdicionalesItemCantidad
                            ReDim datoadicionales(iPermisoCantidadItemsOriginal - 1)
                            indexPermisoItemCantidad = 0
                            For index = indexPermisoItemCantidad To fxDatosAdicionalesItemCantidad - 1
                                ' cada dato del banco de datos adicionales
                                datoadicional = New WSAFIPFEC.FXTEST.DatoAdicionalType()
                                fxIndiceItem = index
                                datoadicional.c1 = fxDatosAdicionalesC1
                                datoadicional.c2 = fxDatosAdicionalesC2
                                datoadicional.c3 = fxDatosAdicionalesC3
                                datoadicional.c4 = fxDatosAdicionalesC4
                                datoadicional.c5 = fxDatosAdicionalesC5
                                datoadicional.c6 = fxDatosAdicionalesC6
                                datoadicional.t = fxDatosAdicionalest1
                                datoadicionales(index) = datoadicional
                            Next
                        End If
                        t.arrayDatosAdicionales = datoadicionales

                        ' BANCO DE COMPRADORES

                        If F1DetalleCompradorItemCantidad = 0 Then
                            ' No Try here: an exception while reading buyers reaches the general
                            ' handler and aborts the request with error 516, whereas the Test
                            ' branch ignores it.
                            comprador = Nothing
                        Else
                            iPermisoCantidadItemsOriginal = F1DetalleCompradorItemCantidad
                            ReDim compradores(iPermisoCantidadItemsOriginal - 1)
                            indexPermisoItemCantidad = 0
                            For index = indexPermisoItemCantidad To F1DetalleCompradorItemCantidad - 1
                                ' cada comprador del banco de compradores
                                comprador = New WSAFIPFEC.FXTEST.CompradorType()
                                IndiceItem = index
                                comprador.numeroDocumento = F1DetalleCompradorDocNro
                                comprador.codigoTipoDocumento = F1DetalleCompradorDocTipo
                                comprador.porcentaje = F1DetalleCompradorPorcentaje
                                compradores(index) = comprador
                            Next
                            t.arrayCompradores = compradores
                        End If

                        If fxItemsItemCantidad = 0 Then
                            items = Nothing
                        Else
                            iPermisoCantidadItemsOriginal = fxItemsItemCantidad
                            ReDim items(iPermisoCantidadItemsOriginal - 1)
                            indexPermisoItemCantidad = 0
                            For index = indexPermisoItemCantidad To fxItemsItemCantidad - 1
                                item = New WSAFIPFEC.FXTEST.ItemType()
                                fxIndiceItem = index
                                item.cantidadSpecified = Not fxItemCantidadNO
                                item.importeBonificacionSpecified = Not fxItemImporteBonificacionNO
                                item.importeIVASpecified = Not fxItemImporteIvaNO
                                item.precioUnitarioSpecified = Not fxItemPrecioUnitarioNO
                                item.unidadesMtxSpecified = Not fxItemUnidadesMtxNO

                                item.cantidad = fxItemCantidad
                                item.codigo = fxItemCodigo
                                item.codigoCondicionIVA = fxItemCodigoCondicionIva
                                item.codigoMtx = fxItemCodigoMtx
                                item.codigoUnidadMedida = fxItemCodigoUnidadMedida
                                item.descripcion = fxItemDescripcion
                                item.importeBonificacion = fxItemImporteBonificacion
                                item.importeItem = fxItemImporteItem
                                item.importeIVA = fxItemImporteIva
                                item.precioUnitario = fxItemPrecioUnitario
                                item.unidadesMtx = fxItemUnidadesMtx
                                items(index) = item
                            Next
                        End If
                        t.arrayItems = items

                        ' Activities keep the empty-Catch behaviour in this branch: a failure
                        ' leaves arrayActividades unassigned and records nothing.
                        Try
                            If F1DetalleActividadItemCantidad = 0 Then
                                actividadesItemsAFIP1 = Nothing
                            Else
                                iPermisoCantidadItemsOriginal = F1DetalleActividadItemCantidad
                                ReDim actividadesItemsAFIP1(iPermisoCantidadItemsOriginal - 1)
                                indexPermisoItemCantidad = 0
                                For index = indexPermisoItemCantidad To F1DetalleActividadItemCantidad - 1
                                    actividad = New WSAFIPFEC.FXTEST.ActividadType()
                                    IndiceItem = index
                                    actividad.codigo = F1DetalleActividadId
                                    actividadesItemsAFIP1(index) = actividad
                                Next
                            End If
                            t.arrayActividades = actividadesItemsAFIP1
                        Catch ex As Exception
                        End Try

                        ' Request copy written as in the Test branch; failures only set
                        ' strArchivoXMLError.
                        If ArchivoXMLEnviado <> "" Then
                            Try
                                Dim writer As StreamWriter
                                Dim serializer As XmlSerializer = New XmlSerializer(GetType(WSAFIPFEC.FXTEST.ComprobanteType))
                                writer = New StreamWriter(ArchivoXMLEnviado)
                                serializer.Serialize(writer, t)
                                writer.Close()
                            Catch ex As Exception
                                strArchivoXMLError = ex.Message
                            End Try
                        End If

                        ' call the service
                        If TimeOut <> Nothing Then
                            srv.Timeout = TimeOut
                        End If
                        ' Same call as the Test branch, sent to the address set from
                        ' fxDireccionServicioURL.
                        resultado = srv.autorizarComprobante(authreq, t, fi, observaciones, errores, evento)

                        If ArchivoXMLRecibido <> "" Then
                            Try
                                Dim writer As StreamWriter
                                Dim archivoerror As String
                                Dim archivoobs As String
                                Dim codigoDescripcion As WSAFIPFEC.FXTEST.CodigoDescripcionType
                                Dim serializer As XmlSerializer = New XmlSerializer(GetType(WSAFIPFEC.FXTEST.ComprobanteCAEResponseType))
                                writer = New StreamWriter(ArchivoXMLRecibido)
                                serializer.Serialize(writer, fi)
                                writer.Close()
                                ' archivo de errores 
                                If errores Is Nothing Then
                                    codigoDescripcion = Nothing
                                Else
                                    codigoDescripcion = errores(0)
                                End If
                                ' Same suffix rule as the Test branch: "factura.xml" becomes
                                ' "facturaError.xml", and "factura" becomes "facturaError".
                                Dim k As Integer = ArchivoXMLRecibido.LastIndexOf(".")
                                If k < 0 Then
                                    archivoerror = ArchivoXMLRecibido & "Error"
                                Else
                                    archivoerror = ArchivoXMLRecibido.Substring(0, k) + "Error." + ArchivoXMLRecibido.Substring(k + 1, ArchivoXMLRecibido.Length - k - 1)
                                End If
                                serializer = New XmlSerializer(GetType(WSAFIPFEC.FXTEST.CodigoDescripcionType))
                                writer = New StreamWriter(archivoerror)
                                serializer.Serialize(writer, codigoDescripcion)
                                writer.Close()
                                ' archivo de observaciones
                                If observaciones Is Nothing Then
                                    codigoDescripcion = Nothing
                                Else
                                    codigoDescripcion = observaciones(0)
                                End If
                                k = ArchivoXMLRecibido.LastIndexOf(".")
                                If k < 0 Then
                                    archivoobs = ArchivoXMLRecibido & "Obs"
                                Else
                                    archivoobs = ArchivoXMLRecibido.Substring(0, k) + "Obs." + ArchivoXMLRecibido.Substring(k + 1, ArchivoXMLRecibido.Length - k - 1)
                                End If
                                serializer = New XmlSerializer(GetType(WSAFIPFEC.FXTEST.CodigoDescripcionType))
                                writer = New StreamWriter(archivoobs)
                                serializer.Serialize(writer, codigoDescripcion)
                                writer.Close()
                                ' archivo de resultado 
                                k = ArchivoXMLRecibido.LastIndexOf(".")
                                If k < 0 Then
                                    archivoerror = ArchivoXMLRecibido & "Respuesta"
                                Else
                                    archivoerror = ArchivoXMLRecibido.Substring(0, k) + "Respuesta." + ArchivoXMLRecibido.Substring(k + 1, ArchivoXMLRecibido.Length - k - 1)
                                End If
                                serializer = New XmlSerializer(GetType(WSAFIPFEC.FXTEST.ResultadoSimpleType))
                                writer = New StreamWriter(archivoerror)
                                serializer.Serialize(writer, resultado)
                                writer.Close()
                            Catch ex As Exception
                                strArchivoXMLError = ex.Message
                            End Try
                        End If

                        ' Reply handling from here on mirrors the Test branch, including the
                        ' one-empty-slot arrays when a part is missing.
                        If evento Is Nothing Then
                            ifxEventItemCantidad = 0
                            iPermisoCantidadItemsOriginal = fxEventItemCantidad
                            ReDim afxEvent(0)
                        Else
                            ifxEventItemCantidad = 1

                            iPermisoCantidadItemsOriginal = fxEventItemCantidad
                            ReDim afxEvent(iPermisoCantidadItemsOriginal - 1)

                            indexPermisoItemCantidad = 0
                            For index = indexPermisoItemCantidad To fxEventItemCantidad - 1
                                afxEvent(index).code = evento.codigo
                                afxEvent(index).msg = evento.descripcion
                            Next
                        End If

                        If errores Is Nothing Then
                            ifxErrorItemCantidad = 0
                            iPermisoCantidadItemsOriginal = fxErrorItemCantidad
                            ReDim afxError(0)
                        Else
                            ifxErrorItemCantidad = 1

                            iPermisoCantidadItemsOriginal = fxErrorItemCantidad
                            ReDim afxError(iPermisoCantidadItemsOriginal - 1)

                            indexPermisoItemCantidad = 0
                            For index = indexPermisoItemCantidad To fxErrorItemCantidad - 1
                                afxError(index).code = errores(index).codigo
                                afxError(index).msg = errores(index).descripcion
                            Next
                        End If

                        If observaciones Is Nothing Then
                            ifxObervacionItemCantidad = 0
                            iPermisoCantidadItemsOriginal = fxObervacionItemCantidad
                            ReDim afxObervacion(0)
                        Else
                            ifxObervacionItemCantidad = 1
                            iPermisoCantidadItemsOriginal = fxObervacionItemCantidad
                            ReDim afxObervacion(iPermisoCantidadItemsOriginal - 1)
                            indexPermisoItemCantidad = 0
                            For index = indexPermisoItemCantidad To fxObervacionItemCantidad - 1
                                afxObervacion(index).codigo = observaciones(index).codigo
                                afxObervacion(index).descripcion = observaciones(index).descripcion
                            Next
                        End If

                        ' As in the Test branch, the text is the result enum's member name and the
                        ' Boolean depends only on fi.
                        strfxRespuestaResultado = resultado.ToString
                        If fi Is Nothing Then
                            lResultado = False
                        Else
                            lfxRespuestaCAE = fi.CAE
                            ifxRespuestaNumeroPuntoVenta = fi.numeroPuntoVenta
                            lfxRespuestaNumeroComprobante = fi.numeroComprobante
                            dfxRespuestaFechaEmision = fi.fechaEmision
                            ifxRespuestaCodigoTipoComprobante = fi.codigoTipoComprobante
                            dfxRespuestaFechaVencimientoCAE = fi.fechaVencimientoCAE
                            If fxQrArchivo <> "" Then
                                ' QR generation follows the same condition as in the Test branch.
                                f1qrGenerar(10)
                            End If
                        End If

                    Catch ex As SoapException
                        ' Fault handling matches the Test branch: result "R", error 13, every
                        ' afxError slot carrying the fault message with code 0.
                        lResultado = False
                        strfxRespuestaResultado = "R"
                        gstrErrorMensaje = ex.Message
                        gstrErrorCodigo = ex.Code.ToString
                        ifxErrorItemCantidad = 1
                        iPermisoCantidadItemsOriginal = fxErrorItemCantidad
                        ReDim afxError(iPermisoCantidadItemsOriginal - 1)
                        indexPermisoItemCantidad = 0
                        For index = indexPermisoItemCantidad To fxErrorItemCantidad - 1
                            afxError(index).msg = ex.Message
                            afxError(index).code = 0
                        Next
                        strUltimoMensajeError = ex.Message & "." & ex.Code.ToString
                        iUltimoNumeroError = 13
                    Catch ex As Exception
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 516
                        lResultado = False
                    End Try
                End If
            End If

        Else
            ' Reached when the ticket is invalid, the Fiscal license check fails, or Modo is
            ' neither Test nor Fiscal; nothing is sent.
            lResultado = False
            ' A message is set only for Fiscal mode with a valid ticket and no valid license; an
            ' invalid ticket returns False with strUltimoMensajeError left as it was.
            If fxTicketValido And Modo = modoFiscal.Fiscal And Not fxLicenciaValidaCAE Then
                strUltimoMensajeError = "Licencia no válida"
                lResultado = False
                ' The text kept is the one returned by getLicenciaMal, replacing the literal
                ' assigned two lines earlier.
                strUltimoMensajeError = getLicenciaMal()
            End If
        End If
        ' Cleared on the way out of every path that reaches the end, failed ones included, so it
        ' does not carry into the next call.
        ccfxNoEspecificar = Nothing
        ' True only if the request was sent and the reply carried a response object.
        Return lResultado
    End Function
#End Region
End Class
