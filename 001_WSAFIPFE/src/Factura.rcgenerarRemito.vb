' Builds and sends three kinds of remote delivery-note requests, each from a payload already
' stored on the shared Factura state, and stores the reply back on that state. Each function
' follows the same path. It checks any version gate and resets the last-error pair and the
' response fields, then parses strCuit. It picks the test or production proxy namespace from Modo
' and fills the auth header from cuit, rctoken and rcSign. It can dump the request to
' ArchivoXMLEnviado, calls the service, passes the reply's three message arrays to loader helpers,
' and can dump the reply to ArchivoXMLRecibido. Callers must fill the request field for the
' current mode before calling.
Option Explicit On

Imports System
Imports System.IO.StringReader
Imports System.IO
Imports System.Security.Cryptography
Imports System.Security.Cryptography.X509Certificates
Imports System.Net.Mail
Imports Microsoft.VisualBasic


Imports System.Xml.Serialization


Partial Public Class Factura


#Region "Variables"

#End Region



#Region "Remito Carne"
    ''' <summary>
    ''' Sends the stored no-category request for the given client id. It returns True when the
    ''' service returned any reply object, even one carrying errors or observations. False means the
    ''' version gate, a conversion or the call itself failed, with the reason in iUltimoNumeroError
    ''' and strUltimoMensajeError. XML dump failures never change the result and are kept only in
    ''' strArchivoXMLError.
    ''' </summary>
    Function rcgenerarRemitoRecNoCateg(ByVal cIdCliente As String) As Boolean
        ' Versions 1 and 2 reject the call with error 33. This happens before the error state is
        ' reset, so the previous call's message is replaced and no response fields are touched.
        Select Case rcVersion
            Case 1
                iUltimoNumeroError = 33
                strUltimoMensajeError = "método no soportado por el servidor harinero"
                Return False
            Case 2
                iUltimoNumeroError = 33
                strUltimoMensajeError = "método no soportado en el servidor azucarero"
                Return False
        End Select

        ' Any rcVersion other than 1 or 2 reaches this point, including 0. Clearing the error pair
        ' here means a call that completes without an exception leaves code 0 and an empty
        ' message.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim bResultado As Boolean = True
        ircErrorItemCantidad = 0

        ' Both reply fields are cleared, so after the call only the field for the current Modo can
        ' hold a value. A failed call leaves both as Nothing instead of an older reply.
        xrcRespuestaRemito = Nothing
        xrcRealRespuestaRemito = Nothing

        Dim iCantidadErrores As Integer = 0
        ' An empty client id is sent as client 0: "" becomes "0" and CLng gives 0. Other
        ' non-numeric text is not checked here; it fails inside CLng at the service call and is
        ' reported as error 66.
        If cIdCliente = "" Then
            cIdCliente = "0"
        End If

        ' strCuit must parse as a Long before anything is sent. For example "20123456789" passes,
        ' while "" or "20-12345678-9" makes CLng throw, and the function returns False with code
        ' 55 without touching the network or the XML files.
        Dim nCuit As Long = 0
        Try
            nCuit = CLng(strCuit)
        Catch ex As System.Exception
            iUltimoNumeroError = 55
            strUltimoMensajeError = ex.Message
            Return False
        End Try
        ' Test mode uses the rcAFIPTest proxy types, the test URL and the xrcRemitoNoCat request.
        ' Every other Modo value takes the Else branch with the rcAFIP types, the production URL
        ' and xrcRealRemitoNoCat.
        If Modo = Factura.modoFiscal.Test Then
            Dim oAuth As New WSAFIPFE.rcAFIPTest.AuthRequestType
            ' If cuit fails to convert, code 55 is set and the whole call is skipped, so neither
            ' the request nor the reply XML file is written.
            Try
                oAuth.cuitRepresentada = CLng(cuit)
                oAuth.token = rctoken
                oAuth.sign = rcSign
            Catch ex As System.Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bResultado = False
            End Try

            If bResultado Then
                Dim oResultado As WSAFIPFE.rcAFIPTest.RemitoReturnType = Nothing
                Try
                    ' A new proxy instance is made on every call, so the Url, Proxy and Timeout
                    ' set below never carry over between calls.
                    Dim oService As New WSAFIPFE.rcAFIPTest.RemCarneService

                    oService.Url = rcDireccionServicioTestURL

                    ' A proxy is attached only when a proxy user name is set. With an empty name,
                    ' the service instance keeps its default proxy settings.
                    If ProxyUserName = "" Then
                    Else
                        oService.Proxy = proxydatos()
                    End If
                    ' The request is written to disk before the call, so the file exists even when
                    ' the call later fails. A write failure is kept in strArchivoXMLError and does
                    ' not stop the call.
                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim xs As New XmlSerializer(GetType(WSAFIPFE.rcAFIPTest.RemitoNoCategType))
                            Dim xw As New StreamWriter(ArchivoXMLEnviado)
                            xs.Serialize(xw, xrcRemitoNoCat)
                            xw.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If
                    ' A TimeOut of 0 keeps the proxy's default timeout; any other value is passed
                    ' through unchanged.
                    If TimeOut <> 0 Then
                        oService.Timeout = TimeOut
                    End If

                    ' CLng(cIdCliente) runs inside this Try, so an id such as "A1" is reported as
                    ' error 66, just like a transport failure. The reply is stored before it is
                    ' inspected, so callers can read it even when it carries errors.
                    oResultado = oService.generarRemitoRecNoCateg(oAuth, CLng(cIdCliente), xrcRemitoNoCat)
                    xrcRespuestaRemito = oResultado
                    ' A Nothing reply is the only way a completed call yields False. No error code
                    ' is set in that case, so iUltimoNumeroError stays 0 and the message stays
                    ' empty.
                    If oResultado Is Nothing Then
                        bResultado = False
                    Else
                        bResultado = True
                        ' Each message list is loaded only when present. The second argument tags
                        ' the list kind: 0 for errors, 2 for format errors and 3 for observations.
                        ' Format errors go through the separate rcCargarErrores2 loader.
                        If oResultado.arrayErrores IsNot Nothing Then
                            rcCargarErrores(oResultado.arrayErrores, 0)
                        End If

                        If oResultado.arrayErroresFormato IsNot Nothing Then
                            rcCargarErrores2(oResultado.arrayErroresFormato, 2)
                        End If

                        If oResultado.arrayObservaciones IsNot Nothing Then
                            rcCargarErrores(oResultado.arrayObservaciones, 3)
                        End If

                    End If
                Catch ex As Exception
                    ' Any exception from the call, the id conversion or the loaders lands here as
                    ' code 66 with the exception text.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bResultado = False
                End Try
                ' This dump sits after the Try, so it also runs when the call threw or returned
                ' Nothing; in that case oResultado is still Nothing.
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim xs As New XmlSerializer(GetType(WSAFIPFE.rcAFIPTest.RemitoReturnType))
                        Dim xw As New StreamWriter(ArchivoXMLRecibido)
                        xs.Serialize(xw, oResultado)
                        xw.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If
        Else
            ' The production branch repeats the test steps with the rcAFIP types,
            ' rcDireccionServicioURL and the rcReal loaders.
            Dim oAuth As New WSAFIPFE.rcAFIP.AuthRequestType
            Try
                oAuth.cuitRepresentada = CLng(cuit)
                oAuth.token = rctoken
                oAuth.sign = rcSign
            Catch ex As System.Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bResultado = False
            End Try

            If bResultado Then
                Dim oResultado As WSAFIPFE.rcAFIP.RemitoReturnType = Nothing
                Try
                    Dim oService As New WSAFIPFE.rcAFIP.RemCarneService

                    oService.Url = rcDireccionServicioURL

                    If ProxyUserName = "" Then
                    Else
                        oService.Proxy = proxydatos()
                    End If
                    ' In production the dumped and sent payload is xrcRealRemitoNoCat; a value
                    ' left in xrcRemitoNoCat is ignored here.
                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim xs As New XmlSerializer(GetType(WSAFIPFE.rcAFIP.RemitoNoCategType))
                            Dim xw As New StreamWriter(ArchivoXMLEnviado)
                            xs.Serialize(xw, xrcRealRemitoNoCat)
                            xw.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If
                    If TimeOut <> 0 Then
                        oService.Timeout = TimeOut
                    End If

                    ' The reply goes to xrcRealRespuestaRemito, while xrcRespuestaRemito stays
                    ' Nothing from the reset above.
                    oResultado = oService.generarRemitoRecNoCateg(oAuth, CLng(cIdCliente), xrcRealRemitoNoCat)
                    xrcRealRespuestaRemito = oResultado
                    If oResultado Is Nothing Then
                        bResultado = False
                    Else
                        bResultado = True
                        If oResultado.arrayErrores IsNot Nothing Then
                            ' Production replies are loaded by the rcReal helpers, using the same
                            ' 0, 2 and 3 tags as the test branch.
                            rcRealCargarErrores(oResultado.arrayErrores, 0)
                        End If

                        If oResultado.arrayErroresFormato IsNot Nothing Then
                            rcRealCargarErrores2(oResultado.arrayErroresFormato, 2)
                        End If

                        If oResultado.arrayObservaciones IsNot Nothing Then
                            rcRealCargarErrores(oResultado.arrayObservaciones, 3)
                        End If

                    End If
                Catch ex As Exception
                    ' The same code 66 as in the test branch, so callers cannot tell from the code
                    ' alone which mode failed.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bResultado = False
                End Try
                ' As in the test branch, the reply is written even after a failed call.
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim xs As New XmlSerializer(GetType(WSAFIPFE.rcAFIP.RemitoReturnType))
                        Dim xw As New StreamWriter(ArchivoXMLRecibido)
                        xs.Serialize(xw, oResultado)
                        xw.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If
        End If
        ' True only says that a reply object arrived; whether the service accepted the delivery
        ' note has to be read from the loaded lists and the stored reply.
        Return bResultado

    End Function

    ''' <summary>
    ''' Same flow as rcgenerarRemitoRecNoCateg, but it sends the amount-based request in
    ''' xrcRemitoImporte or xrcRealRemitoImporte through generarRemitoImporte. The reply goes into
    ''' the same xrcRespuestaRemito or xrcRealRespuestaRemito fields, so a later call of either
    ''' function replaces it.
    ''' </summary>
    Function rcgenerarRemitoImporte(ByVal cIdCliente As String) As Boolean
        ' Versions 1 and 2 reject this method with error 33 before any state is reset.
        Select Case rcVersion
            Case 1
                iUltimoNumeroError = 33
                strUltimoMensajeError = "método no soportado por el servidor harinero"
                Return False
            Case 2
                iUltimoNumeroError = 33
                strUltimoMensajeError = "método no soportado en el servidor azucarero"
                Return False
        End Select

        ' Reached only for rcVersion values other than 1 and 2; the error pair and
        ' ircErrorItemCantidad are reset for this call.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim bResultado As Boolean = True
        ircErrorItemCantidad = 0

        ' Clearing the replies shared with rcgenerarRemitoRecNoCateg means a failed call never
        ' leaves that function's older reply visible.
        xrcRespuestaRemito = Nothing
        xrcRealRespuestaRemito = Nothing

        Dim iCantidadErrores As Integer = 0
        ' "" is sent as client 0; other non-numeric ids fail later inside the call's Try with code
        ' 66.
        If cIdCliente = "" Then
            cIdCliente = "0"
        End If

        ' strCuit is a precondition: a value CLng cannot convert ends the call with code 55 before
        ' anything is sent.
        Dim nCuit As Long = 0
        Try
            nCuit = CLng(strCuit)
        Catch ex As System.Exception
            iUltimoNumeroError = 55
            strUltimoMensajeError = ex.Message
            Return False
        End Try
        ' Test mode reads xrcRemitoImporte; any other Modo reads xrcRealRemitoImporte.
        If Modo = Factura.modoFiscal.Test Then
            Dim oAuth As New WSAFIPFE.rcAFIPTest.AuthRequestType
            Try
                oAuth.cuitRepresentada = CLng(cuit)
                oAuth.token = rctoken
                oAuth.sign = rcSign
            Catch ex As System.Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bResultado = False
            End Try

            If bResultado Then
                Dim oResultado As WSAFIPFE.rcAFIPTest.RemitoReturnType = Nothing
                Try
                    Dim oService As New WSAFIPFE.rcAFIPTest.RemCarneService

                    oService.Url = rcDireccionServicioTestURL

                    If ProxyUserName = "" Then
                    Else
                        oService.Proxy = proxydatos()
                    End If
                    ' The amount request is serialized with RemitoImporteType before sending; a
                    ' failed write only sets strArchivoXMLError.
                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim xs As New XmlSerializer(GetType(WSAFIPFE.rcAFIPTest.RemitoImporteType))
                            Dim xw As New StreamWriter(ArchivoXMLEnviado)
                            xs.Serialize(xw, xrcRemitoImporte)
                            xw.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If
                    If TimeOut <> 0 Then
                        oService.Timeout = TimeOut
                    End If

                    ' The reply lands in the shared test reply field. Message lists are loaded
                    ' from it just as for the no-category request.
                    oResultado = oService.generarRemitoImporte(oAuth, CLng(cIdCliente), xrcRemitoImporte)
                    xrcRespuestaRemito = oResultado
                    ' A Nothing reply gives False with error code 0.
                    If oResultado Is Nothing Then
                        bResultado = False
                    Else
                        bResultado = True
                        If oResultado.arrayErrores IsNot Nothing Then
                            rcCargarErrores(oResultado.arrayErrores, 0)
                        End If

                        If oResultado.arrayErroresFormato IsNot Nothing Then
                            rcCargarErrores2(oResultado.arrayErroresFormato, 2)
                        End If

                        If oResultado.arrayObservaciones IsNot Nothing Then
                            rcCargarErrores(oResultado.arrayObservaciones, 3)
                        End If

                    End If
                Catch ex As Exception
                    ' Exceptions from the call, the client id conversion or the loaders all become
                    ' code 66.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bResultado = False
                End Try
                ' Runs whether or not the call succeeded, so a failed call still writes the file,
                ' with oResultado as Nothing.
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim xs As New XmlSerializer(GetType(WSAFIPFE.rcAFIPTest.RemitoReturnType))
                        Dim xw As New StreamWriter(ArchivoXMLRecibido)
                        xs.Serialize(xw, oResultado)
                        xw.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If
        Else
            ' Production path with the rcAFIP types and the production URL; an auth conversion
            ' failure skips everything below with code 55.
            Dim oAuth As New WSAFIPFE.rcAFIP.AuthRequestType
            Try
                oAuth.cuitRepresentada = CLng(cuit)
                oAuth.token = rctoken
                oAuth.sign = rcSign
            Catch ex As System.Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bResultado = False
            End Try

            If bResultado Then
                Dim oResultado As WSAFIPFE.rcAFIP.RemitoReturnType = Nothing
                Try
                    Dim oService As New WSAFIPFE.rcAFIP.RemCarneService

                    oService.Url = rcDireccionServicioURL

                    If ProxyUserName = "" Then
                    Else
                        oService.Proxy = proxydatos()
                    End If
                    ' The production amount payload xrcRealRemitoImporte is both dumped and sent.
                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim xs As New XmlSerializer(GetType(WSAFIPFE.rcAFIP.RemitoImporteType))
                            Dim xw As New StreamWriter(ArchivoXMLEnviado)
                            xs.Serialize(xw, xrcRealRemitoImporte)
                            xw.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If
                    If TimeOut <> 0 Then
                        oService.Timeout = TimeOut
                    End If

                    ' Stored in xrcRealRespuestaRemito before inspection; the test reply field
                    ' stays Nothing.
                    oResultado = oService.generarRemitoImporte(oAuth, CLng(cIdCliente), xrcRealRemitoImporte)
                    xrcRealRespuestaRemito = oResultado
                    If oResultado Is Nothing Then
                        bResultado = False
                    Else
                        bResultado = True
                        If oResultado.arrayErrores IsNot Nothing Then
                            rcRealCargarErrores(oResultado.arrayErrores, 0)
                        End If

                        If oResultado.arrayErroresFormato IsNot Nothing Then
                            rcRealCargarErrores2(oResultado.arrayErroresFormato, 2)
                        End If

                        If oResultado.arrayObservaciones IsNot Nothing Then
                            rcRealCargarErrores(oResultado.arrayObservaciones, 3)
                        End If

                    End If
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bResultado = False
                End Try
                ' Same unconditional reply dump as in the test branch.
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim xs As New XmlSerializer(GetType(WSAFIPFE.rcAFIP.RemitoReturnType))
                        Dim xw As New StreamWriter(ArchivoXMLRecibido)
                        xs.Serialize(xw, oResultado)
                        xw.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If
        End If
        Return bResultado

    End Function

#End Region

    ''' <summary>
    ''' Friend variant that sends xrhRemito or xrhRealRemito through RemHarinaService and stores the
    ''' reply in xrhRespuestaRemito or xrhRealRespuestaRemito. It has no rcVersion gate, so it
    ''' always continues to the reset. It takes its endpoint from the rcDireccionServicio URLs and
    ''' its credentials from rctoken and rcSign.
    ''' </summary>
    Friend Function rhGenerarRemito(ByVal cIdCliente As String) As Boolean
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim bResultado As Boolean = True
        ircErrorItemCantidad = 0

        ' Only the rh reply fields are cleared; replies from the rc functions are left as they
        ' are.
        xrhRespuestaRemito = Nothing
        xrhRealRespuestaRemito = Nothing

        Dim iCantidadErrores As Integer = 0
        ' An empty client id is sent as 0, and a non-numeric id fails as error 66 at the call.
        If cIdCliente = "" Then
            cIdCliente = "0"
        End If
        Dim nCuit As Long = 0
        ' As in the rc functions, strCuit must convert to Long, or the call returns False with
        ' code 55.
        Try
            nCuit = CLng(strCuit)
        Catch ex As System.Exception
            iUltimoNumeroError = 55
            strUltimoMensajeError = ex.Message
            Return False
        End Try
        ' Test mode uses the rhAFIPTest types with xrhRemito; any other Modo uses the rhAFIP types
        ' with xrhRealRemito.
        If Modo = Factura.modoFiscal.Test Then
            Dim oAuth As New WSAFIPFE.rhAFIPTest.AuthRequestType
            Try
                oAuth.cuitRepresentada = CLng(cuit)
                oAuth.token = rctoken
                oAuth.sign = rcSign
            Catch ex As System.Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bResultado = False
            End Try

            If bResultado Then
                Dim oResultado As WSAFIPFE.rhAFIPTest.RemitoReturnType = Nothing
                Try
                    Dim oService As New WSAFIPFE.rhAFIPTest.RemHarinaService

                    ' This test URL field is also used by rcgenerarRemitoRecNoCateg and
                    ' rcgenerarRemitoImporte.
                    oService.Url = rcDireccionServicioTestURL

                    If ProxyUserName = "" Then
                    Else
                        oService.Proxy = proxydatos()
                    End If
                    ' The request is dumped as RemitoBaseType before the call, so it exists even
                    ' if the call fails.
                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim xs As New XmlSerializer(GetType(WSAFIPFE.rhAFIPTest.RemitoBaseType))
                            Dim xw As New StreamWriter(ArchivoXMLEnviado)
                            xs.Serialize(xw, xrhRemito)
                            xw.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If
                    If TimeOut <> 0 Then
                        oService.Timeout = TimeOut
                    End If

                    ' The reply is stored on the shared state before its lists are read.
                    oResultado = oService.generarRemito(oAuth, CLng(cIdCliente), xrhRemito)
                    xrhRespuestaRemito = oResultado
                    ' A Nothing reply gives False with code 0, the same rule as in the rc
                    ' functions.
                    If oResultado Is Nothing Then
                        bResultado = False
                    Else
                        bResultado = True
                        If oResultado.arrayErrores IsNot Nothing Then
                            ' The rh loaders use the same tags: 0 for errors, 2 for format errors
                            ' through rhCargarErrores2, and 3 for observations.
                            rhCargarErrores(oResultado.arrayErrores, 0)
                        End If

                        If oResultado.arrayErroresFormato IsNot Nothing Then
                            rhCargarErrores2(oResultado.arrayErroresFormato, 2)
                        End If

                        If oResultado.arrayObservaciones IsNot Nothing Then
                            rhCargarErrores(oResultado.arrayObservaciones, 3)
                        End If

                    End If
                Catch ex As Exception
                    ' Failures in the call, the id conversion or the loaders become code 66.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bResultado = False
                End Try
                ' The reply dump runs after the Try, so it also covers a failed call.
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim xs As New XmlSerializer(GetType(WSAFIPFE.rhAFIPTest.RemitoReturnType))
                        Dim xw As New StreamWriter(ArchivoXMLRecibido)
                        xs.Serialize(xw, oResultado)
                        xw.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If
        Else
            ' Production path using the rhAFIP types, the production URL and the rhReal loaders.
            Dim oAuth As New WSAFIPFE.rhAFIP.AuthRequestType
            Try
                oAuth.cuitRepresentada = CLng(cuit)
                oAuth.token = rctoken
                oAuth.sign = rcSign
            Catch ex As System.Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bResultado = False
            End Try

            If bResultado Then
                Dim oResultado As WSAFIPFE.rhAFIP.RemitoReturnType = Nothing
                Try
                    Dim oService As New WSAFIPFE.rhAFIP.RemHarinaService

                    ' This is the same production URL field used by the rc functions.
                    oService.Url = rcDireccionServicioURL

                    If ProxyUserName = "" Then
                    Else
                        oService.Proxy = proxydatos()
                    End If
                    ' The production payload xrhRealRemito is what gets dumped here.
                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim xs As New XmlSerializer(GetType(WSAFIPFE.rhAFIP.RemitoBaseType))
                            Dim xw As New StreamWriter(ArchivoXMLEnviado)
                            xs.Serialize(xw, xrhRealRemito)
                            xw.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If
                    If TimeOut <> 0 Then
                        oService.Timeout = TimeOut
                    End If

                    ' The reply is kept in xrhRealRespuestaRemito, while xrhRespuestaRemito stays
                    ' Nothing.
                    oResultado = oService.generarRemito(oAuth, CLng(cIdCliente), xrhRealRemito)
                    xrhRealRespuestaRemito = oResultado
                    ' False without an error code means the service returned no reply object.
                    If oResultado Is Nothing Then
                        bResultado = False
                    Else
                        bResultado = True
                        If oResultado.arrayErrores IsNot Nothing Then
                            rhRealCargarErrores(oResultado.arrayErrores, 0)
                        End If

                        If oResultado.arrayErroresFormato IsNot Nothing Then
                            rhRealCargarErrores2(oResultado.arrayErroresFormato, 2)
                        End If

                        If oResultado.arrayObservaciones IsNot Nothing Then
                            rhRealCargarErrores(oResultado.arrayObservaciones, 3)
                        End If

                    End If
                Catch ex As Exception
                    ' Same code 66 handling as in the test branch.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bResultado = False
                End Try
                ' Written whether or not the call succeeded.
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim xs As New XmlSerializer(GetType(WSAFIPFE.rhAFIP.RemitoReturnType))
                        Dim xw As New StreamWriter(ArchivoXMLRecibido)
                        xs.Serialize(xw, oResultado)
                        xw.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If
        End If
        ' True only means a reply object arrived; the loaded lists tell whether it was accepted.
        Return bResultado

    End Function

End Class
