' Queries a remote web service for a single rail carta de porte, either by type, branch and order
' number or by CTG number, and leaves the answer in shared fields of Factura instead of returning
' it. Each method uses Modo to pick between the test and production generated proxy types. It
' builds an Auth from cuit and a token and sign that must already be held in the class, then
' builds the request, optionally dumps it to ArchivoXMLEnviado, sends it, and optionally dumps the
' reply to ArchivoXMLRecibido. The two methods ending in 2 use the CPE2 proxies,
' cpe2token/cpe2sign and the xcpe2 response fields, while cpeConsultarCPEFerroviarioPorCTG uses
' the CPE proxies, cpetoken/cpesign and the xcpe fields. The Boolean result only says whether a
' reply arrived; service-side errors are loaded through the CargarErrores helpers, and local
' failures go to iUltimoNumeroError and strUltimoMensajeError.
Option Strict Off
Option Explicit On

Imports System.Security
Imports System.Security.Cryptography.X509Certificates
Imports MySql.Data.MySqlClient
Imports System.IO
Imports System.Xml.XPath
Imports System.Xml.Serialization
Imports WSAFIPFEC
Imports System.Web
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Security.Cryptography
Imports System.Security.Cryptography.Xml
Imports QRCoder
Imports System.Net.Mail

Partial Public Class Factura



    ''' <summary>
    ''' Looks up one waybill by its composite key. cNumero and cPuntoVenta must be numeric strings
    ''' and nTipoComprobante must fit a Short, because those conversions run outside any Try and bad
    ''' input raises to the caller instead of setting an error code. Returns True whenever the
    ''' service answered, even if the answer lists errors.
    ''' </summary>
    Friend Function cpeConsultarCPEFerroviario2(ByVal cCuitSolicitante As String, ByVal nTipoComprobante As Integer, ByVal cPuntoVenta As String, ByVal cNumero As String) As Boolean
        Dim xConsultar As WSAFIPFEC.CPE2TEST.ConsultarFerroviariaSolicitud
        Dim xConsultarReal As WSAFIPFEC.CPE2.ConsultarFerroviariaSolicitud
        Dim ilErrorCorrelativo As Integer
        Dim xcpeAuth As WSAFIPFEC.CPE2TEST.Auth
        Dim xcpeRealAuth As WSAFIPFEC.CPE2.Auth

        cpeConsultarCPEFerroviario2 = False
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0

        ' The function's own return value doubles as the go-ahead flag. It starts True, and each
        ' later stage runs only while it is still True, so the auth failure below skips building
        ' and sending the request entirely.
        cpeConsultarCPEFerroviario2 = True
        cpe2ErrorItemCantidad = 0  'inicializo la cantidad de errores en el array de error
        ' Both response fields are cleared so that, after a failed call, callers reading either
        ' one see Nothing rather than the reply from an earlier query.
        xcpe2DetalleFerroviarioRespuesta = Nothing
        xcpe2RealDetalleFerroviarioRespuesta = Nothing
        ilErrorCorrelativo = 0

        ' Modo picks between two parallel branches that differ only in the generated proxy
        ' namespace, the URL field and the error loader, so a change to one branch has to be
        ' mirrored in the other.
        If Modo = modoFiscal.Test Then
            xcpeAuth = New WSAFIPFEC.CPE2TEST.Auth
            Try
                ' CLng on cuit is the step that can fail here, for example when cuit is empty or
                ' not numeric. That failure is reported as error 55 with the conversion message,
                ' and nothing is sent.
                xcpeAuth.cuitRepresentada = CLng(cuit)
                xcpeAuth.token = cpe2token
                xcpeAuth.sign = cpe2sign
            Catch exAuth As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = exAuth.Message
                cpeConsultarCPEFerroviario2 = False
            End Try

            If cpeConsultarCPEFerroviario2 = True Then
                xConsultar = New WSAFIPFEC.CPE2TEST.ConsultarFerroviariaSolicitud
                xConsultar.cartaPorte = New WSAFIPFEC.CPE2TEST.CartaPorte
                ' Example: cPuntoVenta "0005" and cNumero "123" give sucursal 5 and nroOrden 123.
                ' tipoCPE takes nTipoComprobante narrowed to Short, so a value above 32767
                ' overflows and throws here.
                xConsultar.cartaPorte.nroOrden = CInt(cNumero)
                xConsultar.cartaPorte.sucursal = CInt(cPuntoVenta)
                xConsultar.cartaPorte.tipoCPE = CShort(nTipoComprobante)
                ' A blank or whitespace-only solicitante CUIT leaves cuitSolicitanteSpecified
                ' False, so the serializer omits that element and no requesting CUIT is sent. Any
                ' other value must parse as a Long.
                If cCuitSolicitante.Trim = "" Then
                    cCuitSolicitante = "0"
                    xConsultar.cuitSolicitanteSpecified = False
                Else
                    xConsultar.cuitSolicitanteSpecified = True
                    xConsultar.cuitSolicitante = CLng(cCuitSolicitante)
                End If

                ' With nroCTGSpecified False the CTG element is left out, so the service
                ' identifies the waybill only by the cartaPorte key set above.
                xConsultar.nroCTGSpecified = False

                Try
                    Dim cpeService As New WSAFIPFEC.CPE2TEST.CpeService

                    ' Test mode always targets cpe2DireccionServicioTestURL, replacing whatever
                    ' default URL the generated proxy carries.
                    cpeService.Url = cpe2DireccionServicioTestURL

                    ' A proxy from proxydatos is attached only when ProxyUserName is non-empty;
                    ' otherwise the client keeps its default network settings.
                    If ProxyUserName = "" Then
                    Else
                        cpeService.Proxy = proxydatos()
                    End If

                    ' The outgoing request is written before the call, so the file exists even
                    ' when the call itself fails, and StreamWriter on a path overwrites any
                    ' earlier dump. Write errors only set strArchivoXMLError and never change the
                    ' returned value.
                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim xSerial As XmlSerializer
                            Dim SW As StreamWriter
                            xSerial = New XmlSerializer(GetType(WSAFIPFEC.CPE2TEST.ConsultarFerroviariaSolicitud))
                            SW = New StreamWriter(Me.ArchivoXMLEnviado)
                            xSerial.Serialize(SW, xConsultar)
                            SW.Close()
                        Catch exArchivoXML As Exception
                            strArchivoXMLError = exArchivoXML.Message
                        End Try
                    End If

                    ' A TimeOut of 0 keeps the client's default timeout; any other value replaces
                    ' it.
                    If TimeOut <> 0 Then
                        cpeService.Timeout = TimeOut
                    End If
                    xcpe2DetalleFerroviarioRespuesta = cpeService.consultarCPEFerroviaria(xcpeAuth, xConsultar)
                    ' A Nothing reply counts as failure but sets no error number or message, so
                    ' callers can see False while iUltimoNumeroError is still 0.
                    If xcpe2DetalleFerroviarioRespuesta Is Nothing Then
                        cpeConsultarCPEFerroviario2 = False
                    Else
                        cpeConsultarCPEFerroviario2 = True
                        ' A reply carrying an errores array still returns True. The errors are
                        ' loaded through cpe2CargarErrores for the test types, so callers must
                        ' check the error count to tell an accepted query from a rejected one.
                        If Not xcpe2DetalleFerroviarioRespuesta.errores Is Nothing Then
                            cpe2CargarErrores(xcpe2DetalleFerroviarioRespuesta.errores, 0)
                        End If
                    End If

                Catch exWebService As Exception
                    ' Any exception from creating the client, attaching the proxy, the call itself
                    ' or reading the reply lands here as error 66 with the exception message.
                    strUltimoMensajeError = exWebService.Message
                    iUltimoNumeroError = 66
                    cpeConsultarCPEFerroviario2 = False
                End Try
                ' The reply dump sits outside the service Try, so it also runs after error 66. In
                ' that case it serializes whatever the response field holds, which is Nothing if
                ' the call never returned.
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim xSerial As XmlSerializer
                        Dim SW As StreamWriter
                        xSerial = New XmlSerializer(GetType(WSAFIPFEC.CPE2TEST.DetalleFerroviariaRespuesta))
                        SW = New StreamWriter(Me.ArchivoXMLRecibido)
                        xSerial.Serialize(SW, xcpe2DetalleFerroviarioRespuesta)
                        SW.Close()
                    Catch exArchivoXML As Exception
                        strArchivoXMLError = exArchivoXML.Message
                    End Try
                End If

            End If

        Else
            ' Production branch. It follows the same steps as the test branch but uses the CPE2
            ' types, cpe2DireccionServicioURL and cpe2RealCargarErrores, and stores the reply in
            ' xcpe2RealDetalleFerroviarioRespuesta.
            xcpeRealAuth = New WSAFIPFEC.CPE2.Auth
            Try
                xcpeRealAuth.cuitRepresentada = CLng(cuit)
                xcpeRealAuth.token = cpe2token
                xcpeRealAuth.sign = cpe2sign
            Catch exAuth As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = exAuth.Message
                cpeConsultarCPEFerroviario2 = False
            End Try

            If cpeConsultarCPEFerroviario2 = True Then
                xConsultarReal = New WSAFIPFEC.CPE2.ConsultarFerroviariaSolicitud
                xConsultarReal.cartaPorte = New WSAFIPFEC.CPE2.CartaPorte
                ' The same key conversions as in the test branch; a non-numeric value here also
                ' escapes uncaught to the caller.
                xConsultarReal.cartaPorte.nroOrden = CInt(cNumero)
                xConsultarReal.cartaPorte.sucursal = CInt(cPuntoVenta)
                xConsultarReal.cartaPorte.tipoCPE = CShort(nTipoComprobante)
                If cCuitSolicitante.Trim = "" Then
                    cCuitSolicitante = "0"
                    xConsultarReal.cuitSolicitanteSpecified = False
                Else
                    xConsultarReal.cuitSolicitanteSpecified = True
                    xConsultarReal.cuitSolicitante = CLng(cCuitSolicitante)
                End If

                xConsultarReal.nroCTGSpecified = False


                Try
                    Dim cpeService As New WSAFIPFEC.CPE2.CpeService
                    ' Production always targets cpe2DireccionServicioURL, so the Modo setting
                    ' alone decides which endpoint receives the query.
                    cpeService.Url = cpe2DireccionServicioURL
                    If ProxyUserName = "" Then
                    Else
                        cpeService.Proxy = proxydatos()
                    End If

                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim xSerial As XmlSerializer
                            Dim SW As StreamWriter
                            xSerial = New XmlSerializer(GetType(WSAFIPFEC.CPE2.ConsultarFerroviariaSolicitud))
                            SW = New StreamWriter(Me.ArchivoXMLEnviado)
                            xSerial.Serialize(SW, xConsultarReal)
                            SW.Close()
                        Catch exArchivoXML As Exception
                            strArchivoXMLError = exArchivoXML.Message
                        End Try
                    End If

                    If TimeOut <> 0 Then
                        cpeService.Timeout = TimeOut
                    End If
                    ' Only the Real response field is filled in this branch; the test field stays
                    ' Nothing from the reset at the top.
                    xcpe2RealDetalleFerroviarioRespuesta = cpeService.consultarCPEFerroviaria(xcpeRealAuth, xConsultarReal)
                    If xcpe2RealDetalleFerroviarioRespuesta Is Nothing Then
                        cpeConsultarCPEFerroviario2 = False
                    Else
                        cpeConsultarCPEFerroviario2 = True
                        If Not xcpe2RealDetalleFerroviarioRespuesta.errores Is Nothing Then
                            cpe2RealCargarErrores(xcpe2RealDetalleFerroviarioRespuesta.errores, 0)
                        End If
                    End If

                Catch exWebService As Exception
                    strUltimoMensajeError = exWebService.Message
                    iUltimoNumeroError = 66
                    cpeConsultarCPEFerroviario2 = False
                End Try

                ' As in the test branch, the production reply is written even after a failed call,
                ' and a dump error never changes the result.
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim xSerial As XmlSerializer
                        Dim SW As StreamWriter
                        xSerial = New XmlSerializer(GetType(WSAFIPFEC.CPE2.DetalleFerroviariaRespuesta))
                        SW = New StreamWriter(Me.ArchivoXMLRecibido)
                        xSerial.Serialize(SW, xcpe2RealDetalleFerroviarioRespuesta)
                        SW.Close()
                    Catch exArchivoXML As Exception
                        strArchivoXMLError = exArchivoXML.Message
                    End Try
                End If

            End If

        End If

    End Function

    'cosultar CPE
    Friend Function cpeConsultarCPEFerroviarioPorCTG2(ByVal cCuitSolicitante As String, ByVal cCTG As String) As Boolean
        ' Looks up one waybill by CTG number instead of the cartaPorte key, using the CPE2
        ' proxies. The reset, auth, dump and error handling match cpeConsultarCPEFerroviario2 step
        ' for step, including error codes 55 and 66.
        Dim xConsultar As WSAFIPFEC.CPE2TEST.ConsultarFerroviariaSolicitud
        Dim xConsultarReal As WSAFIPFEC.CPE2.ConsultarFerroviariaSolicitud
        Dim ilErrorCorrelativo As Integer
        Dim xcpeAuth As WSAFIPFEC.CPE2TEST.Auth
        Dim xcpeRealAuth As WSAFIPFEC.CPE2.Auth

        cpeConsultarCPEFerroviarioPorCTG2 = False
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0

        cpeConsultarCPEFerroviarioPorCTG2 = True
        cpe2ErrorItemCantidad = 0  'inicializo la cantidad de errores en el array de error
        xcpe2DetalleFerroviarioRespuesta = Nothing
        xcpe2RealDetalleFerroviarioRespuesta = Nothing
        ilErrorCorrelativo = 0

        If Modo = modoFiscal.Test Then
            xcpeAuth = New WSAFIPFEC.CPE2TEST.Auth
            Try
                xcpeAuth.cuitRepresentada = CLng(cuit)
                xcpeAuth.token = cpe2token
                xcpeAuth.sign = cpe2sign
            Catch exAuth As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = exAuth.Message
                cpeConsultarCPEFerroviarioPorCTG2 = False
            End Try

            If cpeConsultarCPEFerroviarioPorCTG2 = True Then
                xConsultar = New WSAFIPFEC.CPE2TEST.ConsultarFerroviariaSolicitud
                If cCuitSolicitante.Trim = "" Then
                    cCuitSolicitante = "0"
                    xConsultar.cuitSolicitanteSpecified = False
                Else
                    xConsultar.cuitSolicitanteSpecified = True
                    xConsultar.cuitSolicitante = CLng(cCuitSolicitante)
                End If

                ' Unlike the key lookup, the CTG element is always sent and no cartaPorte is set.
                ' A blank cCTG is sent as 0 rather than omitted, and a non-numeric one makes CLng
                ' throw outside the service Try, so the exception reaches the caller.
                xConsultar.nroCTGSpecified = True
                If cCTG.Trim = "" Then
                    xConsultar.nroCTG = CLng("0")
                Else
                    xConsultar.nroCTG = CLng(cCTG)
                End If

                Try
                    Dim cpeService As New WSAFIPFEC.CPE2TEST.CpeService

                    cpeService.Url = cpe2DireccionServicioTestURL

                    If ProxyUserName = "" Then
                    Else
                        cpeService.Proxy = proxydatos()
                    End If

                    ' The request dump here contains only the solicitante CUIT and the CTG, since
                    ' no cartaPorte object is created for this lookup.
                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim xSerial As XmlSerializer
                            Dim SW As StreamWriter
                            xSerial = New XmlSerializer(GetType(WSAFIPFEC.CPE2TEST.ConsultarFerroviariaSolicitud))
                            SW = New StreamWriter(Me.ArchivoXMLEnviado)
                            xSerial.Serialize(SW, xConsultar)
                            SW.Close()
                        Catch exArchivoXML As Exception
                            strArchivoXMLError = exArchivoXML.Message
                        End Try
                    End If

                    If TimeOut <> 0 Then
                        cpeService.Timeout = TimeOut
                    End If
                    ' This fills the same test response field that cpeConsultarCPEFerroviario2
                    ' uses, so whichever of the two ran last owns its content.
                    xcpe2DetalleFerroviarioRespuesta = cpeService.consultarCPEFerroviaria(xcpeAuth, xConsultar)
                    If xcpe2DetalleFerroviarioRespuesta Is Nothing Then
                        cpeConsultarCPEFerroviarioPorCTG2 = False
                    Else
                        cpeConsultarCPEFerroviarioPorCTG2 = True
                        If Not xcpe2DetalleFerroviarioRespuesta.errores Is Nothing Then
                            ' Errors go into the same CPE2 error store that the key lookup uses,
                            ' after cpe2ErrorItemCantidad was reset at the top of this call.
                            cpe2CargarErrores(xcpe2DetalleFerroviarioRespuesta.errores, 0)
                        End If
                    End If

                Catch exWebService As Exception
                    strUltimoMensajeError = exWebService.Message
                    iUltimoNumeroError = 66
                    cpeConsultarCPEFerroviarioPorCTG2 = False
                End Try
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim xSerial As XmlSerializer
                        Dim SW As StreamWriter
                        xSerial = New XmlSerializer(GetType(WSAFIPFEC.CPE2TEST.DetalleFerroviariaRespuesta))
                        SW = New StreamWriter(Me.ArchivoXMLRecibido)
                        xSerial.Serialize(SW, xcpe2DetalleFerroviarioRespuesta)
                        SW.Close()
                    Catch exArchivoXML As Exception
                        strArchivoXMLError = exArchivoXML.Message
                    End Try
                End If

            End If

        Else
            xcpeRealAuth = New WSAFIPFEC.CPE2.Auth
            Try
                xcpeRealAuth.cuitRepresentada = CLng(cuit)
                xcpeRealAuth.token = cpe2token
                xcpeRealAuth.sign = cpe2sign
            Catch exAuth As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = exAuth.Message
                cpeConsultarCPEFerroviarioPorCTG2 = False
            End Try

            If cpeConsultarCPEFerroviarioPorCTG2 = True Then
                xConsultarReal = New WSAFIPFEC.CPE2.ConsultarFerroviariaSolicitud
                If cCuitSolicitante.Trim = "" Then
                    cCuitSolicitante = "0"
                    xConsultarReal.cuitSolicitanteSpecified = False
                Else
                    xConsultarReal.cuitSolicitanteSpecified = True
                    xConsultarReal.cuitSolicitante = CLng(cCuitSolicitante)
                End If

                ' The same CTG rule applies in production: the element is always specified, and a
                ' blank value is sent as 0.
                xConsultarReal.nroCTGSpecified = True
                If cCTG.Trim = "" Then
                    xConsultarReal.nroCTG = CLng("0")
                Else
                    xConsultarReal.nroCTG = CLng(cCTG)
                End If


                Try
                    Dim cpeService As New WSAFIPFEC.CPE2.CpeService
                    cpeService.Url = cpe2DireccionServicioURL
                    If ProxyUserName = "" Then
                    Else
                        cpeService.Proxy = proxydatos()
                    End If

                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim xSerial As XmlSerializer
                            Dim SW As StreamWriter
                            xSerial = New XmlSerializer(GetType(WSAFIPFEC.CPE2.ConsultarFerroviariaSolicitud))
                            SW = New StreamWriter(Me.ArchivoXMLEnviado)
                            xSerial.Serialize(SW, xConsultarReal)
                            SW.Close()
                        Catch exArchivoXML As Exception
                            strArchivoXMLError = exArchivoXML.Message
                        End Try
                    End If

                    If TimeOut <> 0 Then
                        cpeService.Timeout = TimeOut
                    End If
                    ' This shares xcpe2RealDetalleFerroviarioRespuesta with the production key
                    ' lookup, so each call overwrites the other's reply.
                    xcpe2RealDetalleFerroviarioRespuesta = cpeService.consultarCPEFerroviaria(xcpeRealAuth, xConsultarReal)
                    If xcpe2RealDetalleFerroviarioRespuesta Is Nothing Then
                        cpeConsultarCPEFerroviarioPorCTG2 = False
                    Else
                        cpeConsultarCPEFerroviarioPorCTG2 = True
                        If Not xcpe2RealDetalleFerroviarioRespuesta.errores Is Nothing Then
                            cpe2RealCargarErrores(xcpe2RealDetalleFerroviarioRespuesta.errores, 0)
                        End If
                    End If

                Catch exWebService As Exception
                    strUltimoMensajeError = exWebService.Message
                    iUltimoNumeroError = 66
                    cpeConsultarCPEFerroviarioPorCTG2 = False
                End Try

                ' The reply file is written even when the call failed, and a dump error never
                ' alters the returned value.
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim xSerial As XmlSerializer
                        Dim SW As StreamWriter
                        xSerial = New XmlSerializer(GetType(WSAFIPFEC.CPE2.DetalleFerroviariaRespuesta))
                        SW = New StreamWriter(Me.ArchivoXMLRecibido)
                        xSerial.Serialize(SW, xcpe2RealDetalleFerroviarioRespuesta)
                        SW.Close()
                    Catch exArchivoXML As Exception
                        strArchivoXMLError = exArchivoXML.Message
                    End Try
                End If

            End If

        End If

    End Function
    ''' <summary>
    ''' The same CTG lookup on the CPE proxies. It authenticates with cpetoken and cpesign, targets
    ''' cpeDireccionServicioTestURL or cpeDireccionServicioURL, resets cpeErrorItemCantidad and
    ''' loads errors with cpeCargarErrores or cpeRealCargarErrores, so its results live in the xcpe
    ''' fields, apart from the CPE2 methods.
    ''' </summary>
    Friend Function cpeConsultarCPEFerroviarioPorCTG(ByVal cCuitSolicitante As String, ByVal cCTG As String) As Boolean
        Dim xConsultar As WSAFIPFEC.CPETest.ConsultarFerroviariaSolicitud
        Dim xConsultarReal As WSAFIPFEC.CPE.ConsultarFerroviariaSolicitud
        Dim ilErrorCorrelativo As Integer
        Dim xcpeAuth As WSAFIPFEC.CPETest.Auth
        Dim xcpeRealAuth As WSAFIPFEC.CPE.Auth

        cpeConsultarCPEFerroviarioPorCTG = False
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0

        cpeConsultarCPEFerroviarioPorCTG = True
        cpeErrorItemCantidad = 0  'inicializo la cantidad de errores en el array de error
        ' Only the CPE response fields are cleared; the xcpe2 fields from an earlier CPE2 query
        ' keep their content.
        xcpeDetalleFerroviarioRespuesta = Nothing
        xcpeRealDetalleFerroviarioRespuesta = Nothing
        ilErrorCorrelativo = 0

        If Modo = modoFiscal.Test Then
            xcpeAuth = New WSAFIPFEC.CPETest.Auth
            Try
                ' The CPE token and sign are copied as they are, without any check. Only the cuit
                ' conversion can raise error 55 in this block.
                xcpeAuth.cuitRepresentada = CLng(cuit)
                xcpeAuth.token = cpetoken
                xcpeAuth.sign = cpesign
            Catch exAuth As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = exAuth.Message
                cpeConsultarCPEFerroviarioPorCTG = False
            End Try

            If cpeConsultarCPEFerroviarioPorCTG = True Then
                xConsultar = New WSAFIPFEC.CPETest.ConsultarFerroviariaSolicitud
                If cCuitSolicitante.Trim = "" Then
                    cCuitSolicitante = "0"
                    xConsultar.cuitSolicitanteSpecified = False
                Else
                    xConsultar.cuitSolicitanteSpecified = True
                    xConsultar.cuitSolicitante = CLng(cCuitSolicitante)
                End If

                ' As in the CPE2 CTG lookup, the CTG is always sent and a blank value becomes 0. A
                ' non-numeric cCTG raises to the caller.
                xConsultar.nroCTGSpecified = True
                If cCTG.Trim = "" Then
                    xConsultar.nroCTG = CLng("0")
                Else
                    xConsultar.nroCTG = CLng(cCTG)
                End If

                Try
                    Dim cpeService As New WSAFIPFEC.CPETest.CpeService

                    ' Test mode uses the CPE test endpoint field, which is separate from the CPE2
                    ' test URL, so each service generation can point at its own host.
                    cpeService.Url = cpeDireccionServicioTestURL

                    If ProxyUserName = "" Then
                    Else
                        cpeService.Proxy = proxydatos()
                    End If

                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim xSerial As XmlSerializer
                            Dim SW As StreamWriter
                            xSerial = New XmlSerializer(GetType(WSAFIPFEC.CPETest.ConsultarFerroviariaSolicitud))
                            SW = New StreamWriter(Me.ArchivoXMLEnviado)
                            xSerial.Serialize(SW, xConsultar)
                            SW.Close()
                        Catch exArchivoXML As Exception
                            strArchivoXMLError = exArchivoXML.Message
                        End Try
                    End If

                    If TimeOut <> 0 Then
                        cpeService.Timeout = TimeOut
                    End If
                    ' The reply is kept in xcpeDetalleFerroviarioRespuesta. Nothing here touches
                    ' the CPE2 fields or counters.
                    xcpeDetalleFerroviarioRespuesta = cpeService.consultarCPEFerroviaria(xcpeAuth, xConsultar)
                    If xcpeDetalleFerroviarioRespuesta Is Nothing Then
                        cpeConsultarCPEFerroviarioPorCTG = False
                    Else
                        cpeConsultarCPEFerroviarioPorCTG = True
                        If Not xcpeDetalleFerroviarioRespuesta.errores Is Nothing Then
                            ' The errors are counted in the CPE error store that was reset at the
                            ' top, so callers of this method must read the CPE counters, not the
                            ' CPE2 ones.
                            cpeCargarErrores(xcpeDetalleFerroviarioRespuesta.errores, 0)
                        End If
                    End If

                Catch exWebService As Exception
                    strUltimoMensajeError = exWebService.Message
                    iUltimoNumeroError = 66
                    cpeConsultarCPEFerroviarioPorCTG = False
                End Try

                ' This dumps the reply even after error 66; the serializer type must match the CPE
                ' test response class or the dump fails into strArchivoXMLError.
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim xSerial As XmlSerializer
                        Dim SW As StreamWriter
                        xSerial = New XmlSerializer(GetType(WSAFIPFEC.CPETest.DetalleFerroviariaRespuesta))
                        SW = New StreamWriter(Me.ArchivoXMLRecibido)
                        xSerial.Serialize(SW, xcpeDetalleFerroviarioRespuesta)
                        SW.Close()
                    Catch exArchivoXML As Exception
                        strArchivoXMLError = exArchivoXML.Message
                    End Try
                End If

            End If

        Else
            xcpeRealAuth = New WSAFIPFEC.CPE.Auth
            Try
                xcpeRealAuth.cuitRepresentada = CLng(cuit)
                xcpeRealAuth.token = cpetoken
                xcpeRealAuth.sign = cpesign
            Catch exAuth As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = exAuth.Message
                cpeConsultarCPEFerroviarioPorCTG = False
            End Try

            If cpeConsultarCPEFerroviarioPorCTG = True Then
                xConsultarReal = New WSAFIPFEC.CPE.ConsultarFerroviariaSolicitud
                If cCuitSolicitante.Trim = "" Then
                    cCuitSolicitante = "0"
                    xConsultarReal.cuitSolicitanteSpecified = False
                Else
                    xConsultarReal.cuitSolicitanteSpecified = True
                    xConsultarReal.cuitSolicitante = CLng(cCuitSolicitante)
                End If

                xConsultarReal.nroCTGSpecified = True
                If cCTG.Trim = "" Then
                    xConsultarReal.nroCTG = CLng("0")
                Else
                    xConsultarReal.nroCTG = CLng(cCTG)
                End If


                Try
                    Dim cpeService As New WSAFIPFEC.CPE.CpeService
                    ' Production always targets cpeDireccionServicioURL, the CPE counterpart of
                    ' the CPE2 production URL.
                    cpeService.Url = cpeDireccionServicioURL
                    If ProxyUserName = "" Then
                    Else
                        cpeService.Proxy = proxydatos()
                    End If

                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim xSerial As XmlSerializer
                            Dim SW As StreamWriter
                            xSerial = New XmlSerializer(GetType(WSAFIPFEC.CPE.ConsultarFerroviariaSolicitud))
                            SW = New StreamWriter(Me.ArchivoXMLEnviado)
                            xSerial.Serialize(SW, xConsultarReal)
                            SW.Close()
                        Catch exArchivoXML As Exception
                            strArchivoXMLError = exArchivoXML.Message
                        End Try
                    End If

                    If TimeOut <> 0 Then
                        cpeService.Timeout = TimeOut
                    End If
                    xcpeRealDetalleFerroviarioRespuesta = cpeService.consultarCPEFerroviaria(xcpeRealAuth, xConsultarReal)
                    If xcpeRealDetalleFerroviarioRespuesta Is Nothing Then
                        cpeConsultarCPEFerroviarioPorCTG = False
                    Else
                        cpeConsultarCPEFerroviarioPorCTG = True
                        If Not xcpeRealDetalleFerroviarioRespuesta.errores Is Nothing Then
                            ' Production errors are loaded through cpeRealCargarErrores, while the
                            ' call still returns True because a reply arrived.
                            cpeRealCargarErrores(xcpeRealDetalleFerroviarioRespuesta.errores, 0)
                        End If
                    End If

                Catch exWebService As Exception
                    strUltimoMensajeError = exWebService.Message
                    iUltimoNumeroError = 66
                    cpeConsultarCPEFerroviarioPorCTG = False
                End Try

                ' As in the other lookups, the production reply file is written even when the call
                ' failed, and a dump error never alters the returned value.
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim xSerial As XmlSerializer
                        Dim SW As StreamWriter
                        xSerial = New XmlSerializer(GetType(WSAFIPFEC.CPE.DetalleFerroviariaRespuesta))
                        SW = New StreamWriter(Me.ArchivoXMLRecibido)
                        xSerial.Serialize(SW, xcpeRealDetalleFerroviarioRespuesta)
                        SW.Close()
                    Catch exArchivoXML As Exception
                        strArchivoXMLError = exArchivoXML.Message
                    End Try
                End If

            End If

        End If

    End Function
End Class
