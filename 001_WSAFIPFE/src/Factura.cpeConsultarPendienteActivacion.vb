' Queries a remote CPE web service for two kinds of pending-activation lists, both keyed by a
' plant code, and for a rail record looked up by operative number. Each function follows the same
' steps. It checks the license and mode, clears the shared error state and earlier response
' fields, and builds an auth object from cuit plus the token and sign already held on the class.
' It then calls the test or production proxy chosen by Modo and stores the response in a
' mode-specific field. Any errors in the response are handed to an error-loading routine, and the
' response can optionally be dumped as XML to ArchivoXMLRecibido. The Boolean result only reports
' whether the call completed; errors that the service reports are read through the loaded error
' state.
Imports System.IO
Imports WSAFIPFEC
Imports System.Xml.Serialization
Imports System.Drawing.Image
Imports System.Drawing.Graphics
Imports System.Security.Cryptography
Imports System.Math
Imports Google.GData.Client
Imports Google.GData.Extensions
Imports Google.GData.Spreadsheets
Imports System.Web
Imports System.Security.Cryptography.X509Certificates
Imports MySql.Data.MySqlClient
Partial Public Class Factura

    ''' <summary>
    ''' Asks the CPE2 service for the pending-activation entries of a plant. The response goes to
    ''' xcpe2ConsultarCPEDGPendienteActivacionRespuesta in Test mode, or to
    ''' xcpe2RealConsultarCPEDGPendienteActivacionRespuesta otherwise. Returns False on a license
    ''' refusal, a failure building the auth object (55), a null response, or an exception during
    ''' the call (66). Otherwise it returns True, even when the response carries errors.
    ''' </summary>
    Function cpeConsultarPendienteActivacion(ByVal cPlanta As String, ByVal cPerfil As String) As Boolean

        ' The gate passes when either license query returns "SI". Otherwise only Fiscal mode is
        ' refused, so Test mode runs without a license. On refusal iUltimoNumeroError keeps
        ' whatever value the previous call left, because it is reset only below.
        If Me.getLicenciaInfo(30, 0) = "SI" Or Me.getLicenciaInfo(34, 0) = "SI" Then
        Else
            If Modo = Factura.modoFiscal.Fiscal Then
                strUltimoMensajeError = getLicenciaMal()
                Return False
            End If
        End If
        Dim bOut As Boolean

        ' Error state is cleared only after the license gate, so from here on every failure path
        ' writes its own number and message.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0


        bOut = True

        ' Resets the shared CPE2 error count before any errors from this request can be loaded
        ' below.
        cpe2ErrorItemCantidad = 0



        ' Both response fields are cleared, so after the call only the field for the current Modo
        ' holds data. A reader of the other field finds Nothing rather than an earlier response.
        xcpe2ConsultarCPEDGPendienteActivacionRespuesta = Nothing

        xcpe2RealConsultarCPEDGPendienteActivacionRespuesta = Nothing

        Dim iComprobanteTipo As Integer = 0

        ' Test mode uses the CPE2TEST proxy types and cpe2DireccionServicioTestURL. Any other Modo
        ' takes the CPE2 branch below, which is otherwise parallel.
        If Modo = Factura.modoFiscal.Test Then

            Dim cceConsultaCPEDGPendienteActAutorizacion As New CPE2TEST.Auth

            ' Credentials come from class state (cuit, cpe2token, cpe2sign) and must be filled
            ' before calling. If assigning them throws, error 55 is set and both the request and
            ' the XML dump are skipped.
            Try
                cceConsultaCPEDGPendienteActAutorizacion.cuitRepresentada = cuit
                cceConsultaCPEDGPendienteActAutorizacion.token = cpe2token
                cceConsultaCPEDGPendienteActAutorizacion.sign = cpe2sign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bOut = False
            End Try

            If bOut = True Then


                Dim cceConsultaCPEDGPendienteActSolicitud As New CPE2TEST.ConsultarCPEDGPendienteActivacionSolicitud


                ' A blank or whitespace-only plant is sent as "0". For example, "  " trims to ""
                ' and becomes "0", while " 12 " is sent untrimmed. cPlanta is ByVal, so the
                ' caller's string is unchanged.
                If cPlanta.Trim = "" Then
                    cPlanta = "0"
                End If
                cceConsultaCPEDGPendienteActSolicitud.planta = cPlanta

                Try
                    Dim CpeServicio As New CPE2TEST.CpeService

                    CpeServicio.Url = cpe2DireccionServicioTestURL


                    ' The proxy is applied only when a proxy user name is set; otherwise the
                    ' service object keeps its default.
                    If ProxyUserName <> "" Then
                        CpeServicio.Proxy = proxydatos()
                    End If

                    ' Zero keeps the service object's default timeout; any other value replaces
                    ' it.
                    If TimeOut <> 0 Then
                        CpeServicio.Timeout = TimeOut
                    End If

                    xcpe2ConsultarCPEDGPendienteActivacionRespuesta = CpeServicio.consultarCPEDGPendienteActivacion(cceConsultaCPEDGPendienteActAutorizacion, cceConsultaCPEDGPendienteActSolicitud)

                    ' A null response jumps straight to Salida and skips error loading. bOut
                    ' becomes False while iUltimoNumeroError stays 0 and the message stays empty.
                    If IsNothing(xcpe2ConsultarCPEDGPendienteActivacionRespuesta) Then
                        bOut = False
                        GoTo Salida : 'error no more analyze
                    End If

                    ' True here means a response arrived, not that the service accepted the query.
                    bOut = True


                    ' Errors reported inside the response are handed to cpe2CargarErrores, and the
                    ' Boolean result stays True.
                    If xcpe2ConsultarCPEDGPendienteActivacionRespuesta.errores Is Nothing = False Then
                        cpe2CargarErrores(xcpe2ConsultarCPEDGPendienteActivacionRespuesta.errores, 0)
                    End If

                Catch ex As Exception
                    ' Any exception from creating the service object or making the call lands here
                    ' with error 66. Flow then falls through to Salida, so the XML dump still runs
                    ' after a failure.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bOut = False
                End Try
Salida:
                ' When a path is configured, the response is serialized to that file, replacing
                ' its contents; after a failure the response is Nothing. A write failure is
                ' recorded only in strArchivoXMLError and does not change the returned value.
                If ArchivoXMLRecibido <> "" Then

                    Try

                        Dim nWriter As System.IO.StreamWriter

                        ' The serializer type must match the response class of the namespace in
                        ' use, so the production branch builds its own serializer with the CPE2
                        ' type.
                        Dim mySerializer As XmlSerializer = New XmlSerializer(GetType(WSAFIPFEC.CPE2TEST.ConsultarCPEDGPendienteActivacionRespuesta))

                        nWriter = New System.IO.StreamWriter(ArchivoXMLRecibido)

                        mySerializer.Serialize(nWriter, xcpe2ConsultarCPEDGPendienteActivacionRespuesta)

                        nWriter.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try

                End If

            End If
        Else

            ' Production branch, which mirrors the test one. It uses the CPE2 types,
            ' cpe2DireccionServicioURL, the xcpe2Real response field and cpe2RealCargarErrores.
            Dim cceConsultaCPEDGPendienteActAutorizacion As New CPE2.Auth

            Try
                cceConsultaCPEDGPendienteActAutorizacion.cuitRepresentada = cuit
                cceConsultaCPEDGPendienteActAutorizacion.token = cpe2token
                cceConsultaCPEDGPendienteActAutorizacion.sign = cpe2sign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bOut = False
            End Try

            If bOut = True Then


                Dim cceConsultaCPEDGPendienteActSolicitud As New CPE2.ConsultarCPEDGPendienteActivacionSolicitud


                ' Same rule as in the test branch: a blank plant is sent as "0".
                If cPlanta.Trim = "" Then
                    cPlanta = "0"
                End If
                cceConsultaCPEDGPendienteActSolicitud.planta = cPlanta

                Try
                    Dim CpeServicio As New CPE2.CpeService

                    CpeServicio.Url = cpe2DireccionServicioURL


                    If ProxyUserName <> "" Then
                        CpeServicio.Proxy = proxydatos()
                    End If
                    If TimeOut <> 0 Then
                        CpeServicio.Timeout = TimeOut
                    End If

                    ' Only the Real field is filled here; the test field stays Nothing from the
                    ' reset above.
                    xcpe2RealConsultarCPEDGPendienteActivacionRespuesta = CpeServicio.consultarCPEDGPendienteActivacion(cceConsultaCPEDGPendienteActAutorizacion, cceConsultaCPEDGPendienteActSolicitud)

                    If IsNothing(xcpe2RealConsultarCPEDGPendienteActivacionRespuesta) Then
                        bOut = False
                        ' Salida2 is a separate label because labels must be unique within one
                        ' procedure. It skips error loading exactly as in the test branch.
                        GoTo Salida2 : 'error no more analyze
                    End If

                    bOut = True


                    If xcpe2RealConsultarCPEDGPendienteActivacionRespuesta.errores Is Nothing = False Then
                        ' Production errors go to cpe2RealCargarErrores, not to the test loader.
                        cpe2RealCargarErrores(xcpe2RealConsultarCPEDGPendienteActivacionRespuesta.errores, 0)
                    End If

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bOut = False
                End Try
Salida2:
                ' Same dump as the test branch, written to the same file path.
                If ArchivoXMLRecibido <> "" Then

                    Try

                        Dim nWriter As System.IO.StreamWriter

                        Dim mySerializer As XmlSerializer = New XmlSerializer(GetType(WSAFIPFEC.CPE2.ConsultarCPEDGPendienteActivacionRespuesta))

                        nWriter = New System.IO.StreamWriter(ArchivoXMLRecibido)

                        mySerializer.Serialize(nWriter, xcpe2RealConsultarCPEDGPendienteActivacionRespuesta)

                        nWriter.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try

                End If

            End If
        End If

        ' bOut is True only when a response arrived and no exception occurred along the way.
        Return (bOut)
    End Function

    ''' <summary>
    ''' Same flow as cpeConsultarPendienteActivacion, but it calls
    ''' consultarCPEEmitidasDestinoDGPendientesActivacion and fills the EmitidasDestino response
    ''' fields. It shares cpe2ErrorItemCantidad, the error codes and ArchivoXMLRecibido, so calling
    ''' it overwrites the error state and any dump file left by the other method.
    ''' </summary>
    Function cpeConsultarEmisionPendienteActivacion(ByVal cPlanta As String, ByVal cPerfil As String) As Boolean

        ' Same license gate: refusal only in Fiscal mode, and iUltimoNumeroError is not reset on
        ' refusal.
        If Me.getLicenciaInfo(30, 0) = "SI" Or Me.getLicenciaInfo(34, 0) = "SI" Then
        Else
            If Modo = Factura.modoFiscal.Fiscal Then
                strUltimoMensajeError = getLicenciaMal()
                Return False
            End If
        End If
        Dim bOut As Boolean

        strUltimoMensajeError = ""
        iUltimoNumeroError = 0


        bOut = True

        cpe2ErrorItemCantidad = 0



        ' Clears both mode-specific response fields before the call, so neither can hold an
        ' earlier result.
        xcpe2ConsultarCPEEmitidasDestinoDGPendientesActivacionRespuesta = Nothing

        xcpe2RealConsultarCPEEmitidasDestinoDGPendientesActivacionRespuesta = Nothing

        Dim iComprobanteTipo As Integer = 0

        If Modo = Factura.modoFiscal.Test Then

            Dim cceConsultaCPEEmitDestDGPendienteActAutorizacion As New CPE2TEST.Auth

            Try
                cceConsultaCPEEmitDestDGPendienteActAutorizacion.cuitRepresentada = cuit
                cceConsultaCPEEmitDestDGPendienteActAutorizacion.token = cpe2token
                cceConsultaCPEEmitDestDGPendienteActAutorizacion.sign = cpe2sign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bOut = False
            End Try

            If bOut = True Then


                Dim cceConsultaCPEEmitDestDGPendienteActSolicitud As New CPE2TEST.ConsultarCPEEmitidasDestinoDGPendientesActivacionSolicitud


                ' A blank plant becomes "0" before being put in the request.
                If cPlanta.Trim = "" Then
                    cPlanta = "0"
                End If
                cceConsultaCPEEmitDestDGPendienteActSolicitud.planta = cPlanta

                Try
                    Dim CpeServicio As New CPE2TEST.CpeService

                    CpeServicio.Url = cpe2DireccionServicioTestURL


                    If ProxyUserName <> "" Then
                        CpeServicio.Proxy = proxydatos()
                    End If

                    If TimeOut <> 0 Then
                        CpeServicio.Timeout = TimeOut
                    End If

                    xcpe2ConsultarCPEEmitidasDestinoDGPendientesActivacionRespuesta = CpeServicio.consultarCPEEmitidasDestinoDGPendientesActivacion(cceConsultaCPEEmitDestDGPendienteActAutorizacion, cceConsultaCPEEmitDestDGPendienteActSolicitud)

                    ' A null response returns False with the error number still 0 and skips error
                    ' loading.
                    If IsNothing(xcpe2ConsultarCPEEmitidasDestinoDGPendientesActivacionRespuesta) Then
                        bOut = False
                        GoTo Salida : 'error no more analyze
                    End If

                    bOut = True


                    If xcpe2ConsultarCPEEmitidasDestinoDGPendientesActivacionRespuesta.errores Is Nothing = False Then
                        ' Service-reported errors are loaded, but the method still returns True.
                        cpe2CargarErrores(xcpe2ConsultarCPEEmitidasDestinoDGPendientesActivacionRespuesta.errores, 0)
                    End If

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bOut = False
                End Try
Salida:
                ' Reached after success, a null response or an exception; the dump is attempted in
                ' every case where the auth step succeeded.
                If ArchivoXMLRecibido <> "" Then

                    Try

                        Dim nWriter As System.IO.StreamWriter

                        Dim mySerializer As XmlSerializer = New XmlSerializer(GetType(WSAFIPFEC.CPE2TEST.ConsultarCPEEmitidasDestinoDGPendientesActivacionRespuesta))

                        nWriter = New System.IO.StreamWriter(ArchivoXMLRecibido)

                        mySerializer.Serialize(nWriter, xcpe2ConsultarCPEEmitidasDestinoDGPendientesActivacionRespuesta)

                        nWriter.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try

                End If

            End If
        Else

            ' Production branch using the CPE2 types and cpe2DireccionServicioURL.
            Dim cceConsultaCPEEmitDestDGPendienteActAutorizacion As New CPE2.Auth

            Try
                cceConsultaCPEEmitDestDGPendienteActAutorizacion.cuitRepresentada = cuit
                cceConsultaCPEEmitDestDGPendienteActAutorizacion.token = cpe2token
                cceConsultaCPEEmitDestDGPendienteActAutorizacion.sign = cpe2sign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bOut = False
            End Try

            If bOut = True Then


                Dim cceConsultaCPEEmitDestDGPendienteActSolicitud As New CPE2.ConsultarCPEEmitidasDestinoDGPendientesActivacionSolicitud


                If cPlanta.Trim = "" Then
                    cPlanta = "0"
                End If
                cceConsultaCPEEmitDestDGPendienteActSolicitud.planta = cPlanta

                Try
                    Dim CpeServicio As New CPE2.CpeService

                    CpeServicio.Url = cpe2DireccionServicioURL


                    If ProxyUserName <> "" Then
                        CpeServicio.Proxy = proxydatos()
                    End If
                    If TimeOut <> 0 Then
                        CpeServicio.Timeout = TimeOut
                    End If

                    ' The result is stored only in the Real field for production mode.
                    xcpe2RealConsultarCPEEmitidasDestinoDGPendientesActivacionRespuesta = CpeServicio.consultarCPEEmitidasDestinoDGPendientesActivacion(cceConsultaCPEEmitDestDGPendienteActAutorizacion, cceConsultaCPEEmitDestDGPendienteActSolicitud)

                    If IsNothing(xcpe2RealConsultarCPEEmitidasDestinoDGPendientesActivacionRespuesta) Then
                        bOut = False
                        GoTo Salida2 : 'error no more analyze
                    End If

                    bOut = True


                    If xcpe2RealConsultarCPEEmitidasDestinoDGPendientesActivacionRespuesta.errores Is Nothing = False Then
                        ' Production errors go to cpe2RealCargarErrores.
                        cpe2RealCargarErrores(xcpe2RealConsultarCPEEmitidasDestinoDGPendientesActivacionRespuesta.errores, 0)
                    End If

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bOut = False
                End Try
Salida2:
                ' A dump failure only sets strArchivoXMLError.
                If ArchivoXMLRecibido <> "" Then

                    Try

                        Dim nWriter As System.IO.StreamWriter

                        Dim mySerializer As XmlSerializer = New XmlSerializer(GetType(WSAFIPFEC.CPE2.ConsultarCPEEmitidasDestinoDGPendientesActivacionRespuesta))

                        nWriter = New System.IO.StreamWriter(ArchivoXMLRecibido)

                        mySerializer.Serialize(nWriter, xcpe2RealConsultarCPEEmitidasDestinoDGPendientesActivacionRespuesta)

                        nWriter.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try

                End If

            End If
        End If

        Return (bOut)
    End Function

    ''' <summary>
    ''' Looks up a rail record by operative number through the CPE service (CPETest/CPE). It uses
    ''' cpetoken, cpesign, cpeErrorItemCantidad and cpeCargarErrores rather than the CPE2 set. The
    ''' result is stored in xcpeCartaPorteFerroviarioResumenRespuesta for Test mode, or
    ''' xcpeRealCartaPorteFerroviarioResumenRespuesta otherwise.
    ''' </summary>
    Function cpeconsultaCPEFerroviariaPorNroOperativo(ByVal cOperativo As String) As Boolean

        ' When cpeVersion is 0 the call is refused with error 99 before any error state or
        ' response field is cleared.
        If cpeVersion = 0 Then
            iUltimoNumeroError = 99
            strUltimoMensajeError = "Método no correspondoe a servicio automotor"
            Return False
        End If
        Dim bOut As Boolean

        strUltimoMensajeError = ""
        iUltimoNumeroError = 0


        bOut = True

        ' Resets the CPE error count, which is separate from the CPE2 count used by the other two
        ' methods.
        cpeErrorItemCantidad = 0


        xcpeCartaPorteFerroviarioResumenRespuesta = Nothing

        xcpeRealCartaPorteFerroviarioResumenRespuesta = Nothing

        Dim iComprobanteTipo As Integer = 0

        ' Test mode performs no license check in this method.
        If Modo = Factura.modoFiscal.Test Then
            Dim ccecpeCartaPorteFerroviarioResumenAutorizacion As New CPETest.Auth

            Try
                ccecpeCartaPorteFerroviarioResumenAutorizacion.cuitRepresentada = cuit
                ccecpeCartaPorteFerroviarioResumenAutorizacion.token = cpetoken
                ccecpeCartaPorteFerroviarioResumenAutorizacion.sign = cpesign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bOut = False
            End Try

            If bOut = True Then


                Dim ccecpeCartaPorteFerroviarioResumenSolicitud As New CPETest.ConsultaCPEFerroviariaPorNroOperativoSolicitud


                ' A blank operative number is sent as "0", the same rule as for the plant.
                If cOperativo.Trim = "" Then
                    cOperativo = "0"
                End If
                ccecpeCartaPorteFerroviarioResumenSolicitud.nroOperativo = cOperativo


                Try
                    Dim CpeServicio As New CPETest.CpeService

                    CpeServicio.Url = cpeDireccionServicioTestURL


                    If ProxyUserName <> "" Then
                        CpeServicio.Proxy = proxydatos()
                    End If

                    If TimeOut <> 0 Then
                        CpeServicio.Timeout = TimeOut
                    End If

                    ' Needs cpetoken and cpesign to be set beforehand. An empty response, an
                    ' exception or a dump failure is handled exactly as in the CPE2 methods.
                    xcpeCartaPorteFerroviarioResumenRespuesta = CpeServicio.consultaCPEFerroviariaPorNroOperativo(ccecpeCartaPorteFerroviarioResumenAutorizacion, ccecpeCartaPorteFerroviarioResumenSolicitud)

                    If IsNothing(xcpeCartaPorteFerroviarioResumenRespuesta) Then
                        bOut = False
                        GoTo Salida : 'error no more analyze
                    End If

                    bOut = True


                    ' Test-mode errors are loaded through cpeCargarErrores, with the result still
                    ' True.
                    If xcpeCartaPorteFerroviarioResumenRespuesta.errores Is Nothing = False Then
                        cpeCargarErrores(xcpeCartaPorteFerroviarioResumenRespuesta.errores, 0)
                    End If

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bOut = False
                End Try
Salida:
                ' The dump uses the CartaPorteFerroviariaResumenRespuesta type from CPETest.
                If ArchivoXMLRecibido <> "" Then

                    Try

                        Dim nWriter As System.IO.StreamWriter

                        Dim mySerializer As XmlSerializer = New XmlSerializer(GetType(WSAFIPFEC.CPETest.CartaPorteFerroviariaResumenRespuesta))

                        nWriter = New System.IO.StreamWriter(ArchivoXMLRecibido)

                        mySerializer.Serialize(nWriter, xcpeCartaPorteFerroviarioResumenRespuesta)

                        nWriter.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try

                End If

            End If
        Else
            ' Here the license gate sits inside the production branch and refuses every non-Test
            ' mode, not only Fiscal. Error state was already cleared above, so a refusal returns
            ' False with iUltimoNumeroError at 0.
            If Me.getLicenciaInfo(30, 0) = "SI" Or Me.getLicenciaInfo(34, 0) = "SI" Then
            Else
                strUltimoMensajeError = getLicenciaMal()
                Return False
            End If
            ' Production auth object built from the same class-held credentials as the test
            ' branch.
            Dim ccecpeCartaPorteFerroviarioResumenAutorizacion As New CPE.Auth

            Try
                ccecpeCartaPorteFerroviarioResumenAutorizacion.cuitRepresentada = cuit
                ccecpeCartaPorteFerroviarioResumenAutorizacion.token = cpetoken
                ccecpeCartaPorteFerroviarioResumenAutorizacion.sign = cpesign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bOut = False
            End Try

            If bOut = True Then


                Dim ccecpeCartaPorteFerroviarioResumenSolicitud As New CPE.ConsultaCPEFerroviariaPorNroOperativoSolicitud


                If cOperativo.Trim = "" Then
                    cOperativo = "0"
                End If
                ccecpeCartaPorteFerroviarioResumenSolicitud.nroOperativo = cOperativo


                Try
                    Dim CpeServicio As New CPE.CpeService

                    CpeServicio.Url = cpeDireccionServicioURL


                    If ProxyUserName <> "" Then
                        CpeServicio.Proxy = proxydatos()
                    End If

                    If TimeOut <> 0 Then
                        CpeServicio.Timeout = TimeOut
                    End If

                    ' Only the Real field receives the production response.
                    xcpeRealCartaPorteFerroviarioResumenRespuesta = CpeServicio.consultaCPEFerroviariaPorNroOperativo(ccecpeCartaPorteFerroviarioResumenAutorizacion, ccecpeCartaPorteFerroviarioResumenSolicitud)

                    If IsNothing(xcpeRealCartaPorteFerroviarioResumenRespuesta) Then
                        bOut = False
                        GoTo Salida2 : 'error no more analyze
                    End If

                    bOut = True


                    If xcpeRealCartaPorteFerroviarioResumenRespuesta.errores Is Nothing = False Then
                        ' Production errors go to cpeRealCargarErrores.
                        cpeRealCargarErrores(xcpeRealCartaPorteFerroviarioResumenRespuesta.errores, 0)
                    End If

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bOut = False
                End Try
Salida2:
                ' The dump uses the CPE response type and the same file path as every other call.
                If ArchivoXMLRecibido <> "" Then

                    Try

                        Dim nWriter As System.IO.StreamWriter

                        Dim mySerializer As XmlSerializer = New XmlSerializer(GetType(WSAFIPFEC.CPE.CartaPorteFerroviariaResumenRespuesta))

                        nWriter = New System.IO.StreamWriter(ArchivoXMLRecibido)

                        mySerializer.Serialize(nWriter, xcpeRealCartaPorteFerroviarioResumenRespuesta)

                        nWriter.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try

                End If

            End If
        End If

        ' Returns True only when a response arrived without an exception.
        Return (bOut)
    End Function
End Class
