' Looks up the detail of one CTG through the CTGService_v30 SOAP proxy and copies the reply into
' shared fields of the Factura class. Modo chooses between the test and production proxy types;
' both branches run the same steps. Each branch builds the auth block from the CUIT argument and
' the stored gtoken and gsign, sends the request, and can write the request and reply XML to
' files. It maps the single detail record into ag1Consulta and the returned error strings into
' ag1RespuestaCTGErrores. The outcome comes back as the Boolean result plus the shared error
' fields, and gtoken and gsign must be set before the call.
Imports System.IO
Imports System.Xml.Serialization
Imports System.Web.Services.Protocols
Partial Public Class Factura

#Region "Variables"

#End Region

#Region "version 2"

    ''' <summary>
    ''' Returns True only when the auth block builds, the service answers, the reply carries a
    ''' consultarDetalleCTGDatos record and no exception is raised. Entries in arrayErrores do not
    ''' by themselves make the result False. A non-numeric CUIT gives error 55. A non-numeric CTG,
    ''' including an empty string, fails inside the request Try and gives error 7.
    ''' </summary>
    Friend Function g2ConsultarDetalleCTG(ByVal strCUITRepresentado As String,
    ByVal strCTG As String) As Boolean

        Dim res As Boolean

        '--------------------------------------------
        'defaults

        res = True

        ' Resets every result field first, so that a failed call does not leave values from an
        ' earlier query in the shared state.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        g1lRespuestaCTGCartaPorte = 0
        g1lRespuestaCTGCodigoOperacion = 0
        g1lRespuestaCTG = 0
        g1strRespuestaCTGFecha = ""
        g1strRespuestaCTGFechaEmision = ""
        g1strRespuestaCTGVigenciaDesde = ""
        g1strRespuestaCTGVigenciaHasta = ""
        g1iRespuestaCTGControlItemCantidad = 0
        g1CTGConsultaItemCantidad = 0
        g1iRespuestaCTGErrorItemCantidad = 0

        ' ReDim to (0) leaves one-element arrays rather than Nothing, so callers can index them
        ' safely. The counter fields say how many entries are valid. ag1Consulta is not reset here
        ' and is replaced only when a detail record arrives, so callers should check the return
        ' value before reading it.
        ReDim ag1RespuestaCTGControles(0)
        ReDim ag1RespuestaCTGErrores(0)

        Dim iREG As Integer
        Dim i As Integer
        '-----------------------------------------------------------
        'proceso
        '----------

        If Modo = modoFiscal.Test Then

            ' The test branch uses the g2AFIPTest generated types. These are distinct types from
            ' the g2AFIP ones, which is why the production branch repeats the same steps with its
            ' own declarations.
            Dim aauth As New g2AFIPTest.authType
            Try

                ' CLng throws on text that is not a number or that overflows a Long. That case is
                ' caught below as error 55, and the request is never sent.
                aauth.cuitRepresentado = CLng(strCUITRepresentado)
                aauth.token = gtoken
                aauth.sign = gsign

            Catch ex As Exception

                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                res = False

            End Try

            ' res is still True here only if the auth block was built without an exception.
            If res Then
                Try
                    Dim areq As New g2AFIPTest.consultarDetalleCTGRequestType
                    Dim aproxy = New g2AFIPTest.CTGService_v30

                    ' The test endpoint comes from g2DireccionServicioTestURL, not from the URL
                    ' baked into the proxy.
                    aproxy.Url = g2DireccionServicioTestURL

                    ' A proxy is attached only when ProxyUserName is non-empty. Otherwise the web
                    ' client's default connection settings apply.
                    If ProxyUserName = "" Then
                    Else
                        aproxy.Proxy = proxydatos()
                    End If

                    areq.auth = aauth

                    ' This conversion sits inside the request Try, so a bad CTG reaches the
                    ' general Exception handler (error 7) rather than the error 55 path.
                    areq.ctg = CLng(strCTG)

                    ' Optionally dumps the request as XML. The StreamWriter overwrites any
                    ' existing file. A write failure is recorded only in strArchivoXMLError and
                    ' does not stop the service call.
                    If Not ArchivoXMLEnviado = "" Then
                        Try
                            Dim xmlSerialize1 As New XmlSerializer(GetType(g2AFIPTest.consultarDetalleCTGRequestType))
                            Dim f1 As New System.IO.StreamWriter(ArchivoXMLEnviado)
                            xmlSerialize1.Serialize(f1, areq)
                            f1.Close()
                        Catch eex As Exception
                            strArchivoXMLError = eex.Message
                        End Try
                    End If

                    Dim adatosresp As g2AFIPTest.consultarDetalleCTGReturnType

                    ' A synchronous SOAP call. A SOAP fault surfaces as SoapException and is
                    ' handled by the first Catch below.
                    adatosresp = aproxy.consultarDetalleCTG(areq)

                    ' Exit Try jumps straight to End Try, so no mapping or error collection runs,
                    ' and the call reports error 101.
                    If adatosresp Is Nothing Then
                        res = False
                        iUltimoNumeroError = 101
                        strUltimoMensajeError = "sin respuesta"
                        Exit Try
                    End If

                    ' The reply is saved before its content is checked, so a reply holding only
                    ' errors is still written to the file.
                    If Not ArchivoXMLRecibido = "" Then
                        Try
                            Dim xmlSerialize2 As New XmlSerializer(GetType(g2AFIPTest.consultarDetalleCTGReturnType))
                            Dim f2 As New System.IO.StreamWriter(ArchivoXMLRecibido)
                            xmlSerialize2.Serialize(f2, adatosresp)
                            f2.Close()
                        Catch eex As Exception
                            strArchivoXMLError = eex.Message
                        End Try
                    End If

                    ' A reply without a detail record makes the result False but leaves
                    ' iUltimoNumeroError at 0. The arrayErrores handling below still runs, and it
                    ' is where the service's reasons end up.
                    If adatosresp.consultarDetalleCTGDatos Is Nothing Then
                        res = False
                    Else

                        ' The reply holds a single record, so the count is fixed at 1: iREG
                        ' becomes 0, ag1Consulta gets one slot, and the loop runs once with i = 0.
                        g1CTGConsultaItemCantidad = 1
                        iREG = g1CTGConsultaItemCantidad - 1
                        ReDim ag1Consulta(iREG)

                        For i = 0 To g1CTGConsultaItemCantidad - 1

                            ag1Consulta(i).cartaporte = adatosresp.consultarDetalleCTGDatos.cartaPorte
                            ag1Consulta(i).cantidadhoras = adatosresp.consultarDetalleCTGDatos.cantidadHoras
                            ag1Consulta(i).cosecha = adatosresp.consultarDetalleCTGDatos.cosecha
                            ag1Consulta(i).ctg = adatosresp.consultarDetalleCTGDatos.ctg.ToString

                            ' cuitCanjeador is converted with ToString only when present, to avoid
                            ' calling ToString on Nothing. It is assigned again directly further
                            ' down in the loop.
                            If adatosresp.consultarDetalleCTGDatos.cuitCanjeador Is Nothing Then
                            Else
                                ag1Consulta(i).cuitcanjeador = adatosresp.consultarDetalleCTGDatos.cuitCanjeador.ToString
                            End If

                            ag1Consulta(i).cuitdestintario = adatosresp.consultarDetalleCTGDatos.cuitDestinatario
                            ag1Consulta(i).cuitdestino = adatosresp.consultarDetalleCTGDatos.cuitDestino
                            ag1Consulta(i).cuittranportista = adatosresp.consultarDetalleCTGDatos.cuitTransportista
                            ' The Specified flag is the XmlSerializer convention for an optional
                            ' value-type element. When the element was absent, establecimiento is
                            ' stored as 0 instead of the type's default.
                            If adatosresp.consultarDetalleCTGDatos.establecimientoSpecified = True Then
                                ag1Consulta(i).establecimiento = adatosresp.consultarDetalleCTGDatos.establecimiento
                            Else
                                ag1Consulta(i).establecimiento = 0
                            End If
                            ag1Consulta(i).estado = adatosresp.consultarDetalleCTGDatos.estado
                            ag1Consulta(i).fechaemision = adatosresp.consultarDetalleCTGDatos.fechaEmision
                            ag1Consulta(i).fechavigenciadesde = adatosresp.consultarDetalleCTGDatos.fechaVigenciaDesde
                            ag1Consulta(i).fechaviigenciahasta = adatosresp.consultarDetalleCTGDatos.fechaVigenciaHasta
                            ag1Consulta(i).localidadorigen = adatosresp.consultarDetalleCTGDatos.localidadOrigen
                            ag1Consulta(i).localidaddestino = adatosresp.consultarDetalleCTGDatos.localidadDestino
                            ag1Consulta(i).especie = adatosresp.consultarDetalleCTGDatos.especie
                            ag1Consulta(i).pantente = adatosresp.consultarDetalleCTGDatos.patenteVehiculo
                            ag1Consulta(i).pesoneto = adatosresp.consultarDetalleCTGDatos.pesoNetoCarga
                            ag1Consulta(i).solicitante = adatosresp.consultarDetalleCTGDatos.solicitante
                            ' Several fields (cuitcanjeador, cuitdestino, cuitdestintario,
                            ' cantidadhoras, cosecha) are assigned a second time from the same
                            ' source, so their final values match the earlier assignments.
                            ag1Consulta(i).cuitcanjeador = adatosresp.consultarDetalleCTGDatos.cuitCanjeador
                            ag1Consulta(i).cuitdestino = adatosresp.consultarDetalleCTGDatos.cuitDestino
                            ag1Consulta(i).cuitdestintario = adatosresp.consultarDetalleCTGDatos.cuitDestinatario
                            ag1Consulta(i).detalle = adatosresp.consultarDetalleCTGDatos.detalle
                            ag1Consulta(i).kmrecorridos = adatosresp.consultarDetalleCTGDatos.kmARecorrer
                            ag1Consulta(i).canjeadorComoRemitenteComercial = adatosresp.consultarDetalleCTGDatos.canjeadorComoRemitenteComercial
                            ag1Consulta(i).cantidadhoras = adatosresp.consultarDetalleCTGDatos.cantidadHoras
                            ag1Consulta(i).cosecha = adatosresp.consultarDetalleCTGDatos.cosecha

                            ' tarifaReferencia is widened to Double only when the optional element
                            ' came back. Otherwise the stored rate is 0.
                            If adatosresp.consultarDetalleCTGDatos.tarifaReferenciaSpecified = True Then
                                ag1Consulta(i).tarifaReferenciada = Convert.ToDouble(adatosresp.consultarDetalleCTGDatos.tarifaReferencia)
                            Else
                                ag1Consulta(i).tarifaReferenciada = 0
                            End If

                            If adatosresp.consultarDetalleCTGDatos.establecimientoSpecified = True Then
                                ag1Consulta(i).establecimiento = adatosresp.consultarDetalleCTGDatos.establecimiento
                            Else
                                ag1Consulta(i).establecimiento = 0
                            End If
                        Next
                    End If


                    ' The error count is taken only when arrayErrores exists. Otherwise it keeps
                    ' the 0 set during the reset.
                    If adatosresp.arrayErrores IsNot Nothing Then g1iRespuestaCTGErrorItemCantidad = adatosresp.arrayErrores.Length

                    ' For example, with 3 error strings iREG is 2 and the array holds indices 0 to
                    ' 2. With none, iREG is -1 and the one-element array from the reset stays in
                    ' place.
                    iREG = g1iRespuestaCTGErrorItemCantidad - 1
                    If iREG >= 0 Then
                        ReDim ag1RespuestaCTGErrores(iREG)

                        For i = 0 To g1iRespuestaCTGErrorItemCantidad - 1
                            ag1RespuestaCTGErrores(i).descripcion = adatosresp.arrayErrores(i)
                        Next
                    End If

                Catch ex As SoapException
                    ' A SOAP fault also stores its message and fault code in gstrErrorMensaje and
                    ' gstrErrorCodigo. iUltimoNumeroError is left at 0 on this path.
                    res = False
                    gstrErrorMensaje = ex.Message
                    gstrErrorCodigo = ex.Code.ToString
                    strUltimoMensajeError = ex.Message
                Catch ex As Exception
                    ' Any other failure, including a bad CTG number, a network error or a
                    ' malformed reply, is reported as error 7.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 7
                    res = False
                End Try
            End If

        Else

            ' The production branch mirrors the test branch step for step, using the g2AFIP
            ' generated types.
            Dim aauth As New g2AFIP.authType
            Try

                ' The same CUIT conversion as in the test branch. A failure gives error 55 and
                ' skips the request.
                aauth.cuitRepresentado = CLng(strCUITRepresentado)
                aauth.token = gtoken
                aauth.sign = gsign

            Catch ex As Exception

                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                res = False

            End Try

            If res Then
                Try
                    Dim req As New g2AFIP.consultarDetalleCTGRequestType
                    Dim aproxy = New g2AFIP.CTGService_v30

                    ' The production endpoint comes from g2DireccionServicioURL.
                    aproxy.Url = g2DireccionServicioURL

                    If ProxyUserName = "" Then
                    Else
                        aproxy.Proxy = proxydatos()
                    End If

                    req.auth = aauth

                    ' A non-numeric CTG throws here and is reported through the general handler as
                    ' error 7.
                    req.ctg = CLng(strCTG)

                    If Not ArchivoXMLEnviado = "" Then
                        Try
                            Dim xmlSerialize1 As New XmlSerializer(GetType(g2AFIP.consultarDetalleCTGRequestType))
                            Dim f1 As New System.IO.StreamWriter(ArchivoXMLEnviado)
                            xmlSerialize1.Serialize(f1, req)
                            f1.Close()
                        Catch eex As Exception
                            strArchivoXMLError = eex.Message
                        End Try
                    End If

                    Dim adatosresp As g2AFIP.consultarDetalleCTGReturnType

                    ' This is the only network round trip in this branch. Its reply drives
                    ' everything that follows.
                    adatosresp = aproxy.consultarDetalleCTG(req)

                    ' No reply ends the Try with error 101, the same as in the test branch.
                    If adatosresp Is Nothing Then
                        res = False
                        iUltimoNumeroError = 101
                        strUltimoMensajeError = "sin respuesta"
                        Exit Try
                    End If

                    If Not ArchivoXMLRecibido = "" Then
                        Try
                            Dim xmlSerialize2 As New XmlSerializer(GetType(g2AFIP.consultarDetalleCTGReturnType))
                            Dim f2 As New System.IO.StreamWriter(ArchivoXMLRecibido)
                            xmlSerialize2.Serialize(f2, adatosresp)
                            f2.Close()
                        Catch eex As Exception
                            strArchivoXMLError = eex.Message
                        End Try
                    End If

                    ' A missing detail record gives False with error number 0, while any service
                    ' errors are still collected below.
                    If adatosresp.consultarDetalleCTGDatos Is Nothing Then
                        res = False
                    Else

                        ' The count is fixed at one record, so ag1Consulta is rebuilt with a
                        ' single slot at index 0.
                        g1CTGConsultaItemCantidad = 1
                        iREG = g1CTGConsultaItemCantidad - 1
                        ReDim ag1Consulta(iREG)

                        For i = 0 To g1CTGConsultaItemCantidad - 1

                            ag1Consulta(i).cartaporte = adatosresp.consultarDetalleCTGDatos.cartaPorte
                            ag1Consulta(i).cantidadhoras = adatosresp.consultarDetalleCTGDatos.cantidadHoras
                            ag1Consulta(i).cosecha = adatosresp.consultarDetalleCTGDatos.cosecha
                            ag1Consulta(i).ctg = adatosresp.consultarDetalleCTGDatos.ctg.ToString

                            If adatosresp.consultarDetalleCTGDatos.cuitCanjeador Is Nothing Then
                            Else
                                ag1Consulta(i).cuitcanjeador = adatosresp.consultarDetalleCTGDatos.cuitCanjeador.ToString
                            End If

                            ag1Consulta(i).cuitdestintario = adatosresp.consultarDetalleCTGDatos.cuitDestinatario
                            ag1Consulta(i).cuitdestino = adatosresp.consultarDetalleCTGDatos.cuitDestino
                            ag1Consulta(i).cuittranportista = adatosresp.consultarDetalleCTGDatos.cuitTransportista
                            If adatosresp.consultarDetalleCTGDatos.establecimientoSpecified = True Then
                                ag1Consulta(i).establecimiento = adatosresp.consultarDetalleCTGDatos.establecimiento
                            Else
                                ag1Consulta(i).establecimiento = 0
                            End If
                            ag1Consulta(i).estado = adatosresp.consultarDetalleCTGDatos.estado
                            ag1Consulta(i).fechaemision = adatosresp.consultarDetalleCTGDatos.fechaEmision
                            ag1Consulta(i).fechavigenciadesde = adatosresp.consultarDetalleCTGDatos.fechaVigenciaDesde
                            ag1Consulta(i).fechaviigenciahasta = adatosresp.consultarDetalleCTGDatos.fechaVigenciaHasta
                            ag1Consulta(i).localidadorigen = adatosresp.consultarDetalleCTGDatos.localidadOrigen
                            ag1Consulta(i).localidaddestino = adatosresp.consultarDetalleCTGDatos.localidadDestino
                            ag1Consulta(i).especie = adatosresp.consultarDetalleCTGDatos.especie
                            ag1Consulta(i).pantente = adatosresp.consultarDetalleCTGDatos.patenteVehiculo
                            ag1Consulta(i).pesoneto = adatosresp.consultarDetalleCTGDatos.pesoNetoCarga
                            ag1Consulta(i).solicitante = adatosresp.consultarDetalleCTGDatos.solicitante
                            ag1Consulta(i).cuitcanjeador = adatosresp.consultarDetalleCTGDatos.cuitCanjeador
                            ag1Consulta(i).cuitdestino = adatosresp.consultarDetalleCTGDatos.cuitDestino
                            ag1Consulta(i).cuitdestintario = adatosresp.consultarDetalleCTGDatos.cuitDestinatario
                            ag1Consulta(i).detalle = adatosresp.consultarDetalleCTGDatos.detalle
                            ag1Consulta(i).kmrecorridos = adatosresp.consultarDetalleCTGDatos.kmARecorrer
                            ag1Consulta(i).canjeadorComoRemitenteComercial = adatosresp.consultarDetalleCTGDatos.canjeadorComoRemitenteComercial
                            ag1Consulta(i).cantidadhoras = adatosresp.consultarDetalleCTGDatos.cantidadHoras
                            ag1Consulta(i).cosecha = adatosresp.consultarDetalleCTGDatos.cosecha

                            ' The optional rate is converted only when its Specified flag is set.
                            ' Otherwise it is 0.
                            If adatosresp.consultarDetalleCTGDatos.tarifaReferenciaSpecified = True Then
                                ag1Consulta(i).tarifaReferenciada = Convert.ToDouble(adatosresp.consultarDetalleCTGDatos.tarifaReferencia)
                            Else
                                ag1Consulta(i).tarifaReferenciada = 0
                            End If

                            If adatosresp.consultarDetalleCTGDatos.establecimientoSpecified = True Then
                                ag1Consulta(i).establecimiento = adatosresp.consultarDetalleCTGDatos.establecimiento
                            Else
                                ag1Consulta(i).establecimiento = 0
                            End If
                        Next
                    End If

                    ' The count stays 0 when the service sent no arrayErrores.
                    If adatosresp.arrayErrores IsNot Nothing Then g1iRespuestaCTGErrorItemCantidad = adatosresp.arrayErrores.Length

                    ' The errors array is resized only when there is at least one error string.
                    ' Otherwise the single slot from the reset remains.
                    iREG = g1iRespuestaCTGErrorItemCantidad - 1
                    If iREG >= 0 Then
                        ReDim ag1RespuestaCTGErrores(iREG)
                        For i = 0 To g1iRespuestaCTGErrorItemCantidad - 1
                            ag1RespuestaCTGErrores(i).descripcion = adatosresp.arrayErrores(i)
                        Next
                    End If

                Catch ex As SoapException
                    ' Fault details go to both the global error fields and strUltimoMensajeError.
                    res = False
                    gstrErrorMensaje = ex.Message
                    gstrErrorCodigo = ex.Code.ToString
                    strUltimoMensajeError = ex.Message
                Catch ex As Exception
                    ' Non-SOAP exceptions share error number 7 with the test branch.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 7
                    res = False
                End Try

            End If
        End If

        ' Cleared on every exit path, whatever the outcome of the call.
        g1ccNoEspecificar = Nothing
        ' The result is returned by assigning to the function name.
        g2ConsultarDetalleCTG = res

    End Function


#End Region


End Class
