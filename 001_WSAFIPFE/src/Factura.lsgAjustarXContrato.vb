' Sends a contract-based adjustment request to a web service and copies the reply into this
' object's result fields. It uses the lpgAFIPTest proxy types when Modo is modoFiscal.Test and the
' lpgAFIP types otherwise, but outside test mode only when lsgLicenciaValida is True. Both
' branches follow the same order. They reset error and result state, build the auth object from
' cuit, lpgtoken and lpgSign, and build a credit request and a debit request from xlpgCredito,
' xlpgDebito and the retencion members. They can dump the requests to files, call the service,
' hand any returned errors to lpgCargarErrores or lpgCargarErroresReal, and can dump the reply.
' Finally they copy reply fields into lpgxRespuesta and the adjustment result object for that
' mode. Callers read the outcome through the Boolean result, iUltimoNumeroError,
' strUltimoMensajeError, strArchivoXMLError and these response fields.
Imports System.Xml.Serialization
Imports System.IO
Partial Public Class Factura
    ''' <summary>
    ''' Returns True unless one of three things happens: filling the auth object throws (error 55),
    ''' the service returns Nothing (no error code is set), or any exception occurs in the request
    ''' and response section (error 7). Errors listed inside a reply that did arrive are loaded
    ''' through lpgCargarErrores but do not turn the result to False. When Modo is not Test and
    ''' lsgLicenciaValida is not True, no call is made and the method returns True with only the
    ''' reset state below.
    ''' </summary>
    Friend Function lsgAjustarXContrato() As Boolean
        ' inicializar
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        ' The function name serves as the result variable. It starts True, the auth Try blocks set
        ' it to False, and the Exit Function checks after them read it.
        lsgAjustarXContrato = True
        ' Counters are zeroed so values from a previous call do not carry over into this one.
        lpgListaItemCantidad = 0
        lpgErrorItemCantidad = 0
        lpgxRespuesta = Nothing
        ' Both the test and real result objects and their totals objects are recreated on every
        ' call, whatever the mode. Totals the reply omits therefore read as defaults, not as
        ' leftovers from a previous call.
        lpgRespuestaAjuste = New lpgAFIPTest.LpgAjusteUnificadoRespType
        lpgRespuestaAjuste.totalesUnificados = New lpgAFIPTest.LpgTotalesUnifcadosType
        lpgRespuestaAjusteReal = New lpgAFIP.LpgAjusteUnificadoRespType
        lpgRespuestaAjusteReal.totalesUnificados = New lpgAFIP.LpgTotalesUnifcadosType
        ' Raw reply holders are cleared so a call that fails before the reply is stored leaves
        ' them as Nothing.
        lsgRespuestaAjuste = Nothing
        lsgRespuestaAjusteReal = Nothing
        ' Test mode uses lpgAFIPTest types and lpgDireccionServicioTestURL. The Else branch
        ' repeats the same steps with lpgAFIP types, lpgDireccionServicioURL and the Real result
        ' holders.
        If Modo = modoFiscal.Test Then
            ' cargar autenticacion
            Dim lpgAuth As New lpgAFIPTest.LpgAuthType
            ' A failure while filling the auth object is recorded as error 55 and ends the call
            ' before any request is built or any file is written.
            Try
                lpgAuth.cuit = cuit
                lpgAuth.token = lpgtoken
                lpgAuth.sign = lpgSign
            Catch ex1 As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex1.Message
                lsgAjustarXContrato = False
            End Try
            If Not lsgAjustarXContrato Then Exit Function
            Try
                ' servicio
                Dim objreqTypeAJ As New lpgAFIPTest.LsgAjusteBaseReqType
                Dim objreqTypeAJC As New lpgAFIPTest.LsgAjusteBaseReqType
                Dim lpgService As New lpgAFIPTest.LpgService
                ' A proxy is attached only when ProxyUserName is not empty. An empty user name
                ' leaves the generated service's own proxy setting untouched.
                lpgService.Url = lpgDireccionServicioTestURL
                If ProxyUserName = "" Then
                Else
                    lpgService.Proxy = proxydatos()
                End If
                ' definir ajuste
                If lpgdebitoItemcantidad = 0 Then
                    objreqTypeAJC = Nothing
                Else
                    ' lpgImputacion is 1 while the debit request is built and -1 while the credit
                    ' request is built. It is reset to 0 before the file dump and the service
                    ' call.
                    lpgImputacion = 1
                    objreqTypeAJC.conceptoIva0 = xlpgDebito.conceptoImporteIva0
                    objreqTypeAJC.conceptoIva10 = xlpgDebito.conceptoImporteIva105
                    objreqTypeAJC.conceptoIva21 = xlpgDebito.conceptoImporteIva21
                    objreqTypeAJC.datosAdicionales = xlpgDebito.datosadicionales
                    objreqTypeAJC.importeAjustar0 = xlpgDebito.importeAjustarIva0
                    objreqTypeAJC.importeAjustar21 = xlpgDebito.importeAjustarIva21
                    objreqTypeAJC.importeAjustar10 = xlpgDebito.importeAjustarIva105
                    objreqTypeAJC.datosAdicionales = xlpgDebito.datosadicionales
                    ' Each Specified flag is the inverse of the matching ...No flag. An amount
                    ' marked No is left out of the serialized request even though its value was
                    ' copied above.
                    objreqTypeAJC.importeAjustar10Specified = Not xlpgDebito.importeAjustarIva105No
                    objreqTypeAJC.importeAjustar0Specified = Not xlpgDebito.importeAjustarIva0No
                    objreqTypeAJC.importeAjustar21Specified = Not xlpgDebito.importeAjustarIva21No
                    ' preparar array de detalles
                    Dim lsgptTest(), lsgptestWS As lpgAFIPTest.LsgPercepcionType
                    ' Perception items come from the retencion members, not from xlpgDebito. The
                    ' credit side below builds its list from the same members.
                    If lpgretencionesItemCantidad = 0 Then
                        lsgptTest = Nothing
                    Else
                        ' ReDim with count - 1 gives exactly count slots; for example, 3
                        ' retenciones give indexes 0 to 2.
                        ReDim lsgptTest(lpgretencionesItemCantidad - 1)
                        Dim x As Integer = 0
                        For x = 0 To lpgretencionesItemCantidad - 1
                            lsgptestWS = New lpgAFIPTest.LsgPercepcionType
                            ' lpgIndiceItem is set to x before the three retencion values are
                            ' read, so on each pass those reads happen with the index pointing at
                            ' item x.
                            lpgIndiceItem = x
                            lsgptestWS.alicuota = lpgretencionalicuota
                            lsgptestWS.baseCalculo = lpgretencionbaseCalculo
                            lsgptestWS.detalleAclaratoria = lpgretenciondetalleAclaratorio
                            lsgptTest(x) = lsgptestWS
                        Next
                    End If
                    ' With no retenciones the percepcion array stays Nothing rather than an empty
                    ' array.
                    objreqTypeAJC.percepcion = lsgptTest
                End If
                ' Credit side, built the same way from xlpgCredito. It reuses the retencion
                ' members, so both sides get the same perception list.
                If lpgcreditoItemcantidad = 0 Then
                    objreqTypeAJ = Nothing
                Else
                    lpgImputacion = -1
                    objreqTypeAJ.conceptoIva0 = xlpgCredito.conceptoImporteIva0
                    objreqTypeAJ.conceptoIva10 = xlpgCredito.conceptoImporteIva105
                    objreqTypeAJ.conceptoIva21 = xlpgCredito.conceptoImporteIva21
                    objreqTypeAJ.datosAdicionales = xlpgCredito.datosadicionales
                    objreqTypeAJ.importeAjustar0 = xlpgCredito.importeAjustarIva0
                    objreqTypeAJ.importeAjustar21 = xlpgCredito.importeAjustarIva21
                    objreqTypeAJ.importeAjustar10 = xlpgCredito.importeAjustarIva105
                    objreqTypeAJ.datosAdicionales = xlpgCredito.datosadicionales
                    objreqTypeAJ.importeAjustar10Specified = Not xlpgCredito.importeAjustarIva105No
                    objreqTypeAJ.importeAjustar0Specified = Not xlpgCredito.importeAjustarIva0No
                    objreqTypeAJ.importeAjustar21Specified = Not xlpgCredito.importeAjustarIva21No
                    ' preparar array de detalles
                    Dim lsgptTest(), lsgptestWS As lpgAFIPTest.LsgPercepcionType
                    If lpgretencionesItemCantidad = 0 Then
                        lsgptTest = Nothing
                    Else
                        ReDim lsgptTest(lpgretencionesItemCantidad - 1)
                        Dim x As Integer = 0
                        For x = 0 To lpgretencionesItemCantidad - 1
                            lsgptestWS = New lpgAFIPTest.LsgPercepcionType
                            lpgIndiceItem = x
                            lsgptestWS.alicuota = lpgretencionalicuota
                            lsgptestWS.baseCalculo = lpgretencionbaseCalculo
                            lsgptestWS.detalleAclaratoria = lpgretenciondetalleAclaratorio
                            lsgptTest(x) = lsgptestWS
                        Next
                    End If
                    objreqTypeAJ.percepcion = lsgptTest
                End If


                ' Reset here so lpgImputacion is nonzero only while one request side is being
                ' built.
                lpgImputacion = 0
                ' Request files are written only when ArchivoXMLEnviado is set. Any failure is
                ' stored in strArchivoXMLError and the service call still goes ahead, but files
                ' written before the failure stay on disk.
                If ArchivoXMLEnviado = "" Then
                Else
                    Try
                        Dim mySerializer As XmlSerializer = New XmlSerializer(GetType(lpgAFIPTest.LpgAjusteUnifBaseType))
                        ' Opening and closing the writer at once leaves the named file empty. The
                        ' request content goes to file names derived from it below.
                        Dim myWriter As StreamWriter = New StreamWriter(ArchivoXMLEnviado)
                        myWriter.Close()
                        Dim arch As String
                        ' For ArchivoXMLEnviado = "envio.xml", LastIndexOf returns 5, which gives
                        ' "envio2.xml" for the debit request, "envio3.xml" for the credit request
                        ' and "enviocabecera.xml" for the header text. With no dot, this branch
                        ' appends "d" plus lpgcodGrano for the debit file, so "envio" with grain
                        ' "15" becomes "enviod15".
                        Dim pospunto As Integer = ArchivoXMLEnviado.LastIndexOf(".")
                        If pospunto < 0 Then
                            arch = ArchivoXMLEnviado & "d" & lpgcodGrano
                        Else
                            arch = ArchivoXMLEnviado.Substring(0, pospunto) & "2." & ArchivoXMLEnviado.Substring(pospunto + 1)
                        End If
                        mySerializer = New XmlSerializer(GetType(lpgAFIPTest.LsgAjusteBaseReqType))
                        myWriter = New StreamWriter(arch)
                        ' The debit request goes to the "2." file. When the debit side was set to
                        ' Nothing above, that Nothing is what is passed to the serializer.
                        mySerializer.Serialize(myWriter, objreqTypeAJC)
                        myWriter.Close()
                        ' despues seguimos  con la parte c
                        pospunto = ArchivoXMLEnviado.LastIndexOf(".")
                        If pospunto < 0 Then
                            ' With no dot the credit file gets "c" appended, e.g. "envio" becomes
                            ' "envioc".
                            arch = ArchivoXMLEnviado & "c"
                        Else
                            arch = ArchivoXMLEnviado.Substring(0, pospunto) & "3." & ArchivoXMLEnviado.Substring(pospunto + 1)
                        End If
                        mySerializer = New XmlSerializer(GetType(lpgAFIPTest.LsgAjusteBaseReqType))
                        myWriter = New StreamWriter(arch)
                        ' The credit request goes to the "3." file.
                        mySerializer.Serialize(myWriter, objreqTypeAJ)
                        myWriter.Close()
                        ' guardamos datos del carctula
                        pospunto = ArchivoXMLEnviado.LastIndexOf(".")
                        If pospunto < 0 Then
                            arch = ArchivoXMLEnviado & "cabecera"
                        Else
                            arch = ArchivoXMLEnviado.Substring(0, pospunto) & "cabecera." & ArchivoXMLEnviado.Substring(pospunto + 1)
                        End If
                        myWriter = New StreamWriter(arch)
                        ' The header values sent to the service as separate arguments, outside
                        ' either request object, are written as one plain text line so a dump
                        ' shows the whole call.
                        myWriter.Write("cuit comprador " & lpgcuitComprador & " cuit vendedor: " & lpgcuitVendedor & " cuit corredor: " & lpgcuitCorredor & " cuit corredor especificado: " & lpgcuitCorredorNo.ToString & " cod. grano: " & lpgcodGrano & " ")
                        myWriter.Close()
                    Catch ex4 As Exception
                        strArchivoXMLError = ex4.Message
                    End Try
                End If
                Dim nrocontrato As String
                Dim codigograno As Long
                Dim cuitcomprador As Long
                Dim cuitvendedor As Long
                Dim cuitcorredor As Long
                Dim cuitcorredornoe As Boolean
                Dim respuesta As lpgAFIPTest.LsgAjustarXCoeContratoReturnType
                ' escribir lanzar
                nrocontrato = lpgnumerContrato
                ' The text fields are converted with CLng inside this Try. A non-numeric CUIT or
                ' grain code throws here and ends as error 7 before the service is called.
                cuitcomprador = CLng(lpgcuitComprador)
                cuitvendedor = CLng(lpgcuitVendedor)
                cuitcorredor = CLng(lpgcuitCorredor)
                ' The flag is inverted before sending, so True in lpgcuitCorredorNo sends False to
                ' the service.
                cuitcorredornoe = Not lpgcuitCorredorNo
                codigograno = CLng(lpgcodGrano)
                ' The province code goes through CLng and then CShort, so a value above 32767,
                ' such as 40000, raises an OverflowException that is caught below as error 7. The
                ' credit request is passed before the debit request.
                respuesta = lpgService.lsgAjustarXContrato(lpgAuth,
                                                    nrocontrato,
                                                    CLng(lpgptoEmision),
                                                    CLng(lpgnroOrden),
                                                    CLng(lpgcodLocalidadProcedencia),
                                                    CShort(CLng(lpgcodProvProcedencia)),
                                                    cuitcomprador,
                                                    cuitvendedor,
                                                    cuitcorredor,
                                                    cuitcorredornoe,
                                                    codigograno,
                                                    objreqTypeAJ, objreqTypeAJC)

                ' The reply is stored before the Nothing check, so lsgRespuestaAjuste is Nothing
                ' exactly when the service returned Nothing.
                lsgRespuestaAjuste = respuesta
                If respuesta Is Nothing Then
                    lsgAjustarXContrato = False
                    Exit Function
                End If
                ' Business errors and format errors both go through lpgCargarErrores with the same
                ' second argument. The method then keeps copying the reply even when errors are
                ' present.
                If Not respuesta.errores Is Nothing Then
                    lpgCargarErrores(respuesta.errores, 0)
                End If
                If Not respuesta.erroresFormato Is Nothing Then
                    lpgCargarErrores(respuesta.erroresFormato, 0)
                End If
                ' The reply is dumped to ArchivoXMLRecibido only when a name is set. A failure
                ' here overwrites any message from the request dump in strArchivoXMLError.
                If ArchivoXMLRecibido = "" Then
                Else
                    Try
                        Dim mySerializer As XmlSerializer = New XmlSerializer(GetType(lpgAFIPTest.LsgAjustarXCoeContratoReturnType))
                        Dim myWriter As StreamWriter = New StreamWriter(ArchivoXMLRecibido)
                        mySerializer.Serialize(myWriter, respuesta)
                        myWriter.Close()
                    Catch ex4 As Exception
                        strArchivoXMLError = ex4.Message
                    End Try
                End If
                ' devolucion de datos
                lpgxRespuesta.estado = respuesta.estado
                ' lpgxRespuesta gets the status, the contract number and, when present, the order
                ' number, point of issue and coe. lpgRespuestaAjuste gets the same values plus the
                ' totals.
                lpgxRespuesta.numeroContrato = respuesta.nroContrato
                lpgRespuestaAjuste.nroContrato = respuesta.nroContrato
                ' nroOrden is copied into lpgRespuestaAjuste without checking nroOrdenSpecified,
                ' so an omitted order number arrives there as the type's default. lpgxRespuesta
                ' gets it only when the flag is set.
                lpgRespuestaAjuste.nroOrden = respuesta.nroOrden
                ' The Specified flags follow the XmlSerializer pattern for optional value-type
                ' elements: False means the element was absent from the reply.
                If respuesta.nroOrdenSpecified Then
                    lpgxRespuesta.nroOrden = respuesta.nroOrden
                Else
                End If
                If respuesta.ptoEmisionSpecified Then
                    lpgxRespuesta.ptoemision = respuesta.ptoEmision
                Else
                End If
                If respuesta.coeSpecified Then
                    lpgRespuestaAjuste.coe = respuesta.coe
                    lpgxRespuesta.coe = respuesta.coe
                End If
                If respuesta.coeSpecified Then
                    lpgRespuestaAjuste.coe = respuesta.coe
                End If
                lpgRespuestaAjuste.estado = respuesta.estado
                lpgRespuestaAjuste.nroContrato = respuesta.nroContrato
                lpgRespuestaAjuste.nroOrden = respuesta.nroOrden
                If respuesta.ptoEmisionSpecified Then
                    lpgRespuestaAjuste.ptoEmision = respuesta.ptoEmision
                Else
                End If
                ' Each total is copied only when its Specified flag is set; otherwise the totals
                ' object created at the start keeps its default. Some names differ between the
                ' types: pagoSegunCondicion maps to pagoSCondicion, subtotalCredDeb to
                ' subTotalDebCred, and totalBasePercepciones to totalBaseDeducciones.
                If respuesta.totalesUnificados Is Nothing Then
                Else
                    If respuesta.totalesUnificados.importeNetoSpecified Then
                        lpgRespuestaAjuste.totalesUnificados.importeNeto = respuesta.totalesUnificados.importeNeto
                    End If
                    If respuesta.totalesUnificados.iva105Specified Then
                        lpgRespuestaAjuste.totalesUnificados.iva105 = respuesta.totalesUnificados.iva105
                    End If
                    If respuesta.totalesUnificados.iva21Specified Then
                        lpgRespuestaAjuste.totalesUnificados.iva21 = respuesta.totalesUnificados.iva21
                    End If
                    If respuesta.totalesUnificados.pagoSegunCondicionSpecified Then
                        lpgRespuestaAjuste.totalesUnificados.pagoSCondicion = respuesta.totalesUnificados.pagoSegunCondicion
                    End If
                    If respuesta.totalesUnificados.subtotalGeneralSpecified Then
                        lpgRespuestaAjuste.totalesUnificados.subTotalGeneral = respuesta.totalesUnificados.subtotalGeneral
                    End If
                    If respuesta.totalesUnificados.subtotalCredDebSpecified Then
                        lpgRespuestaAjuste.totalesUnificados.subTotalDebCred = respuesta.totalesUnificados.subtotalCredDeb
                    End If

                    If respuesta.totalesUnificados.totalBasePercepcionesSpecified Then
                        lpgRespuestaAjuste.totalesUnificados.totalBaseDeducciones = respuesta.totalesUnificados.totalBasePercepciones
                    End If
                    If respuesta.totalesUnificados.importeNetoSpecified Then
                        lpgRespuestaAjuste.totalesUnificados.importeNeto = respuesta.totalesUnificados.importeNeto
                    End If
                End If
            Catch ex5 As Exception
                ' Any exception from building the requests, converting arguments, calling the
                ' service or copying the reply ends here as error 7 with the exception's message.
                strUltimoMensajeError = ex5.Message
                iUltimoNumeroError = 7
                Return False
            End Try
        Else
            ' Outside test mode the service is called only with a valid license. Otherwise the
            ' method skips to the end and returns the True set at the start.
            If lsgLicenciaValida = True Then
                ' cargar autenticacion
                Dim lpgAuth As New lpgAFIP.LpgAuthType
                ' Same auth setup as the test branch, with the same error 55 and early exit.
                Try
                    lpgAuth.cuit = cuit
                    lpgAuth.token = lpgtoken
                    lpgAuth.sign = lpgSign
                Catch ex1 As Exception
                    iUltimoNumeroError = 55
                    strUltimoMensajeError = ex1.Message
                    lsgAjustarXContrato = False
                End Try
                If Not lsgAjustarXContrato Then Exit Function
                Try
                    ' servicio
                    Dim objreqTypeAJ As New lpgAFIP.LsgAjusteBaseReqType
                    Dim objreqTypeAJC As New lpgAFIP.LsgAjusteBaseReqType
                    Dim lpgService As New lpgAFIP.LpgService
                    ' The real branch uses lpgDireccionServicioURL, with the same optional proxy
                    ' rule as the test branch.
                    lpgService.Url = lpgDireccionServicioURL
                    If ProxyUserName = "" Then
                    Else
                        lpgService.Proxy = proxydatos()
                    End If
                    ' definir ajuste
                    If lpgdebitoItemcantidad = 0 Then
                        objreqTypeAJC = Nothing
                    Else
                        lpgImputacion = 1
                        objreqTypeAJC.conceptoIva0 = xlpgDebito.conceptoImporteIva0
                        objreqTypeAJC.conceptoIva10 = xlpgDebito.conceptoImporteIva105
                        objreqTypeAJC.conceptoIva21 = xlpgDebito.conceptoImporteIva21
                        objreqTypeAJC.datosAdicionales = xlpgDebito.datosadicionales
                        objreqTypeAJC.importeAjustar0 = xlpgDebito.importeAjustarIva0
                        objreqTypeAJC.importeAjustar21 = xlpgDebito.importeAjustarIva21
                        objreqTypeAJC.importeAjustar10 = xlpgDebito.importeAjustarIva105
                        objreqTypeAJC.datosAdicionales = xlpgDebito.datosadicionales
                        objreqTypeAJC.importeAjustar10Specified = Not xlpgDebito.importeAjustarIva105No
                        objreqTypeAJC.importeAjustar0Specified = Not xlpgDebito.importeAjustarIva0No
                        objreqTypeAJC.importeAjustar21Specified = Not xlpgDebito.importeAjustarIva21No
                        ' preparar array de detalles
                        Dim lsgptTest(), lsgptestWS As lpgAFIP.LsgPercepcionType
                        If lpgretencionesItemCantidad = 0 Then
                            lsgptTest = Nothing
                        Else
                            ReDim lsgptTest(lpgretencionesItemCantidad - 1)
                            Dim x As Integer = 0
                            For x = 0 To lpgretencionesItemCantidad - 1
                                lsgptestWS = New lpgAFIP.LsgPercepcionType
                                lpgIndiceItem = x
                                lsgptestWS.alicuota = lpgretencionalicuota
                                lsgptestWS.baseCalculo = lpgretencionbaseCalculo
                                lsgptestWS.detalleAclaratoria = lpgretenciondetalleAclaratorio
                                lsgptTest(x) = lsgptestWS
                            Next
                        End If
                        objreqTypeAJC.percepcion = lsgptTest
                    End If
                    If lpgcreditoItemcantidad = 0 Then
                        objreqTypeAJ = Nothing
                    Else
                        lpgImputacion = -1
                        objreqTypeAJ.conceptoIva0 = xlpgCredito.conceptoImporteIva0
                        objreqTypeAJ.conceptoIva10 = xlpgCredito.conceptoImporteIva105
                        objreqTypeAJ.conceptoIva21 = xlpgCredito.conceptoImporteIva21
                        objreqTypeAJ.datosAdicionales = xlpgCredito.datosadicionales
                        objreqTypeAJ.importeAjustar0 = xlpgCredito.importeAjustarIva0
                        objreqTypeAJ.importeAjustar21 = xlpgCredito.importeAjustarIva21
                        objreqTypeAJ.importeAjustar10 = xlpgCredito.importeAjustarIva105
                        objreqTypeAJ.datosAdicionales = xlpgCredito.datosadicionales
                        objreqTypeAJ.importeAjustar10Specified = Not xlpgCredito.importeAjustarIva105No
                        objreqTypeAJ.importeAjustar0Specified = Not xlpgCredito.importeAjustarIva0No
                        objreqTypeAJ.importeAjustar21Specified = Not xlpgCredito.importeAjustarIva21No
                        ' preparar array de detalles
                        Dim lsgptTest(), lsgptestWS As lpgAFIP.LsgPercepcionType
                        If lpgretencionesItemCantidad = 0 Then
                            lsgptTest = Nothing
                        Else
                            ReDim lsgptTest(lpgretencionesItemCantidad - 1)
                            Dim x As Integer = 0
                            For x = 0 To lpgretencionesItemCantidad - 1
                                lsgptestWS = New lpgAFIP.LsgPercepcionType
                                lpgIndiceItem = x
                                lsgptestWS.alicuota = lpgretencionalicuota
                                lsgptestWS.baseCalculo = lpgretencionbaseCalculo
                                lsgptestWS.detalleAclaratoria = lpgretenciondetalleAclaratorio
                                lsgptTest(x) = lsgptestWS
                            Next
                        End If
                        objreqTypeAJ.percepcion = lsgptTest
                    End If


                    lpgImputacion = 0
                    ' Same file-dump rules as the test branch, with lpgAFIP types for the
                    ' serializers.
                    If ArchivoXMLEnviado = "" Then
                    Else
                        Try
                            Dim mySerializer As XmlSerializer = New XmlSerializer(GetType(lpgAFIP.LpgAjusteUnifBaseType))
                            Dim myWriter As StreamWriter = New StreamWriter(ArchivoXMLEnviado)
                            myWriter.Close()
                            Dim arch As String
                            Dim pospunto As Integer = ArchivoXMLEnviado.LastIndexOf(".")
                            If pospunto < 0 Then
                                ' Unlike the test branch, a name with no dot gets only "d"
                                ' appended for the debit file, so "envio" becomes "enviod"
                                ' whatever the grain code.
                                arch = ArchivoXMLEnviado & "d"
                            Else
                                arch = ArchivoXMLEnviado.Substring(0, pospunto) & "2." & ArchivoXMLEnviado.Substring(pospunto + 1)
                            End If
                            mySerializer = New XmlSerializer(GetType(lpgAFIP.LsgAjusteBaseReqType))
                            myWriter = New StreamWriter(arch)
                            mySerializer.Serialize(myWriter, objreqTypeAJC)
                            myWriter.Close()
                            ' despues seguimos  con la parte c
                            pospunto = ArchivoXMLEnviado.LastIndexOf(".")
                            If pospunto < 0 Then
                                arch = ArchivoXMLEnviado & "c"
                            Else
                                arch = ArchivoXMLEnviado.Substring(0, pospunto) & "3." & ArchivoXMLEnviado.Substring(pospunto + 1)
                            End If
                            mySerializer = New XmlSerializer(GetType(lpgAFIP.LsgAjusteBaseReqType))
                            myWriter = New StreamWriter(arch)
                            mySerializer.Serialize(myWriter, objreqTypeAJ)
                            myWriter.Close()
                            ' guardamos datos del carctula
                            pospunto = ArchivoXMLEnviado.LastIndexOf(".")
                            If pospunto < 0 Then
                                arch = ArchivoXMLEnviado & "cabecera"
                            Else
                                arch = ArchivoXMLEnviado.Substring(0, pospunto) & "cabecera." & ArchivoXMLEnviado.Substring(pospunto + 1)
                            End If
                            myWriter = New StreamWriter(arch)
                            myWriter.Write("cuit comprador " & lpgcuitComprador & " cuit vendedor: " & lpgcuitVendedor & " cuit corredor: " & lpgcuitCorredor & " cuit corredor especificado: " & lpgcuitCorredorNo.ToString & " cod. grano: " & lpgcodGrano & " ")
                            myWriter.Close()
                        Catch ex4 As Exception
                            strArchivoXMLError = ex4.Message
                        End Try
                    End If
                    Dim nrocontrato As String
                    Dim codigograno As Long
                    Dim cuitcomprador As Long
                    Dim cuitvendedor As Long
                    Dim cuitcorredor As Long
                    Dim cuitcorredornoe As Boolean
                    Dim respuesta As lpgAFIP.LsgAjustarXCoeContratoReturnType
                    ' escribir lanzar
                    nrocontrato = lpgnumerContrato
                    ' The same CLng conversions as the test branch apply: non-numeric text throws
                    ' and is caught below as error 7.
                    cuitcomprador = CLng(lpgcuitComprador)
                    cuitvendedor = CLng(lpgcuitVendedor)
                    cuitcorredor = CLng(lpgcuitCorredor)
                    cuitcorredornoe = Not lpgcuitCorredorNo
                    codigograno = CLng(lpgcodGrano)
                    ' Same argument order as the test call: the province code is narrowed to
                    ' Short, and the credit request is passed before the debit request.
                    respuesta = lpgService.lsgAjustarXContrato(lpgAuth,
                                                        nrocontrato,
                                                        CLng(lpgptoEmision),
                                                        CLng(lpgnroOrden),
                                                        CLng(lpgcodLocalidadProcedencia),
                                                        CShort(CLng(lpgcodProvProcedencia)),
                                                        cuitcomprador,
                                                        cuitvendedor,
                                                        cuitcorredor,
                                                        cuitcorredornoe,
                                                        codigograno,
                                                        objreqTypeAJ, objreqTypeAJC)

                    ' The real reply goes to lsgRespuestaAjusteReal and its errors to
                    ' lpgCargarErroresReal, so test and real results are kept in separate holders.
                    lsgRespuestaAjusteReal = respuesta
                    If respuesta Is Nothing Then
                        lsgAjustarXContrato = False
                        Exit Function
                    End If
                    If Not respuesta.errores Is Nothing Then
                        lpgCargarErroresReal(respuesta.errores, 0)
                    End If
                    If Not respuesta.erroresFormato Is Nothing Then
                        lpgCargarErroresReal(respuesta.erroresFormato, 0)
                    End If
                    ' Same reply-dump rule as the test branch. A write failure only sets
                    ' strArchivoXMLError.
                    If ArchivoXMLRecibido = "" Then
                    Else
                        Try
                            Dim mySerializer As XmlSerializer = New XmlSerializer(GetType(lpgAFIP.LsgAjustarXCoeContratoReturnType))
                            Dim myWriter As StreamWriter = New StreamWriter(ArchivoXMLRecibido)
                            mySerializer.Serialize(myWriter, respuesta)
                            myWriter.Close()
                        Catch ex4 As Exception
                            strArchivoXMLError = ex4.Message
                        End Try
                    End If
                    ' devolucion de datos
                    lpgxRespuesta.estado = respuesta.estado
                    lpgxRespuesta.numeroContrato = respuesta.nroContrato
                    lpgRespuestaAjusteReal.nroContrato = respuesta.nroContrato
                    ' As in the test branch, the order number is copied into the real result
                    ' without checking its Specified flag.
                    lpgRespuestaAjusteReal.nroOrden = respuesta.nroOrden
                    If respuesta.nroOrdenSpecified Then
                        lpgxRespuesta.nroOrden = respuesta.nroOrden
                    Else
                    End If
                    If respuesta.ptoEmisionSpecified Then
                        lpgxRespuesta.ptoemision = respuesta.ptoEmision
                    Else
                    End If
                    If respuesta.coeSpecified Then
                        lpgRespuestaAjusteReal.coe = respuesta.coe
                        lpgxRespuesta.coe = respuesta.coe
                    End If
                    If respuesta.coeSpecified Then
                        lpgRespuestaAjusteReal.coe = respuesta.coe
                    End If
                    lpgRespuestaAjusteReal.estado = respuesta.estado
                    lpgRespuestaAjusteReal.nroContrato = respuesta.nroContrato
                    lpgRespuestaAjusteReal.nroOrden = respuesta.nroOrden
                    If respuesta.ptoEmisionSpecified Then
                        lpgRespuestaAjusteReal.ptoEmision = respuesta.ptoEmision
                    Else
                    End If
                    ' The totals are copied into lpgRespuestaAjusteReal.totalesUnificados under
                    ' the same per-field Specified checks and name mapping as the test branch.
                    If respuesta.totalesUnificados Is Nothing Then
                    Else
                        If respuesta.totalesUnificados.importeNetoSpecified Then
                            lpgRespuestaAjusteReal.totalesUnificados.importeNeto = respuesta.totalesUnificados.importeNeto
                        End If
                        If respuesta.totalesUnificados.iva105Specified Then
                            lpgRespuestaAjusteReal.totalesUnificados.iva105 = respuesta.totalesUnificados.iva105
                        End If
                        If respuesta.totalesUnificados.iva21Specified Then
                            lpgRespuestaAjusteReal.totalesUnificados.iva21 = respuesta.totalesUnificados.iva21
                        End If
                        If respuesta.totalesUnificados.pagoSegunCondicionSpecified Then
                            lpgRespuestaAjusteReal.totalesUnificados.pagoSCondicion = respuesta.totalesUnificados.pagoSegunCondicion
                        End If
                        If respuesta.totalesUnificados.subtotalGeneralSpecified Then
                            lpgRespuestaAjusteReal.totalesUnificados.subTotalGeneral = respuesta.totalesUnificados.subtotalGeneral
                        End If
                        If respuesta.totalesUnificados.subtotalCredDebSpecified Then
                            lpgRespuestaAjusteReal.totalesUnificados.subTotalDebCred = respuesta.totalesUnificados.subtotalCredDeb
                        End If

                        If respuesta.totalesUnificados.totalBasePercepcionesSpecified Then
                            lpgRespuestaAjusteReal.totalesUnificados.totalBaseDeducciones = respuesta.totalesUnificados.totalBasePercepciones
                        End If
                        If respuesta.totalesUnificados.importeNetoSpecified Then
                            lpgRespuestaAjusteReal.totalesUnificados.importeNeto = respuesta.totalesUnificados.importeNeto
                        End If
                    End If
                Catch ex5 As Exception
                    ' Any exception in the real request and response section is reported as error
                    ' 7, the same code the test branch uses.
                    strUltimoMensajeError = ex5.Message
                    iUltimoNumeroError = 7
                    Return False
                End Try
            End If
        End If
    End Function
End Class
