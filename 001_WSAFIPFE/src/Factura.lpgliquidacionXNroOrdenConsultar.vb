Imports System.IO
Imports System.Xml.Serialization

Partial Public Class Factura

    ''' <summary>
    ''' Looks up one settlement by point of issue and order number. It fills lpgxRespuesta with the
    ''' authorization data and the lpg settlement properties with the settlement data. It can also
    ''' save the PDF to lpgPDF and the reply as XML to ArchivoXMLRecibido.
    ''' </summary>
    Public Function lpgliquidacionXNroOrdenConsultar(cPtoEmision As String, cNroOrden As String) As Boolean
        ' Versions 1 and 2 return here, before the error fields and result objects below are
        ' reset. Everything after this line applies only to other values of lpgVersion.
        If lpgVersion = 1 Then
            ' The helper's Boolean is returned as it comes, and the caller's two strings are
            ' handed over unchanged. On this path the method itself clears none of the error
            ' fields or item counts further down, so their values after the call depend only on
            ' lsgConsultarXNroOrden.
            Return lsgConsultarXNroOrden(cPtoEmision, cNroOrden)
        ElseIf lpgVersion = 2 Then
            ' Same early exit for version 2, which delegates to cgConsultarXNroOrden. Any other
            ' lpgVersion, including 0 or a negative value, falls through to the direct service
            ' call below.
            Return cgConsultarXNroOrden(cPtoEmision, cNroOrden)
        End If
        ' Clear the last error and the item counts so that a failure from an earlier call is not
        ' reported for this one.
        strUltimoMensajeError = ""
        ' Zero stands for no error. After this point the method only ever sets it to 55, when the
        ' credentials could not be filled, or to 66, when anything is thrown during the call, the
        ' mapping or the PDF write.
        iUltimoNumeroError = 0
        ' result starts True and is set to False in just three places: the credentials catch, a
        ' Nothing reply and the catch around the service call. The XML save never changes it.
        Dim result As Boolean = True
        ' iInteracion holds the item count of whichever list is being copied, first deductions and
        ' then retentions, so it is overwritten between the two loops. The variable i is the loop
        ' index shared by every list in this method.
        Dim iInteracion As Integer
        Dim i As Integer
        Dim i2 As Integer = 0
        lpgListaItemCantidad = 0
        lpgErrorItemCantidad = 0
        ' Build fresh result objects on every call, so nothing from an earlier lookup remains in
        ' lpgxRespuesta or xlpgLiquidacion.
        lpgxRespuesta = New lpgRespuesta
        ' The object is replaced, not cleared. A reference to the previous xlpgLiquidacion that a
        ' caller kept still points at the old settlement and is not updated by this call.
        xlpgLiquidacion = New lpgLiquidacion
        ' Numeric fields start at zero before the reply is mapped.
        xlpgLiquidacion.campaniaPPal = 0
        xlpgLiquidacion.codGrano = 0
        xlpgLiquidacion.codLocalidadProcedencia = 0
        xlpgLiquidacion.codPuerto = 0
        xlpgLiquidacion.cuitComprador = 0
        xlpgLiquidacion.cuitCorredor = 0
        xlpgLiquidacion.cuitVendedor = 0
        xlpgLiquidacion.nroActComprador = 0
        xlpgLiquidacion.nroIngBrutoComprador = 0
        xlpgLiquidacion.nroIngBrutoCorredor = 0
        xlpgLiquidacion.nroIngBrutoVendedor = 0
        ' The caller's cNroOrden and cPtoEmision are never copied into this object. Only values
        ' returned by the service are used for order number and point of issue further down.
        xlpgLiquidacion.nroOrden = 0
        xlpgLiquidacion.ptoEmision = 0
        xlpgLiquidacion.pesonetoSinCertificado = 0
        ' Modo Test selects the lpgAFIPTest proxy types and lpgDireccionServicioTestURL, and every
        ' other mode takes the production branch below. The two branches repeat the same mapping
        ' step for step, so a change in one must be made in the other.
        If Modo = modoFiscal.Test Then
            ' The credential object uses the test proxy's own type, which the production service
            ' class cannot take. For that reason each branch builds its own AuthRequest.
            Dim AuthRequest As New lpgAFIPTest.LpgAuthType
            ' Any exception while filling the credentials is reported as error 55, and the service
            ' call is then skipped entirely.
            Try
                ' cuit, lpgtoken and lpgSign are read from the object's state, so they must
                ' already hold the credentials before this method is called. The method passes
                ' them on without checking them.
                AuthRequest.cuit = cuit
                AuthRequest.token = lpgtoken
                AuthRequest.sign = lpgSign
            Catch ex As Exception
                ' With 55 nothing is sent to the service. No reply exists, no PDF is written and
                ' the XML copy is not saved either, because both steps sit inside the If result
                ' block below.
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                result = False
            End Try
            ' At this point result is still True only if the credentials were filled without an
            ' exception.
            If result Then
                ' Declared outside the Try and set to Nothing first so that the XML save after the
                ' Try can always reach it. If the service call throws, the serializer receives
                ' Nothing.
                Dim myLsgReturn As lpgAFIPTest.LpgLiqConsReturnType = Nothing
                Dim lpgPDF2 As String
                Dim lpgPDF3 As Boolean
                Try
                    ' A new service object is created on every call, so URL and proxy settings are
                    ' applied fresh each time and nothing carries over from an earlier lookup.
                    Dim wLpg As New lpgAFIPTest.LpgService
                    ' The URL comes from lpgDireccionServicioTestURL and replaces whatever default
                    ' address the generated proxy class holds.
                    wLpg.Url = lpgDireccionServicioTestURL
                    ' A proxy is set only when ProxyUserName is not empty. Otherwise the service
                    ' class keeps its default proxy settings.
                    If ProxyUserName = "" Then
                    Else
                        ' proxydatos() runs inside the Try, so an exception while building the
                        ' proxy also ends as error 66.
                        wLpg.Proxy = proxydatos()
                    End If
                    If lpgPDF = "" Then
                        lpgPDF2 = 1
                        lpgPDF3 = True
                    Else
                        lpgPDF2 = 0
                        lpgPDF3 = False
                    End If
                    ' Point of issue and order number are passed through as the caller's strings.
                    myLsgReturn = wLpg.liquidacionXNroOrdenConsultar(AuthRequest, cPtoEmision, cNroOrden)
                    ' A missing reply gives False while iUltimoNumeroError stays 0 and
                    ' strUltimoMensajeError stays empty. This differs from the exception paths,
                    ' which set 55 or 66.
                    If myLsgReturn Is Nothing Then
                        ' No mapping runs in this case, but the XML save below still runs and
                        ' serializes this Nothing reply.
                        result = False
                    Else
                        ' True means only that the service answered. A reply that carries business
                        ' or format errors still leaves result True, so callers must also look at
                        ' the errors loaded just below.
                        result = True
                        ' The error lists are loaded before the authorization and settlement data
                        ' and independently of them, so one reply can carry errors and data at the
                        ' same time. errores is always loaded before erroresFormato.
                        If myLsgReturn.errores IsNot Nothing Then
                            ' The second argument tells the loader which list it receives: 0 for
                            ' errores, 1 for erroresFormato.
                            lpgCargarErrores(myLsgReturn.errores, TipoError.Errores)
                        End If
                        If myLsgReturn.erroresFormato IsNot Nothing Then
                            ' A reply may hold either list, both or neither. Each list is loaded
                            ' only when it is present.
                            lpgCargarErrores(myLsgReturn.erroresFormato, TipoError.ErroresFormato)
                        End If
                        ' The six plain fields are copied whenever autorizacion exists, whether or
                        ' not the service filled them. The optional fields that follow depend on
                        ' their Specified flags.
                        If myLsgReturn.autorizacion IsNot Nothing Then
                            lpgxRespuesta.codTipoAjuste = myLsgReturn.autorizacion.codTipoAjuste
                            lpgxRespuesta.codTipoOperacion = myLsgReturn.autorizacion.codTipoOperacion
                            lpgxRespuesta.estado = myLsgReturn.autorizacion.estado
                            lpgxRespuesta.nroOrden = myLsgReturn.autorizacion.nroOrden
                            ' ptoEmision is the one authorization value turned into text here. A
                            ' numeric point of issue of 12 is stored as "12", with no leading
                            ' zeros added.
                            lpgxRespuesta.ptoemision = myLsgReturn.autorizacion.ptoEmision.ToString
                            lpgxRespuesta.numeroContrato = myLsgReturn.autorizacion.numeroContrato

                            ' Each optional element of the reply comes with a ...Specified flag
                            ' that XmlSerializer sets only when the element was present. Copying
                            ' only when the flag is True leaves the field at the default of the
                            ' fresh lpgRespuesta built above whenever the service omits it.
                            If myLsgReturn.autorizacion.coeSpecified Then
                                lpgxRespuesta.coe = myLsgReturn.autorizacion.coe
                            End If
                            If myLsgReturn.autorizacion.coeAjustadoSpecified Then
                                ' coeAjustado has its own flag, so the reply can carry coe and
                                ' coeAjustado independently of each other.
                                lpgxRespuesta.coeAjustado = myLsgReturn.autorizacion.coeAjustado
                            End If
                            If myLsgReturn.autorizacion.fechaLiquidacionSpecified Then
                                ' fechaLiquidacion is copied in the form the reply gives it. It is
                                ' not reformatted, unlike the settlement dates further down, which
                                ' become yyyyMMdd text.
                                lpgxRespuesta.fechaLiquidacion = myLsgReturn.autorizacion.fechaLiquidacion
                            End If
                            If myLsgReturn.autorizacion.importeIvaSpecified Then
                                lpgxRespuesta.importeiva = myLsgReturn.autorizacion.importeIva
                            End If
                            If myLsgReturn.autorizacion.nroOpComercialSpecified Then
                                lpgxRespuesta.nroOpComercial = myLsgReturn.autorizacion.nroOpComercial
                            End If
                            If myLsgReturn.autorizacion.operacionConIvaSpecified Then
                                lpgxRespuesta.operacionConIva = myLsgReturn.autorizacion.operacionConIva
                            End If
                            If myLsgReturn.autorizacion.precioOperacionSpecified Then
                                lpgxRespuesta.precioOperacion = myLsgReturn.autorizacion.precioOperacion
                            End If
                            If myLsgReturn.autorizacion.subTotalSpecified Then
                                lpgxRespuesta.subtotal = myLsgReturn.autorizacion.subTotal
                            End If
                            If myLsgReturn.autorizacion.totalDeduccionSpecified Then
                                lpgxRespuesta.totalDeduccion = myLsgReturn.autorizacion.totalDeduccion
                            End If
                            If myLsgReturn.autorizacion.totalNetoAPagarSpecified Then
                                lpgxRespuesta.totalNetoAPagar = myLsgReturn.autorizacion.totalNetoAPagar
                            End If
                            If myLsgReturn.autorizacion.totalOtrasRetencionesSpecified Then
                                lpgxRespuesta.totalOtrasRetenciones = myLsgReturn.autorizacion.totalOtrasRetenciones
                            End If
                            If myLsgReturn.autorizacion.totalPagoSegunCondicionSpecified Then
                                lpgxRespuesta.totalPagoSegunCondicion = myLsgReturn.autorizacion.totalPagoSegunCondicion
                            End If
                            If myLsgReturn.autorizacion.totalPesoNetoSpecified Then
                                lpgxRespuesta.totalPesoNeto = myLsgReturn.autorizacion.totalPesoNeto
                            End If
                            If myLsgReturn.autorizacion.totalRetencionSpecified Then
                                lpgxRespuesta.totalRetencion = myLsgReturn.autorizacion.totalRetencion
                            End If
                            If myLsgReturn.autorizacion.totalRetencionAfipSpecified Then
                                lpgxRespuesta.totalRetencionAfip = myLsgReturn.autorizacion.totalRetencionAfip
                            End If
                            ' A reply without a deducciones element counts as zero items.
                            If myLsgReturn.autorizacion.deducciones Is Nothing Then
                                ' Setting zero explicitly matters because iInteracion is reused.
                                ' For example, a reply with 4 deducciones gives 4 just below, and
                                ' a reply without them must not inherit any earlier count.
                                iInteracion = 0
                            Else
                                iInteracion = myLsgReturn.autorizacion.deducciones.Length
                            End If
                            ' ReDim with an upper bound of iInteracion - 1 gives exactly
                            ' iInteracion items. For example, 3 deductions give bounds 0 to 2, and
                            ' none gives bound -1, which is an empty array rather than Nothing.
                            ReDim lpgxRespuesta.deducciones(iInteracion - 1)
                            ' With iInteracion = 0 the loop runs For i = 0 To -1, which executes
                            ' no passes.
                            For i = 0 To iInteracion - 1
                                ' The descriptive fields of each deduction sit in a nested
                                ' deduccion element, while importeDeduccion and importeIva sit on
                                ' the outer item. Retenciones below are split the same way.
                                lpgxRespuesta.deducciones(i).alicuotaIva = myLsgReturn.autorizacion.deducciones(i).deduccion.alicuotaIva
                                ' codigoConcepto and detalleAclaratorio come from the same nested
                                ' deduccion element as alicuotaIva and are copied without
                                ' conversion.
                                lpgxRespuesta.deducciones(i).codigoConcepto = myLsgReturn.autorizacion.deducciones(i).deduccion.codigoConcepto
                                lpgxRespuesta.deducciones(i).detalleAclaratorio = myLsgReturn.autorizacion.deducciones(i).deduccion.detalleAclaratorio
                                ' importeDeduccion and importeIva are read from the outer item and
                                ' are copied without any Specified check.
                                lpgxRespuesta.deducciones(i).importeDeduccion = myLsgReturn.autorizacion.deducciones(i).importeDeduccion
                                lpgxRespuesta.deducciones(i).importeIva = myLsgReturn.autorizacion.deducciones(i).importeIva

                                ' Each of the four optional deduction values has its own flag in
                                ' the nested element. A flag that is not set leaves that field at
                                ' its default in the newly dimensioned array item.
                                If myLsgReturn.autorizacion.deducciones(i).deduccion.baseCalculoSpecified Then
                                    lpgxRespuesta.deducciones(i).baseCalculo = myLsgReturn.autorizacion.deducciones(i).deduccion.baseCalculo
                                End If
                                If myLsgReturn.autorizacion.deducciones(i).deduccion.comisionGastosAdmSpecified Then
                                    lpgxRespuesta.deducciones(i).comisionGastosAdm = myLsgReturn.autorizacion.deducciones(i).deduccion.comisionGastosAdm
                                End If
                                If myLsgReturn.autorizacion.deducciones(i).deduccion.diasAlmacenajeSpecified Then
                                    ' diasAlmacenaje and precioPKGdiario are checked separately,
                                    ' so a reply may carry one of them without the other.
                                    lpgxRespuesta.deducciones(i).diasAlmacenaje = myLsgReturn.autorizacion.deducciones(i).deduccion.diasAlmacenaje
                                End If
                                If myLsgReturn.autorizacion.deducciones(i).deduccion.precioPKGdiarioSpecified Then
                                    lpgxRespuesta.deducciones(i).precioPKGdiario = myLsgReturn.autorizacion.deducciones(i).deduccion.precioPKGdiario
                                End If

                            Next

                            ' Same sizing rule as for deductions: no retenciones element gives an
                            ' empty array.
                            If myLsgReturn.autorizacion.retenciones Is Nothing Then
                                ' Reset for the same reason as for deductions: at this point
                                ' iInteracion still holds the deduction count.
                                iInteracion = 0
                            Else
                                iInteracion = myLsgReturn.autorizacion.retenciones.Length
                            End If
                            ReDim lpgxRespuesta.retenciones(iInteracion - 1)
                            For i = 0 To iInteracion - 1
                                ' As with deductions, the descriptive fields come from the nested
                                ' retencion element, while importeRetencion is read from the outer
                                ' item.
                                lpgxRespuesta.retenciones(i).alicuota = myLsgReturn.autorizacion.retenciones(i).retencion.alicuota
                                lpgxRespuesta.retenciones(i).codigoConcepto = myLsgReturn.autorizacion.retenciones(i).retencion.codigoConcepto
                                lpgxRespuesta.retenciones(i).detalleAclaratorio = myLsgReturn.autorizacion.retenciones(i).retencion.detalleAclaratorio
                                lpgxRespuesta.retenciones(i).importeretencion = myLsgReturn.autorizacion.retenciones(i).importeRetencion

                                ' baseCalculo and each of the three certificate values are copied
                                ' only under their own flags. A retention whose reply omits the
                                ' certificate data leaves fechaCertificadoRetencion,
                                ' importecertificadoretencion and nrocertificadoretencion unset.
                                If myLsgReturn.autorizacion.retenciones(i).retencion.baseCalculoSpecified Then
                                    lpgxRespuesta.retenciones(i).baseCalculo = myLsgReturn.autorizacion.retenciones(i).retencion.baseCalculo
                                End If
                                If myLsgReturn.autorizacion.retenciones(i).retencion.fechaCertificadoRetencionSpecified Then
                                    lpgxRespuesta.retenciones(i).fechaCertificadoRetencion = myLsgReturn.autorizacion.retenciones(i).retencion.fechaCertificadoRetencion
                                End If
                                If myLsgReturn.autorizacion.retenciones(i).retencion.importeCertificadoRetencionSpecified Then
                                    lpgxRespuesta.retenciones(i).importecertificadoretencion = myLsgReturn.autorizacion.retenciones(i).retencion.importeCertificadoRetencion
                                End If
                                If myLsgReturn.autorizacion.retenciones(i).retencion.nroCertificadoRetencionSpecified Then
                                    lpgxRespuesta.retenciones(i).nrocertificadoretencion = myLsgReturn.autorizacion.retenciones(i).retencion.nroCertificadoRetencion
                                End If
                            Next
                        End If
                        ' The settlement block is read independently of the authorization block,
                        ' so either one may be present in the reply without the other.
                        If myLsgReturn.liquidacion IsNot Nothing Then


                            ' An absent list becomes an empty array, New lpgOpcion(-1) {}, so
                            ' after this block xlpgLiquidacion.opcionales is an array in both
                            ' cases.
                            If myLsgReturn.liquidacion.opcionales Is Nothing Then
                                ' An array with upper bound -1 has Length 0, so callers can loop
                                ' over opcionales without checking for Nothing.
                                xlpgLiquidacion.opcionales = New lpgOpcion(-1) {}
                            Else
                                ' The target array is sized to the reply first, and then each pass
                                ' sets lpgIndiceItem to i before assigning the item properties.
                                ' The certificate loop below keeps the same order.
                                ReDim xlpgLiquidacion.opcionales(myLsgReturn.liquidacion.opcionales.Length - 1)
                                ' For example, 3 opcionales give passes with i = 0, 1 and 2, and
                                ' each pass sets lpgIndiceItem to that same i before copying.
                                For i = 0 To myLsgReturn.liquidacion.opcionales.Length - 1
                                    lpgIndiceItem = i
                                    ' codigo and descripcion are copied as they come, with no
                                    ' conversion.
                                    lpgopcionCodigo = myLsgReturn.liquidacion.opcionales(i).codigo
                                    lpgopcionDescripcion = myLsgReturn.liquidacion.opcionales(i).descripcion
                                Next
                            End If
                            ' When certificados is present, it is sized the same way as
                            ' opcionales, with an upper bound of Length - 1.
                            If myLsgReturn.liquidacion.certificados Is Nothing Then
                                ' Same rule as for opcionales: no certificados element gives an
                                ' empty lpgCertificado array.
                                xlpgLiquidacion.certificados = New lpgCertificado(-1) {}
                            Else
                                ' For example, 2 certificates give certificados(0 To 1) and two
                                ' loop passes, with lpgIndiceItem at 0 and then at 1.
                                ReDim xlpgLiquidacion.certificados(myLsgReturn.liquidacion.certificados.Length - 1)
                                For i = 0 To myLsgReturn.liquidacion.certificados.Length - 1
                                    lpgIndiceItem = i
                                    ' campania and the two origin codes are turned into text with
                                    ' a plain ToString, which adds no padding, so a code of 5
                                    ' becomes "5".
                                    lpgcertificadocampania = myLsgReturn.liquidacion.certificados(i).campania.ToString
                                    lpgcertificadocodLocalidadProcedencia = myLsgReturn.liquidacion.certificados(i).codLocalidadProcedencia.ToString
                                    lpgcertificadocodProvProcedencia = myLsgReturn.liquidacion.certificados(i).codProvProcedencia.ToString
                                    ' Dates become text as a four-digit year, a two-digit month
                                    ' and a two-digit day with no separators. fechaPrecioOperacion
                                    ' below uses the same format.
                                    lpgcertificadofechaCierre = myLsgReturn.liquidacion.certificados(i).fechaCierre.ToString("yyyyMMdd")
                                    ' nroCertificadoDeposito and pesoNeto are converted the same
                                    ' way. ToString without a format uses the current culture, so
                                    ' if pesoNeto carries decimals, the separator follows the
                                    ' machine's regional settings.
                                    lpgcertificadonroCertificadoDeposito = myLsgReturn.liquidacion.certificados(i).nroCertificadoDeposito.ToString
                                    lpgcertificadopesoNeto = myLsgReturn.liquidacion.certificados(i).pesoNeto.ToString
                                    ' tipoCertificadoDeposito is copied without conversion.
                                    lpgcertificadotipoCertificadoDeposito = myLsgReturn.liquidacion.certificados(i).tipoCertificadoDeposito
                                    ' When the total is absent, the text is set to "" and
                                    ' lpgcertificadoPesoNetoTotalCertificadoNo to True. The flag,
                                    ' not the empty text, tells whether the service sent a value.
                                    If myLsgReturn.liquidacion.certificados(i).pesoNetoTotalCertificadoSpecified Then
                                        ' When the value is present the flag is written before it,
                                        ' and when it is absent the flag is written after it.
                                        ' Either way the pair agrees once the If ends.
                                        lpgcertificadoPesoNetoTotalCertificadoNo = False
                                        lpgcertificadoPesoNetoTotalCertificado = myLsgReturn.liquidacion.certificados(i).pesoNetoTotalCertificado
                                    Else
                                        lpgcertificadoPesoNetoTotalCertificado = ""
                                        lpgcertificadoPesoNetoTotalCertificadoNo = True
                                    End If
                                Next
                            End If
                            ' Fields with a ...Specified flag are assigned only when the reply
                            ' includes them. The plain fields around them are copied on every
                            ' reply that has a liquidacion element.
                            If myLsgReturn.liquidacion.codLocalidadProcedenciaSinCertificadoSpecified Then
                                ' When the flag is not set, the property is not written at all
                                ' here and keeps whatever value it held before this step.
                                lpgcodLocalidadProcedenciaSinCertificado = myLsgReturn.liquidacion.codLocalidadProcedenciaSinCertificado
                            End If
                            If myLsgReturn.liquidacion.codProvProcedenciaSinCertificadoSpecified Then
                                lpgcodProvProcedenciaSinCertificado = myLsgReturn.liquidacion.codProvProcedenciaSinCertificado
                            End If
                            If myLsgReturn.liquidacion.actuaCorredorSpecified Then
                                ' actuaCorredor and esCanje are flagged values turned into text
                                ' with ToString. esLiquidacionPropia, also flagged, is copied
                                ' without conversion.
                                lpgactuaCorredor = myLsgReturn.liquidacion.actuaCorredor.ToString
                            End If
                            If myLsgReturn.liquidacion.alicIvaOperacionSpecified Then
                                ' alicIvaOperacion is copied as it comes, under its own flag.
                                lpgalicIvaOperacion = myLsgReturn.liquidacion.alicIvaOperacion
                            End If
                            ' Numeric settlement values that the properties hold as text are
                            ' converted with ToString, and the rest are copied as they come.
                            lpgnumerContrato = myLsgReturn.liquidacion.numeroContrato
                            ' campaniaPPal, codGrano and the origin codes are written on every
                            ' reply that has a liquidacion element, even when the reply leaves
                            ' them at zero. A numeric zero becomes the text "0".
                            lpgcampaniaPPal = myLsgReturn.liquidacion.campaniaPPal.ToString
                            ' codGradoEnt and codGradoRef are copied without conversion and
                            ' without a flag check.
                            lpgcodGradoEnt = myLsgReturn.liquidacion.codGradoEnt
                            lpgcodGradoRef = myLsgReturn.liquidacion.codGradoRef
                            lpgcodGrano = myLsgReturn.liquidacion.codGrano.ToString
                            lpgcodLocalidadProcedencia = myLsgReturn.liquidacion.codLocalidadProcedencia.ToString
                            lpgcodProvProcedencia = myLsgReturn.liquidacion.codProvProcedencia.ToString
                            ' codPuerto and ptoEmision are assigned without ToString, unlike
                            ' codGrano and the other codes around them.
                            lpgcodPuerto = myLsgReturn.liquidacion.codPuerto
                            lpgcodTipoOperacion = myLsgReturn.liquidacion.codTipoOperacion
                            lpgptoEmision = myLsgReturn.liquidacion.ptoEmision
                            If myLsgReturn.liquidacion.pesoNetoSinCertificadoSpecified Then
                                ' lpgpesonetosincertificado is written only when the reply flags
                                ' the value. Otherwise it keeps its earlier value.
                                lpgpesonetosincertificado = myLsgReturn.liquidacion.pesoNetoSinCertificado.ToString
                            End If

                            If myLsgReturn.liquidacion.comisionCorredorSpecified Then
                                ' comisionCorredor and contProteico are copied as they come, each
                                ' under its own flag.
                                lpgcomisionCorredor = myLsgReturn.liquidacion.comisionCorredor
                            End If
                            If myLsgReturn.liquidacion.contProteicoSpecified Then
                                lpgcontProteico = myLsgReturn.liquidacion.contProteico
                            End If

                            ' An 11-digit whole number becomes an 11-character string. ToString
                            ' adds no separators and keeps no leading zeros.
                            lpgcuitComprador = myLsgReturn.liquidacion.cuitComprador.ToString
                            If myLsgReturn.liquidacion.cuitCorredorSpecified Then
                                ' cuitCorredor is flagged, while cuitComprador and cuitVendedor
                                ' are always written. When the reply omits cuitCorredor,
                                ' lpgcuitCorredor is left untouched.
                                lpgcuitCorredor = myLsgReturn.liquidacion.cuitCorredor.ToString
                            End If

                            lpgcuitVendedor = myLsgReturn.liquidacion.cuitVendedor.ToString
                            ' datosAdicionales and desPuertoLocalidad are copied without
                            ' conversion and without a flag check.
                            lpgdatosadicionales = myLsgReturn.liquidacion.datosAdicionales
                            lpgdesPuertoLocalidad = myLsgReturn.liquidacion.desPuertoLocalidad
                            If myLsgReturn.liquidacion.esCanjeSpecified Then
                                lpgesCanje = myLsgReturn.liquidacion.esCanje.ToString
                            End If
                            If myLsgReturn.liquidacion.esLiquidacionPropiaSpecified Then
                                ' esLiquidacionPropia keeps its reply type, unlike esCanje just
                                ' above, which is turned into text.
                                lpgesLiquidacionPropia = myLsgReturn.liquidacion.esLiquidacionPropia
                            End If
                            If myLsgReturn.liquidacion.factorEntSpecified Then
                                ' factorEnt is copied only under its own flag.
                                lpgfactorEnt = myLsgReturn.liquidacion.factorEnt
                            End If

                            ' fechaPrecioOperacion has no Specified flag here and is always
                            ' formatted.
                            lpgfechaPrecioOperacion = myLsgReturn.liquidacion.fechaPrecioOperacion.ToString("yyyyMMdd")
                            ' liquidaCorredor, nroActComprador and nroIngBrutoComprador have no
                            ' flag here and are always turned into text.
                            lpgliquidaCorredor = myLsgReturn.liquidacion.liquidaCorredor.ToString
                            lpgnroActComprador = myLsgReturn.liquidacion.nroActComprador.ToString
                            lpgnroIngBrutoComprador = myLsgReturn.liquidacion.nroIngBrutoComprador.ToString
                            If myLsgReturn.liquidacion.nroIngBrutoCorredorSpecified Then
                                ' nroIngBrutoCorredor is flagged like cuitCorredor, while the
                                ' buyer's and the seller's numbers on either side are always
                                ' written.
                                lpgnroIngBrutoCorredor = myLsgReturn.liquidacion.nroIngBrutoCorredor.ToString
                            End If

                            lpgnroIngBrutoVendedor = myLsgReturn.liquidacion.nroIngBrutoVendedor.ToString
                            ' The value comes from the reply, not from cNroOrden. A caller who
                            ' passed "0005" reads "5" here if the reply holds the number 5.
                            lpgnroOrden = myLsgReturn.liquidacion.nroOrden.ToString
                            ' precioFleteTn and precioRefTn are copied as they come, without a
                            ' flag check.
                            lpgprecioFleteTn = myLsgReturn.liquidacion.precioFleteTn
                            lpgprecioRefTn = myLsgReturn.liquidacion.precioRefTn
                            If myLsgReturn.liquidacion.valGradoEntSpecified Then
                                ' valGradoEnt is the last flagged settlement value. Without the
                                ' flag, lpgvalGradoEnt keeps its earlier value.
                                lpgvalGradoEnt = myLsgReturn.liquidacion.valGradoEnt
                            End If

                        End If
                        ' The PDF is written only when lpgPDF holds a path and the reply carried
                        ' bytes, and WriteAllBytes replaces any existing file there. If the write
                        ' throws, the catch below turns the whole call into False with error 66,
                        ' even though every field above was already filled.
                        If lpgPDF = "" Or myLsgReturn.pdf Is Nothing Then
                        Else
                            ' myLsgReturn.pdf is written as the whole content of the file. The Or
                            ' in the condition evaluates both sides, which works here because
                            ' myLsgReturn cannot be Nothing inside this Else.
                            File.WriteAllBytes(lpgPDF, myLsgReturn.pdf)
                        End If
                    End If
                Catch ex As Exception
                    ' Any exception from the call, the mapping or the PDF write ends here as error
                    ' 66 with result False. Values already mapped before the exception stay where
                    ' they were written.
                    strUltimoMensajeError = ex.Message
                    ' Error 66 covers more than network failures. Any exception raised while
                    ' mapping the reply, or an I/O error in the PDF write, also ends here.
                    iUltimoNumeroError = 66
                    result = False
                End Try
                ' The XML copy runs whether the service call succeeded or not, but only after the
                ' credentials step passed. A failure here is kept in strArchivoXMLError alone and
                ' changes neither result nor iUltimoNumeroError. StreamWriter overwrites any
                ' existing file at this path.
                If ArchivoXMLRecibido <> "" Then
                    ' This step runs after the Try, whatever value result now holds.
                    Try
                        ' The serializer is built for the test reply type. The production branch
                        ' builds its own for lpgAFIP.LpgLiqConsReturnType, because each serializer
                        ' is tied to one type.
                        Dim xs As New XmlSerializer(GetType(lpgAFIPTest.LpgLiqConsReturnType))
                        ' A StreamWriter opened with only a path writes UTF-8 and replaces the
                        ' file's content. Using closes the file even when Serialize throws.
                        Using writer1 As New StreamWriter(ArchivoXMLRecibido)
                            xs.Serialize(writer1, myLsgReturn)
                        End Using
                    Catch Exception As System.Exception
                        ' strArchivoXMLError is written only in this catch and in its production
                        ' counterpart. This method does not clear it beforehand.
                        strArchivoXMLError = Exception.Message
                    End Try
                End If
            End If
        Else
            ' Production branch, with the same steps as the test branch but using the lpgAFIP
            ' types, lpgDireccionServicioURL and lpgCargarErroresReal.
            Dim AuthRequest As New lpgAFIP.LpgAuthType
            ' The production credentials come from the same cuit, lpgtoken and lpgSign fields as
            ' in test mode, so one set of values serves whichever Modo is active.
            Try
                AuthRequest.cuit = cuit
                AuthRequest.token = lpgtoken
                AuthRequest.sign = lpgSign
            Catch ex As Exception
                ' This is the same code 55 as in the test branch, and it also skips the service
                ' call, the PDF and the XML save.
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                result = False
            End Try
            If result Then
                ' Typed to the production reply. It starts as Nothing, as in test mode, so the
                ' later XML step can always run.
                Dim myLsgReturn As lpgAFIP.LpgLiqConsReturnType = Nothing
                Dim lpgPDF2 As String
                Dim lpgPDF3 As Boolean
                Try
                    ' A new production service object is created on every call.
                    Dim wLpg As New lpgAFIP.LpgService
                    ' lpgDireccionServicioURL holds the production address. The test address field
                    ' is not read on this path.
                    wLpg.Url = lpgDireccionServicioURL
                    If ProxyUserName = "" Then
                    Else
                        ' proxydatos() serves both branches, so the proxy settings do not depend
                        ' on Modo.
                        wLpg.Proxy = proxydatos()
                    End If
                    If lpgPDF = "" Then
                        lpgPDF2 = 1
                        lpgPDF3 = True
                    Else
                        lpgPDF2 = 0
                        lpgPDF3 = False
                    End If
                    ' The caller's strings are passed as received, exactly as in test mode.
                    myLsgReturn = wLpg.liquidacionXNroOrdenConsultar(AuthRequest, cPtoEmision, cNroOrden)
                    If myLsgReturn Is Nothing Then
                        ' As in test mode, a Nothing reply gives False with no error code or
                        ' message set.
                        result = False
                    Else
                        ' True here still allows business or format errors, which are loaded just
                        ' below.
                        result = True
                        If myLsgReturn.errores IsNot Nothing Then
                            ' Production replies go to lpgCargarErroresReal, while the test branch
                            ' uses lpgCargarErrores.
                            lpgCargarErroresReal(myLsgReturn.errores, TipoError.Errores)
                        End If
                        ' errores is loaded before erroresFormato, in the same order as in the
                        ' test branch.
                        If myLsgReturn.erroresFormato IsNot Nothing Then
                            lpgCargarErroresReal(myLsgReturn.erroresFormato, TipoError.ErroresFormato)
                        End If
                        ' From here to the end of this Else, the mapping matches the test branch
                        ' field for field. Only the source types differ.
                        If myLsgReturn.autorizacion IsNot Nothing Then
                            lpgxRespuesta.codTipoAjuste = myLsgReturn.autorizacion.codTipoAjuste
                            lpgxRespuesta.codTipoOperacion = myLsgReturn.autorizacion.codTipoOperacion
                            lpgxRespuesta.estado = myLsgReturn.autorizacion.estado
                            lpgxRespuesta.nroOrden = myLsgReturn.autorizacion.nroOrden
                            ' ptoEmision is turned into text here too, so 12 is stored as "12".
                            lpgxRespuesta.ptoemision = myLsgReturn.autorizacion.ptoEmision.ToString
                            lpgxRespuesta.numeroContrato = myLsgReturn.autorizacion.numeroContrato

                            If myLsgReturn.autorizacion.coeSpecified Then
                                lpgxRespuesta.coe = myLsgReturn.autorizacion.coe
                            End If
                            If myLsgReturn.autorizacion.coeAjustadoSpecified Then
                                lpgxRespuesta.coeAjustado = myLsgReturn.autorizacion.coeAjustado
                            End If
                            If myLsgReturn.autorizacion.fechaLiquidacionSpecified Then
                                lpgxRespuesta.fechaLiquidacion = myLsgReturn.autorizacion.fechaLiquidacion
                            End If
                            If myLsgReturn.autorizacion.importeIvaSpecified Then
                                lpgxRespuesta.importeiva = myLsgReturn.autorizacion.importeIva
                            End If
                            If myLsgReturn.autorizacion.nroOpComercialSpecified Then
                                lpgxRespuesta.nroOpComercial = myLsgReturn.autorizacion.nroOpComercial
                            End If
                            If myLsgReturn.autorizacion.operacionConIvaSpecified Then
                                lpgxRespuesta.operacionConIva = myLsgReturn.autorizacion.operacionConIva
                            End If
                            If myLsgReturn.autorizacion.precioOperacionSpecified Then
                                lpgxRespuesta.precioOperacion = myLsgReturn.autorizacion.precioOperacion
                            End If
                            If myLsgReturn.autorizacion.subTotalSpecified Then
                                lpgxRespuesta.subtotal = myLsgReturn.autorizacion.subTotal
                            End If
                            If myLsgReturn.autorizacion.totalDeduccionSpecified Then
                                lpgxRespuesta.totalDeduccion = myLsgReturn.autorizacion.totalDeduccion
                            End If
                            If myLsgReturn.autorizacion.totalNetoAPagarSpecified Then
                                lpgxRespuesta.totalNetoAPagar = myLsgReturn.autorizacion.totalNetoAPagar
                            End If
                            If myLsgReturn.autorizacion.totalOtrasRetencionesSpecified Then
                                lpgxRespuesta.totalOtrasRetenciones = myLsgReturn.autorizacion.totalOtrasRetenciones
                            End If
                            If myLsgReturn.autorizacion.totalPagoSegunCondicionSpecified Then
                                lpgxRespuesta.totalPagoSegunCondicion = myLsgReturn.autorizacion.totalPagoSegunCondicion
                            End If
                            If myLsgReturn.autorizacion.totalPesoNetoSpecified Then
                                lpgxRespuesta.totalPesoNeto = myLsgReturn.autorizacion.totalPesoNeto
                            End If
                            If myLsgReturn.autorizacion.totalRetencionSpecified Then
                                lpgxRespuesta.totalRetencion = myLsgReturn.autorizacion.totalRetencion
                            End If
                            If myLsgReturn.autorizacion.totalRetencionAfipSpecified Then
                                lpgxRespuesta.totalRetencionAfip = myLsgReturn.autorizacion.totalRetencionAfip
                            End If
                            If myLsgReturn.autorizacion.deducciones Is Nothing Then
                                ' iInteracion is reset so that no earlier count is used for the
                                ' deduction array.
                                iInteracion = 0
                            Else
                                iInteracion = myLsgReturn.autorizacion.deducciones.Length
                            End If
                            ' The upper bound is iInteracion - 1, so 0 deductions give an empty
                            ' array and 3 give bounds 0 to 2.
                            ReDim lpgxRespuesta.deducciones(iInteracion - 1)
                            ' When there are no deductions this loop runs no passes.
                            For i = 0 To iInteracion - 1
                                lpgxRespuesta.deducciones(i).alicuotaIva = myLsgReturn.autorizacion.deducciones(i).deduccion.alicuotaIva
                                lpgxRespuesta.deducciones(i).codigoConcepto = myLsgReturn.autorizacion.deducciones(i).deduccion.codigoConcepto
                                lpgxRespuesta.deducciones(i).detalleAclaratorio = myLsgReturn.autorizacion.deducciones(i).deduccion.detalleAclaratorio
                                ' importeDeduccion and importeIva are read from the outer item,
                                ' not from the nested deduccion.
                                lpgxRespuesta.deducciones(i).importeDeduccion = myLsgReturn.autorizacion.deducciones(i).importeDeduccion
                                lpgxRespuesta.deducciones(i).importeIva = myLsgReturn.autorizacion.deducciones(i).importeIva
                                If myLsgReturn.autorizacion.deducciones(i).deduccion.baseCalculoSpecified Then
                                    lpgxRespuesta.deducciones(i).baseCalculo = myLsgReturn.autorizacion.deducciones(i).deduccion.baseCalculo
                                End If
                                If myLsgReturn.autorizacion.deducciones(i).deduccion.comisionGastosAdmSpecified Then
                                    lpgxRespuesta.deducciones(i).comisionGastosAdm = myLsgReturn.autorizacion.deducciones(i).deduccion.comisionGastosAdm
                                End If
                                If myLsgReturn.autorizacion.deducciones(i).deduccion.diasAlmacenajeSpecified Then
                                    lpgxRespuesta.deducciones(i).diasAlmacenaje = myLsgReturn.autorizacion.deducciones(i).deduccion.diasAlmacenaje
                                End If
                                If myLsgReturn.autorizacion.deducciones(i).deduccion.precioPKGdiarioSpecified Then
                                    lpgxRespuesta.deducciones(i).precioPKGdiario = myLsgReturn.autorizacion.deducciones(i).deduccion.precioPKGdiario
                                End If
                            Next
                            If myLsgReturn.autorizacion.retenciones Is Nothing Then
                                ' The reset matters because iInteracion still holds the deduction
                                ' count from the loop above.
                                iInteracion = 0
                            Else
                                iInteracion = myLsgReturn.autorizacion.retenciones.Length
                            End If
                            ReDim lpgxRespuesta.retenciones(iInteracion - 1)
                            For i = 0 To iInteracion - 1
                                ' The descriptive retention fields are read from the nested
                                ' retencion element.
                                lpgxRespuesta.retenciones(i).alicuota = myLsgReturn.autorizacion.retenciones(i).retencion.alicuota
                                lpgxRespuesta.retenciones(i).codigoConcepto = myLsgReturn.autorizacion.retenciones(i).retencion.codigoConcepto
                                lpgxRespuesta.retenciones(i).detalleAclaratorio = myLsgReturn.autorizacion.retenciones(i).retencion.detalleAclaratorio
                                lpgxRespuesta.retenciones(i).importeretencion = myLsgReturn.autorizacion.retenciones(i).importeRetencion
                                If myLsgReturn.autorizacion.retenciones(i).retencion.baseCalculoSpecified Then
                                    lpgxRespuesta.retenciones(i).baseCalculo = myLsgReturn.autorizacion.retenciones(i).retencion.baseCalculo
                                End If
                                If myLsgReturn.autorizacion.retenciones(i).retencion.fechaCertificadoRetencionSpecified Then
                                    lpgxRespuesta.retenciones(i).fechaCertificadoRetencion = myLsgReturn.autorizacion.retenciones(i).retencion.fechaCertificadoRetencion
                                End If
                                If myLsgReturn.autorizacion.retenciones(i).retencion.importeCertificadoRetencionSpecified Then
                                    lpgxRespuesta.retenciones(i).importecertificadoretencion = myLsgReturn.autorizacion.retenciones(i).retencion.importeCertificadoRetencion
                                End If
                                If myLsgReturn.autorizacion.retenciones(i).retencion.nroCertificadoRetencionSpecified Then
                                    lpgxRespuesta.retenciones(i).nrocertificadoretencion = myLsgReturn.autorizacion.retenciones(i).retencion.nroCertificadoRetencion
                                End If
                            Next
                        End If
                        If myLsgReturn.liquidacion IsNot Nothing Then
                            If myLsgReturn.liquidacion.opcionales Is Nothing Then
                                ' An empty array rather than Nothing, as in test mode.
                                xlpgLiquidacion.opcionales = New lpgOpcion(-1) {}
                            Else
                                ReDim xlpgLiquidacion.opcionales(myLsgReturn.liquidacion.opcionales.Length - 1)
                                For i = 0 To myLsgReturn.liquidacion.opcionales.Length - 1
                                    ' lpgIndiceItem is set before the item properties, in the same
                                    ' order as in test mode.
                                    lpgIndiceItem = i
                                    lpgopcionCodigo = myLsgReturn.liquidacion.opcionales(i).codigo
                                    lpgopcionDescripcion = myLsgReturn.liquidacion.opcionales(i).descripcion
                                Next
                            End If
                            If myLsgReturn.liquidacion.certificados Is Nothing Then
                                ' Absent certificados also give an empty array here.
                                xlpgLiquidacion.certificados = New lpgCertificado(-1) {}
                            Else
                                ReDim xlpgLiquidacion.certificados(myLsgReturn.liquidacion.certificados.Length - 1)
                                For i = 0 To myLsgReturn.liquidacion.certificados.Length - 1
                                    lpgIndiceItem = i
                                    lpgcertificadocampania = myLsgReturn.liquidacion.certificados(i).campania.ToString
                                    lpgcertificadocodLocalidadProcedencia = myLsgReturn.liquidacion.certificados(i).codLocalidadProcedencia.ToString
                                    lpgcertificadocodProvProcedencia = myLsgReturn.liquidacion.certificados(i).codProvProcedencia.ToString
                                    ' fechaCierre becomes yyyyMMdd text with no separators.
                                    lpgcertificadofechaCierre = myLsgReturn.liquidacion.certificados(i).fechaCierre.ToString("yyyyMMdd")
                                    lpgcertificadonroCertificadoDeposito = myLsgReturn.liquidacion.certificados(i).nroCertificadoDeposito.ToString
                                    ' This ToString uses the current culture, as in test mode.
                                    lpgcertificadopesoNeto = myLsgReturn.liquidacion.certificados(i).pesoNeto.ToString
                                    lpgcertificadotipoCertificadoDeposito = myLsgReturn.liquidacion.certificados(i).tipoCertificadoDeposito
                                    If myLsgReturn.liquidacion.certificados(i).pesoNetoTotalCertificadoSpecified Then
                                        ' The flag and the text are kept as a pair. When the value
                                        ' is absent, the text is "" and the flag is True.
                                        lpgcertificadoPesoNetoTotalCertificadoNo = False
                                        lpgcertificadoPesoNetoTotalCertificado = myLsgReturn.liquidacion.certificados(i).pesoNetoTotalCertificado
                                    Else
                                        lpgcertificadoPesoNetoTotalCertificado = ""
                                        lpgcertificadoPesoNetoTotalCertificadoNo = True
                                    End If
                                Next
                            End If
                            If myLsgReturn.liquidacion.codLocalidadProcedenciaSinCertificadoSpecified Then
                                ' This property is written only when its flag is set. Otherwise it
                                ' keeps its earlier value.
                                lpgcodLocalidadProcedenciaSinCertificado = myLsgReturn.liquidacion.codLocalidadProcedenciaSinCertificado
                            End If
                            If myLsgReturn.liquidacion.codProvProcedenciaSinCertificadoSpecified Then
                                lpgcodProvProcedenciaSinCertificado = myLsgReturn.liquidacion.codProvProcedenciaSinCertificado
                            End If
                            If myLsgReturn.liquidacion.actuaCorredorSpecified Then
                                lpgactuaCorredor = myLsgReturn.liquidacion.actuaCorredor.ToString
                            End If
                            If myLsgReturn.liquidacion.alicIvaOperacionSpecified Then
                                lpgalicIvaOperacion = myLsgReturn.liquidacion.alicIvaOperacion
                            End If
                            lpgnumerContrato = myLsgReturn.liquidacion.numeroContrato
                            ' These values are converted to text, while codGradoEnt and
                            ' codGradoRef are copied as they are.
                            lpgcampaniaPPal = myLsgReturn.liquidacion.campaniaPPal.ToString
                            lpgcodGradoEnt = myLsgReturn.liquidacion.codGradoEnt
                            lpgcodGradoRef = myLsgReturn.liquidacion.codGradoRef
                            lpgcodGrano = myLsgReturn.liquidacion.codGrano.ToString
                            lpgcodLocalidadProcedencia = myLsgReturn.liquidacion.codLocalidadProcedencia.ToString
                            lpgcodProvProcedencia = myLsgReturn.liquidacion.codProvProcedencia.ToString
                            ' codPuerto is assigned without conversion.
                            lpgcodPuerto = myLsgReturn.liquidacion.codPuerto
                            lpgcodTipoOperacion = myLsgReturn.liquidacion.codTipoOperacion
                            lpgptoEmision = myLsgReturn.liquidacion.ptoEmision
                            If myLsgReturn.liquidacion.pesoNetoSinCertificadoSpecified Then
                                lpgpesonetosincertificado = myLsgReturn.liquidacion.pesoNetoSinCertificado.ToString
                            End If

                            If myLsgReturn.liquidacion.comisionCorredorSpecified Then
                                lpgcomisionCorredor = myLsgReturn.liquidacion.comisionCorredor
                            End If
                            If myLsgReturn.liquidacion.contProteicoSpecified Then
                                lpgcontProteico = myLsgReturn.liquidacion.contProteico
                            End If

                            ' The buyer's CUIT becomes plain digits with no separators.
                            lpgcuitComprador = myLsgReturn.liquidacion.cuitComprador.ToString
                            If myLsgReturn.liquidacion.cuitCorredorSpecified Then
                                lpgcuitCorredor = myLsgReturn.liquidacion.cuitCorredor.ToString
                            End If

                            lpgcuitVendedor = myLsgReturn.liquidacion.cuitVendedor.ToString
                            lpgdatosadicionales = myLsgReturn.liquidacion.datosAdicionales
                            lpgdesPuertoLocalidad = myLsgReturn.liquidacion.desPuertoLocalidad
                            If myLsgReturn.liquidacion.esCanjeSpecified Then
                                lpgesCanje = myLsgReturn.liquidacion.esCanje.ToString
                            End If
                            If myLsgReturn.liquidacion.esLiquidacionPropiaSpecified Then
                                lpgesLiquidacionPropia = myLsgReturn.liquidacion.esLiquidacionPropia
                            End If
                            If myLsgReturn.liquidacion.factorEntSpecified Then
                                lpgfactorEnt = myLsgReturn.liquidacion.factorEnt
                            End If

                            ' fechaPrecioOperacion has no flag and is always formatted as
                            ' yyyyMMdd.
                            lpgfechaPrecioOperacion = myLsgReturn.liquidacion.fechaPrecioOperacion.ToString("yyyyMMdd")
                            lpgliquidaCorredor = myLsgReturn.liquidacion.liquidaCorredor.ToString
                            lpgnroActComprador = myLsgReturn.liquidacion.nroActComprador.ToString
                            lpgnroIngBrutoComprador = myLsgReturn.liquidacion.nroIngBrutoComprador.ToString
                            If myLsgReturn.liquidacion.nroIngBrutoCorredorSpecified Then
                                lpgnroIngBrutoCorredor = myLsgReturn.liquidacion.nroIngBrutoCorredor.ToString
                            End If

                            lpgnroIngBrutoVendedor = myLsgReturn.liquidacion.nroIngBrutoVendedor.ToString
                            ' The value comes from the reply, not from the caller's cNroOrden.
                            lpgnroOrden = myLsgReturn.liquidacion.nroOrden.ToString
                            lpgprecioFleteTn = myLsgReturn.liquidacion.precioFleteTn
                            lpgprecioRefTn = myLsgReturn.liquidacion.precioRefTn
                            If myLsgReturn.liquidacion.valGradoEntSpecified Then
                                lpgvalGradoEnt = myLsgReturn.liquidacion.valGradoEnt
                            End If

                        End If
                        ' Same rule as in the test branch: write the PDF only with a path and
                        ' bytes, and treat a failed write as error 66.
                        If lpgPDF = "" Or myLsgReturn.pdf Is Nothing Then
                        Else
                            ' The bytes are written without conversion and only after every field
                            ' above has been mapped.
                            File.WriteAllBytes(lpgPDF, myLsgReturn.pdf)
                        End If
                    End If
                Catch ex As Exception
                    ' As in test mode, the fields already mapped keep their values when an
                    ' exception lands here.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    result = False
                End Try
                ' Same rule as in the test branch: a failure to save the XML touches only
                ' strArchivoXMLError.
                If ArchivoXMLRecibido <> "" Then
                    Try
                        ' The serializer is built for the production reply type.
                        Dim xs As New XmlSerializer(GetType(lpgAFIP.LpgLiqConsReturnType))
                        Using writer1 As New StreamWriter(ArchivoXMLRecibido)
                            ' If the service call threw before returning, myLsgReturn is still
                            ' Nothing here.
                            xs.Serialize(writer1, myLsgReturn)
                        End Using
                    Catch Exception As System.Exception
                        ' Only strArchivoXMLError records this failure. result and
                        ' iUltimoNumeroError are unchanged.
                        strArchivoXMLError = Exception.Message
                    End Try
                End If
            End If
        End If
        ' True only when the credentials were set, the service returned a reply, and the mapping
        ' and PDF write finished without an exception.
        Return result
    End Function
End Class
