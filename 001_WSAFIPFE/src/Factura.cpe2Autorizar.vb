' Sends two operations, autorizarCPEAutomotor and aceptarEmisionDG, to a SOAP CpeService through
' generated client proxies, picking the CPE2TEST types in test mode and the CPE2 types otherwise.
' Each request object already held in a field is optionally written as XML to ArchivoXMLEnviado,
' sent with an Auth built from cuit, cpe2token and cpe2sign, and the reply is stored in a response
' field and optionally written to ArchivoXMLRecibido. The two methods share the class's last-error
' fields, strArchivoXMLError, cpe2ErrorItemCantidad and the shared
' GetRawResponseSoapExtension.intervenido flag. Callers must fill the request, token and sign
' fields before calling, and in production a license check runs first.
Option Strict Off
Option Explicit On

Imports System.Web
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization
Imports System.IO
Imports System
Imports System.Security.Cryptography
Imports System.Security.Cryptography.X509Certificates
Imports System.Net.Security
Partial Public Class Factura

    ''' <summary>
    ''' Returns True only when the service answered with a non-null DetalleAutomotorRespuesta; a
    ''' reply that carries an errores list still returns True, so callers have to inspect the loaded
    ''' errors separately. Every failure path sets iUltimoNumeroError and strUltimoMensajeError
    ''' instead of throwing.
    ''' </summary>
    Friend Function cpe2Autorizar() As Boolean

        ' Resetting the error state first means a True result is never paired with a message left
        ' over from an earlier call on the same instance.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        ' Despite its name, bandError holds the success flag: it starts True and each failure sets
        ' it to False, and it is returned unchanged at the end.
        Dim bandError As Boolean = True
        cpe2ErrorItemCantidad = 0

        ' Both response fields are cleared, not just the one for the current mode, so a reply from
        ' an earlier call in the other mode cannot be read as this call's result. Clearing them
        ' also means the response stays Nothing if the service call throws, which the later dump
        ' step relies on.
        Me.xcpe2DetalleAutomotorRespuesta = Nothing
        Me.xcpe2RealDetalleAutomotorRespuesta = Nothing
        Dim i As Integer = 0
        If Modo = modoFiscal.Test Then
            Dim cpe2Auth As New WSAFIPFEC.CPE2TEST.Auth
            Try
                ' CLng throws on a cuit that cannot be converted to a Long, for example a
                ' non-numeric text. That gives error 55, bandError becomes False, and no request
                ' is sent.
                cpe2Auth.cuitRepresentada = CLng(cuit)
                cpe2Auth.token = cpe2token
                cpe2Auth.sign = cpe2sign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bandError = False
            End Try
            If bandError Then
                Dim cpe2cli As New WSAFIPFEC.CPE2TEST.CpeService

                ' The test client always uses cpe2DireccionServicioTestURL, whatever URL the
                ' generated proxy was built with.
                cpe2cli.Url = Me.cpe2DireccionServicioTestURL
                Try
                    ' A proxy is attached only when a proxy user name is configured. Otherwise the
                    ' client keeps its default proxy settings.
                    If ProxyUserName <> "" Then
                        cpe2cli.Proxy = proxydatos()
                    End If
                    ' The request dump is best effort. A serialization or file error is kept in
                    ' strArchivoXMLError, but the service call still goes ahead.
                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim serializadorXML As New XmlSerializer(GetType(WSAFIPFEC.CPE2TEST.AutorizarAutomotorSolicitud))
                            Dim objStreamWriter As New StreamWriter(ArchivoXMLEnviado)
                            serializadorXML.Serialize(objStreamWriter, Me.xcpe2AutorizarAutomotorSolicitud)
                            objStreamWriter.Close()
                        Catch ex As Exception
                            Me.strArchivoXMLError = ex.Message
                        End Try
                    End If
                    ' Clearing the raw response text before the call lets the
                    ' InvalidOperationException handler tell whether anything arrived. If it is
                    ' still empty, the exception message is reported instead of parsed SOAP
                    ' content.
                    cpe2cli.ultimoxmlrecibido = ""
                    ' capturarTrafico is called with False just before the request and with True
                    ' after it returns. The second call is skipped when the service call throws.
                    capturarTrafico("", "WSAFIPFEC.CPE2test.CpeService".ToUpper, "autorizarCPEAutomotor".ToUpper, False)
                    If ArchivoSOAPEnviado = "" Then
                    Else
                        ' The flag is raised only for the duration of the call and is lowered
                        ' again when the call ends, whether it returns or throws.
                        GetRawResponseSoapExtension.intervenido = True
                    End If
                    ' A TimeOut of 0 leaves the client's default timeout in place.
                    If TimeOut <> 0 Then
                        cpe2cli.Timeout = TimeOut
                    End If
                    xcpe2DetalleAutomotorRespuesta = cpe2cli.autorizarCPEAutomotor(cpe2Auth, xcpe2AutorizarAutomotorSolicitud)
                    If ArchivoSOAPEnviado = "" Then
                    Else
                        GetRawResponseSoapExtension.intervenido = False
                    End If
                    capturarTrafico("", "WSAFIPFEC.CPE2test.CpeService".ToUpper, "autorizarCPEAutomotor".ToUpper, True)
                    ' A null reply is treated as a failure with code 3, and its message tells the
                    ' caller to reprocess.
                    If xcpe2DetalleAutomotorRespuesta Is Nothing Then
                        bandError = False
                        Me.iUltimoNumeroError = 3
                        Me.strUltimoMensajeError = "el servidor envió una respuesta vacia, aplicar reproceso"
                    Else
                        bandError = True
                        ' Server-side validation errors do not change bandError. They are handed
                        ' to cpe2CargarErrores with a starting value of 0, which works alongside
                        ' cpe2ErrorItemCantidad reset at the top.
                        If xcpe2DetalleAutomotorRespuesta.errores IsNot Nothing Then
                            cpe2CargarErrores(xcpe2DetalleAutomotorRespuesta.errores, 0)
                        End If
                    End If
                Catch ex As System.InvalidOperationException
                    ' InvalidOperationException is what XmlSerializer raises when it cannot read a
                    ' reply. When the raw text was captured, leerxmlsoaperror extracts the message
                    ' from it.
                    Me.iUltimoNumeroError = 95
                    bandError = False
                    If cpe2cli.ultimoxmlrecibido = "" Then
                        Me.strUltimoMensajeError = ex.Message
                    Else
                        Me.strUltimoMensajeError = leerxmlsoaperror(cpe2cli.ultimoxmlrecibido)
                    End If
                    ' The raw received text is saved here because the response object is still
                    ' Nothing on this path, so the serialized-response dump below does not run and
                    ' will not overwrite this file.
                    If ArchivoXMLRecibido <> "" Then
                        Try
                            File.WriteAllText(ArchivoXMLRecibido, cpe2cli.ultimoxmlrecibido)
                        Catch ex2 As Exception
                            Me.strArchivoXMLError = ex2.Message
                        End Try
                    End If
                Catch ex As System.Web.Services.Protocols.SoapHeaderException
                    ' SoapHeaderException does not derive from InvalidOperationException, so catch
                    ' order does not matter between them. Other SOAP faults fall through to the
                    ' general handler with code 66.
                    Me.iUltimoNumeroError = 97
                    bandError = False
                    Me.strUltimoMensajeError = leerxmlsoaperror(cpe2cli.ultimoxmlrecibido)
                    If ArchivoXMLRecibido <> "" Then
                        Try
                            File.WriteAllText(ArchivoXMLRecibido, cpe2cli.ultimoxmlrecibido)
                        Catch ex2 As Exception
                            Me.strArchivoXMLError = ex2.Message
                        End Try
                    End If
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bandError = False
                End Try
                ' This runs after every outcome of the Try, including the ones that skipped the
                ' reset inside it, so the shared flag is lowered on exception paths as well.
                If ArchivoSOAPEnviado <> "" Then
                    GetRawResponseSoapExtension.intervenido = False
                End If

                ' Only a successfully deserialized reply is re-serialized. On the failure paths
                ' the response is Nothing, and the raw text written by the catch blocks stays in
                ' the file.
                If ArchivoXMLRecibido <> "" And Me.xcpe2DetalleAutomotorRespuesta IsNot Nothing Then
                    Try

                        Dim serializadorXML As New XmlSerializer(GetType(WSAFIPFEC.CPE2TEST.DetalleAutomotorRespuesta))
                        Dim objStreamWriter As New StreamWriter(ArchivoXMLRecibido)
                        serializadorXML.Serialize(objStreamWriter, Me.xcpe2DetalleAutomotorRespuesta)
                        objStreamWriter.Close()
                    Catch ex As Exception
                        Me.strArchivoXMLError = ex.Message
                    End Try
                End If
            End If
        Else
            ' Production calls require that either license item 30 or item 35 reports "SI".
            ' Otherwise the method returns False at once with the getLicenciaMal text and leaves
            ' iUltimoNumeroError untouched.
            If getLicenciaInfo(30, 0) = "SI" Or getLicenciaInfo(35, 0) = "SI" Then
            Else
                strUltimoMensajeError = getLicenciaMal()
                Return False
            End If

            ' From here the production branch mirrors the test branch. It uses the CPE2 types, the
            ' xcpe2Real request and response fields, cpe2DireccionServicioURL and
            ' cpe2RealCargarErrores.
            Dim cpe2Auth As New WSAFIPFEC.CPE2.Auth
            Try
                cpe2Auth.cuitRepresentada = CLng(cuit)
                cpe2Auth.token = cpe2token
                cpe2Auth.sign = cpe2sign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bandError = False
            End Try
            If bandError Then
                Dim cpe2cli As New WSAFIPFEC.CPE2.CpeService
                cpe2cli.Url = Me.cpe2DireccionServicioURL
                Try
                    If ProxyUserName <> "" Then
                        cpe2cli.Proxy = proxydatos()
                    End If
                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim serializadorXML As New XmlSerializer(GetType(WSAFIPFEC.CPE2.AutorizarAutomotorSolicitud))
                            Dim objStreamWriter As New StreamWriter(ArchivoXMLEnviado)
                            ' The production dump serializes xcpe2RealAutorizarAutomotorSolicitud,
                            ' the same object sent below, not the test request field.
                            serializadorXML.Serialize(objStreamWriter, Me.xcpe2RealAutorizarAutomotorSolicitud)
                            objStreamWriter.Close()
                        Catch ex As Exception
                            Me.strArchivoXMLError = ex.Message
                        End Try
                    End If
                    cpe2cli.ultimoxmlrecibido = ""
                    capturarTrafico("", "WSAFIPFEC.CPE2.CpeService".ToUpper, "autorizarCPEAutomotor".ToUpper, False)
                    If ArchivoSOAPEnviado = "" Then
                    Else
                        GetRawResponseSoapExtension.intervenido = True
                    End If
                    If TimeOut <> 0 Then
                        cpe2cli.Timeout = TimeOut
                    End If
                    ' The result goes to xcpe2RealDetalleAutomotorRespuesta, so callers in
                    ' production mode must read the Real field rather than
                    ' xcpe2DetalleAutomotorRespuesta.
                    xcpe2RealDetalleAutomotorRespuesta = cpe2cli.autorizarCPEAutomotor(cpe2Auth, xcpe2RealAutorizarAutomotorSolicitud)
                    If ArchivoSOAPEnviado = "" Then
                    Else
                        GetRawResponseSoapExtension.intervenido = False
                    End If
                    capturarTrafico("", "WSAFIPFEC.CPE2.CpeService".ToUpper, "autorizarCPEAutomotor".ToUpper, True)
                    If xcpe2RealDetalleAutomotorRespuesta Is Nothing Then
                        bandError = False
                        Me.iUltimoNumeroError = 3
                        Me.strUltimoMensajeError = "el servidor envió una respuesta vacia, aplicarreproceso"
                    Else
                        bandError = True
                        If xcpe2RealDetalleAutomotorRespuesta.errores IsNot Nothing Then
                            cpe2RealCargarErrores(xcpe2RealDetalleAutomotorRespuesta.errores, 0)
                        End If
                    End If
                Catch ex As System.InvalidOperationException
                    Me.iUltimoNumeroError = 95
                    bandError = False
                    If cpe2cli.ultimoxmlrecibido = "" Then
                        Me.strUltimoMensajeError = ex.Message
                    Else
                        Me.strUltimoMensajeError = leerxmlsoaperror(cpe2cli.ultimoxmlrecibido)
                    End If
                    If ArchivoXMLRecibido <> "" Then
                        Try
                            File.WriteAllText(ArchivoXMLRecibido, cpe2cli.ultimoxmlrecibido)
                        Catch ex2 As Exception
                            Me.strArchivoXMLError = ex2.Message
                        End Try
                    End If
                Catch ex As System.Web.Services.Protocols.SoapHeaderException
                    Me.iUltimoNumeroError = 97
                    bandError = False
                    ' Unlike the test branch, the production header fault message appends the
                    ' exception text after the text parsed from the raw reply.
                    Me.strUltimoMensajeError = leerxmlsoaperror(cpe2cli.ultimoxmlrecibido) & ex.Message
                    If ArchivoXMLRecibido <> "" Then
                        Try
                            File.WriteAllText(ArchivoXMLRecibido, cpe2cli.ultimoxmlrecibido)
                        Catch ex2 As Exception
                            Me.strArchivoXMLError = ex2.Message
                        End Try
                    End If
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bandError = False
                End Try
                If ArchivoSOAPEnviado <> "" Then
                    GetRawResponseSoapExtension.intervenido = False
                End If

                ' This follows the same dump rule as test mode: the file receives the serialized
                ' reply only when one was received.
                If ArchivoXMLRecibido <> "" And Me.xcpe2RealDetalleAutomotorRespuesta IsNot Nothing Then
                    Try
                        Dim serializadorXML As New XmlSerializer(GetType(WSAFIPFEC.CPE2.DetalleAutomotorRespuesta))
                        Dim objStreamWriter As New StreamWriter(ArchivoXMLRecibido)
                        serializadorXML.Serialize(objStreamWriter, Me.xcpe2RealDetalleAutomotorRespuesta)
                        objStreamWriter.Close()
                    Catch ex As Exception
                        Me.strArchivoXMLError = ex.Message
                    End Try
                End If
            End If
        End If

        ' The value is False after a license failure, an Auth build failure, an exception or a
        ' null reply, and True otherwise.
        Return bandError
    End Function

    ''' <summary>
    ''' Sends aceptarEmisionDG and stores the CartaPorteRespuesta, following the same flow, error
    ''' codes and dump rules as cpe2Autorizar but with the AceptarEmisionDG request fields.
    ''' </summary>
    Public Function cpeAceptarEmision() As Boolean
        ' When cpeVersion is 0 or 1 the method refuses immediately. It sets only the message, so
        ' iUltimoNumeroError keeps whatever an earlier call left there.
        Select Case cpeVersion
            Case 0, 1
                Me.strUltimoMensajeError = "No soportado en instalador"
                Return False
        End Select


        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim bandError As Boolean = True
        cpe2ErrorItemCantidad = 0

        ' Both CartaPorteRespuesta fields are cleared so a stale reply from either mode cannot
        ' survive a failed call.
        Me.xcpe2CartaPorteRespuesta = Nothing
        Me.xcpe2RealCartaPorteRespuesta = Nothing
        Dim i As Integer = 0
        ' Test mode needs no license check. Only the production branch below checks the license.
        If Modo = modoFiscal.Test Then
            Dim cpe2Auth As New WSAFIPFEC.CPE2TEST.Auth
            Try
                cpe2Auth.cuitRepresentada = CLng(cuit)
                cpe2Auth.token = cpe2token
                cpe2Auth.sign = cpe2sign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bandError = False
            End Try
            If bandError Then
                Dim cpe2cli As New WSAFIPFEC.CPE2TEST.CpeService

                cpe2cli.Url = Me.cpe2DireccionServicioTestURL
                Try
                    If ProxyUserName <> "" Then
                        cpe2cli.Proxy = proxydatos()
                    End If
                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim serializadorXML As New XmlSerializer(GetType(WSAFIPFEC.CPE2TEST.AceptarEmisionDGSolicitud))
                            Dim objStreamWriter As New StreamWriter(ArchivoXMLEnviado)
                            serializadorXML.Serialize(objStreamWriter, Me.xcpe2AceptarEmisionDGSolicitud)
                            objStreamWriter.Close()
                        Catch ex As Exception
                            Me.strArchivoXMLError = ex.Message
                        End Try
                    End If
                    ' The raw response is reset before the call, as in cpe2Autorizar, so an empty
                    ' value after a deserialization failure means nothing was captured.
                    cpe2cli.ultimoxmlrecibido = ""
                    capturarTrafico("", "WSAFIPFEC.CPE2test.CpeService".ToUpper, "aceptarEmisionDG".ToUpper, False)
                    If ArchivoSOAPEnviado = "" Then
                    Else
                        GetRawResponseSoapExtension.intervenido = True
                    End If
                    If TimeOut <> 0 Then
                        cpe2cli.Timeout = TimeOut
                    End If
                    ' The reply is assigned only if the call returns. An exception leaves the
                    ' field Nothing from the reset above.
                    xcpe2CartaPorteRespuesta = cpe2cli.aceptarEmisionDG(cpe2Auth, xcpe2AceptarEmisionDGSolicitud)
                    If ArchivoSOAPEnviado = "" Then
                    Else
                        GetRawResponseSoapExtension.intervenido = False
                    End If
                    capturarTrafico("", "WSAFIPFEC.CPE2test.CpeService".ToUpper, "aceptarEmisionDG".ToUpper, True)
                    ' A null CartaPorteRespuesta maps to error code 3, the same code cpe2Autorizar
                    ' uses.
                    If xcpe2CartaPorteRespuesta Is Nothing Then
                        bandError = False
                        Me.iUltimoNumeroError = 3
                        Me.strUltimoMensajeError = "el servidor envió una respuesta vacia, aplicar reproceso"
                    Else
                        bandError = True
                        ' A reply that lists errors still counts as success here. The errors are
                        ' loaded through cpe2CargarErrores with a starting value of 0.
                        If xcpe2CartaPorteRespuesta.errores IsNot Nothing Then
                            cpe2CargarErrores(xcpe2CartaPorteRespuesta.errores, 0)
                        End If
                    End If
                Catch ex As System.InvalidOperationException
                    Me.iUltimoNumeroError = 95
                    bandError = False
                    If cpe2cli.ultimoxmlrecibido = "" Then
                        Me.strUltimoMensajeError = ex.Message
                    Else
                        Me.strUltimoMensajeError = leerxmlsoaperror(cpe2cli.ultimoxmlrecibido)
                    End If
                    If ArchivoXMLRecibido <> "" Then
                        Try
                            File.WriteAllText(ArchivoXMLRecibido, cpe2cli.ultimoxmlrecibido)
                        Catch ex2 As Exception
                            Me.strArchivoXMLError = ex2.Message
                        End Try
                    End If
                Catch ex As System.Web.Services.Protocols.SoapHeaderException
                    Me.iUltimoNumeroError = 97
                    bandError = False
                    ' In test mode the header fault message is only the text parsed from the
                    ' captured raw reply, without the exception text.
                    Me.strUltimoMensajeError = leerxmlsoaperror(cpe2cli.ultimoxmlrecibido)
                    If ArchivoXMLRecibido <> "" Then
                        Try
                            File.WriteAllText(ArchivoXMLRecibido, cpe2cli.ultimoxmlrecibido)
                        Catch ex2 As Exception
                            Me.strArchivoXMLError = ex2.Message
                        End Try
                    End If
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bandError = False
                End Try
                ' The flag is lowered again after the Try, covering paths where the call threw
                ' before the inner reset ran.
                If ArchivoSOAPEnviado <> "" Then
                    GetRawResponseSoapExtension.intervenido = False
                End If

                ' Because the reply is Nothing after any exception, this dump does not replace the
                ' raw text saved by the catch blocks.
                If ArchivoXMLRecibido <> "" And Me.xcpe2CartaPorteRespuesta IsNot Nothing Then
                    Try

                        Dim serializadorXML As New XmlSerializer(GetType(WSAFIPFEC.CPE2TEST.CartaPorteRespuesta))
                        Dim objStreamWriter As New StreamWriter(ArchivoXMLRecibido)
                        serializadorXML.Serialize(objStreamWriter, Me.xcpe2CartaPorteRespuesta)
                        objStreamWriter.Close()
                    Catch ex As Exception
                        Me.strArchivoXMLError = ex.Message
                    End Try
                End If
            End If
        Else
            ' For this operation production accepts license item 30 or item 37, where
            ' cpe2Autorizar accepts item 30 or item 35.
            If getLicenciaInfo(30, 0) = "SI" Or getLicenciaInfo(37, 0) = "SI" Then
            Else
                strUltimoMensajeError = getLicenciaMal()
                Return False
            End If

            ' Auth is built from the same cuit, cpe2token and cpe2sign fields as the other
            ' operation, so one token and sign pair serves both calls.
            Dim cpe2Auth As New WSAFIPFEC.CPE2.Auth
            Try
                cpe2Auth.cuitRepresentada = CLng(cuit)
                cpe2Auth.token = cpe2token
                cpe2Auth.sign = cpe2sign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bandError = False
            End Try
            If bandError Then
                Dim cpe2cli As New WSAFIPFEC.CPE2.CpeService
                cpe2cli.Url = Me.cpe2DireccionServicioURL
                Try
                    If ProxyUserName <> "" Then
                        cpe2cli.Proxy = proxydatos()
                    End If
                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim serializadorXML As New XmlSerializer(GetType(WSAFIPFEC.CPE2.AceptarEmisionDGSolicitud))
                            Dim objStreamWriter As New StreamWriter(ArchivoXMLEnviado)
                            serializadorXML.Serialize(objStreamWriter, Me.xcpe2RealAceptarEmisionDGSolicitud)
                            objStreamWriter.Close()
                        Catch ex As Exception
                            Me.strArchivoXMLError = ex.Message
                        End Try
                    End If
                    cpe2cli.ultimoxmlrecibido = ""
                    capturarTrafico("", "WSAFIPFEC.CPE2.CpeService".ToUpper, "aceptarEmisionDG".ToUpper, False)
                    If ArchivoSOAPEnviado = "" Then
                    Else
                        GetRawResponseSoapExtension.intervenido = True
                    End If
                    If TimeOut <> 0 Then
                        cpe2cli.Timeout = TimeOut
                    End If
                    ' Production replies land in xcpe2RealCartaPorteRespuesta, sent from
                    ' xcpe2RealAceptarEmisionDGSolicitud.
                    xcpe2RealCartaPorteRespuesta = cpe2cli.aceptarEmisionDG(cpe2Auth, xcpe2RealAceptarEmisionDGSolicitud)
                    If ArchivoSOAPEnviado = "" Then
                    Else
                        GetRawResponseSoapExtension.intervenido = False
                    End If
                    capturarTrafico("", "WSAFIPFEC.CPE2.CpeService".ToUpper, "aceptarEmisionDG".ToUpper, True)
                    If xcpe2RealCartaPorteRespuesta Is Nothing Then
                        bandError = False
                        Me.iUltimoNumeroError = 3
                        Me.strUltimoMensajeError = "el servidor envió una respuesta vacia, aplicarreproceso"
                    Else
                        bandError = True
                        ' Production errors go to cpe2RealCargarErrores, which takes the CPE2
                        ' error types rather than the CPE2TEST ones.
                        If xcpe2RealCartaPorteRespuesta.errores IsNot Nothing Then
                            cpe2RealCargarErrores(xcpe2RealCartaPorteRespuesta.errores, 0)
                        End If
                    End If
                Catch ex As System.InvalidOperationException
                    Me.iUltimoNumeroError = 95
                    bandError = False
                    If cpe2cli.ultimoxmlrecibido = "" Then
                        Me.strUltimoMensajeError = ex.Message
                    Else
                        Me.strUltimoMensajeError = leerxmlsoaperror(cpe2cli.ultimoxmlrecibido)
                    End If
                    If ArchivoXMLRecibido <> "" Then
                        Try
                            File.WriteAllText(ArchivoXMLRecibido, cpe2cli.ultimoxmlrecibido)
                        Catch ex2 As Exception
                            Me.strArchivoXMLError = ex2.Message
                        End Try
                    End If
                Catch ex As System.Web.Services.Protocols.SoapHeaderException
                    Me.iUltimoNumeroError = 97
                    bandError = False
                    ' The production header fault message combines the parsed raw reply with the
                    ' exception message, as in cpe2Autorizar.
                    Me.strUltimoMensajeError = leerxmlsoaperror(cpe2cli.ultimoxmlrecibido) & ex.Message
                    If ArchivoXMLRecibido <> "" Then
                        Try
                            File.WriteAllText(ArchivoXMLRecibido, cpe2cli.ultimoxmlrecibido)
                        Catch ex2 As Exception
                            Me.strArchivoXMLError = ex2.Message
                        End Try
                    End If
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bandError = False
                End Try
                If ArchivoSOAPEnviado <> "" Then
                    GetRawResponseSoapExtension.intervenido = False
                End If

                ' The dump is written only when a production reply was received, mirroring the
                ' test branch.
                If ArchivoXMLRecibido <> "" And Me.xcpe2RealCartaPorteRespuesta IsNot Nothing Then
                    Try
                        Dim serializadorXML As New XmlSerializer(GetType(WSAFIPFEC.CPE2.CartaPorteRespuesta))
                        Dim objStreamWriter As New StreamWriter(ArchivoXMLRecibido)
                        serializadorXML.Serialize(objStreamWriter, Me.xcpe2RealCartaPorteRespuesta)
                        objStreamWriter.Close()
                    Catch ex As Exception
                        Me.strArchivoXMLError = ex.Message
                    End Try
                End If
            End If
        End If

        ' The method returns True only when a non-null reply arrived with no exception and no Auth
        ' or license failure.
        Return bandError
    End Function

End Class
