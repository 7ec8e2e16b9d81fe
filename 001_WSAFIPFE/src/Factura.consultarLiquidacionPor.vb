' Queries a remote settlement service for one settlement, either by authorization code or by
' voucher data, and reports the outcome through shared fields of Factura plus a Boolean result.
' Each function picks the test or the real proxy types and URL from Modo. It authenticates with
' cuit and the token/sign pair of its family, optionally writes the request and response as XML to
' the ArchivoXMLEnviado and ArchivoXMLRecibido paths, and optionally saves returned PDF bytes.
' Every call starts by clearing the shared error and response fields, so those fields only ever
' describe the most recent call.
Imports System.Xml.XPath
Imports System.Xml
Imports System.Xml.Serialization
Imports System.IO
Imports QRCoder

Partial Public Class Factura

    ''' <summary>
    ''' Looks up a settlement by its CAE string. Returns True whenever the service returns a
    ''' response object, even if that response carries errors. Returns False if building the
    ''' credentials fails (code 55), the call or response handling throws (code 66), the service
    ''' returns Nothing, or the outside-test gate fails (code 665). File-writing problems only set
    ''' strArchivoXMLError and never change the result.
    ''' </summary>
    Public Function lumconsultarLiquidacionPorCae(cCAE As String) As Boolean


        Dim UBOUNDmsg As Integer


        ' Cleared up front so that a successful call leaves an empty message and number 0, rather
        ' than the error from an earlier call.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim bSuccess As Boolean

        bSuccess = True
        ' Both response fields are cleared, but only the one for the branch taken is filled again.
        ' The field for the other mode therefore reads Nothing after this call.
        lumErrorItemCantidad = 0
        xlumRespuestaLiquidacion = Nothing
        xlumRespuestaLiquidacionReal = Nothing

        UBOUNDmsg = 0

        ' The test branch has no ticket or licence check. It goes straight to the test proxy types
        ' and lumDireccionServicioTestURL.
        If Modo = modoFiscal.Test Then


            Dim autTest As lumAFIPTest.Auth
            autTest = New lumAFIPTest.Auth
            ' A failure while copying cuit, token or sign sets code 55. The bSuccess check below
            ' then skips the request, the call and both XML dumps.
            Try
                autTest.cuit = cuit
                autTest.token = lumtoken
                autTest.sign = lumSign
            Catch e As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = e.Message
                bSuccess = False
            End Try

            If bSuccess Then
                Dim Solicitud As lumAFIPTest.ConsultarLiquidacionPorCaeSolicitud
                Dim respuesta As lumAFIPTest.LiquidacionDetalleRespuesta = Nothing

                Solicitud = New lumAFIPTest.ConsultarLiquidacionPorCaeSolicitud

                Solicitud.cae = cCAE

                ' Whether the service is asked for a PDF depends only on whether a target path is
                ' set. For example, with lumPDF empty the flag is False and no file is written
                ' later.
                If lumPDF = "" Then
                    Solicitud.pdf = False
                Else
                    Solicitud.pdf = True
                End If

                ' Dumps the outgoing request before the call, so the file exists even if the call
                ' then fails. A serialization or IO error is kept apart in strArchivoXMLError and
                ' does not stop the request.
                If ArchivoXMLEnviado <> "" Then
                    Try
                        Dim myMensaje As lumAFIPTest.ConsultarLiquidacionPorCaeSolicitud
                        myMensaje = Solicitud
                        Dim writer As System.IO.StreamWriter
                        Dim myXmlSerializer As New System.Xml.Serialization.XmlSerializer(GetType(lumAFIPTest.ConsultarLiquidacionPorCaeSolicitud))
                        writer = New System.IO.StreamWriter(ArchivoXMLEnviado)
                        myXmlSerializer.Serialize(writer, myMensaje)
                        writer.Close()
                    Catch e As Exception
                        strArchivoXMLError = e.Message
                    End Try
                End If

                Try
                    Dim servicio As New lumAFIPTest.LumService

                    servicio.Url = lumDireccionServicioTestURL
                    ' A proxy is set only when ProxyUserName is non-empty; otherwise the service
                    ' object's own Proxy setting is left as constructed.
                    If ProxyUserName = "" Then
                    Else
                        servicio.Proxy = proxydatos()
                    End If

                    ' Any network or service fault raised here lands in the Catch below with code
                    ' 66, and respuesta stays Nothing.
                    respuesta = servicio.consultarLiquidacionPorCae(autTest, Solicitud)

                    ' Stored before the Nothing check, so the caller can inspect the raw test
                    ' response, including its errores, after the call.
                    xlumRespuestaLiquidacion = respuesta
                    If respuesta Is Nothing Then
                        bSuccess = False
                    Else
                        ' True here means only that a response arrived. Service-side errors are
                        ' passed to lumCargarErrores with 0 as its second argument and do not turn
                        ' the result to False.
                        bSuccess = True

                        If Not respuesta.errores Is Nothing Then lumCargarErrores(respuesta.errores, 0)

                        If Not respuesta.liquidacion Is Nothing Then

                            ' VB's And evaluates both operands. The enclosing check that
                            ' liquidacion is not Nothing is what keeps liquidacion.pdf from being
                            ' read on a null object.
                            If lumPDF <> "" And Not respuesta.liquidacion.pdf Is Nothing Then
                                Try
                                    ' WriteAllBytes replaces any existing file at lumPDF. A
                                    ' failure is caught locally, so it sets strArchivoXMLError
                                    ' rather than the code-66 error.
                                    System.IO.File.WriteAllBytes(lumPDF, respuesta.liquidacion.pdf)
                                Catch e As Exception
                                    strArchivoXMLError = e.Message
                                End Try
                            End If

                        End If


                    End If

                Catch e As Exception
                    ' Reached for exceptions from the call itself and from anything in the
                    ' response handling above that is not caught locally, including
                    ' lumCargarErrores.
                    strUltimoMensajeError = e.Message
                    iUltimoNumeroError = 66
                    bSuccess = False
                End Try


                ' Runs even when the call threw, in which case respuesta is still Nothing from
                ' its declaration.
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim myMensaje As lumAFIPTest.LiquidacionDetalleRespuesta

                        myMensaje = respuesta
                        Dim writer As System.IO.StreamWriter
                        Dim myXmlSerializer As New System.Xml.Serialization.XmlSerializer(GetType(lumAFIPTest.LiquidacionDetalleRespuesta))
                        writer = New System.IO.StreamWriter(ArchivoXMLRecibido)
                        myXmlSerializer.Serialize(writer, myMensaje)
                        writer.Close()
                    Catch e As Exception
                        strArchivoXMLError = e.Message
                    End Try
                End If

            End If


        Else
            ' Modo is never Test inside this Else, so the condition holds only with a valid
            ' ticket, Modo equal to Fiscal, and a valid licence. Any other Modo value falls to the
            ' "ticket invalido" branch.
            If lumTicketValido And (Modo = modoFiscal.Test Or (Modo = modoFiscal.Fiscal And lumLicenciaValida)) Then
                Dim autReal As lumAFIP.Auth
                autReal = New lumAFIP.Auth
                Try
                    autReal.cuit = cuit
                    autReal.token = lumtoken
                    autReal.sign = lumSign
                Catch e As Exception
                    iUltimoNumeroError = 55
                    strUltimoMensajeError = e.Message
                    bSuccess = False
                End Try

                If bSuccess Then
                    Dim Solicitud As lumAFIP.ConsultarLiquidacionPorCaeSolicitud
                    Dim respuesta As lumAFIP.LiquidacionDetalleRespuesta = Nothing

                    Solicitud = New lumAFIP.ConsultarLiquidacionPorCaeSolicitud

                    Solicitud.cae = cCAE

                    If lumPDF = "" Then
                        Solicitud.pdf = False
                    Else
                        Solicitud.pdf = True
                    End If

                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim myMensaje As lumAFIP.ConsultarLiquidacionPorCaeSolicitud
                            myMensaje = Solicitud
                            Dim writer As System.IO.StreamWriter
                            Dim myXmlSerializer As New System.Xml.Serialization.XmlSerializer(GetType(lumAFIP.ConsultarLiquidacionPorCaeSolicitud))
                            writer = New System.IO.StreamWriter(ArchivoXMLEnviado)
                            myXmlSerializer.Serialize(writer, myMensaje)
                            writer.Close()
                        Catch e As Exception
                            strArchivoXMLError = e.Message
                        End Try
                    End If

                    Try
                        Dim servicio As New lumAFIP.LumService

                        ' The real branch uses lumDireccionServicioURL and the lumAFIP types,
                        ' which are separate from the test ones. That is why every step is
                        ' repeated with its own types.
                        servicio.Url = lumDireccionServicioURL
                        If ProxyUserName = "" Then
                        Else
                            servicio.Proxy = proxydatos()
                        End If

                        respuesta = servicio.consultarLiquidacionPorCae(autReal, Solicitud)

                        ' Real responses go to xlumRespuestaLiquidacionReal, not
                        ' xlumRespuestaLiquidacion. Callers must read the field that matches Modo.
                        xlumRespuestaLiquidacionReal = respuesta
                        If respuesta Is Nothing Then
                            bSuccess = False
                        Else
                            bSuccess = True
                            ' Uses lumCargarErroresReal because the errores array here is of the
                            ' lumAFIP types, not the test ones.
                            If Not respuesta.errores Is Nothing Then lumCargarErroresReal(respuesta.errores, 0)
                            If Not respuesta.liquidacion Is Nothing Then

                                If lumPDF <> "" And Not respuesta.liquidacion.pdf Is Nothing Then
                                    Try
                                        System.IO.File.WriteAllBytes(lumPDF, respuesta.liquidacion.pdf)
                                    Catch e As Exception
                                        strArchivoXMLError = e.Message
                                    End Try
                                End If
                            End If

                        End If


                    Catch e As Exception
                        strUltimoMensajeError = e.Message
                        iUltimoNumeroError = 66
                        bSuccess = False
                    End Try


                    ' Runs even after a failed call, when respuesta is still Nothing.
                    If ArchivoXMLRecibido <> "" Then
                        Try
                            Dim myMensaje As lumAFIP.LiquidacionDetalleRespuesta
                            myMensaje = respuesta
                            Dim writer As System.IO.StreamWriter
                            Dim myXmlSerializer As New System.Xml.Serialization.XmlSerializer(GetType(lumAFIP.LiquidacionDetalleRespuesta))
                            writer = New System.IO.StreamWriter(ArchivoXMLRecibido)
                            myXmlSerializer.Serialize(writer, myMensaje)
                            writer.Close()
                        Catch e As Exception
                            strArchivoXMLError = e.Message
                        End Try
                    End If


                End If

            Else
                ' Code 665 covers all three failed conditions: an invalid ticket, a mode other
                ' than Fiscal, or an invalid licence. No request file, call or PDF write happens
                ' in that case.
                strUltimoMensajeError = "ticket invalido"
                iUltimoNumeroError = 665
                bSuccess = False
            End If
        End If
        ' The only exit point; every error path above sets bSuccess rather than returning early.
        Return bSuccess


    End Function

    ''' <summary>
    ''' Same flow as the CAE lookup, but the settlement is identified by buyer CUIT, point of sale,
    ''' voucher type and voucher number. The two strings are converted to numbers before any Try. A
    ''' non-numeric or out-of-range cCUIT or cNumero therefore throws to the caller instead of
    ''' returning False.
    ''' </summary>
    Public Function lumconsultarLiquidacionPorNroComprobante(cCUIT As String, nPuntoVenta As Integer, nTipoComprobante As Integer, cNumero As String) As Boolean


        Dim UBOUNDmsg As Integer

        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim bSuccess As Boolean

        bSuccess = True
        lumErrorItemCantidad = 0
        xlumRespuestaLiquidacion = Nothing
        xlumRespuestaLiquidacionReal = Nothing

        UBOUNDmsg = 0

        If Modo = modoFiscal.Test Then


            Dim autTest As lumAFIPTest.Auth
            autTest = New lumAFIPTest.Auth
            Try
                autTest.cuit = cuit
                autTest.token = lumtoken
                autTest.sign = lumSign
            Catch e As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = e.Message
                bSuccess = False
            End Try

            If bSuccess Then
                Dim Solicitud As lumAFIPTest.ConsultarLiquidacionPorNroComprobanteSolicitud
                Dim respuesta As lumAFIPTest.LiquidacionDetalleRespuesta = Nothing

                Solicitud = New lumAFIPTest.ConsultarLiquidacionPorNroComprobanteSolicitud

                ' CLng is needed because an 11-digit CUIT exceeds Int32's maximum of
                ' 2,147,483,647. CLng("30000000000") gives 30000000000.
                Solicitud.cuitComprador = CLng(cCUIT)
                ' CInt drops leading zeros, so "00001234" gives 1234. A value above 2,147,483,647
                ' raises OverflowException, and text such as "A-12" raises InvalidCastException.
                Solicitud.nroComprobante = CInt(cNumero)
                Solicitud.puntoVenta = nPuntoVenta
                Solicitud.tipoComprobante = nTipoComprobante

                ' As in the CAE lookup, asking for a PDF is tied to lumPDF being set.
                If lumPDF = "" Then
                    Solicitud.pdf = False
                Else
                    Solicitud.pdf = True
                End If

                If ArchivoXMLEnviado <> "" Then
                    Try
                        Dim myMensaje As lumAFIPTest.ConsultarLiquidacionPorNroComprobanteSolicitud
                        myMensaje = Solicitud
                        Dim writer As System.IO.StreamWriter
                        Dim myXmlSerializer As New System.Xml.Serialization.XmlSerializer(GetType(lumAFIPTest.ConsultarLiquidacionPorNroComprobanteSolicitud))
                        writer = New System.IO.StreamWriter(ArchivoXMLEnviado)
                        myXmlSerializer.Serialize(writer, myMensaje)
                        writer.Close()
                    Catch e As Exception
                        strArchivoXMLError = e.Message
                    End Try
                End If

                Try
                    Dim servicio As New lumAFIPTest.LumService

                    servicio.Url = lumDireccionServicioTestURL
                    If ProxyUserName = "" Then
                    Else
                        servicio.Proxy = proxydatos()
                    End If

                    respuesta = servicio.consultarLiquidacionPorNroComprobante(autTest, Solicitud)

                    ' Kept for the caller even when it holds errors; success below again means
                    ' only that a response came back.
                    xlumRespuestaLiquidacion = respuesta
                    If respuesta Is Nothing Then
                        bSuccess = False
                    Else
                        bSuccess = True

                        If Not respuesta.errores Is Nothing Then lumCargarErrores(respuesta.errores, 0)

                        If Not respuesta.liquidacion Is Nothing Then

                            ' Both operands of And are evaluated, so the outer liquidacion check
                            ' is required to avoid reading pdf on Nothing.
                            If lumPDF <> "" And Not respuesta.liquidacion.pdf Is Nothing Then
                                Try
                                    System.IO.File.WriteAllBytes(lumPDF, respuesta.liquidacion.pdf)
                                Catch e As Exception
                                    strArchivoXMLError = e.Message
                                End Try
                            End If

                        End If


                    End If

                Catch e As Exception
                    strUltimoMensajeError = e.Message
                    iUltimoNumeroError = 66
                    bSuccess = False
                End Try


                ' Runs even when the call threw, with respuesta still Nothing.
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim myMensaje As lumAFIPTest.LiquidacionDetalleRespuesta

                        myMensaje = respuesta
                        Dim writer As System.IO.StreamWriter
                        Dim myXmlSerializer As New System.Xml.Serialization.XmlSerializer(GetType(lumAFIPTest.LiquidacionDetalleRespuesta))
                        writer = New System.IO.StreamWriter(ArchivoXMLRecibido)
                        myXmlSerializer.Serialize(writer, myMensaje)
                        writer.Close()
                    Catch e As Exception
                        strArchivoXMLError = e.Message
                    End Try
                End If

            End If


        Else
            ' In this Else, Modo is not Test, so the call proceeds only with a valid ticket,
            ' Fiscal mode and a valid licence; otherwise code 665 is set.
            If lumTicketValido And (Modo = modoFiscal.Test Or (Modo = modoFiscal.Fiscal And lumLicenciaValida)) Then
                Dim autReal As lumAFIP.Auth
                autReal = New lumAFIP.Auth
                Try
                    autReal.cuit = cuit
                    autReal.token = lumtoken
                    autReal.sign = lumSign
                Catch e As Exception
                    iUltimoNumeroError = 55
                    strUltimoMensajeError = e.Message
                    bSuccess = False
                End Try

                If bSuccess Then
                    Dim Solicitud As lumAFIP.ConsultarLiquidacionPorNroComprobanteSolicitud
                    Dim respuesta As lumAFIP.LiquidacionDetalleRespuesta = Nothing

                    Solicitud = New lumAFIP.ConsultarLiquidacionPorNroComprobanteSolicitud

                    Solicitud.cuitComprador = CLng(cCUIT)
                    Solicitud.nroComprobante = CInt(cNumero)
                    Solicitud.puntoVenta = nPuntoVenta
                    Solicitud.tipoComprobante = nTipoComprobante

                    If lumPDF = "" Then
                        Solicitud.pdf = False
                    Else
                        Solicitud.pdf = True
                    End If

                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim myMensaje As lumAFIP.ConsultarLiquidacionPorNroComprobanteSolicitud
                            myMensaje = Solicitud
                            Dim writer As System.IO.StreamWriter
                            Dim myXmlSerializer As New System.Xml.Serialization.XmlSerializer(GetType(lumAFIP.ConsultarLiquidacionPorNroComprobanteSolicitud))
                            writer = New System.IO.StreamWriter(ArchivoXMLEnviado)
                            myXmlSerializer.Serialize(writer, myMensaje)
                            writer.Close()
                        Catch e As Exception
                            strArchivoXMLError = e.Message
                        End Try
                    End If

                    Try
                        Dim servicio As New lumAFIP.LumService

                        servicio.Url = lumDireccionServicioURL
                        If ProxyUserName = "" Then
                        Else
                            servicio.Proxy = proxydatos()
                        End If

                        respuesta = servicio.consultarLiquidacionPorNroComprobante(autReal, Solicitud)

                        ' Stored in the Real field, leaving xlumRespuestaLiquidacion as Nothing
                        ' from the reset at the top.
                        xlumRespuestaLiquidacionReal = respuesta
                        If respuesta Is Nothing Then
                            bSuccess = False
                        Else
                            bSuccess = True
                            ' Real-type errors go to lumCargarErroresReal, again with 0 as its
                            ' second argument.
                            If Not respuesta.errores Is Nothing Then lumCargarErroresReal(respuesta.errores, 0)
                            If Not respuesta.liquidacion Is Nothing Then

                                If lumPDF <> "" And Not respuesta.liquidacion.pdf Is Nothing Then
                                    Try
                                        System.IO.File.WriteAllBytes(lumPDF, respuesta.liquidacion.pdf)
                                    Catch e As Exception
                                        strArchivoXMLError = e.Message
                                    End Try
                                End If
                            End If

                        End If


                    Catch e As Exception
                        strUltimoMensajeError = e.Message
                        iUltimoNumeroError = 66
                        bSuccess = False
                    End Try


                    ' Runs even after a failed call, when respuesta is still Nothing.
                    If ArchivoXMLRecibido <> "" Then
                        Try
                            Dim myMensaje As lumAFIP.LiquidacionDetalleRespuesta
                            myMensaje = respuesta
                            Dim writer As System.IO.StreamWriter
                            Dim myXmlSerializer As New System.Xml.Serialization.XmlSerializer(GetType(lumAFIP.LiquidacionDetalleRespuesta))
                            writer = New System.IO.StreamWriter(ArchivoXMLRecibido)
                            myXmlSerializer.Serialize(writer, myMensaje)
                            writer.Close()
                        Catch e As Exception
                            strArchivoXMLError = e.Message
                        End Try
                    End If


                End If

            Else
                strUltimoMensajeError = "ticket invalido"
                iUltimoNumeroError = 665
                bSuccess = False
            End If
        End If
        Return bSuccess


    End Function

    ''' <summary>
    ''' Variant for the other service family, which uses lsptoken/lspSign, the lsp URLs and the lsp
    ''' error and response fields. It takes no buyer CUIT and sets no pdf flag on the request. It
    ''' saves respuesta.pdf from the top level of the response whenever lspPDF is set. Unlike the
    ''' lum functions, its non-test branch has no ticket or licence gate.
    ''' </summary>
    Public Function lspconsultarLiquidacionPorNroComprobante(nPuntoVenta As Integer, nTipoComprobante As Integer, cNumero As String) As Boolean

        Dim UBOUNDmsg As Integer

        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim bSuccess As Boolean

        bSuccess = True
        ' Only the lsp counters and responses are cleared; the lum response fields keep whatever
        ' an earlier lum call left there.
        lspErrorItemCantidad = 0
        xlspRespuestaLiquidacion = Nothing
        xlspRespuestaRealLiquidacion = Nothing


        UBOUNDmsg = 0

        If Modo = modoFiscal.Test Then

            Dim autTest As lspAFIPTest.Auth
            autTest = New lspAFIPTest.Auth
            Try
                autTest.cuit = cuit
                autTest.token = lsptoken
                autTest.sign = lspSign
            Catch e As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = e.Message
                bSuccess = False
            End Try

            If bSuccess Then
                Dim Solicitud As lspAFIPTest.ConsultarLiquidacionPorNroComprobanteSolicitud
                Dim respuesta As lspAFIPTest.LiquidacionDetalleRespuesta = Nothing


                Solicitud = New lspAFIPTest.ConsultarLiquidacionPorNroComprobanteSolicitud


                ' cNumero is converted outside any Try, so invalid or too-large text throws to the
                ' caller, as in the lum version.
                Solicitud.nroComprobante = CInt(cNumero)
                Solicitud.puntoVenta = nPuntoVenta
                Solicitud.tipoComprobante = nTipoComprobante


                ' No pdf flag is set on this request, so whether respuesta.pdf comes back is left
                ' to the service.
                If ArchivoXMLEnviado <> "" Then
                    Try
                        Dim myMensaje As lspAFIPTest.ConsultarLiquidacionPorNroComprobanteSolicitud
                        myMensaje = Solicitud
                        Dim writer As System.IO.StreamWriter
                        Dim myXmlSerializer As New System.Xml.Serialization.XmlSerializer(GetType(lspAFIPTest.ConsultarLiquidacionPorNroComprobanteSolicitud))
                        writer = New System.IO.StreamWriter(ArchivoXMLEnviado)
                        myXmlSerializer.Serialize(writer, myMensaje)
                        writer.Close()
                    Catch e As Exception
                        strArchivoXMLError = e.Message
                    End Try
                End If

                Try
                    Dim servicio As New lspAFIPTest.LspService

                    servicio.Url = lspDireccionServicioTestURL
                    If ProxyUserName = "" Then
                    Else
                        servicio.Proxy = proxydatos()
                    End If

                    respuesta = servicio.consultarLiquidacionPorNroComprobante(autTest, Solicitud)

                    ' Test responses go to xlspRespuestaLiquidacion; the real branch uses
                    ' xlspRespuestaRealLiquidacion.
                    xlspRespuestaLiquidacion = respuesta
                    If respuesta Is Nothing Then
                        bSuccess = False
                    Else
                        bSuccess = True

                        ' Service errors are loaded through lspCargarErrores and leave bSuccess
                        ' True.
                        If Not respuesta.errores Is Nothing Then lspCargarErrores(respuesta.errores, 0)


                    End If

                    ' A separate Nothing check is needed because pdf sits directly on respuesta
                    ' here, and And would still read respuesta.pdf if respuesta were Nothing.
                    If Not respuesta Is Nothing Then


                        If lspPDF <> "" And Not respuesta.pdf Is Nothing Then
                            Try
                                ' A failed write is caught locally and recorded in
                                ' strArchivoXMLError, leaving bSuccess unchanged.
                                System.IO.File.WriteAllBytes(lspPDF, respuesta.pdf)
                            Catch e As Exception
                                strArchivoXMLError = e.Message
                            End Try
                        End If
                    End If

                Catch e As Exception
                    strUltimoMensajeError = e.Message
                    iUltimoNumeroError = 66
                    bSuccess = False
                End Try


                ' Runs even when the call threw, with respuesta still Nothing.
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim myMensaje As lspAFIPTest.LiquidacionDetalleRespuesta

                        myMensaje = respuesta
                        Dim writer As System.IO.StreamWriter
                        Dim myXmlSerializer As New System.Xml.Serialization.XmlSerializer(GetType(lspAFIPTest.LiquidacionDetalleRespuesta))
                        writer = New System.IO.StreamWriter(ArchivoXMLRecibido)
                        myXmlSerializer.Serialize(writer, myMensaje)
                        writer.Close()
                    Catch e As Exception
                        strArchivoXMLError = e.Message
                    End Try
                End If

            End If

        Else
            ' Every Modo other than Test reaches the real lsp service here, with no ticket or
            ' licence check and no code-665 path.
            Dim autReal As lspAFIP.Auth
            autReal = New lspAFIP.Auth
            Try
                autReal.cuit = cuit
                autReal.token = lsptoken
                autReal.sign = lspSign
            Catch e As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = e.Message
                bSuccess = False
            End Try

            If bSuccess Then
                Dim Solicitud As lspAFIP.ConsultarLiquidacionPorNroComprobanteSolicitud
                Dim respuesta As lspAFIP.LiquidacionDetalleRespuesta = Nothing

                Solicitud = New lspAFIP.ConsultarLiquidacionPorNroComprobanteSolicitud

                Solicitud.nroComprobante = CInt(cNumero)
                Solicitud.puntoVenta = nPuntoVenta
                Solicitud.tipoComprobante = nTipoComprobante


                If ArchivoXMLEnviado <> "" Then
                    Try
                        Dim myMensaje As lspAFIP.ConsultarLiquidacionPorNroComprobanteSolicitud
                        myMensaje = Solicitud
                        Dim writer As System.IO.StreamWriter
                        Dim myXmlSerializer As New System.Xml.Serialization.XmlSerializer(GetType(lspAFIP.ConsultarLiquidacionPorNroComprobanteSolicitud))
                        writer = New System.IO.StreamWriter(ArchivoXMLEnviado)
                        myXmlSerializer.Serialize(writer, myMensaje)
                        writer.Close()
                    Catch e As Exception
                        strArchivoXMLError = e.Message
                    End Try
                End If

                Try
                    Dim servicio As New lspAFIP.LspService

                    ' The real lsp endpoint comes from lspDireccionServicioURL, separate from the
                    ' test URL used above.
                    servicio.Url = lspDireccionServicioURL
                    If ProxyUserName = "" Then
                    Else
                        servicio.Proxy = proxydatos()
                    End If

                    respuesta = servicio.consultarLiquidacionPorNroComprobante(autReal, Solicitud)

                    ' Real lsp responses are stored in xlspRespuestaRealLiquidacion, so
                    ' xlspRespuestaLiquidacion stays Nothing after a non-test call.
                    xlspRespuestaRealLiquidacion = respuesta
                    If respuesta Is Nothing Then
                        bSuccess = False
                    Else
                        bSuccess = True
                        ' lspCargarErroresReal handles the lspAFIP error types; as elsewhere,
                        ' service errors do not make the result False.
                        If Not respuesta.errores Is Nothing Then lspCargarErroresReal(respuesta.errores, 0)

                    End If

                    If Not respuesta Is Nothing Then

                        ' Same guard as the test branch: the PDF is written only when a path is
                        ' set and the response carries PDF bytes.
                        If lspPDF <> "" And Not respuesta.pdf Is Nothing Then
                            Try
                                System.IO.File.WriteAllBytes(lspPDF, respuesta.pdf)
                            Catch e As Exception
                                strArchivoXMLError = e.Message
                            End Try
                        End If
                    End If

                Catch e As Exception
                    ' Code 66 again covers the call and any uncaught failure in the response
                    ' handling.
                    strUltimoMensajeError = e.Message
                    iUltimoNumeroError = 66
                    bSuccess = False
                End Try


                ' Runs even after a failed call, when respuesta is still Nothing.
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim myMensaje As lspAFIP.LiquidacionDetalleRespuesta
                        myMensaje = respuesta
                        Dim writer As System.IO.StreamWriter
                        Dim myXmlSerializer As New System.Xml.Serialization.XmlSerializer(GetType(lspAFIP.LiquidacionDetalleRespuesta))
                        writer = New System.IO.StreamWriter(ArchivoXMLRecibido)
                        myXmlSerializer.Serialize(writer, myMensaje)
                        writer.Close()
                    Catch e As Exception
                        strArchivoXMLError = e.Message
                    End Try
                End If

            End If
        End If

        ' The only exit point. False here means the credentials failed, the call threw, or no
        ' response came back; a response with errors still returns True.
        Return bSuccess

    End Function

End Class
