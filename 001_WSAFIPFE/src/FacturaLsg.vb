Imports System.IO
Imports System.Xml.Serialization

' Factura's grain settlement adjustment by COE for wslsg (lpgVersion 1), called by
' lpgliquidacionAjustarUnificado and written from lsgAjustarXContrato beside it: the same
' adjustment blocks, errors and reply, sent with the service's lsgAjustarXCoe.

Partial Public Class Factura

    ''' <summary>
    ''' Sends one adjustment of the settlement lpgcoeAjustado to the test or the live service, as
    ''' Modo says. Returns False when the credentials can't be filled (error 55), the service
    ''' returns Nothing, or any step throws (error 7). Service errors are loaded into the lpg error
    ''' list and still return True. As in the other lsg calls, Fiscal mode without
    ''' lsgLicenciaValida sends nothing and returns True.
    ''' </summary>
    Friend Function lsgAjustarXCoe() As Boolean
        ' Both error fields are reset first, so a caller that gets True back after a call that
        ' failed earlier finds iUltimoNumeroError at 0 and an empty message, unless this call sets
        ' them again.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        ' The function's default result is True, so every path that reaches the end without a
        ' Return gives True. That includes a reply that carried service errors, and Fiscal mode
        ' without lsgLicenciaValida, where neither branch runs.
        lsgAjustarXCoe = True
        ' The list and error counters start at zero, so lpgCargarErrores or lpgCargarErroresReal
        ' add only this call's errors.
        lpgListaItemCantidad = 0
        lpgErrorItemCantidad = 0
        lpgxRespuesta = Nothing
        ' The test and live reply objects are both rebuilt, each with an empty totalesUnificados.
        ' Only the set matching Modo is filled below, and any total whose Specified flag the
        ' service leaves unset keeps the default of this fresh object.
        lpgRespuestaAjuste = New lpgAFIPTest.LpgAjusteUnificadoRespType
        lpgRespuestaAjuste.totalesUnificados = New lpgAFIPTest.LpgTotalesUnifcadosType
        lpgRespuestaAjusteReal = New lpgAFIP.LpgAjusteUnificadoRespType
        lpgRespuestaAjusteReal.totalesUnificados = New lpgAFIP.LpgTotalesUnifcadosType
        ' The raw replies are cleared, so after the call the one for the mode not used is always
        ' Nothing.
        lsgRespuestaAjuste = Nothing
        lsgRespuestaAjusteReal = Nothing
        If Modo = modoFiscal.Test Then
            Dim lpgAut As New lpgAFIPTest.LpgAuthType
            Try
                ' Any exception while copying cuit, lpgtoken and lpgSign into the auth block ends
                ' the call with error 55, before a service object is created.
                lpgAut.cuit = cuit
                lpgAut.token = lpgtoken
                lpgAut.sign = lpgSign
            Catch ex1 As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex1.Message
                Return False
            End Try
            Try
                Dim objWSLgp As New lpgAFIPTest.LpgService
                ' Test mode always sends to lpgDireccionServicioTestURL. The live branch uses
                ' lpgDireccionServicioURL instead.
                objWSLgp.Url = lpgDireccionServicioTestURL
                ' A proxy is set only when ProxyUserName is not empty; otherwise the service
                ' object keeps its default proxy.
                If ProxyUserName <> "" Then objWSLgp.Proxy = proxydatos()
                ' Credit block first, then debit: each is Nothing when it has no items.
                Dim objreqCredito As lpgAFIPTest.LsgAjusteBaseReqType = Nothing
                Dim objreqDebito As lpgAFIPTest.LsgAjusteBaseReqType = Nothing
                ' A block is built only when its item count is not zero, so a call with neither
                ' debit nor credit items sends Nothing for both.
                If lpgdebitoItemcantidad <> 0 Then
                    ' lpgImputacion is 1 while the debit block and its percepciones are read, and
                    ' -1 while the credit block is read. It goes back to 0 once both are built.
                    lpgImputacion = 1
                    objreqDebito = New lpgAFIPTest.LsgAjusteBaseReqType
                    objreqDebito.conceptoIva0 = xlpgDebito.conceptoImporteIva0
                    objreqDebito.conceptoIva10 = xlpgDebito.conceptoImporteIva105
                    objreqDebito.conceptoIva21 = xlpgDebito.conceptoImporteIva21
                    objreqDebito.datosAdicionales = xlpgDebito.datosadicionales
                    objreqDebito.importeAjustar0 = xlpgDebito.importeAjustarIva0
                    objreqDebito.importeAjustar10 = xlpgDebito.importeAjustarIva105
                    objreqDebito.importeAjustar21 = xlpgDebito.importeAjustarIva21
                    ' Each Specified flag is the negation of the matching ...No flag. When
                    ' importeAjustarIva0No is True, importeAjustar0 is left out of the request
                    ' even though its value was copied.
                    objreqDebito.importeAjustar0Specified = Not xlpgDebito.importeAjustarIva0No
                    objreqDebito.importeAjustar10Specified = Not xlpgDebito.importeAjustarIva105No
                    objreqDebito.importeAjustar21Specified = Not xlpgDebito.importeAjustarIva21No
                    ' Debit and credit both call the same percepciones builder. What they receive
                    ' can differ only through state that changes between the two calls, such as
                    ' lpgImputacion.
                    objreqDebito.percepcion = lsgPercepcionesTest()
                End If
                ' The credit block repeats the debit mapping field for field: the Iva105 fields of
                ' xlpgCredito go to the request's ...10 fields.
                If lpgcreditoItemcantidad <> 0 Then
                    lpgImputacion = -1
                    objreqCredito = New lpgAFIPTest.LsgAjusteBaseReqType
                    objreqCredito.conceptoIva0 = xlpgCredito.conceptoImporteIva0
                    objreqCredito.conceptoIva10 = xlpgCredito.conceptoImporteIva105
                    objreqCredito.conceptoIva21 = xlpgCredito.conceptoImporteIva21
                    objreqCredito.datosAdicionales = xlpgCredito.datosadicionales
                    objreqCredito.importeAjustar0 = xlpgCredito.importeAjustarIva0
                    objreqCredito.importeAjustar10 = xlpgCredito.importeAjustarIva105
                    objreqCredito.importeAjustar21 = xlpgCredito.importeAjustarIva21
                    objreqCredito.importeAjustar0Specified = Not xlpgCredito.importeAjustarIva0No
                    objreqCredito.importeAjustar10Specified = Not xlpgCredito.importeAjustarIva105No
                    objreqCredito.importeAjustar21Specified = Not xlpgCredito.importeAjustarIva21No
                    objreqCredito.percepcion = lsgPercepcionesTest()
                End If
                ' Resetting to 0 here means code that runs after this call sees lpgImputacion at
                ' 0, whichever blocks were built.
                lpgImputacion = 0
                ' As in lpgliquidacionAjustarUnificado, fusion is sent only when nroActividad is
                ' neither empty nor "0".
                Dim objFusion As lpgAFIPTest.LsgFusionType = Nothing
                If Not (lpgFusionnroActividad = "" Or lpgFusionnroActividad = "0") Then
                    objFusion = New lpgAFIPTest.LsgFusionType
                    objFusion.nroActividad = lpgFusionnroActividad
                    objFusion.nroIngBrutos = lpgFusionnroIngBrutos
                End If
                ' Each block is saved before it is sent, so the saved files exist even when the
                ' service call itself throws.
                lsgGuardarEnviado(objreqDebito, "2.", "d")
                lsgGuardarEnviado(objreqCredito, "3.", "c")
                Dim lsgat As lpgAFIPTest.LsgAjustarXCoeContratoReturnType
                ' The numeric values are converted here, so text that is not a number or a value
                ' out of range throws. The exception is caught below as error 7. The province
                ' passes through Long and then Short, so it overflows above 32767. Credit is
                ' passed before debit in the service's parameter order.
                lsgat = objWSLgp.lsgAjustarXCoe(lpgAut, CLng(lpgcoeAjustado), CLng(lpgptoEmision), CLng(lpgnroOrden),
                                                CLng(lpgcodLocalidadProcedencia), CShort(CLng(lpgcodProvProcedencia)),
                                                objreqCredito, objreqDebito, objFusion)
                ' The raw reply is kept before the Nothing check, so callers can read it even when
                ' the error lists are all they need.
                lsgRespuestaAjuste = lsgat
                ' A Nothing reply returns False without setting an error number, so
                ' iUltimoNumeroError stays 0 from the reset above.
                If lsgat Is Nothing Then Return False
                ' Business and format errors go into the same lpg error list, tagged by TipoError.
                ' Loading them does not change the True result.
                If Not lsgat.errores Is Nothing Then lpgCargarErrores(lsgat.errores, TipoError.Errores)
                If Not lsgat.erroresFormato Is Nothing Then lpgCargarErrores(lsgat.erroresFormato, TipoError.ErroresFormato)
                ' The reply is written to ArchivoXMLRecibido only when a name is set. A failed
                ' write is recorded in strArchivoXMLError and the call still goes on to copy the
                ' reply.
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim mySerializer As New XmlSerializer(GetType(lpgAFIPTest.LsgAjustarXCoeContratoReturnType))
                        Dim myWriter As New StreamWriter(ArchivoXMLRecibido)
                        mySerializer.Serialize(myWriter, lsgat)
                        myWriter.Close()
                    Catch ex4 As Exception
                        strArchivoXMLError = ex4.Message
                    End Try
                End If
                lpgxRespuesta.estado = lsgat.estado
                lpgxRespuesta.numeroContrato = lsgat.nroContrato
                ' nroOrden, ptoEmision and coe reach lpgxRespuesta only when the reply marks them
                ' Specified, while estado and nroContrato are always copied.
                If lsgat.nroOrdenSpecified Then lpgxRespuesta.nroOrden = lsgat.nroOrden
                If lsgat.ptoEmisionSpecified Then lpgxRespuesta.ptoemision = lsgat.ptoEmision
                If lsgat.coeSpecified Then lpgxRespuesta.coe = lsgat.coe
                lpgRespuestaAjuste.estado = lsgat.estado
                lpgRespuestaAjuste.nroContrato = lsgat.nroContrato
                ' Unlike lpgxRespuesta, this reply object takes nroOrden whether or not
                ' nroOrdenSpecified is set.
                lpgRespuestaAjuste.nroOrden = lsgat.nroOrden
                If lsgat.coeSpecified Then lpgRespuestaAjuste.coe = lsgat.coe
                If lsgat.ptoEmisionSpecified Then lpgRespuestaAjuste.ptoEmision = lsgat.ptoEmision
                ' When the reply has no totals, totalesUnificados keeps the empty object created
                ' at the start instead of becoming Nothing.
                If Not lsgat.totalesUnificados Is Nothing Then
                    With lsgat.totalesUnificados
                        If .importeNetoSpecified Then lpgRespuestaAjuste.totalesUnificados.importeNeto = .importeNeto
                        If .iva105Specified Then lpgRespuestaAjuste.totalesUnificados.iva105 = .iva105
                        If .iva21Specified Then lpgRespuestaAjuste.totalesUnificados.iva21 = .iva21
                        ' Some totals change names on the way: pagoSegunCondicion becomes
                        ' pagoSCondicion, subtotalCredDeb becomes subTotalDebCred and
                        ' totalBasePercepciones becomes totalBaseDeducciones.
                        If .pagoSegunCondicionSpecified Then lpgRespuestaAjuste.totalesUnificados.pagoSCondicion = .pagoSegunCondicion
                        If .subtotalGeneralSpecified Then lpgRespuestaAjuste.totalesUnificados.subTotalGeneral = .subtotalGeneral
                        If .subtotalCredDebSpecified Then lpgRespuestaAjuste.totalesUnificados.subTotalDebCred = .subtotalCredDeb
                        If .totalBasePercepcionesSpecified Then lpgRespuestaAjuste.totalesUnificados.totalBaseDeducciones = .totalBasePercepciones
                    End With
                End If
            Catch ex5 As Exception
                ' Any exception from building, saving, sending or copying ends the call with error
                ' 7. Fields filled before the exception keep their values.
                strUltimoMensajeError = ex5.Message
                iUltimoNumeroError = 7
                Return False
            End Try
        ElseIf lsgLicenciaValida Then
            ' The live branch mirrors the test one step for step, using the lpgAFIP types,
            ' lsgPercepcionesReal, lpgCargarErroresReal and lsgRespuestaAjusteReal.
            Dim lpgAut As New lpgAFIP.LpgAuthType
            Try
                lpgAut.cuit = cuit
                lpgAut.token = lpgtoken
                lpgAut.sign = lpgSign
            Catch ex1 As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex1.Message
                Return False
            End Try
            Try
                ' The live service address comes from lpgDireccionServicioURL.
                Dim objWSLgp As New lpgAFIP.LpgService
                objWSLgp.Url = lpgDireccionServicioURL
                If ProxyUserName <> "" Then objWSLgp.Proxy = proxydatos()
                Dim objreqCredito As lpgAFIP.LsgAjusteBaseReqType = Nothing
                Dim objreqDebito As lpgAFIP.LsgAjusteBaseReqType = Nothing
                If lpgdebitoItemcantidad <> 0 Then
                    lpgImputacion = 1
                    objreqDebito = New lpgAFIP.LsgAjusteBaseReqType
                    objreqDebito.conceptoIva0 = xlpgDebito.conceptoImporteIva0
                    objreqDebito.conceptoIva10 = xlpgDebito.conceptoImporteIva105
                    objreqDebito.conceptoIva21 = xlpgDebito.conceptoImporteIva21
                    objreqDebito.datosAdicionales = xlpgDebito.datosadicionales
                    objreqDebito.importeAjustar0 = xlpgDebito.importeAjustarIva0
                    objreqDebito.importeAjustar10 = xlpgDebito.importeAjustarIva105
                    objreqDebito.importeAjustar21 = xlpgDebito.importeAjustarIva21
                    objreqDebito.importeAjustar0Specified = Not xlpgDebito.importeAjustarIva0No
                    objreqDebito.importeAjustar10Specified = Not xlpgDebito.importeAjustarIva105No
                    objreqDebito.importeAjustar21Specified = Not xlpgDebito.importeAjustarIva21No
                    ' Percepciones for live requests come from lsgPercepcionesReal, which reads
                    ' the same counters as the test builder but makes lpgAFIP types.
                    objreqDebito.percepcion = lsgPercepcionesReal()
                End If
                If lpgcreditoItemcantidad <> 0 Then
                    lpgImputacion = -1
                    objreqCredito = New lpgAFIP.LsgAjusteBaseReqType
                    objreqCredito.conceptoIva0 = xlpgCredito.conceptoImporteIva0
                    objreqCredito.conceptoIva10 = xlpgCredito.conceptoImporteIva105
                    objreqCredito.conceptoIva21 = xlpgCredito.conceptoImporteIva21
                    objreqCredito.datosAdicionales = xlpgCredito.datosadicionales
                    objreqCredito.importeAjustar0 = xlpgCredito.importeAjustarIva0
                    objreqCredito.importeAjustar10 = xlpgCredito.importeAjustarIva105
                    objreqCredito.importeAjustar21 = xlpgCredito.importeAjustarIva21
                    objreqCredito.importeAjustar0Specified = Not xlpgCredito.importeAjustarIva0No
                    objreqCredito.importeAjustar10Specified = Not xlpgCredito.importeAjustarIva105No
                    objreqCredito.importeAjustar21Specified = Not xlpgCredito.importeAjustarIva21No
                    objreqCredito.percepcion = lsgPercepcionesReal()
                End If
                lpgImputacion = 0
                Dim objFusion As lpgAFIP.LsgFusionType = Nothing
                If Not (lpgFusionnroActividad = "" Or lpgFusionnroActividad = "0") Then
                    objFusion = New lpgAFIP.LsgFusionType
                    objFusion.nroActividad = lpgFusionnroActividad
                    objFusion.nroIngBrutos = lpgFusionnroIngBrutos
                End If
                ' The debit block is saved under "2." and the credit block under "3.", the same
                ' names as in test mode, so files from a live call replace those from a test call.
                lsgGuardarEnviado(objreqDebito, "2.", "d")
                lsgGuardarEnviado(objreqCredito, "3.", "c")
                Dim lsgat As lpgAFIP.LsgAjustarXCoeContratoReturnType
                ' The argument order and conversions match the test call, so the same overflow and
                ' format exceptions end as error 7.
                lsgat = objWSLgp.lsgAjustarXCoe(lpgAut, CLng(lpgcoeAjustado), CLng(lpgptoEmision), CLng(lpgnroOrden),
                                                CLng(lpgcodLocalidadProcedencia), CShort(CLng(lpgcodProvProcedencia)),
                                                objreqCredito, objreqDebito, objFusion)
                ' Only the live raw reply is set here; lsgRespuestaAjuste stays Nothing from the
                ' reset.
                lsgRespuestaAjusteReal = lsgat
                If lsgat Is Nothing Then Return False
                ' Live errors are loaded through lpgCargarErroresReal, which takes lpgAFIP error
                ' types.
                If Not lsgat.errores Is Nothing Then lpgCargarErroresReal(lsgat.errores, TipoError.Errores)
                If Not lsgat.erroresFormato Is Nothing Then lpgCargarErroresReal(lsgat.erroresFormato, TipoError.ErroresFormato)
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim mySerializer As New XmlSerializer(GetType(lpgAFIP.LsgAjustarXCoeContratoReturnType))
                        Dim myWriter As New StreamWriter(ArchivoXMLRecibido)
                        mySerializer.Serialize(myWriter, lsgat)
                        myWriter.Close()
                    Catch ex4 As Exception
                        strArchivoXMLError = ex4.Message
                    End Try
                End If
                lpgxRespuesta.estado = lsgat.estado
                lpgxRespuesta.numeroContrato = lsgat.nroContrato
                ' The same Specified rules as in test mode decide which reply fields reach
                ' lpgxRespuesta.
                If lsgat.nroOrdenSpecified Then lpgxRespuesta.nroOrden = lsgat.nroOrden
                If lsgat.ptoEmisionSpecified Then lpgxRespuesta.ptoemision = lsgat.ptoEmision
                If lsgat.coeSpecified Then lpgxRespuesta.coe = lsgat.coe
                lpgRespuestaAjusteReal.estado = lsgat.estado
                lpgRespuestaAjusteReal.nroContrato = lsgat.nroContrato
                ' As in test mode, nroOrden is copied without checking nroOrdenSpecified.
                lpgRespuestaAjusteReal.nroOrden = lsgat.nroOrden
                If lsgat.coeSpecified Then lpgRespuestaAjusteReal.coe = lsgat.coe
                If lsgat.ptoEmisionSpecified Then lpgRespuestaAjusteReal.ptoEmision = lsgat.ptoEmision
                If Not lsgat.totalesUnificados Is Nothing Then
                    With lsgat.totalesUnificados
                        ' Totals go to lpgRespuestaAjusteReal, with the same renames and Specified
                        ' checks as the test branch.
                        If .importeNetoSpecified Then lpgRespuestaAjusteReal.totalesUnificados.importeNeto = .importeNeto
                        If .iva105Specified Then lpgRespuestaAjusteReal.totalesUnificados.iva105 = .iva105
                        If .iva21Specified Then lpgRespuestaAjusteReal.totalesUnificados.iva21 = .iva21
                        If .pagoSegunCondicionSpecified Then lpgRespuestaAjusteReal.totalesUnificados.pagoSCondicion = .pagoSegunCondicion
                        If .subtotalGeneralSpecified Then lpgRespuestaAjusteReal.totalesUnificados.subTotalGeneral = .subtotalGeneral
                        If .subtotalCredDebSpecified Then lpgRespuestaAjusteReal.totalesUnificados.subTotalDebCred = .subtotalCredDeb
                        If .totalBasePercepcionesSpecified Then lpgRespuestaAjusteReal.totalesUnificados.totalBaseDeducciones = .totalBasePercepciones
                    End With
                End If
            Catch ex5 As Exception
                ' The live branch reports failures with the same error 7 as the test branch.
                strUltimoMensajeError = ex5.Message
                iUltimoNumeroError = 7
                Return False
            End Try
        End If
    End Function

    ' Saves one adjustment block next to ArchivoXMLEnviado under the names lsgAjustarXContrato
    ' gives them: "2." (debit) or "3." (credit) before the extension, or "d" / "c" appended when
    ' the name has no dot. A block that is Nothing or a failed write saves nothing; the failure
    ' is kept in strArchivoXMLError.
    Private Sub lsgGuardarEnviado(ByVal bloque As Object, ByVal parte As String, ByVal sufijo As String)
        ' Nothing is saved when no sent-file name is set or the block was not built. Because Or
        ' evaluates both sides, both conditions are always checked.
        If ArchivoXMLEnviado = "" Or bloque Is Nothing Then Exit Sub
        Try
            Dim arch As String
            ' The last dot anywhere in the name decides where the part marker goes.
            Dim pospunto As Integer = ArchivoXMLEnviado.LastIndexOf(".")
            If pospunto < 0 Then
                arch = ArchivoXMLEnviado & sufijo
            Else
                ' The marker replaces the dot and is placed before the extension. For example,
                ' "envio.xml" with parte "2." gives "envio" & "2." & "xml" = "envio2.xml"; a name
                ' with no dot, such as "envio", gives "enviod" for debit.
                arch = ArchivoXMLEnviado.Substring(0, pospunto) & parte & ArchivoXMLEnviado.Substring(pospunto + 1)
            End If
            ' The serializer is built from the block's runtime type, so one routine serves both
            ' the lpgAFIPTest and lpgAFIP request types.
            Dim mySerializer As New XmlSerializer(bloque.GetType)
            Dim myWriter As New StreamWriter(arch)
            mySerializer.Serialize(myWriter, bloque)
            myWriter.Close()
        Catch ex4 As Exception
            strArchivoXMLError = ex4.Message
        End Try
    End Sub

    ' The percepciones of one adjustment block, read item by item through lpgIndiceItem as
    ' lsgAjustarXContrato does; Nothing when there are none.
    Private Function lsgPercepcionesTest() As lpgAFIPTest.LsgPercepcionType()
        ' A count of 0 returns Nothing, so the request omits percepciones entirely instead of
        ' sending an empty list.
        If lpgretencionesItemCantidad = 0 Then Return Nothing
        ' The array bound is count - 1, so a count of 2 gives elements 0 and 1.
        Dim percepciones(lpgretencionesItemCantidad - 1) As lpgAFIPTest.LsgPercepcionType
        For x As Integer = 0 To lpgretencionesItemCantidad - 1
            ' lpgIndiceItem is set before each item's properties are read and keeps the last index
            ' after the loop. With 2 items it ends at 1.
            lpgIndiceItem = x
            percepciones(x) = New lpgAFIPTest.LsgPercepcionType
            percepciones(x).alicuota = lpgretencionalicuota
            percepciones(x).baseCalculo = lpgretencionbaseCalculo
            percepciones(x).detalleAclaratoria = lpgretenciondetalleAclaratorio
        Next
        Return percepciones
    End Function

    Private Function lsgPercepcionesReal() As lpgAFIP.LsgPercepcionType()
        ' The live builder follows the same rules: Nothing for a count of 0, otherwise one element
        ' per item.
        If lpgretencionesItemCantidad = 0 Then Return Nothing
        Dim percepciones(lpgretencionesItemCantidad - 1) As lpgAFIP.LsgPercepcionType
        For x As Integer = 0 To lpgretencionesItemCantidad - 1
            ' As in the test builder, lpgIndiceItem moves to each item before its alicuota, base
            ' and detail are read.
            lpgIndiceItem = x
            percepciones(x) = New lpgAFIP.LsgPercepcionType
            percepciones(x).alicuota = lpgretencionalicuota
            percepciones(x).baseCalculo = lpgretencionbaseCalculo
            percepciones(x).detalleAclaratoria = lpgretenciondetalleAclaratorio
        Next
        ' The caller assigns this array to the block's percepcion field and sends it without
        ' changing it.
        Return percepciones
    End Function

End Class
