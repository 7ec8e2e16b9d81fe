' Cancels a previously issued document against a remote web service by means of a
' counter-document, then copies the service's reply into the shared lpgxRespuesta object. When
' lpgVersion is 1 the work is handed off to lsgAnularPorContradocumento. Otherwise the function
' resets the shared error fields and counters and chooses the test or production proxy types and
' URL from Modo. It then builds credentials and an annulment request, can dump the request and
' reply as XML files, and maps the returned header fields, deductions and retentions. Callers read
' the Boolean result together with strUltimoMensajeError, iUltimoNumeroError, strArchivoXMLError
' and lpgxRespuesta after the call.
Option Strict Off
Option Explicit On

Imports System.ServiceModel
Imports System.Xml
Imports System.IO
Imports System.Security.Cryptography.X509Certificates
Imports System.Xml.Serialization
Imports QRCoder
Imports System.Web.HttpUtility
Imports System.Security.Cryptography

Partial Public Class Factura


#Region "Metodos para Bono Fiscal"

#End Region

#Region " Factura de Credito (Deudores del sistema financiero)"

#End Region

#Region " Listar "

#End Region

#Region "Anulaciones"

    ''' <summary>
    ''' Returns True only when the service call finishes and returns a reply that is not Nothing.
    ''' Errors the service reports inside that reply are loaded through lpgCargarErrores or
    ''' lpgCargarErroresReal, and the result still stays True. Returns False in three cases: the
    ''' credentials cannot be set (error 55), any step inside the service block throws (error 66),
    ''' or the reply is Nothing. In that last case no error number or message is set. Blank
    ''' arguments are sent as "0".
    ''' </summary>
    Public Function lpgAnularPorContradocumento(ByVal cCOE As String, ByVal cPuntoEmision As String, ByVal cNumero As String) As Boolean

        ' Version 1 uses the other implementation entirely. None of the resets below run, so
        ' lpgxRespuesta and the error fields keep whatever that method leaves in them.
        If lpgVersion = 1 Then
            lpgAnularPorContradocumento = lsgAnularPorContradocumento(cCOE, cPuntoEmision, cNumero)
            Exit Function
        End If

        ' Clears the last error so that any failure reported after this call belongs to this call.
        ' Paths that return False without setting an error leave these fields empty and zero.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0

        Dim blnValor As Boolean = True

        ' Zeroed here so that items and errors counted by an earlier call do not carry into this
        ' one.
        lpgListaItemCantidad = 0
        lpgErrorItemCantidad = 0

        ' A fresh reply object is created for each call. Fields the service leaves unspecified
        ' keep the object's initial values rather than values from a previous annulment.
        lpgxRespuesta = New lpgRespuesta()

        ' Shared by both list-copy loops below, first for deducciones and then for retenciones.
        Dim CantidadElementos As Integer
        Dim i As Integer
        Dim NumeroReferencia As Integer = 0

        ' The test and production branches run the same steps. They differ only in the generated
        ' proxy namespace (lpgAFIPTest or lpgAFIP), the URL field they read and the error loader
        ' they call.
        If (Modo = modoFiscal.Test) Then

            Dim Autorizacion As New lpgAFIPTest.LpgAuthType()
            ' Assigning the credentials is wrapped so that a failure records error 55 and turns
            ' blnValor False, which skips the service call entirely.
            Try
                Autorizacion.cuit = cuit
                Autorizacion.token = lpgtoken
                Autorizacion.sign = lpgSign
            Catch exp As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = exp.Message
                blnValor = (False)
            End Try

            If blnValor = True Then
                Dim anulacion As New lpgAFIPTest.LpgAnulacionBaseType
                Try
                    Dim Servicio As New lpgAFIPTest.LpgService()
                    ' The test endpoint comes from lpgDireccionServicioTestURL. The production
                    ' branch uses lpgDireccionServicioURL instead.
                    Servicio.Url = lpgDireccionServicioTestURL


                    ' A proxy is attached only when a proxy user name is configured. Otherwise the
                    ' client's Proxy is left as constructed.
                    If ProxyUserName <> "" Then
                        Servicio.Proxy = proxydatos()

                    End If

                    ' Blank or whitespace-only arguments become "0", so the request never carries
                    ' an empty value. For example, a cNumero of "  " is sent as "0". The
                    ' parameters are ByVal, so the caller never sees the replacement.
                    If cCOE.Trim = "" Then cCOE = "0"
                    If cNumero.Trim = "" Then cNumero = "0"
                    If cPuntoEmision.Trim = "" Then cPuntoEmision = "0"


                    anulacion.coeAnular = cCOE
                    anulacion.nroOrden = cNumero
                    anulacion.puntoEmision = cPuntoEmision

                    ' Writing the request XML is optional debugging output. A failure here is kept
                    ' only in strArchivoXMLError and does not stop the annulment or change the
                    ' result. StreamWriter overwrites the file on each call.
                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim serializer As New System.Xml.Serialization.XmlSerializer(GetType(lpgAFIPTest.LpgAnulacionBaseType))
                            Dim file As New System.IO.StreamWriter(ArchivoXMLEnviado)
                            serializer.Serialize(file, anulacion)
                            file.Close()
                        Catch exp As Exception
                            strArchivoXMLError = exp.Message
                        End Try
                    End If

                    ' The remote call. Any exception it raises goes to the outer Catch and is
                    ' reported as error 66.
                    Dim lRet As lpgAFIPTest.LpgLiqConsReturnType = Servicio.lpgAnularContraDocumento(Autorizacion, anulacion)

                    ' A Nothing reply counts as failure. Exit Try leaves the block at once, so the
                    ' reply XML dump further down is skipped as well.
                    If lRet Is Nothing Then
                        blnValor = (False)
                        Exit Try
                    Else
                        ' True here means only that a reply arrived. Errors the service reports
                        ' are recorded separately and do not reset it.
                        blnValor = (True)

                        ' Both error lists are passed on with a TipoError tag, so content errors
                        ' and format errors stay distinguishable.
                        If Not lRet.errores Is Nothing Then
                            lpgCargarErrores(lRet.errores, TipoError.Errores)
                        End If

                        If Not lRet.erroresFormato Is Nothing Then
                            lpgCargarErrores(lRet.erroresFormato, TipoError.ErroresFormato)
                        End If

                        ' The PDF is saved only when a target path is set and the reply carries
                        ' bytes. File.WriteAllBytes replaces any existing file at that path.
                        If lpgPDF <> "" And Not lRet.pdf Is Nothing Then
                            IO.File.WriteAllBytes(lpgPDF, lRet.pdf)
                        End If

                        ' When the reply has no autorizacion block, lpgxRespuesta stays the object
                        ' created at the start, with none of these fields copied.
                        If Not lRet.autorizacion Is Nothing Then

                            ' These six fields are copied unconditionally. The fields below are
                            ' copied only when their Specified flag says the service sent them.
                            lpgxRespuesta.codTipoAjuste = lRet.autorizacion.codTipoAjuste
                            lpgxRespuesta.codTipoOperacion = lRet.autorizacion.codTipoOperacion
                            lpgxRespuesta.estado = lRet.autorizacion.estado
                            lpgxRespuesta.nroOrden = lRet.autorizacion.nroOrden
                            lpgxRespuesta.ptoemision = lRet.autorizacion.ptoEmision
                            lpgxRespuesta.numeroContrato = lRet.autorizacion.numeroContrato

                            ' Each Specified flag is how the XML serializer marks an optional
                            ' value-type element as present. Checking it leaves lpgxRespuesta's
                            ' own value in place when the element was absent, instead of copying
                            ' the type's default such as 0.
                            If lRet.autorizacion.coeSpecified = True Then
                                lpgxRespuesta.coe = lRet.autorizacion.coe
                            End If

                            If lRet.autorizacion.coeAjustadoSpecified = True Then
                                lpgxRespuesta.coeAjustado = lRet.autorizacion.coeAjustado
                            End If

                            If lRet.autorizacion.fechaLiquidacionSpecified = True Then
                                lpgxRespuesta.fechaLiquidacion = lRet.autorizacion.fechaLiquidacion
                            End If

                            If lRet.autorizacion.importeIvaSpecified = True Then
                                lpgxRespuesta.importeiva = lRet.autorizacion.importeIva
                            End If

                            If lRet.autorizacion.nroOpComercialSpecified = True Then
                                lpgxRespuesta.nroOpComercial = lRet.autorizacion.nroOpComercial
                            End If

                            If lRet.autorizacion.operacionConIvaSpecified = True Then
                                lpgxRespuesta.operacionConIva = lRet.autorizacion.operacionConIva
                            End If

                            If lRet.autorizacion.precioOperacionSpecified = True Then
                                lpgxRespuesta.precioOperacion = lRet.autorizacion.precioOperacion
                            End If

                            If lRet.autorizacion.subTotalSpecified = True Then
                                lpgxRespuesta.subtotal = lRet.autorizacion.subTotal
                            End If

                            If lRet.autorizacion.totalDeduccionSpecified = True Then
                                lpgxRespuesta.totalDeduccion = lRet.autorizacion.totalDeduccion
                            End If

                            If lRet.autorizacion.totalNetoAPagarSpecified = True Then
                                lpgxRespuesta.totalNetoAPagar = lRet.autorizacion.totalNetoAPagar
                            End If

                            If lRet.autorizacion.totalOtrasRetencionesSpecified = True Then
                                lpgxRespuesta.totalOtrasRetenciones = lRet.autorizacion.totalOtrasRetenciones
                            End If

                            If lRet.autorizacion.totalPagoSegunCondicionSpecified = True Then
                                lpgxRespuesta.totalPagoSegunCondicion = lRet.autorizacion.totalPagoSegunCondicion
                            End If

                            If lRet.autorizacion.totalPesoNetoSpecified = True Then
                                lpgxRespuesta.totalPesoNeto = lRet.autorizacion.totalPesoNeto
                            End If

                            If lRet.autorizacion.totalRetencionSpecified = True Then
                                lpgxRespuesta.totalRetencion = lRet.autorizacion.totalRetencion
                            End If

                            If lRet.autorizacion.totalRetencionAfipSpecified = True Then
                                lpgxRespuesta.totalRetencionAfip = lRet.autorizacion.totalRetencionAfip
                            End If


                            ' A missing list is treated as zero items.
                            If lRet.autorizacion.deducciones Is Nothing Then
                                CantidadElementos = 0
                            Else
                                CantidadElementos = lRet.autorizacion.deducciones.Length
                            End If

                            ' The ReDim bound of CantidadElementos - 1 sizes the array exactly.
                            ' With three deductions the bound is 2, giving indices 0 to 2. With
                            ' zero items the bound is -1, which gives an empty array rather than
                            ' Nothing, so Length reads 0.
                            ReDim lpgxRespuesta.deducciones(CantidadElementos - 1)

                            For i = 0 To CantidadElementos - 1
                                ' The descriptive fields come from the nested deduccion element,
                                ' while importeDeduccion and importeIva are read from the outer
                                ' list item.
                                lpgxRespuesta.deducciones(i).alicuotaIva = lRet.autorizacion.deducciones(i).deduccion.alicuotaIva
                                lpgxRespuesta.deducciones(i).codigoConcepto = lRet.autorizacion.deducciones(i).deduccion.codigoConcepto
                                lpgxRespuesta.deducciones(i).detalleAclaratorio = lRet.autorizacion.deducciones(i).deduccion.detalleAclaratorio
                                lpgxRespuesta.deducciones(i).importeDeduccion = lRet.autorizacion.deducciones(i).importeDeduccion
                                lpgxRespuesta.deducciones(i).importeIva = lRet.autorizacion.deducciones(i).importeIva

                                ' The optional numeric parts of each deduction follow the same
                                ' Specified rule as the header fields.
                                If lRet.autorizacion.deducciones(i).deduccion.baseCalculoSpecified = True Then
                                    lpgxRespuesta.deducciones(i).baseCalculo = lRet.autorizacion.deducciones(i).deduccion.baseCalculo
                                End If

                                If lRet.autorizacion.deducciones(i).deduccion.comisionGastosAdmSpecified = True Then
                                    lpgxRespuesta.deducciones(i).comisionGastosAdm = lRet.autorizacion.deducciones(i).deduccion.comisionGastosAdm
                                End If

                                If lRet.autorizacion.deducciones(i).deduccion.diasAlmacenajeSpecified = True Then
                                    lpgxRespuesta.deducciones(i).diasAlmacenaje = lRet.autorizacion.deducciones(i).deduccion.diasAlmacenaje
                                End If

                                If lRet.autorizacion.deducciones(i).deduccion.precioPKGdiarioSpecified = True Then
                                    lpgxRespuesta.deducciones(i).precioPKGdiario = lRet.autorizacion.deducciones(i).deduccion.precioPKGdiario
                                End If

                            Next


                            ' Retentions are sized and copied the same way as deductions,
                            ' including the empty array when the list is missing.
                            If lRet.autorizacion.retenciones Is Nothing Then
                                CantidadElementos = 0
                            Else
                                CantidadElementos = lRet.autorizacion.retenciones.Length
                            End If

                            ReDim lpgxRespuesta.retenciones(CantidadElementos - 1)

                            For i = 0 To CantidadElementos - 1
                                ' As with deductions, the concept data is read from the inner
                                ' retencion element and importeRetencion from the outer item.
                                lpgxRespuesta.retenciones(i).alicuota = lRet.autorizacion.retenciones(i).retencion.alicuota
                                lpgxRespuesta.retenciones(i).codigoConcepto = lRet.autorizacion.retenciones(i).retencion.codigoConcepto
                                lpgxRespuesta.retenciones(i).detalleAclaratorio = lRet.autorizacion.retenciones(i).retencion.detalleAclaratorio
                                lpgxRespuesta.retenciones(i).importeretencion = lRet.autorizacion.retenciones(i).importeRetencion

                                If lRet.autorizacion.retenciones(i).retencion.baseCalculoSpecified = True Then
                                    lpgxRespuesta.retenciones(i).baseCalculo = lRet.autorizacion.retenciones(i).retencion.baseCalculo
                                End If

                                ' The certificate date, amount and number are each optional and
                                ' copied only when flagged as present.
                                If lRet.autorizacion.retenciones(i).retencion.fechaCertificadoRetencionSpecified = True Then
                                    lpgxRespuesta.retenciones(i).fechaCertificadoRetencion = lRet.autorizacion.retenciones(i).retencion.fechaCertificadoRetencion
                                End If

                                If lRet.autorizacion.retenciones(i).retencion.importeCertificadoRetencionSpecified = True Then
                                    lpgxRespuesta.retenciones(i).importecertificadoretencion = lRet.autorizacion.retenciones(i).retencion.importeCertificadoRetencion
                                End If

                                If lRet.autorizacion.retenciones(i).retencion.nroCertificadoRetencionSpecified = True Then
                                    lpgxRespuesta.retenciones(i).nrocertificadoretencion = lRet.autorizacion.retenciones(i).retencion.nroCertificadoRetencion
                                End If

                            Next

                        End If

                    End If

                    ' Codigo agregado para debug
                    If ArchivoXMLRecibido <> "" Then
                        ' This point is reached only when lRet is not Nothing, because the Nothing
                        ' case has already left the block. Errors writing the file go to
                        ' strArchivoXMLError without affecting the result.
                        Try
                            Dim serializer As New System.Xml.Serialization.XmlSerializer(GetType(lpgAFIPTest.LpgLiqConsReturnType))
                            Dim file As New System.IO.StreamWriter(ArchivoXMLRecibido)
                            serializer.Serialize(file, lRet)
                            file.Close()
                        Catch exp As Exception
                            strArchivoXMLError = exp.Message
                        End Try
                    End If


                Catch exp As Exception
                    ' Anything thrown while building the request, calling the service or mapping
                    ' the reply is reported as error 66 with the exception text. Fields already
                    ' copied into lpgxRespuesta before the exception stay as they were.
                    strUltimoMensajeError = exp.Message
                    iUltimoNumeroError = 66
                    blnValor = (False)
                End Try
            End If
        Else
            ' Production path. It runs the same sequence as the test branch but uses types from
            ' the lpgAFIP namespace.
            Dim Autorizacion As New lpgAFIP.LpgAuthType()
            Try
                Autorizacion.cuit = cuit
                Autorizacion.token = lpgtoken
                Autorizacion.sign = lpgSign
            Catch exp As Exception
                ' The error numbers match the test branch: 55 for credentials and 66 for the
                ' service block.
                iUltimoNumeroError = 55
                strUltimoMensajeError = exp.Message
                blnValor = (False)
            End Try

            If blnValor = True Then
                Dim anulacion As New lpgAFIP.LpgAnulacionBaseType
                Try
                    Dim Servicio As New lpgAFIP.LpgService()
                    Servicio.Url = lpgDireccionServicioURL


                    If ProxyUserName <> "" Then
                        Servicio.Proxy = proxydatos()

                    End If

                    ' The same blank-to-"0" defaulting as in test mode, applied after the proxy
                    ' setup and before the request is filled.
                    If cCOE.Trim = "" Then cCOE = "0"
                    If cNumero.Trim = "" Then cNumero = "0"
                    If cPuntoEmision.Trim = "" Then cPuntoEmision = "0"


                    anulacion.coeAnular = cCOE
                    anulacion.nroOrden = cNumero
                    anulacion.puntoEmision = cPuntoEmision

                    ' The request dump uses the production request type. A write failure is only
                    ' recorded in strArchivoXMLError.
                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim serializer As New System.Xml.Serialization.XmlSerializer(GetType(lpgAFIP.LpgAnulacionBaseType))
                            Dim file As New System.IO.StreamWriter(ArchivoXMLEnviado)
                            serializer.Serialize(file, anulacion)
                            file.Close()
                        Catch exp As Exception
                            strArchivoXMLError = exp.Message
                        End Try
                    End If

                    ' Returns the production reply type, lpgAFIP.LpgLiqConsReturnType, which is a
                    ' different type from the one in the test namespace. That is why the mapping
                    ' below is written out again rather than shared.
                    Dim lRet As lpgAFIP.LpgLiqConsReturnType = Servicio.lpgAnularContraDocumento(Autorizacion, anulacion)

                    ' As in test mode, a Nothing reply returns False with no error number set and
                    ' skips the reply dump.
                    If lRet Is Nothing Then
                        blnValor = (False)
                        Exit Try
                    Else
                        blnValor = (True)

                        If Not lRet.errores Is Nothing Then
                            ' Production errors are loaded by lpgCargarErroresReal rather than
                            ' lpgCargarErrores, again tagged by TipoError.
                            lpgCargarErroresReal(lRet.errores, TipoError.Errores)
                        End If

                        If Not lRet.erroresFormato Is Nothing Then
                            lpgCargarErroresReal(lRet.erroresFormato, TipoError.ErroresFormato)
                        End If

                        If lpgPDF <> "" And Not lRet.pdf Is Nothing Then
                            IO.File.WriteAllBytes(lpgPDF, lRet.pdf)
                        End If

                        ' Header mapping is the same as in test mode: six fields copied
                        ' unconditionally, the rest gated by their Specified flags.
                        If Not lRet.autorizacion Is Nothing Then

                            lpgxRespuesta.codTipoAjuste = lRet.autorizacion.codTipoAjuste
                            lpgxRespuesta.codTipoOperacion = lRet.autorizacion.codTipoOperacion
                            lpgxRespuesta.estado = lRet.autorizacion.estado
                            lpgxRespuesta.nroOrden = lRet.autorizacion.nroOrden
                            lpgxRespuesta.ptoemision = lRet.autorizacion.ptoEmision
                            lpgxRespuesta.numeroContrato = lRet.autorizacion.numeroContrato

                            If lRet.autorizacion.coeSpecified = True Then
                                lpgxRespuesta.coe = lRet.autorizacion.coe
                            End If

                            If lRet.autorizacion.coeAjustadoSpecified = True Then
                                lpgxRespuesta.coeAjustado = lRet.autorizacion.coeAjustado
                            End If

                            If lRet.autorizacion.fechaLiquidacionSpecified = True Then
                                lpgxRespuesta.fechaLiquidacion = lRet.autorizacion.fechaLiquidacion
                            End If

                            If lRet.autorizacion.importeIvaSpecified = True Then
                                lpgxRespuesta.importeiva = lRet.autorizacion.importeIva
                            End If

                            If lRet.autorizacion.nroOpComercialSpecified = True Then
                                lpgxRespuesta.nroOpComercial = lRet.autorizacion.nroOpComercial
                            End If

                            If lRet.autorizacion.operacionConIvaSpecified = True Then
                                lpgxRespuesta.operacionConIva = lRet.autorizacion.operacionConIva
                            End If

                            If lRet.autorizacion.precioOperacionSpecified = True Then
                                lpgxRespuesta.precioOperacion = lRet.autorizacion.precioOperacion
                            End If

                            If lRet.autorizacion.subTotalSpecified = True Then
                                lpgxRespuesta.subtotal = lRet.autorizacion.subTotal
                            End If

                            If lRet.autorizacion.totalDeduccionSpecified = True Then
                                lpgxRespuesta.totalDeduccion = lRet.autorizacion.totalDeduccion
                            End If

                            If lRet.autorizacion.totalNetoAPagarSpecified = True Then
                                lpgxRespuesta.totalNetoAPagar = lRet.autorizacion.totalNetoAPagar
                            End If

                            If lRet.autorizacion.totalOtrasRetencionesSpecified = True Then
                                lpgxRespuesta.totalOtrasRetenciones = lRet.autorizacion.totalOtrasRetenciones
                            End If

                            If lRet.autorizacion.totalPagoSegunCondicionSpecified = True Then
                                lpgxRespuesta.totalPagoSegunCondicion = lRet.autorizacion.totalPagoSegunCondicion
                            End If

                            If lRet.autorizacion.totalPesoNetoSpecified = True Then
                                lpgxRespuesta.totalPesoNeto = lRet.autorizacion.totalPesoNeto
                            End If

                            If lRet.autorizacion.totalRetencionSpecified = True Then
                                lpgxRespuesta.totalRetencion = lRet.autorizacion.totalRetencion
                            End If

                            If lRet.autorizacion.totalRetencionAfipSpecified = True Then
                                lpgxRespuesta.totalRetencionAfip = lRet.autorizacion.totalRetencionAfip
                            End If


                            If lRet.autorizacion.deducciones Is Nothing Then
                                CantidadElementos = 0
                            Else
                                CantidadElementos = lRet.autorizacion.deducciones.Length
                            End If

                            ' Sized as in test mode, so zero items give an upper bound of -1 and
                            ' an empty array.
                            ReDim lpgxRespuesta.deducciones(CantidadElementos - 1)

                            For i = 0 To CantidadElementos - 1
                                lpgxRespuesta.deducciones(i).alicuotaIva = lRet.autorizacion.deducciones(i).deduccion.alicuotaIva
                                lpgxRespuesta.deducciones(i).codigoConcepto = lRet.autorizacion.deducciones(i).deduccion.codigoConcepto
                                lpgxRespuesta.deducciones(i).detalleAclaratorio = lRet.autorizacion.deducciones(i).deduccion.detalleAclaratorio
                                lpgxRespuesta.deducciones(i).importeDeduccion = lRet.autorizacion.deducciones(i).importeDeduccion
                                lpgxRespuesta.deducciones(i).importeIva = lRet.autorizacion.deducciones(i).importeIva

                                If lRet.autorizacion.deducciones(i).deduccion.baseCalculoSpecified = True Then
                                    lpgxRespuesta.deducciones(i).baseCalculo = lRet.autorizacion.deducciones(i).deduccion.baseCalculo
                                End If

                                If lRet.autorizacion.deducciones(i).deduccion.comisionGastosAdmSpecified = True Then
                                    lpgxRespuesta.deducciones(i).comisionGastosAdm = lRet.autorizacion.deducciones(i).deduccion.comisionGastosAdm
                                End If

                                If lRet.autorizacion.deducciones(i).deduccion.diasAlmacenajeSpecified = True Then
                                    lpgxRespuesta.deducciones(i).diasAlmacenaje = lRet.autorizacion.deducciones(i).deduccion.diasAlmacenaje
                                End If

                                If lRet.autorizacion.deducciones(i).deduccion.precioPKGdiarioSpecified = True Then
                                    lpgxRespuesta.deducciones(i).precioPKGdiario = lRet.autorizacion.deducciones(i).deduccion.precioPKGdiario
                                End If

                            Next


                            ' A missing retention list again becomes zero items and an empty
                            ' array.
                            If lRet.autorizacion.retenciones Is Nothing Then
                                CantidadElementos = 0
                            Else
                                CantidadElementos = lRet.autorizacion.retenciones.Length
                            End If

                            ReDim lpgxRespuesta.retenciones(CantidadElementos - 1)

                            For i = 0 To CantidadElementos - 1
                                lpgxRespuesta.retenciones(i).alicuota = lRet.autorizacion.retenciones(i).retencion.alicuota
                                lpgxRespuesta.retenciones(i).codigoConcepto = lRet.autorizacion.retenciones(i).retencion.codigoConcepto
                                lpgxRespuesta.retenciones(i).detalleAclaratorio = lRet.autorizacion.retenciones(i).retencion.detalleAclaratorio
                                lpgxRespuesta.retenciones(i).importeretencion = lRet.autorizacion.retenciones(i).importeRetencion

                                If lRet.autorizacion.retenciones(i).retencion.baseCalculoSpecified = True Then
                                    lpgxRespuesta.retenciones(i).baseCalculo = lRet.autorizacion.retenciones(i).retencion.baseCalculo
                                End If

                                If lRet.autorizacion.retenciones(i).retencion.fechaCertificadoRetencionSpecified = True Then
                                    lpgxRespuesta.retenciones(i).fechaCertificadoRetencion = lRet.autorizacion.retenciones(i).retencion.fechaCertificadoRetencion
                                End If

                                If lRet.autorizacion.retenciones(i).retencion.importeCertificadoRetencionSpecified = True Then
                                    lpgxRespuesta.retenciones(i).importecertificadoretencion = lRet.autorizacion.retenciones(i).retencion.importeCertificadoRetencion
                                End If

                                If lRet.autorizacion.retenciones(i).retencion.nroCertificadoRetencionSpecified = True Then
                                    lpgxRespuesta.retenciones(i).nrocertificadoretencion = lRet.autorizacion.retenciones(i).retencion.nroCertificadoRetencion
                                End If

                            Next

                        End If

                    End If

                    ' Codigo agregado para debug
                    If ArchivoXMLRecibido <> "" Then
                        ' The reply is dumped only on the success path, with write errors kept in
                        ' strArchivoXMLError.
                        Try
                            Dim serializer As New System.Xml.Serialization.XmlSerializer(GetType(lpgAFIP.LpgLiqConsReturnType))
                            Dim file As New System.IO.StreamWriter(ArchivoXMLRecibido)
                            serializer.Serialize(file, lRet)
                            file.Close()
                        Catch exp As Exception
                            strArchivoXMLError = exp.Message
                        End Try
                    End If


                Catch exp As Exception
                    ' Any exception in the production service block is reported as error 66 with
                    ' its message, and the result turns False.
                    strUltimoMensajeError = exp.Message
                    iUltimoNumeroError = 66
                    blnValor = (False)
                End Try
            End If
        End If

        ' Single exit for both modes. The result is blnValor, which is False after any failure
        ' path above and True once a reply has arrived.
        lpgAnularPorContradocumento = blnValor

    End Function



#End Region

#Region "Recupero"

#End Region

End Class
