' Wraps the Factura class's calls to two SOAP services, the turismo CTService and the rcAFIP
' RemCarneService, and each has a test and a production variant chosen by Modo. Every public
' method follows the same sequence. It clears the shared error fields and builds an
' AuthRequestType from cuit and the stored token and sign. It then points the service at the test
' or production URL and attaches proxydatos() when ProxyUserName is set. After the call it stores
' the response in a member, passes any error arrays to the matching loader, and optionally writes
' the response to ArchivoXMLRecibido. Most failures are caught and reported through
' strUltimoMensajeError and iUltimoNumeroError instead of being thrown: 55 marks a failure while
' building the request and 66 a failure during the call. The two rc methods first dispatch on
' rcVersion and hand versions 1 and 2 to other methods.
Imports System.Web.Services
Imports System.IO
Imports System.Xml.Serialization
Imports System.Web.Services.Protocols
Imports System.Net.Mail
Imports System.Net.Mime
Imports System.Threading

Partial Public Class Factura

    ''' <summary>
    ''' Returns, as a string, the last authorized voucher number for a point of sale and voucher
    ''' type. The result comes only from nUltimoNum, which stays 0 on every failure path. So "0" is
    ''' returned both when the service reports 0 and when the call failed, and callers tell these
    ''' apart through iUltimoNumeroError and strUltimoMensajeError. bReturn only decides whether the
    ''' service is called; it is never returned. Example: a response with numeroComprobante 1234
    ''' yields "1234".
    ''' </summary>
    Public Function tConsultarultimocomprobante(ByVal nPuntoVenta As Integer, ByVal nTipoComprobante As Integer) As String
        Dim bReturn As Boolean
        Dim nUltimoNum As Integer

        ' Clearing the error fields first keeps a value left by an earlier call from being read as
        ' a failure of this one.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        bReturn = True
        ' Reset on every call, before any error array can be passed to tCargarErrores or
        ' tCargarErroresReal.
        Me.TErrorItemCantidad = 0
        nUltimoNum = "0"
        ' Test mode uses the turismoTest proxy types and tDireccionServicioTestURL. Any other Modo
        ' value takes the Else branch, which uses the turismo types, tDireccionServicioURL and
        ' tCargarErroresReal. The branches are otherwise line for line the same, so a change to
        ' one normally belongs in the other as well.
        If Modo = modoFiscal.Test Then
            Dim AuthRequest As New turismoTest.AuthRequestType
            Dim respuesta As turismoTest.ConsultarUltimoComprobanteAutorizadoReturnType = Nothing
            Try
                ' CLng throws when cuit is empty or not numeric. That is caught as error 55, the
                ' service is then never called, and the function returns "0".
                AuthRequest.cuitRepresentada = CLng(cuit)
                AuthRequest.token = ttoken
                AuthRequest.sign = tSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bReturn = False
            End Try

            If bReturn Then
                Try
                    Dim servicio As New turismoTest.CTService()
                    servicio.Url = tDireccionServicioTestURL
                    ' The proxy is assigned only when a proxy user name is configured; otherwise
                    ' the service's proxy property is left as the proxy class sets it.
                    If Me.ProxyUserName = "" Then
                    Else
                        servicio.Proxy = proxydatos()
                    End If
                    ' CShort narrows both arguments to 16 bits, so a value above 32767 throws here
                    ' and lands in the Catch below as error 66.
                    respuesta = servicio.consultarUltimoComprobanteAutorizado(AuthRequest, CShort(nTipoComprobante), CShort(nPuntoVenta))
                    ' A Nothing response is not treated as an error: no error number is set, and
                    ' the result stays "0".
                    If respuesta Is Nothing Then
                    Else
                        If (Not respuesta.arrayErrores Is Nothing) Then
                            ' Service errors are passed on with 0 as the second argument, and the
                            ' number is still read afterwards. A response that carries both errors
                            ' and a number therefore returns that number.
                            tCargarErrores(respuesta.arrayErrores, 0)
                        End If
                        ' CInt throws if numeroComprobante does not fit an Integer. The assignment
                        ' then never happens, nUltimoNum keeps 0, and the Catch records error 66.
                        nUltimoNum = CInt(respuesta.numeroComprobante)
                    End If
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bReturn = False
                End Try
                ' This runs whether or not the call succeeded, so after a failure respuesta may
                ' still be Nothing when it is serialized. A write failure only sets
                ' strArchivoXMLError and leaves bReturn and the error number alone. StreamWriter
                ' with a path overwrites any earlier file of that name.
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim serializer As XmlSerializer

                        serializer = New XmlSerializer(GetType(turismoTest.ConsultarUltimoComprobanteAutorizadoReturnType))
                        Dim sw As New StreamWriter(ArchivoXMLRecibido)
                        serializer.Serialize(sw, respuesta)
                        sw.Close()

                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If
        Else
            ' Production branch: it builds the same request with the turismo types and sends it to
            ' the production URL.
            Dim AuthRequest As New turismo.AuthRequestType
            Dim respuesta As turismo.ConsultarUltimoComprobanteAutorizadoReturnType = Nothing
            Try
                AuthRequest.cuitRepresentada = CLng(cuit)
                AuthRequest.token = ttoken
                AuthRequest.sign = tSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bReturn = False
            End Try

            If bReturn Then
                Try
                    Dim servicio As New turismo.CTService()
                    servicio.Url = tDireccionServicioURL
                    If Me.ProxyUserName = "" Then
                    Else
                        servicio.Proxy = proxydatos()
                    End If
                    ' The argument order matches the test branch: the voucher type comes before
                    ' the point of sale, which is the reverse of this method's parameter order.
                    respuesta = servicio.consultarUltimoComprobanteAutorizado(AuthRequest, CShort(nTipoComprobante), CShort(nPuntoVenta))
                    If respuesta Is Nothing Then
                    Else
                        If (Not respuesta.arrayErrores Is Nothing) Then
                            tCargarErroresReal(respuesta.arrayErrores, 0)
                        End If
                        nUltimoNum = CInt(respuesta.numeroComprobante)
                    End If
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bReturn = False
                End Try
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim serializer As XmlSerializer

                        serializer = New XmlSerializer(GetType(turismo.ConsultarUltimoComprobanteAutorizadoReturnType))
                        Dim sw As New StreamWriter(ArchivoXMLRecibido)
                        serializer.Serialize(sw, respuesta)
                        sw.Close()

                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If
        End If
        ' The Integer becomes its decimal string, "0" on every failure path.
        tConsultarultimocomprobante = CStr(nUltimoNum)
    End Function

    ''' <summary>
    ''' Sends the voucher already built in xtcomprobante (test) or xtRealcomprobante (production)
    ''' for authorization. It returns True when the service sent back a response object. True does
    ''' not mean the voucher was accepted: errors in the response only reach the error loaders, so
    ''' callers must inspect the loaded errors or the stored response. The raw response stays in
    ''' xtrespuestacomprobante or xtRealrespuestacomprobante.
    ''' </summary>
    Public Function tAutorizarComprobante() As Boolean
        Dim bReturn As Boolean
        Dim nResCostoId As Integer

        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        bReturn = True
        Me.TErrorItemCantidad = 0
        ' Both response holders are cleared whatever the mode, so after a failed call neither
        ' still holds the response to an earlier voucher.
        xtrespuestacomprobante = Nothing
        xtRealrespuestacomprobante = Nothing
        nResCostoId = 0
        ' Test mode needs no ticket or license check; the production branch below requires both.
        If Modo = modoFiscal.Test Then
            Dim AuthRequest As New turismoTest.AuthRequestType
            Dim respuesta As turismoTest.AutorizarComprobanteReturnType = Nothing
            Try
                AuthRequest.cuitRepresentada = CLng(cuit)
                AuthRequest.token = ttoken
                AuthRequest.sign = tSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bReturn = False
            End Try

            If bReturn Then
                Try
                    Dim servicio As New turismoTest.CTService()
                    servicio.Url = tDireccionServicioTestURL
                    If Me.ProxyUserName = "" Then
                    Else
                        servicio.Proxy = proxydatos()
                    End If
                    ' The request is dumped before the call, so the files exist even when the call
                    ' then throws. The voucher goes to ArchivoXMLEnviado and the AuthRequest,
                    ' including token and sign, to the same path with "2" appended, e.g.
                    ' "envio.xml" and "envio.xml2". Each dump has its own Try, so a failed first
                    ' write stops neither the second nor the service call, and strArchivoXMLError
                    ' keeps the last message.
                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim serializer As XmlSerializer

                            serializer = New XmlSerializer(GetType(turismoTest.ComprobanteType))
                            Dim sw As New StreamWriter(ArchivoXMLEnviado)
                            serializer.Serialize(sw, xtcomprobante)
                            sw.Close()

                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                        Try
                            Dim serializer As XmlSerializer

                            serializer = New XmlSerializer(GetType(turismoTest.AuthRequestType))
                            Dim sw As New StreamWriter(ArchivoXMLEnviado + "2")
                            serializer.Serialize(sw, AuthRequest)
                            sw.Close()

                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If
                    ' Zero keeps the timeout the service object already has; any other value
                    ' replaces it before the call.
                    If Me.TimeOut <> 0 Then
                        servicio.Timeout = Me.TimeOut
                    End If
                    If Me.TimeOut <> 0 Then
                        servicio.Timeout = Me.TimeOut
                    End If
                    ' The test variant sends xtcomprobante, which must have been built from
                    ' turismoTest types before this method is called.
                    respuesta = servicio.autorizarComprobante(AuthRequest, xtcomprobante)
                    ' The response is stored before the Nothing check, so the caller sees exactly
                    ' what the service returned, Nothing included.
                    xtrespuestacomprobante = respuesta
                    If respuesta Is Nothing Then
                        bReturn = False
                    Else
                        bReturn = True
                        If (Not respuesta.arrayErrores Is Nothing) Then
                            tCargarErrores(respuesta.arrayErrores, 0)
                        End If
                        ' Format errors arrive in a separate array and go to a separate loader;
                        ' one response may carry both arrays.
                        If (Not respuesta.arrayErroresFormato Is Nothing) Then
                            tCargarErrores2(respuesta.arrayErroresFormato, 0)
                        End If


                    End If
                Catch ex As SoapHeaderException
                    ' A SOAP header fault is recorded exactly like any other exception, as error
                    ' 66. This specific Catch must stay above the general one, or it is never
                    ' reached.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bReturn = False
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bReturn = False
                End Try
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim serializer As XmlSerializer

                        serializer = New XmlSerializer(GetType(turismoTest.AutorizarComprobanteReturnType))
                        Dim sw As New StreamWriter(ArchivoXMLRecibido)
                        serializer.Serialize(sw, respuesta)
                        sw.Close()

                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If
        ElseIf Me.tTicketValido And (Modo = modoFiscal.Test Or (Modo = modoFiscal.Fiscal And Me.tLicenciaValida)) Then
            ' This branch runs only when Modo is not Test, so only the Fiscal part of the ElseIf
            ' condition can hold: it needs a valid ticket, Modo equal to Fiscal and a valid
            ' license. Any other Modo value falls through to the Else branch.
            Dim AuthRequest As New turismo.AuthRequestType
            Dim respuesta As turismo.AutorizarComprobanteReturnType = Nothing
            Try
                AuthRequest.cuitRepresentada = CLng(cuit)
                AuthRequest.token = ttoken
                AuthRequest.sign = tSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bReturn = False
            End Try

            If bReturn Then
                Try
                    Dim servicio As New turismo.CTService()
                    servicio.Url = tDireccionServicioURL
                    If Me.ProxyUserName = "" Then
                    Else
                        servicio.Proxy = proxydatos()
                    End If
                    ' Same dump as in the test branch, but of xtRealcomprobante with the turismo
                    ' types, again before the call.
                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim serializer As XmlSerializer

                            serializer = New XmlSerializer(GetType(turismo.ComprobanteType))
                            Dim sw As New StreamWriter(ArchivoXMLEnviado)
                            serializer.Serialize(sw, xtRealcomprobante)
                            sw.Close()

                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                        Try
                            Dim serializer As XmlSerializer

                            serializer = New XmlSerializer(GetType(turismo.AuthRequestType))
                            Dim sw As New StreamWriter(ArchivoXMLEnviado + "2")
                            serializer.Serialize(sw, AuthRequest)
                            sw.Close()

                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If
                    If Me.TimeOut <> 0 Then
                        servicio.Timeout = Me.TimeOut
                    End If
                    If Me.TimeOut <> 0 Then
                        servicio.Timeout = Me.TimeOut
                    End If
                    ' Production sends xtRealcomprobante, not xtcomprobante, so the caller must
                    ' have built the voucher in the member that matches Modo.
                    respuesta = servicio.autorizarComprobante(AuthRequest, xtRealcomprobante)
                    xtRealrespuestacomprobante = respuesta
                    If respuesta Is Nothing Then
                        bReturn = False
                    Else
                        bReturn = True
                        If (Not respuesta.arrayErrores Is Nothing) Then
                            tCargarErroresReal(respuesta.arrayErrores, 0)
                        End If
                        If (Not respuesta.arrayErroresFormato Is Nothing) Then
                            tCargarErrores2Real(respuesta.arrayErroresFormato, 0)
                        End If


                    End If
                Catch ex As SoapHeaderException
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bReturn = False
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bReturn = False
                End Try
                ' The response is written even when the call threw, so the file may then contain a
                ' serialized Nothing.
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim serializer As XmlSerializer

                        serializer = New XmlSerializer(GetType(turismo.AutorizarComprobanteReturnType))
                        Dim sw As New StreamWriter(ArchivoXMLRecibido)
                        serializer.Serialize(sw, respuesta)
                        sw.Close()

                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If
        Else
            ' Neither branch ran, so no request is built or sent. bReturn keeps its initial True,
            ' so the function returns True here. Callers recognize this case only by
            ' iUltimoNumeroError 99 and the message.
            iUltimoNumeroError = 99
            strUltimoMensajeError = "ticket o licencia inválida"
        End If
        tAutorizarComprobante = bReturn
    End Function

    ''' <summary>
    ''' Looks up address codes for the number in strCuit. rcVersion selects the implementation. With
    ''' 1 or 2, rhConsultarCodigoDomicilio or raConsultarCodigoDomicilio does all the work and its
    ''' result is returned unchanged; any other value runs the RemCarneService call below. The
    ''' method returns True when a response object came back, and keeps that response in
    ''' xrcRespuestaConsultarCodigosDomicilio or its Real counterpart.
    ''' </summary>
    Public Function rcConsultarCodigoDomicilio(ByVal strCuit As String) As Boolean

        Select Case Me.rcVersion
            Case 1
                rcConsultarCodigoDomicilio = rhConsultarCodigoDomicilio(strCuit)
            Case 2
                rcConsultarCodigoDomicilio = raConsultarCodigoDomicilio(strCuit)
            Case Else
                strUltimoMensajeError = ""
                iUltimoNumeroError = 0
                Dim bReturn As Boolean = True
                ' This method family resets ircErrorItemCantidad, not the TErrorItemCantidad used
                ' by the turismo methods. Both response holders are cleared whatever the mode.
                Me.ircErrorItemCantidad = 0
                xrcRespuestaConsultarCodigosDomicilio = Nothing
                xrcRealRespuestaConsultarCodigosDomicilio = Nothing
                Dim nCuit As Long
                Dim nResCostoId As Integer = 0
                ' An empty argument is replaced by "0", so CLng gives 0 instead of throwing; only
                ' non-numeric text reaches the Catch.
                If strCuit = "" Then
                    strCuit = "0"
                End If
                Try
                    ' If this conversion fails, bReturn becomes False and the service call is
                    ' skipped. That holds even when building AuthRequest succeeds, because its Try
                    ' never sets bReturn back to True.
                    nCuit = CLng(strCuit)
                Catch ex As Exception
                    iUltimoNumeroError = 55
                    strUltimoMensajeError = ex.Message
                    bReturn = False
                End Try

                If Modo = modoFiscal.Test Then
                    Dim AuthRequest As New rcAFIPTest.AuthRequestType
                    Dim respuesta As rcAFIPTest.ConsultarCodigosDomicilioReturnType = Nothing

                    Try
                        ' The represented number still comes from the field cuit, while the number
                        ' queried is nCuit. The credentials are rctoken and rcSign, kept apart
                        ' from the ttoken and tSign used by the turismo methods.
                        AuthRequest.cuitRepresentada = CLng(cuit)
                        AuthRequest.token = rctoken
                        AuthRequest.sign = rcSign
                    Catch ex As Exception
                        iUltimoNumeroError = 55
                        strUltimoMensajeError = ex.Message
                        bReturn = False
                    End Try

                    If (bReturn) Then
                        Try
                            Dim servicio As New rcAFIPTest.RemCarneService
                            servicio.Url = rcDireccionServicioTestURL
                            If Me.ProxyUserName = "" Then
                            Else
                                servicio.Proxy = proxydatos()
                            End If

                            ' If this call throws, the assignment to
                            ' xrcRespuestaConsultarCodigosDomicilio never runs, so it stays
                            ' Nothing from the reset above and the Catch records error 66.
                            respuesta = servicio.consultarCodigosDomicilio(AuthRequest, nCuit)
                            xrcRespuestaConsultarCodigosDomicilio = respuesta
                            If respuesta Is Nothing Then
                                bReturn = False
                            Else
                                bReturn = True
                                If (Not respuesta.arrayErrores Is Nothing) Then
                                    rcCargarErrores(respuesta.arrayErrores, 0)
                                End If
                                If (Not respuesta.arrayErroresFormato Is Nothing) Then
                                    rcCargarErrores2(respuesta.arrayErroresFormato, 0)
                                End If
                            End If
                        Catch ex As Exception
                            strUltimoMensajeError = ex.Message
                            iUltimoNumeroError = 66
                            bReturn = False
                        End Try
                        ' The response file is written even after a failed call, overwriting any
                        ' earlier file at ArchivoXMLRecibido; a write error only sets
                        ' strArchivoXMLError.
                        If ArchivoXMLRecibido <> "" Then
                            Try
                                Dim serializer As XmlSerializer

                                serializer = New XmlSerializer(GetType(rcAFIPTest.ConsultarCodigosDomicilioReturnType))
                                Dim sw As New StreamWriter(ArchivoXMLRecibido)
                                serializer.Serialize(sw, respuesta)
                                sw.Close()

                            Catch ex As Exception
                                strArchivoXMLError = ex.Message
                            End Try
                        End If
                    End If
                Else
                    ' Production branch: it uses the rcAFIP types, rcDireccionServicioURL and the
                    ' rcRealCargarErrores loaders, and otherwise follows the test branch step for
                    ' step.
                    Dim AuthRequest As New rcAFIP.AuthRequestType
                    Dim respuesta As rcAFIP.ConsultarCodigosDomicilioReturnType = Nothing

                    Try
                        AuthRequest.cuitRepresentada = CLng(cuit)
                        AuthRequest.token = rctoken
                        AuthRequest.sign = rcSign
                    Catch ex As Exception
                        iUltimoNumeroError = 55
                        strUltimoMensajeError = ex.Message
                        bReturn = False
                    End Try

                    If (bReturn) Then
                        Try
                            Dim servicio As New rcAFIP.RemCarneService
                            servicio.Url = rcDireccionServicioURL
                            If Me.ProxyUserName = "" Then
                            Else
                                servicio.Proxy = proxydatos()
                            End If

                            ' Stored in the Real holder so that test and production responses
                            ' never share a member.
                            respuesta = servicio.consultarCodigosDomicilio(AuthRequest, nCuit)
                            xrcRealRespuestaConsultarCodigosDomicilio = respuesta
                            If respuesta Is Nothing Then
                                bReturn = False
                            Else
                                bReturn = True
                                If (Not respuesta.arrayErrores Is Nothing) Then
                                    rcRealCargarErrores(respuesta.arrayErrores, 0)
                                End If
                                If (Not respuesta.arrayErroresFormato Is Nothing) Then
                                    rcRealCargarErrores2(respuesta.arrayErroresFormato, 0)
                                End If
                            End If
                        Catch ex As Exception
                            strUltimoMensajeError = ex.Message
                            iUltimoNumeroError = 66
                            bReturn = False
                        End Try
                        If ArchivoXMLRecibido <> "" Then
                            Try
                                Dim serializer As XmlSerializer

                                serializer = New XmlSerializer(GetType(rcAFIP.ConsultarCodigosDomicilioReturnType))
                                Dim sw As New StreamWriter(ArchivoXMLRecibido)
                                serializer.Serialize(sw, respuesta)
                                sw.Close()

                            Catch ex As Exception
                                strArchivoXMLError = ex.Message
                            End Try
                        End If
                    End If
                End If
                rcConsultarCodigoDomicilio = bReturn
        End Select
    End Function

    ''' <summary>
    ''' Validates the receivers already stored in xrcReceptores (test) or xrcRealReceptores
    ''' (production); the method itself takes no argument. Version 1 hands the work to
    ''' rhconsultarReceptoresValidos, version 2 returns False with a message, and any other version
    ''' calls RemCarneService. The result is True when a response object came back, and that
    ''' response is kept in xrcRespuestaConsultarReceptoresValidos or its Real counterpart.
    ''' </summary>
    Public Function rcconsultarReceptoresValidos() As Boolean

        Select Case Me.rcVersion
            Case 1
                rcconsultarReceptoresValidos = rhconsultarReceptoresValidos()
            Case 2
                ' Only the message is set; iUltimoNumeroError keeps whatever value an earlier call
                ' left there.
                strUltimoMensajeError = "método no soportado en el servidor azucarero"
                rcconsultarReceptoresValidos = False
            Case Else
                strUltimoMensajeError = ""
                iUltimoNumeroError = 0
                Dim bReturn As Boolean = True
                Me.ircErrorItemCantidad = 0
                xrcRespuestaConsultarReceptoresValidos = Nothing
                xrcRealRespuestaConsultarReceptoresValidos = Nothing
                Dim nCuit As Long
                Dim nResCostoId As Integer = 0
                ' strCuit is not a parameter of this method, so this assignment changes a value
                ' that lives outside it and stays "0" after the call.
                If strCuit = "" Then
                    strCuit = "0"
                End If
                ' This conversion has no Try around it, so non-numeric text in strCuit throws out
                ' to the caller instead of being recorded as error 55.
                nCuit = CLng(strCuit)

                If Modo = modoFiscal.Test Then
                    Dim AuthRequest As New rcAFIPTest.AuthRequestType
                    Dim respuesta As rcAFIPTest.consultarReceptoresValidosReturnType = Nothing

                    Try
                        AuthRequest.cuitRepresentada = CLng(cuit)
                        AuthRequest.token = rctoken
                        AuthRequest.sign = rcSign
                    Catch ex As Exception
                        iUltimoNumeroError = 55
                        strUltimoMensajeError = ex.Message
                        bReturn = False
                    End Try

                    If (bReturn) Then
                        Try
                            Dim servicio As New rcAFIPTest.RemCarneService
                            servicio.Url = rcDireccionServicioTestURL
                            If Me.ProxyUserName = "" Then
                            Else
                                servicio.Proxy = proxydatos()
                            End If

                            ' The receivers sent are whatever xrcReceptores holds when this method
                            ' is called; nothing here fills or checks it.
                            respuesta = servicio.consultarReceptoresValidos(AuthRequest, Me.xrcReceptores)
                            xrcRespuestaConsultarReceptoresValidos = respuesta
                            If respuesta Is Nothing Then
                                bReturn = False
                            Else
                                bReturn = True
                                If (Not respuesta.arrayErrores Is Nothing) Then
                                    rcCargarErrores(respuesta.arrayErrores, 0)
                                End If
                                If (Not respuesta.arrayErroresFormato Is Nothing) Then
                                    rcCargarErrores2(respuesta.arrayErroresFormato, 0)
                                End If
                            End If
                        Catch ex As Exception
                            strUltimoMensajeError = ex.Message
                            iUltimoNumeroError = 66
                            bReturn = False
                        End Try
                        ' As in the other methods, the response is serialized after the call
                        ' whether or not the call succeeded.
                        If ArchivoXMLRecibido <> "" Then
                            Try
                                Dim serializer As XmlSerializer

                                serializer = New XmlSerializer(GetType(rcAFIPTest.consultarReceptoresValidosReturnType))
                                Dim sw As New StreamWriter(ArchivoXMLRecibido)
                                serializer.Serialize(sw, respuesta)
                                sw.Close()

                            Catch ex As Exception
                                strArchivoXMLError = ex.Message
                            End Try
                        End If
                    End If
                Else
                    ' Production branch: it uses the rcAFIP types, the production URL and the
                    ' rcRealCargarErrores loaders.
                    Dim AuthRequest As New rcAFIP.AuthRequestType
                    Dim respuesta As rcAFIP.consultarReceptoresValidosReturnType = Nothing

                    Try
                        AuthRequest.cuitRepresentada = CLng(cuit)
                        AuthRequest.token = rctoken
                        AuthRequest.sign = rcSign
                    Catch ex As Exception
                        iUltimoNumeroError = 55
                        strUltimoMensajeError = ex.Message
                        bReturn = False
                    End Try

                    If (bReturn) Then
                        Try
                            Dim servicio As New rcAFIP.RemCarneService
                            servicio.Url = rcDireccionServicioURL
                            If Me.ProxyUserName = "" Then
                            Else
                                servicio.Proxy = proxydatos()
                            End If

                            ' Production reads xrcRealReceptores, so the caller must fill the
                            ' receiver member that matches Modo.
                            respuesta = servicio.consultarReceptoresValidos(AuthRequest, Me.xrcRealReceptores)
                            xrcRealRespuestaConsultarReceptoresValidos = respuesta
                            If respuesta Is Nothing Then
                                bReturn = False
                            Else
                                bReturn = True
                                If (Not respuesta.arrayErrores Is Nothing) Then
                                    rcRealCargarErrores(respuesta.arrayErrores, 0)
                                End If
                                If (Not respuesta.arrayErroresFormato Is Nothing) Then
                                    rcRealCargarErrores2(respuesta.arrayErroresFormato, 0)
                                End If
                            End If
                        Catch ex As Exception
                            strUltimoMensajeError = ex.Message
                            iUltimoNumeroError = 66
                            bReturn = False
                        End Try
                        If ArchivoXMLRecibido <> "" Then
                            Try
                                Dim serializer As XmlSerializer

                                serializer = New XmlSerializer(GetType(rcAFIP.consultarReceptoresValidosReturnType))
                                Dim sw As New StreamWriter(ArchivoXMLRecibido)
                                serializer.Serialize(sw, respuesta)
                                sw.Close()

                            Catch ex As Exception
                                strArchivoXMLError = ex.Message
                            End Try
                        End If
                    End If
                End If


                ' Reports only whether a response object came back; rejections inside it are
                ' available through the rc error loaders and the stored response.
                rcconsultarReceptoresValidos = bReturn
        End Select
    End Function

End Class
