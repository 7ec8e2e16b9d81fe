Imports System.IO
Imports WSAFIPFEC
Partial Public Class Factura

#Region "globales ag2"

#End Region

    ''' <summary>
    ''' CTG
    ''' </summary>
    Friend Function g2ConsultarCTGActivosPorPatentes(ByVal strCUITRepresentado As String,
                                                     ByVal strPatente As String) As Boolean
        ' blnResultado is the value returned. It starts True, and every failure path only sets it
        ' to False, so once any step fails the result stays False until the return.
        Dim blnResultado As Boolean
        Dim i As Integer
        ' c is reused as an upper bound, first for ag1Consulta and then for
        ' ag1RespuestaCTGErrores. Its value after the permit copy is overwritten before the error
        ' copy reads it.
        Dim c As Integer


        ' Every output is reset before the call, so a failure never leaves values from a previous
        ' query looking current.
        blnResultado = True
        ' strArchivoXMLError, gstrErrorMensaje and gstrErrorCodigo are not part of this reset.
        ' They can still hold text from an earlier call even when this one succeeds.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        ' The fields from g1lRespuestaCTGCartaPorte through g1iRespuestaCTGControlItemCantidad are
        ' cleared here but never assigned later in this method. After it returns they are always 0
        ' or empty.
        g1lRespuestaCTGCartaPorte = 0
        g1lRespuestaCTGCodigoOperacion = 0
        g1lRespuestaCTG = 0
        g1strRespuestaCTGFecha = ""
        g1strRespuestaCTGFechaEmision = ""
        g1strRespuestaCTGVigenciaDesde = ""
        g1strRespuestaCTGVigenciaHasta = ""
        g1iRespuestaCTGControlItemCantidad = 0
        ' g1CTGConsultaItemCantidad is reset but ag1Consulta is not. When no permit array arrives,
        ' the old entries stay in ag1Consulta, and only the count of 0 marks them as not belonging
        ' to this query.
        g1CTGConsultaItemCantidad = 0
        g1iRespuestaCTGErrorItemCantidad = 0
        ' ReDim (0) leaves one empty element, not an empty array. Consumers must go by the item
        ' counts just set to 0.
        ReDim ag1RespuestaCTGControles(0)
        ReDim ag1RespuestaCTGErrores(0)

        'consultarCTGActivosPorPatente

        If Modo = modoFiscal.Test Then
            ' Credentials are taken from gtoken and gsign as they stand. This method neither
            ' obtains nor checks them, so they must be set before it is called.
            Dim g2AuthTest As New g2AFIPTest.authType
            Dim g2ConsultarPorPatenteTest As g2AFIPTest.consultarCTGActivosPorPatenteRequestType
            Dim g2ConsultarPorPatenteReturnTypeTest As g2AFIPTest.consultarCTGActivosPorPatenteReturnType
            Dim objTestConsultarPorPatente As g2AFIPTest.CTGService_v30

            ' If building the credentials fails, the code sets error 55 and never sends the
            ' request.
            Try
                ' strCUITRepresentado goes into the request unchanged, with no format or empty
                ' check here.
                g2AuthTest.cuitRepresentado = strCUITRepresentado
                g2AuthTest.token = gtoken
                g2AuthTest.sign = gsign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                blnResultado = False
            End Try
            ' After error 55 the whole request block is skipped, and control goes straight to the
            ' final reset and return.
            If blnResultado Then
                Try
                    ' A new request object and a new service client are built on every call, so no
                    ' connection settings carry over from an earlier query.
                    g2ConsultarPorPatenteTest = New g2AFIPTest.consultarCTGActivosPorPatenteRequestType
                    objTestConsultarPorPatente = New g2AFIPTest.CTGService_v30
                    With objTestConsultarPorPatente
                        ' The client's Url is always replaced with g2DireccionServicioTestURL, so
                        ' the endpoint comes from that field and not from any default in the
                        ' client type.
                        .Url = g2DireccionServicioTestURL
                        ' A proxy is set only when a proxy user name is configured. Otherwise the
                        ' client keeps its default connection settings.
                        If ProxyUserName = "" Then

                        Else
                            ' proxydatos() is called only when ProxyUserName is not empty, so its
                            ' result is never used otherwise.
                            .Proxy = proxydatos()
                        End If
                    End With
                    g2ConsultarPorPatenteTest.auth = g2AuthTest
                    ' strPatente is sent exactly as passed, so an empty or untrimmed value reaches
                    ' the service as is.
                    g2ConsultarPorPatenteTest.patente = strPatente
                    ' The request is written before the call, so the file exists even if the call
                    ' then fails. A failed write does not fail the query: only strArchivoXMLError
                    ' records it. StreamWriter(path) overwrites any existing file.
                    If ArchivoXMLEnviado <> "" Then
                        Try
                            ' The serializer is built for the request type, so the file holds the
                            ' same object that is passed to the service call below.
                            Dim g2XmlSerializerTest As New System.Xml.Serialization.XmlSerializer(GetType(g2AFIPTest.consultarCTGActivosPorPatenteRequestType))
                            Dim g2XmlStreamWriterTest As New IO.StreamWriter(ArchivoXMLEnviado)
                            g2XmlSerializerTest.Serialize(g2XmlStreamWriterTest, g2ConsultarPorPatenteTest)
                            ' Close flushes the writer's buffer to disk, so the file is complete
                            ' only once this line has run.
                            g2XmlStreamWriterTest.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    ' A SOAP fault raised here is caught by the first handler below, and any other
                    ' failure by the second.
                    g2ConsultarPorPatenteReturnTypeTest = objTestConsultarPorPatente.consultarCTGActivosPorPatente(g2ConsultarPorPatenteTest)
                    ' A call that returns Nothing is reported as error 101.
                    If g2ConsultarPorPatenteReturnTypeTest Is Nothing Then
                        ' With no response object, no response file is written and no result array
                        ' is touched, so the counts stay at the 0 set at the top.
                        blnResultado = False
                        iUltimoNumeroError = 101
                        strUltimoMensajeError = "sin respuesta"
                    Else
                        ' The response file is written only when there is a response object to
                        ' serialize.
                        If ArchivoXMLRecibido <> "" Then
                            Try
                                Dim g2XmlSerializerTest As New System.Xml.Serialization.XmlSerializer(GetType(g2AFIPTest.consultarCTGActivosPorPatenteReturnType))
                                Dim g2XmlStreamWriterTest As New IO.StreamWriter(ArchivoXMLRecibido)
                                ' The response is saved before its arrays are read, so the file
                                ' shows what the service sent even if the copy below fails.
                                g2XmlSerializerTest.Serialize(g2XmlStreamWriterTest, g2ConsultarPorPatenteReturnTypeTest)
                                g2XmlStreamWriterTest.Close()
                            Catch ex As Exception
                                strArchivoXMLError = ex.Message
                            End Try
                        End If
                        ' A missing permit array makes the result False without setting an error
                        ' number or message. The service's own error list is still copied below.
                        If g2ConsultarPorPatenteReturnTypeTest.arrayConsultarCTGActivosPorPatenteResponse Is Nothing Then
                            ' In this case g1CTGConsultaItemCantidad keeps the 0 from the reset,
                            ' and ag1Consulta is left as it was.
                            blnResultado = False
                        Else
                            ' From here the count already holds the full length. If a copy in the
                            ' loop throws, the count and a partly filled ag1Consulta remain when
                            ' the general handler reports error 7.
                            g1CTGConsultaItemCantidad = g2ConsultarPorPatenteReturnTypeTest.arrayConsultarCTGActivosPorPatenteResponse.Length
                            ' The upper bound is count minus one. For example, 3 permits give c =
                            ' 2 and entries 0 to 2. An empty array gives c = -1, and ReDim with -1
                            ' yields an empty array, so the loop does not run.
                            c = g1CTGConsultaItemCantidad - 1
                            ' ReDim without Preserve discards the previous contents of
                            ' ag1Consulta, so after a successful copy it holds only this query's
                            ' entries.
                            ReDim ag1Consulta(c)
                            For i = 0 To g1CTGConsultaItemCantidad - 1
                                ' Entries are copied by index, so ag1Consulta(i) always matches
                                ' response element i and the service's order is kept.
                                ag1Consulta(i).cartaporte = g2ConsultarPorPatenteReturnTypeTest.arrayConsultarCTGActivosPorPatenteResponse(i).cartaPorte
                                ag1Consulta(i).ctg = g2ConsultarPorPatenteReturnTypeTest.arrayConsultarCTGActivosPorPatenteResponse(i).ctg
                                ag1Consulta(i).fechaemision = g2ConsultarPorPatenteReturnTypeTest.arrayConsultarCTGActivosPorPatenteResponse(i).fechaEmision
                                ag1Consulta(i).fechavencimiento = g2ConsultarPorPatenteReturnTypeTest.arrayConsultarCTGActivosPorPatenteResponse(i).fechaVencimiento
                                ag1Consulta(i).pantente = g2ConsultarPorPatenteReturnTypeTest.arrayConsultarCTGActivosPorPatenteResponse(i).patente
                                ' The net weight is converted with CType, not copied as is, so
                                ' ag1Consulta stores it as a Long.
                                ag1Consulta(i).pesoneto = CType(g2ConsultarPorPatenteReturnTypeTest.arrayConsultarCTGActivosPorPatenteResponse(i).pesoNeto, Long)
                                ag1Consulta(i).usuarioreal = g2ConsultarPorPatenteReturnTypeTest.arrayConsultarCTGActivosPorPatenteResponse(i).usuarioReal
                                ag1Consulta(i).usuariosolicitante = g2ConsultarPorPatenteReturnTypeTest.arrayConsultarCTGActivosPorPatenteResponse(i).usuarioSolicitante
                            Next
                        End If
                        ' Errors are copied even when permits were returned, so a True result can
                        ' still carry service errors. Callers should check
                        ' g1iRespuestaCTGErrorItemCantidad too.
                        g1iRespuestaCTGErrorItemCantidad = If(g2ConsultarPorPatenteReturnTypeTest.arrayErrores Is Nothing, 0, g2ConsultarPorPatenteReturnTypeTest.arrayErrores.Length)
                        ' For example, 2 service errors give c = 1 and entries 0 and 1, while 0
                        ' errors give c = -1.
                        c = g1iRespuestaCTGErrorItemCantidad - 1
                        ' With no errors, c is -1, and the array keeps the single empty element
                        ' from the reset at the top.
                        If c >= 0 Then
                            ' This ReDim replaces the single empty element from the reset, so the
                            ' array length then equals the error count.
                            ReDim ag1RespuestaCTGErrores(c)
                            For i = 0 To g1iRespuestaCTGErrorItemCantidad - 1
                                ' Each service error is stored as is in descripcion, which is the
                                ' only field of the entry filled here.
                                ag1RespuestaCTGErrores(i).descripcion = g2ConsultarPorPatenteReturnTypeTest.arrayErrores(i)
                            Next
                        End If

                    End If
                Catch exSap As System.Web.Services.Protocols.SoapException
                    ' This handler must stay before the general Exception handler, because
                    ' SoapException derives from Exception and the first matching Catch wins. It
                    ' sets no error number, so a False result with iUltimoNumeroError at 0 comes
                    ' from either a fault or a missing permit array. Only a fault also sets
                    ' strUltimoMensajeError.
                    blnResultado = False
                    gstrErrorMensaje = exSap.Message
                    ' Code is an XmlQualifiedName, so ToString gives the namespace-qualified form
                    ' when the fault code carries a namespace.
                    gstrErrorCodigo = exSap.Code.ToString
                    strUltimoMensajeError = exSap.Message
                Catch ex As Exception
                    ' Any other failure during the call or the copying, including network errors,
                    ' is reported as error 7.
                    strUltimoMensajeError = ex.Message
                    ' Failures while writing the XML files never reach this handler, because each
                    ' write has its own Try.
                    iUltimoNumeroError = 7
                    blnResultado = False
                End Try

            End If
        Else
            'produccion
            Dim g2AuthProduccion As New g2AFIP.authType
            ' The production branch follows the same steps as the test branch, but uses the g2AFIP
            ' types and g2DireccionServicioURL. A change to one branch must be repeated in the
            ' other.
            Dim g2ConsultarPorPatenteProduccion As g2AFIP.consultarCTGActivosPorPatenteRequestType
            Dim g2ConsultarPorPatenteReturnTypeProduccion As g2AFIP.consultarCTGActivosPorPatenteReturnType
            Dim objProduccionConsultarPorPatente As g2AFIP.CTGService_v30

            ' As in the test branch, a failure while building credentials gives error 55 and skips
            ' the call.
            Try
                g2AuthProduccion.cuitRepresentado = strCUITRepresentado
                g2AuthProduccion.token = gtoken
                g2AuthProduccion.sign = gsign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                blnResultado = False
            End Try
            If blnResultado Then
                Try
                    g2ConsultarPorPatenteProduccion = New g2AFIP.consultarCTGActivosPorPatenteRequestType
                    objProduccionConsultarPorPatente = New g2AFIP.CTGService_v30
                    With objProduccionConsultarPorPatente
                        ' Apart from the g2AFIP client types, this URL is the only difference from
                        ' the test branch.
                        .Url = g2DireccionServicioURL
                        If ProxyUserName = "" Then

                        Else
                            .Proxy = proxydatos()
                        End If
                    End With
                    g2ConsultarPorPatenteProduccion.auth = g2AuthProduccion
                    g2ConsultarPorPatenteProduccion.patente = strPatente
                    ' Both branches write to the same ArchivoXMLEnviado and ArchivoXMLRecibido
                    ' paths, so a file saved in one mode is overwritten by the next call in either
                    ' mode.
                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim g2XmlSerializerProducion As New System.Xml.Serialization.XmlSerializer(GetType(g2AFIP.consultarCTGActivosPorPatenteRequestType))
                            Dim g2XmlStreamWriterProducion As New IO.StreamWriter(ArchivoXMLEnviado)
                            g2XmlSerializerProducion.Serialize(g2XmlStreamWriterProducion, g2ConsultarPorPatenteProduccion)
                            g2XmlStreamWriterProducion.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    ' A failure here is handled by the same two handlers as in test, with the same
                    ' error numbers and fields.
                    g2ConsultarPorPatenteReturnTypeProduccion = objProduccionConsultarPorPatente.consultarCTGActivosPorPatente(g2ConsultarPorPatenteProduccion)
                    If g2ConsultarPorPatenteReturnTypeProduccion Is Nothing Then
                        blnResultado = False
                        iUltimoNumeroError = 101
                        strUltimoMensajeError = "sin respuesta"
                    Else
                        If ArchivoXMLRecibido <> "" Then
                            Try
                                Dim g2XmlSerializerProducion As New System.Xml.Serialization.XmlSerializer(GetType(g2AFIP.consultarCTGActivosPorPatenteReturnType))
                                Dim g2XmlStreamWriterProducion As New IO.StreamWriter(ArchivoXMLRecibido)
                                g2XmlSerializerProducion.Serialize(g2XmlStreamWriterProducion, g2ConsultarPorPatenteReturnTypeProduccion)
                                g2XmlStreamWriterProducion.Close()
                            Catch ex As Exception
                                strArchivoXMLError = ex.Message
                            End Try
                        End If
                        ' A missing permit array gives False, a count of 0 and an untouched
                        ' ag1Consulta, just as in test.
                        If g2ConsultarPorPatenteReturnTypeProduccion.arrayConsultarCTGActivosPorPatenteResponse Is Nothing Then
                            blnResultado = False
                        Else
                            g1CTGConsultaItemCantidad = g2ConsultarPorPatenteReturnTypeProduccion.arrayConsultarCTGActivosPorPatenteResponse.Length
                            c = g1CTGConsultaItemCantidad - 1
                            ' For example, one permit gives c = 0 and a single entry at index 0.
                            ReDim ag1Consulta(c)
                            For i = 0 To g1CTGConsultaItemCantidad - 1
                                ag1Consulta(i).cartaporte = g2ConsultarPorPatenteReturnTypeProduccion.arrayConsultarCTGActivosPorPatenteResponse(i).cartaPorte
                                ag1Consulta(i).ctg = g2ConsultarPorPatenteReturnTypeProduccion.arrayConsultarCTGActivosPorPatenteResponse(i).ctg
                                ag1Consulta(i).fechaemision = g2ConsultarPorPatenteReturnTypeProduccion.arrayConsultarCTGActivosPorPatenteResponse(i).fechaEmision
                                ag1Consulta(i).fechavencimiento = g2ConsultarPorPatenteReturnTypeProduccion.arrayConsultarCTGActivosPorPatenteResponse(i).fechaVencimiento
                                ag1Consulta(i).pantente = g2ConsultarPorPatenteReturnTypeProduccion.arrayConsultarCTGActivosPorPatenteResponse(i).patente
                                ' The same CType rounding and overflow behaviour applies as in the
                                ' test branch.
                                ag1Consulta(i).pesoneto = CType(g2ConsultarPorPatenteReturnTypeProduccion.arrayConsultarCTGActivosPorPatenteResponse(i).pesoNeto, Long)
                                ag1Consulta(i).usuarioreal = g2ConsultarPorPatenteReturnTypeProduccion.arrayConsultarCTGActivosPorPatenteResponse(i).usuarioReal
                                ag1Consulta(i).usuariosolicitante = g2ConsultarPorPatenteReturnTypeProduccion.arrayConsultarCTGActivosPorPatenteResponse(i).usuarioSolicitante
                            Next
                        End If
                        ' Service errors are read even when the permit array was missing, so a
                        ' False result can come with a filled error list.
                        g1iRespuestaCTGErrorItemCantidad = If(g2ConsultarPorPatenteReturnTypeProduccion.arrayErrores Is Nothing, 0, g2ConsultarPorPatenteReturnTypeProduccion.arrayErrores.Length)
                        c = g1iRespuestaCTGErrorItemCantidad - 1
                        If c >= 0 Then
                            ReDim ag1RespuestaCTGErrores(c)
                            For i = 0 To g1iRespuestaCTGErrorItemCantidad - 1
                                ag1RespuestaCTGErrores(i).descripcion = g2ConsultarPorPatenteReturnTypeProduccion.arrayErrores(i)
                            Next
                        End If

                    End If
                Catch exSap As System.Web.Services.Protocols.SoapException
                    ' As in test, a fault sets no error number, and iUltimoNumeroError stays 0.
                    blnResultado = False
                    gstrErrorMensaje = exSap.Message
                    gstrErrorCodigo = exSap.Code.ToString
                    strUltimoMensajeError = exSap.Message
                Catch ex As Exception
                    ' Unlike 55 and 101, error 7 can be set after some shared fields were already
                    ' filled.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 7
                    blnResultado = False
                End Try

            End If
        End If
        ' This runs after both branches, whatever their outcome, so g1ccNoEspecificar is always
        ' Nothing once the query returns.
        g1ccNoEspecificar = Nothing
        ' blnResultado is False in exactly these cases: error 55, no response (101), a SOAP fault,
        ' any other exception (7), or a missing permit array.
        Return blnResultado
    End Function

    ''' <summary>
    ''' CTG
    ''' </summary>
    Friend Function g4ConsultarCTGActivosPorPatentes(ByVal strCUITRepresentado As String,
                                                     ByVal strPatente As String) As Boolean
        ' This works like g2ConsultarCTGActivosPorPatentes but uses the v40 client types. The flag
        ' is set True once and only ever lowered to False.
        Dim blnResultado As Boolean
        Dim i As Integer
        ' c is reused, first as the bound for ag1Consulta and then for ag1RespuestaCTGErrores.
        Dim c As Integer


        ' Every output is reset before the call, so a failure never leaves values from a previous
        ' query looking current.
        blnResultado = True
        ' This method and g2ConsultarCTGActivosPorPatentes write the same shared fields, so after
        ' a call the values reflect whichever of the two ran last.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        ' These response fields are cleared but never assigned later in this method, so they
        ' always end as 0 or empty.
        g1lRespuestaCTGCartaPorte = 0
        g1lRespuestaCTGCodigoOperacion = 0
        g1lRespuestaCTG = 0
        g1strRespuestaCTGFecha = ""
        g1strRespuestaCTGFechaEmision = ""
        g1strRespuestaCTGVigenciaDesde = ""
        g1strRespuestaCTGVigenciaHasta = ""
        g1iRespuestaCTGControlItemCantidad = 0
        ' ag1Consulta is not reset, so when no permit array arrives its old entries remain and
        ' only this 0 count marks them as stale.
        g1CTGConsultaItemCantidad = 0
        g1iRespuestaCTGErrorItemCantidad = 0
        ' ReDim (0) leaves one empty element. The counts set to 0 above are what say nothing was
        ' returned.
        ReDim ag1RespuestaCTGControles(0)
        ReDim ag1RespuestaCTGErrores(0)

        'consultarCTGActivosPorPatente

        If Modo = modoFiscal.Test Then
            Dim g4AuthTest As New G4Test.authType
            Dim g4ConsultarPorPatenteTest As G4Test.consultarCTGActivosPorPatenteRequestType
            Dim g4ConsultarPorPatenteReturnTypeTest As G4Test.consultarCTGActivosPorPatenteReturnType
            Dim objTestConsultarPorPatente As G4Test.CTGService_v40

            ' If building the credentials fails, the code sets error 55 and never sends the
            ' request.
            Try
                g4AuthTest.cuitRepresentado = strCUITRepresentado
                ' gtoken and gsign are read as they stand, so they must hold current credentials
                ' before this call.
                g4AuthTest.token = gtoken
                g4AuthTest.sign = gsign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                blnResultado = False
            End Try
            ' After error 55 the request is never built or sent.
            If blnResultado Then
                Try
                    g4ConsultarPorPatenteTest = New G4Test.consultarCTGActivosPorPatenteRequestType
                    ' A fresh request and client are created per call, so no proxy or URL setting
                    ' carries over from a previous query.
                    objTestConsultarPorPatente = New G4Test.CTGService_v40
                    With objTestConsultarPorPatente
                        ' The endpoint always comes from g4DireccionServicioTestURL, overriding
                        ' any default in the client type.
                        .Url = g4DireccionServicioTestURL
                        If ProxyUserName = "" Then

                        Else
                            ' The proxy from proxydatos() is applied only when ProxyUserName is
                            ' not empty.
                            .Proxy = proxydatos()
                        End If
                    End With
                    g4ConsultarPorPatenteTest.auth = g4AuthTest
                    ' The plate is passed through unchanged, including an empty value.
                    g4ConsultarPorPatenteTest.patente = strPatente
                    ' The request is written before the call, so it survives a failed call. A
                    ' write error only sets strArchivoXMLError, and an existing file is
                    ' overwritten.
                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim g4XmlSerializerTest As New System.Xml.Serialization.XmlSerializer(GetType(G4Test.consultarCTGActivosPorPatenteRequestType))
                            Dim g4XmlStreamWriterTest As New IO.StreamWriter(ArchivoXMLEnviado)
                            g4XmlSerializerTest.Serialize(g4XmlStreamWriterTest, g4ConsultarPorPatenteTest)
                            ' Close flushes the buffer, so the request file is complete only after
                            ' this line.
                            g4XmlStreamWriterTest.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    g4ConsultarPorPatenteReturnTypeTest = objTestConsultarPorPatente.consultarCTGActivosPorPatente(g4ConsultarPorPatenteTest)
                    ' A call that returns Nothing is reported as error 101.
                    If g4ConsultarPorPatenteReturnTypeTest Is Nothing Then
                        ' Without a response object, neither the response file nor any result
                        ' array is written, and the counts stay 0.
                        blnResultado = False
                        iUltimoNumeroError = 101
                        strUltimoMensajeError = "sin respuesta"
                    Else
                        If ArchivoXMLRecibido <> "" Then
                            Try
                                Dim g4XmlSerializerTest As New System.Xml.Serialization.XmlSerializer(GetType(G4Test.consultarCTGActivosPorPatenteReturnType))
                                Dim g4XmlStreamWriterTest As New IO.StreamWriter(ArchivoXMLRecibido)
                                ' The response is saved before it is read, so the file reflects
                                ' what the service sent even if the copy fails later.
                                g4XmlSerializerTest.Serialize(g4XmlStreamWriterTest, g4ConsultarPorPatenteReturnTypeTest)
                                g4XmlStreamWriterTest.Close()
                            Catch ex As Exception
                                strArchivoXMLError = ex.Message
                            End Try
                        End If
                        ' A missing permit array makes the result False without an error number or
                        ' message. The error list below is still read.
                        If g4ConsultarPorPatenteReturnTypeTest.arrayConsultarCTGActivosPorPatenteResponse Is Nothing Then
                            ' The permit count keeps its 0 from the reset, and ag1Consulta keeps
                            ' its previous contents.
                            blnResultado = False
                        Else
                            ' The count is set before the loop, so a failure during the copy
                            ' leaves it at the full length with only some entries filled.
                            g1CTGConsultaItemCantidad = g4ConsultarPorPatenteReturnTypeTest.arrayConsultarCTGActivosPorPatenteResponse.Length
                            ' For example, 2 permits give c = 1 and entries 0 and 1. An empty
                            ' array gives c = -1, which ReDim turns into an empty array.
                            c = g1CTGConsultaItemCantidad - 1
                            ' ReDim without Preserve drops the earlier contents, leaving only this
                            ' query's entries.
                            ReDim ag1Consulta(c)
                            For i = 0 To g1CTGConsultaItemCantidad - 1
                                ag1Consulta(i).cartaporte = g4ConsultarPorPatenteReturnTypeTest.arrayConsultarCTGActivosPorPatenteResponse(i).cartaPorte
                                ag1Consulta(i).ctg = g4ConsultarPorPatenteReturnTypeTest.arrayConsultarCTGActivosPorPatenteResponse(i).ctg
                                ag1Consulta(i).fechaemision = g4ConsultarPorPatenteReturnTypeTest.arrayConsultarCTGActivosPorPatenteResponse(i).fechaEmision
                                ag1Consulta(i).fechavencimiento = g4ConsultarPorPatenteReturnTypeTest.arrayConsultarCTGActivosPorPatenteResponse(i).fechaVencimiento
                                ag1Consulta(i).pantente = g4ConsultarPorPatenteReturnTypeTest.arrayConsultarCTGActivosPorPatenteResponse(i).patente
                                ' For a fractional pesoNeto, CType rounds halves to even, so 2.5
                                ' becomes 2. An out-of-range value throws and is reported as error
                                ' 7.
                                ag1Consulta(i).pesoneto = CType(g4ConsultarPorPatenteReturnTypeTest.arrayConsultarCTGActivosPorPatenteResponse(i).pesoNeto, Long)
                                ag1Consulta(i).usuarioreal = g4ConsultarPorPatenteReturnTypeTest.arrayConsultarCTGActivosPorPatenteResponse(i).usuarioReal
                                ag1Consulta(i).usuariosolicitante = g4ConsultarPorPatenteReturnTypeTest.arrayConsultarCTGActivosPorPatenteResponse(i).usuarioSolicitante
                            Next
                        End If
                        ' Errors are kept even when the result stays True. Callers need to check
                        ' the error count as well as the return value.
                        g1iRespuestaCTGErrorItemCantidad = If(g4ConsultarPorPatenteReturnTypeTest.arrayErrores Is Nothing, 0, g4ConsultarPorPatenteReturnTypeTest.arrayErrores.Length)
                        ' For example, 3 service errors give c = 2 and entries 0 to 2, while none
                        ' give c = -1.
                        c = g1iRespuestaCTGErrorItemCantidad - 1
                        ' With no errors, the single empty element from the reset is left in
                        ' place.
                        If c >= 0 Then
                            ' This replaces the single element from the reset, so the array length
                            ' matches the error count.
                            ReDim ag1RespuestaCTGErrores(c)
                            For i = 0 To g1iRespuestaCTGErrorItemCantidad - 1
                                ' Only descripcion is filled, holding each service error as is.
                                ag1RespuestaCTGErrores(i).descripcion = g4ConsultarPorPatenteReturnTypeTest.arrayErrores(i)
                            Next
                        End If

                    End If
                Catch exSap As System.Web.Services.Protocols.SoapException
                    ' A fault sets no error number here, so iUltimoNumeroError stays 0 and
                    ' strUltimoMensajeError carries the fault text.
                    blnResultado = False
                    gstrErrorMensaje = exSap.Message
                    ' Code is an XmlQualifiedName, and ToString includes its namespace when one is
                    ' present.
                    gstrErrorCodigo = exSap.Code.ToString
                    strUltimoMensajeError = exSap.Message
                Catch ex As Exception
                    ' Any other failure, including network errors, is reported as error 7.
                    strUltimoMensajeError = ex.Message
                    ' XML file write failures are caught by their own Try blocks and never reach
                    ' this handler.
                    iUltimoNumeroError = 7
                    blnResultado = False
                End Try

            End If
        Else
            'produccion
            Dim g4AuthProduccion As New g4AFIP.authType
            ' The production branch repeats the test steps with the g4AFIP types and
            ' g4DireccionServicioURL. Changes must be mirrored in both.
            Dim g4ConsultarPorPatenteProduccion As g4AFIP.consultarCTGActivosPorPatenteRequestType
            Dim g4ConsultarPorPatenteReturnTypeProduccion As g4AFIP.consultarCTGActivosPorPatenteReturnType
            Dim objProduccionConsultarPorPatente As g4AFIP.CTGService_v40

            ' A failure while building production credentials gives error 55 and skips the call,
            ' as in test.
            Try
                g4AuthProduccion.cuitRepresentado = strCUITRepresentado
                g4AuthProduccion.token = gtoken
                g4AuthProduccion.sign = gsign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                blnResultado = False
            End Try
            If blnResultado Then
                Try
                    g4ConsultarPorPatenteProduccion = New g4AFIP.consultarCTGActivosPorPatenteRequestType
                    objProduccionConsultarPorPatente = New g4AFIP.CTGService_v40
                    With objProduccionConsultarPorPatente
                        ' Besides the g4AFIP types, g4DireccionServicioURL is the only difference
                        ' from the test branch.
                        .Url = g4DireccionServicioURL
                        If ProxyUserName = "" Then

                        Else
                            .Proxy = proxydatos()
                        End If
                    End With
                    g4ConsultarPorPatenteProduccion.auth = g4AuthProduccion
                    g4ConsultarPorPatenteProduccion.patente = strPatente
                    ' Test and production share the same file paths, so each call overwrites the
                    ' files of the previous one in either mode.
                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim g4XmlSerializerProducion As New System.Xml.Serialization.XmlSerializer(GetType(g4AFIP.consultarCTGActivosPorPatenteRequestType))
                            Dim g4XmlStreamWriterProducion As New IO.StreamWriter(ArchivoXMLEnviado)
                            g4XmlSerializerProducion.Serialize(g4XmlStreamWriterProducion, g4ConsultarPorPatenteProduccion)
                            g4XmlStreamWriterProducion.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    ' Faults and other failures from this call go to the same two handlers, with
                    ' the same fields and error numbers as in test.
                    g4ConsultarPorPatenteReturnTypeProduccion = objProduccionConsultarPorPatente.consultarCTGActivosPorPatente(g4ConsultarPorPatenteProduccion)
                    If g4ConsultarPorPatenteReturnTypeProduccion Is Nothing Then
                        blnResultado = False
                        iUltimoNumeroError = 101
                        strUltimoMensajeError = "sin respuesta"
                    Else
                        If ArchivoXMLRecibido <> "" Then
                            Try
                                Dim g4XmlSerializerProducion As New System.Xml.Serialization.XmlSerializer(GetType(g4AFIP.consultarCTGActivosPorPatenteReturnType))
                                Dim g4XmlStreamWriterProducion As New IO.StreamWriter(ArchivoXMLRecibido)
                                g4XmlSerializerProducion.Serialize(g4XmlStreamWriterProducion, g4ConsultarPorPatenteReturnTypeProduccion)
                                g4XmlStreamWriterProducion.Close()
                            Catch ex As Exception
                                strArchivoXMLError = ex.Message
                            End Try
                        End If
                        ' A missing permit array gives False with no error number, and the count
                        ' stays 0.
                        If g4ConsultarPorPatenteReturnTypeProduccion.arrayConsultarCTGActivosPorPatenteResponse Is Nothing Then
                            blnResultado = False
                        Else
                            g1CTGConsultaItemCantidad = g4ConsultarPorPatenteReturnTypeProduccion.arrayConsultarCTGActivosPorPatenteResponse.Length
                            c = g1CTGConsultaItemCantidad - 1
                            ' For example, one permit gives c = 0, so ag1Consulta gets exactly one
                            ' entry.
                            ReDim ag1Consulta(c)
                            For i = 0 To g1CTGConsultaItemCantidad - 1
                                ag1Consulta(i).cartaporte = g4ConsultarPorPatenteReturnTypeProduccion.arrayConsultarCTGActivosPorPatenteResponse(i).cartaPorte
                                ag1Consulta(i).ctg = g4ConsultarPorPatenteReturnTypeProduccion.arrayConsultarCTGActivosPorPatenteResponse(i).ctg
                                ag1Consulta(i).fechaemision = g4ConsultarPorPatenteReturnTypeProduccion.arrayConsultarCTGActivosPorPatenteResponse(i).fechaEmision
                                ag1Consulta(i).fechavencimiento = g4ConsultarPorPatenteReturnTypeProduccion.arrayConsultarCTGActivosPorPatenteResponse(i).fechaVencimiento
                                ag1Consulta(i).pantente = g4ConsultarPorPatenteReturnTypeProduccion.arrayConsultarCTGActivosPorPatenteResponse(i).patente
                                ' The same CType rounding and overflow behaviour applies as in the
                                ' test branch.
                                ag1Consulta(i).pesoneto = CType(g4ConsultarPorPatenteReturnTypeProduccion.arrayConsultarCTGActivosPorPatenteResponse(i).pesoNeto, Long)
                                ag1Consulta(i).usuarioreal = g4ConsultarPorPatenteReturnTypeProduccion.arrayConsultarCTGActivosPorPatenteResponse(i).usuarioReal
                                ag1Consulta(i).usuariosolicitante = g4ConsultarPorPatenteReturnTypeProduccion.arrayConsultarCTGActivosPorPatenteResponse(i).usuarioSolicitante
                            Next
                        End If
                        ' The error list is read even when the permit array was missing, so a
                        ' False result can come with service errors listed.
                        g1iRespuestaCTGErrorItemCantidad = If(g4ConsultarPorPatenteReturnTypeProduccion.arrayErrores Is Nothing, 0, g4ConsultarPorPatenteReturnTypeProduccion.arrayErrores.Length)
                        c = g1iRespuestaCTGErrorItemCantidad - 1
                        If c >= 0 Then
                            ReDim ag1RespuestaCTGErrores(c)
                            For i = 0 To g1iRespuestaCTGErrorItemCantidad - 1
                                ag1RespuestaCTGErrores(i).descripcion = g4ConsultarPorPatenteReturnTypeProduccion.arrayErrores(i)
                            Next
                        End If

                    End If
                Catch exSap As System.Web.Services.Protocols.SoapException
                    ' As in test, no error number is set for a SOAP fault.
                    blnResultado = False
                    gstrErrorMensaje = exSap.Message
                    gstrErrorCodigo = exSap.Code.ToString
                    strUltimoMensajeError = exSap.Message
                Catch ex As Exception
                    ' Error 7 can follow a partial copy, with the permit count already set.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 7
                    blnResultado = False
                End Try

            End If
        End If
        ' This runs after both branches, so g1ccNoEspecificar is Nothing whatever the outcome.
        g1ccNoEspecificar = Nothing
        ' The result is False only for error 55, no response (101), a SOAP fault, any other
        ' exception (7), or a missing permit array.
        Return blnResultado
    End Function

    ''' <summary>
    ''' There is no As clause, so the declared return type is Object. The value is whatever
    ''' gConsultarDetalleCTG returns for the same arguments.
    ''' </summary>
    Function g1ConsultarDetalleCTG(ByVal strCUITRepresentado As String,
                                        ByVal strCTG As String)
        ' Unlike the two queries above, this method resets no shared fields itself and passes both
        ' arguments through unchanged.
        Return gConsultarDetalleCTG(strCUITRepresentado, strCTG)
    End Function
End Class
