' Queries a remote settlement web service for one authorized document, identified by emission
' point and order number, and copies the first returned settlement into this instance's shared
' result fields. When Modo is Test the test client and test URL are used; otherwise the production
' client runs only if lsgLicenciaValida is set. Each branch builds credentials, calls the service,
' loads any reported errors, fills lpgxRespuesta and the lpg* properties, writes the PDF if a path
' is configured, and then dumps the raw response to ArchivoXMLRecibido. Callers read the results
' from the instance fields after the call, since the Boolean only reports whether a response
' arrived without an exception. With Option Strict Off, the integer literals assigned to the
' String variable inside the function convert implicitly.
Option Strict Off
Option Explicit On

Partial Public Class Factura

#Region "Variables internas para totales"
#End Region

#Region "VARIABLES para el c獥ino LPG"

#End Region

#Region "Codigo para consulta de CPB autorizados LSG"

    ''' <summary>
    ''' Returns True when the service gave back a non-null response and no exception occurred, even
    ''' if that response carries service or format errors. It returns False after a credential
    ''' failure (code 55), a null response, or any exception while calling or processing (code 66).
    ''' If the mode is not Test and the license flag is false, no call is made and True is returned
    ''' with only the resets applied.
    ''' </summary>
    Friend Function lsgConsultarXNroOrden(ByVal cptoEmision As String, ByVal cNumeroOrden As String) As Boolean

        'Liberamos ultimo mensaje de error


        strUltimoMensajeError = ""
        ' Clears the last error first, so a successful call never reports a stale code or message
        ' from an earlier call.
        iUltimoNumeroError = 0
        'Inicializamos variables

        lsgConsultarXNroOrden = True
        ' Resets the item and error counters, so this call's counts do not add to those of a
        ' previous query.
        lpgListaItemCantidad = 0
        lpgErrorItemCantidad = 0
        ' New instances give each call a fresh response object. Fields not marked as specified by
        ' the service keep the defaults of the new object.
        lpgxRespuesta = New lpgRespuesta
        xlpgLiquidacion = New lpgLiquidacion

        'Inicializamos en 0
        xlpgLiquidacion.campaniaPPal = 0
        ' Zeroes the settlement request object. This function fills none of its fields afterwards.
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

        ' Clears both response holders, so only the one for the branch taken holds this call's
        ' reply and the other stays Nothing.
        lsgRespuestaConsulta = Nothing
        lsgRespuestaConsultaReal = Nothing

        Dim ilngLoop As Int32 = 0

        ' The Test check comes before the license check, so test mode works without a valid
        ' license.
        If Modo = Factura.modoFiscal.Test Then

            Dim itemAuth As New lpgAFIPTest.LpgAuthType
            Dim exError As Exception

            Dim itemLSG As lpgAFIPTest.LsgConsultaReturnType

            'Asignamos los valores de PEM
            Try
                ' Credentials come from the instance's own properties. If any assignment throws,
                ' the call records 55 and the flag check below skips the service call entirely.
                itemAuth.cuit = Me.cuit
                itemAuth.token = Me.lpgtoken
                itemAuth.sign = Me.lpgSign
            Catch exError
                'Error en la asignacion
                iUltimoNumeroError = 55
                strUltimoMensajeError = exError.Message
                lsgConsultarXNroOrden = False
            End Try

            ' Proceeds only when credential assignment succeeded, because the return variable
            ' doubles as the success flag.
            If lsgConsultarXNroOrden = True Then
                itemLSG = Nothing
                Try
                    'Instanciamos al servicio
                    Dim wsLPG As New lpgAFIPTest.LpgService
                    ' The test client is pointed at the configured test URL rather than at the
                    ' endpoint built into the client.
                    wsLPG.Url = lpgDireccionServicioTestURL
                    ' A proxy is assigned only when a proxy user name is configured. Otherwise the
                    ' client keeps its default proxy settings.
                    If ProxyUserName = "" Then
                    Else
                        wsLPG.Proxy = Me.proxydatos()
                    End If

                    Dim imprimirPDF As String
                    Dim bImprimirPDF As Boolean
                    If lpgPDF = "" Then
                        imprimirPDF = 1
                        bImprimirPDF = True
                    Else
                        imprimirPDF = 0
                        bImprimirPDF = False
                    End If

                    ' The emission point and order number are passed to the service exactly as
                    ' received, as strings.
                    itemLSG = wsLPG.lsgConsultarXNroOrden(itemAuth, cptoEmision, cNumeroOrden)
                    ' Stores the raw reply before any checks, so callers can inspect it even when
                    ' later processing throws.
                    lsgRespuestaConsulta = itemLSG
                    ' A null reply counts as failure. The GoTo skips all field copying but still
                    ' reaches the XML dump at Salir.
                    If itemLSG Is Nothing Then
                        lsgConsultarXNroOrden = False
                        GoTo Salir
                    Else
                        lsgConsultarXNroOrden = True
                    End If
                    ' Service-side and format errors go to the error list through
                    ' lpgCargarErrores, but they do not change the True return value.
                    If Not (itemLSG.errores Is Nothing) Then
                        'Cargamos el array de errores
                        lpgCargarErrores(itemLSG.errores, TipoError.Errores)
                    End If

                    If Not (itemLSG.erroresFormato Is Nothing) Then
                        'Cargamos el array de errores
                        lpgCargarErrores(itemLSG.erroresFormato, TipoError.ErroresFormato)
                    End If

                    ' Only element 0 is read. An empty array throws on that index, which the Catch
                    ' records as code 66 with a False result.
                    If Not (itemLSG.liquidaciones Is Nothing) Then
                        'Armamos la respuesta

                        'Liquidacion ligada a la venta de granos
                        Me.lpgxRespuesta.nroOrden = itemLSG.liquidaciones(0).autorizacion.nroOrden
                        Me.lpgxRespuesta.ptoemision = itemLSG.liquidaciones(0).autorizacion.ptoEmision.ToString()

                        ' Optional value fields carry a Specified flag. Each one is copied only
                        ' when the service actually sent it, so missing values stay at the
                        ' defaults of the fresh lpgxRespuesta.
                        If (itemLSG.liquidaciones(0).autorizacion.coeSpecified = True) Then
                            Me.lpgxRespuesta.coe = itemLSG.liquidaciones(0).autorizacion.coe
                        End If
                        If (itemLSG.liquidaciones(0).autorizacion.coeAjustadoSpecified = True) Then
                            Me.lpgxRespuesta.coeAjustado = itemLSG.liquidaciones(0).autorizacion.coeAjustado
                        End If
                        If (itemLSG.liquidaciones(0).autorizacion.fechaLiquidacionSpecified = True) Then
                            Me.lpgxRespuesta.fechaLiquidacion = itemLSG.liquidaciones(0).autorizacion.fechaLiquidacion
                        End If
                        If (itemLSG.liquidaciones(0).autorizacion.importeIvaSpecified = True) Then
                            Me.lpgxRespuesta.importeiva = itemLSG.liquidaciones(0).autorizacion.importeIva
                        End If
                        If (itemLSG.liquidaciones(0).autorizacion.operacionConIvaSpecified = True) Then
                            Me.lpgxRespuesta.operacionConIva = itemLSG.liquidaciones(0).autorizacion.operacionConIva
                        End If
                        If (itemLSG.liquidaciones(0).autorizacion.precioOperacionSpecified = True) Then
                            Me.lpgxRespuesta.precioOperacion = itemLSG.liquidaciones(0).autorizacion.precioOperacion
                        End If
                        If (itemLSG.liquidaciones(0).autorizacion.subtotalSpecified = True) Then
                            Me.lpgxRespuesta.subtotal = itemLSG.liquidaciones(0).autorizacion.subtotal
                        End If

                    End If
                    ' AndAlso short-circuits, so element 0's liquidacion is read only when the
                    ' array exists.
                    If Not (itemLSG.liquidaciones Is Nothing) AndAlso Not (itemLSG.liquidaciones(0).liquidacion Is Nothing) Then
                        ' Numeric identifiers are turned into strings for the string-typed lpg*
                        ' properties. These properties are not reset at the start, so when no
                        ' liquidacion comes back they keep their previous values.
                        Me.lpgcuitComprador = itemLSG.liquidaciones(0).liquidacion.cuitComprador.ToString()
                        ' Broker fields are optional and are copied only when flagged as
                        ' specified; otherwise the old value remains.
                        If (itemLSG.liquidaciones(0).liquidacion.cuitCorredorSpecified = True) Then
                            Me.lpgcuitCorredor = itemLSG.liquidaciones(0).liquidacion.cuitCorredor.ToString()
                        End If
                        Me.lpgcuitVendedor = itemLSG.liquidaciones(0).liquidacion.cuitVendedor.ToString()
                        Me.lpgdatosadicionales = itemLSG.liquidaciones(0).liquidacion.datosAdicionales
                        ' The date is stored as an eight-digit year-month-day string.
                        Me.lpgfechaPrecioOperacion = itemLSG.liquidaciones(0).liquidacion.fechaPrecioOperacion.ToString("yyyyMMdd")
                        Me.lpgliquidaCorredor = itemLSG.liquidaciones(0).liquidacion.liquidaCorredor.ToString()
                        Me.lpgnroIngBrutoComprador = itemLSG.liquidaciones(0).liquidacion.nroIngBrutoComprador.ToString()
                        If (itemLSG.liquidaciones(0).liquidacion.nroIngBrutoCorredorSpecified = True) Then
                            Me.lpgnroIngBrutoCorredor = itemLSG.liquidaciones(0).liquidacion.nroIngBrutoCorredor.ToString()
                        End If
                        Me.lpgnroIngBrutoVendedor = itemLSG.liquidaciones(0).liquidacion.nroIngBrutoVendedor.ToString()
                        Me.lpgnroOrden = itemLSG.liquidaciones(0).liquidacion.nroOrden.ToString()
                        ' The per-ton operation price is stored in lpgprecioFleteTn, and the
                        ' reference price and net weight follow in the same way.
                        Me.lpgprecioFleteTn = itemLSG.liquidaciones(0).liquidacion.precioOperacionTn
                        Me.lpgprecioRefTn = itemLSG.liquidaciones(0).liquidacion.precioReferenciaTn
                        Me.lpgpesonetosincertificado = itemLSG.liquidaciones(0).liquidacion.pesoNetoEnTn
                        Me.lpgcampaniaPPal = itemLSG.liquidaciones(0).liquidacion.campania.ToString()
                    End If
                    ' The empty Then branch leaves the adjustment-related fields untouched when
                    ' there is no array or element 0 has no ajuste.
                    If itemLSG.liquidaciones Is Nothing OrElse itemLSG.liquidaciones(0).ajuste Is Nothing Then

                    Else
                        ' When an adjustment exists, fixed values are set for imputation and the
                        ' IVA concepts, and the adjustment type is copied from the reply.
                        Me.lpgImputacion = 1
                        Me.lpgconceptoImporteIva0 = 0
                        Me.lpgconceptoImporteIva105 = ""
                        Me.lpgconceptoImporteIva21 = ""
                        Me.lpgTipoAjuste = itemLSG.liquidaciones(0).ajuste.tipoAjuste
                    End If

                    ' Or evaluates both sides, which is harmless here because itemLSG is known to
                    ' be non-null. The file is written only when a path is set and PDF bytes
                    ' arrived.
                    If lpgPDF = "" Or itemLSG.pdf Is Nothing Then
                    Else
                        ' WriteAllBytes overwrites any existing file at lpgPDF. A failure here is
                        ' caught below and turns the whole result into False.
                        IO.File.WriteAllBytes(lpgPDF, itemLSG.pdf)
                    End If

                Catch ex As Exception
                    ' Any exception from the call, the field copying or the PDF write ends up
                    ' here, replacing the result with False and code 66.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    lsgConsultarXNroOrden = False
                End Try
' Reached both by normal flow and by the null-response jump, so the XML dump runs in every case
' where the service was called.
Salir:

                'Generación de archivo XML que trae la informacion de respuesta
                If Not (Me.ArchivoXMLRecibido = "") Then
                    ' The serializer is built for the test response type. It must match the client
                    ' used in this branch, or serialization fails.
                    Try
                        Dim serializer As _
                          New System.Xml.Serialization.XmlSerializer(GetType(lpgAFIPTest.LsgConsultaReturnType))
                        ' StreamWriter on a path overwrites the file, so each call leaves only the
                        ' latest response.
                        Dim writer As New System.IO.StreamWriter(Me.ArchivoXMLRecibido)
                        serializer.Serialize(writer, itemLSG)
                        writer.Close()
                    Catch archivoError As Exception
                        ' Serialization problems are kept in a separate message and affect neither
                        ' the return value nor strUltimoMensajeError.
                        strArchivoXMLError = archivoError.Message
                    End Try
                End If

            End If
        ElseIf lsgLicenciaValida Then
            ' The production branch mirrors the test branch step by step, but uses the production
            ' client types, lpgDireccionServicioURL, lsgRespuestaConsultaReal and
            ' lpgCargarErroresReal.
            Dim itemAuth As New lpgAFIP.LpgAuthType
            Dim exError As Exception

            Dim itemLSG As lpgAFIP.LsgConsultaReturnType

            'Asignamos los valores de PEM
            Try
                ' A credential assignment failure again records 55 and blocks the service call.
                itemAuth.cuit = Me.cuit
                itemAuth.token = Me.lpgtoken
                itemAuth.sign = Me.lpgSign
            Catch exError
                'Error en la asignacion
                iUltimoNumeroError = 55
                strUltimoMensajeError = exError.Message
                lsgConsultarXNroOrden = False
            End Try

            If lsgConsultarXNroOrden = True Then
                itemLSG = Nothing
                Try
                    'Instanciamos al servicio
                    Dim wsLPG As New lpgAFIP.LpgService
                    ' Points the production client at the configured production URL.
                    wsLPG.Url = lpgDireccionServicioURL
                    If ProxyUserName = "" Then
                    Else
                        wsLPG.Proxy = Me.proxydatos()
                    End If

                    Dim imprimirPDF As String
                    Dim bImprimirPDF As Boolean
                    If lpgPDF = "" Then
                        imprimirPDF = 1
                        bImprimirPDF = True
                    Else
                        imprimirPDF = 0
                        bImprimirPDF = False
                    End If

                    itemLSG = wsLPG.lsgConsultarXNroOrden(itemAuth, cptoEmision, cNumeroOrden)
                    ' The production reply goes to its own holder, so lsgRespuestaConsulta stays
                    ' Nothing after a production call.
                    lsgRespuestaConsultaReal = itemLSG
                    ' A null reply jumps to SalirR, still producing the XML dump.
                    If itemLSG Is Nothing Then
                        lsgConsultarXNroOrden = False
                        GoTo SalirR
                    Else
                        lsgConsultarXNroOrden = True
                    End If
                    ' Errors go through lpgCargarErroresReal, which is the production counterpart
                    ' of the test loader.
                    If Not (itemLSG.errores Is Nothing) Then
                        'Cargamos el array de errores
                        lpgCargarErroresReal(itemLSG.errores, TipoError.Errores)
                    End If

                    If Not (itemLSG.erroresFormato Is Nothing) Then
                        'Cargamos el array de errores
                        lpgCargarErroresReal(itemLSG.erroresFormato, TipoError.ErroresFormato)
                    End If

                    ' As in the test branch, only element 0 is used, and an empty array ends in
                    ' the Catch with code 66.
                    If Not (itemLSG.liquidaciones Is Nothing) Then
                        'Armamos la respuesta

                        'Liquidacion ligada a la venta de granos
                        Me.lpgxRespuesta.nroOrden = itemLSG.liquidaciones(0).autorizacion.nroOrden
                        Me.lpgxRespuesta.ptoemision = itemLSG.liquidaciones(0).autorizacion.ptoEmision.ToString()

                        ' Each optional authorization value is copied only when its Specified flag
                        ' is set.
                        If (itemLSG.liquidaciones(0).autorizacion.coeSpecified = True) Then
                            Me.lpgxRespuesta.coe = itemLSG.liquidaciones(0).autorizacion.coe
                        End If
                        If (itemLSG.liquidaciones(0).autorizacion.coeAjustadoSpecified = True) Then
                            Me.lpgxRespuesta.coeAjustado = itemLSG.liquidaciones(0).autorizacion.coeAjustado
                        End If
                        If (itemLSG.liquidaciones(0).autorizacion.fechaLiquidacionSpecified = True) Then
                            Me.lpgxRespuesta.fechaLiquidacion = itemLSG.liquidaciones(0).autorizacion.fechaLiquidacion
                        End If
                        If (itemLSG.liquidaciones(0).autorizacion.importeIvaSpecified = True) Then
                            Me.lpgxRespuesta.importeiva = itemLSG.liquidaciones(0).autorizacion.importeIva
                        End If
                        If (itemLSG.liquidaciones(0).autorizacion.operacionConIvaSpecified = True) Then
                            Me.lpgxRespuesta.operacionConIva = itemLSG.liquidaciones(0).autorizacion.operacionConIva
                        End If
                        If (itemLSG.liquidaciones(0).autorizacion.precioOperacionSpecified = True) Then
                            Me.lpgxRespuesta.precioOperacion = itemLSG.liquidaciones(0).autorizacion.precioOperacion
                        End If
                        If (itemLSG.liquidaciones(0).autorizacion.subtotalSpecified = True) Then
                            Me.lpgxRespuesta.subtotal = itemLSG.liquidaciones(0).autorizacion.subtotal
                        End If

                    End If
                    ' Settlement details are copied only when element 0 has a liquidacion;
                    ' otherwise the lpg* properties keep earlier values.
                    If Not (itemLSG.liquidaciones Is Nothing) AndAlso Not (itemLSG.liquidaciones(0).liquidacion Is Nothing) Then
                        Me.lpgcuitComprador = itemLSG.liquidaciones(0).liquidacion.cuitComprador.ToString()
                        If (itemLSG.liquidaciones(0).liquidacion.cuitCorredorSpecified = True) Then
                            Me.lpgcuitCorredor = itemLSG.liquidaciones(0).liquidacion.cuitCorredor.ToString()
                        End If
                        Me.lpgcuitVendedor = itemLSG.liquidaciones(0).liquidacion.cuitVendedor.ToString()
                        Me.lpgdatosadicionales = itemLSG.liquidaciones(0).liquidacion.datosAdicionales
                        Me.lpgfechaPrecioOperacion = itemLSG.liquidaciones(0).liquidacion.fechaPrecioOperacion.ToString("yyyyMMdd")
                        Me.lpgliquidaCorredor = itemLSG.liquidaciones(0).liquidacion.liquidaCorredor.ToString()
                        Me.lpgnroIngBrutoComprador = itemLSG.liquidaciones(0).liquidacion.nroIngBrutoComprador.ToString()
                        If (itemLSG.liquidaciones(0).liquidacion.nroIngBrutoCorredorSpecified = True) Then
                            Me.lpgnroIngBrutoCorredor = itemLSG.liquidaciones(0).liquidacion.nroIngBrutoCorredor.ToString()
                        End If
                        Me.lpgnroIngBrutoVendedor = itemLSG.liquidaciones(0).liquidacion.nroIngBrutoVendedor.ToString()
                        Me.lpgnroOrden = itemLSG.liquidaciones(0).liquidacion.nroOrden.ToString()
                        Me.lpgprecioFleteTn = itemLSG.liquidaciones(0).liquidacion.precioOperacionTn
                        Me.lpgprecioRefTn = itemLSG.liquidaciones(0).liquidacion.precioReferenciaTn
                        Me.lpgpesonetosincertificado = itemLSG.liquidaciones(0).liquidacion.pesoNetoEnTn
                        Me.lpgcampaniaPPal = itemLSG.liquidaciones(0).liquidacion.campania.ToString()
                    End If
                    ' Adjustment fields are set only when element 0 carries an ajuste.
                    If itemLSG.liquidaciones Is Nothing OrElse itemLSG.liquidaciones(0).ajuste Is Nothing Then

                    Else
                        Me.lpgImputacion = 1
                        Me.lpgconceptoImporteIva0 = 0
                        Me.lpgconceptoImporteIva105 = ""
                        Me.lpgconceptoImporteIva21 = ""
                        Me.lpgTipoAjuste = itemLSG.liquidaciones(0).ajuste.tipoAjuste
                    End If

                    ' The PDF is saved only when a target path exists and bytes were returned.
                    If lpgPDF = "" Or itemLSG.pdf Is Nothing Then
                    Else
                        IO.File.WriteAllBytes(lpgPDF, itemLSG.pdf)
                    End If

                Catch ex As Exception
                    ' Code 66 marks any failure during the production call or processing.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    lsgConsultarXNroOrden = False
                End Try
' Label for the null-response jump, placed before the XML dump so the dump always runs after a
' call.
SalirR:

                'Generación de archivo XML que trae la informacion de respuesta
                If Not (Me.ArchivoXMLRecibido = "") Then
                    Try
                        Dim serializer As _
                          New System.Xml.Serialization.XmlSerializer(GetType(lpgAFIP.LsgConsultaReturnType))
                        Dim writer As New System.IO.StreamWriter(Me.ArchivoXMLRecibido)
                        serializer.Serialize(writer, itemLSG)
                        writer.Close()
                    Catch archivoError As Exception
                        ' XML write errors are recorded separately from the main error fields.
                        strArchivoXMLError = archivoError.Message
                    End Try
                End If
            End If

        End If
        ' Returns the flag accumulated through the branches. It is True when neither branch ran.
        Return lsgConsultarXNroOrden

    End Function

#End Region

End Class
