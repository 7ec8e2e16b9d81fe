' Queries the LSP web service for five reference catalogs: the localities of a province, voucher
' types, liquidation types, categories and motives. Each function runs the same sequence. It
' clears the shared error state, builds an Auth header from cuit, lsptoken and lspSign, and uses
' Modo to choose the test or production client and URL. It then makes the call, stores the reply
' in the field for that mode, passes any returned errores to lspCargarErrores or
' lspCargarErroresReal, and optionally writes the reply to ArchivoXMLRecibido as XML. Callers must
' set those properties first, then read the return value, strUltimoMensajeError,
' iUltimoNumeroError and the reply field that matches Modo.
Imports System.Math
Imports System.Xml.Schema
Imports System.Xml.Serialization
Imports System.Xml.XPath
Imports System.IO
Imports QRCoder

Partial Public Class Factura



    ''' <summary>
    ''' Consulta las localidades asociadas a una provincia.
    ''' </summary>
    ''' <param name="nProvincia">CodProvincia</param>
    ''' <returns>True/False</returns>
    ''' <remarks>Cargar propiedades lspDireccionServicioURL,lspDireccionServicioTestURL,cuit,lsptoken,lspSign,Modo,ArchivoXMLRecibido</remarks>


    Function lspConsultarLocalidad(ByVal nProvincia As Integer) As Boolean
        ' The last error text and number are cleared on entry, so a call that completes without
        ' failure leaves an empty message and zero instead of whatever an earlier query recorded.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0


        ' Two Auth variables are declared because the test and production clients live in separate
        ' namespaces with distinct classes, and only the one matching Modo is ever created.
        Dim xllsp As lspAFIPTest.Auth
        Dim xllspr As lspAFIP.Auth


        ' bResult becomes False on three paths: the Auth setup throws, the service call throws, or
        ' the reply is Nothing. A reply that carries service errors still leaves it True.
        Dim bResult As Boolean = True
        ' The shared error item count is reset to zero before any request, so a call that fails
        ' before reaching the service reports no error items.
        lspErrorItemCantidad = 0

        ' Both reply fields are emptied on entry, whichever mode is active. A failed call
        ' therefore leaves Nothing instead of a stale reply from a previous query, and the field
        ' for the inactive mode stays Nothing.
        xlspRespuestaConsultarLocalidad = Nothing
        xlspRespuestaRealConsultarLocalidad = Nothing
        Dim ItemError As Integer = 0
        ' Only modoFiscal.Test selects the lspAFIPTest classes and lspDireccionServicioTestURL;
        ' every other Modo value takes the production branch below.
        If Modo = modoFiscal.Test Then

            xllsp = New lspAFIPTest.Auth
            Try
                ' CType to Int64 throws when cuit cannot be read as a whole number; a value such
                ' as 20123456789 converts directly. The Catch then records code 55 and the
                ' message, and the service is not contacted.
                xllsp.cuit = CType(cuit, Int64)
                xllsp.token = lsptoken
                xllsp.sign = lspSign
            Catch objException As System.Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = objException.Message
                bResult = False
            End Try

            ' When the Auth header could not be built, the request and the XML dump are both
            ' skipped, so the method returns False with code 55 and both reply fields stay
            ' Nothing.
            If bResult Then

                Dim lsp As lspAFIPTest.ConsultarLocalidadesPorProvinciaSolicitud
                Dim xlspRes As lspAFIPTest.ConsultarLocalidadesPorProvinciaRespuesta = Nothing
                lsp = New lspAFIPTest.ConsultarLocalidadesPorProvinciaSolicitud
                Try
                    Dim Servicio As lspAFIPTest.LspService
                    ' A new client is created on every call, and its Url is overwritten from the
                    ' property, so the endpoint always comes from lspDireccionServicioTestURL
                    ' rather than from the client's default.
                    Servicio = New lspAFIPTest.LspService
                    Servicio.Url = lspDireccionServicioTestURL
                    ' The proxy is assigned only when ProxyUserName is not empty; with an empty
                    ' name the client keeps its default proxy setting and proxydatos is never
                    ' called.
                    If ProxyUserName = "" Then
                    Else
                        Servicio.Proxy = proxydatos()
                    End If
                    ' nProvincia is sent unchanged with no range check, so a value of 0 or a
                    ' negative code reaches the service as-is, and any rejection comes back in
                    ' errores or as an exception.
                    lsp.codProvincia = nProvincia
                    xlspRes = Servicio.consultarLocalidadesPorProvincia(xllsp, lsp)
                    ' The reply is stored before it is inspected, so the caller can read the whole
                    ' reply object even when it also carries errors.
                    xlspRespuestaConsultarLocalidad = xlspRes
                    If xlspRes Is Nothing Then
                        bResult = False
                    Else
                        bResult = True
                        'Verificar errores
                        If Not (xlspRes.errores Is Nothing) Then
                            ' Errors reported by the service are loaded with 0 as the second
                            ' argument. The function still returns True in this case, so callers
                            ' must check both the return value and the loaded errors.
                            lspCargarErrores(xlspRes.errores, 0)
                        End If
                    End If
                Catch ex As Exception
                    ' Code 66 covers any exception from creating the client, making the call or
                    ' loading errors. If lspCargarErrores is the part that throws, the reply field
                    ' already holds the reply.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bResult = False
                End Try
                'Si se indico archivo, guardar la respuesta recibida
                If Not (ArchivoXMLRecibido = "") Then
                    Try
                        Dim writer As StreamWriter
                        Dim xs1 As New XmlSerializer(GetType(lspAFIPTest.ConsultarLocalidadesPorProvinciaRespuesta))
                        ' A StreamWriter built from just a path creates the file or overwrites an
                        ' existing one, so each query replaces the previous dump at that path.
                        writer = New StreamWriter(ArchivoXMLRecibido)
                        xs1.Serialize(writer, xlspRes)
                        writer.Close()
                    Catch exc As System.Exception
                        ' A failure while writing the dump is recorded only in strArchivoXMLError;
                        ' it changes neither bResult nor the last error number or message.
                        strArchivoXMLError = exc.Message
                    End Try
                End If
            End If

        Else

            ' The production branch mirrors the test branch step for step with lspAFIP types,
            ' lspDireccionServicioURL and the Real reply field; a change to one branch needs the
            ' same change in the other.
            xllspr = New lspAFIP.Auth
            Try
                ' The same Int64 conversion applies here, and a failure is reported with the same
                ' code 55 as in test mode.
                xllspr.cuit = CType(cuit, Int64)
                xllspr.token = lsptoken
                xllspr.sign = lspSign
            Catch objException As System.Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = objException.Message
                bResult = False
            End Try

            If bResult Then

                Dim lsp As lspAFIP.ConsultarLocalidadesPorProvinciaSolicitud
                Dim xlspRes As lspAFIP.ConsultarLocalidadesPorProvinciaRespuesta = Nothing
                lsp = New lspAFIP.ConsultarLocalidadesPorProvinciaSolicitud
                Try
                    Dim Servicio As lspAFIP.LspService
                    Servicio = New lspAFIP.LspService
                    Servicio.Url = lspDireccionServicioURL
                    If ProxyUserName = "" Then
                    Else
                        Servicio.Proxy = proxydatos()
                    End If
                    lsp.codProvincia = nProvincia
                    xlspRes = Servicio.consultarLocalidadesPorProvincia(xllspr, lsp)
                    ' In production mode the reply lands only in
                    ' xlspRespuestaRealConsultarLocalidad, so callers must read the field that
                    ' matches the Modo they used.
                    xlspRespuestaRealConsultarLocalidad = xlspRes
                    If xlspRes Is Nothing Then
                        bResult = False
                    Else
                        bResult = True
                        'Verificar errores
                        If Not (xlspRes.errores Is Nothing) Then
                            ' Production replies are passed to lspCargarErroresReal, a separate
                            ' loader from the test branch, because errores here comes from the
                            ' lspAFIP reply type.
                            lspCargarErroresReal(xlspRes.errores, 0)
                        End If
                    End If
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bResult = False
                End Try
                'Si se indico archivo, guardar la respuesta recibida
                If Not (ArchivoXMLRecibido = "") Then
                    Try
                        Dim writer As StreamWriter
                        ' The serializer is built for the production reply type, so the saved XML
                        ' follows that type's layout rather than the test one.
                        Dim xs1 As New XmlSerializer(GetType(lspAFIP.ConsultarLocalidadesPorProvinciaRespuesta))
                        writer = New StreamWriter(ArchivoXMLRecibido)
                        xs1.Serialize(writer, xlspRes)
                        writer.Close()
                    Catch exc As System.Exception
                        strArchivoXMLError = exc.Message
                    End Try
                End If
            End If

        End If
        ' True means only that a non-Nothing reply arrived with no exception; the reply's own
        ' errores must be checked separately.
        Return bResult

    End Function



    ''' <summary>
    ''' Consulta los tipos de comprobantes disponibles
    ''' </summary>
    ''' <remarks>Cargar propiedades lspDireccionServicioURL,lspDireccionServicioTestURL,cuit,lsptoken,lspSign,Modo,ArchivoXMLRecibido</remarks>
    Function lspConsultarTipoComprobante() As Boolean
        ' The error state is reset exactly as in lspConsultarLocalidad, so each query reports only
        ' its own failure.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0


        Dim xllsp As lspAFIPTest.Auth
        Dim xllspr As lspAFIP.Auth


        Dim bResult As Boolean = True
        lspErrorItemCantidad = 0

        ' Both voucher type reply fields are cleared before the mode check, so the field for the
        ' inactive mode is always Nothing afterwards.
        xlspRespuestaConsultaTipoComprobante = Nothing
        xlspRespuestaRealConsultaTipoComprobante = Nothing
        Dim ItemError As Integer = 0
        If Modo = modoFiscal.Test Then

            xllsp = New lspAFIPTest.Auth
            Try
                ' A cuit that cannot be converted to Int64 stops the query here with code 55,
                ' before any client is created.
                xllsp.cuit = CType(cuit, Int64)
                xllsp.token = lsptoken
                xllsp.sign = lspSign
            Catch objException As System.Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = objException.Message
                bResult = False
            End Try

            If bResult Then


                ' Unlike the locality query, no request object is built; the service call receives
                ' only the Auth header.
                Dim xlspRes As lspAFIPTest.ConsultarTiposComprobanteRespuesta = Nothing
                Try
                    Dim Servicio As lspAFIPTest.LspService
                    Servicio = New lspAFIPTest.LspService
                    Servicio.Url = lspDireccionServicioTestURL
                    If ProxyUserName = "" Then
                    Else
                        Servicio.Proxy = proxydatos()
                    End If
                    ' The test client receives xllsp, which was filled above; this line is reached
                    ' only when that setup did not throw.
                    xlspRes = Servicio.consultarTiposComprobante(xllsp)
                    xlspRespuestaConsultaTipoComprobante = xlspRes
                    If xlspRes Is Nothing Then
                        bResult = False
                    Else
                        bResult = True
                        'Verificar errores
                        If Not (xlspRes.errores Is Nothing) Then
                            ' Service-reported errors go to lspCargarErrores while the function
                            ' still returns True.
                            lspCargarErrores(xlspRes.errores, 0)
                        End If
                    End If
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bResult = False
                End Try
                'Si se indico archivo, guardar la respuesta recibida
                If Not (ArchivoXMLRecibido = "") Then
                    Try
                        Dim writer As StreamWriter
                        Dim xs1 As New XmlSerializer(GetType(lspAFIPTest.ConsultarTiposComprobanteRespuesta))
                        ' The file is opened in overwrite mode, so only the most recent voucher
                        ' type reply remains on disk.
                        writer = New StreamWriter(ArchivoXMLRecibido)
                        xs1.Serialize(writer, xlspRes)
                        writer.Close()
                    Catch exc As System.Exception
                        ' Dump failures are kept apart from the call's own error number and
                        ' message.
                        strArchivoXMLError = exc.Message
                    End Try
                End If
            End If

        Else

            xllspr = New lspAFIP.Auth
            Try
                xllspr.cuit = CType(cuit, Int64)
                xllspr.token = lsptoken
                xllspr.sign = lspSign
            Catch objException As System.Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = objException.Message
                bResult = False
            End Try

            If bResult Then


                Dim xlspRes As lspAFIP.ConsultarTiposComprobanteRespuesta = Nothing
                Try
                    Dim Servicio As lspAFIP.LspService
                    Servicio = New lspAFIP.LspService
                    ' The production endpoint comes from lspDireccionServicioURL, a property
                    ' separate from the test URL, so both must be set if the program switches
                    ' Modo.
                    Servicio.Url = lspDireccionServicioURL
                    If ProxyUserName = "" Then
                    Else
                        Servicio.Proxy = proxydatos()
                    End If
                    xlspRes = Servicio.consultarTiposComprobante(xllspr)
                    ' This is the only place the production voucher type reply is stored; a failed
                    ' call leaves it Nothing because it was cleared on entry.
                    xlspRespuestaRealConsultaTipoComprobante = xlspRes
                    If xlspRes Is Nothing Then
                        bResult = False
                    Else
                        bResult = True
                        'Verificar errores
                        If Not (xlspRes.errores Is Nothing) Then
                            ' A non-Nothing errores collection is handed to the production loader
                            ' with index 0, just as the other queries do.
                            lspCargarErroresReal(xlspRes.errores, 0)
                        End If
                    End If
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bResult = False
                End Try
                'Si se indico archivo, guardar la respuesta recibida
                If Not (ArchivoXMLRecibido = "") Then
                    Try
                        Dim writer As StreamWriter
                        Dim xs1 As New XmlSerializer(GetType(lspAFIP.ConsultarTiposComprobanteRespuesta))
                        writer = New StreamWriter(ArchivoXMLRecibido)
                        xs1.Serialize(writer, xlspRes)
                        writer.Close()
                    Catch exc As System.Exception
                        strArchivoXMLError = exc.Message
                    End Try
                End If
            End If

        End If
        ' The result reflects only whether a reply arrived, not whether the reply lists any
        ' voucher types.
        Return bResult
    End Function

    ''' <summary>
    ''' Consulta los Tipos de Liquidación posibles
    ''' </summary>
    ''' <remarks>Cargar propiedades lspDireccionServicioURL,lspDireccionServicioTestURL,cuit,lsptoken,lspSign,Modo,ArchivoXMLRecibido</remarks>
    Function lspConsultarTipoLiquidacion() As Boolean
        ' The same reset of message and number lets a caller tell this query's failure apart from
        ' an earlier one.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0


        Dim xllsp As lspAFIPTest.Auth
        Dim xllspr As lspAFIP.Auth


        Dim bResult As Boolean = True
        lspErrorItemCantidad = 0

        ' Both replies are cleared in both modes before the branch.
        xlspRespuestaConsultaTipoLiquidacion = Nothing
        xlspRespuestaRealConsultaTipoLiquidacion = Nothing
        Dim ItemError As Integer = 0
        If Modo = modoFiscal.Test Then

            xllsp = New lspAFIPTest.Auth
            Try
                ' A conversion failure here yields code 55 and skips both the request and the XML
                ' dump.
                xllsp.cuit = CType(cuit, Int64)
                xllsp.token = lsptoken
                xllsp.sign = lspSign
            Catch objException As System.Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = objException.Message
                bResult = False
            End Try

            If bResult Then


                ' The liquidation type query, like the voucher and category queries, sends only
                ' the Auth header.
                Dim xlspRes As lspAFIPTest.ConsultarTiposLiquidacionRespuesta = Nothing
                Try
                    Dim Servicio As lspAFIPTest.LspService
                    Servicio = New lspAFIPTest.LspService
                    Servicio.Url = lspDireccionServicioTestURL
                    ' An empty ProxyUserName means proxydatos is not consulted at all for this
                    ' request.
                    If ProxyUserName = "" Then
                    Else
                        Servicio.Proxy = proxydatos()
                    End If
                    xlspRes = Servicio.consultarTiposLiquidacion(xllsp)
                    ' The reply is kept in xlspRespuestaConsultaTipoLiquidacion even when it
                    ' contains errors, so both the data and the errors stay available.
                    xlspRespuestaConsultaTipoLiquidacion = xlspRes
                    If xlspRes Is Nothing Then
                        bResult = False
                    Else
                        bResult = True
                        'Verificar errores
                        If Not (xlspRes.errores Is Nothing) Then
                            ' Passing errores to lspCargarErrores does not lower bResult, which
                            ' stays True for any non-Nothing reply.
                            lspCargarErrores(xlspRes.errores, 0)
                        End If
                    End If
                Catch ex As Exception
                    ' Exceptions from the transport or the error loader are reported under code
                    ' 66, while code 55 is kept for credential setup.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bResult = False
                End Try
                'Si se indico archivo, guardar la respuesta recibida
                If Not (ArchivoXMLRecibido = "") Then
                    Try
                        Dim writer As StreamWriter
                        Dim xs1 As New XmlSerializer(GetType(lspAFIPTest.ConsultarTiposLiquidacionRespuesta))
                        ' If xlspRes is still Nothing because the call threw, serialization is
                        ' attempted anyway; any resulting exception lands only in
                        ' strArchivoXMLError.
                        writer = New StreamWriter(ArchivoXMLRecibido)
                        xs1.Serialize(writer, xlspRes)
                        writer.Close()
                    Catch exc As System.Exception
                        strArchivoXMLError = exc.Message
                    End Try
                End If
            End If

        Else

            xllspr = New lspAFIP.Auth
            Try
                xllspr.cuit = CType(cuit, Int64)
                xllspr.token = lsptoken
                xllspr.sign = lspSign
            Catch objException As System.Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = objException.Message
                bResult = False
            End Try

            If bResult Then


                Dim xlspRes As lspAFIP.ConsultarTiposLiquidacionRespuesta = Nothing
                Try
                    Dim Servicio As lspAFIP.LspService
                    Servicio = New lspAFIP.LspService
                    Servicio.Url = lspDireccionServicioURL
                    If ProxyUserName = "" Then
                    Else
                        Servicio.Proxy = proxydatos()
                    End If
                    xlspRes = Servicio.consultarTiposLiquidacion(xllspr)
                    ' Production liquidation replies are stored only in the Real field, separate
                    ' from the test one.
                    xlspRespuestaRealConsultaTipoLiquidacion = xlspRes
                    If xlspRes Is Nothing Then
                        bResult = False
                    Else
                        bResult = True
                        'Verificar errores
                        If Not (xlspRes.errores Is Nothing) Then
                            ' The production errors collection is loaded by lspCargarErroresReal,
                            ' matching its lspAFIP type.
                            lspCargarErroresReal(xlspRes.errores, 0)
                        End If
                    End If
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bResult = False
                End Try
                'Si se indico archivo, guardar la respuesta recibida
                If Not (ArchivoXMLRecibido = "") Then
                    Try
                        Dim writer As StreamWriter
                        Dim xs1 As New XmlSerializer(GetType(lspAFIP.ConsultarTiposLiquidacionRespuesta))
                        writer = New StreamWriter(ArchivoXMLRecibido)
                        xs1.Serialize(writer, xlspRes)
                        writer.Close()
                    Catch exc As System.Exception
                        strArchivoXMLError = exc.Message
                    End Try
                End If
            End If

        End If
        ' Callers should read strUltimoMensajeError and iUltimoNumeroError only when this returns
        ' False; on True both keep their cleared values.
        Return bResult
    End Function

    ''' <summary>
    ''' Consulta los Tipos de Categoria disponibles
    ''' </summary>
    ''' <remarks>Cargar propiedades lspDireccionServicioURL,lspDireccionServicioTestURL,cuit,lsptoken,lspSign,Modo,ArchivoXMLRecibido</remarks>
    Function lspConsultarCategoria() As Boolean
        ' Each query starts by clearing the shared error text and number, so callers must read
        ' them before the next query runs.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0


        Dim xllsp As lspAFIPTest.Auth
        Dim xllspr As lspAFIP.Auth


        Dim bResult As Boolean = True
        lspErrorItemCantidad = 0

        ' These are cleared in both modes before the branch.
        xlspRespuestaConsultaCategoriasRespuesta = Nothing
        xlspRespuestaRealConsultaCategoriasRespuesta = Nothing
        Dim ItemError As Integer = 0
        If Modo = modoFiscal.Test Then

            xllsp = New lspAFIPTest.Auth
            Try
                ' Code 55 here means the credential values could not be placed on the Auth header,
                ' most directly when cuit fails the Int64 conversion.
                xllsp.cuit = CType(cuit, Int64)
                xllsp.token = lsptoken
                xllsp.sign = lspSign
            Catch objException As System.Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = objException.Message
                bResult = False
            End Try

            If bResult Then


                ' The category reply type is specific to the test namespace and cannot be assigned
                ' to the production field.
                Dim xlspRes As lspAFIPTest.ConsultarCategoriasRespuesta = Nothing
                Try
                    Dim Servicio As lspAFIPTest.LspService
                    Servicio = New lspAFIPTest.LspService
                    Servicio.Url = lspDireccionServicioTestURL
                    If ProxyUserName = "" Then
                    Else
                        Servicio.Proxy = proxydatos()
                    End If
                    ' consultarCategorias takes only the Auth header, so the result depends solely
                    ' on the credentials and the selected endpoint.
                    xlspRes = Servicio.consultarCategorias(xllsp)
                    xlspRespuestaConsultaCategoriasRespuesta = xlspRes
                    If xlspRes Is Nothing Then
                        bResult = False
                    Else
                        bResult = True
                        'Verificar errores
                        If Not (xlspRes.errores Is Nothing) Then
                            ' Category errors are loaded with index 0 like every other query,
                            ' while bResult is left True.
                            lspCargarErrores(xlspRes.errores, 0)
                        End If
                    End If
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bResult = False
                End Try
                'Si se indico archivo, guardar la respuesta recibida
                If Not (ArchivoXMLRecibido = "") Then
                    Try
                        Dim writer As StreamWriter
                        Dim xs1 As New XmlSerializer(GetType(lspAFIPTest.ConsultarCategoriasRespuesta))
                        ' ArchivoXMLRecibido is shared by all five queries, so a category dump
                        ' overwrites a dump from any earlier query at the same path.
                        writer = New StreamWriter(ArchivoXMLRecibido)
                        xs1.Serialize(writer, xlspRes)
                        writer.Close()
                    Catch exc As System.Exception
                        strArchivoXMLError = exc.Message
                    End Try
                End If
            End If

        Else

            xllspr = New lspAFIP.Auth
            Try
                xllspr.cuit = CType(cuit, Int64)
                xllspr.token = lsptoken
                xllspr.sign = lspSign
            Catch objException As System.Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = objException.Message
                bResult = False
            End Try

            If bResult Then


                Dim xlspRes As lspAFIP.ConsultarCategoriasRespuesta = Nothing
                Try
                    Dim Servicio As lspAFIP.LspService
                    Servicio = New lspAFIP.LspService
                    ' The production branch reads lspDireccionServicioURL, so an unset production
                    ' URL surfaces as an exception with code 66.
                    Servicio.Url = lspDireccionServicioURL
                    If ProxyUserName = "" Then
                    Else
                        Servicio.Proxy = proxydatos()
                    End If
                    xlspRes = Servicio.consultarCategorias(xllspr)
                    ' The reply is stored before the error check, so a reply the service marks
                    ' with errors is still available to the caller.
                    xlspRespuestaRealConsultaCategoriasRespuesta = xlspRes
                    If xlspRes Is Nothing Then
                        bResult = False
                    Else
                        bResult = True
                        'Verificar errores
                        If Not (xlspRes.errores Is Nothing) Then
                            ' lspCargarErroresReal receives the production errores; if it throws,
                            ' the Catch below records code 66 even though a reply arrived.
                            lspCargarErroresReal(xlspRes.errores, 0)
                        End If
                    End If
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bResult = False
                End Try
                'Si se indico archivo, guardar la respuesta recibida
                If Not (ArchivoXMLRecibido = "") Then
                    Try
                        Dim writer As StreamWriter
                        Dim xs1 As New XmlSerializer(GetType(lspAFIP.ConsultarCategoriasRespuesta))
                        writer = New StreamWriter(ArchivoXMLRecibido)
                        xs1.Serialize(writer, xlspRes)
                        writer.Close()
                    Catch exc As System.Exception
                        strArchivoXMLError = exc.Message
                    End Try
                End If
            End If

        End If
        ' The return value reports transport success only; an empty category list in a valid reply
        ' still returns True.
        Return bResult
    End Function

    ''' <summary>
    ''' Consulta los Motivos disponibles
    ''' </summary>
    ''' <remarks>Cargar propiedades lspDireccionServicioURL,lspDireccionServicioTestURL,cuit,lsptoken,lspSign,Modo,ArchivoXMLRecibido</remarks>
    Function lspConsultarMotivo() As Boolean
        ' Clearing message and number on entry gives each motive query its own error state.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0


        Dim xllsp As lspAFIPTest.Auth
        Dim xllspr As lspAFIP.Auth


        Dim bResult As Boolean = True
        lspErrorItemCantidad = 0

        ' These are cleared in both modes before the branch.
        xlspRespuestaConsultaMotivosRespuesta = Nothing
        xlspRespuestaRealConsultaMotivosRespuesta = Nothing
        Dim ItemError As Integer = 0
        If Modo = modoFiscal.Test Then

            xllsp = New lspAFIPTest.Auth
            Try
                ' This uses the same Int64 conversion of cuit as every other query in the class,
                ' so a cuit value that fails here fails in all of them.
                xllsp.cuit = CType(cuit, Int64)
                xllsp.token = lsptoken
                xllsp.sign = lspSign
            Catch objException As System.Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = objException.Message
                bResult = False
            End Try

            If bResult Then


                ' xlspRes starts as Nothing, so if the call throws, the dump below serializes
                ' Nothing.
                Dim xlspRes As lspAFIPTest.ConsultarMotivosRespuesta = Nothing
                Try
                    Dim Servicio As lspAFIPTest.LspService
                    Servicio = New lspAFIPTest.LspService
                    Servicio.Url = lspDireccionServicioTestURL
                    If ProxyUserName = "" Then
                    Else
                        Servicio.Proxy = proxydatos()
                    End If
                    ' Only the Auth header is sent; the motive list returned depends on the
                    ' credentials and on which endpoint Modo selected.
                    xlspRes = Servicio.consultarMotivos(xllsp)
                    xlspRespuestaConsultaMotivosRespuesta = xlspRes
                    If xlspRes Is Nothing Then
                        bResult = False
                    Else
                        bResult = True
                        'Verificar errores
                        If Not (xlspRes.errores Is Nothing) Then
                            ' Errors returned with the motive reply are loaded with index 0 while
                            ' the function continues to report success.
                            lspCargarErrores(xlspRes.errores, 0)
                        End If
                    End If
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bResult = False
                End Try
                'Si se indico archivo, guardar la respuesta recibida
                If Not (ArchivoXMLRecibido = "") Then
                    Try
                        Dim writer As StreamWriter
                        Dim xs1 As New XmlSerializer(GetType(lspAFIPTest.ConsultarMotivosRespuesta))
                        ' The writer replaces any existing file at ArchivoXMLRecibido with this
                        ' motive reply.
                        writer = New StreamWriter(ArchivoXMLRecibido)
                        xs1.Serialize(writer, xlspRes)
                        writer.Close()
                    Catch exc As System.Exception
                        strArchivoXMLError = exc.Message
                    End Try
                End If
            End If

        Else

            xllspr = New lspAFIP.Auth
            Try
                xllspr.cuit = CType(cuit, Int64)
                xllspr.token = lsptoken
                xllspr.sign = lspSign
            Catch objException As System.Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = objException.Message
                bResult = False
            End Try

            If bResult Then


                Dim xlspRes As lspAFIP.ConsultarMotivosRespuesta = Nothing
                Try
                    Dim Servicio As lspAFIP.LspService
                    Servicio = New lspAFIP.LspService
                    ' The production client uses lspDireccionServicioURL and, when ProxyUserName
                    ' is set, the same proxydatos settings as the test branch.
                    Servicio.Url = lspDireccionServicioURL
                    If ProxyUserName = "" Then
                    Else
                        Servicio.Proxy = proxydatos()
                    End If
                    xlspRes = Servicio.consultarMotivos(xllspr)
                    ' The production motive reply goes to its own Real field, leaving
                    ' xlspRespuestaConsultaMotivosRespuesta as Nothing in this mode.
                    xlspRespuestaRealConsultaMotivosRespuesta = xlspRes
                    If xlspRes Is Nothing Then
                        bResult = False
                    Else
                        bResult = True
                        'Verificar errores
                        If Not (xlspRes.errores Is Nothing) Then
                            ' Production errors are loaded by lspCargarErroresReal, while the test
                            ' branch uses lspCargarErrores for the same kind of data.
                            lspCargarErroresReal(xlspRes.errores, 0)
                        End If
                    End If
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bResult = False
                End Try
                'Si se indico archivo, guardar la respuesta recibida
                If Not (ArchivoXMLRecibido = "") Then
                    Try
                        Dim writer As StreamWriter
                        Dim xs1 As New XmlSerializer(GetType(lspAFIP.ConsultarMotivosRespuesta))
                        writer = New StreamWriter(ArchivoXMLRecibido)
                        xs1.Serialize(writer, xlspRes)
                        writer.Close()
                    Catch exc As System.Exception
                        strArchivoXMLError = exc.Message
                    End Try
                End If
            End If

        End If
        ' False here means the credentials failed (code 55), the call threw (code 66), or the
        ' service returned no reply object.
        Return bResult
    End Function

End Class
