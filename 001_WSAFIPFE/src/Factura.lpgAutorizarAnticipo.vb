Imports System.Web
Imports WSAFIPFE.lpgAFIP
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Partial Public Class Factura

    ''' <summary>
    ''' Sends one advance settlement for authorization and returns True only when the service
    ''' answered with a response object. A True result can still carry service errors loaded through
    ''' the error loaders, and an empty lpgxRespuesta when no authorization came back. False means
    ''' no response, and iUltimoNumeroError gives the stage: 9 unsupported version, 55 credentials,
    ''' 6 request building, 66 call or response mapping.
    ''' </summary>
    Public Function lpgAutorizarAnticipo() As Boolean

        ' These two rejections return before the state reset below. lpgxRespuesta and the item
        ' counters still hold whatever an earlier call left in them.
        If lpgVersion = 1 Then
            ' Both version rejections use error number 9, so only the message text tells them
            ' apart. A caller that branches on the number alone cannot tell which service was
            ' refused.
            iUltimoNumeroError = 9
            strUltimoMensajeError = "no soportado en el servidor para WSLSG"
            Return False
        End If
        ' Only the values 1 and 2 are turned away here. Any other lpgVersion value goes on to
        ' build and send the request.
        If lpgVersion = 2 Then
            iUltimoNumeroError = 9
            strUltimoMensajeError = "no soportado en el servidor para WSCG"
            Return False
        End If

        ' Reset what the caller reads afterwards, so that nothing from a previous call survives a
        ' call that fails partway.
        strUltimoMensajeError = ""
        ' This field holds only failures of the optional XML file writes. It is kept apart from
        ' the main error number and message, so a file problem can be reported alongside a
        ' successful authorization.
        strArchivoXMLError = ""
        iUltimoNumeroError = 0
        ' Starting at True lets the credential step below be detected by testing this flag. Every
        ' later failure handler sets it to False, and the final Return hands it to the caller
        ' unchanged.
        Dim bResultado As Boolean = True
        ' Zeroed here so that a call which loads no errors does not leave a previous call's counts
        ' visible to the caller.
        lpgListaItemCantidad = 0
        lpgErrorItemCantidad = 0
        ' A fresh lpgRespuesta means fields the service does not return keep their default values
        ' instead of an earlier result.
        lpgxRespuesta = New lpgRespuesta
        ' lpgItemCantidad serves first as the loop index while the request arrays are built, and
        ' later as the length of each returned array. lpgI indexes the loops that copy the
        ' response back.
        Dim lpgItemCantidad, lpgI As Integer
        Dim lpgRes As Integer = 0

        ' The test and production proxies are separate generated namespaces whose types cannot be
        ' mixed, so the whole request is built twice. Any change to one branch has to be repeated
        ' in the other.
        If Modo = modoFiscal.Test Then
            ' These local arrays are sized only inside the count checks below. With a zero count
            ' they stay Nothing and are assigned to the request as such.
            Dim lpgdeducciones() As lpgAFIPTest.LpgDeduccionType
            Dim lpgdeduccion As lpgAFIPTest.LpgDeduccionType
            Dim lpgopcionales() As lpgAFIPTest.LpgCodigoDescripcionType
            Dim lpgopcional As lpgAFIPTest.LpgCodigoDescripcionType
            Dim lpgretenciones() As lpgAFIPTest.LpgRetencionType
            Dim lpgretencion As lpgAFIPTest.LpgRetencionType

            ' The service object is created later, inside the call's own Try. A failure to create
            ' it or to set its address is therefore reported as error 66 rather than 6.
            Dim lpgWS As lpgAFIPTest.LpgService

            ' The header is built first so that the credential copy can fail, and stop the method,
            ' before any of the request objects are created.
            Dim lpgAuth As New lpgAFIPTest.LpgAuthType
            ' Any exception raised while reading the credentials is recorded as error 55, and the
            ' service is never called.
            Try
                ' These three values form the authentication header passed with the request in the
                ' single service call. They are copied as they are, with no check for empty values
                ' here.
                lpgAuth.cuit = cuit
                lpgAuth.token = lpgtoken
                lpgAuth.sign = lpgSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bResultado = False
            End Try

            ' When the credential copy failed, bResultado is False and the whole request block is
            ' skipped, so error 55 and its message reach the final Return untouched.
            If bResultado Then
                ' The call and both XML file writes catch their own exceptions, so any exception
                ' that reaches this outer handler comes from filling the request objects.
                Try

                    ' liquidacion has to exist before any of its fields or its opcionales are
                    ' assigned further down.
                    Dim lpgActiAnt As New lpgAFIPTest.LpgAutorizarAnticipoType
                    lpgActiAnt.liquidacion = New lpgAFIPTest.LpgLiquidacionAnticipoBaseType
                    ' Initialised to Nothing so that the received-file write, which runs even
                    ' after a failed call, always has a defined value to serialize.
                    Dim lpgResLiq As lpgAFIPTest.LpgLiqReturnType = Nothing

                    ' A count of zero sends Nothing, and XmlSerializer then leaves the element out
                    ' of the request instead of sending an empty list.
                    If lpgdeduccionesItemCantidad = 0 Then
                        lpgdeducciones = Nothing
                    Else
                        ' Sizing to the count minus one gives exactly one slot per item. For
                        ' example, a count of 3 gives slots 0, 1 and 2, each filled by one pass of
                        ' the loop.
                        ReDim lpgdeducciones(lpgdeduccionesItemCantidad - 1)
                        For lpgItemCantidad = 0 To lpgdeduccionesItemCantidad - 1
                            ' A new object is created on every pass because the array stores
                            ' references. Reusing one instance would leave every slot showing the
                            ' last item's values.
                            lpgdeduccion = New lpgAFIPTest.LpgDeduccionType
                            ' lpgIndiceItem is set before this item's values are read, so any
                            ' value keyed by it belongs to this item. Moving the reads above it
                            ' would put another item's data in this slot.
                            lpgIndiceItem = lpgItemCantidad
                            ' Values are copied exactly as the properties return them. Nothing
                            ' here checks ranges or formats before they go into the request.
                            lpgdeduccion.alicuotaIva = lpgdeduccionalicuotaIva
                            lpgdeduccion.baseCalculo = lpgdeduccionbaseCalculo
                            lpgdeduccion.codigoConcepto = lpgdeduccioncodigoConcepto
                            lpgdeduccion.comisionGastosAdm = lpgdeduccioncomisionGastosAdm
                            lpgdeduccion.detalleAclaratorio = lpgdeducciondetalleAclaratorio
                            lpgdeduccion.diasAlmacenaje = lpgdeducciondiasAlmacenaje
                            lpgdeduccion.precioPKGdiario = lpgdeduccionprecioPKGdiario
                            ' XmlSerializer writes an optional value-type field only when its
                            ' Specified flag is True. Each No flag set by the caller therefore
                            ' keeps that field out of the XML, and the value assigned above is not
                            ' sent.
                            lpgdeduccion.baseCalculoSpecified = Not (lpgdeduccionbaseCalculoNo)
                            lpgdeduccion.comisionGastosAdmSpecified = Not (lpgdeduccioncomisionGastosAdmNo)
                            lpgdeduccion.diasAlmacenajeSpecified = Not (lpgdeducciondiasAlmacenajeNo)
                            lpgdeduccion.precioPKGdiarioSpecified = Not (lpgdeduccionprecioPKGdiarioNo)
                            ' The item goes into its slot only after all its values and flags are
                            ' set. If any assignment throws, the partly built array is abandoned
                            ' along with the whole request, and error 6 is recorded.
                            lpgdeducciones(lpgItemCantidad) = lpgdeduccion
                        Next
                    End If

                    ' deducciones belongs to the top-level request object, while opcionales below
                    ' belong to liquidacion, matching where the proxy types place each list.
                    lpgActiAnt.deducciones = lpgdeducciones

                    If lpgopcionalesItemCantidad = 0 Then
                        lpgopcionales = Nothing
                    Else
                        ReDim lpgopcionales(lpgopcionalesItemCantidad - 1)
                        ' For example, with a count of 2 the loop sets lpgIndiceItem to 0 and then
                        ' to 1, and each slot receives the code and description read under that
                        ' index.
                        For lpgItemCantidad = 0 To lpgopcionalesItemCantidad - 1
                            lpgopcional = New lpgAFIPTest.LpgCodigoDescripcionType
                            lpgIndiceItem = lpgItemCantidad
                            lpgopcional.codigo = lpgopcionCodigo
                            lpgopcional.descripcion = lpgopcionDescripcion
                            lpgopcionales(lpgItemCantidad) = lpgopcional
                        Next
                    End If

                    ' With no optional items this assigns Nothing, which is the same convention
                    ' used for the deduction and retention lists.
                    lpgActiAnt.liquidacion.opcionales = lpgopcionales

                    lpgRetOPer = 0

                    If lpgretencionesItemCantidad = 0 Then
                        lpgretenciones = Nothing
                    Else
                        ReDim lpgretenciones(lpgretencionesItemCantidad - 1)
                        For lpgItemCantidad = 0 To lpgretencionesItemCantidad - 1
                            ' Retention items follow the same per-index pattern as deductions: a
                            ' new object, lpgIndiceItem set first, then the values, then the
                            ' Specified flags.
                            lpgretencion = New lpgAFIPTest.LpgRetencionType
                            lpgIndiceItem = lpgItemCantidad
                            lpgretencion.alicuota = lpgretencionalicuota
                            lpgretencion.baseCalculo = lpgretencionbaseCalculo
                            lpgretencion.codigoConcepto = lpgretencioncodigoConcepto
                            lpgretencion.detalleAclaratorio = lpgretenciondetalleAclaratorio
                            ' ParseExact needs exactly eight digits in year, month, day order. An
                            ' empty or malformed string throws here even when
                            ' fechaCertificadoRetencionNo is set, because the parse is not
                            ' conditional. The outer handler turns that into error 6 and nothing
                            ' is sent.
                            lpgretencion.fechaCertificadoRetencion = Date.ParseExact(lpgretencionfechaCertificadoRetencion, "yyyyMMdd", Nothing)
                            ' The certificate amount and number are always assigned. Whether they
                            ' appear in the XML depends only on their Specified flags below.
                            lpgretencion.importeCertificadoRetencion = lpgretencionimportecertificadoretencion
                            lpgretencion.nroCertificadoRetencion = lpgretencionnrocertificadoretencion
                            lpgretencion.baseCalculoSpecified = Not (lpgretencionbaseCalculoNo)
                            ' Setting this flag to False hides the date from the XML, but it
                            ' cannot undo the parse above, which has already run for this item.
                            lpgretencion.fechaCertificadoRetencionSpecified = Not (lpgretencionfechaCertificadoRetencionNo)
                            lpgretencion.importeCertificadoRetencionSpecified = Not (lpgretencionimportecertificadoretencionNo)
                            lpgretencion.nroCertificadoRetencionSpecified = Not (lpgretencionnrocertificadoretencionNo)
                            lpgretenciones(lpgItemCantidad) = lpgretencion
                        Next
                    End If

                    ' Like deducciones, retenciones sits on the top-level request object rather
                    ' than on liquidacion.
                    lpgActiAnt.retenciones = lpgretenciones

                    ' Only the exact string "S" sends S; an empty string or any other value sends
                    ' N.
                    If lpgactuaCorredor = "S" Then
                        lpgActiAnt.liquidacion.actuaCorredor = lpgAFIPTest.LpgSiNoType.S
                    Else
                        lpgActiAnt.liquidacion.actuaCorredor = lpgAFIPTest.LpgSiNoType.N
                    End If
                    ' These operation fields are copied straight from the class properties with no
                    ' conversion. In this block only the two dates and the two S-or-N flags are
                    ' transformed before sending.
                    lpgActiAnt.liquidacion.alicIvaOperacion = lpgalicIvaOperacion
                    lpgActiAnt.liquidacion.campaniaPpal = lpgcampaniaPPal
                    lpgActiAnt.liquidacion.codGrano = lpgcodGrano
                    lpgActiAnt.liquidacion.codProvProcedencia = lpgcodProvProcedencia
                    lpgActiAnt.liquidacion.codPuerto = lpgcodPuerto
                    lpgActiAnt.liquidacion.codTipoOperacion = lpgcodTipoOperacion
                    lpgActiAnt.liquidacion.comisionCorredor = lpgcomisionCorredor
                    lpgActiAnt.liquidacion.cuitComprador = lpgcuitComprador
                    lpgActiAnt.liquidacion.cuitCorredor = lpgcuitCorredor
                    lpgActiAnt.liquidacion.cuitVendedor = lpgcuitVendedor
                    lpgActiAnt.liquidacion.datosAdicionales = lpgdatosadicionales
                    lpgActiAnt.liquidacion.ptoEmision = lpgptoEmision
                    lpgActiAnt.liquidacion.pesoNetoSinCertificado = lpgpesonetosincertificado
                    ' The same eight-digit rule applies as for the certificate date. A bad value
                    ' here aborts the request with error 6 before the XML file is written or the
                    ' service is called.
                    lpgActiAnt.liquidacion.fechaPrecioOperacion = Date.ParseExact(lpgfechaPrecioOperacion, "yyyyMMdd", Nothing)
                    ' liquidaCorredor follows the same S-or-N rule as actuaCorredor, but this
                    ' method assigns no Specified flag for it.
                    If lpgliquidaCorredor = "S" Then
                        lpgActiAnt.liquidacion.liquidaCorredor = lpgAFIPTest.LpgSiNoType.S
                    Else
                        lpgActiAnt.liquidacion.liquidaCorredor = lpgAFIPTest.LpgSiNoType.N
                    End If
                    lpgActiAnt.liquidacion.datosAdicionales = lpgdatosadicionales
                    lpgActiAnt.liquidacion.nroContrato = lpgnumerContrato
                    lpgActiAnt.liquidacion.nroActComprador = lpgnroActComprador
                    lpgActiAnt.liquidacion.nroIngBrutoComprador = lpgnroIngBrutoComprador
                    lpgActiAnt.liquidacion.nroIngBrutoCorredor = lpgnroIngBrutoCorredor
                    lpgActiAnt.liquidacion.nroIngBrutoVendedor = lpgnroIngBrutoVendedor
                    lpgActiAnt.liquidacion.nroOrden = lpgnroOrden
                    lpgActiAnt.liquidacion.precioRefTn = lpgprecioRefTn
                    ' These flags decide whether the broker and VAT fields reach the XML at all,
                    ' independently of the values assigned above.
                    lpgActiAnt.liquidacion.actuaCorredorSpecified = Not (lpgactuaCorredorNo)
                    ' For example, with lpgcomisionCorredorNo set to True the commission is left
                    ' out of the request, even when lpgcomisionCorredor holds a value.
                    lpgActiAnt.liquidacion.comisionCorredorSpecified = Not (lpgcomisionCorredorNo)
                    lpgActiAnt.liquidacion.cuitCorredorSpecified = Not (lpgcuitCorredorNo)
                    lpgActiAnt.liquidacion.nroIngBrutoCorredorSpecified = Not (lpgnroIngBrutoCorredorNo)
                    lpgActiAnt.liquidacion.alicIvaOperacionSpecified = Not (lpgalicIvaOperacionNo)
                    ' Setting these fields after the Specified flags has no effect on the result,
                    ' because nothing reads lpgActiAnt until it is serialized and sent.
                    lpgActiAnt.liquidacion.codLocProcedencia = lpgcodLocalidadProcedencia
                    lpgActiAnt.liquidacion.codProvProcedencia = lpgcodProvProcedencia
                    lpgActiAnt.liquidacion.descPuertoLocalidad = lpgdesPuertoLocalidad

                    ' The request is saved before the call so that it exists even when the call
                    ' fails. A failure to write it is kept only in strArchivoXMLError and neither
                    ' stops the call nor changes the return value. The file is overwritten on each
                    ' call.
                    If ArchivoXMLEnviado <> "" Then
                        Try
                            ' The serializer is built for the request type alone, so the file
                            ' holds the XML of lpgActiAnt itself, not the full message that the
                            ' proxy sends.
                            Dim lpgSerializador1 As New XmlSerializer(GetType(lpgAFIPTest.LpgAutorizarAnticipoType))
                            ' Given a path, StreamWriter creates or truncates the file. Using
                            ' closes it even when Serialize throws, so the handle is released
                            ' before the call is made.
                            Using lpgFileStream1 As New System.IO.StreamWriter(ArchivoXMLEnviado)
                                lpgSerializador1.Serialize(lpgFileStream1, lpgActiAnt)
                            End Using
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    Try
                        ' A new proxy object is created on every call, and its Url is replaced
                        ' with lpgDireccionServicioTestURL, so the test address held by this class
                        ' is the one that is used.
                        lpgWS = New lpgAFIPTest.LpgService
                        lpgWS.Url = lpgDireccionServicioTestURL

                        ' With no proxy user name the client keeps its default proxy setting;
                        ' proxydatos is applied only when a user name is set.
                        If ProxyUserName = "" Then

                        Else
                            ' proxydatos is applied only in this branch, so its settings are
                            ' ignored whenever ProxyUserName is empty.
                            lpgWS.Proxy = Me.proxydatos
                        End If


                        ' The call returns only when the service replies or the proxy throws. A
                        ' throw skips all response handling and goes to the error 66 handler
                        ' below.
                        lpgResLiq = lpgWS.lpgAutorizarAnticipo(lpgAuth, lpgActiAnt)

                        ' A Nothing response counts as a failure but sets no error number or
                        ' message, so the caller sees False with an empty error.
                        If lpgResLiq Is Nothing Then
                            bResultado = False
                        Else
                            bResultado = True
                            ' Service errors and format errors are loaded separately. Loading them
                            ' does not change the return value.
                            If Not lpgResLiq.errores Is Nothing Then
                                ' The test proxy's error arrays are passed to lpgCargarErrores,
                                ' tagged with TipoError.Errores or TipoError.ErroresFormato
                                ' according to the list they came from.
                                lpgCargarErrores(lpgResLiq.errores, TipoError.Errores)
                            End If
                            If Not lpgResLiq.erroresFormato Is Nothing Then
                                lpgCargarErrores(lpgResLiq.erroresFormato, TipoError.ErroresFormato)
                            End If

                            ' When no authorization came back, none of the copying below runs, and
                            ' lpgxRespuesta keeps the state it had when it was created at the
                            ' start of the method.
                            If Not lpgResLiq.autorizacion Is Nothing Then
                                ' These six fields are copied without any Specified check, unlike
                                ' the optional fields that follow.
                                lpgxRespuesta.codTipoAjuste = lpgResLiq.autorizacion.codTipoAjuste
                                lpgxRespuesta.codTipoOperacion = lpgResLiq.autorizacion.codTipoOperacion
                                lpgxRespuesta.estado = lpgResLiq.autorizacion.estado
                                lpgxRespuesta.nroOrden = lpgResLiq.autorizacion.nroOrden
                                lpgxRespuesta.ptoemision = lpgResLiq.autorizacion.ptoEmision
                                lpgxRespuesta.numeroContrato = lpgResLiq.autorizacion.numeroContrato

                                ' Optional response fields are copied only when the service marked
                                ' them as specified. The others stay at the defaults of the fresh
                                ' lpgRespuesta created at the start.
                                If lpgResLiq.autorizacion.coeSpecified Then lpgxRespuesta.coe = lpgResLiq.autorizacion.coe
                                If lpgResLiq.autorizacion.coeAjustadoSpecified Then lpgxRespuesta.coeAjustado = lpgResLiq.autorizacion.coeAjustado
                                If lpgResLiq.autorizacion.fechaLiquidacionSpecified Then lpgxRespuesta.fechaLiquidacion = lpgResLiq.autorizacion.fechaLiquidacion
                                If lpgResLiq.autorizacion.importeIvaSpecified Then lpgxRespuesta.importeiva = lpgResLiq.autorizacion.importeIva
                                If lpgResLiq.autorizacion.nroOpComercialSpecified Then lpgxRespuesta.nroOpComercial = lpgResLiq.autorizacion.nroOpComercial
                                If lpgResLiq.autorizacion.operacionConIvaSpecified Then lpgxRespuesta.operacionConIva = lpgResLiq.autorizacion.operacionConIva
                                If lpgResLiq.autorizacion.precioOperacionSpecified Then lpgxRespuesta.precioOperacion = lpgResLiq.autorizacion.precioOperacion
                                If lpgResLiq.autorizacion.subTotalSpecified Then lpgxRespuesta.subtotal = lpgResLiq.autorizacion.subTotal
                                If lpgResLiq.autorizacion.totalDeduccionSpecified Then lpgxRespuesta.totalDeduccion = lpgResLiq.autorizacion.totalDeduccion
                                If lpgResLiq.autorizacion.totalNetoAPagarSpecified Then lpgxRespuesta.totalNetoAPagar = lpgResLiq.autorizacion.totalNetoAPagar
                                If lpgResLiq.autorizacion.totalOtrasRetencionesSpecified Then lpgxRespuesta.totalOtrasRetenciones = lpgResLiq.autorizacion.totalOtrasRetenciones
                                If lpgResLiq.autorizacion.totalPagoSegunCondicionSpecified Then lpgxRespuesta.totalPagoSegunCondicion = lpgResLiq.autorizacion.totalPagoSegunCondicion
                                If lpgResLiq.autorizacion.totalPesoNetoSpecified Then lpgxRespuesta.totalPesoNeto = lpgResLiq.autorizacion.totalPesoNeto
                                If lpgResLiq.autorizacion.totalRetencionSpecified Then lpgxRespuesta.totalRetencion = lpgResLiq.autorizacion.totalRetencion
                                If lpgResLiq.autorizacion.totalRetencionAfipSpecified Then lpgxRespuesta.totalRetencionAfip = lpgResLiq.autorizacion.totalRetencionAfip
                                ' A missing list and an empty list both end as a count of zero, so
                                ' the ReDim below treats them alike.
                                If lpgResLiq.autorizacion.deducciones Is Nothing Then
                                    lpgItemCantidad = 0
                                Else
                                    lpgItemCantidad = lpgResLiq.autorizacion.deducciones.Length
                                End If

                                ' With zero items this is ReDim (-1), which gives an empty array.
                                ' The caller therefore gets a zero-length array, not Nothing,
                                ' whenever an authorization is present. For example, three
                                ' returned deductions give indexes 0 to 2.
                                ReDim lpgxRespuesta.deducciones(lpgItemCantidad - 1)
                                For lpgI = 0 To lpgItemCantidad - 1
                                    ' Fields are written straight into the elements with no New,
                                    ' which relies on each slot being usable as soon as ReDim
                                    ' creates it.
                                    lpgxRespuesta.deducciones(lpgI).alicuotaIva = Convert.ToDouble(lpgResLiq.autorizacion.deducciones(lpgI).deduccion.alicuotaIva)
                                    ' Each returned item is read through its nested deduccion
                                    ' object. An item whose deduccion is Nothing throws here,
                                    ' which ends the copy with error 66.
                                    lpgxRespuesta.deducciones(lpgI).codigoConcepto = lpgResLiq.autorizacion.deducciones(lpgI).deduccion.codigoConcepto
                                    lpgxRespuesta.deducciones(lpgI).detalleAclaratorio = lpgResLiq.autorizacion.deducciones(lpgI).deduccion.detalleAclaratorio
                                    lpgxRespuesta.deducciones(lpgI).importeDeduccion = lpgResLiq.autorizacion.deducciones(lpgI).importeDeduccion
                                    lpgxRespuesta.deducciones(lpgI).importeIva = lpgResLiq.autorizacion.deducciones(lpgI).importeIva
                                    ' An optional value that the service did not mark as specified
                                    ' leaves that element's field at the value ReDim gave it.
                                    If lpgResLiq.autorizacion.deducciones(lpgI).deduccion.baseCalculoSpecified Then lpgxRespuesta.deducciones(lpgI).baseCalculo = Convert.ToDouble(lpgResLiq.autorizacion.deducciones(lpgI).deduccion.baseCalculo)
                                    If lpgResLiq.autorizacion.deducciones(lpgI).deduccion.comisionGastosAdmSpecified Then lpgxRespuesta.deducciones(lpgI).comisionGastosAdm = Convert.ToDouble(lpgResLiq.autorizacion.deducciones(lpgI).deduccion.comisionGastosAdm)
                                    If lpgResLiq.autorizacion.deducciones(lpgI).deduccion.diasAlmacenajeSpecified Then lpgxRespuesta.deducciones(lpgI).diasAlmacenaje = lpgResLiq.autorizacion.deducciones(lpgI).deduccion.diasAlmacenaje
                                    If lpgResLiq.autorizacion.deducciones(lpgI).deduccion.precioPKGdiarioSpecified Then lpgxRespuesta.deducciones(lpgI).precioPKGdiario = Convert.ToDouble(lpgResLiq.autorizacion.deducciones(lpgI).deduccion.precioPKGdiario)
                                Next

                                ' Retentions are counted and copied the same way as deductions,
                                ' each one read through its nested retencion object.
                                If lpgResLiq.autorizacion.retenciones Is Nothing Then
                                    lpgItemCantidad = 0
                                Else
                                    lpgItemCantidad = lpgResLiq.autorizacion.retenciones.Length
                                End If
                                ' A new array replaces any earlier one on lpgxRespuesta. When no
                                ' retentions are returned it has zero length.
                                ReDim lpgxRespuesta.retenciones(lpgItemCantidad - 1)

                                For lpgI = 0 To lpgItemCantidad - 1
                                    lpgxRespuesta.retenciones(lpgI).alicuota = Convert.ToDouble(lpgResLiq.autorizacion.retenciones(lpgI).retencion.alicuota)
                                    lpgxRespuesta.retenciones(lpgI).codigoConcepto = lpgResLiq.autorizacion.retenciones(lpgI).retencion.codigoConcepto
                                    lpgxRespuesta.retenciones(lpgI).detalleAclaratorio = lpgResLiq.autorizacion.retenciones(lpgI).retencion.detalleAclaratorio
                                    ' The retained amount is always copied, while the certificate
                                    ' fields below are copied only when they are marked as
                                    ' specified.
                                    lpgxRespuesta.retenciones(lpgI).importeretencion = lpgResLiq.autorizacion.retenciones(lpgI).importeRetencion
                                    If lpgResLiq.autorizacion.retenciones(lpgI).retencion.baseCalculoSpecified Then lpgxRespuesta.retenciones(lpgI).baseCalculo = Convert.ToDouble(lpgResLiq.autorizacion.retenciones(lpgI).retencion.baseCalculo)
                                    ' The certificate date is taken as the proxy returns it, with
                                    ' no yyyyMMdd step like the one used on the request side.
                                    If lpgResLiq.autorizacion.retenciones(lpgI).retencion.fechaCertificadoRetencionSpecified Then lpgxRespuesta.retenciones(lpgI).fechaCertificadoRetencion = lpgResLiq.autorizacion.retenciones(lpgI).retencion.fechaCertificadoRetencion
                                    If lpgResLiq.autorizacion.retenciones(lpgI).retencion.importeCertificadoRetencionSpecified Then lpgxRespuesta.retenciones(lpgI).importecertificadoretencion = Convert.ToDouble(lpgResLiq.autorizacion.retenciones(lpgI).retencion.importeCertificadoRetencion)
                                    If lpgResLiq.autorizacion.retenciones(lpgI).retencion.nroCertificadoRetencionSpecified Then lpgxRespuesta.retenciones(lpgI).nrocertificadoretencion = lpgResLiq.autorizacion.retenciones(lpgI).retencion.nroCertificadoRetencion
                                Next

                            End If

                        End If

                    Catch ex As Exception
                        ' Error 66 covers both the call and the mapping of the response. Anything
                        ' already copied into lpgxRespuesta before the exception stays there.
                        strUltimoMensajeError = ex.Message
                        ' Error 66 together with False is what separates a failed service step
                        ' from a response that carries service errors, which returns True.
                        iUltimoNumeroError = 66
                        bResultado = False
                    End Try


                    ' This runs after the call's own handler, so it also runs when the call threw,
                    ' and lpgResLiq may then still be Nothing. A write failure goes only to
                    ' strArchivoXMLError and does not change the return value.
                    If ArchivoXMLRecibido <> "" Then
                        Try
                            ' The serializer is built for the response type, so the file holds the
                            ' XML of the returned object and is overwritten on each call.
                            Dim lpgSerializador2 As New XmlSerializer(GetType(lpgAFIPTest.LpgLiqReturnType))
                            Using lpgFileStream2 As New System.IO.StreamWriter(ArchivoXMLRecibido)
                                lpgSerializador2.Serialize(lpgFileStream2, lpgResLiq)
                            End Using
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If


                Catch ex As Exception
                    ' Error 6 covers building the request, such as the date parsing, before
                    ' anything is sent.
                    strUltimoMensajeError = ex.Message
                    ' With error 6 nothing was sent and neither XML file was written, because
                    ' every building step runs before the first file write.
                    iUltimoNumeroError = 6
                    bResultado = False
                End Try
            End If
        Else
            ' Production mirror of the test branch, using the lpgAFIP proxy types; the same rules
            ' on counts, Specified flags and dates apply.
            Dim lpgdeducciones() As lpgAFIP.LpgDeduccionType
            Dim lpgdeduccion As lpgAFIP.LpgDeduccionType
            Dim lpgopcionales() As lpgAFIP.LpgCodigoDescripcionType
            Dim lpgopcional As lpgAFIP.LpgCodigoDescripcionType
            Dim lpgretenciones() As lpgAFIP.LpgRetencionType
            Dim lpgretencion As lpgAFIP.LpgRetencionType

            Dim lpgWS As lpgAFIP.LpgService

            Dim lpgAuth As New lpgAFIP.LpgAuthType
            ' The credential copy works as in the test branch. A failure is recorded as error 55,
            ' and the request is never built.
            Try
                lpgAuth.cuit = cuit
                lpgAuth.token = lpgtoken
                lpgAuth.sign = lpgSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bResultado = False
            End Try

            If bResultado Then
                Try
                    ' The construction order is the same as in the test branch: liquidacion is
                    ' created before any of its fields or opcionales are set.
                    Dim lpgActiAnt As New lpgAFIP.LpgAutorizarAnticipoType
                    lpgActiAnt.liquidacion = New lpgAFIP.LpgLiquidacionAnticipoBaseType
                    Dim lpgResLiq As lpgAFIP.LpgLiqReturnType = Nothing

                    ' A zero count sends no deduction list, the same as in the test branch.
                    If lpgdeduccionesItemCantidad = 0 Then
                        lpgdeducciones = Nothing
                    Else
                        ReDim lpgdeducciones(lpgdeduccionesItemCantidad - 1)
                        For lpgItemCantidad = 0 To lpgdeduccionesItemCantidad - 1
                            ' A fresh item is created on each pass, so each slot holds its own
                            ' values rather than a shared reference.
                            lpgdeduccion = New lpgAFIP.LpgDeduccionType
                            ' Set first, as in the test branch, so that the reads below belong to
                            ' this item.
                            lpgIndiceItem = lpgItemCantidad
                            lpgdeduccion.alicuotaIva = lpgdeduccionalicuotaIva
                            lpgdeduccion.baseCalculo = lpgdeduccionbaseCalculo
                            lpgdeduccion.codigoConcepto = lpgdeduccioncodigoConcepto
                            lpgdeduccion.comisionGastosAdm = lpgdeduccioncomisionGastosAdm
                            lpgdeduccion.detalleAclaratorio = lpgdeducciondetalleAclaratorio
                            lpgdeduccion.diasAlmacenaje = lpgdeducciondiasAlmacenaje
                            lpgdeduccion.precioPKGdiario = lpgdeduccionprecioPKGdiario
                            ' The No flags work as in the test branch. A flag set to True keeps
                            ' that field out of the XML even though its value was assigned above.
                            lpgdeduccion.baseCalculoSpecified = Not (lpgdeduccionbaseCalculoNo)
                            lpgdeduccion.comisionGastosAdmSpecified = Not (lpgdeduccioncomisionGastosAdmNo)
                            lpgdeduccion.diasAlmacenajeSpecified = Not (lpgdeducciondiasAlmacenajeNo)
                            lpgdeduccion.precioPKGdiarioSpecified = Not (lpgdeduccionprecioPKGdiarioNo)
                            lpgdeducciones(lpgItemCantidad) = lpgdeduccion
                        Next
                    End If

                    lpgActiAnt.deducciones = lpgdeducciones

                    If lpgopcionalesItemCantidad = 0 Then
                        lpgopcionales = Nothing
                    Else
                        ' The optional list uses the same per-index loop, and a count of zero
                        ' leaves the list out.
                        ReDim lpgopcionales(lpgopcionalesItemCantidad - 1)
                        For lpgItemCantidad = 0 To lpgopcionalesItemCantidad - 1
                            lpgopcional = New lpgAFIP.LpgCodigoDescripcionType
                            lpgIndiceItem = lpgItemCantidad
                            lpgopcional.codigo = lpgopcionCodigo
                            lpgopcional.descripcion = lpgopcionDescripcion
                            lpgopcionales(lpgItemCantidad) = lpgopcional
                        Next
                    End If

                    lpgActiAnt.liquidacion.opcionales = lpgopcionales

                    If lpgretencionesItemCantidad = 0 Then
                        lpgretenciones = Nothing
                    Else
                        ' Retentions are sized from lpgretencionesItemCantidad. For example, a
                        ' count of 2 gives two items, each with its own parsed certificate date.
                        ReDim lpgretenciones(lpgretencionesItemCantidad - 1)
                        For lpgItemCantidad = 0 To lpgretencionesItemCantidad - 1
                            lpgretencion = New lpgAFIP.LpgRetencionType
                            lpgIndiceItem = lpgItemCantidad
                            lpgretencion.alicuota = lpgretencionalicuota
                            lpgretencion.baseCalculo = lpgretencionbaseCalculo
                            lpgretencion.codigoConcepto = lpgretencioncodigoConcepto
                            lpgretencion.detalleAclaratorio = lpgretenciondetalleAclaratorio
                            ' Eight-digit date rule as in the test branch. A bad value aborts with
                            ' error 6 even when the date is marked as not sent.
                            lpgretencion.fechaCertificadoRetencion = Date.ParseExact(lpgretencionfechaCertificadoRetencion, "yyyyMMdd", Nothing)
                            lpgretencion.importeCertificadoRetencion = lpgretencionimportecertificadoretencion
                            lpgretencion.nroCertificadoRetencion = lpgretencionnrocertificadoretencion
                            lpgretencion.baseCalculoSpecified = Not (lpgretencionbaseCalculoNo)
                            lpgretencion.fechaCertificadoRetencionSpecified = Not (lpgretencionfechaCertificadoRetencionNo)
                            lpgretencion.importeCertificadoRetencionSpecified = Not (lpgretencionimportecertificadoretencionNo)
                            lpgretencion.nroCertificadoRetencionSpecified = Not (lpgretencionnrocertificadoretencionNo)
                            lpgretenciones(lpgItemCantidad) = lpgretencion
                        Next
                    End If

                    lpgActiAnt.retenciones = lpgretenciones


                    If lpgactuaCorredor = "S" Then
                        lpgActiAnt.liquidacion.actuaCorredor = lpgAFIP.LpgSiNoType.S
                    Else
                        lpgActiAnt.liquidacion.actuaCorredor = lpgAFIP.LpgSiNoType.N
                    End If
                    ' These are direct copies with no conversion, as in the test branch. Only the
                    ' dates and the S-or-N flags are transformed.
                    lpgActiAnt.liquidacion.alicIvaOperacion = lpgalicIvaOperacion
                    lpgActiAnt.liquidacion.campaniaPpal = lpgcampaniaPPal
                    lpgActiAnt.liquidacion.codGrano = lpgcodGrano
                    lpgActiAnt.liquidacion.codProvProcedencia = lpgcodProvProcedencia
                    lpgActiAnt.liquidacion.codPuerto = lpgcodPuerto
                    lpgActiAnt.liquidacion.codTipoOperacion = lpgcodTipoOperacion
                    lpgActiAnt.liquidacion.comisionCorredor = lpgcomisionCorredor
                    lpgActiAnt.liquidacion.cuitComprador = lpgcuitComprador
                    lpgActiAnt.liquidacion.cuitCorredor = lpgcuitCorredor
                    lpgActiAnt.liquidacion.cuitVendedor = lpgcuitVendedor
                    lpgActiAnt.liquidacion.datosAdicionales = lpgdatosadicionales
                    lpgActiAnt.liquidacion.nroContrato = lpgnumerContrato
                    lpgActiAnt.liquidacion.ptoEmision = lpgptoEmision
                    lpgActiAnt.liquidacion.pesoNetoSinCertificado = lpgpesonetosincertificado
                    ' A bad operation price date aborts the request with error 6 before anything
                    ' is saved or sent.
                    lpgActiAnt.liquidacion.fechaPrecioOperacion = Date.ParseExact(lpgfechaPrecioOperacion, "yyyyMMdd", Nothing)
                    ' As in the test branch, no Specified flag is assigned for liquidaCorredor.
                    If lpgliquidaCorredor = "S" Then
                        lpgActiAnt.liquidacion.liquidaCorredor = lpgAFIP.LpgSiNoType.S
                    Else
                        lpgActiAnt.liquidacion.liquidaCorredor = lpgAFIP.LpgSiNoType.N
                    End If
                    lpgActiAnt.liquidacion.nroActComprador = lpgnroActComprador
                    lpgActiAnt.liquidacion.nroIngBrutoComprador = lpgnroIngBrutoComprador
                    lpgActiAnt.liquidacion.nroIngBrutoCorredor = lpgnroIngBrutoCorredor
                    lpgActiAnt.liquidacion.nroIngBrutoVendedor = lpgnroIngBrutoVendedor
                    lpgActiAnt.liquidacion.nroOrden = lpgnroOrden
                    lpgActiAnt.liquidacion.precioRefTn = lpgprecioRefTn
                    ' For example, with lpgcuitCorredorNo set to True the broker CUIT stays out of
                    ' the request, while its value remains assigned on the object.
                    lpgActiAnt.liquidacion.actuaCorredorSpecified = Not (lpgactuaCorredorNo)
                    lpgActiAnt.liquidacion.comisionCorredorSpecified = Not (lpgcomisionCorredorNo)
                    lpgActiAnt.liquidacion.cuitCorredorSpecified = Not (lpgcuitCorredorNo)
                    lpgActiAnt.liquidacion.nroIngBrutoCorredorSpecified = Not (lpgnroIngBrutoCorredorNo)
                    lpgActiAnt.liquidacion.alicIvaOperacionSpecified = Not (lpgalicIvaOperacionNo)
                    lpgActiAnt.liquidacion.codLocProcedencia = lpgcodLocalidadProcedencia
                    lpgActiAnt.liquidacion.codProvProcedencia = lpgcodProvProcedencia
                    lpgActiAnt.liquidacion.descPuertoLocalidad = lpgdesPuertoLocalidad

                    ' As in the test branch, the request file is written before the call, and a
                    ' write failure touches only strArchivoXMLError.
                    If ArchivoXMLEnviado <> "" Then
                        Try
                            ' The serializer is built for the production request type, which
                            ' cannot be used for the test type.
                            Dim lpgSerializador1 As New XmlSerializer(GetType(lpgAFIP.LpgAutorizarAnticipoType))
                            Using lpgFileStream1 As New System.IO.StreamWriter(ArchivoXMLEnviado)
                                lpgSerializador1.Serialize(lpgFileStream1, lpgActiAnt)
                            End Using
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If


                    Try
                        ' A new proxy object is created on every call, as in the test branch.
                        lpgWS = New lpgAFIP.LpgService
                        ' The production address comes from lpgDireccionServicioURL; the test
                        ' branch uses lpgDireccionServicioTestURL.
                        lpgWS.Url = lpgDireccionServicioURL

                        ' An empty ProxyUserName leaves the proxy object's default network proxy
                        ' setting in place.
                        If ProxyUserName = "" Then

                        Else
                            lpgWS.Proxy = Me.proxydatos
                        End If

                        ' This is the same single call as in the test branch. A throw skips the
                        ' response handling and goes to error 66.
                        lpgResLiq = lpgWS.lpgAutorizarAnticipo(lpgAuth, lpgActiAnt)

                        If lpgResLiq Is Nothing Then
                            ' A Nothing response gives False with no error number or message, the
                            ' same as in the test branch.
                            bResultado = False
                        Else
                            bResultado = True

                            If Not lpgResLiq.errores Is Nothing Then
                                ' The production error arrays go to lpgCargarErroresReal.
                                lpgCargarErroresReal(lpgResLiq.errores, TipoError.Errores)
                            End If
                            If Not lpgResLiq.erroresFormato Is Nothing Then
                                lpgCargarErroresReal(lpgResLiq.erroresFormato, TipoError.ErroresFormato)
                            End If

                            ' With no authorization block, lpgxRespuesta keeps the state it had
                            ' when it was created at the start.
                            If Not lpgResLiq.autorizacion Is Nothing Then
                                lpgxRespuesta.codTipoAjuste = lpgResLiq.autorizacion.codTipoAjuste
                                lpgxRespuesta.codTipoOperacion = lpgResLiq.autorizacion.codTipoOperacion
                                lpgxRespuesta.estado = lpgResLiq.autorizacion.estado
                                lpgxRespuesta.nroOrden = lpgResLiq.autorizacion.nroOrden
                                lpgxRespuesta.ptoemision = lpgResLiq.autorizacion.ptoEmision
                                lpgxRespuesta.numeroContrato = lpgResLiq.autorizacion.numeroContrato

                                ' Optional totals are copied only when the service flagged them as
                                ' specified. Unflagged totals keep their defaults.
                                If lpgResLiq.autorizacion.coeSpecified Then lpgxRespuesta.coe = lpgResLiq.autorizacion.coe
                                If lpgResLiq.autorizacion.coeAjustadoSpecified Then lpgxRespuesta.coeAjustado = lpgResLiq.autorizacion.coeAjustado
                                If lpgResLiq.autorizacion.fechaLiquidacionSpecified Then lpgxRespuesta.fechaLiquidacion = lpgResLiq.autorizacion.fechaLiquidacion
                                If lpgResLiq.autorizacion.importeIvaSpecified Then lpgxRespuesta.importeiva = lpgResLiq.autorizacion.importeIva
                                If lpgResLiq.autorizacion.nroOpComercialSpecified Then lpgxRespuesta.nroOpComercial = lpgResLiq.autorizacion.nroOpComercial
                                If lpgResLiq.autorizacion.operacionConIvaSpecified Then lpgxRespuesta.operacionConIva = lpgResLiq.autorizacion.operacionConIva
                                If lpgResLiq.autorizacion.precioOperacionSpecified Then lpgxRespuesta.precioOperacion = lpgResLiq.autorizacion.precioOperacion
                                If lpgResLiq.autorizacion.subTotalSpecified Then lpgxRespuesta.subtotal = lpgResLiq.autorizacion.subTotal
                                If lpgResLiq.autorizacion.totalDeduccionSpecified Then lpgxRespuesta.totalDeduccion = lpgResLiq.autorizacion.totalDeduccion
                                If lpgResLiq.autorizacion.totalNetoAPagarSpecified Then lpgxRespuesta.totalNetoAPagar = lpgResLiq.autorizacion.totalNetoAPagar
                                If lpgResLiq.autorizacion.totalOtrasRetencionesSpecified Then lpgxRespuesta.totalOtrasRetenciones = lpgResLiq.autorizacion.totalOtrasRetenciones
                                If lpgResLiq.autorizacion.totalPagoSegunCondicionSpecified Then lpgxRespuesta.totalPagoSegunCondicion = lpgResLiq.autorizacion.totalPagoSegunCondicion
                                If lpgResLiq.autorizacion.totalPesoNetoSpecified Then lpgxRespuesta.totalPesoNeto = lpgResLiq.autorizacion.totalPesoNeto
                                If lpgResLiq.autorizacion.totalRetencionSpecified Then lpgxRespuesta.totalRetencion = lpgResLiq.autorizacion.totalRetencion
                                If lpgResLiq.autorizacion.totalRetencionAfipSpecified Then lpgxRespuesta.totalRetencionAfip = lpgResLiq.autorizacion.totalRetencionAfip
                                ' A missing deduction list and an empty one both give a count of
                                ' zero.
                                If lpgResLiq.autorizacion.deducciones Is Nothing Then
                                    lpgItemCantidad = 0
                                Else
                                    lpgItemCantidad = lpgResLiq.autorizacion.deducciones.Length
                                End If
                                ' An empty or missing list gives a zero-length array, as in the
                                ' test branch.
                                ReDim lpgxRespuesta.deducciones(lpgItemCantidad - 1)

                                For lpgI = 0 To lpgItemCantidad - 1
                                    lpgxRespuesta.deducciones(lpgI).alicuotaIva = Convert.ToDouble(lpgResLiq.autorizacion.deducciones(lpgI).deduccion.alicuotaIva)
                                    lpgxRespuesta.deducciones(lpgI).codigoConcepto = lpgResLiq.autorizacion.deducciones(lpgI).deduccion.codigoConcepto
                                    lpgxRespuesta.deducciones(lpgI).detalleAclaratorio = lpgResLiq.autorizacion.deducciones(lpgI).deduccion.detalleAclaratorio
                                    lpgxRespuesta.deducciones(lpgI).importeDeduccion = lpgResLiq.autorizacion.deducciones(lpgI).importeDeduccion
                                    lpgxRespuesta.deducciones(lpgI).importeIva = lpgResLiq.autorizacion.deducciones(lpgI).importeIva
                                    If lpgResLiq.autorizacion.deducciones(lpgI).deduccion.baseCalculoSpecified Then lpgxRespuesta.deducciones(lpgI).baseCalculo = Convert.ToDouble(lpgResLiq.autorizacion.deducciones(lpgI).deduccion.baseCalculo)
                                    If lpgResLiq.autorizacion.deducciones(lpgI).deduccion.comisionGastosAdmSpecified Then lpgxRespuesta.deducciones(lpgI).comisionGastosAdm = Convert.ToDouble(lpgResLiq.autorizacion.deducciones(lpgI).deduccion.comisionGastosAdm)
                                    If lpgResLiq.autorizacion.deducciones(lpgI).deduccion.diasAlmacenajeSpecified Then lpgxRespuesta.deducciones(lpgI).diasAlmacenaje = lpgResLiq.autorizacion.deducciones(lpgI).deduccion.diasAlmacenaje
                                    If lpgResLiq.autorizacion.deducciones(lpgI).deduccion.precioPKGdiarioSpecified Then lpgxRespuesta.deducciones(lpgI).precioPKGdiario = Convert.ToDouble(lpgResLiq.autorizacion.deducciones(lpgI).deduccion.precioPKGdiario)
                                Next
                                ' Retentions are counted by the same rule, so a missing list and
                                ' an empty one both give zero.
                                If lpgResLiq.autorizacion.retenciones Is Nothing Then
                                    lpgItemCantidad = 0
                                Else
                                    lpgItemCantidad = lpgResLiq.autorizacion.retenciones.Length
                                End If
                                ReDim lpgxRespuesta.retenciones(lpgItemCantidad - 1)
                                ' For example, two returned retentions fill slots 0 and 1, and
                                ' each certificate field is copied only when its Specified flag is
                                ' True.
                                For lpgI = 0 To lpgItemCantidad - 1
                                    lpgxRespuesta.retenciones(lpgI).alicuota = Convert.ToDouble(lpgResLiq.autorizacion.retenciones(lpgI).retencion.alicuota)
                                    lpgxRespuesta.retenciones(lpgI).codigoConcepto = lpgResLiq.autorizacion.retenciones(lpgI).retencion.codigoConcepto
                                    lpgxRespuesta.retenciones(lpgI).detalleAclaratorio = lpgResLiq.autorizacion.retenciones(lpgI).retencion.detalleAclaratorio
                                    lpgxRespuesta.retenciones(lpgI).importeretencion = lpgResLiq.autorizacion.retenciones(lpgI).importeRetencion
                                    If lpgResLiq.autorizacion.retenciones(lpgI).retencion.baseCalculoSpecified Then lpgxRespuesta.retenciones(lpgI).baseCalculo = Convert.ToDouble(lpgResLiq.autorizacion.retenciones(lpgI).retencion.baseCalculo)
                                    If lpgResLiq.autorizacion.retenciones(lpgI).retencion.fechaCertificadoRetencionSpecified Then lpgxRespuesta.retenciones(lpgI).fechaCertificadoRetencion = lpgResLiq.autorizacion.retenciones(lpgI).retencion.fechaCertificadoRetencion
                                    If lpgResLiq.autorizacion.retenciones(lpgI).retencion.importeCertificadoRetencionSpecified Then lpgxRespuesta.retenciones(lpgI).importecertificadoretencion = Convert.ToDouble(lpgResLiq.autorizacion.retenciones(lpgI).retencion.importeCertificadoRetencion)
                                    If lpgResLiq.autorizacion.retenciones(lpgI).retencion.nroCertificadoRetencionSpecified Then lpgxRespuesta.retenciones(lpgI).nrocertificadoretencion = lpgResLiq.autorizacion.retenciones(lpgI).retencion.nroCertificadoRetencion
                                Next
                            End If

                        End If

                    Catch ex As Exception
                        strUltimoMensajeError = ex.Message
                        ' Error 66 with False marks a failed service step, as opposed to a
                        ' response carrying service errors, which returns True.
                        iUltimoNumeroError = 66
                        bResultado = False
                    End Try

                    ' Also runs after a failed call, when lpgResLiq may still be Nothing.
                    If ArchivoXMLRecibido <> "" Then
                        Try
                            ' The serializer is built for the production response type, and the
                            ' received file is overwritten on each call.
                            Dim lpgSerializador2 As New XmlSerializer(GetType(lpgAFIP.LpgLiqReturnType))
                            Using lpgFileStream2 As New System.IO.StreamWriter(ArchivoXMLRecibido)
                                lpgSerializador2.Serialize(lpgFileStream2, lpgResLiq)
                            End Using
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    ' Error 6 means the request could not be built, so nothing was sent and
                    ' neither XML file was written.
                    iUltimoNumeroError = 6
                    bResultado = False
                End Try
            End If
        End If

        ' True only when the service call returned a response object, whatever errors that
        ' response contains.
        Return bResultado

    End Function

End Class
