Option Explicit On
Imports WSAFIPFE.AppSettingsReader
Imports System.IO
Imports System.Xml
Imports System.Security
Imports System.Security.Cryptography
Imports System.Security.Cryptography.X509Certificates

Partial Public Class Factura


    ''' <summary>
    ''' Sends the unified settlement adjustment to the web service. It returns True only when the
    ''' request was built and the call returned a response object. Errors reported inside that
    ''' response do not make it return False; they are loaded into the error list, so callers must
    ''' check that list as well. On False, iUltimoNumeroError holds 55 when the credentials could
    ''' not be filled and 7 when an exception ended the build, the call or the reading of the
    ''' response. It stays 0 when the service returned no response.
    ''' </summary>
    Function lpgliquidacionAjustarUnificado() As Boolean
        ' Version 1 goes to lsgAjustarXCoe and returns its result before any state here is reset.
        If Me.lpgVersion = 1 Then Return lsgAjustarXCoe()
        ' Reset so that a message, error number or list left from an earlier call is not taken as
        ' this call's.
        strUltimoMensajeError = ""
        ' Zero means no error. Within this method, the only values assigned here are 55 in the
        ' credential Catch and 7 in the outer Catch, in either branch.
        iUltimoNumeroError = 0
        ' Starts True. Per branch it is set False in only three places: the credential Catch, a
        ' Nothing response and the outer Catch. A failed file write and service-reported errors
        ' both leave it True.
        Dim resultado As Boolean = True
        ' Nothing between here and the credential step touches these two counts. A return with
        ' error 55 therefore leaves both at zero.
        Me.lpgListaItemCantidad = 0
        lpgErrorItemCantidad = 0

        ' Cleared so that a failed call leaves no earlier response behind.
        lpgxRespuesta = Nothing
        ' Only the test-branch holder is cleared here. lpgRespuestaAjusteReal is not reset by this
        ' method and changes only when a production response carries an adjustment.
        lpgRespuestaAjuste = Nothing

        ' The test and production services use separate generated proxy namespaces whose types
        ' cannot be mixed, so the whole build is written twice. Any change to one branch must be
        ' repeated in the other.
        If Modo = modoFiscal.Test Then
            ' The object is created outside the Try. Only reading cuit, lpgtoken and lpgSign, and
            ' copying them into the three properties below, can raise the exception that leads to
            ' error 55.
            Dim lpgAuth As New lpgAFIPTest.LpgAuthType
            ' Filling the credentials is the only step that gives error 55. On failure the request
            ' is neither built nor sent.
            Try
                ' The values are copied as they stand. Nothing in this method checks whether cuit,
                ' token or sign are empty before the request is sent.
                lpgAuth.cuit = cuit
                lpgAuth.token = Me.lpgtoken
                lpgAuth.sign = Me.lpgSign

            Catch excepcionAfip As Exception
                ' With error 55 the If below skips the whole build, no file is written, and the
                ' method returns False carrying this exception's message.
                iUltimoNumeroError = 55
                strUltimoMensajeError = excepcionAfip.Message
                resultado = False
            End Try
            ' This gates everything that follows on the credential step. When resultado is False,
            ' control falls straight through to the final Return.
            If resultado Then

                ' One Try covers the build, the request files, the service call and the copying of
                ' results. Any exception not caught by one of the inner Try blocks ends up in the
                ' Catch that sets error 7.
                Try

                    ' The base, credit and debit objects are all created up front. Below, the
                    ' credit and debit objects are replaced by Nothing when their item counts are
                    ' zero, and the fusion object is attached only on its condition.
                    Dim xLiquidacionAjusteUnificado = New lpgAFIPTest.LpgAjusteUnifBaseType
                    Dim lpgAjusteCredito As New lpgAFIPTest.LpgAjusteCreditoType
                    Dim lpgAjusteDebito As New lpgAFIPTest.LpgAjusteDebitoType
                    Dim lpgFusion As New lpgAFIPTest.LpgFusionType
                    ' A new service object is created on every call. The URL and proxy set below
                    ' therefore belong to this call only and are not shared with any earlier one.
                    Dim lpgService As New lpgAFIPTest.LpgService


                    ' The test endpoint is read from lpgDireccionServicioTestURL. The production
                    ' branch reads lpgDireccionServicioURL instead, and the mode check above is
                    ' the only thing choosing between them.
                    lpgService.Url = Me.lpgDireccionServicioTestURL
                    ' The proxy is set only when a proxy user name is given; otherwise the service
                    ' object keeps its default proxy.
                    If Me.ProxyUserName = "" Then
                    Else
                        ' proxydatos is called only in this case. Its proxy object is built again
                        ' on each call that has a non-empty proxy user name.
                        lpgService.Proxy = proxydatos()
                    End If
                    ' These five base fields are copied from the class properties as they stand,
                    ' with no range or format checks. Whatever the caller set is what the service
                    ' receives.
                    xLiquidacionAjusteUnificado.codLocalidad = Me.lpgcodLocalidadProcedencia
                    xLiquidacionAjusteUnificado.codProv = Me.lpgcodProvProcedencia
                    xLiquidacionAjusteUnificado.nroOrden = Me.lpgnroOrden
                    xLiquidacionAjusteUnificado.ptoEmision = Me.lpgptoEmision
                    xLiquidacionAjusteUnificado.coeAjustado = Me.lpgcoeAjustado
                    ' The fusion block is sent only when nroActividad is neither empty nor "0";
                    ' otherwise fusion stays Nothing. A value in nroIngBrutos alone never causes
                    ' it to be sent.
                    If Me.lpgFusionnroActividad = "" Or Me.lpgFusionnroActividad = "0" Then
                    Else
                        ' A Nothing string compares equal to "" in Visual Basic, so a Nothing
                        ' nroActividad also skips this block. When the block runs, nroIngBrutos is
                        ' copied with whatever it holds, empty included.
                        lpgFusion.nroActividad = Me.lpgFusionnroActividad
                        lpgFusion.nroIngBrutos = Me.lpgFusionnroIngBrutos
                        xLiquidacionAjusteUnificado.fusion = lpgFusion
                    End If
                    Dim certificado As lpgAFIPTest.LpgCertType
                    ' Worked example: with lpgcertificadosItemCantidad = 2, the Else branch builds
                    ' an array of two, reads position 0 and then position 1, and attaches it. With
                    ' 0, the base part goes out with no certificate list.
                    If Me.lpgcertificadosItemCantidad = 0 Then
                        Dim lpgCertificados() As lpgAFIPTest.LpgCertType = Nothing
                        xLiquidacionAjusteUnificado.certificados = Nothing

                    Else

                        ' The array bound is the last index, so a count of n gives n elements, 0
                        ' to n-1.
                        Dim lpgCertificados(Me.lpgcertificadosItemCantidad - 1) As lpgAFIPTest.LpgCertType
                        ' i runs from 0 to count - 1. After the loop, lpgIndiceItem is left at the
                        ' last position read, because nothing in this method moves it back.
                        For i = 0 To Me.lpgcertificadosItemCantidad - 1
                            ' A fresh object is needed on each pass. The array stores references,
                            ' so reusing one instance would leave every slot showing the values of
                            ' the last item.
                            certificado = New lpgAFIPTest.LpgCertType
                            ' lpgIndiceItem is set before any per-item property is read for
                            ' position i. Keep it first when adding fields to this or the other
                            ' item loops.
                            Me.lpgIndiceItem = i
                            ' These reads depend on the lpgIndiceItem value set just above.
                            ' Campaign and origin codes are copied without checks.
                            certificado.campania = Me.lpgcertificadocampania
                            certificado.codLocalidadProcedencia = Me.lpgcertificadocodLocalidadProcedencia
                            certificado.codProvProcedencia = Me.lpgcertificadocodProvProcedencia
                            ' ParseExact needs exactly eight digits for year, month and day, with
                            ' no separators. An empty or malformed value throws, which the outer
                            ' Catch turns into error 7, and no request is sent.
                            certificado.fechaCierre = DateTime.ParseExact(Me.lpgcertificadofechaCierre, "yyyyMMdd", Nothing)
                            certificado.nroCertificadoDeposito = Me.lpgcertificadonroCertificadoDeposito
                            certificado.pesoNeto = Me.lpgcertificadopesoNeto
                            ' XmlSerializer writes a value-type element only when its matching
                            ' Specified flag is True. The No property therefore drops
                            ' pesoNetoTotalCertificado from the request, even though the value is
                            ' still assigned below.
                            If Me.lpgcertificadoPesoNetoTotalCertificadoNo Then
                                certificado.pesoNetoTotalCertificadoSpecified = False
                            Else
                                certificado.pesoNetoTotalCertificadoSpecified = True
                            End If
                            ' The Specified flag and the value are independent properties. The
                            ' serializer reads both only when the object is written, so assigning
                            ' the value after the flag changes nothing.
                            certificado.pesoNetoTotalCertificado = Me.lpgcertificadoPesoNetoTotalCertificado
                            certificado.tipoCertificadoDeposito = Me.lpgcertificadotipoCertificadoDeposito
                            ' Slot i is filled in the same pass that set lpgIndiceItem to i. The
                            ' array order therefore matches the caller's item order.
                            lpgCertificados(i) = certificado
                        Next
                        xLiquidacionAjusteUnificado.certificados = lpgCertificados
                    End If
                    ' With no debit items the debit part is passed as Nothing, and none of the
                    ' debit lists below are read.
                    If Me.lpgdebitoItemcantidad = 0 Then
                        ' The debit object created at the top is dropped here. The debit request
                        ' file and the service call both receive Nothing for the debit part.
                        lpgAjusteDebito = Nothing
                    Else
                        ' lpgImputacion is 1 while the debit part and its lists are filled. The
                        ' credit block reads the same count and per-item properties with it set to
                        ' -1, so those reads must stay inside their own block.
                        Me.lpgImputacion = 1

                        ' The debit header comes from the single xlpgDebito object, not from
                        ' per-item properties, so lpgIndiceItem plays no part in these copies.
                        lpgAjusteDebito.conceptoImporteIva0 = Me.xlpgDebito.conceptoImporteIva0
                        lpgAjusteDebito.conceptoImporteIva105 = Me.xlpgDebito.conceptoImporteIva105
                        lpgAjusteDebito.conceptoImporteIva21 = Me.xlpgDebito.conceptoImporteIva21
                        lpgAjusteDebito.datosAdicionales = Me.xlpgDebito.datosadicionales
                        lpgAjusteDebito.importeAjustarIva0 = Me.xlpgDebito.importeAjustarIva0
                        lpgAjusteDebito.importeAjustarIva21 = Me.xlpgDebito.importeAjustarIva21
                        lpgAjusteDebito.importeAjustarIva105 = Me.xlpgDebito.importeAjustarIva105
                        ' codGrado and the three differences for weight, freight and price have no
                        ' omit flag set in this code. Only the three importe values, valGrado and
                        ' factor get a Specified assignment below.
                        lpgAjusteDebito.codGrado = Me.xlpgDebito.codGrado
                        lpgAjusteDebito.datosAdicionales = Me.xlpgDebito.datosadicionales
                        lpgAjusteDebito.diferenciaPesoNeto = Me.xlpgDebito.diferenciaPesoNeto
                        lpgAjusteDebito.diferenciaPrecioFleteTn = Me.xlpgDebito.diferenciaPrecioFleteTn
                        lpgAjusteDebito.diferenciaPrecioOperacion = Me.xlpgDebito.diferenciaPrecioOperacion
                        lpgAjusteDebito.factor = Me.xlpgDebito.factor
                        lpgAjusteDebito.valGrado = Me.xlpgDebito.valGrado

                        ' Each No flag leaves its element out of the XML. The value assigned above
                        ' is then ignored rather than sent as zero.
                        lpgAjusteDebito.importeAjustarIva0Specified = Not Me.xlpgDebito.importeAjustarIva0No
                        ' For example, importeAjustarIva105No = True gives
                        ' importeAjustarIva105Specified = False. The importeAjustarIva105 value
                        ' copied above is then left out even when it is not zero.
                        lpgAjusteDebito.importeAjustarIva105Specified = Not Me.xlpgDebito.importeAjustarIva105No
                        lpgAjusteDebito.importeAjustarIva21Specified = Not Me.xlpgDebito.importeAjustarIva21No
                        lpgAjusteDebito.valGradoSpecified = Not Me.xlpgDebito.valGradoNo
                        lpgAjusteDebito.factorSpecified = Not Me.xlpgDebito.factorNo

                        ' This variable is declared inside the debit block. The credit block
                        ' declares its own variable of the same name, so the two parts never share
                        ' an item object.
                        Dim opcional As lpgAFIPTest.LpgCodigoDescripcionType
                        ' Opcionales, retenciones, deducciones and weight-adjusted certificates
                        ' are attached to the debit part here and to the credit part in the next
                        ' block. A zero count leaves the list Nothing rather than an empty array.
                        If Me.lpgopcionalesItemCantidad = 0 Then
                            Dim lpgOpcionales() As lpgAFIPTest.LpgCodigoDescripcionType = Nothing
                            lpgAjusteDebito.opcionales = Nothing

                        Else

                            ' Example: a count of 4 gives an upper bound of 3 and slots 0 to 3.
                            ' Each slot is filled after lpgIndiceItem is moved to that slot.
                            Dim lpgOpcionales(Me.lpgopcionalesItemCantidad - 1) As lpgAFIPTest.LpgCodigoDescripcionType
                            For i = 0 To Me.lpgopcionalesItemCantidad - 1
                                opcional = New lpgAFIPTest.LpgCodigoDescripcionType
                                Me.lpgIndiceItem = i
                                ' Code and description are read at the current index. Nothing here
                                ' checks them for empty or duplicate values.
                                opcional.codigo = Me.lpgopcionCodigo
                                opcional.descripcion = Me.lpgopcionDescripcion
                                lpgOpcionales(i) = opcional
                            Next
                            lpgAjusteDebito.opcionales = lpgOpcionales
                        End If
                        Dim retencion As lpgAFIPTest.LpgRetencionType
                        If Me.lpgretencionesItemCantidad = 0 Then
                            Dim lpgRetenciones() As lpgAFIPTest.LpgRetencionType = Nothing
                            lpgAjusteDebito.retenciones = Nothing

                        Else

                            ' Retentions follow the same count-then-loop pattern as the
                            ' opcionales. A count of zero sends no retention list for the debit
                            ' part.
                            Dim lpgRetenciones(Me.lpgretencionesItemCantidad - 1) As lpgAFIPTest.LpgRetencionType
                            For i = 0 To Me.lpgretencionesItemCantidad - 1
                                retencion = New lpgAFIPTest.LpgRetencionType
                                Me.lpgIndiceItem = i
                                ' Alicuota, concept code and detail are copied first. The four
                                ' optional values are then copied whether or not their No flags
                                ' are set.
                                retencion.alicuota = Me.lpgretencionalicuota
                                retencion.baseCalculo = Me.lpgretencionbaseCalculo
                                retencion.codigoConcepto = Me.lpgretencioncodigoConcepto
                                retencion.detalleAclaratorio = Me.lpgretenciondetalleAclaratorio
                                ' The date is parsed even when
                                ' lpgretencionfechaCertificadoRetencionNo is True. The property
                                ' must therefore hold a valid yyyyMMdd date even for a retention
                                ' whose date is left out.
                                retencion.fechaCertificadoRetencion = DateTime.ParseExact(Me.lpgretencionfechaCertificadoRetencion, "yyyyMMdd", Nothing)
                                ' Amount and certificate number are assigned even when their No
                                ' flags later drop them from the XML.
                                retencion.importeCertificadoRetencion = Me.lpgretencionimportecertificadoretencion
                                retencion.nroCertificadoRetencion = Me.lpgretencionnrocertificadoretencion


                                ' Base, date, amount and certificate number are optional in the
                                ' request. Alicuota, concept code and detail are always assigned.
                                retencion.baseCalculoSpecified = Not Me.lpgretencionbaseCalculoNo
                                retencion.fechaCertificadoRetencionSpecified = Not Me.lpgretencionfechaCertificadoRetencionNo
                                retencion.importeCertificadoRetencionSpecified = Not Me.lpgretencionimportecertificadoretencionNo
                                retencion.nroCertificadoRetencionSpecified = Not Me.lpgretencionnrocertificadoretencionNo


                                lpgRetenciones(i) = retencion
                            Next
                            lpgAjusteDebito.retenciones = lpgRetenciones
                        End If
                        Dim deduccion As lpgAFIPTest.LpgDeduccionType
                        ' Deductions follow the same pattern. Their count and per-item values are
                        ' read while lpgImputacion is at its debit setting.
                        If Me.lpgdeduccionesItemCantidad = 0 Then
                            Dim lpgDeducciones() As lpgAFIPTest.LpgDeduccionType = Nothing
                            lpgAjusteDebito.deducciones = Nothing

                        Else

                            Dim lpgDeducciones(Me.lpgdeduccionesItemCantidad - 1) As lpgAFIPTest.LpgDeduccionType
                            For i = 0 To Me.lpgdeduccionesItemCantidad - 1
                                deduccion = New lpgAFIPTest.LpgDeduccionType
                                Me.lpgIndiceItem = i
                                ' Seven fields are copied for each deduction, and four of them can
                                ' later be marked as left out.
                                deduccion.alicuotaIva = Me.lpgdeduccionalicuotaIva
                                deduccion.baseCalculo = Me.lpgdeduccionbaseCalculo
                                deduccion.codigoConcepto = Me.lpgdeduccioncodigoConcepto
                                deduccion.comisionGastosAdm = Me.lpgdeduccioncomisionGastosAdm
                                deduccion.detalleAclaratorio = Me.lpgdeducciondetalleAclaratorio
                                ' Storage days and daily price are copied as given. No arithmetic
                                ' is done on them in this method.
                                deduccion.diasAlmacenaje = Me.lpgdeducciondiasAlmacenaje
                                deduccion.precioPKGdiario = Me.lpgdeduccionprecioPKGdiario
                                ' Each No flag leaves the matching optional deduction field out.
                                ' alicuotaIva, codigoConcepto and detalleAclaratorio are always
                                ' assigned.
                                deduccion.baseCalculoSpecified = Not Me.lpgdeduccionbaseCalculoNo
                                deduccion.comisionGastosAdmSpecified = Not Me.lpgdeduccioncomisionGastosAdmNo
                                deduccion.diasAlmacenajeSpecified = Not Me.lpgdeducciondiasAlmacenajeNo
                                deduccion.precioPKGdiarioSpecified = Not Me.lpgdeduccionprecioPKGdiarioNo

                                lpgDeducciones(i) = deduccion
                            Next
                            lpgAjusteDebito.deducciones = lpgDeducciones
                        End If
                        Dim certificadoAjuste As lpgAFIPTest.LpgCertPesoAjusteType
                        ' Each adjusted certificate carries only its COE and adjusted weight, read
                        ' at position i.
                        If Me.lpgAjusteCertificadoItemCantidad = 0 Then
                            Dim lpgAjusteCertificados() As lpgAFIPTest.LpgCertPesoAjusteType = Nothing
                            lpgAjusteDebito.certificados = Nothing

                        Else

                            ' Example: with a count of 1 the array has one slot, and the debit
                            ' part carries a single COE with its adjusted weight.
                            Dim lpgAjusteCertificados(Me.lpgAjusteCertificadoItemCantidad - 1) As lpgAFIPTest.LpgCertPesoAjusteType
                            For i = 0 To Me.lpgAjusteCertificadoItemCantidad - 1
                                certificadoAjuste = New lpgAFIPTest.LpgCertPesoAjusteType
                                Me.lpgIndiceItem = i
                                certificadoAjuste.coe = Me.lpgAjusteCertificadoCOE
                                certificadoAjuste.pesoAjustado = Me.lpgAjusteCertificadoPesoAjustado
                                lpgAjusteCertificados(i) = certificadoAjuste
                            Next
                            ' This sets the debit part's own certificados list. It is separate
                            ' from the base part's certificados, which were filled earlier from a
                            ' different set of properties.
                            lpgAjusteDebito.certificados = lpgAjusteCertificados
                        End If

                    End If
                    ' The credit part is built from xlpgCredito the same way the debit part is
                    ' built from xlpgDebito. A zero count passes it as Nothing.
                    If Me.lpgcreditoItemcantidad = 0 Then
                        ' As with debit, the credit object created at the top is dropped. Both the
                        ' credit request file and the call receive Nothing for the credit part.
                        lpgAjusteCredito = Nothing
                    Else
                        ' Same lists as the debit part, read with lpgImputacion at -1.
                        Me.lpgImputacion = -1

                        ' The credit header mirrors the debit header field for field, reading from
                        ' xlpgCredito. A field added to one header should be added to the other.
                        lpgAjusteCredito.conceptoImporteIva0 = Me.xlpgCredito.conceptoImporteIva0
                        lpgAjusteCredito.conceptoImporteIva105 = Me.xlpgCredito.conceptoImporteIva105
                        lpgAjusteCredito.conceptoImporteIva21 = Me.xlpgCredito.conceptoImporteIva21
                        lpgAjusteCredito.datosAdicionales = Me.xlpgCredito.datosadicionales
                        lpgAjusteCredito.importeAjustarIva0 = Me.xlpgCredito.importeAjustarIva0
                        lpgAjusteCredito.importeAjustarIva21 = Me.xlpgCredito.importeAjustarIva21
                        lpgAjusteCredito.importeAjustarIva105 = Me.xlpgCredito.importeAjustarIva105
                        lpgAjusteCredito.codGrado = Me.xlpgCredito.codGrado
                        lpgAjusteCredito.datosAdicionales = Me.xlpgCredito.datosadicionales
                        lpgAjusteCredito.diferenciaPesoNeto = Me.xlpgCredito.diferenciaPesoNeto
                        lpgAjusteCredito.diferenciaPrecioFleteTn = Me.xlpgCredito.diferenciaPrecioFleteTn
                        lpgAjusteCredito.diferenciaPrecioOperacion = Me.xlpgCredito.diferenciaPrecioOperacion
                        lpgAjusteCredito.factor = Me.xlpgCredito.factor
                        lpgAjusteCredito.valGrado = Me.xlpgCredito.valGrado

                        ' The omit flags for credit are taken from xlpgCredito, independent of the
                        ' debit flags. One part can therefore send a value that the other leaves
                        ' out.
                        lpgAjusteCredito.importeAjustarIva0Specified = Not Me.xlpgCredito.importeAjustarIva0No
                        lpgAjusteCredito.importeAjustarIva105Specified = Not Me.xlpgCredito.importeAjustarIva105No
                        lpgAjusteCredito.importeAjustarIva21Specified = Not Me.xlpgCredito.importeAjustarIva21No
                        lpgAjusteCredito.valGradoSpecified = Not Me.xlpgCredito.valGradoNo
                        lpgAjusteCredito.factorSpecified = Not Me.xlpgCredito.factorNo

                        Dim opcional As lpgAFIPTest.LpgCodigoDescripcionType
                        If Me.lpgopcionalesItemCantidad = 0 Then
                            Dim lpgOpcionales() As lpgAFIPTest.LpgCodigoDescripcionType = Nothing
                            lpgAjusteCredito.opcionales = Nothing

                        Else

                            ' The credit opcionales are built as a separate array and are never
                            ' shared with the debit part, even when both read the same number of
                            ' items.
                            Dim lpgOpcionales(Me.lpgopcionalesItemCantidad - 1) As lpgAFIPTest.LpgCodigoDescripcionType
                            For i = 0 To Me.lpgopcionalesItemCantidad - 1
                                opcional = New lpgAFIPTest.LpgCodigoDescripcionType
                                Me.lpgIndiceItem = i
                                opcional.codigo = Me.lpgopcionCodigo
                                opcional.descripcion = Me.lpgopcionDescripcion
                                lpgOpcionales(i) = opcional
                            Next
                            lpgAjusteCredito.opcionales = lpgOpcionales
                        End If
                        Dim retencion As lpgAFIPTest.LpgRetencionType
                        If Me.lpgretencionesItemCantidad = 0 Then
                            Dim lpgRetenciones() As lpgAFIPTest.LpgRetencionType = Nothing
                            lpgAjusteCredito.retenciones = Nothing

                        Else

                            Dim lpgRetenciones(Me.lpgretencionesItemCantidad - 1) As lpgAFIPTest.LpgRetencionType
                            For i = 0 To Me.lpgretencionesItemCantidad - 1
                                retencion = New lpgAFIPTest.LpgRetencionType
                                ' The index is set before any read, exactly as in the debit loop.
                                ' The reads now happen at the credit setting of lpgImputacion.
                                Me.lpgIndiceItem = i
                                retencion.alicuota = Me.lpgretencionalicuota
                                retencion.baseCalculo = Me.lpgretencionbaseCalculo
                                retencion.codigoConcepto = Me.lpgretencioncodigoConcepto
                                retencion.detalleAclaratorio = Me.lpgretenciondetalleAclaratorio
                                ' The same rule as for debit retentions applies here. The date
                                ' must parse as yyyyMMdd even when its No flag is set, or error 7
                                ' ends the call.
                                retencion.fechaCertificadoRetencion = DateTime.ParseExact(Me.lpgretencionfechaCertificadoRetencion, "yyyyMMdd", Nothing)
                                retencion.importeCertificadoRetencion = Me.lpgretencionimportecertificadoretencion
                                retencion.nroCertificadoRetencion = Me.lpgretencionnrocertificadoretencion


                                retencion.baseCalculoSpecified = Not Me.lpgretencionbaseCalculoNo
                                retencion.fechaCertificadoRetencionSpecified = Not Me.lpgretencionfechaCertificadoRetencionNo
                                retencion.importeCertificadoRetencionSpecified = Not Me.lpgretencionimportecertificadoretencionNo
                                retencion.nroCertificadoRetencionSpecified = Not Me.lpgretencionnrocertificadoretencionNo

                                lpgRetenciones(i) = retencion
                            Next
                            lpgAjusteCredito.retenciones = lpgRetenciones
                        End If
                        Dim deduccion As lpgAFIPTest.LpgDeduccionType
                        If Me.lpgdeduccionesItemCantidad = 0 Then
                            Dim lpgDeducciones() As lpgAFIPTest.LpgDeduccionType = Nothing
                            lpgAjusteCredito.deducciones = Nothing

                        Else

                            ' Example: with 2 deductions the loop reads positions 0 and 1 at the
                            ' credit setting and fills the two slots in that order.
                            Dim lpgDeducciones(Me.lpgdeduccionesItemCantidad - 1) As lpgAFIPTest.LpgDeduccionType
                            For i = 0 To Me.lpgdeduccionesItemCantidad - 1
                                deduccion = New lpgAFIPTest.LpgDeduccionType
                                Me.lpgIndiceItem = i
                                deduccion.alicuotaIva = Me.lpgdeduccionalicuotaIva
                                deduccion.baseCalculo = Me.lpgdeduccionbaseCalculo
                                deduccion.codigoConcepto = Me.lpgdeduccioncodigoConcepto
                                deduccion.comisionGastosAdm = Me.lpgdeduccioncomisionGastosAdm
                                deduccion.detalleAclaratorio = Me.lpgdeducciondetalleAclaratorio
                                deduccion.diasAlmacenaje = Me.lpgdeducciondiasAlmacenaje
                                deduccion.precioPKGdiario = Me.lpgdeduccionprecioPKGdiario

                                deduccion.baseCalculoSpecified = Not Me.lpgdeduccionbaseCalculoNo
                                deduccion.comisionGastosAdmSpecified = Not Me.lpgdeduccioncomisionGastosAdmNo
                                deduccion.diasAlmacenajeSpecified = Not Me.lpgdeducciondiasAlmacenajeNo
                                deduccion.precioPKGdiarioSpecified = Not Me.lpgdeduccionprecioPKGdiarioNo
                                lpgDeducciones(i) = deduccion
                            Next
                            lpgAjusteCredito.deducciones = lpgDeducciones
                        End If
                        Dim certificadoAjuste As lpgAFIPTest.LpgCertPesoAjusteType
                        ' Credit adjusted certificates go to lpgAjusteCredito.certificados.
                        ' Because each block reads the count at its own lpgImputacion setting,
                        ' this list can be Nothing while the debit one is filled.
                        If Me.lpgAjusteCertificadoItemCantidad = 0 Then
                            Dim lpgAjusteCertificados() As lpgAFIPTest.LpgCertPesoAjusteType = Nothing
                            lpgAjusteCredito.certificados = Nothing

                        Else

                            Dim lpgAjusteCertificados(Me.lpgAjusteCertificadoItemCantidad - 1) As lpgAFIPTest.LpgCertPesoAjusteType
                            For i = 0 To Me.lpgAjusteCertificadoItemCantidad - 1
                                certificadoAjuste = New lpgAFIPTest.LpgCertPesoAjusteType
                                Me.lpgIndiceItem = i
                                certificadoAjuste.coe = Me.lpgAjusteCertificadoCOE
                                certificadoAjuste.pesoAjustado = Me.lpgAjusteCertificadoPesoAjustado
                                lpgAjusteCertificados(i) = certificadoAjuste
                            Next
                            lpgAjusteCredito.certificados = lpgAjusteCertificados
                        End If
                    End If
                    ' Put back to 0 before the files are written and the call is made, so the
                    ' value does not outlive the building of the two parts.
                    Me.lpgImputacion = 0
                    ' The request is written as three files before the call, so they exist even
                    ' when the call fails. The base part goes to ArchivoXMLEnviado, the debit part
                    ' to the same name with "2" before the extension, and the credit part with
                    ' "3". For "envio.xml" this gives "envio2.xml" and "envio3.xml". A name
                    ' without a dot gets "d" and "c" appended instead, so "envio" gives "enviod"
                    ' and "envioc".
                    If Me.ArchivoXMLEnviado <> "" Then
                        ' A single Try wraps all three writes. If the base file fails, the debit
                        ' and credit files are not written, yet the method still goes on to call
                        ' the service.
                        Try
                            ' The serializer's type must match the object being written, which
                            ' here is the test-namespace type. Each of the three writes creates
                            ' its own serializer for its own type.
                            Dim serializer As New System.Xml.Serialization.XmlSerializer(GetType(lpgAFIPTest.LpgAjusteUnifBaseType))
                            ' A StreamWriter built from a path creates the file or overwrites an
                            ' existing one. Each call therefore replaces the request files of the
                            ' previous call.
                            Dim writer As New System.IO.StreamWriter(Me.ArchivoXMLEnviado)
                            serializer.Serialize(writer, xLiquidacionAjusteUnificado)
                            writer.Close()
                            ' The last dot marks where the digit is inserted. i is reused for the
                            ' credit file name below.
                            Dim i As Integer = ArchivoXMLEnviado.LastIndexOf(".")
                            Dim cArchivo As String
                            If i < 0 Then
                                cArchivo = ArchivoXMLEnviado & "d"
                            Else
                                ' Example: "req.v1.xml" has its last dot just before "xml", which
                                ' gives "req.v12.xml". Only the last dot counts.
                                cArchivo = Me.ArchivoXMLEnviado.Substring(0, i) & "2." & ArchivoXMLEnviado.Substring(i + 1)
                            End If
                            serializer = New System.Xml.Serialization.XmlSerializer(GetType(lpgAFIPTest.LpgAjusteDebitoType))
                            writer = New System.IO.StreamWriter(cArchivo)
                            serializer.Serialize(writer, lpgAjusteDebito)
                            writer.Close()
                            ' This is recomputed from the same name, so it equals the value found
                            ' above. Only the appended digit or letter differs between the two
                            ' file names.
                            i = ArchivoXMLEnviado.LastIndexOf(".")
                            If i < 0 Then
                                cArchivo = ArchivoXMLEnviado & "c"
                            Else
                                cArchivo = Me.ArchivoXMLEnviado.Substring(0, i) & "3." & ArchivoXMLEnviado.Substring(i + 1)
                            End If
                            serializer = New System.Xml.Serialization.XmlSerializer(GetType(lpgAFIPTest.LpgAjusteCreditoType))
                            writer = New System.IO.StreamWriter(cArchivo)
                            serializer.Serialize(writer, lpgAjusteCredito)
                            writer.Close()
                        Catch excepcionAfip As Exception
                            ' A file error is recorded only in strArchivoXMLError. resultado and
                            ' iUltimoNumeroError are left unchanged, and the call below still
                            ' runs.
                            strArchivoXMLError = excepcionAfip.Message
                        End Try

                    End If

                    ' The service takes the credit part before the debit part, so keep this
                    ' argument order when editing the call. Either part is Nothing when its item
                    ' count was zero.
                    Dim xRes = lpgService.liquidacionAjustarUnificado(lpgAuth, xLiquidacionAjusteUnificado, lpgAjusteCredito, lpgAjusteDebito)
                    ' With no response object this returns False, and the error number and message
                    ' stay as they were reset at the start. Exit Try skips the error loading and
                    ' the result copying below.
                    If xRes Is Nothing Then
                        resultado = False
                        Exit Try
                    End If

                    ' Errors and format errors go into the same list with the same second
                    ' argument. Neither sets resultado to False. The test branch uses
                    ' lpgCargarErrores and the production branch lpgCargarErroresReal, because the
                    ' returned error arrays belong to different proxy namespaces.
                    If xRes.errores IsNot Nothing Then
                        ' Both lists are loaded whenever they are present. A response with both
                        ' kinds fills the list from errores first and then from erroresFormato.
                        Me.lpgCargarErrores(xRes.errores, 0)
                    End If
                    If xRes.erroresFormato IsNot Nothing Then
                        Me.lpgCargarErrores(xRes.erroresFormato, 0)
                    End If

                    ' The response is saved after its errors are loaded and before its data is
                    ' copied. A failure to save only sets strArchivoXMLError.
                    If ArchivoXMLRecibido <> "" Then
                        ' This Try is nested so that a failure to write the response file does not
                        ' reach the outer Catch and does not turn the call into error 7.
                        Try
                            ' Serializing xRes writes the whole returned object, including its
                            ' error arrays, as the proxy delivered it.
                            Dim serializer As New System.Xml.Serialization.XmlSerializer(GetType(lpgAFIPTest.LpgAjusteUnificadoReturnType))
                            Dim writer As New System.IO.StreamWriter(ArchivoXMLRecibido)
                            serializer.Serialize(writer, xRes)
                            writer.Close()

                        Catch excepcionAfip As Exception
                            strArchivoXMLError = excepcionAfip.Message
                        End Try

                    End If
                    ' Results are copied only when the response contains an adjustment.
                    If xRes.ajusteUnificado IsNot Nothing Then
                        ' The test branch keeps the raw adjustment in lpgRespuestaAjuste. The
                        ' production branch keeps it in lpgRespuestaAjusteReal, because the two
                        ' come from different proxy namespaces.
                        lpgRespuestaAjuste = xRes.ajusteUnificado
                        ' codTipoOperacion, ptoEmision, nroOrden and nroContrato are copied for
                        ' every returned adjustment. Only the two COE values depend on Specified
                        ' flags.
                        lpgxRespuesta.codTipoOperacion = xRes.ajusteUnificado.codTipoOperacion
                        ' coe and coeAjustado are copied only when the service marked them as
                        ' present.
                        If xRes.ajusteUnificado.coeSpecified Then
                            lpgxRespuesta.coe = xRes.ajusteUnificado.coe
                        End If
                        If xRes.ajusteUnificado.coeAjustadoSpecified Then
                            lpgxRespuesta.coeAjustado = xRes.ajusteUnificado.coeAjustado
                        End If
                        lpgxRespuesta.ptoemision = xRes.ajusteUnificado.ptoEmision
                        lpgxRespuesta.nroOrden = xRes.ajusteUnificado.nroOrden
                        ' The service's nroContrato is stored under the name numeroContrato.
                        lpgxRespuesta.numeroContrato = xRes.ajusteUnificado.nroContrato
                    End If
                Catch excepcionAfip As Exception
                    ' This catches a FormatException or ArgumentNullException from date parsing,
                    ' failures of the service call itself, and anything raised while reading the
                    ' response.
                    strUltimoMensajeError = excepcionAfip.Message
                    ' The Catch does not touch lpgImputacion or lpgIndiceItem. After error 7 they
                    ' keep the values they held when the exception was raised.
                    iUltimoNumeroError = 7
                    ' Results copied before the exception stay in place, because nothing here
                    ' rolls them back.
                    resultado = False
                End Try

            End If
        Else
            ' Production branch. It follows the same steps as the test branch, but uses lpgAFIP
            ' types, lpgDireccionServicioURL, lpgCargarErroresReal and lpgRespuestaAjusteReal.
            Dim lpgAuth As New lpgAFIP.LpgAuthType
            ' This is the same credential step as in the test branch, using the production
            ' LpgAuthType. A failure here also gives error 55.
            Try
                lpgAuth.cuit = cuit
                lpgAuth.token = Me.lpgtoken
                lpgAuth.sign = Me.lpgSign


            Catch excepcionAfip As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = excepcionAfip.Message
                resultado = False
            End Try
            If resultado Then

                ' From here on, the build mirrors the test branch line for line, with every type
                ' taken from lpgAFIP. A field change made in one branch needs the same change in
                ' the other.
                Try
                    ' All five objects come from the lpgAFIP namespace. The serializers further
                    ' down must also use lpgAFIP types so that they match these objects.
                    Dim xLiquidacionAjusteUnificado = New lpgAFIP.LpgAjusteUnifBaseType
                    Dim lpgAjusteCredito As New lpgAFIP.LpgAjusteCreditoType
                    Dim lpgAjusteDebito As New lpgAFIP.LpgAjusteDebitoType
                    Dim lpgFusion As New lpgAFIP.LpgFusionType
                    Dim lpgService As New lpgAFIP.LpgService


                    ' The production endpoint comes from lpgDireccionServicioURL. The Modo check
                    ' at the top is the only thing that chooses this URL over the test one.
                    lpgService.Url = Me.lpgDireccionServicioURL
                    If Me.ProxyUserName = "" Then
                    Else
                        ' As in the test branch, the proxy is replaced only when a proxy user name
                        ' is set.
                        lpgService.Proxy = proxydatos()
                    End If
                    xLiquidacionAjusteUnificado.codLocalidad = Me.lpgcodLocalidadProcedencia
                    xLiquidacionAjusteUnificado.codProv = Me.lpgcodProvProcedencia
                    xLiquidacionAjusteUnificado.nroOrden = Me.lpgnroOrden
                    xLiquidacionAjusteUnificado.ptoEmision = Me.lpgptoEmision
                    xLiquidacionAjusteUnificado.coeAjustado = Me.lpgcoeAjustado
                    ' This is the same fusion rule as in the test branch: an empty, Nothing or "0"
                    ' activity number skips the block, and only then is nroIngBrutos ignored.
                    If Me.lpgFusionnroActividad = "" Or Me.lpgFusionnroActividad = "0" Then
                    Else
                        lpgFusion.nroActividad = Me.lpgFusionnroActividad
                        lpgFusion.nroIngBrutos = Me.lpgFusionnroIngBrutos
                        xLiquidacionAjusteUnificado.fusion = lpgFusion
                    End If
                    Dim certificado As lpgAFIP.LpgCertType
                    If Me.lpgcertificadosItemCantidad = 0 Then
                        Dim lpgCertificados() As lpgAFIP.LpgCertType = Nothing
                        xLiquidacionAjusteUnificado.certificados = Nothing

                    Else

                        ' Example: a certificate count of 3 gives slots 0, 1 and 2, each read
                        ' after lpgIndiceItem is moved to that slot.
                        Dim lpgCertificados(Me.lpgcertificadosItemCantidad - 1) As lpgAFIP.LpgCertType
                        For i = 0 To Me.lpgcertificadosItemCantidad - 1
                            certificado = New lpgAFIP.LpgCertType
                            Me.lpgIndiceItem = i
                            certificado.campania = Me.lpgcertificadocampania
                            certificado.codLocalidadProcedencia = Me.lpgcertificadocodLocalidadProcedencia
                            certificado.codProvProcedencia = Me.lpgcertificadocodProvProcedencia
                            ' Same eight-digit yyyyMMdd rule as the test branch; a bad date ends
                            ' with error 7 before sending.
                            certificado.fechaCierre = DateTime.ParseExact(Me.lpgcertificadofechaCierre, "yyyyMMdd", Nothing)
                            certificado.nroCertificadoDeposito = Me.lpgcertificadonroCertificadoDeposito
                            certificado.pesoNeto = Me.lpgcertificadopesoNeto
                            ' When the No flag is True, the total weight is left out of the XML,
                            ' though it is still assigned a few lines below.
                            If Me.lpgcertificadoPesoNetoTotalCertificadoNo Then
                                certificado.pesoNetoTotalCertificadoSpecified = False
                            Else
                                certificado.pesoNetoTotalCertificadoSpecified = True
                            End If
                            certificado.pesoNetoTotalCertificado = Me.lpgcertificadoPesoNetoTotalCertificado
                            certificado.tipoCertificadoDeposito = Me.lpgcertificadotipoCertificadoDeposito
                            lpgCertificados(i) = certificado
                        Next
                        xLiquidacionAjusteUnificado.certificados = lpgCertificados
                    End If
                    ' With a zero debit count the production debit part is Nothing, as in the test
                    ' branch.
                    If Me.lpgdebitoItemcantidad = 0 Then
                        lpgAjusteDebito = Nothing
                    Else
                        ' This is set to 1 before the header and lists, so every count and item
                        ' read in this block uses the debit setting.
                        Me.lpgImputacion = 1

                        ' The production debit header is copied from xlpgDebito, the same source
                        ' the test branch uses.
                        lpgAjusteDebito.conceptoImporteIva0 = Me.xlpgDebito.conceptoImporteIva0
                        lpgAjusteDebito.conceptoImporteIva105 = Me.xlpgDebito.conceptoImporteIva105
                        lpgAjusteDebito.conceptoImporteIva21 = Me.xlpgDebito.conceptoImporteIva21
                        lpgAjusteDebito.datosAdicionales = Me.xlpgDebito.datosadicionales
                        lpgAjusteDebito.importeAjustarIva0 = Me.xlpgDebito.importeAjustarIva0
                        lpgAjusteDebito.importeAjustarIva21 = Me.xlpgDebito.importeAjustarIva21
                        lpgAjusteDebito.importeAjustarIva105 = Me.xlpgDebito.importeAjustarIva105
                        lpgAjusteDebito.codGrado = Me.xlpgDebito.codGrado
                        lpgAjusteDebito.datosAdicionales = Me.xlpgDebito.datosadicionales
                        lpgAjusteDebito.diferenciaPesoNeto = Me.xlpgDebito.diferenciaPesoNeto
                        lpgAjusteDebito.diferenciaPrecioFleteTn = Me.xlpgDebito.diferenciaPrecioFleteTn
                        lpgAjusteDebito.diferenciaPrecioOperacion = Me.xlpgDebito.diferenciaPrecioOperacion
                        lpgAjusteDebito.factor = Me.xlpgDebito.factor
                        lpgAjusteDebito.valGrado = Me.xlpgDebito.valGrado

                        ' Each No flag is inverted into its Specified flag. A False No property
                        ' means the value is sent.
                        lpgAjusteDebito.importeAjustarIva0Specified = Not Me.xlpgDebito.importeAjustarIva0No
                        lpgAjusteDebito.importeAjustarIva105Specified = Not Me.xlpgDebito.importeAjustarIva105No
                        lpgAjusteDebito.importeAjustarIva21Specified = Not Me.xlpgDebito.importeAjustarIva21No
                        lpgAjusteDebito.valGradoSpecified = Not Me.xlpgDebito.valGradoNo
                        lpgAjusteDebito.factorSpecified = Not Me.xlpgDebito.factorNo

                        Dim opcional As lpgAFIP.LpgCodigoDescripcionType
                        ' A zero count leaves the production debit opcionales as Nothing rather
                        ' than an empty array.
                        If Me.lpgopcionalesItemCantidad = 0 Then
                            Dim lpgOpcionales() As lpgAFIP.LpgCodigoDescripcionType = Nothing
                            lpgAjusteDebito.opcionales = Nothing

                        Else

                            Dim lpgOpcionales(Me.lpgopcionalesItemCantidad - 1) As lpgAFIP.LpgCodigoDescripcionType
                            For i = 0 To Me.lpgopcionalesItemCantidad - 1
                                opcional = New lpgAFIP.LpgCodigoDescripcionType
                                Me.lpgIndiceItem = i
                                opcional.codigo = Me.lpgopcionCodigo
                                opcional.descripcion = Me.lpgopcionDescripcion
                                lpgOpcionales(i) = opcional
                            Next
                            lpgAjusteDebito.opcionales = lpgOpcionales
                        End If
                        Dim retencion As lpgAFIP.LpgRetencionType
                        If Me.lpgretencionesItemCantidad = 0 Then
                            Dim lpgRetenciones() As lpgAFIP.LpgRetencionType = Nothing
                            lpgAjusteDebito.retenciones = Nothing

                        Else

                            Dim lpgRetenciones(Me.lpgretencionesItemCantidad - 1) As lpgAFIP.LpgRetencionType
                            For i = 0 To Me.lpgretencionesItemCantidad - 1
                                retencion = New lpgAFIP.LpgRetencionType
                                ' The index is moved first so that the retention properties below
                                ' read position i.
                                Me.lpgIndiceItem = i
                                retencion.alicuota = Me.lpgretencionalicuota
                                retencion.baseCalculo = Me.lpgretencionbaseCalculo
                                retencion.codigoConcepto = Me.lpgretencioncodigoConcepto
                                retencion.detalleAclaratorio = Me.lpgretenciondetalleAclaratorio
                                ' Parsed even when the date is flagged as omitted, so it must
                                ' still be a valid yyyyMMdd value.
                                retencion.fechaCertificadoRetencion = DateTime.ParseExact(Me.lpgretencionfechaCertificadoRetencion, "yyyyMMdd", Nothing)
                                ' Amount and number are copied unconditionally, and their flags
                                ' below decide whether they appear in the XML.
                                retencion.importeCertificadoRetencion = Me.lpgretencionimportecertificadoretencion
                                retencion.nroCertificadoRetencion = Me.lpgretencionnrocertificadoretencion


                                retencion.baseCalculoSpecified = Not Me.lpgretencionbaseCalculoNo
                                retencion.fechaCertificadoRetencionSpecified = Not Me.lpgretencionfechaCertificadoRetencionNo
                                retencion.importeCertificadoRetencionSpecified = Not Me.lpgretencionimportecertificadoretencionNo
                                retencion.nroCertificadoRetencionSpecified = Not Me.lpgretencionnrocertificadoretencionNo

                                lpgRetenciones(i) = retencion
                            Next
                            lpgAjusteDebito.retenciones = lpgRetenciones
                        End If
                        Dim deduccion As lpgAFIP.LpgDeduccionType
                        If Me.lpgdeduccionesItemCantidad = 0 Then
                            Dim lpgDeducciones() As lpgAFIP.LpgDeduccionType = Nothing
                            lpgAjusteDebito.deducciones = Nothing

                        Else

                            Dim lpgDeducciones(Me.lpgdeduccionesItemCantidad - 1) As lpgAFIP.LpgDeduccionType
                            ' Deductions are read at the debit setting, one object per position.
                            For i = 0 To Me.lpgdeduccionesItemCantidad - 1
                                deduccion = New lpgAFIP.LpgDeduccionType
                                Me.lpgIndiceItem = i
                                deduccion.alicuotaIva = Me.lpgdeduccionalicuotaIva
                                deduccion.baseCalculo = Me.lpgdeduccionbaseCalculo
                                deduccion.codigoConcepto = Me.lpgdeduccioncodigoConcepto
                                deduccion.comisionGastosAdm = Me.lpgdeduccioncomisionGastosAdm
                                deduccion.detalleAclaratorio = Me.lpgdeducciondetalleAclaratorio
                                deduccion.diasAlmacenaje = Me.lpgdeducciondiasAlmacenaje
                                deduccion.precioPKGdiario = Me.lpgdeduccionprecioPKGdiario
                                ' These four flags mirror the test branch: a True No property
                                ' drops the matching field from the request.
                                deduccion.baseCalculoSpecified = Not Me.lpgdeduccionbaseCalculoNo
                                deduccion.comisionGastosAdmSpecified = Not Me.lpgdeduccioncomisionGastosAdmNo
                                deduccion.diasAlmacenajeSpecified = Not Me.lpgdeducciondiasAlmacenajeNo
                                deduccion.precioPKGdiarioSpecified = Not Me.lpgdeduccionprecioPKGdiarioNo

                                lpgDeducciones(i) = deduccion
                            Next
                            lpgAjusteDebito.deducciones = lpgDeducciones
                        End If
                        Dim certificadoAjuste As lpgAFIP.LpgCertPesoAjusteType
                        If Me.lpgAjusteCertificadoItemCantidad = 0 Then
                            Dim lpgAjusteCertificados() As lpgAFIP.LpgCertPesoAjusteType = Nothing
                            lpgAjusteDebito.certificados = Nothing

                        Else

                            ' The debit adjusted certificates carry only a COE and an adjusted
                            ' weight per position.
                            Dim lpgAjusteCertificados(Me.lpgAjusteCertificadoItemCantidad - 1) As lpgAFIP.LpgCertPesoAjusteType
                            For i = 0 To Me.lpgAjusteCertificadoItemCantidad - 1
                                certificadoAjuste = New lpgAFIP.LpgCertPesoAjusteType
                                Me.lpgIndiceItem = i
                                certificadoAjuste.coe = Me.lpgAjusteCertificadoCOE
                                certificadoAjuste.pesoAjustado = Me.lpgAjusteCertificadoPesoAjustado
                                lpgAjusteCertificados(i) = certificadoAjuste
                            Next
                            lpgAjusteDebito.certificados = lpgAjusteCertificados
                        End If

                    End If
                    ' A zero credit count leaves the production credit part as Nothing.
                    If Me.lpgcreditoItemcantidad = 0 Then
                        lpgAjusteCredito = Nothing
                    Else
                        ' Switching to -1 happens after the debit block, so the debit lists are
                        ' finished before any credit item is read.
                        Me.lpgImputacion = -1

                        ' The credit header is read from xlpgCredito, field for field like the
                        ' debit header.
                        lpgAjusteCredito.conceptoImporteIva0 = Me.xlpgCredito.conceptoImporteIva0
                        lpgAjusteCredito.conceptoImporteIva105 = Me.xlpgCredito.conceptoImporteIva105
                        lpgAjusteCredito.conceptoImporteIva21 = Me.xlpgCredito.conceptoImporteIva21
                        lpgAjusteCredito.datosAdicionales = Me.xlpgCredito.datosadicionales
                        lpgAjusteCredito.importeAjustarIva0 = Me.xlpgCredito.importeAjustarIva0
                        lpgAjusteCredito.importeAjustarIva21 = Me.xlpgCredito.importeAjustarIva21
                        lpgAjusteCredito.importeAjustarIva105 = Me.xlpgCredito.importeAjustarIva105
                        lpgAjusteCredito.codGrado = Me.xlpgCredito.codGrado
                        lpgAjusteCredito.datosAdicionales = Me.xlpgCredito.datosadicionales
                        lpgAjusteCredito.diferenciaPesoNeto = Me.xlpgCredito.diferenciaPesoNeto
                        lpgAjusteCredito.diferenciaPrecioFleteTn = Me.xlpgCredito.diferenciaPrecioFleteTn
                        lpgAjusteCredito.diferenciaPrecioOperacion = Me.xlpgCredito.diferenciaPrecioOperacion
                        lpgAjusteCredito.factor = Me.xlpgCredito.factor
                        lpgAjusteCredito.valGrado = Me.xlpgCredito.valGrado

                        ' The credit omit flags come from xlpgCredito and are independent of the
                        ' debit ones.
                        lpgAjusteCredito.importeAjustarIva0Specified = Not Me.xlpgCredito.importeAjustarIva0No
                        lpgAjusteCredito.importeAjustarIva105Specified = Not Me.xlpgCredito.importeAjustarIva105No
                        lpgAjusteCredito.importeAjustarIva21Specified = Not Me.xlpgCredito.importeAjustarIva21No
                        lpgAjusteCredito.valGradoSpecified = Not Me.xlpgCredito.valGradoNo
                        lpgAjusteCredito.factorSpecified = Not Me.xlpgCredito.factorNo

                        Dim opcional As lpgAFIP.LpgCodigoDescripcionType
                        If Me.lpgopcionalesItemCantidad = 0 Then
                            Dim lpgOpcionales() As lpgAFIP.LpgCodigoDescripcionType = Nothing
                            lpgAjusteCredito.opcionales = Nothing

                        Else

                            ' The credit opcionales get their own array, built from the reads made
                            ' at the credit setting.
                            Dim lpgOpcionales(Me.lpgopcionalesItemCantidad - 1) As lpgAFIP.LpgCodigoDescripcionType
                            For i = 0 To Me.lpgopcionalesItemCantidad - 1
                                opcional = New lpgAFIP.LpgCodigoDescripcionType
                                Me.lpgIndiceItem = i
                                opcional.codigo = Me.lpgopcionCodigo
                                opcional.descripcion = Me.lpgopcionDescripcion
                                lpgOpcionales(i) = opcional
                            Next
                            lpgAjusteCredito.opcionales = lpgOpcionales
                        End If
                        Dim retencion As lpgAFIP.LpgRetencionType
                        If Me.lpgretencionesItemCantidad = 0 Then
                            Dim lpgRetenciones() As lpgAFIP.LpgRetencionType = Nothing
                            lpgAjusteCredito.retenciones = Nothing

                        Else

                            Dim lpgRetenciones(Me.lpgretencionesItemCantidad - 1) As lpgAFIP.LpgRetencionType
                            For i = 0 To Me.lpgretencionesItemCantidad - 1
                                retencion = New lpgAFIP.LpgRetencionType
                                Me.lpgIndiceItem = i
                                retencion.alicuota = Me.lpgretencionalicuota
                                retencion.baseCalculo = Me.lpgretencionbaseCalculo
                                retencion.codigoConcepto = Me.lpgretencioncodigoConcepto
                                retencion.detalleAclaratorio = Me.lpgretenciondetalleAclaratorio
                                ' This uses the same yyyyMMdd parse as everywhere else in this
                                ' method. A blank date on a credit retention ends the call with
                                ' error 7.
                                retencion.fechaCertificadoRetencion = DateTime.ParseExact(Me.lpgretencionfechaCertificadoRetencion, "yyyyMMdd", Nothing)
                                retencion.importeCertificadoRetencion = Me.lpgretencionimportecertificadoretencion
                                retencion.nroCertificadoRetencion = Me.lpgretencionnrocertificadoretencion


                                retencion.baseCalculoSpecified = Not Me.lpgretencionbaseCalculoNo
                                retencion.fechaCertificadoRetencionSpecified = Not Me.lpgretencionfechaCertificadoRetencionNo
                                retencion.importeCertificadoRetencionSpecified = Not Me.lpgretencionimportecertificadoretencionNo
                                retencion.nroCertificadoRetencionSpecified = Not Me.lpgretencionnrocertificadoretencionNo

                                lpgRetenciones(i) = retencion
                            Next
                            lpgAjusteCredito.retenciones = lpgRetenciones
                        End If
                        Dim deduccion As lpgAFIP.LpgDeduccionType
                        If Me.lpgdeduccionesItemCantidad = 0 Then
                            Dim lpgDeducciones() As lpgAFIP.LpgDeduccionType = Nothing
                            lpgAjusteCredito.deducciones = Nothing

                        Else

                            ' Credit deductions are built like debit ones but at the credit
                            ' setting of lpgImputacion.
                            Dim lpgDeducciones(Me.lpgdeduccionesItemCantidad - 1) As lpgAFIP.LpgDeduccionType
                            For i = 0 To Me.lpgdeduccionesItemCantidad - 1
                                deduccion = New lpgAFIP.LpgDeduccionType
                                Me.lpgIndiceItem = i
                                deduccion.alicuotaIva = Me.lpgdeduccionalicuotaIva
                                deduccion.baseCalculo = Me.lpgdeduccionbaseCalculo
                                deduccion.codigoConcepto = Me.lpgdeduccioncodigoConcepto
                                deduccion.comisionGastosAdm = Me.lpgdeduccioncomisionGastosAdm
                                deduccion.detalleAclaratorio = Me.lpgdeducciondetalleAclaratorio
                                deduccion.diasAlmacenaje = Me.lpgdeducciondiasAlmacenaje
                                deduccion.precioPKGdiario = Me.lpgdeduccionprecioPKGdiario

                                deduccion.baseCalculoSpecified = Not Me.lpgdeduccionbaseCalculoNo
                                deduccion.comisionGastosAdmSpecified = Not Me.lpgdeduccioncomisionGastosAdmNo
                                deduccion.diasAlmacenajeSpecified = Not Me.lpgdeducciondiasAlmacenajeNo
                                deduccion.precioPKGdiarioSpecified = Not Me.lpgdeduccionprecioPKGdiarioNo
                                lpgDeducciones(i) = deduccion
                            Next
                            lpgAjusteCredito.deducciones = lpgDeducciones
                        End If
                        Dim certificadoAjuste As lpgAFIP.LpgCertPesoAjusteType
                        If Me.lpgAjusteCertificadoItemCantidad = 0 Then
                            Dim lpgAjusteCertificados() As lpgAFIP.LpgCertPesoAjusteType = Nothing
                            lpgAjusteCredito.certificados = Nothing

                        Else

                            ' The credit adjusted certificates are filled here, separately from
                            ' the debit list built earlier.
                            Dim lpgAjusteCertificados(Me.lpgAjusteCertificadoItemCantidad - 1) As lpgAFIP.LpgCertPesoAjusteType
                            For i = 0 To Me.lpgAjusteCertificadoItemCantidad - 1
                                certificadoAjuste = New lpgAFIP.LpgCertPesoAjusteType
                                Me.lpgIndiceItem = i
                                certificadoAjuste.coe = Me.lpgAjusteCertificadoCOE
                                certificadoAjuste.pesoAjustado = Me.lpgAjusteCertificadoPesoAjustado
                                lpgAjusteCertificados(i) = certificadoAjuste
                            Next
                            lpgAjusteCredito.certificados = lpgAjusteCertificados
                        End If
                    End If
                    ' When the credit count is zero, lpgImputacion arrives here still at 1 from
                    ' the debit block, or at its earlier value if neither part was built. This
                    ' line brings it to 0 in every case that reaches it.
                    Me.lpgImputacion = 0
                    ' Same three-file naming as the test branch, with "2" for debit and "3" for
                    ' credit, written before the call.
                    If Me.ArchivoXMLEnviado <> "" Then
                        ' This is the same single-Try write of three files as in the test branch.
                        ' A failure stops the remaining writes but not the service call.
                        Try
                            Dim serializer As New System.Xml.Serialization.XmlSerializer(GetType(lpgAFIP.LpgAjusteUnifBaseType))
                            Dim writer As New System.IO.StreamWriter(Me.ArchivoXMLEnviado)
                            serializer.Serialize(writer, xLiquidacionAjusteUnificado)
                            writer.Close()
                            ' Example with no dot in the name: "salida" gives "salidad" for the
                            ' debit file and "salidac" for the credit file.
                            Dim i As Integer = ArchivoXMLEnviado.LastIndexOf(".")
                            Dim cArchivo As String
                            If i < 0 Then
                                cArchivo = ArchivoXMLEnviado & "d"
                            Else
                                cArchivo = Me.ArchivoXMLEnviado.Substring(0, i) & "2." & ArchivoXMLEnviado.Substring(i + 1)
                            End If
                            serializer = New System.Xml.Serialization.XmlSerializer(GetType(lpgAFIP.LpgAjusteDebitoType))
                            writer = New System.IO.StreamWriter(cArchivo)
                            serializer.Serialize(writer, lpgAjusteDebito)
                            writer.Close()
                            i = ArchivoXMLEnviado.LastIndexOf(".")
                            If i < 0 Then
                                cArchivo = ArchivoXMLEnviado & "c"
                            Else
                                cArchivo = Me.ArchivoXMLEnviado.Substring(0, i) & "3." & ArchivoXMLEnviado.Substring(i + 1)
                            End If
                            serializer = New System.Xml.Serialization.XmlSerializer(GetType(lpgAFIP.LpgAjusteCreditoType))
                            writer = New System.IO.StreamWriter(cArchivo)
                            serializer.Serialize(writer, lpgAjusteCredito)
                            writer.Close()
                        Catch excepcionAfip As Exception
                            strArchivoXMLError = excepcionAfip.Message
                        End Try

                    End If

                    ' Credit part first, then debit, as in the test branch.
                    Dim xRes = lpgService.liquidacionAjustarUnificado(lpgAuth, xLiquidacionAjusteUnificado, lpgAjusteCredito, lpgAjusteDebito)
                    ' A Nothing response returns False with no error number or message, the same
                    ' as in the test branch.
                    If xRes Is Nothing Then
                        resultado = False
                        Exit Try
                    End If

                    ' Service-reported errors are loaded but do not change the returned value.
                    If xRes.errores IsNot Nothing Then
                        ' Errors are loaded before format errors, as in the test branch, and
                        ' neither changes resultado.
                        Me.lpgCargarErroresReal(xRes.errores, 0)
                    End If
                    If xRes.erroresFormato IsNot Nothing Then
                        Me.lpgCargarErroresReal(xRes.erroresFormato, 0)
                    End If


                    If ArchivoXMLRecibido <> "" Then
                        ' This Try is nested so that a response-file error here stays out of error
                        ' 7.
                        Try
                            ' The return type comes from the lpgAFIP namespace to match the
                            ' production xRes.
                            Dim serializer As New System.Xml.Serialization.XmlSerializer(GetType(lpgAFIP.LpgAjusteUnificadoReturnType))
                            Dim writer As New System.IO.StreamWriter(ArchivoXMLRecibido)
                            serializer.Serialize(writer, xRes)
                            writer.Close()

                        Catch excepcionAfip As Exception
                            strArchivoXMLError = excepcionAfip.Message
                        End Try

                    End If
                    ' Adjustment data is copied only when it is present. A response carrying only
                    ' errors leaves lpgxRespuesta untouched by this block.
                    If xRes.ajusteUnificado IsNot Nothing Then
                        ' This is the only line in the method that changes lpgRespuestaAjusteReal.
                        ' A production call without an adjustment leaves it as it was before.
                        lpgRespuestaAjusteReal = xRes.ajusteUnificado
                        lpgxRespuesta.codTipoOperacion = xRes.ajusteUnificado.codTipoOperacion
                        If xRes.ajusteUnificado.coeSpecified Then
                            lpgxRespuesta.coe = xRes.ajusteUnificado.coe
                        End If
                        If xRes.ajusteUnificado.coeAjustadoSpecified Then
                            lpgxRespuesta.coeAjustado = xRes.ajusteUnificado.coeAjustado
                        End If
                        lpgxRespuesta.ptoemision = xRes.ajusteUnificado.ptoEmision
                        lpgxRespuesta.nroOrden = xRes.ajusteUnificado.nroOrden
                        lpgxRespuesta.numeroContrato = xRes.ajusteUnificado.nroContrato
                    End If
                Catch excepcionAfip As Exception
                    ' Error 7 is handled the same way as in the test branch, keeping the
                    ' exception's message.
                    strUltimoMensajeError = excepcionAfip.Message
                    iUltimoNumeroError = 7
                    resultado = False
                End Try
            End If
        End If
        ' The result is True even when the service answered with errors. Only the three False
        ' cases in each branch change it.
        Return resultado
    End Function




End Class
