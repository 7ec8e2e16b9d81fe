' Builds a contract-adjustment request for the AFIP liquidation web service, sends it, and copies
' the reply into the Factura's response fields. The single function takes its input from class
' members that callers fill beforehand: item counts, per-item values read after lpgIndiceItem is
' set, and the debit and credit data in xlpgDebito and xlpgCredito, read while lpgImputacion is
' set to 1 or -1. Modo selects the test or production proxy types and URL. The function then
' assembles a base contract object plus optional debit and credit adjustments, can write the
' request and reply as XML files, calls the service, loads any returned errors and fills
' lpgxRespuesta. The Boolean result, together with iUltimoNumeroError and strUltimoMensajeError,
' reports whether the call could be made and answered, not whether the service accepted the
' adjustment.
Imports Microsoft.Win32
Imports System.IO
Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Cryptography.Pkcs
Imports System.Security.Cryptography
Imports System.Security.Cryptography.Xml
Imports System.Xml
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Xml.Serialization
Imports System.Web.Script.Serialization
Imports WSAFIPFE.SharedClasses


Partial Public Class Factura

    ''' <summary>
    ''' Returns True when the service call completed and gave a reply, even if that reply carries
    ''' errors. Returns False when setting the credentials, building the request or making the call
    ''' throws, or when the reply is Nothing. Results go to lpgxRespuesta, lpgRespuestaAjuste or
    ''' lpgRespuestaAjusteReal, the loaded error list and the optional XML files.
    ''' </summary>
    Public Function lpgliquidacionAjustarContrato() As Boolean
        ' With lpgVersion 1, the work is handed to lsgAjustarXContrato and its result is returned
        ' unchanged. None of the resets below run in that case, so earlier error and response
        ' state is left as it was.
        If lpgVersion = 1 Then
            Return lsgAjustarXContrato()
        End If
        ' Clears the last error and all response holders before any work. A caller that reads them
        ' after a False return then sees empty values, not values from a previous call. The return
        ' value starts as True and is only lowered on failure.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        lpgliquidacionAjustarContrato = True
        lpgListaItemCantidad = 0
        lpgErrorItemCantidad = 0
        lpgxRespuesta = Nothing
        lpgRespuestaAjuste = Nothing
        lpgRespuestaAjusteReal = Nothing

        ' Test mode uses the lpgAFIPTest proxy types and the test URL; every other Modo value goes
        ' to the lpgAFIP branch below. The two branches build the request field for field in the
        ' same way, so a change to one usually has to be repeated in the other.
        If Modo = modoFiscal.Test Then
            Dim TAuth As WSAFIPFE.lpgAFIPTest.LpgAuthType
            TAuth = New WSAFIPFE.lpgAFIPTest.LpgAuthType
            ' The credential copy has its own Try so that a failure here is reported as error 55,
            ' apart from the 7 used for failures while building the request or calling the
            ' service.
            Try
                TAuth.cuit = cuit
                TAuth.token = lpgtoken
                TAuth.sign = lpgSign
            Catch excepcionAFIP As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = excepcionAFIP.Message
                lpgliquidacionAjustarContrato = False
            End Try
            ' Skips all request work once the credential step has failed, leaving error 55 in
            ' place.
            If lpgliquidacionAjustarContrato Then
                ' Any exception from here to the end of the branch is caught by the Catch at the
                ' bottom and reported as error 7 with the exception's message. That includes date
                ' parse failures, array building, the service call and copying the reply.
                Try


                    ' Both adjustment objects are created up front. Each is replaced by Nothing
                    ' later when its item count is 0, so the service receives Nothing for a side
                    ' that has no data.
                    Dim liquidacion As lpgAFIPTest.LpgAjusteContratoBaseType
                    liquidacion = New lpgAFIPTest.LpgAjusteContratoBaseType
                    Dim vAjusteDebito As WSAFIPFE.lpgAFIPTest.LpgAjustePorImporteType
                    Dim vAjusteCredito As lpgAFIPTest.LpgAjustePorImporteType
                    vAjusteCredito = New lpgAFIPTest.LpgAjustePorImporteType
                    vAjusteDebito = New lpgAFIPTest.LpgAjustePorImporteType
                    Dim vCertificado As WSAFIPFE.lpgAFIPTest.LpgCertType
                    Dim vCodigoDescripcion As WSAFIPFE.lpgAFIPTest.LpgCodigoDescripcionType
                    Dim vDeduccion As WSAFIPFE.lpgAFIPTest.LpgDeduccionType
                    Dim vRetencion As WSAFIPFE.lpgAFIPTest.LpgRetencionType
                    Dim vListaCertificado() As WSAFIPFE.lpgAFIPTest.LpgCertType
                    Dim vListaOpcional() As WSAFIPFE.lpgAFIPTest.LpgCodigoDescripcionType
                    Dim vListaDeduccion() As WSAFIPFE.lpgAFIPTest.LpgDeduccionType
                    Dim vListaRetencion() As WSAFIPFE.lpgAFIPTest.LpgRetencionType
                    Dim i As Integer

                    ' A new proxy is made on each call. Only the URL and, when a proxy user name
                    ' is set, the proxy returned by proxydatos change its defaults.
                    Dim servicio As New lpgAFIPTest.LpgService
                    servicio.Url = lpgDireccionServicioTestURL
                    ' An empty ProxyUserName leaves the proxy's default network proxy settings in
                    ' place.
                    If ProxyUserName = "" Then
                    Else
                        servicio.Proxy = proxydatos()
                    End If


                    ' Header fields are copied straight from the matching class members with no
                    ' checks here, so bad values only come back as service errors or exceptions.
                    liquidacion.actividad = lpgnroActComprador
                    liquidacion.codGradoEnt = lpgcodGradoEnt
                    liquidacion.codGrano = lpgcodGrano
                    liquidacion.codLocalidad = lpgcodLocalidadProcedencia
                    liquidacion.codProv = lpgcodProvProcedencia
                    liquidacion.codPuerto = lpgcodPuerto
                    liquidacion.cuitComprador = lpgcuitComprador
                    liquidacion.cuitCorredor = lpgcuitCorredor
                    liquidacion.cuitVendedor = lpgcuitVendedor
                    liquidacion.desPuertoLocalidad = lpgdesPuertoLocalidad
                    liquidacion.nroContrato = lpgnumerContrato
                    liquidacion.nroOrden = lpgnroOrden
                    liquidacion.precioFleteTn = lpgprecioFleteTn
                    liquidacion.precioRefTn = lpgprecioRefTn
                    liquidacion.ptoEmision = lpgptoEmision
                    liquidacion.valGradoEnt = lpgvalGradoEnt
                    ' With XmlSerializer-based proxies, a false xxxSpecified flag leaves the
                    ' element out of the request. Setting lpgcuitCorredorNo to True therefore
                    ' sends the contract without cuitCorredor, even though a value was assigned
                    ' above.
                    liquidacion.cuitCorredorSpecified = Not lpgcuitCorredorNo

                    ' A zero count sends no certificados array at all, not an empty one. For a
                    ' count of 3, ReDim creates indices 0 to 2 and the loop fills each.
                    If lpgcertificadosItemCantidad = 0 Then
                        vListaCertificado = Nothing
                    Else
                        ReDim vListaCertificado(lpgcertificadosItemCantidad - 1)
                        For i = 0 To lpgcertificadosItemCantidad - 1
                            vCertificado = New lpgAFIPTest.LpgCertType
                            ' No index is passed when the lpgcertificado members are read, so the
                            ' shared lpgIndiceItem is the only way the loop can tell them which
                            ' item it wants. This line must stay before those reads. After the
                            ' loop, lpgIndiceItem is left at the last index.
                            lpgIndiceItem = i
                            vCertificado.campania = lpgcertificadocampania

                            vCertificado.codLocalidadProcedencia = lpgcertificadocodLocalidadProcedencia
                            vCertificado.codProvProcedencia = lpgcertificadocodProvProcedencia
                            ' ParseExact requires exactly eight digits in year, month, day order;
                            ' Nothing as the provider means the current culture. Any other text
                            ' throws, and the whole call ends with error 7 before anything is
                            ' sent.
                            vCertificado.fechaCierre = DateTime.ParseExact(lpgcertificadofechaCierre, "yyyyMMdd", Nothing)
                            vCertificado.nroCertificadoDeposito = lpgcertificadonroCertificadoDeposito
                            vCertificado.pesoNeto = lpgcertificadopesoNeto

                            ' The flag only controls whether pesoNetoTotalCertificado is written
                            ' into the request; the value is still assigned on the next line
                            ' either way.
                            If lpgcertificadoPesoNetoTotalCertificadoNo Then
                                vCertificado.pesoNetoTotalCertificadoSpecified = False
                            Else
                                vCertificado.pesoNetoTotalCertificadoSpecified = True
                            End If
                            vCertificado.pesoNetoTotalCertificado = lpgcertificadoPesoNetoTotalCertificado
                            vCertificado.tipoCertificadoDeposito = lpgcertificadotipoCertificadoDeposito
                            vListaCertificado(i) = vCertificado
                        Next
                    End If
                    liquidacion.certificados = vListaCertificado
                    ' The debit side is built only when lpgdebitoItemcantidad is nonzero. The
                    ' count acts only as a switch, because the debit amounts come from the single
                    ' xlpgDebito object.
                    If lpgdebitoItemcantidad = 0 Then
                        vAjusteDebito = Nothing
                    Else
                        ' lpgImputacion stays 1 while the debit data and its optional, retention
                        ' and deduction lists are read. It changes only in the credit block or in
                        ' the reset to 0 after both sides. The lpgopcion, lpgretencion and
                        ' lpgdeduccion members are read under the same names for debit and credit,
                        ' so in this code this value is the only thing that differs between the
                        ' two sets of reads.
                        lpgImputacion = 1
                        vAjusteDebito.conceptoImporteIva0 = xlpgDebito.conceptoImporteIva0
                        vAjusteDebito.conceptoImporteIva105 = xlpgDebito.conceptoImporteIva105
                        vAjusteDebito.conceptoImporteIva21 = xlpgDebito.conceptoImporteIva21
                        vAjusteDebito.datosAdicionales = xlpgDebito.datosadicionales
                        vAjusteDebito.importeAjustarIva0 = xlpgDebito.importeAjustarIva0
                        vAjusteDebito.importeAjustarIva21 = xlpgDebito.importeAjustarIva21
                        vAjusteDebito.importeAjustarIva105 = xlpgDebito.importeAjustarIva105
                        ' Each No flag on xlpgDebito suppresses the matching importeAjustar
                        ' element. For example, importeAjustarIva105No set to True sends the
                        ' adjustment without the Iva105 amount, while the Iva0 and Iva21 amounts
                        ' are still sent if their flags are False.
                        vAjusteDebito.importeAjustarIva0Specified = Not xlpgDebito.importeAjustarIva0No
                        vAjusteDebito.importeAjustarIva105Specified = Not xlpgDebito.importeAjustarIva105No
                        vAjusteDebito.importeAjustarIva21Specified = Not xlpgDebito.importeAjustarIva21No

                        ' The optional, retention and deduction counts are shared by both sides. A
                        ' nonzero lpgopcionalesItemCantidad builds a list of that many entries for
                        ' the debit here, and another for the credit below.
                        If lpgopcionalesItemCantidad = 0 Then
                            vListaOpcional = Nothing
                        Else
                            ReDim vListaOpcional(lpgopcionalesItemCantidad - 1)
                            For i = 0 To lpgopcionalesItemCantidad - 1
                                vCodigoDescripcion = New lpgAFIPTest.LpgCodigoDescripcionType
                                ' Same convention as for the certificates: the shared index is set
                                ' before lpgopcionCodigo and lpgopcionDescripcion are read.
                                lpgIndiceItem = i

                                vCodigoDescripcion.codigo = lpgopcionCodigo
                                vCodigoDescripcion.descripcion = lpgopcionDescripcion

                                vListaOpcional(i) = vCodigoDescripcion
                            Next
                        End If
                        vAjusteDebito.opcionales = vListaOpcional

                        ' A zero count leaves the debit's retenciones as Nothing. For a count of
                        ' 2, the list gets two elements, filled with lpgIndiceItem set to 0 and
                        ' then 1.
                        If lpgretencionesItemCantidad = 0 Then
                            vListaRetencion = Nothing
                        Else
                            ReDim vListaRetencion(lpgretencionesItemCantidad - 1)
                            For i = 0 To lpgretencionesItemCantidad - 1
                                vRetencion = New lpgAFIPTest.LpgRetencionType
                                lpgIndiceItem = i
                                vRetencion.alicuota = lpgretencionalicuota
                                vRetencion.baseCalculo = lpgretencionbaseCalculo
                                vRetencion.codigoConcepto = lpgretencioncodigoConcepto
                                vRetencion.detalleAclaratorio = lpgretenciondetalleAclaratorio
                                ' Same eight-digit year-month-day format as the certificate date.
                                ' The parse runs whatever lpgretencionfechaCertificadoRetencionNo
                                ' says, so a malformed value throws even when the date is flagged
                                ' to be left out.
                                vRetencion.fechaCertificadoRetencion = DateTime.ParseExact(lpgretencionfechaCertificadoRetencion, "yyyyMMdd", Nothing)
                                vRetencion.importeCertificadoRetencion = lpgretencionimportecertificadoretencion
                                vRetencion.nroCertificadoRetencion = lpgretencionnrocertificadoretencion

                                ' Four retention fields can be left out of the request through
                                ' their No flags. alicuota, codigoConcepto and detalleAclaratorio
                                ' have no Specified flag set here and are assigned in every case.
                                vRetencion.baseCalculoSpecified = Not lpgretencionbaseCalculoNo
                                vRetencion.fechaCertificadoRetencionSpecified = Not lpgretencionfechaCertificadoRetencionNo
                                vRetencion.importeCertificadoRetencionSpecified = Not lpgretencionimportecertificadoretencionNo
                                vRetencion.nroCertificadoRetencionSpecified = Not lpgretencionnrocertificadoretencionNo

                                vListaRetencion(i) = vRetencion
                            Next
                        End If
                        vAjusteDebito.retenciones = vListaRetencion

                        ' Deductions follow the same pattern: a zero count sends Nothing,
                        ' otherwise one element is built per index.
                        If lpgdeduccionesItemCantidad = 0 Then
                            vListaDeduccion = Nothing
                        Else
                            ReDim vListaDeduccion(lpgdeduccionesItemCantidad - 1)
                            For i = 0 To lpgdeduccionesItemCantidad - 1
                                vDeduccion = New lpgAFIPTest.LpgDeduccionType
                                lpgIndiceItem = i
                                vDeduccion.alicuotaIva = lpgdeduccionalicuotaIva
                                vDeduccion.baseCalculo = lpgdeduccionbaseCalculo
                                vDeduccion.codigoConcepto = lpgdeduccioncodigoConcepto
                                vDeduccion.comisionGastosAdm = lpgdeduccioncomisionGastosAdm
                                vDeduccion.detalleAclaratorio = lpgdeducciondetalleAclaratorio
                                vDeduccion.diasAlmacenaje = lpgdeducciondiasAlmacenaje
                                vDeduccion.precioPKGdiario = lpgdeduccionprecioPKGdiario

                                ' Only these four deduction fields have an omit flag; alicuotaIva,
                                ' codigoConcepto and detalleAclaratorio are assigned without one.
                                vDeduccion.baseCalculoSpecified = Not lpgdeduccionbaseCalculoNo
                                vDeduccion.comisionGastosAdmSpecified = Not lpgdeduccioncomisionGastosAdmNo
                                vDeduccion.diasAlmacenajeSpecified = Not lpgdeducciondiasAlmacenajeNo
                                vDeduccion.precioPKGdiarioSpecified = Not lpgdeduccionprecioPKGdiarioNo

                                vListaDeduccion(i) = vDeduccion
                            Next
                        End If
                        vAjusteDebito.deducciones = vListaDeduccion
                    End If
                    ' The credit side mirrors the debit block but reads xlpgCredito and runs with
                    ' lpgImputacion at -1. When both counts are nonzero, both objects are built
                    ' and sent together in one call.
                    If lpgcreditoItemcantidad = 0 Then
                        vAjusteCredito = Nothing
                    Else
                        lpgImputacion = -1
                        vAjusteCredito.conceptoImporteIva0 = xlpgCredito.conceptoImporteIva0
                        vAjusteCredito.conceptoImporteIva105 = xlpgCredito.conceptoImporteIva105
                        vAjusteCredito.conceptoImporteIva21 = xlpgCredito.conceptoImporteIva21
                        vAjusteCredito.datosAdicionales = xlpgCredito.datosadicionales
                        vAjusteCredito.importeAjustarIva0 = xlpgCredito.importeAjustarIva0
                        vAjusteCredito.importeAjustarIva21 = xlpgCredito.importeAjustarIva21
                        vAjusteCredito.importeAjustarIva105 = xlpgCredito.importeAjustarIva105
                        vAjusteCredito.importeAjustarIva0Specified = Not xlpgCredito.importeAjustarIva0No
                        vAjusteCredito.importeAjustarIva105Specified = Not xlpgCredito.importeAjustarIva105No
                        vAjusteCredito.importeAjustarIva21Specified = Not xlpgCredito.importeAjustarIva21No

                        ' Builds a separate optional list for the credit. ReDim without Preserve
                        ' allocates a new array, so the debit keeps its own array and is not
                        ' affected.
                        If lpgopcionalesItemCantidad = 0 Then
                            vListaOpcional = Nothing
                        Else
                            ReDim vListaOpcional(lpgopcionalesItemCantidad - 1)
                            For i = 0 To lpgopcionalesItemCantidad - 1
                                vCodigoDescripcion = New lpgAFIPTest.LpgCodigoDescripcionType
                                ' The index is set before each read, as on the debit side, but
                                ' these reads happen with lpgImputacion at -1.
                                lpgIndiceItem = i

                                vCodigoDescripcion.codigo = lpgopcionCodigo
                                vCodigoDescripcion.descripcion = lpgopcionDescripcion

                                vListaOpcional(i) = vCodigoDescripcion
                            Next
                        End If
                        vAjusteCredito.opcionales = vListaOpcional

                        ' Retentions for the credit, sized by the same lpgretencionesItemCantidad
                        ' used for the debit.
                        If lpgretencionesItemCantidad = 0 Then
                            vListaRetencion = Nothing
                        Else
                            ReDim vListaRetencion(lpgretencionesItemCantidad - 1)
                            For i = 0 To lpgretencionesItemCantidad - 1
                                vRetencion = New lpgAFIPTest.LpgRetencionType
                                lpgIndiceItem = i
                                vRetencion.alicuota = lpgretencionalicuota
                                vRetencion.baseCalculo = lpgretencionbaseCalculo
                                vRetencion.codigoConcepto = lpgretencioncodigoConcepto
                                vRetencion.detalleAclaratorio = lpgretenciondetalleAclaratorio
                                ' Same eight-digit parse as on the debit side. A failure here
                                ' abandons the whole request, even if the debit part was built
                                ' without problems.
                                vRetencion.fechaCertificadoRetencion = DateTime.ParseExact(lpgretencionfechaCertificadoRetencion, "yyyyMMdd", Nothing)
                                vRetencion.importeCertificadoRetencion = lpgretencionimportecertificadoretencion
                                vRetencion.nroCertificadoRetencion = lpgretencionnrocertificadoretencion

                                vRetencion.baseCalculoSpecified = Not lpgretencionbaseCalculoNo
                                vRetencion.fechaCertificadoRetencionSpecified = Not lpgretencionfechaCertificadoRetencionNo
                                vRetencion.importeCertificadoRetencionSpecified = Not lpgretencionimportecertificadoretencionNo
                                vRetencion.nroCertificadoRetencionSpecified = Not lpgretencionnrocertificadoretencionNo


                                vListaRetencion(i) = vRetencion
                            Next
                        End If
                        vAjusteCredito.retenciones = vListaRetencion

                        ' Deductions for the credit, sized by the same count as the debit's.
                        If lpgdeduccionesItemCantidad = 0 Then
                            vListaDeduccion = Nothing
                        Else
                            ReDim vListaDeduccion(lpgdeduccionesItemCantidad - 1)
                            For i = 0 To lpgdeduccionesItemCantidad - 1
                                vDeduccion = New lpgAFIPTest.LpgDeduccionType
                                lpgIndiceItem = i
                                vDeduccion.alicuotaIva = lpgdeduccionalicuotaIva
                                vDeduccion.baseCalculo = lpgdeduccionbaseCalculo
                                vDeduccion.codigoConcepto = lpgdeduccioncodigoConcepto
                                vDeduccion.comisionGastosAdm = lpgdeduccioncomisionGastosAdm
                                vDeduccion.detalleAclaratorio = lpgdeducciondetalleAclaratorio
                                vDeduccion.diasAlmacenaje = lpgdeducciondiasAlmacenaje
                                vDeduccion.precioPKGdiario = lpgdeduccionprecioPKGdiario

                                vDeduccion.baseCalculoSpecified = Not lpgdeduccionbaseCalculoNo
                                vDeduccion.comisionGastosAdmSpecified = Not lpgdeduccioncomisionGastosAdmNo
                                vDeduccion.diasAlmacenajeSpecified = Not lpgdeducciondiasAlmacenajeNo
                                vDeduccion.precioPKGdiarioSpecified = Not lpgdeduccionprecioPKGdiarioNo


                                vListaDeduccion(i) = vDeduccion
                            Next
                        End If
                        vAjusteCredito.deducciones = vListaDeduccion
                    End If

                    ' Resets lpgImputacion once both sides are built, so that 1 or -1 does not
                    ' stay set after the request is assembled.
                    lpgImputacion = 0
                    ' An empty ArchivoXMLEnviado skips all request logging. Otherwise three files
                    ' are written: the base contract under the given name, the debit under a name
                    ' with 2 before the extension, and the credit with 3. For example, envio.xml
                    ' gives envio.xml, envio2.xml and envio3.xml.
                    If ArchivoXMLEnviado <> "" Then
                        Try
                            ' Any exception while writing these files is caught, and only its
                            ' message is kept in strArchivoXMLError. Logging failures therefore
                            ' never prevent the service call that follows.
                            Dim serializer As System.Xml.Serialization.XmlSerializer = New System.Xml.Serialization.XmlSerializer(GetType(lpgAFIPTest.LpgAjusteContratoBaseType))
                            Dim sw As StreamWriter = New StreamWriter(ArchivoXMLEnviado)
                            Dim archivoxmlsec As String

                            Dim posxmlsec As Integer
                            serializer.Serialize(sw, liquidacion)
                            sw.Close()
                            ' LastIndexOf finds the final dot in the whole path. With no dot, the
                            ' debit file name gets a trailing d instead; for example, envio
                            ' becomes enviod.
                            posxmlsec = ArchivoXMLEnviado.LastIndexOf(".")
                            If posxmlsec < 0 Then
                                archivoxmlsec = ArchivoXMLEnviado & "d"
                            Else
                                archivoxmlsec = ArchivoXMLEnviado.Substring(0, posxmlsec) & "2." & ArchivoXMLEnviado.Substring(posxmlsec + 1)
                            End If


                            serializer = New System.Xml.Serialization.XmlSerializer(GetType(lpgAFIPTest.LpgAjustePorImporteType))
                            sw = New StreamWriter(archivoxmlsec)
                            serializer.Serialize(sw, vAjusteDebito)
                            sw.Close()
                            ' The position is recomputed from the original name, so the credit
                            ' file name comes from ArchivoXMLEnviado, not from the debit name.
                            ' envio.xml gives envio3.xml, and envio without a dot gives envioc.
                            posxmlsec = ArchivoXMLEnviado.LastIndexOf(".")
                            If posxmlsec < 0 Then
                                archivoxmlsec = ArchivoXMLEnviado & "c"
                            Else
                                archivoxmlsec = ArchivoXMLEnviado.Substring(0, posxmlsec) & "3." & ArchivoXMLEnviado.Substring(posxmlsec + 1)
                            End If


                            serializer = New System.Xml.Serialization.XmlSerializer(GetType(lpgAFIPTest.LpgAjustePorImporteType))
                            sw = New StreamWriter(archivoxmlsec)
                            serializer.Serialize(sw, vAjusteCredito)
                            sw.Close()
                        Catch excepcionSerializar As Exception
                            strArchivoXMLError = excepcionSerializar.Message
                        End Try
                    End If

                    ' Arguments are passed as credentials, base contract, credit, debit, which is
                    ' the reverse of the order in which the adjustments were built. Either
                    ' adjustment may be Nothing.
                    Dim ajusteret As lpgAFIPTest.LpgAjusteContratoReturnType = servicio.liquidacionAjustarContrato(TAuth, liquidacion, vAjusteCredito, vAjusteDebito)
                    ' A Nothing reply ends the function with False but sets no error number or
                    ' message. iUltimoNumeroError stays 0 and strUltimoMensajeError stays empty
                    ' from the reset at the start.
                    If ajusteret Is Nothing Then
                        lpgliquidacionAjustarContrato = False
                        Exit Function
                    End If

                    ' Business errors and format errors are both loaded through lpgCargarErrores
                    ' with 0 as the second argument. Loading them does not change the return
                    ' value, so a True result can still come with errors reported by the service.
                    If ajusteret.errores IsNot Nothing Then
                        lpgCargarErrores(ajusteret.errores, 0)
                    End If

                    If ajusteret.erroresFormato IsNot Nothing Then
                        lpgCargarErrores(ajusteret.erroresFormato, 0)
                    End If

                    ' When ArchivoXMLRecibido is set, the reply is written there, errors included.
                    ' As with the request files, a write failure is only recorded in
                    ' strArchivoXMLError.
                    If ArchivoXMLRecibido <> "" Then
                        Try
                            Dim serializer As System.Xml.Serialization.XmlSerializer = New System.Xml.Serialization.XmlSerializer(GetType(lpgAFIPTest.LpgAjusteContratoReturnType))
                            Dim sw As StreamWriter = New StreamWriter(ArchivoXMLRecibido)
                            serializer.Serialize(sw, ajusteret)
                            sw.Close()
                        Catch excepcionSerializar As Exception
                            strArchivoXMLError = excepcionSerializar.Message
                        End Try
                    End If
                    ' Response fields are copied only when the reply carries an ajusteContrato.
                    ' With an errors-only reply, lpgRespuestaAjuste and lpgxRespuesta stay as they
                    ' were cleared at the start.
                    If ajusteret.ajusteContrato IsNot Nothing Then
                        ' The test branch keeps the raw reply object in lpgRespuestaAjuste. The
                        ' production branch uses lpgRespuestaAjusteReal, because its proxy
                        ' namespace produces a different type.
                        lpgRespuestaAjuste = ajusteret.ajusteContrato
                        lpgxRespuesta.codTipoOperacion = ajusteret.ajusteContrato.codTipoOperacion
                        ' coe and coeAjustado are copied only when their Specified flags show the
                        ' service sent them. Otherwise this call does not write those
                        ' lpgxRespuesta fields.
                        If ajusteret.ajusteContrato.coeSpecified = True Then
                            lpgxRespuesta.coe = ajusteret.ajusteContrato.coe
                        End If
                        If ajusteret.ajusteContrato.coeAjustadoSpecified = True Then
                            lpgxRespuesta.coeAjustado = ajusteret.ajusteContrato.coeAjustado
                        End If
                        lpgxRespuesta.ptoemision = ajusteret.ajusteContrato.ptoEmision
                        lpgxRespuesta.nroOrden = ajusteret.ajusteContrato.nroOrden
                        lpgxRespuesta.numeroContrato = ajusteret.ajusteContrato.nroContrato
                        lpgxRespuesta.codTipoOperacion = ajusteret.ajusteContrato.codTipoOperacion
                        lpgxRespuesta.estado = ajusteret.ajusteContrato.estado
                        ' The subtotal is taken from totalesUnificados.subTotalGeneral only when
                        ' that block is present; without it, the subtotal is not written.
                        If ajusteret.ajusteContrato.totalesUnificados IsNot Nothing Then
                            lpgxRespuesta.subtotal = ajusteret.ajusteContrato.totalesUnificados.subTotalGeneral
                        End If

                    End If

                Catch excepcionAFIP As Exception
                    ' Failures while building the request, calling the service or copying the
                    ' reply all arrive here and are reported as error 7 with the exception
                    ' message.
                    strUltimoMensajeError = excepcionAFIP.Message
                    iUltimoNumeroError = 7
                    lpgliquidacionAjustarContrato = False
                End Try
            End If
        Else

            ' Production branch: the same steps as the test branch, but with lpgAFIP proxy types,
            ' the lpgDireccionServicioURL address, lpgCargarErroresReal for loading errors and
            ' lpgRespuestaAjusteReal for the raw reply.
            Dim TAuth As WSAFIPFE.lpgAFIP.LpgAuthType
            TAuth = New WSAFIPFE.lpgAFIP.LpgAuthType
            ' Credential failures here are reported with the same code 55 as in test mode.
            Try
                TAuth.cuit = cuit
                TAuth.token = lpgtoken
                TAuth.sign = lpgSign
            Catch excepcionAFIP As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = excepcionAFIP.Message
                lpgliquidacionAjustarContrato = False
            End Try
            If lpgliquidacionAjustarContrato Then
                ' As in the test branch, any exception up to the matching Catch becomes error 7.
                Try


                    Dim liquidacion As lpgAFIP.LpgAjusteContratoBaseType

                    ' The debit and credit objects are created now and replaced by Nothing when
                    ' their counts are 0, as in test mode.
                    liquidacion = New lpgAFIP.LpgAjusteContratoBaseType
                    Dim vAjusteDebito As WSAFIPFE.lpgAFIP.LpgAjustePorImporteType
                    Dim vAjusteCredito As lpgAFIP.LpgAjustePorImporteType
                    vAjusteCredito = New lpgAFIP.LpgAjustePorImporteType
                    vAjusteDebito = New lpgAFIP.LpgAjustePorImporteType
                    Dim vCertificado As WSAFIPFE.lpgAFIP.LpgCertType
                    Dim vCodigoDescripcion As WSAFIPFE.lpgAFIP.LpgCodigoDescripcionType
                    Dim vDeduccion As WSAFIPFE.lpgAFIP.LpgDeduccionType
                    Dim vRetencion As WSAFIPFE.lpgAFIP.LpgRetencionType
                    Dim vListaCertificado() As WSAFIPFE.lpgAFIP.LpgCertType
                    Dim vListaOpcional() As WSAFIPFE.lpgAFIP.LpgCodigoDescripcionType
                    Dim vListaDeduccion() As WSAFIPFE.lpgAFIP.LpgDeduccionType
                    Dim vListaRetencion() As WSAFIPFE.lpgAFIP.LpgRetencionType
                    Dim i As Integer

                    Dim servicio As New lpgAFIP.LpgService
                    ' lpgDireccionServicioURL is used for every Modo other than Test.
                    servicio.Url = lpgDireccionServicioURL
                    If ProxyUserName = "" Then
                    Else
                        servicio.Proxy = proxydatos()
                    End If


                    liquidacion.actividad = lpgnroActComprador
                    liquidacion.codGradoEnt = lpgcodGradoEnt
                    liquidacion.codGrano = lpgcodGrano
                    liquidacion.codLocalidad = lpgcodLocalidadProcedencia
                    liquidacion.codProv = lpgcodProvProcedencia
                    liquidacion.codPuerto = lpgcodPuerto
                    liquidacion.cuitComprador = lpgcuitComprador
                    liquidacion.cuitCorredor = lpgcuitCorredor
                    liquidacion.cuitVendedor = lpgcuitVendedor
                    liquidacion.desPuertoLocalidad = lpgdesPuertoLocalidad
                    liquidacion.nroContrato = lpgnumerContrato
                    liquidacion.nroOrden = lpgnroOrden
                    liquidacion.precioFleteTn = lpgprecioFleteTn
                    liquidacion.precioRefTn = lpgprecioRefTn
                    liquidacion.ptoEmision = lpgptoEmision
                    liquidacion.valGradoEnt = lpgvalGradoEnt
                    ' Setting lpgcuitCorredorNo leaves cuitCorredor out of the production request
                    ' too.
                    liquidacion.cuitCorredorSpecified = Not lpgcuitCorredorNo

                    ' Zero certificates send Nothing; otherwise one element is built for each
                    ' index from 0 to the count minus 1.
                    If lpgcertificadosItemCantidad = 0 Then
                        vListaCertificado = Nothing
                    Else
                        ReDim vListaCertificado(lpgcertificadosItemCantidad - 1)
                        For i = 0 To lpgcertificadosItemCantidad - 1
                            vCertificado = New lpgAFIP.LpgCertType
                            ' The shared index must be set before the lpgcertificado members are
                            ' read, as in test mode.
                            lpgIndiceItem = i
                            vCertificado.campania = lpgcertificadocampania

                            vCertificado.codLocalidadProcedencia = lpgcertificadocodLocalidadProcedencia
                            vCertificado.codProvProcedencia = lpgcertificadocodProvProcedencia
                            ' Requires an eight-digit year-month-day string; anything else
                            ' abandons the request with error 7.
                            vCertificado.fechaCierre = DateTime.ParseExact(lpgcertificadofechaCierre, "yyyyMMdd", Nothing)
                            vCertificado.nroCertificadoDeposito = lpgcertificadonroCertificadoDeposito
                            vCertificado.pesoNeto = lpgcertificadopesoNeto

                            If lpgcertificadoPesoNetoTotalCertificadoNo Then
                                vCertificado.pesoNetoTotalCertificadoSpecified = False
                            Else
                                vCertificado.pesoNetoTotalCertificadoSpecified = True
                            End If
                            vCertificado.pesoNetoTotalCertificado = lpgcertificadoPesoNetoTotalCertificado
                            vCertificado.tipoCertificadoDeposito = lpgcertificadotipoCertificadoDeposito
                            vListaCertificado(i) = vCertificado
                        Next
                    End If
                    liquidacion.certificados = vListaCertificado

                    ' The debit is built only when its count is nonzero; its amounts come from
                    ' xlpgDebito.
                    If lpgdebitoItemcantidad = 0 Then
                        vAjusteDebito = Nothing
                    Else
                        ' lpgImputacion is 1 for the whole debit block, including its optional,
                        ' retention and deduction lists.
                        lpgImputacion = 1

                        vAjusteDebito.conceptoImporteIva0 = xlpgDebito.conceptoImporteIva0
                        vAjusteDebito.conceptoImporteIva105 = xlpgDebito.conceptoImporteIva105
                        vAjusteDebito.conceptoImporteIva21 = xlpgDebito.conceptoImporteIva21
                        vAjusteDebito.datosAdicionales = xlpgDebito.datosadicionales
                        vAjusteDebito.importeAjustarIva0 = xlpgDebito.importeAjustarIva0
                        vAjusteDebito.importeAjustarIva21 = xlpgDebito.importeAjustarIva21
                        vAjusteDebito.importeAjustarIva105 = xlpgDebito.importeAjustarIva105
                        vAjusteDebito.importeAjustarIva0Specified = Not xlpgDebito.importeAjustarIva0No
                        vAjusteDebito.importeAjustarIva105Specified = Not xlpgDebito.importeAjustarIva105No
                        vAjusteDebito.importeAjustarIva21Specified = Not xlpgDebito.importeAjustarIva21No

                        ' The optional list is sized by lpgopcionalesItemCantidad, the same count
                        ' used for the credit side.
                        If lpgopcionalesItemCantidad = 0 Then
                            vListaOpcional = Nothing
                        Else
                            ReDim vListaOpcional(lpgopcionalesItemCantidad - 1)
                            For i = 0 To lpgopcionalesItemCantidad - 1
                                vCodigoDescripcion = New lpgAFIP.LpgCodigoDescripcionType
                                lpgIndiceItem = i

                                vCodigoDescripcion.codigo = lpgopcionCodigo
                                vCodigoDescripcion.descripcion = lpgopcionDescripcion

                                vListaOpcional(i) = vCodigoDescripcion
                            Next
                        End If
                        vAjusteDebito.opcionales = vListaOpcional

                        ' Retention list for the debit; the date parse inside it can abort the
                        ' whole call.
                        If lpgretencionesItemCantidad = 0 Then
                            vListaRetencion = Nothing
                        Else
                            ReDim vListaRetencion(lpgretencionesItemCantidad - 1)
                            For i = 0 To lpgretencionesItemCantidad - 1
                                vRetencion = New lpgAFIP.LpgRetencionType
                                lpgIndiceItem = i
                                vRetencion.alicuota = lpgretencionalicuota
                                vRetencion.baseCalculo = lpgretencionbaseCalculo
                                vRetencion.codigoConcepto = lpgretencioncodigoConcepto
                                vRetencion.detalleAclaratorio = lpgretenciondetalleAclaratorio
                                vRetencion.fechaCertificadoRetencion = DateTime.ParseExact(lpgretencionfechaCertificadoRetencion, "yyyyMMdd", Nothing)
                                vRetencion.importeCertificadoRetencion = lpgretencionimportecertificadoretencion
                                vRetencion.nroCertificadoRetencion = lpgretencionnrocertificadoretencion

                                vRetencion.baseCalculoSpecified = Not lpgretencionbaseCalculoNo
                                vRetencion.fechaCertificadoRetencionSpecified = Not lpgretencionfechaCertificadoRetencionNo
                                vRetencion.importeCertificadoRetencionSpecified = Not lpgretencionimportecertificadoretencionNo
                                vRetencion.nroCertificadoRetencionSpecified = Not lpgretencionnrocertificadoretencionNo

                                vListaRetencion(i) = vRetencion
                            Next
                        End If
                        vAjusteDebito.retenciones = vListaRetencion

                        ' Deduction list for the debit; each element gets its omit flags from the
                        ' matching No members.
                        If lpgdeduccionesItemCantidad = 0 Then
                            vListaDeduccion = Nothing
                        Else
                            ReDim vListaDeduccion(lpgdeduccionesItemCantidad - 1)
                            For i = 0 To lpgdeduccionesItemCantidad - 1
                                vDeduccion = New lpgAFIP.LpgDeduccionType
                                lpgIndiceItem = i
                                vDeduccion.alicuotaIva = lpgdeduccionalicuotaIva
                                vDeduccion.baseCalculo = lpgdeduccionbaseCalculo
                                vDeduccion.codigoConcepto = lpgdeduccioncodigoConcepto
                                vDeduccion.comisionGastosAdm = lpgdeduccioncomisionGastosAdm
                                vDeduccion.detalleAclaratorio = lpgdeducciondetalleAclaratorio
                                vDeduccion.diasAlmacenaje = lpgdeducciondiasAlmacenaje
                                vDeduccion.precioPKGdiario = lpgdeduccionprecioPKGdiario
                                vDeduccion.baseCalculoSpecified = Not lpgdeduccionbaseCalculoNo
                                vDeduccion.comisionGastosAdmSpecified = Not lpgdeduccioncomisionGastosAdmNo
                                vDeduccion.diasAlmacenajeSpecified = Not lpgdeducciondiasAlmacenajeNo
                                vDeduccion.precioPKGdiarioSpecified = Not lpgdeduccionprecioPKGdiarioNo

                                vListaDeduccion(i) = vDeduccion
                            Next
                        End If
                        vAjusteDebito.deducciones = vListaDeduccion
                    End If
                    ' Credit side, read from xlpgCredito with lpgImputacion at -1.
                    If lpgcreditoItemcantidad = 0 Then
                        vAjusteCredito = Nothing
                    Else
                        lpgImputacion = -1
                        vAjusteCredito.conceptoImporteIva0 = xlpgCredito.conceptoImporteIva0
                        vAjusteCredito.conceptoImporteIva105 = xlpgCredito.conceptoImporteIva105
                        vAjusteCredito.conceptoImporteIva21 = xlpgCredito.conceptoImporteIva21
                        vAjusteCredito.datosAdicionales = xlpgCredito.datosadicionales
                        vAjusteCredito.importeAjustarIva0 = xlpgCredito.importeAjustarIva0
                        vAjusteCredito.importeAjustarIva21 = xlpgCredito.importeAjustarIva21
                        vAjusteCredito.importeAjustarIva105 = xlpgCredito.importeAjustarIva105
                        vAjusteCredito.importeAjustarIva0Specified = Not xlpgCredito.importeAjustarIva0No
                        vAjusteCredito.importeAjustarIva105Specified = Not xlpgCredito.importeAjustarIva105No
                        vAjusteCredito.importeAjustarIva21Specified = Not xlpgCredito.importeAjustarIva21No

                        ' New optional array for the credit, separate from the debit's.
                        If lpgopcionalesItemCantidad = 0 Then
                            vListaOpcional = Nothing
                        Else
                            ReDim vListaOpcional(lpgopcionalesItemCantidad - 1)
                            For i = 0 To lpgopcionalesItemCantidad - 1
                                vCodigoDescripcion = New lpgAFIP.LpgCodigoDescripcionType
                                lpgIndiceItem = i

                                vCodigoDescripcion.codigo = lpgopcionCodigo
                                vCodigoDescripcion.descripcion = lpgopcionDescripcion

                                vListaOpcional(i) = vCodigoDescripcion
                            Next
                        End If
                        vAjusteCredito.opcionales = vListaOpcional

                        ' Credit retentions, sized by the shared retention count.
                        If lpgretencionesItemCantidad = 0 Then
                            vListaRetencion = Nothing
                        Else
                            ReDim vListaRetencion(lpgretencionesItemCantidad - 1)
                            For i = 0 To lpgretencionesItemCantidad - 1
                                vRetencion = New lpgAFIP.LpgRetencionType
                                lpgIndiceItem = i
                                vRetencion.alicuota = lpgretencionalicuota
                                vRetencion.baseCalculo = lpgretencionbaseCalculo
                                vRetencion.codigoConcepto = lpgretencioncodigoConcepto
                                vRetencion.detalleAclaratorio = lpgretenciondetalleAclaratorio
                                vRetencion.fechaCertificadoRetencion = DateTime.ParseExact(lpgretencionfechaCertificadoRetencion, "yyyyMMdd", Nothing)
                                vRetencion.importeCertificadoRetencion = lpgretencionimportecertificadoretencion
                                vRetencion.nroCertificadoRetencion = lpgretencionnrocertificadoretencion

                                vRetencion.baseCalculoSpecified = Not lpgretencionbaseCalculoNo
                                vRetencion.fechaCertificadoRetencionSpecified = Not lpgretencionfechaCertificadoRetencionNo
                                vRetencion.importeCertificadoRetencionSpecified = Not lpgretencionimportecertificadoretencionNo
                                vRetencion.nroCertificadoRetencionSpecified = Not lpgretencionnrocertificadoretencionNo


                                vListaRetencion(i) = vRetencion
                            Next
                        End If
                        vAjusteCredito.retenciones = vListaRetencion

                        ' Credit deductions, sized by the shared deduction count.
                        If lpgdeduccionesItemCantidad = 0 Then
                            vListaDeduccion = Nothing
                        Else
                            ReDim vListaDeduccion(lpgdeduccionesItemCantidad - 1)
                            For i = 0 To lpgdeduccionesItemCantidad - 1
                                vDeduccion = New lpgAFIP.LpgDeduccionType
                                lpgIndiceItem = i
                                vDeduccion.alicuotaIva = lpgdeduccionalicuotaIva
                                vDeduccion.baseCalculo = lpgdeduccionbaseCalculo
                                vDeduccion.codigoConcepto = lpgdeduccioncodigoConcepto
                                vDeduccion.comisionGastosAdm = lpgdeduccioncomisionGastosAdm
                                vDeduccion.detalleAclaratorio = lpgdeducciondetalleAclaratorio
                                vDeduccion.diasAlmacenaje = lpgdeducciondiasAlmacenaje
                                vDeduccion.precioPKGdiario = lpgdeduccionprecioPKGdiario

                                vDeduccion.baseCalculoSpecified = Not lpgdeduccionbaseCalculoNo
                                vDeduccion.comisionGastosAdmSpecified = Not lpgdeduccioncomisionGastosAdmNo
                                vDeduccion.diasAlmacenajeSpecified = Not lpgdeducciondiasAlmacenajeNo
                                vDeduccion.precioPKGdiarioSpecified = Not lpgdeduccionprecioPKGdiarioNo

                                vListaDeduccion(i) = vDeduccion
                            Next
                        End If
                        vAjusteCredito.deducciones = vListaDeduccion
                    End If

                    ' Reset after both sides are built, as in test mode.
                    lpgImputacion = 0
                    ' Request files use the same naming as in test mode: the given name, then 2
                    ' and 3 before the extension, or d and c appended when the name has no dot.
                    If ArchivoXMLEnviado <> "" Then

                        Try
                            ' Write failures are only recorded in strArchivoXMLError and never
                            ' block the call.
                            Dim serializer As System.Xml.Serialization.XmlSerializer = New System.Xml.Serialization.XmlSerializer(GetType(lpgAFIP.LpgAjusteContratoBaseType))
                            Dim sw As StreamWriter = New StreamWriter(ArchivoXMLEnviado)
                            Dim archivoxmlsec As String

                            Dim posxmlsec As Integer
                            serializer.Serialize(sw, liquidacion)
                            sw.Close()
                            posxmlsec = ArchivoXMLEnviado.LastIndexOf(".")
                            If posxmlsec < 0 Then
                                archivoxmlsec = ArchivoXMLEnviado & "d"
                            Else
                                archivoxmlsec = ArchivoXMLEnviado.Substring(0, posxmlsec) & "2." & ArchivoXMLEnviado.Substring(posxmlsec + 1)
                            End If


                            serializer = New System.Xml.Serialization.XmlSerializer(GetType(lpgAFIP.LpgAjustePorImporteType))
                            sw = New StreamWriter(archivoxmlsec)
                            serializer.Serialize(sw, vAjusteDebito)
                            sw.Close()
                            ' Recomputed from the original name, so envio.xml gives envio3.xml for
                            ' the credit.
                            posxmlsec = ArchivoXMLEnviado.LastIndexOf(".")
                            If posxmlsec < 0 Then
                                archivoxmlsec = ArchivoXMLEnviado & "c"
                            Else
                                archivoxmlsec = ArchivoXMLEnviado.Substring(0, posxmlsec) & "3." & ArchivoXMLEnviado.Substring(posxmlsec + 1)
                            End If


                            serializer = New System.Xml.Serialization.XmlSerializer(GetType(lpgAFIP.LpgAjustePorImporteType))
                            sw = New StreamWriter(archivoxmlsec)
                            serializer.Serialize(sw, vAjusteCredito)
                            sw.Close()

                        Catch excepcionSerializar As Exception
                            strArchivoXMLError = excepcionSerializar.Message
                        End Try


                    End If

                    ' Credit is passed before debit, as in test mode.
                    Dim ajusteret As lpgAFIP.LpgAjusteContratoReturnType = servicio.liquidacionAjustarContrato(TAuth, liquidacion, vAjusteCredito, vAjusteDebito)
                    ' A Nothing reply returns False with no error code or message set.
                    If ajusteret Is Nothing Then
                        lpgliquidacionAjustarContrato = False
                        Exit Function
                    End If

                    If ajusteret.errores IsNot Nothing Then
                        ' Production errors are loaded through lpgCargarErroresReal; as in test
                        ' mode, they do not change the return value.
                        lpgCargarErroresReal(ajusteret.errores, 0)
                    End If


                    If ajusteret.erroresFormato IsNot Nothing Then
                        lpgCargarErroresReal(ajusteret.erroresFormato, 0)
                    End If

                    ' Reply logging follows the same rules as the request files.
                    If ArchivoXMLRecibido <> "" Then
                        Try
                            Dim serializer As System.Xml.Serialization.XmlSerializer = New System.Xml.Serialization.XmlSerializer(GetType(lpgAFIP.LpgAjusteContratoReturnType))
                            Dim sw As StreamWriter = New StreamWriter(ArchivoXMLRecibido)
                            serializer.Serialize(sw, ajusteret)
                            sw.Close()
                        Catch excepcionSerializar As Exception
                            strArchivoXMLError = excepcionSerializar.Message
                        End Try
                    End If


                    ' Copying happens only when ajusteContrato is present; the raw object goes to
                    ' lpgRespuestaAjusteReal.
                    If ajusteret.ajusteContrato IsNot Nothing Then
                        lpgRespuestaAjusteReal = ajusteret.ajusteContrato
                        lpgxRespuesta.codTipoOperacion = ajusteret.ajusteContrato.codTipoOperacion
                        ' coe and coeAjustado are copied only when flagged as sent.
                        If ajusteret.ajusteContrato.coeSpecified = True Then
                            lpgxRespuesta.coe = ajusteret.ajusteContrato.coe
                        End If
                        If ajusteret.ajusteContrato.coeAjustadoSpecified = True Then
                            lpgxRespuesta.coeAjustado = ajusteret.ajusteContrato.coeAjustado
                        End If
                        lpgxRespuesta.ptoemision = ajusteret.ajusteContrato.ptoEmision
                        lpgxRespuesta.nroOrden = ajusteret.ajusteContrato.nroOrden
                        lpgxRespuesta.numeroContrato = ajusteret.ajusteContrato.nroContrato
                        lpgxRespuesta.codTipoOperacion = ajusteret.ajusteContrato.codTipoOperacion
                        lpgxRespuesta.estado = ajusteret.ajusteContrato.estado
                        ' The subtotal is copied only when totalesUnificados was returned.
                        If ajusteret.ajusteContrato.totalesUnificados IsNot Nothing Then
                            lpgxRespuesta.subtotal = ajusteret.ajusteContrato.totalesUnificados.subTotalGeneral
                        End If

                    End If

                Catch excepcionAFIP As Exception
                    ' Error 7 with the exception message, as in test mode.
                    strUltimoMensajeError = excepcionAFIP.Message
                    iUltimoNumeroError = 7
                    lpgliquidacionAjustarContrato = False
                End Try
            End If
        End If
    End Function


End Class
