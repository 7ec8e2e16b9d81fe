' Both functions call the grain settlement web service of AFIP through generated SOAP proxies,
' lpgAFIPTest when Modo is Test and lpgAFIP otherwise, and hand the outcome back mostly through
' fields of Factura rather than through the return value. Each call runs in the same order: clear
' the shared result and error state, build the auth header from cuit, lpgtoken and lpgSign, call
' the service, load any returned errors through lpgCargarErrores or lpgCargarErroresReal, then
' copy the first settlement or the unified adjustment into lpgxRespuesta and related fields. The
' Boolean result is False on error code 55 (the auth header could not be filled) or 66 (the call
' or its processing threw), or when the service returned Nothing. Errors that the service itself
' reports leave the result True. When ArchivoXMLRecibido is set, the raw response is also
' serialized to that file.
Option Strict Off
Option Explicit On

Imports System.IO

Partial Public Class Factura

#Region "comun"

#Region "Variables comunes"
    '/////////////////////////////////////////////////////////////////////////////////////////////
    '/////////////////////////////////////////////////////////////////////////////////////////////
    '/////////////FUNCIONES / TAREAS COMUNES A TODOS LOS  SERVICIOS///////////////////////////////
    '/////////////////////////////////////////////////////////////////////////////////////////////
    '/////////////////////////////////////////////////////////////////////////////////////////////

#End Region
#End Region

#Region "lpg (liquidar granos)"

    ''' <summary>
    ''' Sends a COE, a contract number, the buyer, seller and broker CUITs and a grain code to
    ''' lsgAsociarAContrato, then reads the first returned settlement into lpgxRespuesta and the
    ''' lpg* fields. Returns True when a non-Nothing response is handled without an exception, so
    ''' callers must still inspect the loaded error list to learn whether the service accepted the
    ''' request.
    ''' </summary>
    Friend Function lsgasociarcontrato(ByVal cCoe As String, ByVal cnroContrato As String, ByVal cuitComprador As String, ByVal cuitVendedor As String, ByVal cuitCorredor As String, ByVal codGrano As String) As Boolean

        ' Clears the last error first, so a message left by an earlier call is not mistaken for a
        ' failure of this one.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0

        Dim bRetorno As Boolean
        bRetorno = True

        ' Both item counters are zeroed before this call's errors are loaded.
        lpgListaItemCantidad = 0
        lpgErrorItemCantidad = 0

        ' lpgxRespuesta is cleared so that a response without autorizacion does not leave values
        ' from a previous call in place.
        lpgxRespuesta = Nothing


        ' xlpgLiquidacion is reset and its numeric fields zeroed. Nothing later in this method
        ' fills it, so afterwards it holds only these zeros.
        xlpgLiquidacion = Nothing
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

        Dim cantidaditems As Integer
        cantidaditems = 0

        ' Test mode uses the lpgAFIPTest proxy types and the test URL. Every other mode takes the
        ' production branch below, which also requires lsgLicenciaValida.
        If Me.Modo = modoFiscal.Test Then
            Dim xlpgAuth As New lpgAFIPTest.LpgAuthType
            ' Filling the auth header is guarded. If it fails, the error code is 55 and the
            ' service is never called.
            Try
                xlpgAuth.cuit = Me.cuit
                xlpgAuth.token = Me.lpgtoken
                xlpgAuth.sign = Me.lpgSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bRetorno = False
            End Try

            If bRetorno Then

                Dim xLiq As lpgAFIPTest.LsgConsultaReturnType = Nothing


                Try
                    Dim xlpgService As New lpgAFIPTest.LpgService
                    xlpgService.Url = Me.lpgDireccionServicioTestURL

                    ' A proxy is attached only when a proxy user name is configured. Otherwise the
                    ' service object keeps its default proxy settings.
                    If Me.ProxyUserName = "" Then

                    Else
                        xlpgService.Proxy = proxydatos()
                    End If


                    Dim silaquidacorredor As Boolean

                    ' The broker-settles flag is False only when the broker CUIT is exactly the
                    ' text "0". Any other text, including an empty string, sets it to True.
                    If cuitCorredor = "0" Then
                        silaquidacorredor = False
                    Else
                        silaquidacorredor = True
                    End If

                    Dim xlngcuitcomprador As Long
                    Dim xlngcuitcorredor As Long
                    Dim xlngcuitvendedor As Long
                    Dim xlngcoe As Long

                    ' With Option Strict Off these lines convert the strings to Long implicitly.
                    ' Empty or non-numeric text throws here, which the outer Catch records as
                    ' error 66 before any request is sent.
                    xlngcuitcomprador = cuitComprador
                    xlngcuitvendedor = cuitVendedor
                    xlngcuitcorredor = cuitCorredor

                    xlngcoe = cCoe

                    ' The contract number and the grain code go to the service as strings,
                    ' unchanged. The COE and the CUITs go as Long values.
                    xLiq = xlpgService.lsgAsociarAContrato(xlpgAuth, xlngcoe, cnroContrato, xlngcuitcomprador, xlngcuitvendedor, xlngcuitcorredor, silaquidacorredor, codGrano)
                    ' Exit Try skips all response handling. Control still reaches the XML dump
                    ' below, which then serializes Nothing.
                    If xLiq Is Nothing Then
                        bRetorno = False

                        Exit Try
                    Else
                        bRetorno = True
                    End If


                    ' Loading the service errors does not change bRetorno. A response that carries
                    ' only errors still makes the function return True.
                    If Not xLiq.errores Is Nothing Then
                        Me.lpgCargarErrores(xLiq.errores, TipoError.Errores)
                    End If
                    If Not xLiq.erroresFormato Is Nothing Then
                        Me.lpgCargarErrores(xLiq.erroresFormato, TipoError.ErroresFormato)
                    End If


                    ' A reply without settlements, such as one that carries only errors, skips
                    ' the blocks below.
                    If Not xLiq.liquidaciones Is Nothing AndAlso Not xLiq.liquidaciones(0).autorizacion Is Nothing Then

                        ' The adjustment type, operation type, state and contract number are
                        ' blanked because this response does not carry them. Only the order number
                        ' and the emission point are always copied from autorizacion.
                        lpgxRespuesta.codTipoAjuste = ""
                        lpgxRespuesta.codTipoOperacion = ""
                        lpgxRespuesta.estado = ""
                        lpgxRespuesta.nroOrden = xLiq.liquidaciones(0).autorizacion.nroOrden
                        lpgxRespuesta.ptoemision = xLiq.liquidaciones(0).autorizacion.ptoEmision.ToString
                        lpgxRespuesta.numeroContrato = ""

                        ' Each optional value is copied only when its Specified flag is set,
                        ' following the XmlSerializer convention for optional value-type elements.
                        ' If the flag is not set, the field keeps the value it got when
                        ' lpgxRespuesta was cleared.
                        If xLiq.liquidaciones(0).autorizacion.coeSpecified Then
                            lpgxRespuesta.coe = xLiq.liquidaciones(0).autorizacion.coe
                        End If

                        If xLiq.liquidaciones(0).autorizacion.coeAjustadoSpecified Then
                            lpgxRespuesta.coeAjustado = xLiq.liquidaciones(0).autorizacion.coeAjustado
                        End If
                        If xLiq.liquidaciones(0).autorizacion.fechaLiquidacionSpecified Then
                            lpgxRespuesta.fechaLiquidacion = xLiq.liquidaciones(0).autorizacion.fechaLiquidacion
                        End If
                        If xLiq.liquidaciones(0).autorizacion.importeIvaSpecified Then
                            lpgxRespuesta.importeiva = xLiq.liquidaciones(0).autorizacion.importeIva
                        End If

                    ' These three checks still belong to the autorizacion If above and run only
                    ' when that block runs.
                    If xLiq.liquidaciones(0).autorizacion.operacionConIvaSpecified Then
                        lpgxRespuesta.operacionConIva = xLiq.liquidaciones(0).autorizacion.operacionConIva
                    End If

                    If xLiq.liquidaciones(0).autorizacion.precioOperacionSpecified Then
                        lpgxRespuesta.precioOperacion = xLiq.liquidaciones(0).autorizacion.precioOperacion
                    End If
                    If xLiq.liquidaciones(0).autorizacion.subtotalSpecified Then
                        lpgxRespuesta.subtotal = xLiq.liquidaciones(0).autorizacion.subtotal
                    End If
                    End If


                    ' Only element 0 is read, and any further settlements are ignored. An empty
                    ' but non-Nothing array throws IndexOutOfRange here and ends as error 66.
                    If Not xLiq.liquidaciones Is Nothing AndAlso Not xLiq.liquidaciones(0).liquidacion Is Nothing Then

                        lpgcodPuerto = xLiq.liquidaciones(0).liquidacion.codPuerto
                        lpgcuitComprador = xLiq.liquidaciones(0).liquidacion.cuitComprador.ToString
                        ' lpgcuitCorredor is not reset by this method. When the broker CUIT is not
                        ' specified, the field keeps whatever an earlier call stored in it.
                        If xLiq.liquidaciones(0).liquidacion.cuitCorredorSpecified Then
                            lpgcuitCorredor = xLiq.liquidaciones(0).liquidacion.cuitCorredor.ToString
                        End If
                        lpgcuitVendedor = xLiq.liquidaciones(0).liquidacion.cuitVendedor.ToString

                        lpgdatosadicionales = xLiq.liquidaciones(0).liquidacion.datosAdicionales
                        ' The price date is stored as eight digits with no separators, in year,
                        ' month, day order.
                        lpgfechaPrecioOperacion = xLiq.liquidaciones(0).liquidacion.fechaPrecioOperacion.ToString("yyyyMMdd")
                        lpgliquidaCorredor = xLiq.liquidaciones(0).liquidacion.liquidaCorredor.ToString
                        lpgnroIngBrutoComprador = xLiq.liquidaciones(0).liquidacion.nroIngBrutoComprador.ToString

                        If xLiq.liquidaciones(0).liquidacion.nroIngBrutoCorredorSpecified Then
                            lpgnroIngBrutoCorredor = xLiq.liquidaciones(0).liquidacion.nroIngBrutoCorredor.ToString
                        End If

                        lpgnroIngBrutoVendedor = xLiq.liquidaciones(0).liquidacion.nroIngBrutoVendedor.ToString

                        lpgnroOrden = xLiq.liquidaciones(0).liquidacion.nroOrden.ToString
                    End If
                Catch ex As Exception
                    ' Error 66 covers every failure after the auth header is built: conversion,
                    ' network, SOAP fault, or reading the response.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bRetorno = False
                End Try

                ' The dump runs even when the call failed, so xLiq may be Nothing at this point.
                ' The StreamWriter replaces any existing file. A write failure is stored only in
                ' strArchivoXMLError and does not change the return value.
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim sr As StreamWriter
                        Dim xmlserializer As New System.Xml.Serialization.XmlSerializer(GetType(lpgAFIPTest.LsgConsultaReturnType))
                        sr = New System.IO.StreamWriter(ArchivoXMLRecibido)
                        xmlserializer.Serialize(sr, xLiq)
                        sr.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try

                End If
            End If
        Else
            ' Without a valid license the production branch does nothing. The function then
            ' returns True with all result state cleared and no error recorded.
            If lsgLicenciaValida = True Then
                ' Mirrors the test branch but uses the lpgAFIP proxy types, the production URL and
                ' lpgCargarErroresReal.
                Dim xlpgAuth As New lpgAFIP.LpgAuthType
                Try
                    xlpgAuth.cuit = Me.cuit
                    xlpgAuth.token = Me.lpgtoken
                    xlpgAuth.sign = Me.lpgSign
                Catch ex As Exception
                    iUltimoNumeroError = 55
                    strUltimoMensajeError = ex.Message
                    bRetorno = False
                End Try

                If bRetorno Then

                    Dim xLiq As lpgAFIP.LsgConsultaReturnType = Nothing


                    Try
                        Dim xlpgService As New lpgAFIP.LpgService
                        xlpgService.Url = Me.lpgDireccionServicioURL

                        If Me.ProxyUserName = "" Then

                        Else
                            xlpgService.Proxy = proxydatos()
                        End If


                        Dim silaquidacorredor As Boolean

                        ' Same rule as in test mode: only the exact text "0" means the broker does
                        ' not settle.
                        If cuitCorredor = "0" Then
                            silaquidacorredor = False
                        Else
                            silaquidacorredor = True
                        End If

                        Dim xlngcuitcomprador As Long
                        Dim xlngcuitcorredor As Long
                        Dim xlngcuitvendedor As Long
                        Dim xlngcoe As Long

                        xlngcuitcomprador = cuitComprador
                        xlngcuitvendedor = cuitVendedor
                        xlngcuitcorredor = cuitCorredor

                        xlngcoe = cCoe

                        ' The service is called with the same arguments as in test mode, through
                        ' the production proxy.
                        xLiq = xlpgService.lsgAsociarAContrato(xlpgAuth, xlngcoe, cnroContrato, xlngcuitcomprador, xlngcuitvendedor, xlngcuitcorredor, silaquidacorredor, codGrano)
                        ' A Nothing response returns False with no error code set, so
                        ' iUltimoNumeroError stays 0.
                        If xLiq Is Nothing Then
                            bRetorno = False

                            Exit Try
                        Else
                            bRetorno = True
                        End If


                        If Not xLiq.errores Is Nothing Then
                            ' Production responses go through lpgCargarErroresReal because their
                            ' error types come from the lpgAFIP namespace.
                            Me.lpgCargarErroresReal(xLiq.errores, TipoError.Errores)
                        End If
                        If Not xLiq.erroresFormato Is Nothing Then
                            Me.lpgCargarErroresReal(xLiq.erroresFormato, TipoError.ErroresFormato)
                        End If


                        ' Copies the same autorizacion fields as the test branch, under the same
                        ' Specified rules.
                        If Not xLiq.liquidaciones Is Nothing AndAlso Not xLiq.liquidaciones(0).autorizacion Is Nothing Then

                            lpgxRespuesta.codTipoAjuste = ""
                            lpgxRespuesta.codTipoOperacion = ""
                            lpgxRespuesta.estado = ""
                            lpgxRespuesta.nroOrden = xLiq.liquidaciones(0).autorizacion.nroOrden
                            lpgxRespuesta.ptoemision = xLiq.liquidaciones(0).autorizacion.ptoEmision.ToString
                            lpgxRespuesta.numeroContrato = ""

                            If xLiq.liquidaciones(0).autorizacion.coeSpecified Then
                                lpgxRespuesta.coe = xLiq.liquidaciones(0).autorizacion.coe
                            End If

                            If xLiq.liquidaciones(0).autorizacion.coeAjustadoSpecified Then
                                lpgxRespuesta.coeAjustado = xLiq.liquidaciones(0).autorizacion.coeAjustado
                            End If
                            If xLiq.liquidaciones(0).autorizacion.fechaLiquidacionSpecified Then
                                lpgxRespuesta.fechaLiquidacion = xLiq.liquidaciones(0).autorizacion.fechaLiquidacion
                            End If
                            If xLiq.liquidaciones(0).autorizacion.importeIvaSpecified Then
                                lpgxRespuesta.importeiva = xLiq.liquidaciones(0).autorizacion.importeIva
                            End If

                        If xLiq.liquidaciones(0).autorizacion.operacionConIvaSpecified Then
                            lpgxRespuesta.operacionConIva = xLiq.liquidaciones(0).autorizacion.operacionConIva
                        End If

                        If xLiq.liquidaciones(0).autorizacion.precioOperacionSpecified Then
                            lpgxRespuesta.precioOperacion = xLiq.liquidaciones(0).autorizacion.precioOperacion
                        End If
                        If xLiq.liquidaciones(0).autorizacion.subtotalSpecified Then
                            lpgxRespuesta.subtotal = xLiq.liquidaciones(0).autorizacion.subtotal
                        End If
                        End If


                        ' Fills the same lpg* settlement fields as in test mode, again from
                        ' element 0 only.
                        If Not xLiq.liquidaciones Is Nothing AndAlso Not xLiq.liquidaciones(0).liquidacion Is Nothing Then

                            lpgcodPuerto = xLiq.liquidaciones(0).liquidacion.codPuerto
                            lpgcuitComprador = xLiq.liquidaciones(0).liquidacion.cuitComprador.ToString
                            If xLiq.liquidaciones(0).liquidacion.cuitCorredorSpecified Then
                                lpgcuitCorredor = xLiq.liquidaciones(0).liquidacion.cuitCorredor.ToString
                            End If
                            lpgcuitVendedor = xLiq.liquidaciones(0).liquidacion.cuitVendedor.ToString

                            lpgdatosadicionales = xLiq.liquidaciones(0).liquidacion.datosAdicionales
                            lpgfechaPrecioOperacion = xLiq.liquidaciones(0).liquidacion.fechaPrecioOperacion.ToString("yyyyMMdd")
                            lpgliquidaCorredor = xLiq.liquidaciones(0).liquidacion.liquidaCorredor.ToString
                            lpgnroIngBrutoComprador = xLiq.liquidaciones(0).liquidacion.nroIngBrutoComprador.ToString

                            If xLiq.liquidaciones(0).liquidacion.nroIngBrutoCorredorSpecified Then
                                lpgnroIngBrutoCorredor = xLiq.liquidaciones(0).liquidacion.nroIngBrutoCorredor.ToString
                            End If

                            lpgnroIngBrutoVendedor = xLiq.liquidaciones(0).liquidacion.nroIngBrutoVendedor.ToString

                            lpgnroOrden = xLiq.liquidaciones(0).liquidacion.nroOrden.ToString
                        End If
                    Catch ex As Exception
                        ' Any exception in the production call or in reading its response is
                        ' reported as error 66.
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 66
                        bRetorno = False
                    End Try

                    ' Same dump as in test mode, using the production response type for the
                    ' serializer.
                    If ArchivoXMLRecibido <> "" Then
                        Try
                            Dim sr As StreamWriter
                            Dim xmlserializer As New System.Xml.Serialization.XmlSerializer(GetType(lpgAFIP.LsgConsultaReturnType))
                            sr = New System.IO.StreamWriter(ArchivoXMLRecibido)
                            xmlserializer.Serialize(sr, xLiq)
                            sr.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try

                    End If


                End If

            End If
        End If
        ' True means only that a response arrived and was read without an exception.
        ' Service-reported errors have to be checked separately.
        Return bRetorno

    End Function
    ''' <summary>
    ''' Queries an adjustment by its COE through ajusteXCoeConsultar. It can save the returned PDF
    ''' to lpgPDF and copies the unified adjustment into lpgRespuestaAjuste (test) or
    ''' lpgRespuestaAjusteReal (production) and into lpgxRespuesta. Unlike lsgasociarcontrato, the
    ''' production branch does not check lsgLicenciaValida.
    ''' </summary>
    Public Function lpgAjustexCoeConsultar(ByVal cCOE As String) As Boolean
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0

        lpgListaItemCantidad = 0
        lpgErrorItemCantidad = 0

        ' Both stored adjustments are cleared, so after the call only the one matching the current
        ' mode can be non-Nothing.
        lpgRespuestaAjuste = Nothing
        lpgRespuestaAjusteReal = Nothing

        lpgxRespuesta = Nothing

        Dim bRetorno As Boolean
        bRetorno = True

        Dim cantidaditems As Integer
        cantidaditems = 0

        If Me.Modo = modoFiscal.Test Then

            Dim xlpgAuth As New lpgAFIPTest.LpgAuthType
            Try
                xlpgAuth.cuit = Me.cuit
                xlpgAuth.token = Me.lpgtoken
                xlpgAuth.sign = Me.lpgSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bRetorno = False
            End Try
            If bRetorno Then

                Dim xAjuste As lpgAFIPTest.LpgAjusteConsReturnType = Nothing
                Dim bImprimirPDF As Boolean


                Try
                    Dim xlpgService As New lpgAFIPTest.LpgService
                    xlpgService.Url = Me.lpgDireccionServicioTestURL


                    If Me.ProxyUserName = "" Then

                    Else
                        xlpgService.Proxy = proxydatos()
                    End If
                    Dim pdf As lpgAFIPTest.LpgSiNoType
                    Dim xlngCOE As Long

                    ' Implicit conversion of the COE text. Empty or non-numeric text throws and is
                    ' reported as error 66.
                    xlngCOE = cCOE

                    pdf = Nothing
                    ' A PDF is requested only when lpgPDF holds a path. For example, an empty
                    ' lpgPDF sends N and makes bImprimirPDF True, so the last argument is False. A
                    ' path sends S and makes the last argument True.
                    If Me.lpgPDF = "" Then
                        pdf = lpgAFIPTest.LpgSiNoType.N
                        bImprimirPDF = True
                    Else
                        pdf = lpgAFIPTest.LpgSiNoType.S
                        bImprimirPDF = False
                    End If


                    ' The fourth argument is True exactly when a PDF path is set.
                    xAjuste = xlpgService.ajusteXCoeConsultar(xlpgAuth, xlngCOE, pdf, Not bImprimirPDF)
                    If xAjuste Is Nothing Then
                        bRetorno = False

                        Exit Try
                    End If

                    ' Both conditions are checked because Or does not short-circuit. Both are
                    ' simple checks, so nothing fails when the path is empty. The PDF bytes are
                    ' written only when a path is set and the response carries them.
                    If Me.lpgPDF = "" Or xAjuste.pdf Is Nothing Then
                    Else

                        ' WriteAllBytes replaces any existing file. An IO failure is caught below
                        ' as error 66, even though the service call itself succeeded.
                        File.WriteAllBytes(Me.lpgPDF, xAjuste.pdf)

                    End If
                    bRetorno = True


                    ' As in the other method, errors reported by the service are loaded but leave
                    ' bRetorno True.
                    If Not xAjuste.errores Is Nothing Then
                        Me.lpgCargarErrores(xAjuste.errores, TipoError.Errores)
                    End If
                    If Not xAjuste.erroresFormato Is Nothing Then
                        Me.lpgCargarErrores(xAjuste.erroresFormato, TipoError.ErroresFormato)
                    End If


                    If Not xAjuste.ajusteUnificado Is Nothing Then
                        ' The whole unified adjustment is kept so that callers can read fields
                        ' that lpgxRespuesta does not carry.
                        lpgRespuestaAjuste = xAjuste.ajusteUnificado

                        lpgxRespuesta.codTipoOperacion = xAjuste.ajusteUnificado.codTipoOperacion
                        If xAjuste.ajusteUnificado.coeSpecified Then
                            lpgxRespuesta.coe = xAjuste.ajusteUnificado.coe
                        End If
                        ' coeAjustado is taken when it is non-zero or when its Specified flag is
                        ' set. Either condition alone is enough to copy it.
                        If xAjuste.ajusteUnificado.coeAjustado <> 0L Then
                            lpgxRespuesta.coeAjustado = xAjuste.ajusteUnificado.coeAjustado
                        End If
                        lpgxRespuesta.numeroContrato = xAjuste.ajusteUnificado.nroContrato
                        lpgxRespuesta.nroOrden = xAjuste.ajusteUnificado.nroOrden
                        lpgxRespuesta.estado = xAjuste.ajusteUnificado.estado
                        lpgxRespuesta.ptoemision = xAjuste.ajusteUnificado.ptoEmision


                        If xAjuste.ajusteUnificado.coeAjustadoSpecified Then
                            lpgxRespuesta.coeAjustado = xAjuste.ajusteUnificado.coeAjustado
                        End If
                        If xAjuste.ajusteUnificado.coeSpecified Then
                            lpgxRespuesta.coe = xAjuste.ajusteUnificado.coe
                        End If
                        lpgxRespuesta.numeroContrato = xAjuste.ajusteUnificado.nroContrato
                        ' Without totalesUnificados the subtotal is not read here. It is set to 0
                        ' further down.
                        If Not xAjuste.ajusteUnificado.totalesUnificados Is Nothing Then
                        lpgxRespuesta.subtotal = xAjuste.ajusteUnificado.totalesUnificados.subTotalGeneral
                        End If

                        ' The net amount is computed as debit minus credit. For example, a debit
                        ' of 1500 and a credit of 400 give 1100. A credit of 400 with no debit
                        ' gives -400, and neither part gives 0.
                        lpgxRespuesta.totalNetoAPagar = 0
                        If xAjuste.ajusteUnificado.ajusteDebito Is Nothing Then
                        Else

                            ' For a numeric amount, Convert.ToBoolean is True only when the value
                            ' is non-zero, so zero amounts are skipped.
                            If Convert.ToBoolean(xAjuste.ajusteUnificado.ajusteDebito.totalNetoAPagar) Then
                                lpgxRespuesta.totalNetoAPagar = xAjuste.ajusteUnificado.ajusteDebito.totalNetoAPagar
                            End If

                        End If
                        If xAjuste.ajusteUnificado.ajusteCredito Is Nothing Then
                        Else

                            If Convert.ToBoolean(xAjuste.ajusteUnificado.ajusteCredito.totalNetoAPagar) Then
                                ' The credit is subtracted from whatever the debit step left,
                                ' which is 0 when there was no debit.
                                lpgxRespuesta.totalNetoAPagar = lpgxRespuesta.totalNetoAPagar - xAjuste.ajusteUnificado.ajusteCredito.totalNetoAPagar
                            End If

                        End If

                        ' pagoSCondicion is set on the stored adjustment. A response without
                        ' totals leaves the subtotal at 0.
                        If xAjuste.ajusteUnificado.totalesUnificados Is Nothing Then
                            lpgxRespuesta.subtotal = 0
                        Else

                            lpgRespuestaAjuste.totalesUnificados.pagoSCondicion = xAjuste.ajusteUnificado.totalesUnificados.pagoSCondicion

                        End If

                    End If
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bRetorno = False
                End Try

                ' Dumps the response even after a failure, and then xAjuste may be Nothing. A
                ' write error goes only to strArchivoXMLError and does not change the return
                ' value.
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim sr As StreamWriter
                        Dim xmlserializer As New System.Xml.Serialization.XmlSerializer(GetType(lpgAFIPTest.LpgAjusteConsReturnType))
                        sr = New System.IO.StreamWriter(ArchivoXMLRecibido)
                        xmlserializer.Serialize(sr, xAjuste)
                        sr.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try

                End If


            End If
        Else

            ' Production branch. It has the same steps as the test branch but uses the lpgAFIP
            ' types, the production URL and lpgCargarErroresReal.
            Dim xlpgAuth As New lpgAFIP.LpgAuthType
            Try
                xlpgAuth.cuit = Me.cuit
                xlpgAuth.token = Me.lpgtoken
                xlpgAuth.sign = Me.lpgSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bRetorno = False
            End Try

            If bRetorno Then

                Dim xAjuste As lpgAFIP.LpgAjusteConsReturnType = Nothing

                Dim bImprimirPDF As Boolean


                Try
                    Dim xlpgService As New lpgAFIP.LpgService
                    xlpgService.Url = Me.lpgDireccionServicioURL

                    If Me.ProxyUserName = "" Then

                    Else
                        xlpgService.Proxy = proxydatos()
                    End If
                    Dim pdf As lpgAFIP.LpgSiNoType
                    Dim xlngCOE As Long

                    xlngCOE = cCOE

                    pdf = Nothing
                    ' Same rule as in test mode: the PDF is requested only when lpgPDF holds a
                    ' path.
                    If Me.lpgPDF = "" Then
                        pdf = lpgAFIP.LpgSiNoType.N
                        bImprimirPDF = True
                    Else
                        pdf = lpgAFIP.LpgSiNoType.S
                        bImprimirPDF = False
                    End If


                    ' The fourth argument is True exactly when a PDF is requested.
                    xAjuste = xlpgService.ajusteXCoeConsultar(xlpgAuth, xlngCOE, pdf, Not bImprimirPDF)
                    If xAjuste Is Nothing Then
                        bRetorno = False

                        Exit Try
                    End If
                    ' Here bRetorno is set before the PDF is written. A write failure that follows
                    ' still turns it back to False through the Catch.
                    bRetorno = True

                    If Me.lpgPDF = "" Or xAjuste.pdf Is Nothing Then
                    Else

                        ' Overwrites any existing file at lpgPDF. An IO error ends as error 66.
                        File.WriteAllBytes(Me.lpgPDF, xAjuste.pdf)

                    End If


                    If Not xAjuste.errores Is Nothing Then
                        ' Errors and format errors are loaded through the production variant.
                        ' Neither affects the Boolean result.
                        Me.lpgCargarErroresReal(xAjuste.errores, TipoError.Errores)
                    End If
                    If Not xAjuste.erroresFormato Is Nothing Then
                        Me.lpgCargarErroresReal(xAjuste.erroresFormato, TipoError.ErroresFormato)
                    End If


                    If Not xAjuste.ajusteUnificado Is Nothing Then
                        ' In production the adjustment is stored in lpgRespuestaAjusteReal, and
                        ' lpgRespuestaAjuste stays Nothing.
                        lpgRespuestaAjusteReal = xAjuste.ajusteUnificado

                        lpgxRespuesta.codTipoOperacion = xAjuste.ajusteUnificado.codTipoOperacion
                        If xAjuste.ajusteUnificado.coeSpecified Then
                            lpgxRespuesta.coe = xAjuste.ajusteUnificado.coe
                        End If
                        ' As in test mode, coeAjustado is copied when it is non-zero or when its
                        ' Specified flag is set.
                        If xAjuste.ajusteUnificado.coeAjustado <> 0L Then
                            lpgxRespuesta.coeAjustado = xAjuste.ajusteUnificado.coeAjustado
                        End If
                        lpgxRespuesta.numeroContrato = xAjuste.ajusteUnificado.nroContrato
                        lpgxRespuesta.nroOrden = xAjuste.ajusteUnificado.nroOrden
                        lpgxRespuesta.estado = xAjuste.ajusteUnificado.estado
                        lpgxRespuesta.ptoemision = xAjuste.ajusteUnificado.ptoEmision


                        If xAjuste.ajusteUnificado.coeAjustadoSpecified Then
                            lpgxRespuesta.coeAjustado = xAjuste.ajusteUnificado.coeAjustado
                        End If
                        If xAjuste.ajusteUnificado.coeSpecified Then
                            lpgxRespuesta.coe = xAjuste.ajusteUnificado.coe
                        End If
                        lpgxRespuesta.numeroContrato = xAjuste.ajusteUnificado.nroContrato
                        If Not xAjuste.ajusteUnificado.totalesUnificados Is Nothing Then
                        lpgxRespuesta.subtotal = xAjuste.ajusteUnificado.totalesUnificados.subTotalGeneral
                        lpgxRespuesta.subtotal = xAjuste.ajusteUnificado.totalesUnificados.subTotalGeneral
                        End If
                        ' Same debit-minus-credit total as in test mode. A zero amount on either
                        ' side is ignored.
                        lpgxRespuesta.totalNetoAPagar = 0
                        If xAjuste.ajusteUnificado.ajusteDebito Is Nothing Then
                        Else

                            If Convert.ToBoolean(xAjuste.ajusteUnificado.ajusteDebito.totalNetoAPagar) Then
                                lpgxRespuesta.totalNetoAPagar = xAjuste.ajusteUnificado.ajusteDebito.totalNetoAPagar
                            End If

                        End If
                        If xAjuste.ajusteUnificado.ajusteCredito Is Nothing Then
                        Else

                            ' Subtracts a non-zero credit amount from the running total.
                            If Convert.ToBoolean(xAjuste.ajusteUnificado.ajusteCredito.totalNetoAPagar) Then
                                lpgxRespuesta.totalNetoAPagar = lpgxRespuesta.totalNetoAPagar - xAjuste.ajusteUnificado.ajusteCredito.totalNetoAPagar
                            End If

                        End If

                        ' Without totals the subtotal is 0. Otherwise pagoSCondicion is copied
                        ' onto the stored production adjustment.
                        If xAjuste.ajusteUnificado.totalesUnificados Is Nothing Then
                            lpgxRespuesta.subtotal = 0
                        Else

                            lpgRespuestaAjusteReal.totalesUnificados.pagoSCondicion = xAjuste.ajusteUnificado.totalesUnificados.pagoSCondicion

                        End If

                    End If
                Catch ex As Exception
                    ' Every failure after the auth header is built, whether in the call, the PDF
                    ' write or the field copies, is reported as error 66.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bRetorno = False
                End Try

                ' Serializes the production response type to ArchivoXMLRecibido when that path is
                ' set.
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim sr As StreamWriter
                        Dim xmlserializer As New System.Xml.Serialization.XmlSerializer(GetType(lpgAFIP.LpgAjusteConsReturnType))
                        sr = New System.IO.StreamWriter(ArchivoXMLRecibido)
                        xmlserializer.Serialize(sr, xAjuste)
                        sr.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try

                End If


            End If
        End If
        ' True when a response arrived and was read without an exception. The adjustment data is
        ' read from lpgxRespuesta and the stored adjustment fields.
        Return bRetorno

    End Function


#End Region
End Class
