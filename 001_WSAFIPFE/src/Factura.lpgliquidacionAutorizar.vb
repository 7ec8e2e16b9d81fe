Partial Public Class Factura

    ''' <summary>
    ''' Versions 1 and 2 hand off to lsgAutorizar and cgAutorizar and return their result as is,
    ''' before the error state below is reset. Any other version builds this request. The result is
    ''' True only when the service returns a non-Nothing reply and no exception is caught.
    ''' </summary>
    Public Function lpgliquidacionAutorizar() As Boolean
        ' Only the values 1 and 2 are redirected. Any other lpgVersion, 0 or a negative number
        ' included, falls through to the request built in this method. For the redirected
        ' versions, the item counters, lpgxRespuesta and both error members are left exactly as
        ' the other method leaves them, because none of the resets below has run yet.
        If lpgVersion = 1 Then
            Return lsgAutorizar()
        ElseIf lpgVersion = 2 Then
            Return cgAutorizar()
        End If
        ' Error numbers set below: 55 for the credentials, 6 while building the request, 66 for
        ' the call and reading the reply. A Nothing reply and a license failure leave the number
        ' at 0.
        strUltimoMensajeError = ""
        ' strArchivoXMLError is not cleared along with these two. It can still hold a message from
        ' an earlier call after this call has written both of its files without trouble.
        iUltimoNumeroError = 0

        ' bUsoAFIP is the single value this method returns. It starts True so that only a failure
        ' can clear it. The credential Catch, a Nothing reply, both Catch blocks around the
        ' request and the license branch each set it to False. Only a reply that is not Nothing
        ' sets it back to True.
        Dim bUsoAFIP As Boolean = True

        ' Counters and the reply holder are cleared on every call, so nothing from an earlier
        ' liquidation is mixed into this one.
        lpgListaItemCantidad = 0
        lpgErrorItemCantidad = 0
        lpgxRespuesta = Nothing

        ' i and x are shared by every loop below, both while building items and while copying
        ' reply arrays.
        Dim i, x As Integer
        ' Test mode takes this branch, and Fiscal mode with a valid license takes the next one.
        ' Both build the same request from the same lpg members. They differ in the proxy
        ' namespace (lpgAFIPTest or lpgAFIP), the service address, the error loader, the wrapper
        ' class written to ArchivoXMLEnviado, and how an omitted certificate total weight is
        ' filled.
        If Modo = modoFiscal.Test Then

            Dim oAccesoTest As lpgAFIPTest.LpgAuthType

            ' The credential object becomes the first argument of liquidacionAutorizar further
            ' down. It is filled before any item, so a failure here stops the method before any
            ' lpg item member is read.
            oAccesoTest = New lpgAFIPTest.LpgAuthType

            ' The credentials get a Try of their own. A failure here sets error 55 and skips both
            ' building and sending.
            Try
                ' cuit, lpgtoken and lpgSign must already hold the credentials when this method
                ' runs. The production branch reads the same three members, so both modes depend
                ' on the caller setting them beforehand.
                oAccesoTest.Cuit = cuit
                oAccesoTest.Token = lpgtoken
                oAccesoTest.Sign = lpgSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bUsoAFIP = False
            End Try


            ' bUsoAFIP is still True at this test only when the three credential assignments
            ' completed. It is never True here after error 55.
            If bUsoAFIP Then
                ' This outer Try covers filling the request, writing the sent file, the inner call
                ' and writing the received file. The file writes and the call have Catch blocks of
                ' their own. An exception that reaches the error 6 handler therefore comes from
                ' filling the request, for example a ParseExact on a malformed date or a ReDim
                ' given a negative size.
                Try

                    ' Each item kind has one single-item variable and one array variable. The
                    ' single-item variable is reused on every pass, which is why each loop creates
                    ' a New object before filling it.
                    Dim oDatosLiquidacion As lpgAFIPTest.LpgLiquidacionBaseType
                    Dim xlpgRetOpc As lpgAFIPTest.LpgCodigoDescripcionType()
                    Dim xlpgRetOp As lpgAFIPTest.LpgCodigoDescripcionType
                    Dim xlpgSRet As lpgAFIPTest.LpgRetencionType
                    Dim xlpgSRetOp() As lpgAFIPTest.LpgRetencionType
                    Dim xlpgSDedO As lpgAFIPTest.LpgDeduccionType()
                    Dim xlpgSDed As lpgAFIPTest.LpgDeduccionType
                    Dim xlpgCertT As lpgAFIPTest.LpgCertType
                    Dim xlpgCertsT As lpgAFIPTest.LpgCertType()
                    Dim xlpgPercepsO As lpgAFIPTest.LpgPercepcionType()
                    Dim xlpgPercepO As lpgAFIPTest.LpgPercepcionType


                    ' oDatosLiquidacion is the root of the request. Opcionales and certificates
                    ' are attached to it, while deductions, withholdings and perceptions stay in
                    ' separate arrays that are passed beside it in the service call.
                    oDatosLiquidacion = New lpgAFIPTest.LpgLiquidacionBaseType
                    ' The reply variable lives in this outer scope and starts as Nothing. The
                    ' received-file step after the inner Try can therefore serialize it whether
                    ' the call succeeded, returned Nothing or threw.
                    Dim xliquidacionRetornoTest As lpgAFIPTest.LpgLiqReturnType = Nothing

                    ' A count of 0 skips the loop, so lpgopcionCodigo and lpgopcionDescripcion are
                    ' never read. A negative count also fails this test, and the ReDim below then
                    ' gets an upper bound under -1. That throws and ends the request with error 6.
                    If Me.lpgopcionalesItemCantidad = 0 Then
                        xlpgRetOpc = Nothing
                    Else
                        ' ReDim takes the upper bound, so n items need n - 1. With 3 opcionales
                        ' the array holds indices 0 to 2. An empty list is sent as Nothing rather
                        ' than as an empty array.
                        ReDim xlpgRetOpc(lpgopcionalesItemCantidad - 1)

                        For i = 0 To lpgopcionalesItemCantidad - 1
                            ' The object is created inside the loop so that each array slot gets
                            ' its own instance. If it were created once outside the loop, every
                            ' slot would refer to the same object and show the last item's values.
                            xlpgRetOp = New lpgAFIPTest.LpgCodigoDescripcionType
                            ' lpgIndiceItem is set to i before any of the item's members are read,
                            ' and each read below follows it. Keep this assignment first in every
                            ' item loop.
                            lpgIndiceItem = i
                            xlpgRetOp.codigo = lpgopcionCodigo
                            xlpgRetOp.descripcion = lpgopcionDescripcion
                            ' Slot i receives the item read at index i. The order sent to the
                            ' service therefore matches the order of the source items, with index
                            ' 0 first.
                            xlpgRetOpc(i) = xlpgRetOp

                        Next i
                    End If
                    oDatosLiquidacion.opcionales = xlpgRetOpc

                    ' lpgRetOPer is 0 while withholdings are built and 1 only while perceptions
                    ' are built. It goes back to 0 before deductions. Both loops read the same
                    ' lpgretencion members, so keep these assignments around the right loop.
                    lpgRetOPer = 0
                    ''' Retenciones '''
                    If lpgretencionesItemCantidad = 0 Then
                        ' With no withholdings, Nothing reaches both the service call and the
                        ' saved wrapper, not an empty array.
                        xlpgSRetOp = Nothing
                    Else
                        ' For example, 2 withholdings give ReDim (1) and slots 0 and 1, which the
                        ' loop fills with i = 0 and i = 1.
                        ReDim xlpgSRetOp(lpgretencionesItemCantidad - 1)

                        ' The loop bound is the count minus one, the same value given to ReDim. i
                        ' therefore never indexes past the last slot.
                        For i = 0 To lpgretencionesItemCantidad - 1
                            xlpgSRet = New lpgAFIPTest.LpgRetencionType
                            lpgIndiceItem = i
                            ' alicuota, codigoConcepto and detalleAclaratorio get no Specified
                            ' flag in this loop, unlike the four members handled further down.
                            xlpgSRet.alicuota = lpgretencionalicuota
                            xlpgSRet.baseCalculo = lpgretencionbaseCalculo
                            xlpgSRet.codigoConcepto = lpgretencioncodigoConcepto
                            xlpgSRet.detalleAclaratorio = lpgretenciondetalleAclaratorio
                            ' The date is parsed even when lpgretencionfechaCertificadoRetencionNo
                            ' is True, so the string must still be eight digits in yyyyMMdd order.
                            ' Otherwise ParseExact throws, the outer Catch sets error 6 and
                            ' nothing is sent. Passing Nothing as the provider means the current
                            ' culture is used.
                            xlpgSRet.fechaCertificadoRetencion = Date.ParseExact(lpgretencionfechaCertificadoRetencion, "yyyyMMdd", Nothing)
                            ' The certificate amount and number are assigned whatever their No
                            ' flags say. Only the Specified lines that follow decide whether they
                            ' are written into the request.
                            xlpgSRet.importeCertificadoRetencion = lpgretencionimportecertificadoretencion
                            xlpgSRet.nroCertificadoRetencion = lpgretencionnrocertificadoretencion

                            ' Each Specified flag is the inverse of its No member. XmlSerializer
                            ' writes a value-type member only when its Specified flag is True, so
                            ' a field marked No is left out of the request even though a value was
                            ' assigned above.
                            xlpgSRet.baseCalculoSpecified = Not lpgretencionbaseCalculoNo
                            xlpgSRet.fechaCertificadoRetencionSpecified = Not lpgretencionfechaCertificadoRetencionNo
                            xlpgSRet.importeCertificadoRetencionSpecified = Not lpgretencionimportecertificadoretencionNo
                            xlpgSRet.nroCertificadoRetencionSpecified = Not lpgretencionnrocertificadoretencionNo

                            xlpgSRetOp(i) = xlpgSRet
                        Next i
                    End If
                    lpgRetOPer = 1
                    ' Perceptions have no count of their own and take lpgretencionesItemCantidad.
                    ' Each one takes its descripcion from lpgretenciondetalleAclaratorio and its
                    ' importeFinal from lpgretencionbaseCalculo.
                    If lpgretencionesItemCantidad = 0 Then
                        xlpgPercepsO = Nothing
                    Else
                        ' The perception array always has the same length as the withholding
                        ' array, and the two are Nothing together, because both are sized from
                        ' lpgretencionesItemCantidad in the same call.
                        ReDim xlpgPercepsO(lpgretencionesItemCantidad - 1)

                        ' The bound is the same as in the withholding loop. With
                        ' lpgretencionesItemCantidad at 2, both loops run for i = 0 and i = 1 and
                        ' set lpgIndiceItem to the same two positions, but here lpgRetOPer is 1
                        ' instead of 0.
                        For i = 0 To lpgretencionesItemCantidad - 1
                            xlpgPercepO = New lpgAFIPTest.LpgPercepcionType
                            lpgIndiceItem = i
                            xlpgPercepO.descripcion = lpgretenciondetalleAclaratorio
                            xlpgPercepO.importeFinal = lpgretencionbaseCalculo


                            xlpgPercepsO(i) = xlpgPercepO
                        Next i
                    End If
                    lpgRetOPer = 0
                    ''' Deducciones '''
                    If Me.lpgdeduccionesItemCantidad = 0 Then
                        xlpgSDedO = Nothing
                    Else
                        ' Deductions have their own count, lpgdeduccionesItemCantidad, which is
                        ' independent of the withholding count. For example, 3 deductions give
                        ' ReDim (2) and indices 0 to 2.
                        ReDim xlpgSDedO(lpgdeduccionesItemCantidad - 1)

                        For i = 0 To lpgdeduccionesItemCantidad - 1
                            xlpgSDed = New lpgAFIPTest.LpgDeduccionType
                            lpgIndiceItem = i
                            ' alicuotaIva, codigoConcepto and detalleAclaratorio get no Specified
                            ' flag here. baseCalculo, comisionGastosAdm, diasAlmacenaje and
                            ' precioPKGdiario are governed by the four Specified lines below.
                            xlpgSDed.alicuotaIva = lpgdeduccionalicuotaIva
                            xlpgSDed.baseCalculo = lpgdeduccionbaseCalculo
                            xlpgSDed.codigoConcepto = lpgdeduccioncodigoConcepto
                            xlpgSDed.comisionGastosAdm = lpgdeduccioncomisionGastosAdm
                            xlpgSDed.detalleAclaratorio = lpgdeducciondetalleAclaratorio
                            xlpgSDed.diasAlmacenaje = lpgdeducciondiasAlmacenaje
                            xlpgSDed.precioPKGdiario = lpgdeduccionprecioPKGdiario

                            xlpgSDed.baseCalculoSpecified = Not lpgdeduccionbaseCalculoNo
                            xlpgSDed.comisionGastosAdmSpecified = Not lpgdeduccioncomisionGastosAdmNo
                            xlpgSDed.diasAlmacenajeSpecified = Not lpgdeducciondiasAlmacenajeNo
                            xlpgSDed.precioPKGdiarioSpecified = Not lpgdeduccionprecioPKGdiarioNo

                            xlpgSDedO(i) = xlpgSDed
                        Next i
                    End If
                    ' Certificates, like opcionales, become part of oDatosLiquidacion through
                    ' certificados further down, rather than a separate argument of the call.
                    If Me.lpgcertificadosItemCantidad = 0 Then
                        xlpgCertsT = Nothing
                    Else
                        ReDim xlpgCertsT(lpgcertificadosItemCantidad - 1)

                        ' For example, 1 certificate gives ReDim (0), which is a single slot at
                        ' index 0.
                        For i = 0 To lpgcertificadosItemCantidad - 1
                            xlpgCertT = New lpgAFIPTest.LpgCertType
                            lpgIndiceItem = i
                            ' campania, both procedencia codes, the deposit number, pesoNeto and
                            ' the deposit type get no Specified flag and are copied as read.
                            xlpgCertT.campania = lpgcertificadocampania
                            xlpgCertT.codLocalidadProcedencia = lpgcertificadocodLocalidadProcedencia
                            xlpgCertT.codProvProcedencia = lpgcertificadocodProvProcedencia
                            ' fechaCierre has no No flag, so every certificate needs a valid
                            ' yyyyMMdd closing date. One bad date makes ParseExact throw, and the
                            ' whole request ends with error 6 before anything is sent or saved.
                            xlpgCertT.fechaCierre = Date.ParseExact(lpgcertificadofechaCierre, "yyyyMMdd", Nothing)
                            xlpgCertT.nroCertificadoDeposito = lpgcertificadonroCertificadoDeposito
                            xlpgCertT.pesoNeto = lpgcertificadopesoNeto

                            ' A total net weight marked No is still assigned below. With the flag
                            ' False it is not serialized.
                            If lpgcertificadoPesoNetoTotalCertificadoNo Then
                                xlpgCertT.pesoNetoTotalCertificadoSpecified = False
                            Else
                                xlpgCertT.pesoNetoTotalCertificadoSpecified = True
                            End If
                            xlpgCertT.pesoNetoTotalCertificado = lpgcertificadoPesoNetoTotalCertificado

                            xlpgCertT.tipoCertificadoDeposito = lpgcertificadotipoCertificadoDeposito

                            xlpgCertsT(i) = xlpgCertT
                        Next i
                    End If

                    ' Only an exact "S" gives S. Any other text, including empty or lowercase,
                    ' gives N. esLiquidacionPropia and liquidaCorredor follow the same rule.
                    If lpgactuaCorredor = "S" Then
                        ' actuaCorredor is mapped even when lpgactuaCorredorNo is True.
                        ' actuaCorredorSpecified, set further down, decides whether the mapped
                        ' value is sent.
                        oDatosLiquidacion.actuaCorredor = lpgAFIPTest.LpgSiNoType.S
                    Else
                        oDatosLiquidacion.actuaCorredor = lpgAFIPTest.LpgSiNoType.N
                    End If
                    ' alicIvaOperacion is sent only when alicIvaOperacionSpecified, set near the
                    ' end of this block, is True.
                    oDatosLiquidacion.alicIvaOperacion = lpgalicIvaOperacion
                    ' campaniaPPal and the grade and grain codes get no Specified flag in this
                    ' method and are assigned from their lpg members as read.
                    oDatosLiquidacion.campaniaPPal = lpgcampaniaPPal
                    oDatosLiquidacion.codGradoEnt = lpgcodGradoEnt
                    oDatosLiquidacion.codGradoRef = lpgcodGradoRef
                    oDatosLiquidacion.codGrano = lpgcodGrano
                    oDatosLiquidacion.codLocalidadProcedencia = lpgcodLocalidadProcedencia
                    ' The two SinCertificado codes sit next to their certificate counterparts, but
                    ' only they get Specified flags, each taken from its own No member at the end
                    ' of this block.
                    oDatosLiquidacion.codLocalidadProcedenciaSinCertificado = lpgcodLocalidadProcedenciaSinCertificado
                    oDatosLiquidacion.codProvProcedencia = lpgcodProvProcedencia
                    oDatosLiquidacion.codProvProcedenciaSinCertificado = lpgcodProvProcedenciaSinCertificado
                    ' codPuerto and codTipoOperacion are copied as read. codTipoOperacion also
                    ' comes back in the reply and is copied into lpgxRespuesta.codTipoOperacion.
                    oDatosLiquidacion.codPuerto = lpgcodPuerto
                    oDatosLiquidacion.codTipoOperacion = lpgcodTipoOperacion

                    ' comisionCorredor and contProteico are paired with comisionCorredorSpecified
                    ' and contProteicoSpecified below.
                    oDatosLiquidacion.comisionCorredor = lpgcomisionCorredor
                    oDatosLiquidacion.contProteico = lpgcontProteico

                    ' Of the three CUITs, only cuitCorredor gets a Specified flag in this method,
                    ' taken from lpgcuitCorredorNo.
                    oDatosLiquidacion.cuitComprador = lpgcuitComprador
                    oDatosLiquidacion.cuitCorredor = lpgcuitCorredor
                    oDatosLiquidacion.cuitVendedor = lpgcuitVendedor
                    ' datosAdicionales is passed as read, with no empty-string check like the one
                    ' applied to the contract number below.
                    oDatosLiquidacion.datosAdicionales = lpgdatosadicionales
                    ' An empty contract number is sent as Nothing instead of an empty string.
                    If lpgnumerContrato = "" Then
                        oDatosLiquidacion.numeroContrato = Nothing
                    Else
                        oDatosLiquidacion.numeroContrato = lpgnumerContrato
                    End If

                    oDatosLiquidacion.desPuertoLocalidad = lpgdesPuertoLocalidad
                    oDatosLiquidacion.ptoEmision = lpgptoEmision
                    ' pesoNetoSinCertificado is sent only when lpgpesonetosincertificadoNo is
                    ' False, through the Specified flag set further down.
                    oDatosLiquidacion.pesoNetoSinCertificado = lpgpesonetosincertificado
                    ' "N" and "T" map directly, and every other value, empty included, becomes P.
                    ' Whether it is sent at all depends on esCanjeSpecified below.
                    If lpgesCanje = "N" Then
                        oDatosLiquidacion.esCanje = lpgAFIPTest.LpgEsCanjeType.N
                    ElseIf lpgesCanje = "T" Then
                        oDatosLiquidacion.esCanje = lpgAFIPTest.LpgEsCanjeType.T
                    Else
                        oDatosLiquidacion.esCanje = lpgAFIPTest.LpgEsCanjeType.P
                    End If
                    oDatosLiquidacion.esLiquidacionPropia = If(lpgesLiquidacionPropia = "S", lpgAFIPTest.LpgSiNoType.S, lpgAFIPTest.LpgSiNoType.N)
                    ' factorEnt is paired with factorEntSpecified below, so a True lpgfactorEntNo
                    ' keeps it out of the request although it is assigned here.
                    oDatosLiquidacion.factorEnt = lpgfactorEnt
                    ' This date has no No flag and is always parsed. An empty or malformed
                    ' lpgfechaPrecioOperacion throws and ends the request with error 6.
                    oDatosLiquidacion.fechaPrecioOperacion = Date.ParseExact(lpgfechaPrecioOperacion, "yyyyMMdd", Nothing)

                    If lpgliquidaCorredor = "S" Then
                        oDatosLiquidacion.liquidaCorredor = lpgAFIPTest.LpgSiNoType.S
                    Else
                        oDatosLiquidacion.liquidaCorredor = lpgAFIPTest.LpgSiNoType.N
                    End If


                    ' nroActComprador, the buyer and seller gross-income numbers, nroOrden and the
                    ' two per-ton prices get no Specified flag in this method. nroIngBrutoCorredor
                    ' and valGradoEnt do get one.
                    oDatosLiquidacion.nroActComprador = lpgnroActComprador


                    oDatosLiquidacion.nroIngBrutoComprador = lpgnroIngBrutoComprador
                    oDatosLiquidacion.nroIngBrutoCorredor = lpgnroIngBrutoCorredor
                    oDatosLiquidacion.nroIngBrutoVendedor = lpgnroIngBrutoVendedor
                    ' nroOrden and ptoEmision are sent from lpgnroOrden and lpgptoEmision. The
                    ' reply's values for both are copied back into lpgxRespuesta without any
                    ' Specified check.
                    oDatosLiquidacion.nroOrden = lpgnroOrden
                    oDatosLiquidacion.precioFleteTn = lpgprecioFleteTn
                    oDatosLiquidacion.precioRefTn = lpgprecioRefTn
                    oDatosLiquidacion.valGradoEnt = lpgvalGradoEnt

                    ' opcionales receives the same array already assigned just after the
                    ' opcionales loop. certificados is attached only here.
                    oDatosLiquidacion.opcionales = xlpgRetOpc
                    oDatosLiquidacion.certificados = xlpgCertsT

                    ' These flags are set after every value is in place. XmlSerializer reads them
                    ' only when the object is serialized, in the sent-file writer and in the
                    ' service call, so they must stay before those two steps.
                    oDatosLiquidacion.actuaCorredorSpecified = Not lpgactuaCorredorNo
                    oDatosLiquidacion.comisionCorredorSpecified = Not lpgcomisionCorredorNo
                    oDatosLiquidacion.contProteicoSpecified = Not lpgcontProteicoNo
                    oDatosLiquidacion.cuitCorredorSpecified = Not lpgcuitCorredorNo
                    ' With esCanjeSpecified False, the mapped esCanje value is left out of the
                    ' request, including the P fallback.
                    oDatosLiquidacion.esCanjeSpecified = Not lpgesCanjeNo
                    oDatosLiquidacion.esLiquidacionPropiaSpecified = Not lpgesLiquidacionPropiaNo
                    oDatosLiquidacion.factorEntSpecified = Not lpgfactorEntNo
                    oDatosLiquidacion.nroIngBrutoCorredorSpecified = Not lpgnroIngBrutoCorredorNo
                    '23/3/2017-
                    oDatosLiquidacion.valGradoEntSpecified = Not lpgvalGradoEntNo

                    '11/12/2017
                    oDatosLiquidacion.pesoNetoSinCertificadoSpecified = Not lpgpesonetosincertificadoNo


                    '...............................19/07/2018
                    oDatosLiquidacion.alicIvaOperacionSpecified = Not lpgalicIvaOperacionNo
                    ' Each of these flags depends only on its own No member. Nothing in this
                    ' method ties them to lpgcertificadosItemCantidad.
                    oDatosLiquidacion.codProvProcedenciaSinCertificadoSpecified = Not lpgcodProvProcedenciaSinCertificadoNo
                    oDatosLiquidacion.codLocalidadProcedenciaSinCertificadoSpecified = Not lpgcodLocalidadProcedenciaSinCertificadoNo
                    ' The request file is written before the call, so it exists even if the call
                    ' later fails. A write failure only sets strArchivoXMLError and does not stop
                    ' the request. StreamWriter replaces any existing file at that path.
                    If ArchivoXMLEnviado <> "" Then
                        ' Native mode saves only the liquidation object. Otherwise a wrapper holds
                        ' it together with the deductions, withholdings and perceptions, the same
                        ' values that are passed to liquidacionAutorizar.
                        If ArchivoXMLNativo Then
                            Try
                                ' The serializer is built for the test liquidation type. The file
                                ' therefore holds only oDatosLiquidacion with its opcionales and
                                ' certificates, without the deductions, withholdings or
                                ' perceptions.
                                Dim x2 As New System.Xml.Serialization.XmlSerializer(GetType(lpgAFIPTest.LpgLiquidacionBaseType))
                                ' The StreamWriter uses its default UTF-8 encoding.
                                ' ArchivoXMLEnviado is used as given, and a relative path resolves
                                ' against the current directory.
                                Dim writer As New System.IO.StreamWriter(ArchivoXMLEnviado)

                                x2.Serialize(writer, oDatosLiquidacion)
                                ' Close flushes the writer, so the file is complete only once this
                                ' line has run.
                                writer.Close()
                            Catch e As Exception
                                strArchivoXMLError = e.Message
                            End Try
                        Else

                            Try
                                ' The production branch uses lpgEnvioReal here instead of
                                ' lpgEnvio.
                                Dim lpgEnv As New lpgEnvio
                                ' The credentials are not placed in the wrapper, so the saved file
                                ' carries no token or sign.
                                lpgEnv.liquidacion = oDatosLiquidacion
                                lpgEnv.deducciones = xlpgSDedO
                                lpgEnv.retenciones = xlpgSRetOp
                                lpgEnv.percepciones = xlpgPercepsO
                                Dim serializer As System.Xml.Serialization.XmlSerializer
                                ' lpgEnv.GetType gives the wrapper's runtime type, so the XML
                                ' follows the lpgEnvio layout with its four members.
                                serializer = New System.Xml.Serialization.XmlSerializer(lpgEnv.GetType)
                                Dim file As New System.IO.StreamWriter(ArchivoXMLEnviado)
                                serializer.Serialize(file, lpgEnv)
                                file.Close()
                            Catch e As Exception
                                strArchivoXMLError = e.Message
                            End Try

                        End If
                    End If
                    Dim o_lpgServiceTest As lpgAFIPTest.LpgService

                    Try

                        ' A new client object is created on each call, so nothing from an earlier
                        ' call's client, such as its Url or Proxy, carries over.
                        o_lpgServiceTest = New lpgAFIPTest.LpgService
                        ' The URL is set on every call from lpgDireccionServicioTestURL, so the
                        ' configured address decides where test requests go.
                        o_lpgServiceTest.Url = lpgDireccionServicioTestURL

                        ' A proxy is assigned only when ProxyUserName is not empty. Otherwise the
                        ' client keeps its default proxy setting.
                        If Me.ProxyUserName = "" Then
                        Else
                            ' proxydatos is used as it stands, and only ProxyUserName is checked.
                            ' proxydatos must therefore be ready whenever a user name is set.
                            o_lpgServiceTest.Proxy = Me.proxydatos
                        End If


                        ' The arguments go in the order credentials, liquidation, deductions,
                        ' withholdings, perceptions. An empty list arrives as Nothing because of
                        ' the zero-count branches above. Any exception the call throws goes
                        ' straight to the Catch that sets 66.
                        xliquidacionRetornoTest = o_lpgServiceTest.liquidacionAutorizar(oAccesoTest, oDatosLiquidacion, xlpgSDedO, xlpgSRetOp, xlpgPercepsO)
                        ' A Nothing reply returns False with no error number or message set.
                        If xliquidacionRetornoTest Is Nothing Then
                            bUsoAFIP = False
                        Else
                            ' True here only means the service answered, not that the liquidation
                            ' was authorized. errores and erroresFormato are loaded, and
                            ' autorizacion may still be Nothing.
                            bUsoAFIP = True
                            ' Reply errors are loaded before autorizacion is examined, so they are
                            ' recorded even when autorizacion is Nothing.
                            If Not xliquidacionRetornoTest.errores Is Nothing Then
                                ' TipoError tells lpgCargarErrores which reply list the entries
                                ' come from: Errores for errores here, ErroresFormato for
                                ' erroresFormato just below.
                                lpgCargarErrores(xliquidacionRetornoTest.errores, TipoError.Errores)
                            End If
                            If Not xliquidacionRetornoTest.erroresFormato Is Nothing Then
                                lpgCargarErrores(xliquidacionRetornoTest.erroresFormato, TipoError.ErroresFormato)
                            End If

                            ''''''' despues de esta linea se actualizan los datos de la estrutura de salida
                            If Not xliquidacionRetornoTest.autorizacion Is Nothing Then
                                ' These fields are copied unconditionally. The optional ones below
                                ' are copied only when their Specified flag is True; otherwise
                                ' lpgxRespuesta keeps the value it already had.
                                Me.lpgxRespuesta.codTipoAjuste = xliquidacionRetornoTest.autorizacion.codTipoAjuste
                                Me.lpgxRespuesta.codTipoOperacion = xliquidacionRetornoTest.autorizacion.codTipoOperacion
                                Me.lpgxRespuesta.estado = xliquidacionRetornoTest.autorizacion.estado

                                Me.lpgxRespuesta.nroOrden = xliquidacionRetornoTest.autorizacion.nroOrden
                                ' Several names differ only in case between the reply and
                                ' lpgxRespuesta: ptoEmision goes into ptoemision here, and
                                ' importeIva and subTotal go into importeiva and subtotal below.
                                Me.lpgxRespuesta.ptoemision = xliquidacionRetornoTest.autorizacion.ptoEmision
                                Me.lpgxRespuesta.numeroContrato = xliquidacionRetornoTest.autorizacion.numeroContrato
                                ' The reply's totalIvaRg4310_18 is stored in
                                ' lpgxRespuesta.totalIvaRg2300_07, and only when it is specified.
                                If xliquidacionRetornoTest.autorizacion.totalIvaRg4310_18Specified Then
                                    Me.lpgxRespuesta.totalIvaRg2300_07 = xliquidacionRetornoTest.autorizacion.totalIvaRg4310_18
                                End If


                                If xliquidacionRetornoTest.autorizacion.coeSpecified Then
                                    Me.lpgxRespuesta.coe = xliquidacionRetornoTest.autorizacion.coe

                                End If
                                If xliquidacionRetornoTest.autorizacion.coeAjustadoSpecified Then
                                    Me.lpgxRespuesta.coeAjustado = xliquidacionRetornoTest.autorizacion.coeAjustado

                                End If
                                If xliquidacionRetornoTest.autorizacion.fechaLiquidacionSpecified Then
                                    Me.lpgxRespuesta.fechaLiquidacion = xliquidacionRetornoTest.autorizacion.fechaLiquidacion
                                End If
                                If xliquidacionRetornoTest.autorizacion.importeIvaSpecified Then
                                    Me.lpgxRespuesta.importeiva = xliquidacionRetornoTest.autorizacion.importeIva
                                End If
                                If xliquidacionRetornoTest.autorizacion.nroOpComercialSpecified Then
                                    Me.lpgxRespuesta.nroOpComercial = xliquidacionRetornoTest.autorizacion.nroOpComercial
                                End If
                                If xliquidacionRetornoTest.autorizacion.operacionConIvaSpecified Then
                                    Me.lpgxRespuesta.operacionConIva = xliquidacionRetornoTest.autorizacion.operacionConIva
                                End If
                                If xliquidacionRetornoTest.autorizacion.precioOperacionSpecified Then
                                    Me.lpgxRespuesta.precioOperacion = xliquidacionRetornoTest.autorizacion.precioOperacion
                                End If
                                If xliquidacionRetornoTest.autorizacion.subTotalSpecified Then
                                    Me.lpgxRespuesta.subtotal = xliquidacionRetornoTest.autorizacion.subTotal
                                End If
                                If xliquidacionRetornoTest.autorizacion.totalDeduccionSpecified Then
                                    Me.lpgxRespuesta.totalDeduccion = xliquidacionRetornoTest.autorizacion.totalDeduccion
                                End If
                                If xliquidacionRetornoTest.autorizacion.totalNetoAPagarSpecified Then
                                    Me.lpgxRespuesta.totalNetoAPagar = xliquidacionRetornoTest.autorizacion.totalNetoAPagar
                                End If
                                If xliquidacionRetornoTest.autorizacion.totalOtrasRetencionesSpecified Then
                                    Me.lpgxRespuesta.totalOtrasRetenciones = xliquidacionRetornoTest.autorizacion.totalOtrasRetenciones
                                End If
                                If xliquidacionRetornoTest.autorizacion.totalPagoSegunCondicionSpecified Then
                                    Me.lpgxRespuesta.totalPagoSegunCondicion = xliquidacionRetornoTest.autorizacion.totalPagoSegunCondicion
                                End If
                                If xliquidacionRetornoTest.autorizacion.totalPesoNetoSpecified Then
                                    ' totalPesoNeto is converted with CType to Decimal before it
                                    ' is stored.
                                    Me.lpgxRespuesta.totalPesoNeto = CType(xliquidacionRetornoTest.autorizacion.totalPesoNeto, Decimal)
                                End If
                                If xliquidacionRetornoTest.autorizacion.totalRetencionSpecified Then
                                    ' The two withholding totals are kept apart. totalRetencion
                                    ' and totalRetencionAfip each have their own Specified check
                                    ' and their own target member.
                                    Me.lpgxRespuesta.totalRetencion = xliquidacionRetornoTest.autorizacion.totalRetencion
                                End If
                                If xliquidacionRetornoTest.autorizacion.totalRetencionAfipSpecified Then
                                    Me.lpgxRespuesta.totalRetencionAfip = xliquidacionRetornoTest.autorizacion.totalRetencionAfip
                                End If
                                ' A missing deducciones array gives x = 0, and ReDim with an upper
                                ' bound of -1 makes an empty array. So lpgxRespuesta.deducciones
                                ' is never Nothing once autorizacion is present. For example, 2
                                ' deductions give ReDim (1), which holds indices 0 and 1.
                                If xliquidacionRetornoTest.autorizacion.deducciones Is Nothing Then
                                    x = 0
                                Else
                                    x = xliquidacionRetornoTest.autorizacion.deducciones.Length
                                End If
                                ' ReDim without Preserve replaces lpgxRespuesta.deducciones on
                                ' every reply, so entries from an earlier liquidation never
                                ' remain.
                                ReDim Me.lpgxRespuesta.deducciones(x - 1)
                                ' With x at 0 the loop runs zero times. Otherwise i goes from 0 to
                                ' x - 1, matching the reply's indices one to one.
                                For i = 0 To x - 1
                                    ' Concept, rate and detail come from the nested deduccion,
                                    ' while importeDeduccion and importeIva sit on the outer item.
                                    Me.lpgxRespuesta.deducciones(i).alicuotaIva = xliquidacionRetornoTest.autorizacion.deducciones(i).deduccion.alicuotaIva
                                    ' deducciones(i).deduccion is read without a Nothing check. A
                                    ' reply item without it throws a NullReferenceException, which
                                    ' lands in the Catch that sets error 66.
                                    Me.lpgxRespuesta.deducciones(i).codigoConcepto = xliquidacionRetornoTest.autorizacion.deducciones(i).deduccion.codigoConcepto
                                    Me.lpgxRespuesta.deducciones(i).detalleAclaratorio = xliquidacionRetornoTest.autorizacion.deducciones(i).deduccion.detalleAclaratorio
                                    Me.lpgxRespuesta.deducciones(i).importeDeduccion = xliquidacionRetornoTest.autorizacion.deducciones(i).importeDeduccion
                                    Me.lpgxRespuesta.deducciones(i).importeIva = xliquidacionRetornoTest.autorizacion.deducciones(i).importeIva

                                    ' The four optional deduction members are copied only when the
                                    ' nested deduccion marks them as Specified. Otherwise the slot
                                    ' keeps whatever it held right after the ReDim above.
                                    If xliquidacionRetornoTest.autorizacion.deducciones(i).deduccion.baseCalculoSpecified Then
                                        Me.lpgxRespuesta.deducciones(i).baseCalculo = xliquidacionRetornoTest.autorizacion.deducciones(i).deduccion.baseCalculo

                                    End If
                                    If xliquidacionRetornoTest.autorizacion.deducciones(i).deduccion.comisionGastosAdmSpecified Then
                                        Me.lpgxRespuesta.deducciones(i).comisionGastosAdm = xliquidacionRetornoTest.autorizacion.deducciones(i).deduccion.comisionGastosAdm

                                    End If
                                    If xliquidacionRetornoTest.autorizacion.deducciones(i).deduccion.diasAlmacenajeSpecified Then
                                        Me.lpgxRespuesta.deducciones(i).diasAlmacenaje = xliquidacionRetornoTest.autorizacion.deducciones(i).deduccion.diasAlmacenaje

                                    End If
                                    If xliquidacionRetornoTest.autorizacion.deducciones(i).deduccion.precioPKGdiarioSpecified Then
                                        Me.lpgxRespuesta.deducciones(i).precioPKGdiario = xliquidacionRetornoTest.autorizacion.deducciones(i).deduccion.precioPKGdiario

                                    End If
                                Next i
                                ' Same sizing as deductions. importeRetencion comes from the outer
                                ' item and the other fields come from the nested retencion.
                                If xliquidacionRetornoTest.autorizacion.retenciones Is Nothing Then
                                    x = 0
                                Else
                                    x = xliquidacionRetornoTest.autorizacion.retenciones.Length
                                End If
                                ' As with deductions, ReDim replaces retenciones on each reply,
                                ' and a missing list yields an empty array.
                                ReDim Me.lpgxRespuesta.retenciones(x - 1)
                                For i = 0 To x - 1
                                    ' retenciones(i).retencion is also read without a Nothing
                                    ' check, so a reply item that lacks it ends in error 66.
                                    Me.lpgxRespuesta.retenciones(i).alicuota = xliquidacionRetornoTest.autorizacion.retenciones(i).retencion.alicuota
                                    Me.lpgxRespuesta.retenciones(i).codigoConcepto = xliquidacionRetornoTest.autorizacion.retenciones(i).retencion.codigoConcepto
                                    Me.lpgxRespuesta.retenciones(i).detalleAclaratorio = xliquidacionRetornoTest.autorizacion.retenciones(i).retencion.detalleAclaratorio
                                    Me.lpgxRespuesta.retenciones(i).importeretencion = xliquidacionRetornoTest.autorizacion.retenciones(i).importeRetencion
                                    ' The four certificate-related withholding members follow the
                                    ' same Specified rule as the optional deduction members above.
                                    If xliquidacionRetornoTest.autorizacion.retenciones(i).retencion.baseCalculoSpecified Then
                                        Me.lpgxRespuesta.retenciones(i).baseCalculo = xliquidacionRetornoTest.autorizacion.retenciones(i).retencion.baseCalculo

                                    End If
                                    If xliquidacionRetornoTest.autorizacion.retenciones(i).retencion.fechaCertificadoRetencionSpecified Then
                                        Me.lpgxRespuesta.retenciones(i).fechaCertificadoRetencion = xliquidacionRetornoTest.autorizacion.retenciones(i).retencion.fechaCertificadoRetencion

                                    End If
                                    If xliquidacionRetornoTest.autorizacion.retenciones(i).retencion.importeCertificadoRetencionSpecified Then
                                        Me.lpgxRespuesta.retenciones(i).importecertificadoretencion = xliquidacionRetornoTest.autorizacion.retenciones(i).retencion.importeCertificadoRetencion
                                    End If
                                    If xliquidacionRetornoTest.autorizacion.retenciones(i).retencion.nroCertificadoRetencionSpecified Then
                                        Me.lpgxRespuesta.retenciones(i).nrocertificadoretencion = xliquidacionRetornoTest.autorizacion.retenciones(i).retencion.nroCertificadoRetencion

                                    End If
                                Next i

                            End If
                        End If

                    Catch ex As Exception
                        ' Any exception from creating the client, the call or copying the reply
                        ' ends up here as 66. At that point lpgxRespuesta may already be partly
                        ' filled.
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 66
                        ' bUsoAFIP is cleared after the message and number are stored, so the
                        ' return value agrees with the recorded error.
                        bUsoAFIP = False
                    End Try
                    ' This runs whether or not the call succeeded, because it sits after the inner
                    ' Try, so the reply may still be Nothing when it is saved. It is skipped when
                    ' building the request threw, since that goes straight to the outer Catch. A
                    ' write failure only sets strArchivoXMLError.
                    If ArchivoXMLRecibido <> "" Then
                        Try
                            ' The serializer is built for the test reply type, and StreamWriter
                            ' overwrites any file at ArchivoXMLRecibido, just as it does for the
                            ' sent file.
                            Dim x3 As New System.Xml.Serialization.XmlSerializer(GetType(lpgAFIPTest.LpgLiqReturnType))
                            Dim writer As New System.IO.StreamWriter(ArchivoXMLRecibido)

                            x3.Serialize(writer, xliquidacionRetornoTest)
                            writer.Close()
                        Catch e As Exception
                            ' The sent-file and received-file writes share strArchivoXMLError. A
                            ' failure here replaces any message left by the sent-file write of the
                            ' same call.
                            strArchivoXMLError = e.Message
                        End Try
                    End If


                Catch ex As Exception
                    ' This catches failures before the call, mainly from the ParseExact calls. The
                    ' request is then never sent and no reply file is written.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 6
                    bUsoAFIP = False
                End Try

            Else
                ' The credentials failed above, and error 55 is already set.
                bUsoAFIP = False
            End If


        ElseIf Modo = modoFiscal.Test Or (Modo = modoFiscal.Fiscal And lpgLicenciaValida = True) Then
            ' This branch serves Fiscal mode with lpgLicenciaValida True. It follows the test
            ' branch step by step, using the lpgAFIP types.
            Dim oAcceso As lpgAFIP.LpgAuthType

            oAcceso = New lpgAFIP.LpgAuthType

            ' This is the same credential step as in the test branch. A failure sets 55, and the
            ' request is neither built nor sent.
            Try
                oAcceso.Cuit = cuit
                oAcceso.Token = lpgtoken
                oAcceso.Sign = lpgSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bUsoAFIP = False
            End Try


            If bUsoAFIP Then
                ' As above, this outer Try sends ParseExact and other failures while filling the
                ' request to error 6. The call keeps its own handler for 66.
                Try

                    Dim oDatosLiquidacion As lpgAFIP.LpgLiquidacionBaseType
                    Dim xlpgRetOpc As lpgAFIP.LpgCodigoDescripcionType()
                    Dim xlpgRetOp As lpgAFIP.LpgCodigoDescripcionType
                    Dim xlpgSRet As lpgAFIP.LpgRetencionType
                    Dim xlpgSRetOp() As lpgAFIP.LpgRetencionType
                    Dim xlpgSDedO As lpgAFIP.LpgDeduccionType()
                    Dim xlpgSDed As lpgAFIP.LpgDeduccionType
                    Dim xlpgCert As lpgAFIP.LpgCertType
                    Dim xlpgCerts As lpgAFIP.LpgCertType()
                    Dim xlpgPercepsO As lpgAFIP.LpgPercepcionType()
                    Dim xlpgPercepO As lpgAFIP.LpgPercepcionType
                    oDatosLiquidacion = New lpgAFIP.LpgLiquidacionBaseType
                    ' The reply variable is declared here, outside the inner Try, for the same
                    ' reason as in the test branch: the received-file step after that Try still
                    ' needs the reference.
                    Dim xliquidacionRetorno As lpgAFIP.LpgLiqReturnType = Nothing

                    If Me.lpgopcionalesItemCantidad = 0 Then
                        xlpgRetOpc = Nothing
                    Else
                        ReDim xlpgRetOpc(lpgopcionalesItemCantidad - 1)

                        For i = 0 To lpgopcionalesItemCantidad - 1
                            xlpgRetOp = New lpgAFIP.LpgCodigoDescripcionType
                            lpgIndiceItem = i
                            xlpgRetOp.codigo = lpgopcionCodigo
                            xlpgRetOp.descripcion = lpgopcionDescripcion
                            xlpgRetOpc(i) = xlpgRetOp

                        Next i
                    End If
                    oDatosLiquidacion.opcionales = xlpgRetOpc

                    ' lpgRetOPer goes 0, 1, 0 around the withholding and perception loops, exactly
                    ' as in the test branch.
                    lpgRetOPer = 0
                    ''' Retenciones '''
                    If lpgretencionesItemCantidad = 0 Then
                        xlpgSRetOp = Nothing
                    Else
                        ReDim xlpgSRetOp(lpgretencionesItemCantidad - 1)

                        For i = 0 To lpgretencionesItemCantidad - 1
                            xlpgSRet = New lpgAFIP.LpgRetencionType
                            lpgIndiceItem = i
                            xlpgSRet.alicuota = lpgretencionalicuota
                            xlpgSRet.baseCalculo = lpgretencionbaseCalculo
                            xlpgSRet.codigoConcepto = lpgretencioncodigoConcepto
                            xlpgSRet.detalleAclaratorio = lpgretenciondetalleAclaratorio
                            ' The withholding date is parsed for every item regardless of its No
                            ' flag, so each item must have valid yyyyMMdd text here too.
                            xlpgSRet.fechaCertificadoRetencion = Date.ParseExact(lpgretencionfechaCertificadoRetencion, "yyyyMMdd", Nothing)
                            xlpgSRet.importeCertificadoRetencion = lpgretencionimportecertificadoretencion
                            xlpgSRet.nroCertificadoRetencion = lpgretencionnrocertificadoretencion

                            xlpgSRet.baseCalculoSpecified = Not lpgretencionbaseCalculoNo
                            xlpgSRet.fechaCertificadoRetencionSpecified = Not lpgretencionfechaCertificadoRetencionNo
                            xlpgSRet.importeCertificadoRetencionSpecified = Not lpgretencionimportecertificadoretencionNo
                            xlpgSRet.nroCertificadoRetencionSpecified = Not lpgretencionnrocertificadoretencionNo

                            xlpgSRetOp(i) = xlpgSRet
                        Next i
                    End If


                    lpgRetOPer = 1

                    ' Perceptions again reuse the withholding count and the withholding source
                    ' members.
                    If lpgretencionesItemCantidad = 0 Then
                        xlpgPercepsO = Nothing
                    Else
                        ReDim xlpgPercepsO(lpgretencionesItemCantidad - 1)

                        For i = 0 To lpgretencionesItemCantidad - 1
                            xlpgPercepO = New lpgAFIP.LpgPercepcionType
                            lpgIndiceItem = i
                            xlpgPercepO.descripcion = lpgretenciondetalleAclaratorio
                            xlpgPercepO.importeFinal = lpgretencionbaseCalculo


                            xlpgPercepsO(i) = xlpgPercepO
                        Next i
                    End If


                    lpgRetOPer = 0
                    ''' Deducciones '''
                    If Me.lpgdeduccionesItemCantidad = 0 Then
                        xlpgSDedO = Nothing
                    Else
                        ReDim xlpgSDedO(lpgdeduccionesItemCantidad - 1)

                        For i = 0 To lpgdeduccionesItemCantidad - 1
                            xlpgSDed = New lpgAFIP.LpgDeduccionType
                            lpgIndiceItem = i
                            ' Deduction fields and their Specified flags are filled exactly as in
                            ' the test branch, with the lpgAFIP types.
                            xlpgSDed.alicuotaIva = lpgdeduccionalicuotaIva
                            xlpgSDed.baseCalculo = lpgdeduccionbaseCalculo
                            xlpgSDed.codigoConcepto = lpgdeduccioncodigoConcepto
                            xlpgSDed.comisionGastosAdm = lpgdeduccioncomisionGastosAdm
                            xlpgSDed.detalleAclaratorio = lpgdeducciondetalleAclaratorio
                            xlpgSDed.diasAlmacenaje = lpgdeducciondiasAlmacenaje
                            xlpgSDed.precioPKGdiario = lpgdeduccionprecioPKGdiario

                            xlpgSDed.baseCalculoSpecified = Not lpgdeduccionbaseCalculoNo
                            xlpgSDed.comisionGastosAdmSpecified = Not lpgdeduccioncomisionGastosAdmNo
                            xlpgSDed.diasAlmacenajeSpecified = Not lpgdeducciondiasAlmacenajeNo
                            xlpgSDed.precioPKGdiarioSpecified = Not lpgdeduccionprecioPKGdiarioNo

                            xlpgSDedO(i) = xlpgSDed
                        Next i
                    End If
                    ' Certificates go into xlpgCerts, which is attached below as
                    ' oDatosLiquidacion.certificados.
                    If Me.lpgcertificadosItemCantidad = 0 Then
                        xlpgCerts = Nothing
                    Else
                        ReDim xlpgCerts(lpgcertificadosItemCantidad - 1)

                        For i = 0 To lpgcertificadosItemCantidad - 1
                            xlpgCert = New lpgAFIP.LpgCertType
                            lpgIndiceItem = i
                            xlpgCert.campania = lpgcertificadocampania
                            xlpgCert.codLocalidadProcedencia = lpgcertificadocodLocalidadProcedencia
                            xlpgCert.codProvProcedencia = lpgcertificadocodProvProcedencia
                            ' fechaCierre is parsed without any condition, as in the test branch.
                            ' One bad date ends the request with error 6.
                            xlpgCert.fechaCierre = Date.ParseExact(lpgcertificadofechaCierre, "yyyyMMdd", Nothing)
                            xlpgCert.nroCertificadoDeposito = lpgcertificadonroCertificadoDeposito
                            xlpgCert.pesoNeto = lpgcertificadopesoNeto
                            ' tipoCertificadoDeposito is set before the weight block here and
                            ' after it in the test branch. The order does not change the request.
                            xlpgCert.tipoCertificadoDeposito = lpgcertificadotipoCertificadoDeposito
                            ' Unlike the test branch, an omitted total net weight is zeroed here.
                            ' In both branches it is not serialized while the flag is False.
                            If lpgcertificadoPesoNetoTotalCertificadoNo Then
                                ' Because the value is zeroed, anything reading this certificate
                                ' object sees 0 rather than lpgcertificadoPesoNetoTotalCertificado
                                ' when the total is omitted.
                                xlpgCert.pesoNetoTotalCertificado = 0
                                xlpgCert.pesoNetoTotalCertificadoSpecified = False

                            Else
                                xlpgCert.pesoNetoTotalCertificado = lpgcertificadoPesoNetoTotalCertificado
                                xlpgCert.pesoNetoTotalCertificadoSpecified = True

                            End If
                            xlpgCerts(i) = xlpgCert
                        Next i
                    End If

                    ' The S/N mapping for actuaCorredor, esLiquidacionPropia and liquidaCorredor,
                    ' and the N/T/P mapping for esCanje, match the test branch exactly.
                    If lpgactuaCorredor = "S" Then
                        oDatosLiquidacion.actuaCorredor = lpgAFIP.LpgSiNoType.S
                    Else
                        oDatosLiquidacion.actuaCorredor = lpgAFIP.LpgSiNoType.N
                    End If
                    oDatosLiquidacion.alicIvaOperacion = lpgalicIvaOperacion
                    oDatosLiquidacion.campaniaPPal = lpgcampaniaPPal
                    oDatosLiquidacion.codGradoEnt = lpgcodGradoEnt
                    oDatosLiquidacion.codGradoRef = lpgcodGradoRef
                    oDatosLiquidacion.codGrano = lpgcodGrano
                    oDatosLiquidacion.codLocalidadProcedencia = lpgcodLocalidadProcedencia
                    oDatosLiquidacion.codProvProcedencia = lpgcodProvProcedencia
                    oDatosLiquidacion.codLocalidadProcedenciaSinCertificado = lpgcodLocalidadProcedenciaSinCertificado
                    oDatosLiquidacion.codProvProcedenciaSinCertificado = lpgcodProvProcedenciaSinCertificado
                    oDatosLiquidacion.codPuerto = lpgcodPuerto
                    oDatosLiquidacion.codTipoOperacion = lpgcodTipoOperacion

                    oDatosLiquidacion.comisionCorredor = lpgcomisionCorredor
                    oDatosLiquidacion.contProteico = lpgcontProteico

                    oDatosLiquidacion.cuitComprador = lpgcuitComprador
                    oDatosLiquidacion.cuitCorredor = lpgcuitCorredor
                    oDatosLiquidacion.cuitVendedor = lpgcuitVendedor
                    oDatosLiquidacion.datosAdicionales = lpgdatosadicionales
                    oDatosLiquidacion.desPuertoLocalidad = lpgdesPuertoLocalidad
                    oDatosLiquidacion.ptoEmision = lpgptoEmision
                    oDatosLiquidacion.pesoNetoSinCertificado = lpgpesonetosincertificado
                    ' Only an exactly empty string becomes Nothing. Any other text, including a
                    ' contract number made only of spaces, is sent as it is.
                    If lpgnumerContrato = "" Then
                        oDatosLiquidacion.numeroContrato = Nothing
                    Else
                        oDatosLiquidacion.numeroContrato = lpgnumerContrato
                    End If
                    If lpgesCanje = "N" Then
                        oDatosLiquidacion.esCanje = lpgAFIP.LpgEsCanjeType.N
                    ElseIf lpgesCanje = "T" Then
                        oDatosLiquidacion.esCanje = lpgAFIP.LpgEsCanjeType.T
                    Else
                        oDatosLiquidacion.esCanje = lpgAFIP.LpgEsCanjeType.P
                    End If
                    oDatosLiquidacion.esLiquidacionPropia = If(lpgesLiquidacionPropia = "S", lpgAFIP.LpgSiNoType.S, lpgAFIP.LpgSiNoType.N)
                    oDatosLiquidacion.factorEnt = lpgfactorEnt
                    ' fechaPrecioOperacion has no No flag in either branch, so it must be valid
                    ' yyyyMMdd text on every call.
                    oDatosLiquidacion.fechaPrecioOperacion = Date.ParseExact(lpgfechaPrecioOperacion, "yyyyMMdd", Nothing)
                    If lpgliquidaCorredor = "S" Then
                        oDatosLiquidacion.liquidaCorredor = lpgAFIP.LpgSiNoType.S
                    Else
                        oDatosLiquidacion.liquidaCorredor = lpgAFIP.LpgSiNoType.N
                    End If

                    oDatosLiquidacion.nroActComprador = lpgnroActComprador

                    oDatosLiquidacion.nroIngBrutoComprador = lpgnroIngBrutoComprador
                    oDatosLiquidacion.nroIngBrutoCorredor = lpgnroIngBrutoCorredor
                    oDatosLiquidacion.nroIngBrutoVendedor = lpgnroIngBrutoVendedor
                    oDatosLiquidacion.nroOrden = lpgnroOrden
                    oDatosLiquidacion.precioFleteTn = lpgprecioFleteTn
                    oDatosLiquidacion.precioRefTn = lpgprecioRefTn
                    oDatosLiquidacion.valGradoEnt = lpgvalGradoEnt

                    oDatosLiquidacion.opcionales = xlpgRetOpc
                    oDatosLiquidacion.certificados = xlpgCerts

                    ' The same thirteen liquidation-level Specified flags as in the test branch
                    ' are set here from the same No members.
                    oDatosLiquidacion.actuaCorredorSpecified = Not lpgactuaCorredorNo
                    oDatosLiquidacion.comisionCorredorSpecified = Not lpgcomisionCorredorNo
                    oDatosLiquidacion.contProteicoSpecified = Not lpgcontProteicoNo
                    oDatosLiquidacion.cuitCorredorSpecified = Not lpgcuitCorredorNo
                    oDatosLiquidacion.esCanjeSpecified = Not lpgesCanjeNo
                    oDatosLiquidacion.esLiquidacionPropiaSpecified = Not lpgesLiquidacionPropiaNo
                    oDatosLiquidacion.factorEntSpecified = Not lpgfactorEntNo
                    oDatosLiquidacion.nroIngBrutoCorredorSpecified = Not lpgnroIngBrutoCorredorNo
                    '23/3/2017
                    oDatosLiquidacion.valGradoEntSpecified = Not lpgvalGradoEntNo


                    '11/12/2017
                    oDatosLiquidacion.pesoNetoSinCertificadoSpecified = Not lpgpesonetosincertificadoNo


                    '...............................19/07/2018
                    oDatosLiquidacion.alicIvaOperacionSpecified = Not lpgalicIvaOperacionNo
                    oDatosLiquidacion.codProvProcedenciaSinCertificadoSpecified = Not lpgcodProvProcedenciaSinCertificadoNo
                    oDatosLiquidacion.codLocalidadProcedenciaSinCertificadoSpecified = Not lpgcodLocalidadProcedenciaSinCertificadoNo

                    If ArchivoXMLEnviado <> "" Then
                        ' Native mode saves only the lpgAFIP liquidation object. The wrapper path
                        ' below uses lpgEnvioReal, whose members receive the lpgAFIP arrays.
                        If ArchivoXMLNativo Then
                            Try
                                Dim x2 As New System.Xml.Serialization.XmlSerializer(GetType(lpgAFIP.LpgLiquidacionBaseType))
                                Dim writer As New System.IO.StreamWriter(ArchivoXMLEnviado)

                                x2.Serialize(writer, oDatosLiquidacion)
                                writer.Close()
                            Catch e As Exception
                                strArchivoXMLError = e.Message
                            End Try
                        Else

                            Try
                                Dim lpgEnv As New lpgEnvioReal
                                lpgEnv.liquidacion = oDatosLiquidacion
                                lpgEnv.deducciones = xlpgSDedO
                                lpgEnv.retenciones = xlpgSRetOp
                                lpgEnv.percepciones = xlpgPercepsO
                                Dim serializer As System.Xml.Serialization.XmlSerializer
                                serializer = New System.Xml.Serialization.XmlSerializer(lpgEnv.GetType)
                                Dim file As New System.IO.StreamWriter(ArchivoXMLEnviado)
                                serializer.Serialize(file, lpgEnv)
                                file.Close()
                            Catch e As Exception
                                strArchivoXMLError = e.Message
                            End Try

                        End If
                    End If

                    Dim o_lpgService As lpgAFIP.LpgService

                    Try

                        ' A new production client is created on each call, so its Url and Proxy
                        ' are set fresh every time.
                        o_lpgService = New lpgAFIP.LpgService
                        ' The production address comes from lpgDireccionServicioURL on every call.
                        o_lpgService.Url = lpgDireccionServicioURL
                        If Me.ProxyUserName = "" Then
                        Else
                            o_lpgService.Proxy = Me.proxydatos
                        End If

                        ' This is the same call as in the test branch, using the lpgAFIP types and
                        ' lpgDireccionServicioURL. Reply errors are loaded through
                        ' lpgCargarErroresReal.
                        xliquidacionRetorno = o_lpgService.liquidacionAutorizar(oAcceso, oDatosLiquidacion, xlpgSDedO, xlpgSRetOp, xlpgPercepsO)

                        ' A Nothing reply returns False while iUltimoNumeroError stays 0, as in
                        ' the test branch.
                        If xliquidacionRetorno Is Nothing Then
                            bUsoAFIP = False
                        Else
                            bUsoAFIP = True
                            ' Errors and format errors go through lpgCargarErroresReal, which
                            ' receives the lpgAFIP reply's arrays, with the same TipoError values
                            ' as in the test branch.
                            If Not xliquidacionRetorno.errores Is Nothing Then
                                lpgCargarErroresReal(xliquidacionRetorno.errores, TipoError.Errores)
                            End If
                            If Not xliquidacionRetorno.erroresFormato Is Nothing Then
                                lpgCargarErroresReal(xliquidacionRetorno.erroresFormato, TipoError.ErroresFormato)
                            End If

                            ''''''' despues de esta linea se actualizan los datos de la estrutura de salida
                            If Not xliquidacionRetorno.autorizacion Is Nothing Then
                                ' In this branch the IVA total is copied before the other fields.
                                ' The order has no effect because each field is assigned
                                ' separately.
                                If xliquidacionRetorno.autorizacion.totalIvaRg4310_18Specified Then
                                    Me.lpgxRespuesta.totalIvaRg2300_07 = xliquidacionRetorno.autorizacion.totalIvaRg4310_18
                                End If
                                ' From here on, the copy matches the test branch field for field,
                                ' including the Specified checks and the Decimal conversion of
                                ' totalPesoNeto.
                                Me.lpgxRespuesta.codTipoAjuste = xliquidacionRetorno.autorizacion.codTipoAjuste
                                Me.lpgxRespuesta.codTipoOperacion = xliquidacionRetorno.autorizacion.codTipoOperacion
                                Me.lpgxRespuesta.estado = xliquidacionRetorno.autorizacion.estado

                                Me.lpgxRespuesta.nroOrden = xliquidacionRetorno.autorizacion.nroOrden
                                Me.lpgxRespuesta.ptoemision = xliquidacionRetorno.autorizacion.ptoEmision
                                Me.lpgxRespuesta.numeroContrato = xliquidacionRetorno.autorizacion.numeroContrato
                                If xliquidacionRetorno.autorizacion.coeSpecified Then
                                    Me.lpgxRespuesta.coe = xliquidacionRetorno.autorizacion.coe

                                End If
                                If xliquidacionRetorno.autorizacion.coeAjustadoSpecified Then
                                    Me.lpgxRespuesta.coeAjustado = xliquidacionRetorno.autorizacion.coeAjustado

                                End If
                                If xliquidacionRetorno.autorizacion.fechaLiquidacionSpecified Then
                                    Me.lpgxRespuesta.fechaLiquidacion = xliquidacionRetorno.autorizacion.fechaLiquidacion

                                End If
                                If xliquidacionRetorno.autorizacion.importeIvaSpecified Then
                                    Me.lpgxRespuesta.importeiva = xliquidacionRetorno.autorizacion.importeIva
                                End If
                                If xliquidacionRetorno.autorizacion.nroOpComercialSpecified Then
                                    Me.lpgxRespuesta.nroOpComercial = xliquidacionRetorno.autorizacion.nroOpComercial
                                End If
                                If xliquidacionRetorno.autorizacion.operacionConIvaSpecified Then
                                    Me.lpgxRespuesta.operacionConIva = xliquidacionRetorno.autorizacion.operacionConIva
                                End If
                                If xliquidacionRetorno.autorizacion.precioOperacionSpecified Then
                                    Me.lpgxRespuesta.precioOperacion = xliquidacionRetorno.autorizacion.precioOperacion
                                End If
                                If xliquidacionRetorno.autorizacion.subTotalSpecified Then
                                    Me.lpgxRespuesta.subtotal = xliquidacionRetorno.autorizacion.subTotal
                                End If
                                If xliquidacionRetorno.autorizacion.totalDeduccionSpecified Then
                                    Me.lpgxRespuesta.totalDeduccion = xliquidacionRetorno.autorizacion.totalDeduccion
                                End If
                                If xliquidacionRetorno.autorizacion.totalNetoAPagarSpecified Then
                                    Me.lpgxRespuesta.totalNetoAPagar = xliquidacionRetorno.autorizacion.totalNetoAPagar
                                End If
                                If xliquidacionRetorno.autorizacion.totalOtrasRetencionesSpecified Then
                                    Me.lpgxRespuesta.totalOtrasRetenciones = xliquidacionRetorno.autorizacion.totalOtrasRetenciones
                                End If
                                If xliquidacionRetorno.autorizacion.totalPagoSegunCondicionSpecified Then
                                    Me.lpgxRespuesta.totalPagoSegunCondicion = xliquidacionRetorno.autorizacion.totalPagoSegunCondicion
                                End If

                                If xliquidacionRetorno.autorizacion.totalPesoNetoSpecified Then
                                    Me.lpgxRespuesta.totalPesoNeto = CType(xliquidacionRetorno.autorizacion.totalPesoNeto, Decimal)
                                End If
                                If xliquidacionRetorno.autorizacion.totalRetencionSpecified Then
                                    Me.lpgxRespuesta.totalRetencion = xliquidacionRetorno.autorizacion.totalRetencion
                                End If
                                If xliquidacionRetorno.autorizacion.totalRetencionAfipSpecified Then
                                    Me.lpgxRespuesta.totalRetencionAfip = xliquidacionRetorno.autorizacion.totalRetencionAfip
                                End If
                                If xliquidacionRetorno.autorizacion.deducciones Is Nothing Then
                                    x = 0
                                Else
                                    x = xliquidacionRetorno.autorizacion.deducciones.Length
                                End If
                                ' Same sizing rule as the test branch: no deductions gives an
                                ' empty array, not Nothing.
                                ReDim Me.lpgxRespuesta.deducciones(x - 1)
                                For i = 0 To x - 1
                                    ' Each production deduction is copied with the same split
                                    ' between the nested deduccion and the outer item as in the
                                    ' test branch.
                                    Me.lpgxRespuesta.deducciones(i).alicuotaIva = xliquidacionRetorno.autorizacion.deducciones(i).deduccion.alicuotaIva
                                    Me.lpgxRespuesta.deducciones(i).codigoConcepto = xliquidacionRetorno.autorizacion.deducciones(i).deduccion.codigoConcepto
                                    Me.lpgxRespuesta.deducciones(i).detalleAclaratorio = xliquidacionRetorno.autorizacion.deducciones(i).deduccion.detalleAclaratorio
                                    Me.lpgxRespuesta.deducciones(i).importeDeduccion = xliquidacionRetorno.autorizacion.deducciones(i).importeDeduccion
                                    Me.lpgxRespuesta.deducciones(i).importeIva = xliquidacionRetorno.autorizacion.deducciones(i).importeIva
                                    If xliquidacionRetorno.autorizacion.deducciones(i).deduccion.baseCalculoSpecified Then
                                        Me.lpgxRespuesta.deducciones(i).baseCalculo = xliquidacionRetorno.autorizacion.deducciones(i).deduccion.baseCalculo

                                    End If
                                    If xliquidacionRetorno.autorizacion.deducciones(i).deduccion.comisionGastosAdmSpecified Then
                                        Me.lpgxRespuesta.deducciones(i).comisionGastosAdm = xliquidacionRetorno.autorizacion.deducciones(i).deduccion.comisionGastosAdm

                                    End If
                                    If xliquidacionRetorno.autorizacion.deducciones(i).deduccion.diasAlmacenajeSpecified Then
                                        Me.lpgxRespuesta.deducciones(i).diasAlmacenaje = xliquidacionRetorno.autorizacion.deducciones(i).deduccion.diasAlmacenaje

                                    End If
                                    If xliquidacionRetorno.autorizacion.deducciones(i).deduccion.precioPKGdiarioSpecified Then
                                        Me.lpgxRespuesta.deducciones(i).precioPKGdiario = xliquidacionRetorno.autorizacion.deducciones(i).deduccion.precioPKGdiario

                                    End If
                                Next i
                                If xliquidacionRetorno.autorizacion.retenciones Is Nothing Then
                                    x = 0
                                Else
                                    x = xliquidacionRetorno.autorizacion.retenciones.Length
                                End If
                                ' retenciones is replaced on every reply here as well. x is reused
                                ' after the deduction loop and holds the withholding count from
                                ' this point on.
                                ReDim Me.lpgxRespuesta.retenciones(x - 1)
                                For i = 0 To x - 1
                                    Me.lpgxRespuesta.retenciones(i).alicuota = xliquidacionRetorno.autorizacion.retenciones(i).retencion.alicuota
                                    Me.lpgxRespuesta.retenciones(i).codigoConcepto = xliquidacionRetorno.autorizacion.retenciones(i).retencion.codigoConcepto
                                    Me.lpgxRespuesta.retenciones(i).detalleAclaratorio = xliquidacionRetorno.autorizacion.retenciones(i).retencion.detalleAclaratorio
                                    ' importeRetencion is read from the outer reply item and the
                                    ' rest from its nested retencion, as in the test branch.
                                    Me.lpgxRespuesta.retenciones(i).importeretencion = xliquidacionRetorno.autorizacion.retenciones(i).importeRetencion
                                    If xliquidacionRetorno.autorizacion.retenciones(i).retencion.baseCalculoSpecified Then
                                        Me.lpgxRespuesta.retenciones(i).baseCalculo = xliquidacionRetorno.autorizacion.retenciones(i).retencion.baseCalculo

                                    End If
                                    If xliquidacionRetorno.autorizacion.retenciones(i).retencion.fechaCertificadoRetencionSpecified Then
                                        Me.lpgxRespuesta.retenciones(i).fechaCertificadoRetencion = xliquidacionRetorno.autorizacion.retenciones(i).retencion.fechaCertificadoRetencion

                                    End If
                                    If xliquidacionRetorno.autorizacion.retenciones(i).retencion.importeCertificadoRetencionSpecified Then
                                        Me.lpgxRespuesta.retenciones(i).importecertificadoretencion = xliquidacionRetorno.autorizacion.retenciones(i).retencion.importeCertificadoRetencion

                                    End If
                                    If xliquidacionRetorno.autorizacion.retenciones(i).retencion.nroCertificadoRetencionSpecified Then
                                        Me.lpgxRespuesta.retenciones(i).nrocertificadoretencion = xliquidacionRetorno.autorizacion.retenciones(i).retencion.nroCertificadoRetencion

                                    End If
                                Next i
                            End If
                        End If

                    Catch ex As Exception
                        ' Production call failures use the same number 66 as test ones, so the
                        ' error number alone does not show which mode was used.
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 66
                        bUsoAFIP = False
                    End Try
                    ' As in the test branch, the reply is saved even after a failed call and may
                    ' be Nothing.
                    If ArchivoXMLRecibido <> "" Then
                        Try
                            ' The received file is written with the lpgAFIP reply type and
                            ' overwrites any file at ArchivoXMLRecibido.
                            Dim x3 As New System.Xml.Serialization.XmlSerializer(GetType(lpgAFIP.LpgLiqReturnType))
                            Dim writer As New System.IO.StreamWriter(ArchivoXMLRecibido)

                            x3.Serialize(writer, xliquidacionRetorno)
                            writer.Close()
                        Catch e As Exception
                            strArchivoXMLError = e.Message
                        End Try
                    End If

                Catch ex As Exception
                    ' Failures while filling the production request, such as a bad yyyyMMdd date,
                    ' also report 6. In that case this call writes neither XML file.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 6
                    bUsoAFIP = False
                End Try

            Else
                ' Reached only after error 55 in the production credential step. The number and
                ' message are already set.
                bUsoAFIP = False

            End If
        Else
            ' Reached in Fiscal mode without a valid license, and for any Modo other than Test or
            ' Fiscal.
            bUsoAFIP = False

            ' The license message is set only when lpgTicketValido is True. Otherwise False comes
            ' back with no message at all. iUltimoNumeroError stays 0 here, and getLicenciaMal
            ' replaces the text set on the line before it.
            If lpgTicketValido = True And Modo = modoFiscal.Fiscal And lpgLicenciaValida = False Then
                strUltimoMensajeError = "Licencia no válida"
                bUsoAFIP = False
                strUltimoMensajeError = Me.getLicenciaMal()
            End If
        End If
        ' True only when the service answered; check the loaded errors and lpgxRespuesta.estado
        ' for the outcome.
        Return bUsoAFIP
    End Function
End Class
