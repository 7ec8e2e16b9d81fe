' Sends a grain quality report for a given COE to the grain-elevator web service and records the
' outcome on shared Factura state. The Modo field picks between the test and production service
' proxies, and production also requires cgLicenciaValida. Each branch builds an auth object from
' cuit, lpgtoken and lpgSign, then sends the calidad object already placed in the plant/deposit
' structure. It loads any returned errors and copies the authorized COE into lpgxRespuesta. Sent
' and received payloads can be written as XML files, and errors are reported through
' strUltimoMensajeError and iUltimoNumeroError alongside the Boolean result.
Option Strict Off
Option Explicit On

Imports System.Security.Cryptography.X509Certificates
Imports System.Web.Services
Imports System.IO
Imports Google.GData.Client
Imports Google.GData.Spreadsheets
Imports WSAFIPFE.clFEXML2
Imports WSAFIPFE.xAFIP
Imports WSAFIPFE.wscdc
Partial Public Class Factura

    'Consulta depositos de elevador de granos
    '22-07-2014 - Nueva Interface WS - Deposito Elevador de granos
    'La respuesta incluye los errores


    Public Function cgInformarCalidad(ByVal strCOE As String) As Boolean

        ' Reset the last-error fields and assume success; later steps only switch the result to
        ' False.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        cgInformarCalidad = True

        ' Clear the item and error counters so that counts from an earlier call don't carry into
        ' this call's error loading.
        lpgListaItemCantidad = 0
        lpgErrorItemCantidad = 0

        ' Both response holders are cleared, so after the call only the one for the current mode
        ' can hold data, and a failed call leaves no stale response from an earlier report.
        xlpgRespuestaCGConsultar = Nothing
        xlpgRespuestaCGConsultarReal = Nothing

        Dim strRespuesta = ""
        Dim cantidadError As Integer = 0

        ' Test mode uses the lpgAFIPTest proxy and the test URL; any other mode goes to production
        ' through lpgAFIP.
        Select Case Modo

            Case Factura.modoFiscal.Test

                Dim oAuth As New lpgAFIPTest.LpgAuthType

                ' Copying the credentials is wrapped so that a failure here gives error 55 and the
                ' check below skips the service call entirely.
                Try
                    oAuth.cuit = cuit
                    oAuth.token = lpgtoken
                    oAuth.sign = lpgSign
                Catch ex As Exception
                    iUltimoNumeroError = 55
                    strUltimoMensajeError = ex.Message
                    cgInformarCalidad = False
                End Try

                If cgInformarCalidad = True Then
                    Try
                        Try
                            '2014-07-23 Cambio por nueva interface WS
                            Dim oServicio As New lpgAFIPTest.LpgService
                            oServicio.Url = lpgDireccionServicioTestURL

                            ' With no proxy user name the service object keeps its default proxy;
                            ' otherwise proxydatos supplies the configured one.
                            If Me.ProxyUserName = "" Then
                            Else
                                oServicio.Proxy = proxydatos()
                            End If
                            Dim lpgnumero As Long

                            ' An empty COE is sent as 0. The assignment relies on Option Strict
                            ' Off for the implicit String to Long conversion, so a non-numeric
                            ' value such as "12A" throws here and ends up as error 66 in the inner
                            ' handler.
                            If strCOE = "" Then
                                strCOE = "0"
                            End If
                            lpgnumero = strCOE

                            ' The quality data is not built here. It must already be filled in on
                            ' xlpgplantadepositoelevador before this call, and whatever calidad
                            ' holds is passed to the service as is.
                            Dim calidad As lpgAFIPTest.CgCalidadType = xlpgplantadepositoelevador.calidad
                            ' Optional trace of the request: the same calidad object is serialized
                            ' to ArchivoXMLEnviado before sending. A write failure only records
                            ' its message in strArchivoXMLError and does not stop the report.
                            If Me.ArchivoXMLEnviado <> "" Then
                                Try
                                    Dim writer As StreamWriter
                                    Dim aSerializer As System.Xml.Serialization.XmlSerializer
                                    aSerializer = New System.Xml.Serialization.XmlSerializer(GetType(lpgAFIPTest.CgCalidadType))
                                    writer = New StreamWriter(Me.ArchivoXMLEnviado)
                                    aSerializer.Serialize(writer, calidad)
                                    writer.Close()
                                Catch ex As Exception
                                    Me.strArchivoXMLError = ex.Message
                                End Try
                            End If

                            xlpgRespuestaCGConsultar = oServicio.cgInformarCalidad(oAuth, lpgnumero, calidad)

                            ' A Nothing response counts as failure, but the jump to the label
                            ' still lets the received-XML trace be written.
                            If xlpgRespuestaCGConsultar Is Nothing Then
                                cgInformarCalidad = False
                                GoTo SalidaCG
                            End If

                            cgInformarCalidad = True

                            ' Business errors and format errors are loaded separately and tagged
                            ' by TipoError, so callers can tell them apart.
                            If Not xlpgRespuestaCGConsultar.errores Is Nothing Then
                                ' código,  descripción
                                lpgCargarErrores(xlpgRespuestaCGConsultar.errores, TipoError.Errores)
                            End If
                            If Not xlpgRespuestaCGConsultar.erroresFormato Is Nothing Then
                                lpgCargarErrores(xlpgRespuestaCGConsultar.erroresFormato, TipoError.ErroresFormato)
                            End If

                            ' The COE is copied into lpgxRespuesta only when the service returns
                            ' an authorization; otherwise lpgxRespuesta.coe keeps whatever it held
                            ' before.
                            If xlpgRespuestaCGConsultar.autorizacion Is Nothing Then

                            Else
                                lpgxRespuesta.coe = xlpgRespuestaCGConsultar.autorizacion.coe
                            End If

                        Catch ex As Exception
                            ' Exceptions raised by the call itself, including the COE conversion
                            ' and network faults, are reported as error 66.
                            strUltimoMensajeError = ex.Message
                            iUltimoNumeroError = 66
                            cgInformarCalidad = False
                        End Try
' Reached both normally and through the GoTo, so the response trace is written whether or not the
' call returned data.
SalidaCG:
                        If Me.ArchivoXMLRecibido <> "" Then
                            Try
                                Dim writer As StreamWriter
                                Dim aSerializer As System.Xml.Serialization.XmlSerializer
                                aSerializer = New System.Xml.Serialization.XmlSerializer(GetType(lpgAFIPTest.CgConsultarReturnType))
                                writer = New StreamWriter(Me.ArchivoXMLRecibido)
                                aSerializer.Serialize(writer, xlpgRespuestaCGConsultar)
                                writer.Close()
                            Catch ex As Exception
                                Me.strArchivoXMLError = ex.Message
                            End Try
                        End If
                    Catch ex As Exception
                        ' The outer handler catches anything that escapes the inner block and the
                        ' trace write, and reports it as error 6.
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 6
                        cgInformarCalidad = False
                    End Try
                End If
            ' The production path repeats the test path step for step, but uses lpgAFIP types,
            ' lpgDireccionServicioURL and the Real fields. A change to one branch usually needs
            ' the matching change in the other.
            Case Else
                'Estoy en produccion, necesito validar la licencia

                If cgLicenciaValida Then

                    Dim oAuth As New lpgAFIP.LpgAuthType

                    Try
                        oAuth.cuit = cuit
                        oAuth.token = lpgtoken
                        oAuth.sign = lpgSign
                    Catch ex As Exception
                        iUltimoNumeroError = 55
                        strUltimoMensajeError = ex.Message
                        cgInformarCalidad = False
                    End Try

                    If cgInformarCalidad = True Then
                        Try
                            Try
                                Dim oServicio As New lpgAFIP.LpgService
                                oServicio.Url = lpgDireccionServicioURL

                                If Me.ProxyUserName = "" Then
                                Else
                                    ' As in test mode, proxydatos is used only when a proxy user
                                    ' name is set.
                                    oServicio.Proxy = proxydatos()
                                End If

                                Dim lpgnumero As Long

                                ' Same COE handling as in test mode: empty becomes 0, and a
                                ' non-numeric value throws and is reported as error 66.
                                If strCOE = "" Then
                                    strCOE = "0"
                                End If
                                lpgnumero = strCOE
                                ' Production reads its quality data from
                                ' xlpgplantadepositoelevadorReal, which must be filled in
                                ' beforehand just like the test structure.
                                Dim calidad As lpgAFIP.CgCalidadType = xlpgplantadepositoelevadorReal.calidad
                                If Me.ArchivoXMLEnviado <> "" Then
                                    Try
                                        Dim writer As StreamWriter
                                        Dim aSerializer As System.Xml.Serialization.XmlSerializer
                                        aSerializer = New System.Xml.Serialization.XmlSerializer(GetType(lpgAFIP.CgCalidadType))
                                        writer = New StreamWriter(Me.ArchivoXMLEnviado)
                                        aSerializer.Serialize(writer, calidad)
                                        writer.Close()
                                    Catch ex As Exception
                                        Me.strArchivoXMLError = ex.Message
                                    End Try
                                End If

                                ' The full production response stays in
                                ' xlpgRespuestaCGConsultarReal, so callers can inspect it after
                                ' the call.
                                xlpgRespuestaCGConsultarReal = oServicio.cgInformarCalidad(oAuth, lpgnumero, calidad)

                                If xlpgRespuestaCGConsultarReal Is Nothing Then
                                    cgInformarCalidad = False
                                    GoTo SalidaCGReal
                                End If

                                cgInformarCalidad = True

                                ' Production errors go through lpgCargarErroresReal because the
                                ' production response types differ from the test proxy's.
                                If Not xlpgRespuestaCGConsultarReal.errores Is Nothing Then
                                    ' código,  descripción
                                    lpgCargarErroresReal(xlpgRespuestaCGConsultarReal.errores, TipoError.Errores)
                                End If
                                If Not xlpgRespuestaCGConsultarReal.erroresFormato Is Nothing Then
                                    lpgCargarErroresReal(xlpgRespuestaCGConsultarReal.erroresFormato, TipoError.ErroresFormato)

                                End If

                                If xlpgRespuestaCGConsultarReal.autorizacion Is Nothing Then

                                Else
                                    ' Production shares lpgxRespuesta with test mode, so callers
                                    ' read the COE from the same place in either mode.
                                    lpgxRespuesta.coe = xlpgRespuestaCGConsultarReal.autorizacion.coe
                                End If

                            Catch ex As Exception
                                strUltimoMensajeError = ex.Message
                                iUltimoNumeroError = 66
                                cgInformarCalidad = False
                            End Try
' As in test mode, the response trace is written after a normal call or after the jump for a
' missing response.
SalidaCGReal:
                            If Me.ArchivoXMLRecibido <> "" Then
                                Try
                                    Dim writer As StreamWriter
                                    Dim aSerializer As System.Xml.Serialization.XmlSerializer
                                    aSerializer = New System.Xml.Serialization.XmlSerializer(GetType(lpgAFIP.CgConsultarReturnType))
                                    writer = New StreamWriter(Me.ArchivoXMLRecibido)
                                    aSerializer.Serialize(writer, xlpgRespuestaCGConsultarReal)
                                    writer.Close()
                                Catch ex As Exception
                                    Me.strArchivoXMLError = ex.Message
                                End Try
                            End If
                        Catch ex As Exception
                            strUltimoMensajeError = ex.Message
                            iUltimoNumeroError = 6
                            cgInformarCalidad = False
                        End Try
                    End If
                Else
                    ' Without a valid license no request is sent; error 66 and this message are
                    ' set for the caller to read.
                    iUltimoNumeroError = 66
                    strUltimoMensajeError = "Licencia no valida para WSCG"
                End If
        End Select

    End Function

End Class
