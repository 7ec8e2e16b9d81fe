' Calls the remote lpgCancelarAnticipo operation through one of two generated clients and copies
' its reply into lpgxRespuesta, the error lists, an optional PDF file and an optional XML dump.
' Modo picks the branch: lpgAFIPTest with lpgDireccionServicioTestURL, or lpgAFIP with
' lpgDireccionServicioURL. Apart from the client types, the URL and the error loader they call,
' the two branches match line for line. Credentials, the adjusted code, the point of emission and
' the order number come from instance fields that must be filled before the call. Afterwards,
' callers read the result from strUltimoMensajeError, iUltimoNumeroError, lpgxRespuesta and
' strArchivoXMLError.
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Security
Imports System.Xml.Serialization
Imports System.IO
Imports System.Security.Cryptography
Imports System.Web
Imports System.Math

Imports Google.GData.Client
Imports Google.GData.Spreadsheets

Imports System.ServiceModel

Partial Public Class Factura

    ''' <summary>
    ''' Returns True whenever the service sends back a reply and no exception escapes the response
    ''' handling. A reply that carries service errors still returns True, so callers must also check
    ''' what lpgCargarErrores or lpgCargarErroresReal loaded. False comes with number 55 (credential
    ''' setup failed), 66 (call or handling failed) or 0 (the reply was Nothing).
    ''' </summary>
    Function lpgCancelarAnticipo() As Boolean
        ' Both error fields are cleared first, so a False result with number 0 can only come from
        ' a Nothing reply; every other failure path overwrites both fields.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim lb_Ok As Boolean = True
        ' li_deduccion, li_retencion and li_i are shared by both branches; each branch sets them
        ' before use.
        Dim li_deduccion As Integer
        Dim li_retencion As Integer
        Dim li_i As Integer

        ' These counters are zeroed so that values left on this instance by an earlier call are
        ' not carried into the errors loaded by this one.
        lpgListaItemCantidad = 0
        lpgErrorItemCantidad = 0

        ' A fresh lpgxRespuesta is built on every call, so any field the reply leaves unspecified
        ' keeps its default value instead of a value from a previous call.
        lpgxRespuesta = New lpgRespuesta


        ' Any change made to one branch must be copied into the other, because they are kept
        ' parallel by hand.
        If (Modo = modoFiscal.Test) Then
            Dim xlpgt As New lpgAFIPTest.LpgAuthType
            ' The credential block has its own Try, so a failure reading cuit, lpgtoken or lpgSign
            ' is reported as 55 and the remote call is skipped entirely.
            Try
                xlpgt.cuit = Me.cuit
                xlpgt.token = Me.lpgtoken
                xlpgt.sign = Me.lpgSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                lb_Ok = False
            End Try
            If lb_Ok Then
                ' Every exception from here to the end of the reply handling falls into the outer
                ' Catch and is reported as 66. This includes failures in the URL setup, the code
                ' conversion, the error loader and the PDF write; it excludes the XML dump, which
                ' has its own Catch.
                Try
                    Dim xlpg As New lpgAFIPTest.LpgService
                    'modifica el ip del servicio
                    xlpg.Url = lpgDireccionServicioTestURL
                    ' The proxy is assigned only when a proxy user name is set; when the name is
                    ' empty, the client keeps its default proxy settings.
                    If ProxyUserName = "" Then
                    Else
                        xlpg.Proxy = Me.proxydatos
                    End If

                    ' CType throws if lpgcoeAjustado cannot be converted to Int64; that exception
                    ' is caught below as error 66 before any request is sent.
                    Dim nCoeAjustado As Int64 = CType(lpgcoeAjustado, Int64)

                    Dim liquidor As lpgAFIPTest.LpgLiqConsReturnType

                    Dim xlocalobservar As Boolean

                    Dim lpgSiNO As lpgAFIPTest.LpgSiNoType = New lpgAFIPTest.LpgSiNoType
                    ' The flag sent to the service is S only when lpgPDF holds an output path, so
                    ' the PDF is requested exactly when there is somewhere to write it.
                    If lpgPDF = "" Then
                        lpgSiNO = lpgAFIPTest.LpgSiNoType.N
                        xlocalobservar = True
                    Else
                        lpgSiNO = lpgAFIPTest.LpgSiNoType.S
                        xlocalobservar = False
                    End If
                    ' The order number and point of emission are copied into Int64 locals and
                    ' passed to the client in that form.
                    Dim lpgptoem As Int64
                    Dim lpgnroord As Int64
                    lpgnroord = lpgnroOrden
                    lpgptoem = lpgptoEmision
                    ' This is the only remote call. Its arguments go in this order: credentials,
                    ' adjusted code, point of emission, order number, PDF flag.
                    liquidor = xlpg.lpgCancelarAnticipo(xlpgt, nCoeAjustado, lpgptoem, lpgnroord, lpgSiNO)
                    ' A Nothing reply returns False without setting an error number or message, so
                    ' both keep the empty values set at the top.
                    If (liquidor Is Nothing) Then
                        lb_Ok = False
                    Else
                        lb_Ok = True

                        ' Service errors and format errors are loaded separately, each tagged with
                        ' its TipoError kind. Neither changes lb_Ok, so a rejected request still
                        ' returns True.
                        If (Not liquidor.errores Is Nothing) Then
                            lpgCargarErrores(liquidor.errores, TipoError.Errores)
                        End If
                        If (Not liquidor.erroresFormato Is Nothing) Then
                            lpgCargarErrores(liquidor.erroresFormato, TipoError.ErroresFormato)
                        End If
                        ' VB's Or evaluates both sides, which is harmless here because liquidor is
                        ' already known not to be Nothing. The file is written only when both a
                        ' path and PDF bytes exist. If the write fails, control jumps to the outer
                        ' Catch and the authorisation data below is not copied.
                        If lpgPDF = "" Or liquidor.pdf Is Nothing Then
                        Else
                            File.WriteAllBytes(lpgPDF, liquidor.pdf)
                        End If
                        ' When the reply has no authorisation block, lpgxRespuesta keeps only its
                        ' defaults, but the XML dump below still runs.
                        If Not (liquidor.autorizacion Is Nothing) Then
                            ' These six values are copied unconditionally. Each optional value
                            ' below is copied only when its Specified flag is set, which is the
                            ' XmlSerializer convention for optional value-type elements; an unset
                            ' flag leaves the default from the fresh lpgxRespuesta.
                            lpgxRespuesta.codTipoAjuste = liquidor.autorizacion.codTipoAjuste
                            lpgxRespuesta.codTipoOperacion = liquidor.autorizacion.codTipoOperacion
                            lpgxRespuesta.estado = liquidor.autorizacion.estado
                            lpgxRespuesta.nroOrden = liquidor.autorizacion.nroOrden
                            lpgxRespuesta.ptoemision = liquidor.autorizacion.ptoEmision
                            lpgxRespuesta.numeroContrato = liquidor.autorizacion.numeroContrato
                            If (liquidor.autorizacion.coeSpecified) Then
                                lpgxRespuesta.coe = liquidor.autorizacion.coe
                            End If
                            If (liquidor.autorizacion.coeAjustadoSpecified) Then
                                lpgxRespuesta.coeAjustado = liquidor.autorizacion.coeAjustado
                            End If
                            If (liquidor.autorizacion.fechaLiquidacionSpecified) Then
                                lpgxRespuesta.fechaLiquidacion = liquidor.autorizacion.fechaLiquidacion
                            End If
                            If (liquidor.autorizacion.importeIvaSpecified) Then
                                lpgxRespuesta.importeiva = liquidor.autorizacion.importeIva
                            End If
                            If (liquidor.autorizacion.nroOpComercialSpecified) Then
                                lpgxRespuesta.nroOpComercial = liquidor.autorizacion.nroOpComercial
                            End If
                            If (liquidor.autorizacion.operacionConIvaSpecified) Then
                                lpgxRespuesta.operacionConIva = liquidor.autorizacion.operacionConIva
                            End If
                            If (liquidor.autorizacion.precioOperacionSpecified) Then
                                lpgxRespuesta.precioOperacion = liquidor.autorizacion.precioOperacion
                            End If
                            If (liquidor.autorizacion.subTotalSpecified) Then
                                lpgxRespuesta.subtotal = liquidor.autorizacion.subTotal
                            End If
                            If (liquidor.autorizacion.totalDeduccionSpecified) Then
                                lpgxRespuesta.totalDeduccion = liquidor.autorizacion.totalDeduccion
                            End If
                            If (liquidor.autorizacion.totalNetoAPagarSpecified) Then
                                lpgxRespuesta.totalNetoAPagar = liquidor.autorizacion.totalNetoAPagar
                            End If
                            If (liquidor.autorizacion.totalOtrasRetencionesSpecified) Then
                                lpgxRespuesta.totalOtrasRetenciones = liquidor.autorizacion.totalOtrasRetenciones
                            End If
                            If (liquidor.autorizacion.totalPagoSegunCondicionSpecified) Then
                                lpgxRespuesta.totalPagoSegunCondicion = liquidor.autorizacion.totalPagoSegunCondicion
                            End If
                            If (liquidor.autorizacion.totalPesoNetoSpecified) Then
                                lpgxRespuesta.totalPesoNeto = liquidor.autorizacion.totalPesoNeto
                            End If
                            If (liquidor.autorizacion.totalRetencionSpecified) Then
                                lpgxRespuesta.totalRetencion = liquidor.autorizacion.totalRetencion
                            End If
                            If (liquidor.autorizacion.totalRetencionAfipSpecified) Then
                                lpgxRespuesta.totalRetencionAfip = liquidor.autorizacion.totalRetencionAfip
                            End If
                            ' A Nothing deductions array is treated as zero items instead of
                            ' failing on Length.
                            If (liquidor.autorizacion.deducciones Is Nothing) Then
                                li_deduccion = 0
                            Else
                                li_deduccion = liquidor.autorizacion.deducciones.Length()
                            End If

                            ' ReDim takes the upper bound, not the count: a count of 3 gives
                            ' indices 0 to 2. A count of 0 gives ReDim deducciones(-1), a
                            ' zero-length array, and the For loop then runs no times.
                            ReDim lpgxRespuesta.deducciones(li_deduccion - 1)
                            For li_i = 0 To li_deduccion - 1
                                lpgxRespuesta.deducciones(li_i).alicuotaIva = Convert.ToDouble(liquidor.autorizacion.deducciones(li_i).deduccion.alicuotaIva)
                                lpgxRespuesta.deducciones(li_i).codigoConcepto = liquidor.autorizacion.deducciones(li_i).deduccion.codigoConcepto
                                lpgxRespuesta.deducciones(li_i).detalleAclaratorio = liquidor.autorizacion.deducciones(li_i).deduccion.detalleAclaratorio
                                lpgxRespuesta.deducciones(li_i).importeDeduccion = liquidor.autorizacion.deducciones(li_i).importeDeduccion
                                lpgxRespuesta.deducciones(li_i).importeIva = liquidor.autorizacion.deducciones(li_i).importeIva
                                ' The four optional deduction fields follow the same Specified
                                ' rule as the totals; an unset field keeps the element's default.
                                If (liquidor.autorizacion.deducciones(li_i).deduccion.baseCalculoSpecified) Then
                                    lpgxRespuesta.deducciones(li_i).baseCalculo = Convert.ToDouble(liquidor.autorizacion.deducciones(li_i).deduccion.baseCalculo)
                                End If
                                If (liquidor.autorizacion.deducciones(li_i).deduccion.comisionGastosAdmSpecified) Then
                                    lpgxRespuesta.deducciones(li_i).comisionGastosAdm = Convert.ToDouble(liquidor.autorizacion.deducciones(li_i).deduccion.comisionGastosAdm)
                                End If
                                If (liquidor.autorizacion.deducciones(li_i).deduccion.diasAlmacenajeSpecified) Then
                                    lpgxRespuesta.deducciones(li_i).diasAlmacenaje = liquidor.autorizacion.deducciones(li_i).deduccion.diasAlmacenaje
                                End If
                                If (liquidor.autorizacion.deducciones(li_i).deduccion.precioPKGdiarioSpecified) Then
                                    lpgxRespuesta.deducciones(li_i).precioPKGdiario = Convert.ToDouble(liquidor.autorizacion.deducciones(li_i).deduccion.precioPKGdiario)
                                End If
                            Next

                            ' As with deductions, a Nothing retentions array counts as zero items.
                            If (liquidor.autorizacion.retenciones Is Nothing) Then
                                li_retencion = 0
                            Else
                                li_retencion = liquidor.autorizacion.retenciones.Length()
                            End If
                            ' The same upper-bound rule applies: 2 retentions give indices 0 and
                            ' 1, and 0 retentions give an empty array.
                            ReDim lpgxRespuesta.retenciones(li_retencion - 1)

                            For li_i = 0 To li_retencion - 1
                                ' The rate, concept and text come from the nested retencion
                                ' element, and importeRetencion comes from the outer item.
                                lpgxRespuesta.retenciones(li_i).alicuota = Convert.ToDouble(liquidor.autorizacion.retenciones(li_i).retencion.alicuota)
                                lpgxRespuesta.retenciones(li_i).codigoConcepto = liquidor.autorizacion.retenciones(li_i).retencion.codigoConcepto
                                lpgxRespuesta.retenciones(li_i).detalleAclaratorio = liquidor.autorizacion.retenciones(li_i).retencion.detalleAclaratorio
                                lpgxRespuesta.retenciones(li_i).importeretencion = liquidor.autorizacion.retenciones(li_i).importeRetencion
                                If (liquidor.autorizacion.retenciones(li_i).retencion.baseCalculoSpecified) Then
                                    lpgxRespuesta.retenciones(li_i).baseCalculo = Convert.ToDouble(liquidor.autorizacion.retenciones(li_i).retencion.baseCalculo)
                                End If
                                ' The certificate date, amount and number are copied only when the
                                ' reply marks them as specified.
                                If (liquidor.autorizacion.retenciones(li_i).retencion.fechaCertificadoRetencionSpecified) Then
                                    lpgxRespuesta.retenciones(li_i).fechaCertificadoRetencion = liquidor.autorizacion.retenciones(li_i).retencion.fechaCertificadoRetencion
                                End If
                                If (liquidor.autorizacion.retenciones(li_i).retencion.importeCertificadoRetencionSpecified) Then
                                    lpgxRespuesta.retenciones(li_i).importecertificadoretencion = Convert.ToDouble(liquidor.autorizacion.retenciones(li_i).retencion.importeCertificadoRetencion)
                                End If
                                If (liquidor.autorizacion.retenciones(li_i).retencion.nroCertificadoRetencionSpecified) Then
                                    lpgxRespuesta.retenciones(li_i).nrocertificadoretencion = liquidor.autorizacion.retenciones(li_i).retencion.nroCertificadoRetencion
                                End If
                            Next
                        End If
                        ' The raw reply is serialised to ArchivoXMLRecibido whenever a path is
                        ' set, even when it carries errors or no authorisation. Its own Catch
                        ' records the message only in strArchivoXMLError, so a failed dump changes
                        ' neither the return value nor the error number.
                        If (ArchivoXMLRecibido <> "") Then
                            Try
                                Dim x As XmlSerializer
                                Dim X1 As StreamWriter
                                ' The serializer type must be the lpgAFIPTest reply type here,
                                ' matching the object being written, or Serialize will reject it.
                                x = New XmlSerializer(GetType(lpgAFIPTest.LpgLiqConsReturnType))
                                ' StreamWriter creates the file, or overwrites it if it already
                                ' exists.
                                X1 = New StreamWriter(ArchivoXMLRecibido)
                                x.Serialize(X1, liquidor)
                                X1.Close()
                            Catch ex As Exception
                                strArchivoXMLError = ex.Message
                            End Try
                        End If
                    End If

                Catch ex As Exception
                    ' Any failure after the credentials were built ends here with number 66 and
                    ' False. Errors already loaded and fields already copied into lpgxRespuesta
                    ' stay as they are.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    lb_Ok = False
                End Try
            End If
        Else
            ' Production branch: it uses the lpgAFIP client types and lpgDireccionServicioURL, and
            ' otherwise follows the same steps as the Test branch.
            Dim xlpgr As New lpgAFIP.LpgAuthType
            Try
                xlpgr.cuit = Me.cuit
                xlpgr.token = Me.lpgtoken
                xlpgr.sign = Me.lpgSign
            Catch ex As Exception
                ' The numbering matches the Test branch: 55 for credential setup, 66 for
                ' everything after it.
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                lb_Ok = False
            End Try
            If lb_Ok Then
                Try
                    Dim xlpg As New lpgAFIP.LpgService
                    'modifica el ip del servicio
                    xlpg.Url = lpgDireccionServicioURL
                    ' An empty ProxyUserName leaves the client's default proxy settings in place,
                    ' as in the Test branch.
                    If ProxyUserName = "" Then
                    Else
                        xlpg.Proxy = Me.proxydatos
                    End If
                    ' A value that cannot be converted to Int64 throws here and is reported as 66.
                    Dim nCoeAjustado As Int64 = CType(lpgcoeAjustado, Int64)

                    Dim liquidor As lpgAFIP.LpgLiqConsReturnType

                    Dim xlocalobservar As Boolean

                    Dim lpgSiNO As lpgAFIP.LpgSiNoType = New lpgAFIP.LpgSiNoType
                    ' The flag is S only when a PDF path is set, so PDF bytes are requested only
                    ' when they will be written.
                    If lpgPDF = "" Then
                        lpgSiNO = lpgAFIP.LpgSiNoType.N
                        xlocalobservar = True
                    Else
                        lpgSiNO = lpgAFIP.LpgSiNoType.S
                        xlocalobservar = False
                    End If
                    Dim lpgptoem As Int64
                    Dim lpgnroord As Int64
                    lpgnroord = lpgnroOrden
                    lpgptoem = lpgptoEmision
                    ' This call has the same argument order as the Test branch, but uses the
                    ' lpgAFIP credential type.
                    liquidor = xlpg.lpgCancelarAnticipo(xlpgr, nCoeAjustado, lpgptoem, lpgnroord, lpgSiNO)
                    ' A Nothing reply returns False while number and message stay at their cleared
                    ' values.
                    If (liquidor Is Nothing) Then
                        lb_Ok = False
                    Else
                        lb_Ok = True

                        If (Not liquidor.errores Is Nothing) Then
                            ' This branch loads errors with lpgCargarErroresReal, which receives
                            ' the error arrays of the lpgAFIP reply, instead of lpgCargarErrores.
                            lpgCargarErroresReal(liquidor.errores, TipoError.Errores)
                        End If
                        If (Not liquidor.erroresFormato Is Nothing) Then
                            lpgCargarErroresReal(liquidor.erroresFormato, TipoError.ErroresFormato)
                        End If
                        ' The PDF is written only when both a path and bytes exist. A failed write
                        ' goes to the outer Catch and skips the copying below.
                        If lpgPDF = "" Or liquidor.pdf Is Nothing Then
                        Else
                            File.WriteAllBytes(lpgPDF, liquidor.pdf)
                        End If
                        ' The mapping below copies each field the same way as the Test branch; an
                        ' unspecified optional value leaves its default.
                        If Not (liquidor.autorizacion Is Nothing) Then
                            lpgxRespuesta.codTipoAjuste = liquidor.autorizacion.codTipoAjuste
                            lpgxRespuesta.codTipoOperacion = liquidor.autorizacion.codTipoOperacion
                            lpgxRespuesta.estado = liquidor.autorizacion.estado
                            lpgxRespuesta.nroOrden = liquidor.autorizacion.nroOrden
                            lpgxRespuesta.ptoemision = liquidor.autorizacion.ptoEmision
                            lpgxRespuesta.numeroContrato = liquidor.autorizacion.numeroContrato
                            If (liquidor.autorizacion.coeSpecified) Then
                                lpgxRespuesta.coe = liquidor.autorizacion.coe
                            End If
                            If (liquidor.autorizacion.coeAjustadoSpecified) Then
                                lpgxRespuesta.coeAjustado = liquidor.autorizacion.coeAjustado
                            End If
                            If (liquidor.autorizacion.fechaLiquidacionSpecified) Then
                                lpgxRespuesta.fechaLiquidacion = liquidor.autorizacion.fechaLiquidacion
                            End If
                            If (liquidor.autorizacion.importeIvaSpecified) Then
                                lpgxRespuesta.importeiva = liquidor.autorizacion.importeIva
                            End If
                            If (liquidor.autorizacion.nroOpComercialSpecified) Then
                                lpgxRespuesta.nroOpComercial = liquidor.autorizacion.nroOpComercial
                            End If
                            If (liquidor.autorizacion.operacionConIvaSpecified) Then
                                lpgxRespuesta.operacionConIva = liquidor.autorizacion.operacionConIva
                            End If
                            If (liquidor.autorizacion.precioOperacionSpecified) Then
                                lpgxRespuesta.precioOperacion = liquidor.autorizacion.precioOperacion
                            End If
                            If (liquidor.autorizacion.subTotalSpecified) Then
                                lpgxRespuesta.subtotal = liquidor.autorizacion.subTotal
                            End If
                            If (liquidor.autorizacion.totalDeduccionSpecified) Then
                                lpgxRespuesta.totalDeduccion = liquidor.autorizacion.totalDeduccion
                            End If
                            If (liquidor.autorizacion.totalNetoAPagarSpecified) Then
                                lpgxRespuesta.totalNetoAPagar = liquidor.autorizacion.totalNetoAPagar
                            End If
                            If (liquidor.autorizacion.totalOtrasRetencionesSpecified) Then
                                lpgxRespuesta.totalOtrasRetenciones = liquidor.autorizacion.totalOtrasRetenciones
                            End If
                            If (liquidor.autorizacion.totalPagoSegunCondicionSpecified) Then
                                lpgxRespuesta.totalPagoSegunCondicion = liquidor.autorizacion.totalPagoSegunCondicion
                            End If
                            If (liquidor.autorizacion.totalPesoNetoSpecified) Then
                                lpgxRespuesta.totalPesoNeto = liquidor.autorizacion.totalPesoNeto
                            End If
                            If (liquidor.autorizacion.totalRetencionSpecified) Then
                                lpgxRespuesta.totalRetencion = liquidor.autorizacion.totalRetencion
                            End If
                            If (liquidor.autorizacion.totalRetencionAfipSpecified) Then
                                lpgxRespuesta.totalRetencionAfip = liquidor.autorizacion.totalRetencionAfip
                            End If
                            ' A Nothing array counts as zero deductions.
                            If (liquidor.autorizacion.deducciones Is Nothing) Then
                                li_deduccion = 0
                            Else
                                li_deduccion = liquidor.autorizacion.deducciones.Length()
                            End If

                            ' The upper bound is count minus one: one deduction gives index 0
                            ' only, and zero deductions give an empty array and no loop passes.
                            ReDim lpgxRespuesta.deducciones(li_deduccion - 1)
                            For li_i = 0 To li_deduccion - 1
                                lpgxRespuesta.deducciones(li_i).alicuotaIva = Convert.ToDouble(liquidor.autorizacion.deducciones(li_i).deduccion.alicuotaIva)
                                lpgxRespuesta.deducciones(li_i).codigoConcepto = liquidor.autorizacion.deducciones(li_i).deduccion.codigoConcepto
                                lpgxRespuesta.deducciones(li_i).detalleAclaratorio = liquidor.autorizacion.deducciones(li_i).deduccion.detalleAclaratorio
                                lpgxRespuesta.deducciones(li_i).importeDeduccion = liquidor.autorizacion.deducciones(li_i).importeDeduccion
                                lpgxRespuesta.deducciones(li_i).importeIva = liquidor.autorizacion.deducciones(li_i).importeIva
                                If (liquidor.autorizacion.deducciones(li_i).deduccion.baseCalculoSpecified) Then
                                    lpgxRespuesta.deducciones(li_i).baseCalculo = Convert.ToDouble(liquidor.autorizacion.deducciones(li_i).deduccion.baseCalculo)
                                End If
                                If (liquidor.autorizacion.deducciones(li_i).deduccion.comisionGastosAdmSpecified) Then
                                    lpgxRespuesta.deducciones(li_i).comisionGastosAdm = Convert.ToDouble(liquidor.autorizacion.deducciones(li_i).deduccion.comisionGastosAdm)
                                End If
                                If (liquidor.autorizacion.deducciones(li_i).deduccion.diasAlmacenajeSpecified) Then
                                    lpgxRespuesta.deducciones(li_i).diasAlmacenaje = liquidor.autorizacion.deducciones(li_i).deduccion.diasAlmacenaje
                                End If
                                If (liquidor.autorizacion.deducciones(li_i).deduccion.precioPKGdiarioSpecified) Then
                                    lpgxRespuesta.deducciones(li_i).precioPKGdiario = Convert.ToDouble(liquidor.autorizacion.deducciones(li_i).deduccion.precioPKGdiario)
                                End If
                            Next

                            ' A Nothing array counts as zero retentions.
                            If (liquidor.autorizacion.retenciones Is Nothing) Then
                                li_retencion = 0
                            Else
                                li_retencion = liquidor.autorizacion.retenciones.Length()
                            End If
                            ' Two retentions give indices 0 and 1; zero gives ReDim
                            ' retenciones(-1), a zero-length array.
                            ReDim lpgxRespuesta.retenciones(li_retencion - 1)

                            For li_i = 0 To li_retencion - 1
                                lpgxRespuesta.retenciones(li_i).alicuota = Convert.ToDouble(liquidor.autorizacion.retenciones(li_i).retencion.alicuota)
                                lpgxRespuesta.retenciones(li_i).codigoConcepto = liquidor.autorizacion.retenciones(li_i).retencion.codigoConcepto
                                lpgxRespuesta.retenciones(li_i).detalleAclaratorio = liquidor.autorizacion.retenciones(li_i).retencion.detalleAclaratorio
                                lpgxRespuesta.retenciones(li_i).importeretencion = liquidor.autorizacion.retenciones(li_i).importeRetencion
                                If (liquidor.autorizacion.retenciones(li_i).retencion.baseCalculoSpecified) Then
                                    lpgxRespuesta.retenciones(li_i).baseCalculo = Convert.ToDouble(liquidor.autorizacion.retenciones(li_i).retencion.baseCalculo)
                                End If
                                If (liquidor.autorizacion.retenciones(li_i).retencion.fechaCertificadoRetencionSpecified) Then
                                    lpgxRespuesta.retenciones(li_i).fechaCertificadoRetencion = liquidor.autorizacion.retenciones(li_i).retencion.fechaCertificadoRetencion
                                End If
                                If (liquidor.autorizacion.retenciones(li_i).retencion.importeCertificadoRetencionSpecified) Then
                                    lpgxRespuesta.retenciones(li_i).importecertificadoretencion = Convert.ToDouble(liquidor.autorizacion.retenciones(li_i).retencion.importeCertificadoRetencion)
                                End If
                                If (liquidor.autorizacion.retenciones(li_i).retencion.nroCertificadoRetencionSpecified) Then
                                    lpgxRespuesta.retenciones(li_i).nrocertificadoretencion = liquidor.autorizacion.retenciones(li_i).retencion.nroCertificadoRetencion
                                End If
                            Next
                        End If
                        ' The dump runs whenever a path is set, and its failures only reach
                        ' strArchivoXMLError.
                        If (ArchivoXMLRecibido <> "") Then
                            Try
                                Dim x As XmlSerializer
                                Dim X1 As StreamWriter
                                ' The serializer type must be the lpgAFIP reply type here,
                                ' matching this branch's object.
                                x = New XmlSerializer(GetType(lpgAFIP.LpgLiqConsReturnType))
                                X1 = New StreamWriter(ArchivoXMLRecibido)
                                x.Serialize(X1, liquidor)
                                X1.Close()
                            Catch ex As Exception
                                strArchivoXMLError = ex.Message
                            End Try
                        End If
                    End If

                Catch ex As Exception
                    ' Message copied, number 66, False returned; partial results already stored
                    ' are left in place.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    lb_Ok = False
                End Try
            End If
        End If


        ' lb_Ok is True only when a reply arrived and no exception reached an outer Catch.
        Return (lb_Ok)
    End Function
End Class
