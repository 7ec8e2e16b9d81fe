' Looks up a vehicle transport record by CTG number through the consultarCPEAutomotor web method,
' for the Factura class. cpeConsultarPorCTG first checks the license, then either hands off to
' another routine chosen by cpeVersion or runs its own query. cpe2ConsultarPorCTG runs the same
' query against the CPE2 service classes. Both pick a test or production endpoint from Modo and
' read credentials from the shared cuit and token/sign fields. Results are left in class-level
' response fields, with failures reported through strUltimoMensajeError and iUltimoNumeroError.
' When ArchivoXMLEnviado or ArchivoXMLRecibido hold paths, the request and response are also
' written to those files as XML.
Imports System.IO
Imports System.Security
Imports System.Security.Permissions
Imports System.Security.Cryptography.X509Certificates
Imports System.Xml.Serialization
Imports System.Security.Cryptography.Pkcs
Imports System.ServiceModel.Channels
Imports System.ServiceModel
Imports System.Security.Cryptography

Partial Public Class Factura

#Region "Variables Globales"

#End Region

    ''' <summary>
    ''' Returns True when the service answered with a response object, even one that carries
    ''' service-side errors, and False on a license, credential, transport or empty-response
    ''' failure. The response itself is read afterwards from xcpeDetalleAutomotorRespuesta (test
    ''' mode) or xcpeRealDetalleAutomotorRespuesta (production).
    ''' </summary>
    Function cpeConsultarPorCTG(ByVal cCuitSolicitante As String, ByVal cCTG As String) As Boolean

        ' The query may go ahead when either license check returns "SI". Without either one, only
        ' fiscal mode is refused, so test mode runs unlicensed. Or evaluates both calls even when
        ' the first is already "SI".
        If getLicenciaInfo(30, 0) = "SI" Or getLicenciaInfo(34, 0) = "SI" Then
        Else
            If Modo = modoFiscal.Fiscal Then
                strUltimoMensajeError = getLicenciaMal()
                Return False
            End If
        End If
        ' The values 1, 20, 21 and 220 return the delegated routine's result directly, skipping
        ' the resets below, so those routines handle their own error state. The value 221 is
        ' refused with error number 0. Any other value, for example 0, falls through to the query
        ' in this method.
        Select Case cpeVersion
            Case 1
                Return cpeConsultarCPEFerroviarioPorCTG(cCuitSolicitante, cCTG)
            Case 20
                Return cpe2ConsultarPorCTG(cCuitSolicitante, cCTG)
            Case 21
                Return cpeConsultarCPEFerroviarioPorCTG2(cCuitSolicitante, cCTG)
            Case 220
                Return cpe2ConsultarDGPorCTG(cCuitSolicitante, cCTG)
            Case 221
                iUltimoNumeroError = 0
                strUltimoMensajeError = "No soportado en esta versión del instalador"
                Return False
        End Select
        Dim xcondicion As Boolean = False
        ' The error state is cleared only on this path. The early returns above leave whatever
        ' message the license check or the delegate set.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        xcondicion = True
        ' The error-item count is reset before cpeCargarErrores may fill it from this response, so
        ' counts from an earlier call don't carry over.
        cpeErrorItemCantidad = 0
        '============================
        xcpeDetalleAutomotorRespuesta = Nothing
        ' Both response fields are cleared, though only the one for the current mode is filled. A
        ' caller reading either field after a failed call therefore gets Nothing rather than an
        ' older result.
        xcpeRealDetalleAutomotorRespuesta = Nothing

        Dim iIntento As Integer = 0
        '============================
        If Modo = modoFiscal.Test Then
            ' Test branch: it uses the CPETest proxy classes, cpeDireccionServicioTestURL and the
            ' test response field.
            Dim xautorizacionrtest As New WSAFIPFEC.CPETest.Auth
            ' Error 55 marks a failure while building the Auth header, and it stops the request
            ' from being built or sent.
            Try
                xautorizacionrtest.cuitRepresentada = cuit
                xautorizacionrtest.token = cpetoken
                xautorizacionrtest.sign = cpesign
            Catch e As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = e.Message
                xcondicion = False
            End Try
            If xcondicion Then
                Dim xentrada As New WSAFIPFEC.CPETest.ConsultarAutomotorSolicitud
                ' nroCTGSpecified is set to True a few lines below in every case, so the CTG
                ' element is always serialized. An empty cCTG is sent as 0, and since Nothing
                ' equals "" in VB, a Nothing cCTG is sent as 0 too.
                xentrada.nroCTGSpecified = False
                If cCTG = "" Then
                    xentrada.nroCTG = 0
                Else
                    xentrada.nroCTG = cCTG
                End If
                xentrada.nroCTGSpecified = True
                ' A blank or all-space CUIT is left out of the XML by setting its Specified flag
                ' to False. Trim is called on the argument, so a Nothing cCuitSolicitante throws
                ' here, before the Try below.
                If cCuitSolicitante.Trim = "" Then
                    xentrada.cuitSolicitanteSpecified = False
                    xentrada.cuitSolicitante = 0
                Else
                    xentrada.cuitSolicitanteSpecified = True
                    xentrada.cuitSolicitante = cCuitSolicitante
                End If

                Try
                    Dim oServicio As New WSAFIPFEC.CPETest.CpeService
                    oServicio.Url = cpeDireccionServicioTestURL
                    ' A proxy is attached only when ProxyUserName is non-empty; otherwise the
                    ' client's default connection settings apply.
                    If ProxyUserName = "" Then
                    Else
                        oServicio.Proxy = proxydatos()
                    End If

                    ' The request is written before the call, so the file exists even when the
                    ' call then fails. A write error is kept in strArchivoXMLError and does not
                    ' change the result.
                    If ArchivoXMLEnviado = "" Then
                    Else
                        Try
                            Dim xserie As New XmlSerializer(GetType(WSAFIPFEC.CPETest.ConsultarAutomotorSolicitud))
                            Using xarchivo As New StreamWriter(ArchivoXMLEnviado)
                                xserie.Serialize(xarchivo, xentrada)
                            End Using
                        Catch e As Exception
                            strArchivoXMLError = e.Message
                        End Try
                    End If
                    ' A TimeOut of 0 keeps the client's default timeout.
                    If TimeOut = 0 Then
                    Else
                        oServicio.Timeout = TimeOut
                    End If
                    xcpeDetalleAutomotorRespuesta = oServicio.consultarCPEAutomotor(xautorizacionrtest, xentrada)
                    ' A Nothing response returns False while leaving strUltimoMensajeError empty
                    ' and iUltimoNumeroError at 0.
                    If (xcpeDetalleAutomotorRespuesta Is Nothing) Then
                        xcondicion = False
                    Else
                        xcondicion = True
                        ' Errors reported by the service are loaded through cpeCargarErrores, but
                        ' xcondicion stays True. Callers have to check cpeErrorItemCantidad or the
                        ' loaded items to tell a rejected query from a clean one.
                        If xcpeDetalleAutomotorRespuesta.errores Is Nothing Then
                        Else
                            cpeCargarErrores(xcpeDetalleAutomotorRespuesta.errores, 0)
                        End If
                    End If
                Catch e As Exception
                    ' Error 66 marks an exception raised while building the client or during the
                    ' call itself.
                    strUltimoMensajeError = e.Message
                    iUltimoNumeroError = 66
                    xcondicion = False
                End Try
                ' The response file is written whether or not the call succeeded, using whatever
                ' the response field holds at this point.
                If ArchivoXMLRecibido = "" Then
                Else
                    Try
                        Dim xserie As New XmlSerializer(GetType(WSAFIPFEC.CPETest.DetalleAutomotorRespuesta))
                        Dim xarchivo As New StreamWriter(ArchivoXMLRecibido)
                        xserie.Serialize(xarchivo, xcpeDetalleAutomotorRespuesta)
                        xarchivo.Close()
                    Catch e As Exception
                        strArchivoXMLError = e.Message
                    End Try
                End If
            End If
        Else
            ' Production branch: it mirrors the test branch, using the CPE proxy classes,
            ' cpeDireccionServicioURL, xcpeRealDetalleAutomotorRespuesta and cpeRealCargarErrores.
            Dim xautorizacionr As New WSAFIPFEC.CPE.Auth
            Try
                xautorizacionr.cuitRepresentada = cuit
                xautorizacionr.token = cpetoken
                xautorizacionr.sign = cpesign
            Catch e As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = e.Message
                xcondicion = False
            End Try
            If xcondicion Then
                Dim xentrada As New WSAFIPFEC.CPE.ConsultarAutomotorSolicitud
                xentrada.nroCTGSpecified = False
                If cCTG = "" Then
                    xentrada.nroCTG = 0
                Else
                    xentrada.nroCTG = cCTG
                End If
                ' As in the test branch, the CTG is always sent, with 0 for an empty or Nothing
                ' cCTG.
                xentrada.nroCTGSpecified = True
                If cCuitSolicitante.Trim = "" Then
                    xentrada.cuitSolicitanteSpecified = False
                    xentrada.cuitSolicitante = 0
                Else
                    xentrada.cuitSolicitanteSpecified = True
                    xentrada.cuitSolicitante = cCuitSolicitante
                End If

                Try
                    Dim oServicio As New WSAFIPFEC.CPE.CpeService
                    oServicio.Url = cpeDireccionServicioURL
                    If ProxyUserName = "" Then
                    Else
                        oServicio.Proxy = proxydatos()
                    End If

                    If ArchivoXMLEnviado = "" Then
                    Else
                        Try
                            Dim xserie As New XmlSerializer(GetType(WSAFIPFEC.CPE.ConsultarAutomotorSolicitud))
                            Using xarchivo As New StreamWriter(ArchivoXMLEnviado)
                                xserie.Serialize(xarchivo, xentrada)
                            End Using
                        Catch e As Exception
                            strArchivoXMLError = e.Message
                        End Try
                    End If
                    If TimeOut = 0 Then
                    Else
                        oServicio.Timeout = TimeOut
                    End If
                    ' Only the production response field is filled here. The test field stays
                    ' Nothing from the reset above.
                    xcpeRealDetalleAutomotorRespuesta = oServicio.consultarCPEAutomotor(xautorizacionr, xentrada)
                    If (xcpeRealDetalleAutomotorRespuesta Is Nothing) Then
                        xcondicion = False
                    Else
                        xcondicion = True
                        If xcpeRealDetalleAutomotorRespuesta.errores Is Nothing Then
                        Else
                            ' Service errors go through cpeRealCargarErrores, the production
                            ' counterpart, and the method still returns True.
                            cpeRealCargarErrores(xcpeRealDetalleAutomotorRespuesta.errores, 0)
                        End If
                    End If
                Catch e As Exception
                    strUltimoMensajeError = e.Message
                    iUltimoNumeroError = 66
                    xcondicion = False
                End Try
                ' The production response is written with the CPE serializer type, which matches
                ' the type of xcpeRealDetalleAutomotorRespuesta.
                If ArchivoXMLRecibido = "" Then
                Else
                    Try
                        Dim xserie As New XmlSerializer(GetType(WSAFIPFEC.CPE.DetalleAutomotorRespuesta))
                        Dim xarchivo As New StreamWriter(ArchivoXMLRecibido)
                        xserie.Serialize(xarchivo, xcpeRealDetalleAutomotorRespuesta)
                        xarchivo.Close()
                    Catch e As Exception
                        strArchivoXMLError = e.Message
                    End Try
                End If
            End If

        End If
        Return xcondicion
    End Function

    ''' <summary>
    ''' Reached from cpeConsultarPorCTG when cpeVersion is 20, after that method's license gate has
    ''' passed; this method has no license check of its own. It runs the same flow against the CPE2
    ''' and CPE2TEST services, with cpe2token/cpe2sign, the cpe2 URLs and the cpe2 response fields,
    ''' and it returns True whenever a response object comes back.
    ''' </summary>
    Friend Function cpe2ConsultarPorCTG(ByVal cCuitSolicitante As String, ByVal cCTG As String) As Boolean
        Dim xcondicion As Boolean = False
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        xcondicion = True
        ' This path uses its own error count, cpe2ErrorItemCantidad, which cpe2CargarErrores and
        ' cpe2RealCargarErrores may fill. It is separate from the count used by
        ' cpeConsultarPorCTG.
        cpe2ErrorItemCantidad = 0
        '============================
        xcpe2DetalleAutomotorRespuesta = Nothing
        ' Both cpe2 response fields are cleared, so after the call only the field for the active
        ' mode can be non-Nothing.
        xcpe2RealDetalleAutomotorRespuesta = Nothing

        Dim iIntento As Integer = 0
        '============================
        If Modo = modoFiscal.Test Then
            ' The Auth header uses cpe2token and cpe2sign rather than the cpe credentials, so
            ' those fields need to hold values for this service.
            Dim xautorizacionrtest As New WSAFIPFEC.CPE2TEST.Auth
            Try
                xautorizacionrtest.cuitRepresentada = cuit
                xautorizacionrtest.token = cpe2token
                xautorizacionrtest.sign = cpe2sign
            Catch e As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = e.Message
                xcondicion = False
            End Try
            If xcondicion Then
                Dim xentrada As New WSAFIPFEC.CPE2TEST.ConsultarAutomotorSolicitud
                xentrada.nroCTGSpecified = False
                If cCTG = "" Then
                    xentrada.nroCTG = 0
                Else
                    xentrada.nroCTG = cCTG
                End If
                ' The CTG is always marked as specified, and an empty or Nothing cCTG becomes 0.
                xentrada.nroCTGSpecified = True
                If cCuitSolicitante.Trim = "" Then
                    xentrada.cuitSolicitanteSpecified = False
                    xentrada.cuitSolicitante = 0
                Else
                    xentrada.cuitSolicitanteSpecified = True
                    xentrada.cuitSolicitante = cCuitSolicitante
                End If

                Try
                    Dim oServicio As New WSAFIPFEC.CPE2TEST.CpeService
                    ' The test endpoint comes from cpe2DireccionServicioTestURL; a proxy and
                    ' timeout are applied under the same rules as in cpeConsultarPorCTG.
                    oServicio.Url = cpe2DireccionServicioTestURL
                    If ProxyUserName = "" Then
                    Else
                        oServicio.Proxy = proxydatos()
                    End If

                    If ArchivoXMLEnviado = "" Then
                    Else
                        Try
                            Dim xserie As New XmlSerializer(GetType(WSAFIPFEC.CPE2TEST.ConsultarAutomotorSolicitud))
                            Using xarchivo As New StreamWriter(ArchivoXMLEnviado)
                                xserie.Serialize(xarchivo, xentrada)
                            End Using
                        Catch e As Exception
                            strArchivoXMLError = e.Message
                        End Try
                    End If
                    If TimeOut = 0 Then
                    Else
                        oServicio.Timeout = TimeOut
                    End If
                    ' A Nothing response returns False with no message set; an exception is caught
                    ' below as error 66.
                    xcpe2DetalleAutomotorRespuesta = oServicio.consultarCPEAutomotor(xautorizacionrtest, xentrada)
                    If (xcpe2DetalleAutomotorRespuesta Is Nothing) Then
                        xcondicion = False
                    Else
                        xcondicion = True
                        If xcpe2DetalleAutomotorRespuesta.errores Is Nothing Then
                        Else
                            ' Service-side errors are loaded with index 0 and do not turn the
                            ' result into False.
                            cpe2CargarErrores(xcpe2DetalleAutomotorRespuesta.errores, 0)
                        End If
                    End If
                Catch e As Exception
                    strUltimoMensajeError = e.Message
                    iUltimoNumeroError = 66
                    xcondicion = False
                End Try
                ' The response is logged after the call even when the call failed.
                If ArchivoXMLRecibido = "" Then
                Else
                    Try
                        Dim xserie As New XmlSerializer(GetType(WSAFIPFEC.CPE2TEST.DetalleAutomotorRespuesta))
                        Dim xarchivo As New StreamWriter(ArchivoXMLRecibido)
                        xserie.Serialize(xarchivo, xcpe2DetalleAutomotorRespuesta)
                        xarchivo.Close()
                    Catch e As Exception
                        strArchivoXMLError = e.Message
                    End Try
                End If
            End If
        Else
            ' Production side of the CPE2 flow, using the CPE2 proxy classes and
            ' cpe2DireccionServicioURL.
            Dim xautorizacionr As New WSAFIPFEC.CPE2.Auth
            Try
                xautorizacionr.cuitRepresentada = cuit
                xautorizacionr.token = cpe2token
                xautorizacionr.sign = cpe2sign
            Catch e As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = e.Message
                xcondicion = False
            End Try
            If xcondicion Then
                Dim xentrada As New WSAFIPFEC.CPE2.ConsultarAutomotorSolicitud
                xentrada.nroCTGSpecified = False
                If cCTG = "" Then
                    xentrada.nroCTG = 0
                Else
                    xentrada.nroCTG = cCTG
                End If
                xentrada.nroCTGSpecified = True
                ' A blank CUIT is omitted from the XML, and a Nothing CUIT throws on Trim before
                ' the Try.
                If cCuitSolicitante.Trim = "" Then
                    xentrada.cuitSolicitanteSpecified = False
                    xentrada.cuitSolicitante = 0
                Else
                    xentrada.cuitSolicitanteSpecified = True
                    xentrada.cuitSolicitante = cCuitSolicitante
                End If

                Try
                    Dim oServicio As New WSAFIPFEC.CPE2.CpeService
                    oServicio.Url = cpe2DireccionServicioURL
                    If ProxyUserName = "" Then
                    Else
                        oServicio.Proxy = proxydatos()
                    End If

                    If ArchivoXMLEnviado = "" Then
                    Else
                        Try
                            Dim xserie As New XmlSerializer(GetType(WSAFIPFEC.CPE2.ConsultarAutomotorSolicitud))
                            Using xarchivo As New StreamWriter(ArchivoXMLEnviado)
                                xserie.Serialize(xarchivo, xentrada)
                            End Using
                        Catch e As Exception
                            strArchivoXMLError = e.Message
                        End Try
                    End If
                    If TimeOut = 0 Then
                    Else
                        oServicio.Timeout = TimeOut
                    End If
                    ' The result lands in xcpe2RealDetalleAutomotorRespuesta, the field callers
                    ' read in production mode.
                    xcpe2RealDetalleAutomotorRespuesta = oServicio.consultarCPEAutomotor(xautorizacionr, xentrada)
                    If (xcpe2RealDetalleAutomotorRespuesta Is Nothing) Then
                        xcondicion = False
                    Else
                        xcondicion = True
                        If xcpe2RealDetalleAutomotorRespuesta.errores Is Nothing Then
                        Else
                            ' cpe2RealCargarErrores handles the production error type, in parallel
                            ' with cpe2CargarErrores on the test side.
                            cpe2RealCargarErrores(xcpe2RealDetalleAutomotorRespuesta.errores, 0)
                        End If
                    End If
                Catch e As Exception
                    strUltimoMensajeError = e.Message
                    iUltimoNumeroError = 66
                    xcondicion = False
                End Try
                If ArchivoXMLRecibido = "" Then
                Else
                    Try
                        Dim xserie As New XmlSerializer(GetType(WSAFIPFEC.CPE2.DetalleAutomotorRespuesta))
                        Dim xarchivo As New StreamWriter(ArchivoXMLRecibido)
                        xserie.Serialize(xarchivo, xcpe2RealDetalleAutomotorRespuesta)
                        xarchivo.Close()
                    Catch e As Exception
                        strArchivoXMLError = e.Message
                    End Try
                End If
            End If

        End If
        ' The result is True only when a response object was received; it is False after error 55,
        ' error 66 or a Nothing response.
        Return xcondicion
    End Function

End Class
