' Queries a remote carta-de-porte web service in three ways: domiciles by CUIT, one emitted
' document, and one rail document. Each method clears its response fields, builds an Auth from the
' object's cuit and a stored token and sign, and picks the test or production client classes and
' URL from Modo. It makes one remote call, keeps the answer in a class field and hands any
' returned errores to an error-loading helper. It can also dump the request and response as XML to
' the paths in ArchivoXMLEnviado and ArchivoXMLRecibido. Callers read the Boolean result,
' strUltimoMensajeError and iUltimoNumeroError (55 when the Auth cannot be filled, 66 when the
' call fails). The token and sign fields must already hold values before any of these methods is
' called.
Imports System.Net.Mail
Imports System.Web.HttpServerUtility
Imports System.Security.Cryptography
Imports System.Security.Cryptography.X509Certificates
Imports System.Xml.Serialization
Imports System.IO
Imports System.IO.Stream
Imports System.IO.StreamReader
Imports WSAFIPFEC
Imports QRCoder

Imports Google.GData
Imports Google.GData.Client
Imports Google.GData.Extensions
Imports Google.GData.Spreadsheets

Partial Public Class Factura

    'Variables para CPE2

    'Variables para ambiente de produccion CPE
    'Variables para CPE2

    Friend Function cpe2ConsultarDomicilioPorCUIT(ByVal cCuit As String) As Boolean

        ' Returns True whenever the service answered with a non-Nothing response, even if that
        ' response carries errores. Those errors are only loaded through cpe2CargarErrores or
        ' cpe2RealCargarErrores, so callers must inspect the loaded errors as well as the return
        ' value. iError is set but never read.
        Dim bRet As Boolean = False
        Dim iError As Integer
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0

        bRet = True
        Me.cpeErrorItemCantidad = 0

        ' Both the test and production response fields are cleared, so the field for the mode that
        ' was not used stays Nothing. A stale answer from an earlier call can then never be read
        ' or serialized.
        xcpe2ConsultarDomiciliosPorCUITRespuesta = Nothing
        xcpe2RealConsultarDomiciliosPorCUITRespuesta = Nothing

        iError = 0

        ' Any Modo other than modoFiscal.Test takes the production branch.
        If Modo = modoFiscal.Test Then

            Dim xAuth As New WSAFIPFEC.CPE2TEST.Auth

            ' If filling the Auth throws, error 55 is recorded and bRet turns False, so the remote
            ' call and the XML dump below are both skipped.
            Try
                xAuth.cuitRepresentada = cuit
                xAuth.token = Me.cpetoken
                xAuth.sign = Me.cpesign

            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bRet = False

            End Try

            If bRet Then
                ' A blank CUIT becomes "0" so that the conversion to Long below does not throw on
                ' an empty string. For example, "   " is sent as 0.
                If cCuit.Trim = "" Then
                    cCuit = "0"
                End If
                Dim lCuit As Long
                Try
                    ' This is an implicit String-to-Long conversion. "20123456789" becomes
                    ' 20123456789, which needs a Long because it exceeds the Integer range. Text
                    ' such as "20-12345678-9" throws here, and the Catch below turns that into
                    ' error 66.
                    lCuit = cCuit
                    Dim xCpeService As New WSAFIPFEC.CPE2TEST.CpeService
                    xCpeService.Url = Me.cpe2DireccionServicioTestURL
                    ' A proxy is attached only when a proxy user name is configured. Otherwise the
                    ' client keeps its default proxy handling.
                    If Me.ProxyUserName = "" Then
                    Else
                        xCpeService.Proxy = proxydatos()
                    End If
                    ' A TimeOut of 0 means the client's own default timeout is kept.
                    If Me.TimeOut <> 0 Then
                        xCpeService.Timeout = Me.TimeOut
                    End If

                    xcpe2ConsultarDomiciliosPorCUITRespuesta = xCpeService.consultarDomiciliosPorCUIT(xAuth, lCuit)
                    ' When the response is Nothing, the jump skips error loading and goes straight
                    ' to the XML dump, which then serializes Nothing.
                    If xcpe2ConsultarDomiciliosPorCUITRespuesta Is Nothing Then
                        bRet = False
                        GoTo finx
                    End If
                    bRet = True

                    ' Errors reported by the service are recorded but do not change bRet.
                    If Not xcpe2ConsultarDomiciliosPorCUITRespuesta.errores Is Nothing Then
                        cpe2CargarErrores(xcpe2ConsultarDomiciliosPorCUITRespuesta.errores, 0)
                    End If

                Catch exc As Exception
                    strUltimoMensajeError = exc.Message
                    iUltimoNumeroError = 66
                    bRet = False
                End Try

' This point is reached after a normal call, after the jump for a Nothing response, and after a
' caught exception. The received-XML file is therefore written in every case where the Auth was
' filled.
finx:
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim writerx As System.IO.StreamWriter

                        ' A failure while writing the dump is kept only in strArchivoXMLError and
                        ' never alters the result. If Serialize throws, Close is not reached.
                        Dim xDetalleSerializer As New XmlSerializer(GetType(WSAFIPFEC.CPE2TEST.ConsultarDomiciliosPorCUITRespuesta))
                        writerx = New System.IO.StreamWriter(ArchivoXMLRecibido)
                        xDetalleSerializer.Serialize(writerx, xcpe2ConsultarDomiciliosPorCUITRespuesta)

                        writerx.Close()

                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If

            End If

        Else

            'Ambiente de producción.
            Dim xAuth As New WSAFIPFEC.CPE2.Auth

            ' The production branch mirrors the test branch but uses the CPE2 types and
            ' cpe2DireccionServicioURL. It stores the answer in
            ' xcpe2RealConsultarDomiciliosPorCUITRespuesta and loads errors with
            ' cpe2RealCargarErrores.
            Try
                xAuth.cuitRepresentada = cuit
                xAuth.token = Me.cpetoken
                xAuth.sign = Me.cpesign

            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bRet = False

            End Try

            If bRet Then
                ' Blank input becomes 0 here for the same reason as in the test branch.
                If cCuit.Trim = "" Then
                    cCuit = "0"
                End If
                Dim lCuit As Long
                Try
                    lCuit = cCuit
                    Dim xCpeService As New WSAFIPFEC.CPE2.CpeService
                    xCpeService.Url = Me.cpe2DireccionServicioURL
                    If Me.ProxyUserName = "" Then
                    Else
                        xCpeService.Proxy = proxydatos()
                    End If
                    If Me.TimeOut <> 0 Then
                        xCpeService.Timeout = Me.TimeOut
                    End If

                    ' The answer is kept in the "Real" field, so callers in production mode must
                    ' read that field rather than the test one.
                    xcpe2RealConsultarDomiciliosPorCUITRespuesta = xCpeService.consultarDomiciliosPorCUIT(xAuth, lCuit)
                    If xcpe2RealConsultarDomiciliosPorCUITRespuesta Is Nothing Then
                        bRet = False
                        GoTo fin
                    End If
                    bRet = True

                    If Not xcpe2RealConsultarDomiciliosPorCUITRespuesta.errores Is Nothing Then
                        cpe2RealCargarErrores(xcpe2RealConsultarDomiciliosPorCUITRespuesta.errores, 0)
                    End If

                Catch exc As Exception
                    strUltimoMensajeError = exc.Message
                    iUltimoNumeroError = 66
                    bRet = False
                End Try

' This label is named fin rather than finx, the name used in the test branch, because VB labels
' must be unique within a method.
fin:
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim writer As System.IO.StreamWriter

                        Dim xDetalleSerializer As New XmlSerializer(GetType(WSAFIPFEC.CPE2.ConsultarDomiciliosPorCUITRespuesta))
                        writer = New System.IO.StreamWriter(ArchivoXMLRecibido)
                        xDetalleSerializer.Serialize(writer, xcpe2RealConsultarDomiciliosPorCUITRespuesta)

                        writer.Close()

                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If

            End If


        End If

        ' False only when the Auth could not be filled, the call threw or the call returned
        ' Nothing.
        Return bRet

    End Function

    ''' <summary>
    ''' Looks up one emitted document, identified by type, point of sale and number, through
    ''' consultarCPEEmisionDestinoDG. The solicitor CUIT, plant-owner CUIT and CTG are optional
    ''' filters. Unlike the other two methods, it uses cpe2token and cpe2sign, resets
    ''' cpe2ErrorItemCantidad, and in production first passes a licence check.
    ''' </summary>
    Public Function cpeConsultaEmision(ByVal cCuitSolicitante As String, ByVal nTipoComprobante As Integer, ByVal cPuntoVenta As String, ByVal cNumero As String, ByVal cCuitTitularPlanta As String, ByVal cCTG As String) As Boolean

        ' Versions 0 and 1 are rejected before any state is reset. Only the message changes:
        ' iUltimoNumeroError and the response fields keep whatever an earlier call left there.
        If Me.cpeVersion = 0 Or Me.cpeVersion = 1 Then
            strUltimoMensajeError = "No soportado en servidor CPE"
            Return False
        End If

        Dim bRet As Boolean = False
        Dim iError As Integer
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0

        bRet = True
        ' The error counter is reset before the call so that errors loaded afterwards describe
        ' only this call.
        Me.cpe2ErrorItemCantidad = 0

        xcpe2DetalleEmisionDestinoDGRespuesta = Nothing
        xcpe2RealDetalleEmisionDestinoDGRespuesta = Nothing

        iError = 0

        If Modo = modoFiscal.Test Then

            Dim xAuth As New WSAFIPFEC.CPE2TEST.Auth

            Try
                xAuth.cuitRepresentada = cuit
                ' This query authenticates with the cpe2 token and sign, not the cpe ones used by
                ' the other two methods.
                xAuth.token = Me.cpe2token
                xAuth.sign = Me.cpe2sign

            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bRet = False

            End Try

            If bRet Then
                Dim xDetalle As New WSAFIPFEC.CPE2TEST.ConsultarEmisionDestinoDGSolicitud

                ' The document key is made of nroOrden from cNumero, sucursal from cPuntoVenta and
                ' tipoCPE from nTipoComprobante. The strings are converted implicitly, so
                ' non-numeric text throws here, outside the inner Try, and escapes the method.
                xDetalle.cartaPorte = New WSAFIPFEC.CPE2TEST.CartaPorte
                xDetalle.cartaPorte.nroOrden = cNumero
                xDetalle.cartaPorte.sucursal = cPuntoVenta
                xDetalle.cartaPorte.tipoCPE = nTipoComprobante
                ' Each optional filter is paired with a Specified flag that tells XmlSerializer
                ' whether to emit its element. A blank cCTG sends no nroCTG element at all, and
                ' its 0 value is ignored. "10100012345" sets the flag and is converted to a
                ' number.
                If cCTG.Trim = "" Then
                    xDetalle.nroCTGSpecified = False
                    xDetalle.nroCTG = 0
                Else
                    xDetalle.nroCTGSpecified = True
                    xDetalle.nroCTG = cCTG
                End If

                ' The same rule applies: a blank solicitor CUIT is left out of the request
                ' entirely rather than sent as 0.
                If cCuitSolicitante.Trim = "" Then
                    xDetalle.cuitSolicitanteSpecified = False
                    xDetalle.cuitSolicitante = 0
                Else
                    xDetalle.cuitSolicitanteSpecified = True
                    xDetalle.cuitSolicitante = cCuitSolicitante
                End If

                ' The plant-owner CUIT filter follows the same blank-means-omitted rule.
                If cCuitTitularPlanta.Trim = "" Then
                    xDetalle.cuitTitularPlantaSpecified = False
                    xDetalle.cuitTitularPlanta = 0
                Else
                    xDetalle.cuitTitularPlantaSpecified = True
                    xDetalle.cuitTitularPlanta = cCuitTitularPlanta
                End If

                Try
                    Dim xCpeService As New WSAFIPFEC.CPE2TEST.CpeService
                    xCpeService.Url = Me.cpe2DireccionServicioTestURL
                    If Me.ProxyUserName = "" Then
                    Else
                        xCpeService.Proxy = proxydatos()
                    End If

                    ' The request is dumped before the timeout is set and before the call, so the
                    ' sent-XML file exists even when the call later fails. A dump failure only
                    ' sets strArchivoXMLError.
                    If Me.ArchivoXMLEnviado <> "" Then
                        Try
                            Dim writer2 As System.IO.StreamWriter

                            Dim xReqSerializer2 As New XmlSerializer(GetType(WSAFIPFEC.CPE2TEST.ConsultarEmisionDestinoDGSolicitud))
                            writer2 = New System.IO.StreamWriter(Me.ArchivoXMLEnviado)
                            xReqSerializer2.Serialize(writer2, xDetalle)

                            writer2.Close()

                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    If Me.TimeOut <> 0 Then
                        xCpeService.Timeout = Me.TimeOut
                    End If

                    ' The answer goes to the test-mode field. The production field was cleared
                    ' above and stays Nothing.
                    xcpe2DetalleEmisionDestinoDGRespuesta = xCpeService.consultarCPEEmisionDestinoDG(xAuth, xDetalle)
                    If xcpe2DetalleEmisionDestinoDGRespuesta Is Nothing Then
                        bRet = False
                        GoTo fin
                    End If

                    bRet = True

                    ' As in the domicile query, errors returned by the service leave bRet True.
                    If Not xcpe2DetalleEmisionDestinoDGRespuesta.errores Is Nothing Then
                        cpe2CargarErrores(xcpe2DetalleEmisionDestinoDGRespuesta.errores, 0)
                    End If

                Catch exc As Exception
                    strUltimoMensajeError = exc.Message
                    iUltimoNumeroError = 66
                    bRet = False
                End Try

fin:
                ' The response is written even when it is Nothing or the call threw, overwriting
                ' any earlier file at that path.
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim writer As System.IO.StreamWriter

                        Dim xDetalleSerializer As New XmlSerializer(GetType(WSAFIPFEC.CPE2TEST.DetalleEmisionDestinoDGRespuesta))
                        writer = New System.IO.StreamWriter(ArchivoXMLRecibido)
                        xDetalleSerializer.Serialize(writer, xcpe2DetalleEmisionDestinoDGRespuesta)

                        writer.Close()

                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If

            End If

        Else

            ' Production requires either of two licence entries to read "SI". Otherwise the method
            ' returns False with the getLicenciaMal text, before any Auth is built. Test mode
            ' never performs this check.
            If getLicenciaInfo(30, 0) = "SI" Or getLicenciaInfo(34, 0) = "SI" Then
            Else
                strUltimoMensajeError = getLicenciaMal()
                Return False
            End If

            ' From here the production path repeats the test path with the CPE2 types,
            ' cpe2DireccionServicioURL, the "Real" response field and cpe2RealCargarErrores.
            Dim xAuth As New WSAFIPFEC.CPE2.Auth

            Try
                xAuth.cuitRepresentada = cuit
                xAuth.token = Me.cpe2token
                xAuth.sign = Me.cpe2sign

            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bRet = False

            End Try

            If bRet Then

                Dim xDetalle As New WSAFIPFEC.CPE2.ConsultarEmisionDestinoDGSolicitud

                xDetalle.cartaPorte = New WSAFIPFEC.CPE2.CartaPorte
                xDetalle.cartaPorte.nroOrden = cNumero
                xDetalle.cartaPorte.sucursal = cPuntoVenta
                xDetalle.cartaPorte.tipoCPE = nTipoComprobante
                ' The optional filters follow the same Specified rules as in the test branch.
                If cCTG.Trim = "" Then
                    xDetalle.nroCTGSpecified = False
                    xDetalle.nroCTG = 0
                Else
                    xDetalle.nroCTGSpecified = True
                    xDetalle.nroCTG = cCTG
                End If

                If cCuitSolicitante.Trim = "" Then
                    xDetalle.cuitSolicitanteSpecified = False
                    xDetalle.cuitSolicitante = 0
                Else
                    xDetalle.cuitSolicitanteSpecified = True
                    xDetalle.cuitSolicitante = cCuitSolicitante
                End If

                If cCuitTitularPlanta.Trim = "" Then
                    xDetalle.cuitTitularPlantaSpecified = False
                    xDetalle.cuitTitularPlanta = 0
                Else
                    xDetalle.cuitTitularPlantaSpecified = True
                    xDetalle.cuitTitularPlanta = cCuitTitularPlanta
                End If

                Try
                    Dim xCpeService As New WSAFIPFEC.CPE2.CpeService
                    xCpeService.Url = Me.cpe2DireccionServicioURL
                    If Me.ProxyUserName = "" Then
                    Else
                        xCpeService.Proxy = proxydatos()
                    End If

                    ' The request is dumped before the call, so it is kept even if the production
                    ' call fails.
                    If Me.ArchivoXMLEnviado <> "" Then
                        Try
                            Dim writer2 As System.IO.StreamWriter

                            Dim xReqSerializer2 As New XmlSerializer(GetType(WSAFIPFEC.CPE2.ConsultarEmisionDestinoDGSolicitud))
                            writer2 = New System.IO.StreamWriter(Me.ArchivoXMLEnviado)
                            xReqSerializer2.Serialize(writer2, xDetalle)

                            writer2.Close()

                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    If Me.TimeOut <> 0 Then
                        xCpeService.Timeout = Me.TimeOut
                    End If

                    ' The production answer is kept in xcpe2RealDetalleEmisionDestinoDGRespuesta,
                    ' which is separate from the test field.
                    xcpe2RealDetalleEmisionDestinoDGRespuesta = xCpeService.consultarCPEEmisionDestinoDG(xAuth, xDetalle)
                    If xcpe2RealDetalleEmisionDestinoDGRespuesta Is Nothing Then
                        bRet = False
                        GoTo fin2
                    End If
                    bRet = True

                    If Not xcpe2RealDetalleEmisionDestinoDGRespuesta.errores Is Nothing Then
                        cpe2RealCargarErrores(xcpe2RealDetalleEmisionDestinoDGRespuesta.errores, 0)
                    End If

                Catch exc As Exception
                    strUltimoMensajeError = exc.Message
                    iUltimoNumeroError = 66
                    bRet = False
                End Try

' The label is named fin2 because fin is already used in the test branch of this method.
fin2:
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim writer As System.IO.StreamWriter

                        Dim xDetalleSerializer As New XmlSerializer(GetType(WSAFIPFEC.CPE2.DetalleEmisionDestinoDGRespuesta))
                        writer = New System.IO.StreamWriter(ArchivoXMLRecibido)
                        xDetalleSerializer.Serialize(writer, xcpe2RealDetalleEmisionDestinoDGRespuesta)

                        writer.Close()

                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If

            End If


        End If

        ' True means a non-Nothing response was received; it does not mean the service reported no
        ' errors.
        Return bRet


    End Function


    ''' <summary>
    ''' Queries one rail document through the CPETest or CPE clients, which are not the CPE2 ones.
    ''' It uses cpeDireccionServicio URLs, cpetoken and cpesign, and cpeCargarErrores. There is no
    ''' version check and, in production, no licence check. The CTG is never sent.
    ''' </summary>
    Friend Function cpeConsultarCPEFerroviario(ByVal cCuitSolicitante As String, ByVal nTipoComprobante As Integer, ByVal cPuntoVenta As String, ByVal cNumero As String) As Boolean

        Dim bRet As Boolean = False
        Dim iError As Integer
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0

        bRet = True
        ' The cpe error counter is reset, matching the cpeCargarErrores and cpeRealCargarErrores
        ' helpers used below.
        Me.cpeErrorItemCantidad = 0

        ' Both rail response fields are cleared so that only the field for the current mode can
        ' hold an answer after the call.
        xcpeDetalleFerroviarioRespuesta = Nothing
        xcpeRealDetalleFerroviarioRespuesta = Nothing

        iError = 0

        If Modo = modoFiscal.Test Then

            Dim xAuth As New WSAFIPFEC.CPETest.Auth

            Try
                xAuth.cuitRepresentada = cuit
                xAuth.token = Me.cpetoken
                xAuth.sign = Me.cpesign

            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bRet = False

            End Try

            If bRet Then

                Dim xDetalle As New WSAFIPFEC.CPETest.ConsultarFerroviariaSolicitud

                xDetalle.cartaPorte = New WSAFIPFEC.CPETest.CartaPorte
                ' The same three values identify the document as in cpeConsultaEmision, and a
                ' failed implicit conversion here is not caught.
                xDetalle.cartaPorte.nroOrden = cNumero
                xDetalle.cartaPorte.sucursal = cPuntoVenta
                xDetalle.cartaPorte.tipoCPE = nTipoComprobante
                ' A blank solicitor CUIT is replaced only in the local parameter. Specified False
                ' keeps cuitSolicitante out of the serialized request, so its value does not
                ' matter.
                If cCuitSolicitante.Trim = "" Then
                    cCuitSolicitante = "0"
                    xDetalle.cuitSolicitanteSpecified = False
                Else
                    xDetalle.cuitSolicitanteSpecified = True
                    xDetalle.cuitSolicitante = cCuitSolicitante
                End If
                ' No CTG is ever sent in this query, whatever the caller holds.
                xDetalle.nroCTGSpecified = False

                Try
                    Dim xCpeService As New WSAFIPFEC.CPETest.CpeService
                    xCpeService.Url = Me.cpeDireccionServicioTestURL
                    If Me.ProxyUserName = "" Then
                    Else
                        xCpeService.Proxy = proxydatos()
                    End If

                    ' The sent-XML dump happens before the call, and an error while writing it
                    ' only sets strArchivoXMLError.
                    If Me.ArchivoXMLEnviado <> "" Then
                        Try
                            Dim writer2 As System.IO.StreamWriter

                            Dim xReqSerializer2 As New XmlSerializer(GetType(WSAFIPFEC.CPETest.ConsultarFerroviariaSolicitud))
                            writer2 = New System.IO.StreamWriter(Me.ArchivoXMLEnviado)
                            xReqSerializer2.Serialize(writer2, xDetalle)

                            writer2.Close()

                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    ' A TimeOut of 0 keeps the client's default.
                    If Me.TimeOut <> 0 Then
                        xCpeService.Timeout = Me.TimeOut
                    End If

                    ' A Nothing answer jumps past error loading to the dump. A non-Nothing answer
                    ' sets bRet True even if errores is filled.
                    xcpeDetalleFerroviarioRespuesta = xCpeService.consultarCPEFerroviaria(xAuth, xDetalle)
                    If xcpeDetalleFerroviarioRespuesta Is Nothing Then
                        bRet = False
                        GoTo fin
                    End If
                    bRet = True

                    If Not xcpeDetalleFerroviarioRespuesta.errores Is Nothing Then
                        cpeCargarErrores(xcpeDetalleFerroviarioRespuesta.errores, 0)
                    End If

                Catch exc As Exception
                    strUltimoMensajeError = exc.Message
                    iUltimoNumeroError = 66
                    bRet = False
                End Try

' This point is reached after success, after a Nothing answer or after a caught exception. The
' dump then serializes whatever xcpeDetalleFerroviarioRespuesta holds, which may be Nothing.
fin:
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim writer As System.IO.StreamWriter

                        Dim xDetalleSerializer As New XmlSerializer(GetType(WSAFIPFEC.CPETest.DetalleFerroviariaRespuesta))
                        writer = New System.IO.StreamWriter(ArchivoXMLRecibido)
                        xDetalleSerializer.Serialize(writer, xcpeDetalleFerroviarioRespuesta)

                        writer.Close()

                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If

            End If

        Else

            ' The production branch differs from the test branch only in using the CPE types,
            ' cpeDireccionServicioURL, the "Real" response field and cpeRealCargarErrores.
            Dim xAuth As New WSAFIPFEC.CPE.Auth

            Try
                xAuth.cuitRepresentada = cuit
                xAuth.token = Me.cpetoken
                xAuth.sign = Me.cpesign

            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bRet = False

            End Try

            If bRet Then

                Dim xDetalle As New WSAFIPFEC.CPE.ConsultarFerroviariaSolicitud

                xDetalle.cartaPorte = New WSAFIPFEC.CPE.CartaPorte
                xDetalle.cartaPorte.nroOrden = cNumero
                xDetalle.cartaPorte.sucursal = cPuntoVenta
                xDetalle.cartaPorte.tipoCPE = nTipoComprobante
                ' A blank CUIT is left out of the request, exactly as in the test branch.
                If cCuitSolicitante.Trim = "" Then
                    cCuitSolicitante = "0"
                    xDetalle.cuitSolicitanteSpecified = False
                Else
                    xDetalle.cuitSolicitanteSpecified = True
                    xDetalle.cuitSolicitante = cCuitSolicitante
                End If
                ' The CTG is also left out in production.
                xDetalle.nroCTGSpecified = False

                Try
                    Dim xCpeService As New WSAFIPFEC.CPE.CpeService
                    xCpeService.Url = Me.cpeDireccionServicioURL
                    If Me.ProxyUserName = "" Then
                    Else
                        xCpeService.Proxy = proxydatos()
                    End If

                    If Me.ArchivoXMLEnviado <> "" Then
                        Try
                            Dim writer2 As System.IO.StreamWriter

                            Dim xReqSerializer2 As New XmlSerializer(GetType(WSAFIPFEC.CPE.ConsultarFerroviariaSolicitud))
                            writer2 = New System.IO.StreamWriter(Me.ArchivoXMLEnviado)
                            xReqSerializer2.Serialize(writer2, xDetalle)

                            writer2.Close()

                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    If Me.TimeOut <> 0 Then
                        xCpeService.Timeout = Me.TimeOut
                    End If

                    ' The production answer is kept separately from the test answer, so callers
                    ' must read the field that matches Modo.
                    xcpeRealDetalleFerroviarioRespuesta = xCpeService.consultarCPEFerroviaria(xAuth, xDetalle)
                    If xcpeRealDetalleFerroviarioRespuesta Is Nothing Then
                        bRet = False
                        GoTo fin2
                    End If
                    bRet = True

                    If Not xcpeRealDetalleFerroviarioRespuesta.errores Is Nothing Then
                        cpeRealCargarErrores(xcpeRealDetalleFerroviarioRespuesta.errores, 0)
                    End If

                Catch exc As Exception
                    strUltimoMensajeError = exc.Message
                    iUltimoNumeroError = 66
                    bRet = False
                End Try

' The distinct label is needed because fin is already declared in the test branch.
fin2:
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim writer As System.IO.StreamWriter

                        Dim xDetalleSerializer As New XmlSerializer(GetType(WSAFIPFEC.CPE.DetalleFerroviariaRespuesta))
                        writer = New System.IO.StreamWriter(ArchivoXMLRecibido)
                        xDetalleSerializer.Serialize(writer, xcpeRealDetalleFerroviarioRespuesta)

                        writer.Close()

                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If

            End If


        End If

        ' False only when the Auth could not be filled, the call threw or the call returned
        ' Nothing. Errors reported by the service still give True.
        Return bRet


    End Function


End Class
