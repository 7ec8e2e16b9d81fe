' Sends rail CPE authorization requests to the CpeService SOAP client and routes a
' last-order-number query by version. Modo picks the client: Test uses the CPE2TEST classes and
' the xcpe2... fields, and any other mode uses the CPE2 classes and the xcpe2Real... fields. Both
' authorization methods follow the same steps: clear the earlier results, build Auth from cuit,
' cpe2token and cpe2sign, set up the client, optionally write the request to a file, then load any
' errores from the response into the class's error list. Callers must fill the matching request
' field first and read the response field afterwards. Results come back through shared instance
' state (strUltimoMensajeError, iUltimoNumeroError, strArchivoXMLError), and the
' GetRawResponseSoapExtension.intervenido flag is turned on around the call only when
' ArchivoSOAPEnviado is set.
Imports WSAFIPFEC.CPE
Imports WSAFIPFE.DNRECONSTANCIA
Imports System.Xml
Imports System.Xml.Serialization
Imports System.Security.Cryptography.Pkcs
Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Cryptography
Imports System.IO
Imports System.Xml.Schema
Imports System.Runtime.CompilerServices
Imports WSAFIPFE.CTG
Imports System.Web.Services.Protocols
Imports WSAFIPFE.DatosCAE2
Imports WSAFIPFEC.CPE2TEST

Partial Public Class Factura
    'strings
    '******** CPE2 namespace TEST

    '******** CPE2 namespace REAL
    '********************************************************************
    '
    '     METODOS CPE2
    '
    '*********************************************************************
    Friend Function cpeAutorizarCPEFerroviario2() As Boolean
        ' Clearing the last error fields first means a caller that reads them after a True result
        ' sees nothing left over from an earlier call.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim bOk As Boolean = True
        ' The error-item count is zeroed before any errores are loaded, so items from a previous
        ' call are not counted again.
        Me.cpe2ErrorItemCantidad = 0


        'inicializo los objetos por si corro esta funcion multiples veces
        xcpe2DetalleFerroviarioRespuesta = Nothing
        ' Both the test and the real response fields are cleared whatever Modo is, so after a mode
        ' switch a stale result from the other namespace cannot be read as this call's answer.
        xcpe2RealDetalleFerroviarioRespuesta = Nothing
        Dim numLinea As Integer = 0
        ' Test mode skips the licence check entirely; every other Modo value takes the Else
        ' branch, which checks the licence first.
        If Modo = modoFiscal.Test Then

            'Authenticacion
            Dim dAuth As New WSAFIPFEC.CPE2TEST.Auth
            Try
                ' If any of these assignments throws, the Catch sets code 55 and bOk False, so the
                ' whole service block is skipped and the method returns False without building a
                ' client.
                dAuth.cuitRepresentada = cuit
                dAuth.token = Me.cpe2token
                dAuth.sign = Me.cpe2sign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bOk = False
            End Try
            If bOk Then
                Dim wsCpe As New WSAFIPFEC.CPE2TEST.CpeService
                Try
                    ' The test branch always targets cpe2DireccionServicioTestURL; the real branch
                    ' uses cpe2DireccionServicioURL.
                    wsCpe.Url = Me.cpe2DireccionServicioTestURL
                    'Agrega el Proxy en caso de utilizarse
                    If ProxyUserName = "" Then
                    Else
                        ' proxydatos is consulted only when ProxyUserName is non-empty; otherwise
                        ' the client's Proxy property is left untouched.
                        wsCpe.Proxy = proxydatos()
                    End If

                    'GUARDO EL XML ENVIADO PARA PRUEBAS
                    If ArchivoXMLEnviado <> "" Then
                        ' Writing the request is best effort: a failure only records its message
                        ' in strArchivoXMLError and changes neither bOk nor the error code, so the
                        ' call still goes ahead.
                        Try
                            Dim writer As StreamWriter
                            Dim serializer As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFEC.CPE2TEST.AutorizarFerroviariaSolicitud))
                            ' StreamWriter on a path replaces any existing file, so
                            ' ArchivoXMLEnviado only ever holds the last request written.
                            writer = New StreamWriter(ArchivoXMLEnviado)
                            serializer.Serialize(writer, Me.xcpe2AutorizarFerroviarioSolicitud)
                            writer.Close()
                        Catch ex As Exception
                            Me.strArchivoXMLError = ex.Message
                        End Try
                    End If
                    '--------------------------------------------------------------------
                    wsCpe.ultimoxmlrecibido = ""
                    ' capturarTrafico is called with False before the service call and with True
                    ' after it; the True call comes after the service call, so it does not run
                    ' when the call throws.
                    capturarTrafico("", "WSAFIPFEC.cpe2test.CpeService".ToUpper, "autorizarCPEFerroviaria".ToUpper, False)
                    ' intervenido is reached through the type name rather than through wsCpe, so
                    ' it is not tied to this client instance.
                    If Me.ArchivoSOAPEnviado = "" Then
                    Else
                        ' This flag goes back to False when the call ends, whether it returns or
                        ' throws.
                        GetRawResponseSoapExtension.intervenido = True
                    End If
                    ' A TimeOut of 0 leaves the client's own Timeout value in place; any other
                    ' value is passed straight through.
                    If Me.TimeOut = 0 Then
                    Else
                        wsCpe.Timeout = Me.TimeOut
                    End If
                    ' The response is kept on the instance, not returned, so callers read
                    ' xcpe2DetalleFerroviarioRespuesta after the method ends.
                    Me.xcpe2DetalleFerroviarioRespuesta = wsCpe.autorizarCPEFerroviaria(dAuth, Me.xcpe2AutorizarFerroviarioSolicitud)
                    capturarTrafico("", "WSAFIPFEC.cpe2test.CpeService".ToUpper, "autorizarCPEFerroviaria".ToUpper, True)
                    If Me.ArchivoSOAPEnviado = "" Then
                    Else
                        GetRawResponseSoapExtension.intervenido = False
                    End If


                    '--------------------------------------------------------------------
                    If Me.xcpe2DetalleFerroviarioRespuesta Is Nothing Then
                        ' A Nothing response ends the Try with bOk False but leaves
                        ' iUltimoNumeroError at 0 and strUltimoMensajeError empty, so False with
                        ' code 0 means the call returned Nothing.
                        bOk = False
                        Exit Try
                    End If
                    ' bOk stays True even when errores is present: errors the service reports go
                    ' into the error list but do not make the method return False, so callers must
                    ' also check the loaded errors.
                    bOk = True
                    'catch de errores
                    If Not Me.xcpe2DetalleFerroviarioRespuesta.errores Is Nothing Then
                        ' The test loader is used here because these errores come from the
                        ' CPE2TEST namespace; the real branch uses cpe2RealCargarErrores.
                        Me.cpe2CargarErrores(Me.xcpe2DetalleFerroviarioRespuesta.errores, 0)

                    End If


                Catch ex As System.InvalidOperationException
                    ' Code 95 comes from the client failing to read the reply.
                    iUltimoNumeroError = 95
                    bOk = False
                    If wsCpe.ultimoxmlrecibido = "" Then
                        Me.strUltimoMensajeError = ex.Message
                    Else
                        ' leerxmlsoaperror pulls the message out of the raw reply text captured on
                        ' wsCpe, which gives the caller the service's own wording instead of the
                        ' deserializer's.
                        Me.strUltimoMensajeError = leerxmlsoaperror(wsCpe.ultimoxmlrecibido)
                    End If
                    If ArchivoXMLRecibido = "" Then
                    Else
                        Try
                            ' The raw reply is written exactly as received, not re-serialized, so
                            ' the file shows the text that could not be read.
                            System.IO.File.WriteAllText(ArchivoXMLRecibido, wsCpe.ultimoxmlrecibido)
                        Catch exfile As Exception
                            Me.strArchivoXMLError = exfile.Message
                        End Try
                    End If
                Catch ex As System.Web.Services.Protocols.SoapHeaderException
                    ' Code 97 marks a SOAP header fault. Here the message always comes from
                    ' leerxmlsoaperror, even when ultimoxmlrecibido is still empty.
                    iUltimoNumeroError = 97
                    bOk = False
                    Me.strUltimoMensajeError = leerxmlsoaperror(wsCpe.ultimoxmlrecibido)
                    If ArchivoXMLRecibido = "" Then
                    Else
                        Try
                            System.IO.File.WriteAllText(ArchivoXMLRecibido, wsCpe.ultimoxmlrecibido)
                        Catch exfile As Exception
                            Me.strArchivoXMLError = exfile.Message
                        End Try
                    End If
                Catch ex As Exception
                    ' Any other failure gets code 66.
                    Me.strUltimoMensajeError = ex.Message
                    ' This also catches exceptions thrown by cpe2CargarErrores after the response
                    ' was already stored, so the response file below can still be written on this
                    ' path.
                    iUltimoNumeroError = 66
                    bOk = False
                End Try
                If ArchivoSOAPEnviado <> "" Then
                    ' This second reset covers the exception paths, which skip the reset that
                    ' follows a call that returns.
                    GetRawResponseSoapExtension.intervenido = False
                End If

                'guardo el XML de respuesta
                If Not (ArchivoXMLRecibido = "") And Not (Me.xcpe2DetalleFerroviarioRespuesta Is Nothing) Then
                    Try
                        Dim writer As StreamWriter
                        Dim serializer As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFEC.CPE2TEST.DetalleFerroviariaRespuesta))
                        writer = New StreamWriter(ArchivoXMLRecibido)
                        serializer.Serialize(writer, Me.xcpe2DetalleFerroviarioRespuesta)
                        writer.Close()
                    Catch ex As Exception
                        Me.strArchivoXMLError = ex.Message
                    End Try
                End If


                '-----------------------------------------------------------------------------
            End If
        Else
            ' Only slot 30 or 36 returning "SI" lets the real branch continue. Or evaluates both
            ' calls even when the first one already matches. On failure the method returns False
            ' before any Auth or network work, with getLicenciaMal's text as the message and the
            ' error code still at 0.
            If getLicenciaInfo(30, 0) = "SI" Or getLicenciaInfo(36, 0) = "SI" Then
                'continuo
            Else
                strUltimoMensajeError = getLicenciaMal()
                Return False
            End If

            'FISCAL
            Dim dAuth As New WSAFIPFEC.CPE2.Auth
            Try
                ' This matches the test branch: a failure here gives code 55 and skips the service
                ' block.
                dAuth.cuitRepresentada = cuit
                dAuth.token = Me.cpe2token
                dAuth.sign = Me.cpe2sign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bOk = False
            End Try
            If bOk Then
                Dim wsCpe As New WSAFIPFEC.CPE2.CpeService
                Try
                    wsCpe.Url = Me.cpe2DireccionServicioURL
                    'Agrega el Proxy en caso de utilizarse
                    If ProxyUserName = "" Then
                    Else
                        ' As in the test branch, the proxy is set only for a non-empty
                        ' ProxyUserName.
                        wsCpe.Proxy = proxydatos()
                    End If
                    'GUARDO EL XML ENVIADO PARA PRUEBAS
                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim writer As StreamWriter
                            Dim serializer As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFEC.CPE2.AutorizarFerroviariaSolicitud))
                            writer = New StreamWriter(ArchivoXMLEnviado)
                            ' The real request field is the one written to the file and sent, so
                            ' in this mode it must be filled, not the test field.
                            serializer.Serialize(writer, Me.xcpe2RealAutorizarFerroviarioSolicitud)
                            writer.Close()
                        Catch ex As Exception
                            Me.strArchivoXMLError = ex.Message
                        End Try
                    End If
                    '--------------------------------------------------------------------
                    wsCpe.ultimoxmlrecibido = ""
                    ' The capture label names the CPE2 service instead of the test one, so
                    ' captures from the two modes can be told apart.
                    capturarTrafico("", "WSAFIPFEC.cpe2.CpeService".ToUpper, "autorizarCPEFerroviaria".ToUpper, False)
                    If Me.ArchivoSOAPEnviado = "" Then
                    Else
                        GetRawResponseSoapExtension.intervenido = True
                    End If
                    If Me.TimeOut = 0 Then
                    Else
                        wsCpe.Timeout = Me.TimeOut
                    End If
                    ' The answer goes to the real response field; xcpe2DetalleFerroviarioRespuesta
                    ' stays Nothing in this mode because of the reset at the top.
                    Me.xcpe2RealDetalleFerroviarioRespuesta = wsCpe.autorizarCPEFerroviaria(dAuth, Me.xcpe2RealAutorizarFerroviarioSolicitud)
                    capturarTrafico("", "WSAFIPFEC.cpe2.CpeService".ToUpper, "autorizarCPEFerroviaria".ToUpper, True)
                    If Me.ArchivoSOAPEnviado = "" Then
                    Else
                        GetRawResponseSoapExtension.intervenido = False
                    End If

                    '--------------------------------------------------------------------
                    If Me.xcpe2RealDetalleFerroviarioRespuesta Is Nothing Then
                        ' As in the test branch, a Nothing response means False with no error code
                        ' or message set.
                        bOk = False
                        Exit Try
                    End If
                    bOk = True
                    'catch de errores
                    If Not Me.xcpe2RealDetalleFerroviarioRespuesta.errores Is Nothing Then
                        ' Errors are counted into the same cpe2ErrorItemCantidad that was zeroed
                        ' at the start, through the loader for the real namespace.
                        Me.cpe2RealCargarErrores(Me.xcpe2RealDetalleFerroviarioRespuesta.errores, 0)
                    End If
                Catch ex As System.InvalidOperationException
                    ' Error codes map the same way as in the test branch: 95 for an unreadable
                    ' reply, 97 for a SOAP header fault, 66 for anything else.
                    iUltimoNumeroError = 95
                    bOk = False
                    If wsCpe.ultimoxmlrecibido = "" Then
                        Me.strUltimoMensajeError = ex.Message
                    Else
                        Me.strUltimoMensajeError = leerxmlsoaperror(wsCpe.ultimoxmlrecibido)
                    End If
                    If ArchivoXMLRecibido = "" Then
                    Else
                        Try
                            System.IO.File.WriteAllText(ArchivoXMLRecibido, wsCpe.ultimoxmlrecibido)
                        Catch exfile As Exception
                            Me.strArchivoXMLError = exfile.Message
                        End Try
                    End If
                Catch ex As System.Web.Services.Protocols.SoapHeaderException
                    iUltimoNumeroError = 97
                    bOk = False
                    Me.strUltimoMensajeError = leerxmlsoaperror(wsCpe.ultimoxmlrecibido)
                    If ArchivoXMLRecibido = "" Then
                    Else
                        Try
                            System.IO.File.WriteAllText(ArchivoXMLRecibido, wsCpe.ultimoxmlrecibido)
                        Catch exfile As Exception
                            Me.strArchivoXMLError = exfile.Message
                        End Try
                    End If
                Catch ex As Exception
                    Me.strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bOk = False
                End Try
                If ArchivoSOAPEnviado <> "" Then
                    ' This reset is needed on the exception paths, which do not reach the reset
                    ' just after the call.
                    GetRawResponseSoapExtension.intervenido = False
                End If
                'guardo el XML de respuesta
                If Not (ArchivoXMLRecibido = "") And Not (Me.xcpe2RealDetalleFerroviarioRespuesta Is Nothing) Then
                    Try
                        Dim writer As StreamWriter
                        Dim serializer As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFEC.CPE2.DetalleFerroviariaRespuesta))
                        writer = New StreamWriter(ArchivoXMLRecibido)
                        serializer.Serialize(writer, Me.xcpe2RealDetalleFerroviarioRespuesta)
                        writer.Close()
                    Catch ex As Exception
                        Me.strArchivoXMLError = ex.Message
                    End Try
                End If


                '-----------------------------------------------------------------------------

            End If
        End If
        ' Worked cases: Auth fails gives False with code 55; licence refused in the real branch
        ' returns False earlier; response received with errores present gives True with the errors
        ' loaded; a SOAP header fault gives False with code 97.
        Return bOk
    End Function

    ''' <summary>
    ''' Follows the same steps as cpeAutorizarCPEFerroviario2 but with the DG request and response
    ''' types and fields, and the real branch accepts licence slot 38 instead of 36.
    ''' </summary>
    Friend Function cpeAutorizarCPEFerroviarioDG() As Boolean
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim bOk As Boolean = True
        Me.cpe2ErrorItemCantidad = 0


        'inicializo los objetos por si corro esta funcion multiples veces
        xcpe2DetalleferroviarioDGRespuesta = Nothing
        ' Clearing both DG response fields makes the Nothing checks below reflect only this call.
        xcpe2RealDetalleFerroviarioDGRespuesta = Nothing
        Dim numLinea As Integer = 0
        ' Test mode again skips the licence check and uses the CPE2TEST classes.
        If Modo = modoFiscal.Test Then

            'Authenticacion
            Dim dAuth As New WSAFIPFEC.CPE2TEST.Auth
            Try
                dAuth.cuitRepresentada = cuit
                dAuth.token = Me.cpe2token
                dAuth.sign = Me.cpe2sign
            Catch ex As Exception
                ' Code 55 here also means the Auth header could not be filled, and nothing after
                ' this Try runs except the final return.
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bOk = False
            End Try
            If bOk Then
                Dim wsCpe As New WSAFIPFEC.CPE2TEST.CpeService
                Try
                    wsCpe.Url = Me.cpe2DireccionServicioTestURL
                    'Agrega el Proxy en caso de utilizarse
                    If ProxyUserName = "" Then
                    Else
                        wsCpe.Proxy = proxydatos()
                    End If

                    'GUARDO EL XML ENVIADO PARA PRUEBAS
                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim writer As StreamWriter
                            Dim serializer As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFEC.CPE2TEST.AutorizarFerroviariaDGSolicitud))
                            writer = New StreamWriter(ArchivoXMLEnviado)
                            ' The test DG request is read from
                            ' xcpe2AutorizarferroviarioGSolicitud; if that field does not hold an
                            ' AutorizarFerroviariaDGSolicitud, the write fails and only
                            ' strArchivoXMLError is set.
                            serializer.Serialize(writer, Me.xcpe2AutorizarferroviarioGSolicitud)
                            writer.Close()
                        Catch ex As Exception
                            Me.strArchivoXMLError = ex.Message
                        End Try
                    End If
                    '--------------------------------------------------------------------
                    wsCpe.ultimoxmlrecibido = ""
                    ' The capture label ends in DG, which separates this traffic from the plain
                    ' rail authorization in the same capture.
                    capturarTrafico("", "WSAFIPFEC.cpe2test.CpeService".ToUpper, "autorizarCPEFerroviariaDG".ToUpper, False)
                    If Me.ArchivoSOAPEnviado = "" Then
                    Else
                        GetRawResponseSoapExtension.intervenido = True
                    End If
                    ' As above, a TimeOut of 0 keeps the client's own timeout.
                    If Me.TimeOut = 0 Then
                    Else
                        wsCpe.Timeout = Me.TimeOut
                    End If
                    capturarTrafico("", "WSAFIPFEC.cpe2test.CpeService".ToUpper, "autorizarCPEFerroviariaDG".ToUpper, True)
                    If Me.ArchivoSOAPEnviado = "" Then
                    Else
                        GetRawResponseSoapExtension.intervenido = False
                    End If

                    '--------------------------------------------------------------------
                    If Me.xcpe2DetalleferroviarioDGRespuesta Is Nothing Then
                        bOk = False
                        Exit Try
                    End If
                    bOk = True
                    'catch de errores
                    If Not Me.xcpe2DetalleferroviarioDGRespuesta.errores Is Nothing Then
                        ' errores are loaded with the same test loader used for the plain rail
                        ' response.
                        Me.cpe2CargarErrores(Me.xcpe2DetalleferroviarioDGRespuesta.errores, 0)

                    End If


                Catch ex As System.InvalidOperationException
                    ' For code 95 an empty raw reply falls back to the exception text.
                    iUltimoNumeroError = 95
                    bOk = False
                    If wsCpe.ultimoxmlrecibido = "" Then
                        Me.strUltimoMensajeError = ex.Message
                    Else
                        Me.strUltimoMensajeError = leerxmlsoaperror(wsCpe.ultimoxmlrecibido)
                    End If
                    If ArchivoXMLRecibido = "" Then
                    Else
                        Try
                            System.IO.File.WriteAllText(ArchivoXMLRecibido, wsCpe.ultimoxmlrecibido)
                        Catch exfile As Exception
                            Me.strArchivoXMLError = exfile.Message
                        End Try
                    End If
                Catch ex As System.Web.Services.Protocols.SoapHeaderException
                    ' A header fault always goes through leerxmlsoaperror, even when no raw reply
                    ' was captured.
                    iUltimoNumeroError = 97
                    bOk = False
                    Me.strUltimoMensajeError = leerxmlsoaperror(wsCpe.ultimoxmlrecibido)
                    If ArchivoXMLRecibido = "" Then
                    Else
                        Try
                            System.IO.File.WriteAllText(ArchivoXMLRecibido, wsCpe.ultimoxmlrecibido)
                        Catch exfile As Exception
                            Me.strArchivoXMLError = exfile.Message
                        End Try
                    End If
                Catch ex As Exception
                    ' Any other exception sets code 66 with its own message, and no raw reply is
                    ' written on this path.
                    Me.strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bOk = False
                End Try
                If ArchivoSOAPEnviado <> "" Then
                    ' intervenido is cleared again so exception paths do not leave it set.
                    GetRawResponseSoapExtension.intervenido = False
                End If

                'guardo el XML de respuesta
                If Not (ArchivoXMLRecibido = "") And Not (Me.xcpe2DetalleferroviarioDGRespuesta Is Nothing) Then
                    Try
                        Dim writer As StreamWriter
                        Dim serializer As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFEC.CPE2TEST.DetalleFerroviariaDGRespuesta))
                        writer = New StreamWriter(ArchivoXMLRecibido)
                        serializer.Serialize(writer, Me.xcpe2DetalleferroviarioDGRespuesta)
                        writer.Close()
                    Catch ex As Exception
                        Me.strArchivoXMLError = ex.Message
                    End Try
                End If


                '-----------------------------------------------------------------------------
            End If
        Else
            ' The real DG branch accepts licence slot 30 or 38; a refusal returns False before any
            ' Auth is built.
            If getLicenciaInfo(30, 0) = "SI" Or getLicenciaInfo(38, 0) = "SI" Then
                'continuo
            Else
                strUltimoMensajeError = getLicenciaMal()
                Return False
            End If

            'FISCAL
            Dim dAuth As New WSAFIPFEC.CPE2.Auth
            Try
                ' A failure filling the real Auth header gives code 55 and skips the service
                ' block.
                dAuth.cuitRepresentada = cuit
                dAuth.token = Me.cpe2token
                dAuth.sign = Me.cpe2sign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bOk = False
            End Try
            If bOk Then
                Dim wsCpe As New WSAFIPFEC.CPE2.CpeService
                Try
                    wsCpe.Url = Me.cpe2DireccionServicioURL
                    'Agrega el Proxy en caso de utilizarse
                    If ProxyUserName = "" Then
                    Else
                        wsCpe.Proxy = proxydatos()
                    End If
                    'GUARDO EL XML ENVIADO PARA PRUEBAS
                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim writer As StreamWriter
                            Dim serializer As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFEC.CPE2.AutorizarFerroviariaDGSolicitud))
                            writer = New StreamWriter(ArchivoXMLEnviado)
                            ' In real mode the DG request is taken from
                            ' xcpe2RealAutorizarFerroviarioDGSolicitud, which callers must fill
                            ' beforehand.
                            serializer.Serialize(writer, Me.xcpe2RealAutorizarFerroviarioDGSolicitud)
                            writer.Close()
                        Catch ex As Exception
                            Me.strArchivoXMLError = ex.Message
                        End Try
                    End If
                    '--------------------------------------------------------------------
                    wsCpe.ultimoxmlrecibido = ""
                    ' The CPE2 DG label keeps real-mode captures separate from test-mode captures.
                    capturarTrafico("", "WSAFIPFEC.cpe2.CpeService".ToUpper, "autorizarCPEFerroviariaDG".ToUpper, False)
                    If Me.ArchivoSOAPEnviado = "" Then
                    Else
                        GetRawResponseSoapExtension.intervenido = True
                    End If
                    If Me.TimeOut = 0 Then
                    Else
                        wsCpe.Timeout = Me.TimeOut
                    End If
                    capturarTrafico("", "WSAFIPFEC.cpe2.CpeService".ToUpper, "autorizarCPEFerroviariaDG".ToUpper, True)
                    If Me.ArchivoSOAPEnviado = "" Then
                    Else
                        GetRawResponseSoapExtension.intervenido = False
                    End If

                    '--------------------------------------------------------------------
                    If Me.xcpe2RealDetalleFerroviarioDGRespuesta Is Nothing Then
                        ' A Nothing real DG response gives False without an error code.
                        bOk = False
                        Exit Try
                    End If
                    bOk = True
                    'catch de errores
                    If Not Me.xcpe2RealDetalleFerroviarioDGRespuesta.errores Is Nothing Then
                        ' Real-namespace errores go through cpe2RealCargarErrores and add to the
                        ' count zeroed at the top.
                        Me.cpe2RealCargarErrores(Me.xcpe2RealDetalleFerroviarioDGRespuesta.errores, 0)
                    End If
                Catch ex As System.InvalidOperationException
                    ' Code 95 with an empty raw reply falls back to the exception message, as in
                    ' the other branches.
                    iUltimoNumeroError = 95
                    bOk = False
                    If wsCpe.ultimoxmlrecibido = "" Then
                        Me.strUltimoMensajeError = ex.Message
                    Else
                        Me.strUltimoMensajeError = leerxmlsoaperror(wsCpe.ultimoxmlrecibido)
                    End If
                    If ArchivoXMLRecibido = "" Then
                    Else
                        Try
                            System.IO.File.WriteAllText(ArchivoXMLRecibido, wsCpe.ultimoxmlrecibido)
                        Catch exfile As Exception
                            Me.strArchivoXMLError = exfile.Message
                        End Try
                    End If
                Catch ex As System.Web.Services.Protocols.SoapHeaderException
                    iUltimoNumeroError = 97
                    bOk = False
                    Me.strUltimoMensajeError = leerxmlsoaperror(wsCpe.ultimoxmlrecibido)
                    If ArchivoXMLRecibido = "" Then
                    Else
                        Try
                            System.IO.File.WriteAllText(ArchivoXMLRecibido, wsCpe.ultimoxmlrecibido)
                        Catch exfile As Exception
                            Me.strArchivoXMLError = exfile.Message
                        End Try
                    End If
                Catch ex As Exception
                    Me.strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bOk = False
                End Try
                If ArchivoSOAPEnviado <> "" Then
                    ' This reset covers the exception paths, which do not reach the reset after
                    ' the call.
                    GetRawResponseSoapExtension.intervenido = False
                End If
                'guardo el XML de respuesta
                If Not (ArchivoXMLRecibido = "") And Not (Me.xcpe2RealDetalleFerroviarioDGRespuesta Is Nothing) Then
                    Try
                        ' A failure here only sets strArchivoXMLError; bOk and the error code keep
                        ' whatever the call produced.
                        Dim serializer As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFEC.CPE2.DetalleFerroviariaDGRespuesta))
                        Dim writer As StreamWriter = New StreamWriter(ArchivoXMLRecibido)
                        serializer.Serialize(writer, Me.xcpe2RealDetalleFerroviarioDGRespuesta)
                        writer.Close()
                    Catch ex As Exception
                        Me.strArchivoXMLError = ex.Message
                    End Try
                End If


                '-----------------------------------------------------------------------------

            End If
        End If
        ' As in the plain method, errores reported by the service still leave the result True.
        Return bOk
    End Function

    ''' <summary>
    ''' Returns the last order number as text from the version-specific routine, or "0" when Fiscal
    ''' mode has no licence.
    ''' </summary>
    Public Function cpeconsultarUltNroOrdenS(ByVal nTipoComprobante As Integer, ByVal cPuntoVenta As String) As String
        ' Without slot 30 or 34, only Fiscal mode is refused; any other Modo drops through the
        ' ElseIf and runs the query anyway.
        If getLicenciaInfo(30, 0) = "SI" Or getLicenciaInfo(34, 0) = "SI" Then
            'continuo
        ElseIf Modo = modoFiscal.Fiscal Then
            strUltimoMensajeError = getLicenciaMal()
            Return "0"
        End If
        ' cpeVersion 20, 21, 220, 221 or 240 goes to cpe2consultarUltNroOrden2S; any other value,
        ' for example 10, falls out of the Select to cpeconsultarUltNroOrden2S. Both receive the
        ' instance's cuit.
        Select Case cpeVersion
            Case 20, 21, 220, 221, 240
                Return cpe2consultarUltNroOrden2S(nTipoComprobante, cPuntoVenta, cuit)
        End Select
        Return cpeconsultarUltNroOrden2S(nTipoComprobante, cPuntoVenta, cuit)
    End Function
End Class
