' Calls the remote regresoOrigenCPEFerroviaria operation and keeps its reply in fields of Factura.
' Two matching functions do this, each through its own family of generated proxies, and each picks
' the test or production proxy from Modo. Before calling, the caller must set cuit, the token and
' sign, the service URL and the request field for that mode, where production uses the "Real"
' request. Afterwards the caller reads the response field, the error-item count and the last-error
' number and message. If the sent or received XML file paths are set, the request and response are
' also written to disk.
Option Strict Off
Option Explicit On

Imports System.Xml
Imports System.Xml.Serialization
Imports System.IO
Imports System.Web
Imports System.Security.Cryptography.X509Certificates
Imports System.Web.Services.Protocols
Imports Google.GData.Spreadsheets
Imports Google.GData.Client


Partial Public Class Factura


    ''' <summary>
    ''' Returns True only when the service replied with a non-Nothing response. A reply that carries
    ''' errores still returns True, so callers must also check the loaded error items.
    ''' </summary>
    Friend Function cpeRegresarAOrigenFerroviario() As Boolean
        Dim j As Integer

        ' Clears the last error so a True result never shows a message left from an earlier call.
        ' Each later failure overwrites these two fields.
        Me.strUltimoMensajeError = ""
        Me.iUltimoNumeroError = 0

        ' The result starts as True and acts as a gate: the service call runs only if filling in
        ' the credentials did not set it to False.
        cpeRegresarAOrigenFerroviario = True
        cpeErrorItemCantidad = 0

        ' Limpio Objetos de Salida
        Me.xcpeCartaPorteRespuesta = Nothing
        Me.xcpeRealCartaPorteRespuesta = Nothing

        j = 0
        ' Any value of Modo other than Test goes to the production proxy and its "Real" request
        ' and response fields.
        If Modo = modoFiscal.Test Then
            Dim AFIPCPEAuth As WSAFIPFEC.CPETest.Auth
            AFIPCPEAuth = New WSAFIPFEC.CPETest.Auth
            ' Preparo WS Auth
            Try
                ' CLng throws when cuit is not numeric, for example "abc". That sets error 55 and
                ' skips the service call.
                AFIPCPEAuth.cuitRepresentada = CLng(cuit)
                AFIPCPEAuth.token = cpetoken
                AFIPCPEAuth.sign = cpesign
            Catch ex As Exception
                Me.iUltimoNumeroError = 55
                Me.strUltimoMensajeError = ex.Message
                cpeRegresarAOrigenFerroviario = False
            End Try ' Preparo WS auth

            ' False here means the credentials failed, so the service is not called and no files
            ' are written.
            If cpeRegresarAOrigenFerroviario Then
                ' Hago llamada al WS
                Try
                    ' The proxy is created new on each call and points at the test URL, so
                    ' changing cpeDireccionServicioTestURL takes effect on the next call.
                    Dim servicio = New WSAFIPFEC.CPETest.CpeService()
                    servicio.Url = cpeDireccionServicioTestURL
                    ' seteo Proxy
                    If ProxyUserName = "" Then
                    Else
                        ' A proxy is set only when ProxyUserName is not empty. When it is empty,
                        ' the service proxy keeps its default proxy settings.
                        servicio.Proxy = proxydatos()
                    End If ' Seteo Proxy
                    ' The request is written before the call, so the file is saved even if the
                    ' call then fails. A failure here only sets strArchivoXMLError and does not
                    ' change the result.
                    If Not Me.ArchivoXMLEnviado = "" Then ' Archivo XML
                        Try
                            ' The serializer type has to match the test request class. The
                            ' production branch uses the CPE namespace class instead.
                            Dim xmls As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFEC.CPETest.RegresoOrigenFerroviariaSolicitud))
                            Dim sw As New System.IO.StreamWriter(Me.ArchivoXMLEnviado)
                            xmls.Serialize(sw, xcpeRegresoOrigenFerroviarioSolicitud)
                            sw.Close()
                        Catch ex As Exception
                            Me.strArchivoXMLError = ex.Message
                        End Try
                    End If ' Archivo XML

                    ' Option Strict Off lets a numeric TimeOut be tested as a Boolean. A nonzero
                    ' value replaces the proxy's timeout, and zero keeps the default.
                    If Me.TimeOut Then servicio.Timeout = Me.TimeOut

                    ' The response is stored on the instance so the caller can read it after this
                    ' function returns.
                    xcpeCartaPorteRespuesta = servicio.regresoOrigenCPEFerroviaria(AFIPCPEAuth, xcpeRegresoOrigenFerroviarioSolicitud)
                    If xcpeCartaPorteRespuesta Is Nothing Then
                        cpeRegresarAOrigenFerroviario = False
                    Else
                        cpeRegresarAOrigenFerroviario = True
                        ' Error items are loaded only when the reply carries errores.
                        ' cpeErrorItemCantidad was reset at the start, so a clean reply leaves it
                        ' at 0.
                        If Not xcpeCartaPorteRespuesta.errores Is Nothing Then
                            Me.cpeCargarErrores(xcpeCartaPorteRespuesta.errores, 0)
                        End If
                    End If
                Catch ex As Exception
                    ' Network, SOAP and timeout exceptions all end here with error 66. The
                    ' response field stays Nothing unless the call itself had already returned.
                    Me.strUltimoMensajeError = ex.Message
                    Me.iUltimoNumeroError = 66
                    cpeRegresarAOrigenFerroviario = False
                End Try
                ' Hago llamada al WS
                If Not Me.ArchivoXMLRecibido = "" Then ' Archivo XML
                    ' This runs after the call even if the call threw, so the file records
                    ' whatever response field is held at that point, which may be the Nothing set
                    ' at the start.
                    Try
                        Dim xmls As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFEC.CPETest.CartaPorteRespuesta))
                        Dim sw As New System.IO.StreamWriter(Me.ArchivoXMLRecibido)
                        xmls.Serialize(sw, xcpeCartaPorteRespuesta)
                        sw.Close()
                    Catch ex As Exception
                        Me.strArchivoXMLError = ex.Message
                    End Try
                End If ' Archivo XML
            End If

        Else ' Test o Produccion
            ' The production branch repeats the test branch but uses the CPE proxy types,
            ' cpeDireccionServicioURL, and the xcpeReal request and response fields.
            Dim AFIPCPEAuth As WSAFIPFEC.CPE.Auth
            AFIPCPEAuth = New WSAFIPFEC.CPE.Auth
            ' Preparo WS Auth
            Try
                AFIPCPEAuth.cuitRepresentada = CLng(cuit)
                AFIPCPEAuth.token = cpetoken
                AFIPCPEAuth.sign = cpesign
            Catch ex As Exception
                Me.iUltimoNumeroError = 55
                Me.strUltimoMensajeError = ex.Message
                cpeRegresarAOrigenFerroviario = False
            End Try ' Preparo WS auth

            ' Same gate as the test branch: error 55 from the credentials skips the call and both
            ' file dumps.
            If cpeRegresarAOrigenFerroviario Then
                ' Hago llamada al WS
                Try
                    Dim servicio = New WSAFIPFEC.CPE.CpeService()
                    servicio.Url = cpeDireccionServicioURL
                    ' seteo Proxy
                    If ProxyUserName = "" Then
                    Else
                        servicio.Proxy = proxydatos()
                    End If ' Seteo Proxy
                    If Not Me.ArchivoXMLEnviado = "" Then ' Archivo XML
                        Try
                            Dim xmls As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFEC.CPE.RegresoOrigenFerroviariaSolicitud))
                            Dim sw As New System.IO.StreamWriter(Me.ArchivoXMLEnviado)
                            ' This writes the Real request, the same object sent on the next
                            ' lines, and not the test request.
                            xmls.Serialize(sw, xcpeRealRegresoOrigenFerroviarioSolicitud)
                            sw.Close()
                        Catch ex As Exception
                            Me.strArchivoXMLError = ex.Message
                        End Try
                    End If ' Archivo XML

                    If Me.TimeOut Then servicio.Timeout = Me.TimeOut

                    ' The production reply goes only into xcpeRealCartaPorteRespuesta.
                    ' xcpeCartaPorteRespuesta stays Nothing.
                    xcpeRealCartaPorteRespuesta = servicio.regresoOrigenCPEFerroviaria(AFIPCPEAuth, xcpeRealRegresoOrigenFerroviarioSolicitud)
                    If xcpeRealCartaPorteRespuesta Is Nothing Then
                        cpeRegresarAOrigenFerroviario = False
                    Else
                        cpeRegresarAOrigenFerroviario = True
                        If Not xcpeRealCartaPorteRespuesta.errores Is Nothing Then
                            ' Production errors go through cpeRealCargarErrores because the error
                            ' type belongs to the CPE namespace, not CPETest.
                            Me.cpeRealCargarErrores(xcpeRealCartaPorteRespuesta.errores, 0)
                        End If
                    End If
                Catch ex As Exception
                    Me.strUltimoMensajeError = ex.Message
                    Me.iUltimoNumeroError = 66
                    cpeRegresarAOrigenFerroviario = False
                End Try
                ' Hago llamada al WS
                If Not Me.ArchivoXMLRecibido = "" Then ' Archivo XML
                    Try
                        ' The serializer type has to match the production response class, or
                        ' Serialize throws and only strArchivoXMLError is set.
                        Dim xmls As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFEC.CPE.CartaPorteRespuesta))
                        Dim sw As New System.IO.StreamWriter(Me.ArchivoXMLRecibido)
                        xmls.Serialize(sw, xcpeRealCartaPorteRespuesta)
                        sw.Close()
                    Catch ex As Exception
                        Me.strArchivoXMLError = ex.Message
                    End Try
                End If ' Archivo XML
            End If

        End If ' Test o Produccion

    End Function

    ''' <summary>
    ''' Follows the same steps as cpeRegresarAOrigenFerroviario but uses the CPE2 proxies, the cpe2
    ''' credentials and URLs, and the xcpe2 fields. Its production branch also requires a licence
    ''' check to pass.
    ''' </summary>
    Friend Function cpeRegresarAOrigenFerroviario2() As Boolean
        Dim j As Integer

        Me.strUltimoMensajeError = ""
        Me.iUltimoNumeroError = 0

        cpeRegresarAOrigenFerroviario2 = True
        ' Only the cpe2 error count and responses are reset, so the state from the first function
        ' is left as it was.
        cpe2ErrorItemCantidad = 0

        ' Limpio Objetos de Salida
        Me.xcpe2CartaPorteRespuesta = Nothing
        Me.xcpe2RealCartaPorteRespuesta = Nothing

        j = 0
        ' Test mode skips the licence check that the production branch makes below.
        If Modo = modoFiscal.Test Then
            Dim AFIPCPE2Auth As WSAFIPFEC.CPE2TEST.Auth
            AFIPCPE2Auth = New WSAFIPFEC.CPE2TEST.Auth
            ' Preparo WS Auth
            Try
                ' CLng(cuit) failing here gives error 55, the same as in the first function, and
                ' the CPE2TEST call is skipped.
                AFIPCPE2Auth.cuitRepresentada = CLng(cuit)
                AFIPCPE2Auth.token = cpe2token
                AFIPCPE2Auth.sign = cpe2sign
            Catch ex As Exception
                Me.iUltimoNumeroError = 55
                Me.strUltimoMensajeError = ex.Message
                cpeRegresarAOrigenFerroviario2 = False
            End Try ' Preparo WS auth

            If cpeRegresarAOrigenFerroviario2 Then
                ' Hago llamada al WS
                Try
                    Dim servicio = New WSAFIPFEC.CPE2TEST.CpeService()
                    servicio.Url = cpe2DireccionServicioTestURL
                    ' seteo Proxy
                    If ProxyUserName = "" Then
                    Else
                        servicio.Proxy = proxydatos()
                    End If ' Seteo Proxy
                    If Not Me.ArchivoXMLEnviado = "" Then ' Archivo XML
                        Try
                            Dim xmls As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFEC.CPE2TEST.RegresoOrigenFerroviariaSolicitud))
                            Dim sw As New System.IO.StreamWriter(Me.ArchivoXMLEnviado)
                            xmls.Serialize(sw, xcpe2RegresoOrigenFerroviarioSolicitud)
                            sw.Close()
                        Catch ex As Exception
                            Me.strArchivoXMLError = ex.Message
                        End Try
                    End If ' Archivo XML

                    If Me.TimeOut Then servicio.Timeout = Me.TimeOut

                    ' The reply is stored in xcpe2CartaPorteRespuesta, and its errores are loaded
                    ' through cpe2CargarErrores.
                    xcpe2CartaPorteRespuesta = servicio.regresoOrigenCPEFerroviaria(AFIPCPE2Auth, xcpe2RegresoOrigenFerroviarioSolicitud)
                    If xcpe2CartaPorteRespuesta Is Nothing Then
                        cpeRegresarAOrigenFerroviario2 = False
                    Else
                        cpeRegresarAOrigenFerroviario2 = True
                        If Not xcpe2CartaPorteRespuesta.errores Is Nothing Then
                            Me.cpe2CargarErrores(xcpe2CartaPorteRespuesta.errores, 0)
                        End If
                    End If
                Catch ex As Exception
                    Me.strUltimoMensajeError = ex.Message
                    Me.iUltimoNumeroError = 66
                    cpeRegresarAOrigenFerroviario2 = False
                End Try
                ' Hago llamada al WS
                If Not Me.ArchivoXMLRecibido = "" Then ' Archivo XML
                    Try
                        Dim xmls As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFEC.CPE2TEST.CartaPorteRespuesta))
                        Dim sw As New System.IO.StreamWriter(Me.ArchivoXMLRecibido)
                        xmls.Serialize(sw, xcpe2CartaPorteRespuesta)
                        sw.Close()
                    Catch ex As Exception
                        Me.strArchivoXMLError = ex.Message
                    End Try
                End If ' Archivo XML
            End If

        Else ' Test o Produccion
            ' Production continues if either licence lookup returns exactly "SI". Any other pair
            ' of values leaves this branch.
            If Me.getLicenciaInfo(30, 0) = "SI" Or Me.getLicenciaInfo(36, 0) = "SI" Then

            Else
                ' On a failed licence check the function returns False before any credentials or
                ' service call. The message comes from getLicenciaMal, and iUltimoNumeroError
                ' stays at the 0 set above.
                Me.strUltimoMensajeError = Me.getLicenciaMal()
                Return False
            End If

            ' After the licence check passes, the CPE2 production flow matches the test flow but
            ' uses cpe2DireccionServicioURL and the xcpe2Real fields.
            Dim AFIPCPE2Auth As WSAFIPFEC.CPE2.Auth
            AFIPCPE2Auth = New WSAFIPFEC.CPE2.Auth
            ' Preparo WS Auth
            Try
                AFIPCPE2Auth.cuitRepresentada = CLng(cuit)
                AFIPCPE2Auth.token = cpe2token
                AFIPCPE2Auth.sign = cpe2sign
            Catch ex As Exception
                Me.iUltimoNumeroError = 55
                Me.strUltimoMensajeError = ex.Message
                cpeRegresarAOrigenFerroviario2 = False
            End Try ' Preparo WS auth

            If cpeRegresarAOrigenFerroviario2 Then
                ' Hago llamada al WS
                Try
                    Dim servicio = New WSAFIPFEC.CPE2.CpeService()
                    ' The production URL field is read on every call, so it must be set before
                    ' this function runs.
                    servicio.Url = cpe2DireccionServicioURL
                    ' seteo Proxy
                    If ProxyUserName = "" Then
                    Else
                        servicio.Proxy = proxydatos()
                    End If ' Seteo Proxy
                    If Not Me.ArchivoXMLEnviado = "" Then ' Archivo XML
                        Try
                            Dim xmls As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFEC.CPE2.RegresoOrigenFerroviariaSolicitud))
                            Dim sw As New System.IO.StreamWriter(Me.ArchivoXMLEnviado)
                            xmls.Serialize(sw, xcpe2RealRegresoOrigenFerroviarioSolicitud)
                            sw.Close()
                        Catch ex As Exception
                            Me.strArchivoXMLError = ex.Message
                        End Try
                    End If ' Archivo XML

                    If Me.TimeOut Then servicio.Timeout = Me.TimeOut

                    ' The Real request is sent, and the reply is stored only in
                    ' xcpe2RealCartaPorteRespuesta.
                    xcpe2RealCartaPorteRespuesta = servicio.regresoOrigenCPEFerroviaria(AFIPCPE2Auth, xcpe2RealRegresoOrigenFerroviarioSolicitud)
                    If xcpe2RealCartaPorteRespuesta Is Nothing Then
                        cpeRegresarAOrigenFerroviario2 = False
                    Else
                        cpeRegresarAOrigenFerroviario2 = True
                        If Not xcpe2RealCartaPorteRespuesta.errores Is Nothing Then
                            ' Production errors are loaded through cpe2RealCargarErrores, which
                            ' takes the CPE2 namespace error type.
                            Me.cpe2RealCargarErrores(xcpe2RealCartaPorteRespuesta.errores, 0)
                        End If
                    End If
                Catch ex As Exception
                    Me.strUltimoMensajeError = ex.Message
                    Me.iUltimoNumeroError = 66
                    cpeRegresarAOrigenFerroviario2 = False
                End Try
                ' Hago llamada al WS
                If Not Me.ArchivoXMLRecibido = "" Then ' Archivo XML
                    Try
                        ' The serializer type is the CPE2 production response class, which matches
                        ' the xcpe2RealCartaPorteRespuesta field written here.
                        Dim xmls As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFEC.CPE2.CartaPorteRespuesta))
                        Dim sw As New System.IO.StreamWriter(Me.ArchivoXMLRecibido)
                        xmls.Serialize(sw, xcpe2RealCartaPorteRespuesta)
                        sw.Close()
                    Catch ex As Exception
                        Me.strArchivoXMLError = ex.Message
                    End Try
                End If ' Archivo XML
            End If

        End If ' Test o Produccion

    End Function

End Class
