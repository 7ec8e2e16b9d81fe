' Looks up a grain settlement by its COE through a SOAP web service and copies the reply into this
' class's shared fields. Modo picks the service: Test uses the lpgAFIPTest proxy and the test URL;
' otherwise the lpgAFIP proxy and the production URL are used, and only when lsgLicenciaValida is
' True. Both paths run the same steps. They build the auth header, call lsgConsultarXCoe,
' optionally save the returned PDF, load reply errors, and copy fields from the first settlement.
' They can also dump the raw reply as XML. Callers read the outcome from the Boolean result,
' iUltimoNumeroError/strUltimoMensajeError and the lpg* fields.
Option Strict Off
Option Explicit On

Imports System
Imports System.Web.UI
Imports System.Web.UI.WebControls

Imports System.Xml.Serialization
Imports System.IO


Imports System.Security.Cryptography
Imports System.Security.Cryptography.X509Certificates
Imports System.Web.Services.Protocols

Imports Microsoft.VisualBasic
Imports Microsoft.Win32
Partial Public Class Factura

    ''' <summary>
    ''' Returns True when the service answered, even if that answer carries errors. It returns False
    ''' only on an auth failure, a Nothing reply or an exception while reading the reply. When Modo
    ''' is not Test and the licence flag is False, nothing runs and the result stays True.
    ''' </summary>
    Friend Function lsgconsultaxcoe(strCOE As String) As Boolean
        ' Clears the last-error state so that a failure from an earlier call can't leak into this
        ' one's result.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        lsgconsultaxcoe = True
        ' Resets the item and error counters that the error-loading helpers fill.
        lpgListaItemCantidad = 0
        lpgErrorItemCantidad = 0
        ' lpgxRespuesta's fields are assigned later without being created, so assigning Nothing
        ' resets it to default values. Any field that the reply leaves unspecified reads as that
        ' default.
        lpgxRespuesta = Nothing
        ' xlpgLiquidacion's fields are set right after this Nothing, so it is a value type. The
        ' zero assignments that follow make the numeric defaults explicit.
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

        ' Both reply holders are cleared, so after the call at most the one for the active mode
        ' holds a reply.
        lsgRespuestaConsulta = Nothing
        lsgRespuestaConsultaReal = Nothing
        ' The result was already set to True above. If neither branch runs, the function returns
        ' True with nothing fetched.
        If Modo = modoFiscal.Test Then
            Dim lpgAuth As New lpgAFIPTest.LpgAuthType
            ' A failure while filling the auth header records error 55 and turns the result False.
            ' That makes the guard below skip the service call.
            Try
                lpgAuth.cuit = cuit
                lpgAuth.token = lpgtoken
                lpgAuth.sign = lpgSign
            Catch ex As Exception

                iUltimoNumeroError = 55 'error de token/sign		
                strUltimoMensajeError = ex.Message
                lsgconsultaxcoe = False
            End Try
            If lsgconsultaxcoe Then
                Dim lsgConsRet As lpgAFIPTest.LsgConsultaReturnType = Nothing
                Try
                    Dim oService1 As New lpgAFIPTest.LpgService()

                    ' The test branch always targets lpgDireccionServicioTestURL and never the
                    ' production address.
                    oService1.Url = lpgDireccionServicioTestURL
                    ' A proxy is attached only when a proxy user name is configured. With an empty
                    ' name the service object keeps its default connection settings.
                    If ProxyUserName = "" Then
                    Else
                        oService1.Proxy = proxydatos()
                    End If

                    Dim XsiNo As lpgAFIPTest.LpgSiNoType = Nothing

                    Dim LSgpdfVacio As Boolean
                    ' An empty lpgPDF means no PDF is wanted, so the S/N flag is N. A non-empty
                    ' path asks for S.
                    If lpgPDF = "" Then
                        XsiNo = lpgAFIPTest.LpgSiNoType.N
                        LSgpdfVacio = True
                    Else
                        XsiNo = lpgAFIPTest.LpgSiNoType.S
                        LSgpdfVacio = False
                    End If

                    ' The fourth argument is True exactly when a PDF path is set, so it always
                    ' agrees with the S/N flag.
                    lsgConsRet = oService1.lsgConsultarXCoe(lpgAuth, strCOE, XsiNo, Not LSgpdfVacio)
                    ' Keeps the raw test reply so that callers can inspect fields this method does
                    ' not copy.
                    lsgRespuestaConsulta = lsgConsRet
                    ' A Nothing reply leaves the Try at once. The XML dump below still runs and
                    ' serializes Nothing.
                    If lsgConsRet Is Nothing Then
                        lsgconsultaxcoe = False
                        Exit Try
                    End If
                    ' The file is written only when both a path and PDF bytes are present.
                    ' WriteAllBytes replaces any existing file at that path.
                    If lpgPDF = "" Or lsgConsRet.pdf Is Nothing Then
                    Else
                        File.WriteAllBytes(lpgPDF, lsgConsRet.pdf) 'guarda la liquidacion en pdf
                    End If
                    ' Success here means only that a reply arrived. Service-side errors are loaded
                    ' next and do not change the result.
                    lsgconsultaxcoe = True
                    If lsgConsRet.errores IsNot Nothing Then
                        ' The test branch loads errors with lpgCargarErrores. The production
                        ' branch uses lpgCargarErroresReal with the same TipoError tags.
                        lpgCargarErrores(lsgConsRet.errores, TipoError.Errores)
                    End If
                    If lsgConsRet.erroresFormato IsNot Nothing Then
                        lpgCargarErrores(lsgConsRet.erroresFormato, TipoError.ErroresFormato)
                    End If

                    ' A reply without settlements, such as one that carries only errors, skips
                    ' the blocks below.
                    If lsgConsRet.liquidaciones IsNot Nothing AndAlso lsgConsRet.liquidaciones(0).autorizacion IsNot Nothing Then

                        ' Only liquidaciones(0) is read. If the array is empty, the index throws,
                        ' and the Catch below reports error 66.
                        lpgxRespuesta.nroOrden = lsgConsRet.liquidaciones(0).autorizacion.nroOrden
                        lpgxRespuesta.ptoemision = lsgConsRet.liquidaciones(0).autorizacion.ptoEmision.ToString
                        ' Each optional value is copied only when its Specified flag is set.
                        ' Otherwise lpgxRespuesta keeps the default it got from the reset at the
                        ' start.
                        If lsgConsRet.liquidaciones(0).autorizacion.coeSpecified = True Then
                            lpgxRespuesta.coe = lsgConsRet.liquidaciones(0).autorizacion.coe
                        End If
                        If lsgConsRet.liquidaciones(0).autorizacion.coeAjustadoSpecified = True Then
                            lpgxRespuesta.coeAjustado = lsgConsRet.liquidaciones(0).autorizacion.coeAjustado
                        End If
                        If lsgConsRet.liquidaciones(0).autorizacion.fechaLiquidacionSpecified = True Then
                            lpgxRespuesta.fechaLiquidacion = lsgConsRet.liquidaciones(0).autorizacion.fechaLiquidacion
                        End If
                        If lsgConsRet.liquidaciones(0).autorizacion.importeIvaSpecified = True Then
                            lpgxRespuesta.importeiva = lsgConsRet.liquidaciones(0).autorizacion.importeIva
                        End If
                        If lsgConsRet.liquidaciones(0).autorizacion.operacionConIvaSpecified = True Then
                            lpgxRespuesta.operacionConIva = lsgConsRet.liquidaciones(0).autorizacion.operacionConIva
                        End If

                        If lsgConsRet.liquidaciones(0).autorizacion.precioOperacionSpecified = True Then
                            lpgxRespuesta.precioOperacion = lsgConsRet.liquidaciones(0).autorizacion.precioOperacion
                        End If


                        If lsgConsRet.liquidaciones(0).autorizacion.subtotalSpecified = True Then
                            lpgxRespuesta.subtotal = lsgConsRet.liquidaciones(0).autorizacion.subtotal
                        End If


                    End If

                    If lsgConsRet.liquidaciones IsNot Nothing AndAlso lsgConsRet.liquidaciones(0).liquidacion IsNot Nothing Then
                        With lsgConsRet.liquidaciones(0).liquidacion
                            ' None of the lpg* strings assigned in this block are cleared at the
                            ' start. If there is no liquidacion, they keep the values of an
                            ' earlier call.
                            lpgcuitComprador = .cuitComprador.ToString
                            ' The corredor CUIT and gross-income number are copied only when
                            ' specified. They were zeroed with xlpgLiquidacion at the start, so a
                            ' settlement without them reads 0.
                            If .cuitCorredorSpecified Then
                                lpgcuitCorredor = .cuitCorredor.ToString
                            End If
                            lpgxRespuesta.estado = .estado
                            lpgcuitVendedor = .cuitVendedor.ToString
                            lpgdatosadicionales = .datosAdicionales
                            ' The date becomes a compact yyyyMMdd string with no separators; for
                            ' example, month 3 and day 5 end in "0305".
                            lpgfechaPrecioOperacion = .fechaPrecioOperacion.ToString("yyyyMMdd")
                            lpgliquidaCorredor = .liquidaCorredor.ToString
                            lpgnroIngBrutoComprador = .nroIngBrutoComprador.ToString
                            If .nroIngBrutoCorredorSpecified Then
                                lpgnroIngBrutoCorredor = .nroIngBrutoCorredor.ToString
                            End If
                            lpgnroIngBrutoVendedor = .nroIngBrutoVendedor.ToString
                            lpgnroOrden = .nroOrden.ToString
                            ' lpgprecioFleteTn receives the service's precioOperacionTn value, per
                            ' tonne as the service returns it.
                            lpgprecioFleteTn = .precioOperacionTn


                            lpgprecioRefTn = .precioReferenciaTn
                            ' The net weight in tonnes is copied as returned.
                            lpgpesonetosincertificado = .pesoNetoEnTn

                            lpgcampaniaPPal = .campania.ToString
                        End With

                    End If

                    ' lpgImputacion and lpgTipoAjuste are not reset at the start. A reply without
                    ' an ajuste leaves them as they were before the call.
                    If lsgConsRet.liquidaciones IsNot Nothing AndAlso lsgConsRet.liquidaciones(0).ajuste IsNot Nothing Then
                        lpgImputacion = 1
                        lpgTipoAjuste = lsgConsRet.liquidaciones(0).ajuste.tipoAjuste

                    End If
                Catch ex As Exception
                    ' This Catch also covers a failed PDF write. That failure reports error 66 and
                    ' skips the copying steps after it.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66 'error al leer la liquidación de consulta
                    lsgconsultaxcoe = False

                End Try

                ' The dump runs whether the query succeeded or failed. It needs only a non-empty
                ' target path.
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim x As New XmlSerializer(GetType(lpgAFIPTest.LsgConsultaReturnType))
                        Dim writer As New StreamWriter(ArchivoXMLRecibido)
                        ' StreamWriter creates or overwrites the file, so each call keeps only the
                        ' latest reply.
                        x.Serialize(writer, lsgConsRet)
                        writer.Close()
                    Catch ex As Exception

                        ' A dump failure is kept apart in strArchivoXMLError and never changes the
                        ' function's result or the last error.
                        strArchivoXMLError = ex.Message
                    End Try
                End If

            End If
        ElseIf lsgLicenciaValida = True Then


            ' The production branch repeats the test steps with the lpgAFIP proxy types. It uses
            ' the production URL, stores its reply in lsgRespuestaConsultaReal and loads errors
            ' through lpgCargarErroresReal.
            Dim lpgAuth As New lpgAFIP.LpgAuthType
            Try
                lpgAuth.cuit = cuit
                lpgAuth.token = lpgtoken
                lpgAuth.sign = lpgSign
            Catch ex As Exception

                iUltimoNumeroError = 55 'error de token/sign		
                strUltimoMensajeError = ex.Message
                lsgconsultaxcoe = False
            End Try


            If lsgconsultaxcoe Then

                Dim lsgConsRet As lpgAFIP.LsgConsultaReturnType = Nothing

                Try
                    Dim oService1 As New lpgAFIP.LpgService()

                    ' Production calls always go to lpgDireccionServicioURL.
                    oService1.Url = lpgDireccionServicioURL
                    If ProxyUserName = "" Then
                    Else
                        oService1.Proxy = proxydatos()

                    End If
                    Dim LSgpdfVacio As Boolean

                    Dim XsiNo As lpgAFIP.LpgSiNoType = Nothing


                    If lpgPDF = "" Then
                        XsiNo = lpgAFIP.LpgSiNoType.N
                        LSgpdfVacio = True
                    Else
                        XsiNo = lpgAFIP.LpgSiNoType.S
                        LSgpdfVacio = False
                    End If
                    ' As in the test branch, the S/N flag and the Boolean argument both follow
                    ' whether lpgPDF is empty.
                    lsgConsRet = oService1.lsgConsultarXCoe(lpgAuth, strCOE, XsiNo, Not LSgpdfVacio)
                    ' Stored apart from the test reply so that callers can tell which service
                    ' produced it.
                    lsgRespuestaConsultaReal = lsgConsRet

                    If lsgConsRet Is Nothing Then
                        lsgconsultaxcoe = False
                        Exit Try

                    End If
                    If lpgPDF = "" Or lsgConsRet.pdf Is Nothing Then
                    Else
                        File.WriteAllBytes(lpgPDF, lsgConsRet.pdf) 'guarda la liquidacion en pdf
                    End If
                    lsgconsultaxcoe = True
                    If lsgConsRet.errores IsNot Nothing Then
                        ' Loads service errors without changing the True result set just above.
                        lpgCargarErroresReal(lsgConsRet.errores, TipoError.Errores)
                    End If

                    If lsgConsRet.erroresFormato IsNot Nothing Then
                        lpgCargarErroresReal(lsgConsRet.erroresFormato, TipoError.ErroresFormato)
                    End If


                    ' Only the first settlement is read here, and an empty array throws into the
                    ' Catch below with error 66.
                    If lsgConsRet.liquidaciones IsNot Nothing AndAlso lsgConsRet.liquidaciones(0).autorizacion IsNot Nothing Then

                        lpgxRespuesta.nroOrden = lsgConsRet.liquidaciones(0).autorizacion.nroOrden
                        lpgxRespuesta.ptoemision = lsgConsRet.liquidaciones(0).autorizacion.ptoEmision.ToString
                        If lsgConsRet.liquidaciones(0).autorizacion.coeSpecified = True Then
                            lpgxRespuesta.coe = lsgConsRet.liquidaciones(0).autorizacion.coe
                        End If
                        If lsgConsRet.liquidaciones(0).autorizacion.coeAjustadoSpecified = True Then
                            lpgxRespuesta.coeAjustado = lsgConsRet.liquidaciones(0).autorizacion.coeAjustado
                        End If
                        If lsgConsRet.liquidaciones(0).autorizacion.fechaLiquidacionSpecified = True Then
                            lpgxRespuesta.fechaLiquidacion = lsgConsRet.liquidaciones(0).autorizacion.fechaLiquidacion
                        End If
                        If lsgConsRet.liquidaciones(0).autorizacion.importeIvaSpecified = True Then
                            lpgxRespuesta.importeiva = lsgConsRet.liquidaciones(0).autorizacion.importeIva
                        End If
                        If lsgConsRet.liquidaciones(0).autorizacion.operacionConIvaSpecified = True Then
                            lpgxRespuesta.operacionConIva = lsgConsRet.liquidaciones(0).autorizacion.operacionConIva
                        End If

                        If lsgConsRet.liquidaciones(0).autorizacion.precioOperacionSpecified = True Then
                            lpgxRespuesta.precioOperacion = lsgConsRet.liquidaciones(0).autorizacion.precioOperacion
                        End If


                        If lsgConsRet.liquidaciones(0).autorizacion.subtotalSpecified = True Then
                            lpgxRespuesta.subtotal = lsgConsRet.liquidaciones(0).autorizacion.subtotal
                        End If


                    End If
                    ' The same copy as in the test branch. Fields whose Specified flag is off keep
                    ' their previous values.
                    If lsgConsRet.liquidaciones IsNot Nothing AndAlso lsgConsRet.liquidaciones(0).liquidacion IsNot Nothing Then
                        With lsgConsRet.liquidaciones(0).liquidacion
                            lpgcuitComprador = .cuitComprador.ToString
                            If .cuitCorredorSpecified Then
                                lpgcuitCorredor = .cuitCorredor.ToString
                            End If
                            lpgxRespuesta.estado = .estado
                            lpgcuitVendedor = .cuitVendedor.ToString
                            lpgdatosadicionales = .datosAdicionales
                            lpgfechaPrecioOperacion = .fechaPrecioOperacion.ToString("yyyyMMdd")
                            lpgliquidaCorredor = .liquidaCorredor.ToString
                            lpgnroIngBrutoComprador = .nroIngBrutoComprador.ToString
                            If .nroIngBrutoCorredorSpecified Then
                                lpgnroIngBrutoCorredor = .nroIngBrutoCorredor.ToString
                            End If
                            lpgnroIngBrutoVendedor = .nroIngBrutoVendedor.ToString
                            lpgnroOrden = .nroOrden.ToString
                            lpgprecioFleteTn = .precioOperacionTn


                            lpgprecioRefTn = .precioReferenciaTn
                            lpgpesonetosincertificado = .pesoNetoEnTn

                            lpgcampaniaPPal = .campania.ToString
                        End With


                    End If
                    ' An adjustment sets lpgImputacion to 1 and copies tipoAjuste here too.
                    If lsgConsRet.liquidaciones IsNot Nothing AndAlso lsgConsRet.liquidaciones(0).ajuste IsNot Nothing Then
                        lpgImputacion = 1
                        lpgTipoAjuste = lsgConsRet.liquidaciones(0).ajuste.tipoAjuste

                    End If
                Catch ex As Exception
                    ' Any exception after the call, including a PDF write error, ends the copying
                    ' and returns False with code 66.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66 'error al leer la liquidación de consulta
                    lsgconsultaxcoe = False

                End Try

                ' Runs even after a failed or Nothing reply, and writes over the target file each
                ' time.
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim x As New XmlSerializer(GetType(lpgAFIP.LsgConsultaReturnType))
                        Dim writer As New StreamWriter(ArchivoXMLRecibido)
                        x.Serialize(writer, lsgConsRet)
                        writer.Close()
                    Catch ex As Exception

                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If
        End If
    End Function
End Class
