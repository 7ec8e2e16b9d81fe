' Looks up one primary grain settlement by its COE through a service client and copies the answer
' into members of Factura that callers read afterwards. Settings held on the instance choose the
' path: lpgVersion can hand the whole call to another method, Modo picks the test or production
' client, endpoint URL and error loader, and ProxyUserName, lpgPDF and ArchivoXMLRecibido switch
' on the proxy, the PDF file and the response dump. Before calling, cuit, lpgtoken and lpgSign
' must already hold the credentials. The Boolean result only reports whether the call and the
' mapping ran; rejections from the service arrive through the error loaders.
Imports System.Security.Cryptography.X509Certificates
Imports System.Xml

Partial Public Class Factura

    ''' <summary>
    ''' Consulto para Buscar una liquidacion Primaria de Grano
    ''' </summary>
    ''' <param name="strCOE">txtstrCOE</param>
    Public Function lpgliquidacionXCOEConsultar(strCOE As String) As Boolean
        ' Versions 1 and 2 return the other method's result directly, before any of the resets
        ' below, so on those paths the error fields, item counters, lpgxRespuesta and
        ' xlpgLiquidacion keep whatever this method would otherwise clear. Any other lpgVersion
        ' value, including 0, runs the query inline.
        If lpgVersion = 1 Then Return lsgconsultaxcoe(strCOE)
        If lpgVersion = 2 Then Return cgConsultarXCOE(strCOE)
        ' bResultado starts True so that the credential step below can stop the call; the same
        ' variable is returned at the end of every inline path.
        Dim bResultado As Boolean
        ' Clearing the last error here means that after a False result an empty message and number
        ' 0 can only come from the branch where the service returned Nothing, because that branch
        ' sets neither.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        bResultado = True
        ' The item counters start again from zero on every inline query, so counts left by a
        ' previous consultation do not add to this one.
        lpgListaItemCantidad = 0
        lpgErrorItemCantidad = 0
        ' New lpgxRespuesta and xlpgLiquidacion objects replace the previous ones, so response
        ' fields that are not marked as specified keep the defaults of the new objects instead of
        ' values from an earlier query.
        lpgxRespuesta = New lpgRespuesta
        xlpgLiquidacion = New lpgLiquidacion
        ' These numeric fields of the new settlement object are zeroed explicitly; the mapping
        ' further down writes to the lpg-prefixed members and to this object's opcionales and
        ' certificados arrays, not to these fields.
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
        xlpgLiquidacion.nroOrden = 0
        xlpgLiquidacion.ptoEmision = 0
        xlpgLiquidacion.pesonetoSinCertificado = 0
        ' x and y are shared by all the loops below: x is a list length for deducciones and
        ' retenciones and the loop index for opcionales and certificados, and y is the index for
        ' deducciones and retenciones.
        Dim x, y As Integer
        y = 0

        ' The test and production branches run the same steps with different client namespaces,
        ' endpoint URLs and error loaders (lpgCargarErrores here, lpgCargarErroresReal in
        ' production); keep them in step when changing either.
        If Modo = Factura.modoFiscal.Test Then
            'Autenticacion
            Dim lpgAuth As New lpgAFIPTest.LpgAuthType
            ' CLng throws when cuit cannot be read as a whole number, for example an empty or
            ' non-numeric string; that failure is recorded as error 55 and, because bResultado
            ' becomes False, skips both the service call and the XML dump.
            Try
                lpgAuth.cuit = CLng(cuit)
                lpgAuth.token = lpgtoken
                lpgAuth.sign = lpgSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bResultado = False
            End Try
            If bResultado Then
                ' XLpgRet is set to Nothing before the Try so that the dump after the label still
                ' has a defined value when the call throws or returns nothing.
                Dim XLpgRet As lpgAFIPTest.LpgLiqConsReturnType
                XLpgRet = Nothing
                'Consulta Real
                Dim oLiquidacionPrimariaGrano As lpgAFIPTest.LpgService

                ' Any exception from here to the end of the mapping lands in the single handler as
                ' error 66, so a failure partway through, such as a PDF write or a conversion,
                ' leaves the fields copied before it in place and the ones after it untouched.
                Try
                    oLiquidacionPrimariaGrano = New lpgAFIPTest.LpgService
                    oLiquidacionPrimariaGrano.Url = lpgDireccionServicioTestURL
                    ' An empty ProxyUserName leaves the client's proxy as it was created; any
                    ' other value attaches the proxy returned by proxydatos before the call.
                    If ProxyUserName = "" Then
                        'no hay proxy
                    Else
                        oLiquidacionPrimariaGrano.Proxy = proxydatos()
                    End If

                    Dim pdf As lpgAFIP.LpgSiNoType
                    Dim noPDF As Boolean
                    pdf = New lpgAFIP.LpgSiNoType
                    ' An empty lpgPDF path means no document: the flag becomes N and the fourth
                    ' argument False. A path gives S and True, so the service is asked for the PDF
                    ' only when there is a file to write it to.
                    If lpgPDF = "" Then
                        pdf = lpgAFIP.LpgSiNoType.N
                        noPDF = True
                    Else
                        pdf = lpgAFIP.LpgSiNoType.S
                        noPDF = False
                    End If

                    ' strCOE is passed to the service as given; no format or emptiness check is
                    ' made before the call.
                    XLpgRet = oLiquidacionPrimariaGrano.liquidacionXCoeConsultar(lpgAuth, strCOE, pdf, Not noPDF)

                    ' A Nothing response skips all mapping and jumps to the XML save with bResultado
                    ' False. No error number or message is set in this case, so iUltimoNumeroError
                    ' stays 0.
                    If XLpgRet Is Nothing Then
                        bResultado = False
                        GoTo salto
                    End If
                    ' True here means only that the service answered. Rejections reported in
                    ' errores or erroresFormato are loaded below but leave bResultado True, so callers
                    ' must check the loaded errors as well as the return value.
                    bResultado = True
                    ' The PDF is written only when a path was configured and the response carried
                    ' bytes. WriteAllBytes creates or replaces the file, and an I/O failure here
                    ' goes to the error 66 handler before any errors or data are loaded.
                    If lpgPDF = "" Or XLpgRet.pdf Is Nothing Then
                        'no genera archivo
                    Else
                        System.IO.File.WriteAllBytes(lpgPDF, XLpgRet.pdf)
                    End If
                    ' Each error list is passed to lpgCargarErrores tagged by its kind, general
                    ' errors before format errors; a list that is absent from the response is
                    ' skipped rather than passed as Nothing.
                    If Not XLpgRet.errores Is Nothing Then lpgCargarErrores(XLpgRet.errores, TipoError.Errores)
                    If Not XLpgRet.erroresFormato Is Nothing Then lpgCargarErrores(XLpgRet.erroresFormato, TipoError.ErroresFormato)
                    If lpgPDF = "" Or XLpgRet.pdf Is Nothing Then
                        'no genero pdf
                    Else
                        System.IO.File.WriteAllBytes(lpgPDF, XLpgRet.pdf)
                    End If

                    'cargo la autorizacion
                    If Not XLpgRet.autorizacion Is Nothing Then
                        ' Each Specified flag tells whether that optional element was present in
                        ' the response; the value is copied only then, so an absent element leaves
                        ' the default that New lpgRespuesta gave the field rather than a zero
                        ' taken from the response.
                        With XLpgRet.autorizacion
                            lpgxRespuesta.codTipoAjuste = .codTipoAjuste
                            lpgxRespuesta.codTipoOperacion = .codTipoOperacion
                            lpgxRespuesta.estado = .estado
                            lpgxRespuesta.nroOrden = .nroOrden
                            ' ptoEmision is turned into text and parsed back with CLng, so its
                            ' value reaches a Long through its string form; text that is not a
                            ' whole number throws and ends the mapping as error 66.
                            lpgxRespuesta.ptoemision = CLng(.ptoEmision.ToString)
                            lpgxRespuesta.numeroContrato = .numeroContrato
                            If .coeSpecified Then lpgxRespuesta.coe = .coe
                            lpgxRespuesta.estado = .estado
                            If .coeAjustadoSpecified Then lpgxRespuesta.coeAjustado = .coeAjustado
                            If .fechaLiquidacionSpecified Then lpgxRespuesta.fechaLiquidacion = .fechaLiquidacion
                            If .importeIvaSpecified Then lpgxRespuesta.importeiva = .importeIva
                            If .nroOpComercialSpecified Then lpgxRespuesta.nroOpComercial = .nroOpComercial
                            If .operacionConIvaSpecified Then lpgxRespuesta.operacionConIva = .operacionConIva
                            If .precioOperacionSpecified Then lpgxRespuesta.precioOperacion = .precioOperacion
                            If .subTotalSpecified Then lpgxRespuesta.subtotal = .subTotal
                            If .totalDeduccionSpecified Then lpgxRespuesta.totalDeduccion = .totalDeduccion
                            If .totalNetoAPagarSpecified Then lpgxRespuesta.totalNetoAPagar = .totalNetoAPagar
                            If .totalOtrasRetencionesSpecified Then lpgxRespuesta.totalOtrasRetenciones = .totalOtrasRetenciones
                            If .totalPagoSegunCondicionSpecified Then lpgxRespuesta.totalPagoSegunCondicion = .totalPagoSegunCondicion
                            If .totalPesoNetoSpecified Then lpgxRespuesta.totalPesoNeto = CDec(.totalPesoNeto)
                            If .totalRetencionSpecified Then lpgxRespuesta.totalRetencion = .totalRetencion
                            If .totalRetencionAfipSpecified Then lpgxRespuesta.totalRetencionAfip = .totalRetencionAfip

                            ' A missing deducciones list counts as zero items. ReDim with x - 1
                            ' then gives an upper bound of -1, which is an empty array, and For 0
                            ' To -1 does not run; with three deductions the array gets bounds 0 to
                            ' 2 and is filled in response order.
                            If .deducciones Is Nothing Then
                                x = 0
                            Else
                                x = .deducciones.Length
                            End If
                            ReDim lpgxRespuesta.deducciones(x - 1)
                            For y = 0 To x - 1
                                lpgxRespuesta.deducciones(y).alicuotaIva = Convert.ToDouble(.deducciones(y).deduccion.alicuotaIva)
                                lpgxRespuesta.deducciones(y).codigoConcepto = .deducciones(y).deduccion.codigoConcepto
                                lpgxRespuesta.deducciones(y).detalleAclaratorio = .deducciones(y).deduccion.detalleAclaratorio
                                lpgxRespuesta.deducciones(y).importeDeduccion = .deducciones(y).importeDeduccion
                                lpgxRespuesta.deducciones(y).importeIva = .deducciones(y).importeIva
                                If .deducciones(y).deduccion.baseCalculoSpecified Then lpgxRespuesta.deducciones(y).baseCalculo = Convert.ToDouble(.deducciones(y).deduccion.baseCalculo)
                                If .deducciones(y).deduccion.comisionGastosAdmSpecified Then lpgxRespuesta.deducciones(y).comisionGastosAdm = Convert.ToDouble(.deducciones(y).deduccion.comisionGastosAdm)
                                If .deducciones(y).deduccion.diasAlmacenajeSpecified Then lpgxRespuesta.deducciones(y).diasAlmacenaje = .deducciones(y).deduccion.diasAlmacenaje
                                If .deducciones(y).deduccion.precioPKGdiarioSpecified Then lpgxRespuesta.deducciones(y).precioPKGdiario = Convert.ToDouble(.deducciones(y).deduccion.precioPKGdiario)
                            Next

                            ' Retenciones use the same sizing rule as deducciones: Nothing or an
                            ' empty list gives an empty array, and element y mirrors response
                            ' element y.
                            If .retenciones Is Nothing Then
                                x = 0
                            Else
                                x = .retenciones.Length
                            End If
                            ReDim lpgxRespuesta.retenciones(x - 1)
                            For y = 0 To x - 1
                                ' The rate, concept, detail and amount are copied for every
                                ' retention, while the base and the certificate date, amount and
                                ' number are copied only when flagged as present.
                                lpgxRespuesta.retenciones(y).alicuota = Convert.ToDouble(.retenciones(y).retencion.alicuota)
                                lpgxRespuesta.retenciones(y).codigoConcepto = .retenciones(y).retencion.codigoConcepto
                                lpgxRespuesta.retenciones(y).detalleAclaratorio = .retenciones(y).retencion.detalleAclaratorio
                                lpgxRespuesta.retenciones(y).importeretencion = .retenciones(y).importeRetencion
                                If .retenciones(y).retencion.baseCalculoSpecified Then lpgxRespuesta.retenciones(y).baseCalculo = Convert.ToDouble(.retenciones(y).retencion.baseCalculo)
                                If .retenciones(y).retencion.fechaCertificadoRetencionSpecified Then lpgxRespuesta.retenciones(y).fechaCertificadoRetencion = .retenciones(y).retencion.fechaCertificadoRetencion
                                If .retenciones(y).retencion.importeCertificadoRetencionSpecified Then lpgxRespuesta.retenciones(y).importecertificadoretencion = Convert.ToDouble(.retenciones(y).retencion.importeCertificadoRetencion)
                                If .retenciones(y).retencion.nroCertificadoRetencionSpecified Then lpgxRespuesta.retenciones(y).nrocertificadoretencion = .retenciones(y).retencion.nroCertificadoRetencion
                            Next

                        End With
                    End If
                    'cargo la liquidacion
                    If Not XLpgRet.liquidacion Is Nothing Then

                        ' Both opcionales and certificados are sized to the response length, or to
                        ' an empty array when the list is absent, before their loops. Each pass
                        ' sets lpgIndiceItem to the item's position first and then assigns the
                        ' per-item members from that item, in the same order for every item.
                        If XLpgRet.liquidacion.opcionales Is Nothing Then
                            ReDim xlpgLiquidacion.opcionales(-1)
                        Else
                            ReDim xlpgLiquidacion.opcionales(XLpgRet.liquidacion.opcionales.Length - 1)
                            For x = 0 To XLpgRet.liquidacion.opcionales.Length - 1
                                lpgIndiceItem = x
                                lpgopcionCodigo = XLpgRet.liquidacion.opcionales(x).codigo
                                lpgopcionDescripcion = XLpgRet.liquidacion.opcionales(x).descripcion
                            Next
                        End If
                        If XLpgRet.liquidacion.certificados Is Nothing Then
                            ReDim xlpgLiquidacion.certificados(-1)
                        Else
                            ReDim xlpgLiquidacion.certificados(XLpgRet.liquidacion.certificados.Length - 1)
                            For x = 0 To XLpgRet.liquidacion.certificados.Length - 1
                                lpgIndiceItem = x
                                ' Numeric certificate values are stored as text, and ToString
                                ' without a format uses the current culture; fechaCierre is
                                ' written as year, month and day in eight digits with no
                                ' separators, so callers read all these members as strings.
                                lpgcertificadocampania = XLpgRet.liquidacion.certificados(x).campania.ToString
                                lpgcertificadocodLocalidadProcedencia = XLpgRet.liquidacion.certificados(x).codLocalidadProcedencia.ToString
                                lpgcertificadocodProvProcedencia = XLpgRet.liquidacion.certificados(x).codProvProcedencia.ToString
                                lpgcertificadofechaCierre = XLpgRet.liquidacion.certificados(x).fechaCierre.ToString("yyyyMMdd")
                                lpgcertificadonroCertificadoDeposito = XLpgRet.liquidacion.certificados(x).nroCertificadoDeposito.ToString
                                lpgcertificadopesoNeto = XLpgRet.liquidacion.certificados(x).pesoNeto.ToString
                                lpgcertificadotipoCertificadoDeposito = XLpgRet.liquidacion.certificados(x).tipoCertificadoDeposito
                                ' Only the test branch handles pesoNetoTotalCertificado: when
                                ' present the No flag is False and the value is copied; when
                                ' absent the value is an empty string and the No flag is True, so
                                ' callers can tell a missing total from a present one.
                                If XLpgRet.liquidacion.certificados(x).pesoNetoTotalCertificadoSpecified Then
                                    lpgcertificadoPesoNetoTotalCertificadoNo = False
                                    lpgcertificadoPesoNetoTotalCertificado = XLpgRet.liquidacion.certificados(x).pesoNetoTotalCertificado
                                Else
                                    lpgcertificadoPesoNetoTotalCertificado = ""
                                    lpgcertificadoPesoNetoTotalCertificadoNo = True
                                End If
                            Next
                        End If
                        ' Optional settlement fields are copied only when their Specified flag is
                        ' set; this method does not clear these members beforehand, so an absent
                        ' field keeps whatever value the member already held. Required fields are
                        ' copied every time.
                        If XLpgRet.liquidacion.codLocalidadProcedenciaSinCertificadoSpecified Then lpgcodLocalidadProcedenciaSinCertificado = XLpgRet.liquidacion.codLocalidadProcedenciaSinCertificado
                        If XLpgRet.liquidacion.codProvProcedenciaSinCertificadoSpecified Then lpgcodProvProcedenciaSinCertificado = XLpgRet.liquidacion.codProvProcedenciaSinCertificado
                        If XLpgRet.liquidacion.actuaCorredorSpecified Then lpgactuaCorredor = XLpgRet.liquidacion.actuaCorredor.ToString
                        If XLpgRet.liquidacion.alicIvaOperacionSpecified Then lpgalicIvaOperacion = Convert.ToDouble(XLpgRet.liquidacion.alicIvaOperacion)
                        ' lpgnumerContrato is assigned only in the test branch; the production
                        ' branch still carries the contract number into
                        ' lpgxRespuesta.numeroContrato from autorizacion.
                        lpgnumerContrato = XLpgRet.liquidacion.numeroContrato
                        lpgcampaniaPPal = XLpgRet.liquidacion.campaniaPPal.ToString
                        lpgcodGradoEnt = XLpgRet.liquidacion.codGradoEnt
                        lpgcodGradoRef = XLpgRet.liquidacion.codGradoRef
                        lpgcodGrano = XLpgRet.liquidacion.codGrano.ToString
                        lpgcodLocalidadProcedencia = XLpgRet.liquidacion.codLocalidadProcedencia.ToString
                        lpgcodProvProcedencia = XLpgRet.liquidacion.codProvProcedencia.ToString
                        lpgcodPuerto = XLpgRet.liquidacion.codPuerto
                        lpgcodTipoOperacion = XLpgRet.liquidacion.codTipoOperacion
                        lpgptoEmision = XLpgRet.liquidacion.ptoEmision
                        If XLpgRet.liquidacion.pesoNetoSinCertificadoSpecified Then lpgpesonetosincertificado = XLpgRet.liquidacion.pesoNetoSinCertificado.ToString
                        If XLpgRet.liquidacion.comisionCorredorSpecified Then lpgcomisionCorredor = XLpgRet.liquidacion.comisionCorredor
                        If XLpgRet.liquidacion.contProteicoSpecified Then lpgcontProteico = Convert.ToDouble(XLpgRet.liquidacion.contProteico)
                        lpgcuitComprador = XLpgRet.liquidacion.cuitComprador.ToString
                        If XLpgRet.liquidacion.cuitCorredorSpecified Then lpgcuitCorredor = XLpgRet.liquidacion.cuitCorredor.ToString
                        lpgcuitVendedor = XLpgRet.liquidacion.cuitVendedor.ToString
                        lpgdatosadicionales = XLpgRet.liquidacion.datosAdicionales
                        lpgdesPuertoLocalidad = XLpgRet.liquidacion.desPuertoLocalidad
                        If XLpgRet.liquidacion.esCanjeSpecified Then lpgesCanje = XLpgRet.liquidacion.esCanje.ToString
                        If XLpgRet.liquidacion.esLiquidacionPropiaSpecified Then lpgesLiquidacionPropia = XLpgRet.liquidacion.esLiquidacionPropia
                        If XLpgRet.liquidacion.factorEntSpecified Then lpgfactorEnt = Convert.ToDouble(XLpgRet.liquidacion.factorEnt)
                        ' fechaPrecioOperacion uses the same eight-digit, year-first format as the
                        ' certificate closing date.
                        lpgfechaPrecioOperacion = XLpgRet.liquidacion.fechaPrecioOperacion.ToString("yyyyMMdd")
                        lpgliquidaCorredor = XLpgRet.liquidacion.liquidaCorredor.ToString
                        lpgnroActComprador = XLpgRet.liquidacion.nroActComprador.ToString
                        lpgnroIngBrutoComprador = XLpgRet.liquidacion.nroIngBrutoComprador.ToString
                        If XLpgRet.liquidacion.nroIngBrutoCorredorSpecified Then lpgnroIngBrutoCorredor = XLpgRet.liquidacion.nroIngBrutoCorredor.ToString
                        lpgnroIngBrutoVendedor = XLpgRet.liquidacion.nroIngBrutoVendedor.ToString
                        lpgnroOrden = XLpgRet.liquidacion.nroOrden.ToString
                        lpgprecioFleteTn = Convert.ToDouble(XLpgRet.liquidacion.precioFleteTn)
                        lpgprecioRefTn = Convert.ToDouble(XLpgRet.liquidacion.precioRefTn)
                        If XLpgRet.liquidacion.valGradoEntSpecified Then lpgvalGradoEnt = XLpgRet.liquidacion.valGradoEnt
                    End If
                Catch ex As Exception
                    ' Error 66 covers every failure from building the client onwards, separating
                    ' it from credential failure 55; the exception message is stored as given.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bResultado = False
                End Try
' Control reaches this label after a normal finish, after the error 66 handler, and straight from
' the Nothing branch, so the XML dump runs in all three cases.
salto:
                'xml recibido
                If ArchivoXMLRecibido <> "" Then
                    Try
                        ' The serializer is built for the test namespace's response type, matching
                        ' the object the test client returns; the production branch uses its own
                        ' type.
                        Dim xmlSerial As New System.Xml.Serialization.XmlSerializer(GetType(lpgAFIPTest.LpgLiqConsReturnType))
                        ' A StreamWriter opened with only a path replaces an existing file. A save
                        ' failure sets only strArchivoXMLError and leaves bResultado and the error
                        ' number as they were.
                        Dim writeFileStream As New System.IO.StreamWriter(ArchivoXMLRecibido)
                        xmlSerial.Serialize(writeFileStream, XLpgRet)
                        writeFileStream.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If
        Else 'fin del ambiente de test en lgp

            'Autenticacion
            Dim lpgAuth As New lpgAFIP.LpgAuthType
            ' Same credential step as the test branch, building the production auth object; error
            ' 55 again skips both the call and the dump.
            Try
                lpgAuth.cuit = CLng(cuit)
                lpgAuth.token = lpgtoken
                lpgAuth.sign = lpgSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bResultado = False
            End Try
            If bResultado Then
                Dim XLpgRet As lpgAFIP.LpgLiqConsReturnType
                XLpgRet = Nothing
                'Consulta Real
                Dim oLiquidacionPrimariaGrano As lpgAFIP.LpgService

                Try

                    oLiquidacionPrimariaGrano = New lpgAFIP.LpgService
                    ' The production client differs from the test one in its URL,
                    ' lpgDireccionServicioURL; proxy and PDF flag handling are the same.
                    oLiquidacionPrimariaGrano.Url = lpgDireccionServicioURL
                    If ProxyUserName = "" Then
                        'no hay proxy
                    Else
                        oLiquidacionPrimariaGrano.Proxy = proxydatos()
                    End If

                    Dim pdf As lpgAFIP.LpgSiNoType
                    Dim NoPDF As Boolean
                    pdf = New lpgAFIP.LpgSiNoType
                    If lpgPDF = "" Then
                        pdf = lpgAFIP.LpgSiNoType.N
                        NoPDF = True
                    Else
                        pdf = lpgAFIP.LpgSiNoType.S
                        NoPDF = False
                    End If

                    XLpgRet = oLiquidacionPrimariaGrano.liquidacionXCoeConsultar(lpgAuth, strCOE, pdf, Not NoPDF)

                    ' As in test mode, a Nothing response jumps to the XML save with bResultado False
                    ' and no error number.
                    If XLpgRet Is Nothing Then
                        bResultado = False
                        GoTo salto1
                    End If
                    ' As in the test branch, errors loaded below by lpgCargarErroresReal do not
                    ' change this value.
                    bResultado = True
                    If lpgPDF = "" Or XLpgRet.pdf Is Nothing Then
                        'no genera archivo
                    Else
                        System.IO.File.WriteAllBytes(lpgPDF, XLpgRet.pdf)
                    End If
                    ' Production responses go to lpgCargarErroresReal rather than
                    ' lpgCargarErrores, with the general list loaded before the format list as in
                    ' test mode.
                    If Not XLpgRet.errores Is Nothing Then lpgCargarErroresReal(XLpgRet.errores, TipoError.Errores)
                    If Not XLpgRet.erroresFormato Is Nothing Then lpgCargarErroresReal(XLpgRet.erroresFormato, TipoError.ErroresFormato)
                    If lpgPDF = "" Or XLpgRet.pdf Is Nothing Then
                        'no genero pdf
                    Else
                        System.IO.File.WriteAllBytes(lpgPDF, XLpgRet.pdf)
                    End If

                    'cargo la autorizacion
                    If Not XLpgRet.autorizacion Is Nothing Then
                        ' The autorizacion mapping matches the test branch field for field,
                        ' including the Specified checks and the string round trip for ptoEmision.
                        With XLpgRet.autorizacion
                            lpgxRespuesta.codTipoAjuste = .codTipoAjuste
                            lpgxRespuesta.codTipoOperacion = .codTipoOperacion
                            lpgxRespuesta.estado = .estado
                            lpgxRespuesta.nroOrden = .nroOrden
                            lpgxRespuesta.ptoemision = CLng(.ptoEmision.ToString)
                            lpgxRespuesta.numeroContrato = .numeroContrato
                            If .coeSpecified Then lpgxRespuesta.coe = .coe
                            If .coeAjustadoSpecified Then lpgxRespuesta.coeAjustado = .coeAjustado

                            lpgxRespuesta.estado = .estado
                            If .fechaLiquidacionSpecified Then lpgxRespuesta.fechaLiquidacion = .fechaLiquidacion
                            If .importeIvaSpecified Then lpgxRespuesta.importeiva = .importeIva
                            If .nroOpComercialSpecified Then lpgxRespuesta.nroOpComercial = .nroOpComercial
                            If .operacionConIvaSpecified Then lpgxRespuesta.operacionConIva = .operacionConIva
                            If .precioOperacionSpecified Then lpgxRespuesta.precioOperacion = .precioOperacion
                            If .subTotalSpecified Then lpgxRespuesta.subtotal = .subTotal
                            If .totalDeduccionSpecified Then lpgxRespuesta.totalDeduccion = .totalDeduccion
                            If .totalNetoAPagarSpecified Then lpgxRespuesta.totalNetoAPagar = .totalNetoAPagar
                            If .totalOtrasRetencionesSpecified Then lpgxRespuesta.totalOtrasRetenciones = .totalOtrasRetenciones
                            If .totalPagoSegunCondicionSpecified Then lpgxRespuesta.totalPagoSegunCondicion = .totalPagoSegunCondicion
                            If .totalPesoNetoSpecified Then lpgxRespuesta.totalPesoNeto = CDec(.totalPesoNeto)
                            If .totalRetencionSpecified Then lpgxRespuesta.totalRetencion = .totalRetencion
                            If .totalRetencionAfipSpecified Then lpgxRespuesta.totalRetencionAfip = .totalRetencionAfip

                            ' Same sizing as in the test branch: a missing list gives x = 0 and an
                            ' empty array, so the loop is skipped.
                            If .deducciones Is Nothing Then
                                x = 0
                            Else
                                x = .deducciones.Length
                            End If
                            ReDim lpgxRespuesta.deducciones(x - 1)
                            For y = 0 To x - 1
                                lpgxRespuesta.deducciones(y).alicuotaIva = Convert.ToDouble(.deducciones(y).deduccion.alicuotaIva)
                                lpgxRespuesta.deducciones(y).codigoConcepto = .deducciones(y).deduccion.codigoConcepto
                                lpgxRespuesta.deducciones(y).detalleAclaratorio = .deducciones(y).deduccion.detalleAclaratorio
                                lpgxRespuesta.deducciones(y).importeDeduccion = .deducciones(y).importeDeduccion
                                lpgxRespuesta.deducciones(y).importeIva = .deducciones(y).importeIva
                                If .deducciones(y).deduccion.baseCalculoSpecified Then lpgxRespuesta.deducciones(y).baseCalculo = Convert.ToDouble(.deducciones(y).deduccion.baseCalculo)
                                If .deducciones(y).deduccion.comisionGastosAdmSpecified Then lpgxRespuesta.deducciones(y).comisionGastosAdm = Convert.ToDouble(.deducciones(y).deduccion.comisionGastosAdm)
                                If .deducciones(y).deduccion.diasAlmacenajeSpecified Then lpgxRespuesta.deducciones(y).diasAlmacenaje = .deducciones(y).deduccion.diasAlmacenaje
                                If .deducciones(y).deduccion.precioPKGdiarioSpecified Then lpgxRespuesta.deducciones(y).precioPKGdiario = Convert.ToDouble(.deducciones(y).deduccion.precioPKGdiario)
                            Next

                            If .retenciones Is Nothing Then
                                x = 0
                            Else
                                x = .retenciones.Length
                            End If
                            ReDim lpgxRespuesta.retenciones(x - 1)
                            For y = 0 To x - 1
                                lpgxRespuesta.retenciones(y).alicuota = Convert.ToDouble(.retenciones(y).retencion.alicuota)
                                lpgxRespuesta.retenciones(y).codigoConcepto = .retenciones(y).retencion.codigoConcepto
                                lpgxRespuesta.retenciones(y).detalleAclaratorio = .retenciones(y).retencion.detalleAclaratorio
                                lpgxRespuesta.retenciones(y).importeretencion = .retenciones(y).importeRetencion
                                If .retenciones(y).retencion.baseCalculoSpecified Then lpgxRespuesta.retenciones(y).baseCalculo = Convert.ToDouble(.retenciones(y).retencion.baseCalculo)
                                If .retenciones(y).retencion.fechaCertificadoRetencionSpecified Then lpgxRespuesta.retenciones(y).fechaCertificadoRetencion = .retenciones(y).retencion.fechaCertificadoRetencion
                                If .retenciones(y).retencion.importeCertificadoRetencionSpecified Then lpgxRespuesta.retenciones(y).importecertificadoretencion = Convert.ToDouble(.retenciones(y).retencion.importeCertificadoRetencion)
                                If .retenciones(y).retencion.nroCertificadoRetencionSpecified Then lpgxRespuesta.retenciones(y).nrocertificadoretencion = .retenciones(y).retencion.nroCertificadoRetencion
                            Next

                        End With
                    End If
                    'cargo la liquidacion
                    If Not XLpgRet.liquidacion Is Nothing Then

                        ' Opcionales and certificados are handled as in the test branch, except
                        ' that certificates here never read pesoNetoTotalCertificado, so those two
                        ' certificate members are not assigned on this path.
                        If XLpgRet.liquidacion.opcionales Is Nothing Then
                            ReDim xlpgLiquidacion.opcionales(-1)
                        Else
                            ReDim xlpgLiquidacion.opcionales(XLpgRet.liquidacion.opcionales.Length - 1)
                            For x = 0 To XLpgRet.liquidacion.opcionales.Length - 1
                                lpgIndiceItem = x
                                lpgopcionCodigo = XLpgRet.liquidacion.opcionales(x).codigo
                                lpgopcionDescripcion = XLpgRet.liquidacion.opcionales(x).descripcion
                            Next
                        End If
                        If XLpgRet.liquidacion.certificados Is Nothing Then
                            ReDim xlpgLiquidacion.certificados(-1)
                        Else
                            ReDim xlpgLiquidacion.certificados(XLpgRet.liquidacion.certificados.Length - 1)
                            For x = 0 To XLpgRet.liquidacion.certificados.Length - 1
                                lpgIndiceItem = x
                                lpgcertificadocampania = XLpgRet.liquidacion.certificados(x).campania.ToString
                                lpgcertificadocodLocalidadProcedencia = XLpgRet.liquidacion.certificados(x).codLocalidadProcedencia.ToString
                                lpgcertificadocodProvProcedencia = XLpgRet.liquidacion.certificados(x).codProvProcedencia.ToString
                                lpgcertificadofechaCierre = XLpgRet.liquidacion.certificados(x).fechaCierre.ToString("yyyyMMdd")
                                lpgcertificadonroCertificadoDeposito = XLpgRet.liquidacion.certificados(x).nroCertificadoDeposito.ToString
                                lpgcertificadopesoNeto = XLpgRet.liquidacion.certificados(x).pesoNeto.ToString
                                lpgcertificadotipoCertificadoDeposito = XLpgRet.liquidacion.certificados(x).tipoCertificadoDeposito
                            Next
                        End If
                        ' The assignments come in a different order from the test branch, but each
                        ' member is written from the same source field under the same Specified
                        ' rule.
                        If XLpgRet.liquidacion.actuaCorredorSpecified Then lpgactuaCorredor = XLpgRet.liquidacion.actuaCorredor.ToString
                        If XLpgRet.liquidacion.alicIvaOperacionSpecified Then lpgalicIvaOperacion = Convert.ToDouble(XLpgRet.liquidacion.alicIvaOperacion)
                        If XLpgRet.liquidacion.codLocalidadProcedenciaSinCertificadoSpecified Then lpgcodLocalidadProcedenciaSinCertificado = XLpgRet.liquidacion.codLocalidadProcedenciaSinCertificado
                        If XLpgRet.liquidacion.codProvProcedenciaSinCertificadoSpecified Then lpgcodProvProcedenciaSinCertificado = XLpgRet.liquidacion.codProvProcedenciaSinCertificado
                        lpgcampaniaPPal = XLpgRet.liquidacion.campaniaPPal.ToString
                        lpgcodGradoEnt = XLpgRet.liquidacion.codGradoEnt
                        lpgcodGradoRef = XLpgRet.liquidacion.codGradoRef
                        lpgcodGrano = XLpgRet.liquidacion.codGrano.ToString
                        lpgcodLocalidadProcedencia = XLpgRet.liquidacion.codLocalidadProcedencia.ToString
                        lpgcodProvProcedencia = XLpgRet.liquidacion.codProvProcedencia.ToString
                        lpgcodPuerto = XLpgRet.liquidacion.codPuerto
                        lpgcodTipoOperacion = XLpgRet.liquidacion.codTipoOperacion
                        lpgptoEmision = XLpgRet.liquidacion.ptoEmision
                        If XLpgRet.liquidacion.pesoNetoSinCertificadoSpecified Then lpgpesonetosincertificado = XLpgRet.liquidacion.pesoNetoSinCertificado.ToString
                        If XLpgRet.liquidacion.comisionCorredorSpecified Then lpgcomisionCorredor = XLpgRet.liquidacion.comisionCorredor
                        If XLpgRet.liquidacion.contProteicoSpecified Then lpgcontProteico = Convert.ToDouble(XLpgRet.liquidacion.contProteico)
                        lpgcuitComprador = XLpgRet.liquidacion.cuitComprador.ToString
                        If XLpgRet.liquidacion.cuitCorredorSpecified Then lpgcuitCorredor = XLpgRet.liquidacion.cuitCorredor.ToString
                        lpgcuitVendedor = XLpgRet.liquidacion.cuitVendedor.ToString
                        lpgdatosadicionales = XLpgRet.liquidacion.datosAdicionales
                        lpgdesPuertoLocalidad = XLpgRet.liquidacion.desPuertoLocalidad
                        If XLpgRet.liquidacion.esCanjeSpecified Then lpgesCanje = XLpgRet.liquidacion.esCanje.ToString
                        If XLpgRet.liquidacion.esLiquidacionPropiaSpecified Then lpgesLiquidacionPropia = XLpgRet.liquidacion.esLiquidacionPropia
                        If XLpgRet.liquidacion.factorEntSpecified Then lpgfactorEnt = Convert.ToDouble(XLpgRet.liquidacion.factorEnt)
                        ' Dates and numeric codes are stored as text here exactly as in the test
                        ' branch.
                        lpgfechaPrecioOperacion = XLpgRet.liquidacion.fechaPrecioOperacion.ToString("yyyyMMdd")
                        lpgliquidaCorredor = XLpgRet.liquidacion.liquidaCorredor.ToString
                        lpgnroActComprador = XLpgRet.liquidacion.nroActComprador.ToString
                        lpgnroIngBrutoComprador = XLpgRet.liquidacion.nroIngBrutoComprador.ToString
                        If XLpgRet.liquidacion.nroIngBrutoCorredorSpecified Then lpgnroIngBrutoCorredor = XLpgRet.liquidacion.nroIngBrutoCorredor.ToString
                        lpgnroIngBrutoVendedor = XLpgRet.liquidacion.nroIngBrutoVendedor.ToString
                        lpgnroOrden = XLpgRet.liquidacion.nroOrden.ToString
                        lpgprecioFleteTn = Convert.ToDouble(XLpgRet.liquidacion.precioFleteTn)
                        lpgprecioRefTn = Convert.ToDouble(XLpgRet.liquidacion.precioRefTn)
                        If XLpgRet.liquidacion.valGradoEntSpecified Then lpgvalGradoEnt = XLpgRet.liquidacion.valGradoEnt
                    End If
                Catch ex As Exception
                    ' Same error 66 handling as in test mode; it also catches a failed PDF write
                    ' and any conversion failure in the mapping.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bResultado = False
                End Try
' Reached on success, after error 66, or from the Nothing branch; the dump below serializes the
' production response type.
salto1:
                'xml recibido
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim xmlSerial As New System.Xml.Serialization.XmlSerializer(GetType(lpgAFIP.LpgLiqConsReturnType))
                        Dim writeFileStream As New System.IO.StreamWriter(ArchivoXMLRecibido)
                        ' The writer is opened with only a path, so an existing file at
                        ' ArchivoXMLRecibido is replaced.
                        xmlSerial.Serialize(writeFileStream, XLpgRet)
                        writeFileStream.Close()
                    Catch ex As Exception
                        ' Only strArchivoXMLError records a save failure; bResultado is unchanged.
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If
        End If
        ' Returns False after a credential failure (55), an exception (66) or a Nothing response
        ' (number 0); otherwise True, even when the service reported errors.
        Return bResultado
    End Function

End Class
