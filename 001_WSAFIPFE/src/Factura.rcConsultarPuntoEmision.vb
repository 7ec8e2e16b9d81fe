Option Strict Off
Option Explicit On

Imports System.IO
Imports System.Xml.Serialization


Partial Public Class Factura

    'respuesta reales

    ''' <summary>
    ''' Queries the flour service for the address codes of strCuit. Returns True whenever a response
    ''' object arrives, even if it carries errors in arrayErrores or arrayErroresFormato. Returns
    ''' False when the auth request cannot be built (error 55), the call throws (error 66), or the
    ''' response is Nothing (no error number set). The parameter shadows the field strCuit, so the
    ''' field is left untouched.
    ''' </summary>
    Friend Function rhConsultarCodigoDomicilio(ByVal strCuit As String) As Boolean
        strUltimoMensajeError = ""
        ' Cleared first so the number and message describe only this call. Only one number is
        ' kept, the last one set.
        iUltimoNumeroError = 0
        ' lclBandera carries the result. It starts True, and any failed step lowers it. Each later
        ' step runs only while it is still True, so one early failure skips everything after it.
        Dim lclBandera As Boolean
        Dim i As Integer

        lclBandera = True
        ircErrorItemCantidad = 0
        ' Both the Test and the Real response fields are cleared. After the call, at most one of
        ' them can hold a response: the one for the active Modo. A caller that reads the other
        ' field sees Nothing.
        xrhRespuestaConsultarCodigosDomicilio = Nothing
        xrhRealRespuestaConsultarCodigosDomicilio = Nothing


        Dim laCuit As Long
        i = 0
        ' An empty CUIT is sent as 0. Any other non-numeric text is error 55 and sends nothing.
        If strCuit = "" Then
            strCuit = "0"
        End If
        ' A failed conversion leaves laCuit at 0 and lowers lclBandera. The auth block below never
        ' raises lclBandera again, so the service is not called even when Me.cuit converts.
        ' Example: strCuit "abc" gives error 55, no request and a False result.
        Try
            laCuit = CLng(strCuit)
        Catch ex As Exception
            iUltimoNumeroError = 55
            strUltimoMensajeError = ex.Message
            lclBandera = False
        End Try
        ' Any Modo other than modoFiscal.Test takes the production branch below.
        If Modo = modoFiscal.Test Then

            Dim rhreqConsultarCodigoDomicilio As WSAFIPFE.rhAFIPTest.AuthRequestType
            rhreqConsultarCodigoDomicilio = New WSAFIPFE.rhAFIPTest.AuthRequestType()

            Try
                ' The represented CUIT comes from Me.cuit, not from the parameter. A cuit that
                ' CLng cannot convert is reported as error 55 and the service is not called.
                rhreqConsultarCodigoDomicilio.cuitRepresentada = CLng(Me.cuit)
                rhreqConsultarCodigoDomicilio.token = Me.rctoken
                rhreqConsultarCodigoDomicilio.sign = Me.rcSign
            Catch ex As Exception
                ' 55 marks a failure building the auth request; 66 marks a failure of the service
                ' call itself.
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                lclBandera = False
            End Try

            ' When the CUIT or auth step failed, nothing inside this block runs, including the XML
            ' file write. A file left by an earlier call is then kept as it was.
            If lclBandera Then
                ' Declared outside the Try and set to Nothing, so the code after the label can
                ' still serialize it when the call throws. In that case the value passed to
                ' Serialize is Nothing.
                Dim rhConsultarCodigoDomicilioReturnType As rhAFIPTest.ConsultarCodigosDomicilioReturnType = Nothing
                Try
                    ' A new client is created on each call. Its Url is replaced with the test
                    ' address from rcDireccionServicioTestURL before the request is sent.
                    Dim rhRemHarinaService As New WSAFIPFE.rhAFIPTest.RemHarinaService()
                    rhRemHarinaService.Url = rcDireccionServicioTestURL
                    ' The proxy is assigned only when a proxy user name is set; otherwise the
                    ' client's Proxy property is left as it is.
                    If Me.ProxyUserName = "" Then
                    Else
                        rhRemHarinaService.Proxy = proxydatos()
                    End If
                    ' The parameter's CUIT travels only as the second argument of this call.
                    rhConsultarCodigoDomicilioReturnType = rhRemHarinaService.consultarCodigosDomicilio(rhreqConsultarCodigoDomicilio, laCuit)
                    ' Stored before the Nothing check, so the field mirrors exactly what the
                    ' service returned.
                    Me.xrhRespuestaConsultarCodigosDomicilio = rhConsultarCodigoDomicilioReturnType

                    If rhConsultarCodigoDomicilioReturnType Is Nothing Then
                        lclBandera = False
                        ' The jump skips error loading but still writes the XML file.
                        GoTo SalirCodD
                    Else
                        lclBandera = True
                        ' Service-reported errors do not turn the result False, so callers must
                        ' check the loaded errors as well as the return value.
                        If Not rhConsultarCodigoDomicilioReturnType.arrayErrores Is Nothing Then
                            rhCargarErrores(rhConsultarCodigoDomicilioReturnType.arrayErrores, 0)
                        End If
                        If Not rhConsultarCodigoDomicilioReturnType.arrayErroresFormato Is Nothing Then
                            rhCargarErrores2(rhConsultarCodigoDomicilioReturnType.arrayErroresFormato, 0)
                        End If
                    End If
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    lclBandera = False
                End Try
SalirCodD:
                ' Reached on success, on a Nothing response and after an exception, so the file is
                ' rewritten on every call with a nonblank name. StreamWriter(path) replaces any
                ' existing contents.
                If Me.ArchivoXMLRecibido <> "" Then
                    Try
                        ' The serializer type has to match the proxy namespace of this branch; the
                        ' production branch uses rhAFIP instead of rhAFIPTest.
                        Dim rhs As New XmlSerializer(GetType(WSAFIPFE.rhAFIPTest.ConsultarCodigosDomicilioReturnType))
                        Dim rhXMLRecibido As System.IO.StreamWriter = New StreamWriter(Me.ArchivoXMLRecibido)
                        ' The deserialized response object is written back out as XML, not the raw
                        ' SOAP text.
                        rhs.Serialize(rhXMLRecibido, rhConsultarCodigoDomicilioReturnType)
                        rhXMLRecibido.Close()
                    Catch ex As Exception
                        ' A failure writing the file goes only to strArchivoXMLError. It changes
                        ' neither the return value nor iUltimoNumeroError.
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If

        Else

            ' Production branch. It runs the same steps against rcDireccionServicioURL, stores
            ' into the Real field and loads errors with the Real loaders.
            Dim rhreqConsultarCodigoDomicilio As WSAFIPFE.rhAFIP.AuthRequestType
            ' The production request type comes from the rhAFIP namespace. It has the same three
            ' fields as the test one, filled from the same members.
            rhreqConsultarCodigoDomicilio = New WSAFIPFE.rhAFIP.AuthRequestType()

            Try
                rhreqConsultarCodigoDomicilio.cuitRepresentada = CLng(Me.cuit)
                rhreqConsultarCodigoDomicilio.token = Me.rctoken
                rhreqConsultarCodigoDomicilio.sign = Me.rcSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                lclBandera = False
            End Try

            If lclBandera Then
                ' The production response type lives in rhAFIP, so this variable cannot be shared
                ' with the test branch's variable of the same name.
                Dim rhConsultarCodigoDomicilioReturnType As rhAFIP.ConsultarCodigosDomicilioReturnType = Nothing
                Try
                    Dim rhRemHarinaService As New WSAFIPFE.rhAFIP.RemHarinaService()
                    rhRemHarinaService.Url = rcDireccionServicioURL

                    If Me.ProxyUserName = "" Then
                    Else
                        rhRemHarinaService.Proxy = proxydatos()
                    End If
                    rhConsultarCodigoDomicilioReturnType = rhRemHarinaService.consultarCodigosDomicilio(rhreqConsultarCodigoDomicilio, laCuit)
                    ' Only the Real field is written here, so
                    ' xrhRespuestaConsultarCodigosDomicilio stays Nothing after a production call.
                    xrhRealRespuestaConsultarCodigosDomicilio = rhConsultarCodigoDomicilioReturnType

                    If rhConsultarCodigoDomicilioReturnType Is Nothing Then
                        lclBandera = False
                        ' The label needs a different name from SalirCodD because VB labels must
                        ' be unique within the whole method.
                        GoTo SalirRCodD
                    Else
                        lclBandera = True
                        If Not rhConsultarCodigoDomicilioReturnType.arrayErrores Is Nothing Then
                            ' Errors from the production service are loaded through the Real
                            ' loaders. The test branch uses the plain ones.
                            rhRealCargarErrores(rhConsultarCodigoDomicilioReturnType.arrayErrores, 0)
                        End If
                        If Not rhConsultarCodigoDomicilioReturnType.arrayErroresFormato Is Nothing Then
                            rhRealCargarErrores2(rhConsultarCodigoDomicilioReturnType.arrayErroresFormato, 0)
                        End If
                    End If

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    lclBandera = False
                End Try
SalirRCodD:
                ' As in the test branch, this runs on success, on a Nothing response and after an
                ' exception, but not when the auth step failed.
                If Me.ArchivoXMLRecibido <> "" Then
                    Try
                        Dim rhs As New XmlSerializer(GetType(WSAFIPFE.rhAFIP.ConsultarCodigosDomicilioReturnType))

                        Dim rhXMLRecibido As System.IO.StreamWriter = New StreamWriter(Me.ArchivoXMLRecibido)
                        rhs.Serialize(rhXMLRecibido, rhConsultarCodigoDomicilioReturnType)
                        rhXMLRecibido.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If

        End If
        ' True means only that a response object arrived. A False result can come with
        ' iUltimoNumeroError still 0, when the service returned Nothing without throwing.
        Return lclBandera
    End Function

    ''' <summary>
    ''' Same contract as rhConsultarCodigoDomicilio, but against RemAzucarService.
    ''' </summary>
    Friend Function raConsultarCodigoDomicilio(ByVal strCuit As String) As Boolean
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim lclBandera As Boolean
        Dim i As Integer

        ' Same flag pattern as the flour query: once lowered by the CUIT or auth step, no request
        ' is sent.
        lclBandera = True
        ircErrorItemCantidad = 0
        ' Only the RemAzucarService response fields are cleared. Response fields of the other
        ' services keep whatever earlier calls left there.
        xraRespuestaConsultarCodigosDomicilio = Nothing
        xraRealRespuestaConsultarCodigosDomicilio = Nothing


        Dim laCuit As Long
        i = 0
        ' strCuit is the parameter here, so turning "" into "0" changes only the local copy. The
        ' field of the same name is not touched.
        If strCuit = "" Then
            strCuit = "0"
        End If
        Try
            laCuit = CLng(strCuit)
        Catch ex As Exception
            iUltimoNumeroError = 55
            strUltimoMensajeError = ex.Message
            lclBandera = False
        End Try
        ' The test branch differs from the flour version in one way: it handles the intervenido
        ' flag around the service call.
        If Modo = modoFiscal.Test Then

            Dim raAFIPreqConsultarCodigoDomicilio As WSAFIPFE.raAFIPTest.AuthRequestType
            raAFIPreqConsultarCodigoDomicilio = New WSAFIPFE.raAFIPTest.AuthRequestType()

            Try
                ' The represented CUIT again comes from Me.cuit. The parameter's value reaches the
                ' service only as the second argument of consultarCodigosDomicilio.
                raAFIPreqConsultarCodigoDomicilio.cuitRepresentada = CLng(Me.cuit)
                raAFIPreqConsultarCodigoDomicilio.token = Me.rctoken
                raAFIPreqConsultarCodigoDomicilio.sign = Me.rcSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                lclBandera = False
            End Try

            If lclBandera Then
                ' Declared outside the Try so the serializer after the label can read it after an
                ' exception, when it is still Nothing.
                Dim raConsultarCodigoDomicilioReturnType As raAFIPTest.ConsultarCodigosDomicilioReturnType = Nothing
                Try
                    Dim raRemAzucarService As New WSAFIPFE.raAFIPTest.RemAzucarService()
                    ' The test client uses rcDireccionServicioTestURL, the same address member the
                    ' flour and meat test clients use.
                    raRemAzucarService.Url = rcDireccionServicioTestURL
                    If Me.ProxyUserName = "" Then
                    Else
                        raRemAzucarService.Proxy = proxydatos()
                    End If
                    ' When a file name for the sent SOAP is set,
                    ' GetRawResponseSoapExtension.intervenido is raised for this one call and
                    ' lowered right after it. The production branch never raises it.
                    If ArchivoSOAPEnviado = "" Then
                    Else
                        GetRawResponseSoapExtension.intervenido = True
                    End If

                    raConsultarCodigoDomicilioReturnType = raRemAzucarService.consultarCodigosDomicilio(raAFIPreqConsultarCodigoDomicilio, laCuit)
                    If ArchivoSOAPEnviado = "" Then
                    Else
                        ' On a normal return the flag is lowered here. If the call throws, this
                        ' line is skipped and the lowering after the Try does it instead.
                        GetRawResponseSoapExtension.intervenido = False
                    End If

                    ' Stored before the Nothing check, as in the flour query, so the field holds
                    ' exactly what the service returned, Nothing included.
                    xraRespuestaConsultarCodigosDomicilio = raConsultarCodigoDomicilioReturnType

                    If raConsultarCodigoDomicilioReturnType Is Nothing Then
                        lclBandera = False
                        ' This jump passes over the flag-lowering step after the Try. That step is
                        ' not needed here, because the flag was already lowered right after the
                        ' call returned.
                        GoTo SalirCodD
                    Else
                        lclBandera = True
                        If Not raConsultarCodigoDomicilioReturnType.arrayErrores Is Nothing Then
                            ' Service-reported errors leave lclBandera True. Callers must look at
                            ' the loaded errors as well as the return value.
                            raCargarErrores(raConsultarCodigoDomicilioReturnType.arrayErrores, 0)
                        End If
                        If Not raConsultarCodigoDomicilioReturnType.arrayErroresFormato Is Nothing Then
                            raCargarErrores2(raConsultarCodigoDomicilioReturnType.arrayErroresFormato, 0)
                        End If
                    End If
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    lclBandera = False
                End Try
                ' This runs after both a normal return and a caught exception, so a throwing call
                ' cannot leave intervenido raised for later requests.
                If ArchivoSOAPEnviado <> "" Then
                    GetRawResponseSoapExtension.intervenido = False
                End If
' Reusing the label name from the flour method is allowed because VB labels are scoped to their
' own method.
SalirCodD:
                If Me.ArchivoXMLRecibido <> "" Then
                    Try
                        ' The serializer type must be the raAFIPTest response type to match the
                        ' object produced by this branch's client.
                        Dim raSerializer As New XmlSerializer(GetType(WSAFIPFE.raAFIPTest.ConsultarCodigosDomicilioReturnType))
                        Dim raXMLRecibido As System.IO.StreamWriter = New StreamWriter(Me.ArchivoXMLRecibido)
                        raSerializer.Serialize(raXMLRecibido, raConsultarCodigoDomicilioReturnType)
                        raXMLRecibido.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If

        Else

            Dim raAFIPreqConsultarCodigoDomicilio As WSAFIPFE.raAFIP.AuthRequestType
            ' The production branch builds its request from the raAFIP namespace. It does not
            ' touch ArchivoSOAPEnviado.
            raAFIPreqConsultarCodigoDomicilio = New WSAFIPFE.raAFIP.AuthRequestType()

            Try
                raAFIPreqConsultarCodigoDomicilio.cuitRepresentada = CLng(Me.cuit)
                raAFIPreqConsultarCodigoDomicilio.token = Me.rctoken
                raAFIPreqConsultarCodigoDomicilio.sign = Me.rcSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                lclBandera = False
            End Try

            If lclBandera Then
                Dim raConsultarCodigoDomicilioReturnType As raAFIP.ConsultarCodigosDomicilioReturnType = Nothing
                Try
                    Dim raRemAzucarService As New WSAFIPFE.raAFIP.RemAzucarService()
                    ' The production client is pointed at rcDireccionServicioURL, the same
                    ' production address member the other services use.
                    raRemAzucarService.Url = rcDireccionServicioURL
                    If Me.ProxyUserName = "" Then
                    Else
                        raRemAzucarService.Proxy = proxydatos()
                    End If
                    raConsultarCodigoDomicilioReturnType = raRemAzucarService.consultarCodigosDomicilio(raAFIPreqConsultarCodigoDomicilio, laCuit)
                    ' Only the Real field is written here, leaving
                    ' xraRespuestaConsultarCodigosDomicilio at Nothing.
                    xraRealRespuestaConsultarCodigosDomicilio = raConsultarCodigoDomicilioReturnType

                    If raConsultarCodigoDomicilioReturnType Is Nothing Then
                        lclBandera = False
                        GoTo SalirRCodD
                    Else
                        lclBandera = True
                        If Not raConsultarCodigoDomicilioReturnType.arrayErrores Is Nothing Then
                            ' Production errors go through the Real loaders. The flag stays True
                            ' even when errors are present.
                            raRealCargarErrores(raConsultarCodigoDomicilioReturnType.arrayErrores, 0)
                        End If
                        If Not raConsultarCodigoDomicilioReturnType.arrayErroresFormato Is Nothing Then
                            raRealCargarErrores2(raConsultarCodigoDomicilioReturnType.arrayErroresFormato, 0)
                        End If
                    End If

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    lclBandera = False
                End Try
SalirRCodD:
                ' Runs on success, on a Nothing response and after an exception, but never when
                ' the CUIT or auth step failed.
                If Me.ArchivoXMLRecibido <> "" Then
                    Try
                        Dim raSerializer As New XmlSerializer(GetType(WSAFIPFE.raAFIP.ConsultarCodigosDomicilioReturnType))

                        Dim raXMLRecibido As System.IO.StreamWriter = New StreamWriter(Me.ArchivoXMLRecibido)
                        raSerializer.Serialize(raXMLRecibido, raConsultarCodigoDomicilioReturnType)
                        raXMLRecibido.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If

        End If
        ' Same meaning as in the flour query: True only says a response object arrived.
        Return lclBandera
    End Function

    ''' <summary>
    ''' Public entry point. rcVersion 1 delegates to rhConsultarPuntoEmision and 2 to
    ''' raConsultarPuntoEmision. Any other value queries the meat service here, with the same
    ''' True/False and error-number contract as the other queries.
    ''' </summary>
    Public Function rcConsultarPuntoEmision() As Boolean
        ' For versions 1 and 2, the delegate does its own reset of the error number and message.
        ' The xrc response fields are not cleared on those paths, so they keep values from earlier
        ' calls.
        Select Case rcVersion
            Case 1
                Return rhConsultarPuntoEmision()
            Case 2
                Return raConsultarPuntoEmision()
            ' Every other rcVersion value, including 0, takes the RemCarneService path below.
            Case Else

                strUltimoMensajeError = ""
                iUltimoNumeroError = 0
                Dim lclBandera As Boolean
                Dim i As Integer

                lclBandera = True
                ' Reset before any step can fail, so the error state after the call describes only
                ' this call.
                ircErrorItemCantidad = 0
                ' Both the Test and the Real meat response fields are cleared. Only the one for
                ' the active Modo can be filled afterwards.
                xrcRespuestaConsultarPuntoEmision = Nothing
                xrcRealRespuestaConsultarPuntoEmision = Nothing


                Dim laCuit As Long
                i = 0
                ' This reads and may write the field strCuit, not a parameter, so an empty field
                ' is left as "0" after the call. consultarPuntosEmision takes only the auth
                ' request; a non-numeric field gives error 55.
                If strCuit = "" Then
                    strCuit = "0"
                End If
                Try
                    laCuit = CLng(strCuit)
                Catch ex As Exception
                    iUltimoNumeroError = 55
                    strUltimoMensajeError = ex.Message
                    ' Unlike the domicile queries, a non-numeric strCuit returns at once. No auth
                    ' request is built and no XML file is written. Example: field strCuit "x"
                    ' gives error 55 and False.
                    Return False
                End Try
                ' Any Modo other than modoFiscal.Test uses the production client and address.
                If Modo = modoFiscal.Test Then

                    Dim rcreqConsultarPuntoEmision As WSAFIPFE.rcAFIPTest.AuthRequestType
                    rcreqConsultarPuntoEmision = New WSAFIPFE.rcAFIPTest.AuthRequestType()

                    Try
                        ' Because of the early return above, reaching this point means strCuit
                        ' converted. An error 55 from here on comes from building the auth
                        ' request.
                        rcreqConsultarPuntoEmision.cuitRepresentada = CLng(Me.cuit)
                        rcreqConsultarPuntoEmision.token = Me.rctoken
                        rcreqConsultarPuntoEmision.sign = Me.rcSign
                    Catch ex As Exception
                        iUltimoNumeroError = 55
                        strUltimoMensajeError = ex.Message
                        lclBandera = False
                    End Try

                    ' The service is called only when the auth request was built without an
                    ' exception.
                    If lclBandera Then
                        ' Declared outside the Try so the file write after the label can use it
                        ' even when the call throws. In that case it is still Nothing.
                        Dim rcConsultarPuntoEmisionReturnType As rcAFIPTest.ConsultarPuntosEmisionReturnType = Nothing
                        Try
                            Dim rcRemCarneService As New WSAFIPFE.rcAFIPTest.RemCarneService()
                            ' The test address member is shared with the flour and sugar test
                            ' clients.
                            rcRemCarneService.Url = rcDireccionServicioTestURL
                            If Me.ProxyUserName = "" Then
                            Else
                                rcRemCarneService.Proxy = proxydatos()
                            End If
                            ' The company is identified only through the auth fields.
                            rcConsultarPuntoEmisionReturnType = rcRemCarneService.consultarPuntosEmision(rcreqConsultarPuntoEmision)

                            ' Stored before the Nothing check, so the field mirrors the service's
                            ' answer, Nothing included.
                            xrcRespuestaConsultarPuntoEmision = rcConsultarPuntoEmisionReturnType

                            If rcConsultarPuntoEmisionReturnType Is Nothing Then
                                lclBandera = False
                                ' Skips error loading but still reaches the XML file write.
                                GoTo SalirCodD
                            Else
                                lclBandera = True
                                If Not rcConsultarPuntoEmisionReturnType.arrayErrores Is Nothing Then
                                    ' Service-reported errors are loaded without lowering
                                    ' lclBandera. A True result can therefore carry errors.
                                    rcCargarErrores(rcConsultarPuntoEmisionReturnType.arrayErrores, 0)
                                End If
                                If Not rcConsultarPuntoEmisionReturnType.arrayErroresFormato Is Nothing Then
                                    rcCargarErrores2(rcConsultarPuntoEmisionReturnType.arrayErroresFormato, 0)
                                End If
                            End If
                        Catch ex As Exception
                            strUltimoMensajeError = ex.Message
                            iUltimoNumeroError = 66
                            ' A throwing call still reaches the file write below, which then
                            ' serializes Nothing.
                            lclBandera = False
                        End Try
SalirCodD:
                        ' Written on every call that got past the auth step, replacing any earlier
                        ' file contents.
                        If Me.ArchivoXMLRecibido <> "" Then
                            Try
                                ' The serializer type must match this branch's rcAFIPTest response
                                ' type.
                                Dim rcSerializer As New XmlSerializer(GetType(WSAFIPFE.rcAFIPTest.ConsultarPuntosEmisionReturnType))
                                Dim rcXMLRecibido As System.IO.StreamWriter = New StreamWriter(Me.ArchivoXMLRecibido)
                                rcSerializer.Serialize(rcXMLRecibido, rcConsultarPuntoEmisionReturnType)
                                rcXMLRecibido.Close()
                            Catch ex As Exception
                                strArchivoXMLError = ex.Message
                            End Try
                        End If
                    End If

                Else

                    Dim rcreqConsultarPuntoEmision As WSAFIPFE.rcAFIP.AuthRequestType
                    ' The production request comes from the rcAFIP namespace and is filled from
                    ' the same members as the test one.
                    rcreqConsultarPuntoEmision = New WSAFIPFE.rcAFIP.AuthRequestType()

                    Try
                        rcreqConsultarPuntoEmision.cuitRepresentada = CLng(Me.cuit)
                        rcreqConsultarPuntoEmision.token = Me.rctoken
                        rcreqConsultarPuntoEmision.sign = Me.rcSign
                    Catch ex As Exception
                        iUltimoNumeroError = 55
                        strUltimoMensajeError = ex.Message
                        lclBandera = False
                    End Try

                    If lclBandera Then
                        Dim rcConsultarPuntoEmisionReturnType As rcAFIP.ConsultarPuntosEmisionReturnType = Nothing
                        Try
                            Dim rcRemCarneService As New WSAFIPFE.rcAFIP.RemCarneService()
                            ' The production client uses rcDireccionServicioURL.
                            rcRemCarneService.Url = rcDireccionServicioURL
                            If Me.ProxyUserName = "" Then
                            Else
                                rcRemCarneService.Proxy = proxydatos()
                            End If
                            rcConsultarPuntoEmisionReturnType = rcRemCarneService.consultarPuntosEmision(rcreqConsultarPuntoEmision)
                            ' Only the Real field is written here, so
                            ' xrcRespuestaConsultarPuntoEmision stays Nothing after a production
                            ' call.
                            xrcRealRespuestaConsultarPuntoEmision = rcConsultarPuntoEmisionReturnType

                            If rcConsultarPuntoEmisionReturnType Is Nothing Then
                                lclBandera = False
                                ' The production label needs its own name because labels must be
                                ' unique across the whole method, even across Case blocks.
                                GoTo SalirRCodD
                            Else
                                lclBandera = True
                                If Not rcConsultarPuntoEmisionReturnType.arrayErrores Is Nothing Then
                                    ' Production errors are loaded through the Real loaders.
                                    rcRealCargarErrores(rcConsultarPuntoEmisionReturnType.arrayErrores, 0)
                                End If
                                If Not rcConsultarPuntoEmisionReturnType.arrayErroresFormato Is Nothing Then
                                    rcRealCargarErrores2(rcConsultarPuntoEmisionReturnType.arrayErroresFormato, 0)
                                End If
                            End If

                        Catch ex As Exception
                            strUltimoMensajeError = ex.Message
                            iUltimoNumeroError = 66
                            lclBandera = False
                        End Try
SalirRCodD:
                        ' Runs on success, on a Nothing response and after an exception, but not
                        ' after an auth failure.
                        If Me.ArchivoXMLRecibido <> "" Then
                            Try
                                Dim rcSerializer As New XmlSerializer(GetType(WSAFIPFE.rcAFIP.ConsultarPuntosEmisionReturnType))

                                Dim rcXMLRecibido As System.IO.StreamWriter = New StreamWriter(Me.ArchivoXMLRecibido)
                                rcSerializer.Serialize(rcXMLRecibido, rcConsultarPuntoEmisionReturnType)
                                rcXMLRecibido.Close()
                            Catch ex As Exception
                                strArchivoXMLError = ex.Message
                            End Try
                        End If
                    End If

                End If
                ' Reached only in the Case Else path. The version 1 and 2 paths returned their
                ' delegate's result earlier.
                Return lclBandera

        End Select
    End Function

    ''' <summary>
    ''' Flour-service query for issuing points, reached from rcConsultarPuntoEmision when rcVersion
    ''' is 1. Like that method, it reads and may set the field strCuit.
    ''' </summary>
    Friend Function rhConsultarPuntoEmision() As Boolean
        ' The error number and message are cleared here, because rcConsultarPuntoEmision hands
        ' over before its own reset.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim lclBandera As Boolean
        Dim i As Integer

        lclBandera = True
        ' Only the flour issuing-point fields are cleared. The meat fields keep their earlier
        ' values on this path.
        ircErrorItemCantidad = 0
        xrhRespuestaConsultarPuntoEmision = Nothing
        xrhRealRespuestaConsultarPuntoEmision = Nothing


        Dim laCuit As Long
        i = 0
        ' On the version 1 path this is the only place the field strCuit is defaulted to "0".
        If strCuit = "" Then
            strCuit = "0"
        End If
        Try
            laCuit = CLng(strCuit)
        Catch ex As Exception
            iUltimoNumeroError = 55
            strUltimoMensajeError = ex.Message
            ' A non-numeric strCuit returns at once with error 55. No request is built and no file
            ' is written.
            Return False
        End Try
        ' Any Modo other than modoFiscal.Test takes the production branch.
        If Modo = modoFiscal.Test Then

            Dim rhreqConsultarPuntoEmision As WSAFIPFE.rhAFIPTest.AuthRequestType
            rhreqConsultarPuntoEmision = New WSAFIPFE.rhAFIPTest.AuthRequestType()

            Try
                ' Reaching this point means strCuit converted, so error 55 from here comes only
                ' from building the auth request.
                rhreqConsultarPuntoEmision.cuitRepresentada = CLng(Me.cuit)
                rhreqConsultarPuntoEmision.token = Me.rctoken
                rhreqConsultarPuntoEmision.sign = Me.rcSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                lclBandera = False
            End Try

            ' Skipped when the auth request could not be built, which also skips the file write.
            If lclBandera Then
                ' Declared outside the Try so the file write after the label can use it after an
                ' exception, while it is still Nothing.
                Dim rhConsultarPuntoEmisionReturnType As rhAFIPTest.ConsultarPuntosEmisionReturnType = Nothing
                Try
                    ' Same RemHarinaService client as the domicile query, pointed at the test
                    ' address.
                    Dim rhRemHarinaService As New WSAFIPFE.rhAFIPTest.RemHarinaService()
                    rhRemHarinaService.Url = rcDireccionServicioTestURL
                    If Me.ProxyUserName = "" Then
                    Else
                        rhRemHarinaService.Proxy = proxydatos()
                    End If

                    ' consultarPuntosEmision takes only the auth request, so the company is
                    ' identified through cuitRepresentada, token and sign.
                    rhConsultarPuntoEmisionReturnType = rhRemHarinaService.consultarPuntosEmision(rhreqConsultarPuntoEmision)


                    ' Stored before the Nothing check, so the field mirrors the service's answer
                    ' exactly.
                    xrhRespuestaConsultarPuntoEmision = rhConsultarPuntoEmisionReturnType

                    If rhConsultarPuntoEmisionReturnType Is Nothing Then
                        lclBandera = False
                        ' Skips error loading but still writes the XML file.
                        GoTo SalirCodD
                    Else
                        lclBandera = True
                        If Not rhConsultarPuntoEmisionReturnType.arrayErrores Is Nothing Then
                            ' Service-reported errors leave lclBandera True, so callers must check
                            ' the loaded errors as well as the return value.
                            rhCargarErrores(rhConsultarPuntoEmisionReturnType.arrayErrores, 0)
                        End If
                        If Not rhConsultarPuntoEmisionReturnType.arrayErroresFormato Is Nothing Then
                            rhCargarErrores2(rhConsultarPuntoEmisionReturnType.arrayErroresFormato, 0)
                        End If
                    End If
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    lclBandera = False
                End Try
SalirCodD:
                ' Runs on success, on a Nothing response and after an exception, replacing any
                ' earlier file contents.
                If Me.ArchivoXMLRecibido <> "" Then
                    Try
                        ' The serializer type must match this branch's rhAFIPTest response type.
                        Dim rhs As New XmlSerializer(GetType(WSAFIPFE.rhAFIPTest.ConsultarPuntosEmisionReturnType))
                        Dim rhXMLRecibido As System.IO.StreamWriter = New StreamWriter(Me.ArchivoXMLRecibido)
                        rhs.Serialize(rhXMLRecibido, rhConsultarPuntoEmisionReturnType)
                        rhXMLRecibido.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If

        Else

            Dim rhreqConsultarPuntoEmision As WSAFIPFE.rhAFIP.AuthRequestType
            ' The production request comes from the rhAFIP namespace, filled from the same
            ' members.
            rhreqConsultarPuntoEmision = New WSAFIPFE.rhAFIP.AuthRequestType()

            Try
                rhreqConsultarPuntoEmision.cuitRepresentada = CLng(Me.cuit)
                rhreqConsultarPuntoEmision.token = Me.rctoken
                rhreqConsultarPuntoEmision.sign = Me.rcSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                lclBandera = False
            End Try

            If lclBandera Then
                Dim rhConsultarPuntoEmisionReturnType As rhAFIP.ConsultarPuntosEmisionReturnType = Nothing
                Try
                    Dim rhRemHarinaService As New WSAFIPFE.rhAFIP.RemHarinaService()
                    ' The production client uses rcDireccionServicioURL.
                    rhRemHarinaService.Url = rcDireccionServicioURL
                    If Me.ProxyUserName = "" Then
                    Else
                        rhRemHarinaService.Proxy = proxydatos()
                    End If

                    rhConsultarPuntoEmisionReturnType = rhRemHarinaService.consultarPuntosEmision(rhreqConsultarPuntoEmision)
                    ' Only the Real field is written here, so xrhRespuestaConsultarPuntoEmision
                    ' stays Nothing.
                    xrhRealRespuestaConsultarPuntoEmision = rhConsultarPuntoEmisionReturnType

                    If rhConsultarPuntoEmisionReturnType Is Nothing Then
                        lclBandera = False
                        ' Skips error loading but still reaches the file write below.
                        GoTo SalirRCodD
                    Else
                        lclBandera = True
                        If Not rhConsultarPuntoEmisionReturnType.arrayErrores Is Nothing Then
                            ' Production errors go through the Real loaders. The flag stays True.
                            rhRealCargarErrores(rhConsultarPuntoEmisionReturnType.arrayErrores, 0)
                        End If
                        If Not rhConsultarPuntoEmisionReturnType.arrayErroresFormato Is Nothing Then
                            rhRealCargarErrores2(rhConsultarPuntoEmisionReturnType.arrayErroresFormato, 0)
                        End If
                    End If

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    lclBandera = False
                End Try
SalirRCodD:
                ' Runs on success, on a Nothing response and after an exception, but not after an
                ' auth failure.
                If Me.ArchivoXMLRecibido <> "" Then
                    Try
                        Dim rhs As New XmlSerializer(GetType(WSAFIPFE.rhAFIP.ConsultarPuntosEmisionReturnType))

                        Dim rhXMLRecibido As System.IO.StreamWriter = New StreamWriter(Me.ArchivoXMLRecibido)
                        rhs.Serialize(rhXMLRecibido, rhConsultarPuntoEmisionReturnType)
                        rhXMLRecibido.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If

        End If
        ' True means only that a response object arrived. False with iUltimoNumeroError 0 means
        ' the service returned Nothing.
        Return lclBandera
    End Function

End Class
