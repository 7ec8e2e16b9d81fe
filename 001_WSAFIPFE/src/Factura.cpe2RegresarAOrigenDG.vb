' Both methods send a return-to-origin request for a waybill to a SOAP service, choosing the test
' or the production proxy by Modo, and leave the outcome in shared fields of Factura. Each run
' first clears the last error text and number, the error item count and both response fields. It
' then fills an Auth from cuit, cpe2token and cpe2sign, sets URL, proxy and timeout, and calls the
' service with a request the caller must have stored beforehand. Optional paths in
' ArchivoXMLEnviado and ArchivoXMLRecibido save the request and the response as XML, and
' ArchivoSOAPEnviado switches GetRawResponseSoapExtension.intervenido on only for the duration of
' the call.
Imports Microsoft.VisualBasic.CallType
Imports System
Imports QRCoder
Imports System.Data.OleDb
Imports System.Xml
Imports System.Xml.Serialization
Imports System.IO
Imports System.Threading
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Globalization.CultureInfo
Imports WSAFIPFE.WSAFIPFEC
Imports MySql.Data.MySqlClient
Imports System.Web.Services.Protocols
Partial Public Class Factura

    ''Declaraciones Carta de Porte 
    ''' <summary>
    ''' Sends a return-to-origin request for a truck waybill. The request must already be in
    ''' xcpe2RegresoOrigenAutomotorDGSolicitud for Test mode, or in
    ''' xcpe2RealRegresoOrigenautomotorDGSolicitud otherwise. Only the field that matches Modo is
    ''' sent. Returns True when the service answered with a response object, even if that response
    ''' carries errors.
    ''' </summary>
    Friend Function cpe2RegresarAOrigenDG() As Boolean

        ' Resetting the error state first means a message or number from an earlier call is never
        ' reported for this one; any path below that fails without setting a number leaves it at
        ' 0.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim ok As Boolean = True
        cpe2ErrorItemCantidad = 0
        ' Both response fields are cleared, not only the one for the current mode, so a caller
        ' that reads either field sees Nothing rather than a previous result when this call fails
        ' before the service answers.
        xcpe2CartaPorteRespuesta = Nothing
        xcpe2RealCartaPorteRespuesta = Nothing
        Dim idComprobanteAProcesar As Integer = 0


        ' Only modoFiscal.Test takes the test service; every other Modo value falls into the
        ' production branch with its license check.
        If Modo = modoFiscal.Test Then

            Dim auth As New WSAFIPFEC.CPE2TEST.Auth

            ' If filling the credentials throws, ok becomes False and the If ok block below skips
            ' the whole call, so the method returns False with error 55 instead of leaving early
            ' as the production branch does.
            Try
                auth.cuitRepresentada = cuit
                auth.token = cpe2token
                auth.sign = cpe2sign

            Catch ex As Exception
                iUltimoNumeroError = 55 'Tipo de error fuera del rango permitido. Error da appservidor
                strUltimoMensajeError = ex.Message
                ok = False
            End Try

            If ok Then
                Dim CPE2 As New WSAFIPFEC.CPE2TEST.CpeService
                Try

                    CPE2.Url = cpe2DireccionServicioTestURL
                    ' The proxy is assigned only when ProxyUserName is non-empty; with an empty
                    ' name the service object keeps its default proxy settings.
                    If ProxyUserName = "" Then
                    Else
                        CPE2.Proxy = Me.proxydatos()
                    End If

                    ' The request is saved before the call, so the file exists even when the call
                    ' later fails; a failed write only records its message in strArchivoXMLError
                    ' and does not stop the request from being sent.
                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim writerSolicitud As System.IO.StreamWriter
                            Dim serializerSolicitud As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFEC.CPE2TEST.RegresoOrigenAutomotorDGSolicitud))
                            writerSolicitud = New System.IO.StreamWriter(ArchivoXMLEnviado)
                            serializerSolicitud.Serialize(writerSolicitud, xcpe2RegresoOrigenAutomotorDGSolicitud)
                            writerSolicitud.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If
                    ' Cleared before the call so that, inside the catch blocks, a non-empty
                    ' ultimoxmlrecibido can only hold text received during this request.
                    CPE2.ultimoxmlrecibido = ""
                    ' capturarTrafico brackets the call, with False before it and True after it,
                    ' and receives the service and method names in upper case.
                    capturarTrafico("", "WSAFIPFEC.CPE2test.CpeService".ToUpper, "regresoOrigenCPEAutomotor".ToUpper, False)
                    ' The empty Then branch means the flag is raised only when a SOAP capture path
                    ' is configured.
                    If ArchivoSOAPEnviado = "" Then
                    Else
                        GetRawResponseSoapExtension.intervenido = True
                    End If

                    ' TimeOut is used as a Boolean here, so any nonzero value is applied as the
                    ' timeout and 0 leaves the service default in place.
                    If TimeOut Then
                        CPE2.Timeout = TimeOut
                    End If


                    ' The request sent is xcpe2RegresoOrigenAutomotorDGSolicitud, the same object
                    ' written to ArchivoXMLEnviado above.
                    xcpe2CartaPorteRespuesta = CPE2.regresoOrigenCPEAutomotorDG(auth, xcpe2RegresoOrigenAutomotorDGSolicitud)
                    capturarTrafico("", "WSAFIPFEC.CPE2test.CpeService".ToUpper, "regresoOrigenCPEAutomotor".ToUpper, True)
                    ' Lowering the flag here covers the normal path; the same reset at ging also
                    ' covers the paths that leave through an exception.
                    If ArchivoSOAPEnviado = "" Then
                    Else
                        GetRawResponseSoapExtension.intervenido = False
                    End If


                    ' A Nothing response counts as failure without an error number (it stays 0),
                    ' and the jump to ging skips the check for service errors.
                    If xcpe2CartaPorteRespuesta Is Nothing Then
                        ok = False
                        GoTo ging
                    End If

                    ok = True
                    ' When the response carries errores they are loaded through cpe2CargarErrores
                    ' starting at 0, but ok stays True, so a True result can still hold a
                    ' rejection that the caller must look for in the loaded errors.
                    If Not xcpe2CartaPorteRespuesta.errores Is Nothing Then
                        cpe2CargarErrores(xcpe2CartaPorteRespuesta.errores, 0)
                    End If

                Catch invEx As InvalidOperationException
                    ' An InvalidOperationException here typically comes from the XML serializer
                    ' failing to read the reply; if raw reply text was captured, leerxmlsoaperror
                    ' extracts the message from it, otherwise the exception text is kept.
                    iUltimoNumeroError = 95 'Codigo generico de error no comtemplado.
                    ok = False
                    If CPE2.ultimoxmlrecibido = "" Then
                        strUltimoMensajeError = invEx.Message
                    Else
                        strUltimoMensajeError = leerxmlsoaperror(CPE2.ultimoxmlrecibido)
                    End If

                    If ArchivoXMLRecibido <> "" Then
                        Try
                            ' The raw reply is written because no response object exists on this
                            ' path, so this text is the only record of what came back.
                            File.WriteAllText(ArchivoXMLRecibido, CPE2.ultimoxmlrecibido)
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                Catch sh As SoapHeaderException
                    ' For a SOAP header fault the message is always taken from the captured reply
                    ' through leerxmlsoaperror, even when ultimoxmlrecibido is still empty.
                    iUltimoNumeroError = 97 ' Tipo de error desconocido por la dll.
                    ok = False
                    strUltimoMensajeError = leerxmlsoaperror(CPE2.ultimoxmlrecibido)

                    If ArchivoXMLRecibido <> "" Then
                        Try
                            File.WriteAllText(ArchivoXMLRecibido, CPE2.ultimoxmlrecibido)
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If


                Catch ex As Exception
                    ' Any other exception keeps only its message under code 66; no reply file is
                    ' written on this path.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66 ' Error generico. 
                    ok = False
                End Try

' Every path from the Try block ends here: normal completion, the jump on a Nothing response, and
' all three catch blocks.
ging:
                If ArchivoSOAPEnviado <> "" Then
                    GetRawResponseSoapExtension.intervenido = False
                End If

                ' Only a response object is serialized here; after an exception the response is
                ' Nothing, so the raw text written in the catch block stays in the file instead of
                ' being overwritten.
                If ArchivoXMLRecibido <> "" And Not xcpe2CartaPorteRespuesta Is Nothing Then
                    Try
                        Dim writer As System.IO.StreamWriter
                        Dim serializer As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFEC.CPE2TEST.CartaPorteRespuesta))
                        writer = New System.IO.StreamWriter(ArchivoXMLRecibido)
                        serializer.Serialize(writer, xcpe2CartaPorteRespuesta)
                        writer.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If


            End If

        Else
            ' Production calls need either of the two license checks to return "SI"; otherwise the
            ' message from getLicenciaMal is stored and False is returned before any request is
            ' built, with the error number left at 0.
            If getLicenciaInfo(30, 0) = "SI" Or getLicenciaInfo(37, 0) = "SI" Then

            Else
                strUltimoMensajeError = getLicenciaMal()
                Return False
            End If

            Dim auth As New WSAFIPFEC.CPE2.Auth

            Try
                auth.cuitRepresentada = cuit
                auth.token = cpe2token
                auth.sign = cpe2sign

            Catch ex As Exception
                iUltimoNumeroError = 55 'Tipo de error fuera del rango permitido. Error da appservidor
                strUltimoMensajeError = ex.Message
                ok = False
                ' Unlike the test branch, a credential failure in production leaves the method
                ' immediately, so no request file, traffic capture or response file is produced.
                Return False
            End Try

            Dim cpe2 As New WSAFIPFEC.CPE2.CpeService
            Try


                ' The production service URL comes from cpe2DireccionServicioURL, while the test
                ' branch uses cpe2DireccionServicioTestURL.
                cpe2.Url = cpe2DireccionServicioURL
                If ProxyUserName = "" Then

                Else
                    cpe2.Proxy = Me.proxydatos()
                End If

                If ArchivoXMLEnviado <> "" Then
                    Try
                        Dim writerSolicitud As System.IO.StreamWriter
                        Dim serializerSolicitud As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFEC.CPE2.RegresoOrigenAutomotorDGSolicitud))
                        writerSolicitud = New System.IO.StreamWriter(ArchivoXMLEnviado)
                        ' Production saves and sends xcpe2RealRegresoOrigenautomotorDGSolicitud;
                        ' the test request field is ignored in this branch.
                        serializerSolicitud.Serialize(writerSolicitud, xcpe2RealRegresoOrigenautomotorDGSolicitud)
                        writerSolicitud.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
                cpe2.ultimoxmlrecibido = ""
                capturarTrafico("", "WSAFIPFEC.CPE2.CpeService".ToUpper, "regresoOrigenCPEAutomotor".ToUpper, False)
                If ArchivoSOAPEnviado = "" Then
                Else
                    GetRawResponseSoapExtension.intervenido = True
                End If

                If TimeOut Then
                    cpe2.Timeout = TimeOut
                End If


                ' The reply is stored in xcpe2RealCartaPorteRespuesta, the production counterpart
                ' of the test response field.
                xcpe2RealCartaPorteRespuesta = cpe2.regresoOrigenCPEAutomotorDG(auth, xcpe2RealRegresoOrigenautomotorDGSolicitud)
                capturarTrafico("", "WSAFIPFEC.CPE2.CpeService".ToUpper, "regresoOrigenCPEAutomotor".ToUpper, True)
                If ArchivoSOAPEnviado = "" Then
                Else
                    GetRawResponseSoapExtension.intervenido = False
                End If


                ' As in the test branch, a Nothing reply gives False with error number 0 and skips
                ' loading errors.
                If xcpe2RealCartaPorteRespuesta Is Nothing Then
                    ok = False
                    GoTo cont
                End If

                ok = True
                If Not xcpe2RealCartaPorteRespuesta.errores Is Nothing Then
                    ' Production errors go through cpe2RealCargarErrores, which takes the
                    ' production response's errores; ok still stays True.
                    cpe2RealCargarErrores(xcpe2RealCartaPorteRespuesta.errores, 0)
                End If

            Catch invEx As InvalidOperationException
                iUltimoNumeroError = 95 'Codigo generico de error no comtemplado.
                ok = False
                If cpe2.ultimoxmlrecibido = "" Then
                    strUltimoMensajeError = invEx.Message
                Else
                    strUltimoMensajeError = leerxmlsoaperror(cpe2.ultimoxmlrecibido)
                End If

                If ArchivoXMLRecibido <> "" Then
                    Try
                        File.WriteAllText(ArchivoXMLRecibido, cpe2.ultimoxmlrecibido)
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If

            Catch sh As SoapHeaderException
                iUltimoNumeroError = 97 ' Tipo de error desconocido por la dll.
                ok = False
                strUltimoMensajeError = leerxmlsoaperror(cpe2.ultimoxmlrecibido)

                If ArchivoXMLRecibido <> "" Then
                    Try
                        File.WriteAllText(ArchivoXMLRecibido, cpe2.ultimoxmlrecibido)
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If


            Catch ex As Exception
                strUltimoMensajeError = ex.Message
                iUltimoNumeroError = 66 ' Error generico. 
                ok = False
            End Try

' Shared exit of the production Try block, reached both by the jump on a Nothing reply and by
' every catch.
cont:
            If ArchivoSOAPEnviado <> "" Then
                GetRawResponseSoapExtension.intervenido = False
            End If

            ' The production response is serialized with the CPE2 CartaPorteRespuesta type, so
            ' this file has the production schema rather than the test one.
            If ArchivoXMLRecibido <> "" And Not xcpe2RealCartaPorteRespuesta Is Nothing Then
                Try
                    Dim writer As System.IO.StreamWriter
                    Dim serializer As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFEC.CPE2.CartaPorteRespuesta))
                    writer = New System.IO.StreamWriter(ArchivoXMLRecibido)
                    serializer.Serialize(writer, xcpe2RealCartaPorteRespuesta)
                    writer.Close()
                Catch ex As Exception
                    strArchivoXMLError = ex.Message
                End Try
            End If


        End If

        ' True means only that a response object came back in the selected mode; any errors it
        ' carried must be checked separately.
        Return ok


    End Function
   
    ''' <summary>
    ''' Sends the emission/destination variant of the return-to-origin request, following the same
    ''' steps as cpe2RegresarAOrigenDG but with the RegresoOrigenEmisionDestinoDG request fields for
    ''' each mode. It requires cpeVersion above 1 and returns True when the service answered with a
    ''' response object, even one carrying errors.
    ''' </summary>
    Public Function cpeRegresaraOrigenEmision() As Boolean

        ' Versions 0 and 1 return False with a fixed message and leave the error number and both
        ' response fields as the previous call left them, because the reset below is never
        ' reached; for example cpeVersion 1 stops here, while 2 or any other value goes on.
        Select Case cpeVersion
            Case 0, 1
                strUltimoMensajeError = "No soportado por el servidor"
                Return False
            Case Else

                strUltimoMensajeError = ""
                iUltimoNumeroError = 0
                Dim ok As Boolean = True
                cpe2ErrorItemCantidad = 0
                xcpe2CartaPorteRespuesta = Nothing
                xcpe2RealCartaPorteRespuesta = Nothing
                Dim idComprobanteAProcesar As Integer = 0


                ' Any Modo other than Test uses the production service; the caller must have
                ' filled xcpe2RegresoOrigenEmisionDestinoDGSolicitud for Test or
                ' xcpe2RealRegresoOrigenEmisionDestinoDGSolicitud otherwise.
                If Modo = modoFiscal.Test Then

                    Dim auth As New WSAFIPFEC.CPE2TEST.Auth

                    Try
                        auth.cuitRepresentada = cuit
                        auth.token = cpe2token
                        auth.sign = cpe2sign

                    Catch ex As Exception
                        iUltimoNumeroError = 55 'Tipo de error fuera del rango permitido. Error da appservidor
                        strUltimoMensajeError = ex.Message
                        ok = False
                    End Try

                    ' A credential failure above leaves ok False, so this block is skipped and the
                    ' method returns False with error 55.
                    If ok Then
                        Dim CPE2 As New WSAFIPFEC.CPE2TEST.CpeService
                        Try

                            CPE2.Url = cpe2DireccionServicioTestURL
                            If ProxyUserName = "" Then
                            Else
                                CPE2.Proxy = Me.proxydatos()
                            End If

                            If ArchivoXMLEnviado <> "" Then
                                Try
                                    Dim writerSolicitud As System.IO.StreamWriter
                                    Dim serializerSolicitud As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFEC.CPE2TEST.RegresoOrigenEmisionDestinoDGSolicitud))
                                    writerSolicitud = New System.IO.StreamWriter(ArchivoXMLEnviado)
                                    serializerSolicitud.Serialize(writerSolicitud, xcpe2RegresoOrigenEmisionDestinoDGSolicitud)
                                    writerSolicitud.Close()
                                Catch ex As Exception
                                    strArchivoXMLError = ex.Message
                                End Try
                            End If
                            ' Cleared so the catch blocks only see reply text from this request.
                            CPE2.ultimoxmlrecibido = ""
                            capturarTrafico("", "WSAFIPFEC.CPE2test.CpeService".ToUpper, "regresoOrigenCPEEmisionDestinoDG".ToUpper, False)
                            If ArchivoSOAPEnviado = "" Then
                            Else
                                GetRawResponseSoapExtension.intervenido = True
                            End If

                            If TimeOut Then
                                CPE2.Timeout = TimeOut
                            End If


                            ' The test service's regresoOrigenCPEEmisionDestinoDG receives the
                            ' same Auth and the request object saved above.
                            xcpe2CartaPorteRespuesta = CPE2.regresoOrigenCPEEmisionDestinoDG(auth, xcpe2RegresoOrigenEmisionDestinoDGSolicitud)
                            capturarTrafico("", "WSAFIPFEC.CPE2test.CpeService".ToUpper, "regresoOrigenCPEEmisionDestinoDG".ToUpper, True)
                            If ArchivoSOAPEnviado = "" Then
                            Else
                                GetRawResponseSoapExtension.intervenido = False
                            End If


                            ' A Nothing reply fails with error number 0 and jumps past the loading
                            ' of service errors.
                            If xcpe2CartaPorteRespuesta Is Nothing Then
                                ok = False
                                GoTo ging
                            End If

                            ok = True
                            ' Service errors are loaded but do not change ok, so the method can
                            ' return True while the reply reports a rejection.
                            If Not xcpe2CartaPorteRespuesta.errores Is Nothing Then
                                cpe2CargarErrores(xcpe2CartaPorteRespuesta.errores, 0)
                            End If

                        Catch invEx As InvalidOperationException
                            iUltimoNumeroError = 95 'Codigo generico de error no comtemplado.
                            ok = False
                            ' With no reply text captured, the exception's own message is kept;
                            ' otherwise the message is extracted from the reply text.
                            If CPE2.ultimoxmlrecibido = "" Then
                                strUltimoMensajeError = invEx.Message
                            Else
                                strUltimoMensajeError = leerxmlsoaperror(CPE2.ultimoxmlrecibido)
                            End If

                            If ArchivoXMLRecibido <> "" Then
                                Try
                                    File.WriteAllText(ArchivoXMLRecibido, CPE2.ultimoxmlrecibido)
                                Catch ex As Exception
                                    strArchivoXMLError = ex.Message
                                End Try
                            End If

                        Catch sh As SoapHeaderException
                            iUltimoNumeroError = 97 ' Tipo de error desconocido por la dll.
                            ok = False
                            strUltimoMensajeError = leerxmlsoaperror(CPE2.ultimoxmlrecibido)

                            If ArchivoXMLRecibido <> "" Then
                                Try
                                    File.WriteAllText(ArchivoXMLRecibido, CPE2.ultimoxmlrecibido)
                                Catch ex As Exception
                                    strArchivoXMLError = ex.Message
                                End Try
                            End If


                        Catch ex As Exception
                            strUltimoMensajeError = ex.Message
                            iUltimoNumeroError = 66 ' Error generico. 
                            ok = False
                        End Try

' Common exit for the test branch; it lowers the SOAP capture flag even when an exception skipped
' the reset after the call.
ging:
                        If ArchivoSOAPEnviado <> "" Then
                            GetRawResponseSoapExtension.intervenido = False
                        End If

                        ' A serialized response replaces ArchivoXMLRecibido only when one exists,
                        ' so the raw text saved by a catch block is not lost.
                        If ArchivoXMLRecibido <> "" And Not xcpe2CartaPorteRespuesta Is Nothing Then
                            Try
                                Dim writer As System.IO.StreamWriter
                                Dim serializer As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFEC.CPE2TEST.CartaPorteRespuesta))
                                writer = New System.IO.StreamWriter(ArchivoXMLRecibido)
                                serializer.Serialize(writer, xcpe2CartaPorteRespuesta)
                                writer.Close()
                            Catch ex As Exception
                                strArchivoXMLError = ex.Message
                            End Try
                        End If


                    End If

                Else
                    ' The same license rule as in the first method: either check returning "SI"
                    ' lets the production call go ahead.
                    If getLicenciaInfo(30, 0) = "SI" Or getLicenciaInfo(37, 0) = "SI" Then

                    Else
                        strUltimoMensajeError = getLicenciaMal()
                        Return False
                    End If

                    Dim auth As New WSAFIPFEC.CPE2.Auth

                    Try
                        auth.cuitRepresentada = cuit
                        auth.token = cpe2token
                        auth.sign = cpe2sign

                    Catch ex As Exception
                        iUltimoNumeroError = 55 'Tipo de error fuera del rango permitido. Error da appservidor
                        strUltimoMensajeError = ex.Message
                        ok = False
                        ' Production returns at once on a credential failure instead of continuing
                        ' to the service call.
                        Return False
                    End Try

                    Dim cpe2 As New WSAFIPFEC.CPE2.CpeService
                    Try


                        cpe2.Url = cpe2DireccionServicioURL
                        If ProxyUserName = "" Then

                        Else
                            cpe2.Proxy = Me.proxydatos()
                        End If
                        If ArchivoXMLEnviado <> "" Then
                            Try
                                Dim writerSolicitud As System.IO.StreamWriter
                                Dim serializerSolicitud As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFEC.CPE2.RegresoOrigenEmisionDestinoDGSolicitud))
                                writerSolicitud = New System.IO.StreamWriter(ArchivoXMLEnviado)
                                serializerSolicitud.Serialize(writerSolicitud, xcpe2RealRegresoOrigenEmisionDestinoDGSolicitud)
                                writerSolicitud.Close()
                            Catch ex As Exception
                                strArchivoXMLError = ex.Message
                            End Try
                        End If
                        cpe2.ultimoxmlrecibido = ""
                        capturarTrafico("", "WSAFIPFEC.CPE2.CpeService".ToUpper, "regresoOrigenCPEEmisionDestinoDG".ToUpper, False)
                        If ArchivoSOAPEnviado = "" Then
                        Else
                            GetRawResponseSoapExtension.intervenido = True
                        End If

                        If TimeOut Then
                            cpe2.Timeout = TimeOut
                        End If


                        ' The production request xcpe2RealRegresoOrigenEmisionDestinoDGSolicitud
                        ' is sent, and the reply goes into xcpe2RealCartaPorteRespuesta.
                        xcpe2RealCartaPorteRespuesta = cpe2.regresoOrigenCPEEmisionDestinoDG(auth, xcpe2RealRegresoOrigenEmisionDestinoDGSolicitud)
                        capturarTrafico("", "WSAFIPFEC.CPE2.CpeService".ToUpper, "regresoOrigenCPEEmisionDestinoDG".ToUpper, True)
                        If ArchivoSOAPEnviado = "" Then
                        Else
                            GetRawResponseSoapExtension.intervenido = False
                        End If


                        If xcpe2RealCartaPorteRespuesta Is Nothing Then
                            ok = False
                            GoTo cont
                        End If

                        ok = True
                        If Not xcpe2RealCartaPorteRespuesta.errores Is Nothing Then
                            ' Errors from the production reply are loaded with
                            ' cpe2RealCargarErrores, starting at 0.
                            cpe2RealCargarErrores(xcpe2RealCartaPorteRespuesta.errores, 0)
                        End If

                    Catch invEx As InvalidOperationException
                        iUltimoNumeroError = 95 'Codigo generico de error no comtemplado.
                        ok = False
                        If cpe2.ultimoxmlrecibido = "" Then
                            strUltimoMensajeError = invEx.Message
                        Else
                            strUltimoMensajeError = leerxmlsoaperror(cpe2.ultimoxmlrecibido)
                        End If
                        If ArchivoXMLRecibido <> "" Then
                            Try
                                File.WriteAllText(ArchivoXMLRecibido, cpe2.ultimoxmlrecibido)
                            Catch ex As Exception
                                strArchivoXMLError = ex.Message
                            End Try
                        End If

                    Catch sh As SoapHeaderException
                        iUltimoNumeroError = 97 ' Tipo de error desconocido por la dll.
                        ok = False
                        ' For a SOAP header fault the message always comes from the captured reply
                        ' text.
                        strUltimoMensajeError = leerxmlsoaperror(cpe2.ultimoxmlrecibido)
                        If ArchivoXMLRecibido <> "" Then
                            Try
                                File.WriteAllText(ArchivoXMLRecibido, cpe2.ultimoxmlrecibido)
                            Catch ex As Exception
                                strArchivoXMLError = ex.Message
                            End Try
                        End If

                    Catch ex As Exception
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 66 ' Error generico. 
                        ok = False
                    End Try

' Shared exit of the production branch, reached on success, on a Nothing reply and after any
' exception.
cont:
                    If ArchivoSOAPEnviado <> "" Then
                        GetRawResponseSoapExtension.intervenido = False
                    End If
                    If ArchivoXMLRecibido <> "" And Not xcpe2RealCartaPorteRespuesta Is Nothing Then
                        Try
                            Dim writer As System.IO.StreamWriter
                            Dim serializer As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFEC.CPE2.CartaPorteRespuesta))
                            writer = New System.IO.StreamWriter(ArchivoXMLRecibido)
                            serializer.Serialize(writer, xcpe2RealCartaPorteRespuesta)
                            writer.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If


                End If

                ' Returns ok for both modes; only the early returns for version, license or
                ' production credentials leave the method before this line.
                Return ok

        End Select

    End Function




End Class
