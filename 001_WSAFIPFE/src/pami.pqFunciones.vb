' Calls a PAMI web service through the generated proxy types in WSAFIPFE.sPamiTest and
' WSAFIPFE.sPami. It can send or cancel transactions and query operators or the electronic catalog
' by GLN. Each function clears the shared error and reply fields, picks a proxy by Modo and calls
' it with Usuario, Password, TUsuario and TPassword. It can optionally write the XML to
' ArchivoXMLEnviado or ArchivoXMLRecibido, then copies the reply into apqErrores and
' apqTransacciones. apqTransacciones is both input and output: callers fill it before a call, and
' the query functions overwrite it with their results. The Boolean only says whether a reply
' arrived without an exception.
Imports System.Xml
Imports System.Xml.Serialization
Imports System.IO

Partial Public Class pami

    ' Items de Error

#Region "Funciones"

    '' <summary>
    ' pqEnviarTransaccion
    ' Crea la transaccion.
    '' </summary>
    '' <returns>Creacion OK: pqErrorItemCantidad = 0  | Creacon Error: pqErrorItemCantidad >= 1</returns>
    Public Function pqEnviarTransaccion() As Boolean
        ' The result stays True unless an exception is caught or no reply object comes back.
        ' Errors that the service returns leave it True and are counted in ipqErrorItemCantidad
        ' instead.
        Dim blnResultado As Boolean = True
        Dim i As Integer = 0

        ' Clears the error state of any previous call, so afterwards these fields describe only
        ' this call.
        iUltimoNumeroError = 0
        strUltimoMensajeError = ""

        ' ReDim apqErrores(0) leaves one default entry while the count is 0, so readers must go by
        ' ipqErrorItemCantidad rather than by the array length.
        ipqErrorItemCantidad = 0
        ReDim apqErrores(0)

        ' The reply fields are reset too, so an empty code and False remain when the reply lacks
        ' them.
        strpqRespuestaCodigoTransaccion = ""
        ipqRespuestaResultado = False

        ' Sending happens only in the test/homologation mode. In any other mode the whole block is
        ' skipped and the method returns True with all fields just cleared.
        If Modo = WSAFIPFE.rTipoAmbiente.iTestHomologacion Then
            Try
                ' One DTO is built per loaded item: with pqTransaccionItemCantidad = 3 the array
                ' is DTO(0..2), and with 0 it is Dim DTO(-1), an empty array.
                Dim DTO(pqTransaccionItemCantidad - 1) As WSAFIPFE.sPamiTest.transaccionDTO
                For i = 0 To pqTransaccionItemCantidad - 1
                    pqIndiceItem = i

                    DTO(i) = New WSAFIPFE.sPamiTest.transaccionDTO
                    ' Each item is copied field by field from the caller's apqTransacciones entry
                    ' into the proxy DTO. The array must hold at least pqTransaccionItemCantidad
                    ' entries, or the index throws and the Catch records error 1.
                    DTO(i).cod_producto = apqTransacciones(i).cod_producto
                    DTO(i).d_dominio_semi = apqTransacciones(i).d_dominio_semi
                    DTO(i).d_dominio_tractor = apqTransacciones(i).d_dominio_tractor
                    DTO(i).djai = apqTransacciones(i).djai
                    DTO(i).doc_despacho_plaza = apqTransacciones(i).doc_despacho_plaza
                    DTO(i).doc_permiso_embarque = apqTransacciones(i).doc_permiso_embarque
                    DTO(i).f_operacion = apqTransacciones(i).f_operacion
                    DTO(i).gln_destino = apqTransacciones(i).gln_destino
                    DTO(i).gln_origen = apqTransacciones(i).gln_origen
                    DTO(i).id_evento = apqTransacciones(i).id_evento
                    ' Names differ between the local item and the DTO here:
                    ' id_paso_frontera_egreso feeds id_paso_frontera, and further down n_cert_rnpq
                    ' feeds n_cert_impo_expo.
                    DTO(i).id_paso_frontera = apqTransacciones(i).id_paso_frontera_egreso
                    DTO(i).id_tipo_documento = apqTransacciones(i).id_tipo_documento
                    DTO(i).id_tipo_documento_operacion = apqTransacciones(i).id_tipo_documento_operacion
                    DTO(i).id_tipo_transporte = apqTransacciones(i).id_tipo_transporte
                    DTO(i).m_calidad_analitica = apqTransacciones(i).m_calidad_analitica
                    DTO(i).m_entrega_parcial = apqTransacciones(i).m_entrega_parcial
                    DTO(i).n_cantidad = apqTransacciones(i).n_cantidad
                    DTO(i).n_cert_impo_expo = apqTransacciones(i).n_cert_rnpq
                    DTO(i).n_documento = apqTransacciones(i).n_documento
                    DTO(i).n_documento_operacion = apqTransacciones(i).n_documento_operacion
                    DTO(i).id_tipo_transporte = apqTransacciones(i).id_tipo_transporte

                    ' XmlSerializer leaves out a value-type member whose matching ...Specified
                    ' flag is False, so these flags decide which optional ids are sent. The local
                    ' ...No flags have the opposite sense: setting id_eventoNo = True leaves
                    ' id_evento out of the request.
                    DTO(i).id_eventoSpecified = Not apqTransacciones(i).id_eventoNo
                    DTO(i).id_paso_fronteraSpecified = Not apqTransacciones(i).id_paso_frontera_egresoNo
                    DTO(i).id_tipo_documento_operacionSpecified = Not apqTransacciones(i).id_tipo_documento_operacionNo
                    DTO(i).id_tipo_documentoSpecified = Not apqTransacciones(i).id_tipo_documentoNo
                    DTO(i).id_tipo_documento_operacionSpecified = Not apqTransacciones(i).id_tipo_documento_operacionNo
                    DTO(i).id_tipo_transporteSpecified = Not apqTransacciones(i).id_tipo_transporteNo

                Next i

                ' A new proxy object is created for every call.
                Dim pamiTest As pamiTest = New pamiTest()
                Dim SoapResponse As WSAFIPFE.sPamiTest.saveTransaccionesResponse

                ' The request dump is optional. Any failure while writing it only sets
                ' strArchivoXMLError, and the send still goes ahead. Only DTO(0) is serialized, so
                ' with several items the file shows just the first, and with an empty array the
                ' index error is caught here as well.
                If ArchivoXMLEnviado <> "" Then
                    Try
                        Dim extraTypes(0) As Type
                        extraTypes(0) = GetType(WSAFIPFE.sPamiTest.transaccionDTO)

                        '  Serializing an object to XML
                        Dim xmlSerializer As New XmlSerializer(GetType(WSAFIPFE.sPamiTest.transaccionDTO))
                        ' A StreamWriter opened on a path creates or overwrites the file, and the
                        ' Using block closes it even when Serialize throws.
                        Using writer As New StreamWriter(ArchivoXMLEnviado)
                            xmlSerializer.Serialize(writer, DTO(0))
                        End Using
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If

                ' The whole DTO array goes in one call, together with the four credential values
                ' held by the class.
                SoapResponse = pamiTest.SendTransaccion(DTO, Usuario, Password, TUsuario, TPassword)

                ' The reply is written to ArchivoXMLRecibido, replacing any earlier file, before
                ' any check on it. The file therefore exists even for a reply that is later
                ' treated as a failure, and write errors again only set strArchivoXMLError.
                If ArchivoXMLRecibido <> "" Then
                    Try
                        '  Serializing an object to XML
                        Dim xmlSerializer As New XmlSerializer(GetType(WSAFIPFE.sPamiTest.saveTransaccionesResponse))
                        Dim writer As New StreamWriter(ArchivoXMLRecibido)

                        xmlSerializer.Serialize(writer, SoapResponse)
                        writer.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If

                ' Getting no reply object at all counts as a failure; the GoTo leaves the Try and
                ' jumps straight to the return.
                If SoapResponse Is Nothing Then
                    blnResultado = False
                    GoTo Finally1
                End If

                ' A reply without a return body ends processing with the result still True and the
                ' code empty, unlike cancellation, which returns False in this case.
                If SoapResponse.return Is Nothing Then
                    Exit Try
                End If


                ' The transaction code is copied before any check on the result or errors, so it
                ' is available even when errors follow.
                Me.strpqRespuestaCodigoTransaccion = SoapResponse.return.codigoTransaccion

                ' resultado is taken only when the reply marks it as present; otherwise
                ' ipqRespuestaResultado keeps the False set on entry.
                If SoapResponse.return.resultadoSpecified Then
                    Me.ipqRespuestaResultado = SoapResponse.return.resultado
                End If

                If SoapResponse.return.errores Is Nothing Then
                    Exit Try
                End If

                ' ReDim without Preserve throws away the placeholder entry. With 2 errors the
                ' count is 2 and the array is apqErrores(0..1); an empty errores list gives a
                ' count of 0 and an empty array.
                Me.ipqErrorItemCantidad = SoapResponse.return.errores.Length
                ReDim Me.apqErrores(Me.ipqErrorItemCantidad - 1)
                For i = 0 To SoapResponse.return.errores.Length - 1
                    ' Each service error carries a code and a description, copied one to one.
                    Me.apqErrores(i).codigo = SoapResponse.return.errores(i)._c_error
                    Me.apqErrores(i).descripcion = SoapResponse.return.errores(i)._d_error
                Next
            Catch ex As Exception
                ' Any exception, whether from building the DTOs, the call or reading the reply,
                ' gives False with error number 1 and the exception text.
                blnResultado = False
                Me.iUltimoNumeroError = 1
                Me.strUltimoMensajeError = ex.Message
            End Try
        End If
' This is a plain label, not a Finally block. It is the target of the GoTo for a missing reply and
' is also reached normally after the If.
Finally1:
        Return blnResultado
    End Function


    '' <summary>
    ' pqCancelarTransaccion
    ' Generar la Transaccion de Cancelacion de PAMI.
    '' </summary>
    '' <param name="IdTransaccion">Codigo de Identificacion de Transacciones (integer 15 digitos)</param>
    '' <returns>Creacion OK: pqErrorItemCantidad = 0  | Creacon Error: pqErrorItemCantidad >= 1</returns>
    Public Function pqCancelarTransaccion(ByVal idTransaccion As String) As Boolean
        Dim blnResultado As Boolean = True
        Dim i As Integer = 0

        iUltimoNumeroError = 0
        strUltimoMensajeError = ""

        ipqErrorItemCantidad = 0
        ReDim apqErrores(0)

        strpqRespuestaCodigoTransaccion = ""
        ipqRespuestaResultado = False
        ' As with sending, cancellation runs only in test/homologation mode; other modes return
        ' True without making a call.
        If Modo = WSAFIPFE.rTipoAmbiente.iTestHomologacion Then

            Try
                Dim pamiTest = New pamiTest()

                ' An empty id becomes "0" so CLng gets a number: "" gives 0, and "123456789012345"
                ' gives 123456789012345, which fits in Int64. Text that is not numeric makes CLng
                ' throw, and the Catch records that as error 2.
                If idTransaccion = "" Then
                    idTransaccion = "0"
                End If
                Dim valor As Int64 = CLng(idTransaccion)

                Dim SoapResponse As WSAFIPFE.sPamiTest.sendCancelaTransacResponse
                SoapResponse = pamiTest.SendCancelacTransac(valor, Usuario, Password, TUsuario, TPassword)

                ' No request dump is made for cancellation; only the reply is written, and a write
                ' failure only sets strArchivoXMLError.
                If ArchivoXMLRecibido <> "" Then
                    Try
                        '  Serializing an object to XML
                        Dim xmlSerializer As New XmlSerializer(GetType(WSAFIPFE.sPamiTest.sendCancelaTransacResponse))
                        Dim writer As New StreamWriter(ArchivoXMLRecibido)

                        xmlSerializer.Serialize(writer, SoapResponse)
                        writer.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If

                ' A missing reply object gives False and skips straight to the return.
                If SoapResponse Is Nothing Then
                    blnResultado = False
                    GoTo Finally1
                End If

                ' Here a reply without a return body makes the result False, while the send method
                ' keeps True in the same case.
                If SoapResponse.return Is Nothing Then
                    blnResultado = False
                    Exit Try
                End If

                ' The code is stored even when resultado is absent or errors follow.
                Me.strpqRespuestaCodigoTransaccion = SoapResponse.return.codigoTransaccion

                If SoapResponse.return.resultadoSpecified Then
                    Me.ipqRespuestaResultado = SoapResponse.return.resultado
                End If

                If SoapResponse.return.errores Is Nothing Then
                    Exit Try
                End If


                Me.ipqErrorItemCantidad = SoapResponse.return.errores.Length
                ReDim Me.apqErrores(Me.ipqErrorItemCantidad - 1)
                For i = 0 To SoapResponse.return.errores.Length - 1
                    Me.apqErrores(i).codigo = SoapResponse.return.errores(i)._c_error
                    Me.apqErrores(i).descripcion = SoapResponse.return.errores(i)._d_error
                Next
            Catch ex As Exception
                blnResultado = False
                ' Error number 2 marks a failure in cancellation; the other functions here use 1.
                Me.iUltimoNumeroError = 2
                Me.strUltimoMensajeError = ex.Message
            End Try
        End If
Finally1:
        Return blnResultado
    End Function


    '' <summary>
    ' pqGetOperadores
    '' </summary>
    Public Function pqGetOperadores() As Boolean
        Dim blnResultado As Boolean = True
        Dim i As Integer = 0

        iUltimoNumeroError = 0
        strUltimoMensajeError = ""

        ipqErrorItemCantidad = 0
        ' The query functions also clear the page count and the service error flag, which only
        ' they fill.
        ipqCantPaginas = 0
        ipqHayError = False
        ReDim apqErrores(0)

        strpqRespuestaCodigoTransaccion = ""
        ipqRespuestaResultado = False
        ' Unlike send and cancel, the query functions also have a branch for the non-test mode,
        ' which uses the pqpami proxy and the sPami types with the same mapping.
        If Modo = WSAFIPFE.rTipoAmbiente.iTestHomologacion Then
            Try
                Dim pamiTest = New pamiTest()

                Dim SoapResponse As WSAFIPFE.sPamiTest.getOperadoresResponse
                ' The first entry of apqTransacciones is sent as the query, so callers must set
                ' apqTransacciones(0) first. An empty array makes this index throw, which ends in
                ' error 1.
                SoapResponse = pamiTest.getOperadores(apqTransacciones(0), Usuario, Password, TUsuario, TPassword)
                ' The count is zeroed right after the call. If the reply has no operators, the
                ' count reads 0 even though apqTransacciones still holds its earlier entries.
                pqTransaccionItemCantidad = 0

                If ArchivoXMLRecibido <> "" Then
                    Try
                        '  Serializing an object to XML
                        Dim xmlSerializer As New XmlSerializer(GetType(WSAFIPFE.sPamiTest.getOperadoresResponse))
                        Dim writer As New StreamWriter(ArchivoXMLRecibido)

                        xmlSerializer.Serialize(writer, SoapResponse)
                        writer.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If

                If SoapResponse Is Nothing Then
                    blnResultado = False
                    GoTo Finally1
                End If

                ' A reply without a return body keeps the result True and leaves the page count,
                ' error flag and lists at their cleared values.
                If SoapResponse.return Is Nothing Then
                    Exit Try
                End If

                ' pqCantPaginas
                If Not SoapResponse.return.cantPaginasSpecified Then
                    ' When the reply does not mark cantPaginas as present the page count is 0;
                    ' otherwise the value is converted with CInt.
                    ipqCantPaginas = 0
                Else
                    ipqCantPaginas = CInt(SoapResponse.return.cantPaginas)
                End If

                ' pqHayError
                If Not SoapResponse.return.hayErrorSpecified Then
                    ' hayError follows the same pattern, and an absent value means False.
                    ipqHayError = False
                Else
                    ipqHayError = SoapResponse.return.hayError
                End If

                ' pqErrorItemCantidad y pqErrorItem
                If SoapResponse.return.errores Is Nothing Then
                    ipqErrorItemCantidad = 0
                Else
                    ' In this reply each errores element is a single value, so it is stored in
                    ' both codigo and descripcion; the catalog query instead reads _c_error and
                    ' _d_error.
                    ipqErrorItemCantidad = SoapResponse.return.errores.Length
                    ReDim apqErrores(ipqErrorItemCantidad - 1)
                    For i = 0 To ipqErrorItemCantidad - 1
                        apqErrores(i).codigo = SoapResponse.return.errores(i)
                        apqErrores(i).descripcion = SoapResponse.return.errores(i)
                    Next
                End If

                ' pqTransaccionItemCantidad y pqTransaccionItem
                If SoapResponse.return.operadores Is Nothing Then
                Else
                    ' The operators replace the transaction list. ReDim without Preserve drops the
                    ' query entry, so apqTransacciones(0) is no longer the filter passed in and
                    ' must be set again before another query. Three operators give
                    ' pqTransaccionItemCantidad = 3 and apqTransacciones(0..2).
                    pqTransaccionItemCantidad = SoapResponse.return.operadores.Length
                    ReDim apqTransacciones(pqTransaccionItemCantidad - 1)
                    For i = 0 To pqTransaccionItemCantidad - 1
                        apqTransacciones(i).cuit = SoapResponse.return.operadores(i).cuit
                        ' The reply's estadoDescripcion goes into the local field spelled
                        ' estadodescrpcion, and rnpq goes into RNQP further down.
                        apqTransacciones(i).estadodescrpcion = SoapResponse.return.operadores(i).estadoDescripcion
                        apqTransacciones(i).fechavigencia = SoapResponse.return.operadores(i).fechaVigencia
                        ' inscripto is taken from the reply's incripto only when that value is
                        ' flagged as present; otherwise it is set to 0.
                        If SoapResponse.return.operadores(i).incriptoSpecified Then
                            apqTransacciones(i).inscripto = SoapResponse.return.operadores(i).incripto
                        Else
                            apqTransacciones(i).inscripto = 0
                        End If
                        apqTransacciones(i).razonsocial = SoapResponse.return.operadores(i).razonSocial
                        apqTransacciones(i).RNQP = SoapResponse.return.operadores(i).rnpq
                    Next
                End If
            Catch ex As Exception
                blnResultado = False
                Me.iUltimoNumeroError = 1
                Me.strUltimoMensajeError = ex.Message
            End Try
        Else
            ' This production branch repeats the steps above with the pqpami proxy and the sPami
            ' response type.
            Try
                Dim pami As pqpami = New pqpami()

                Dim SoapResponse As WSAFIPFE.sPami.getOperadoresResponse
                ' The same precondition holds: apqTransacciones(0) holds the query.
                SoapResponse = pami.getOperadores(apqTransacciones(0), Usuario, Password, TUsuario, TPassword)
                pqTransaccionItemCantidad = 0

                If ArchivoXMLRecibido <> "" Then
                    Try
                        '  Serializing an object to XML
                        Dim xmlSerializer As New XmlSerializer(GetType(WSAFIPFE.sPami.getOperadoresResponse))
                        Dim writer As New StreamWriter(ArchivoXMLRecibido)

                        xmlSerializer.Serialize(writer, SoapResponse)
                        writer.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If

                If SoapResponse Is Nothing Then
                    blnResultado = False
                    GoTo Finally1
                End If

                If SoapResponse.return Is Nothing Then
                    Exit Try
                End If

                ' pqCantPaginas
                If Not SoapResponse.return.cantPaginasSpecified Then
                    ipqCantPaginas = 0
                Else
                    ipqCantPaginas = CInt(SoapResponse.return.cantPaginas)
                End If

                ' pqHayError
                If Not SoapResponse.return.hayErrorSpecified Then
                    ipqHayError = False
                Else
                    ipqHayError = SoapResponse.return.hayError
                End If

                ' pqErrorItemCantidad y pqErrorItem
                If SoapResponse.return.errores Is Nothing Then
                    ipqErrorItemCantidad = 0
                Else
                    ' The error mapping is the same single-value one as in the test branch.
                    ipqErrorItemCantidad = SoapResponse.return.errores.Length
                    ReDim apqErrores(ipqErrorItemCantidad - 1)
                    For i = 0 To ipqErrorItemCantidad - 1
                        apqErrores(i).codigo = SoapResponse.return.errores(i)
                        apqErrores(i).descripcion = SoapResponse.return.errores(i)
                    Next
                End If

                ' pqTransaccionItemCantidad y pqTransaccionItem
                If SoapResponse.return.operadores Is Nothing Then
                Else
                    ' apqTransacciones is overwritten with the operator list, exactly as in the
                    ' test branch.
                    pqTransaccionItemCantidad = SoapResponse.return.operadores.Length
                    ReDim apqTransacciones(pqTransaccionItemCantidad - 1)
                    For i = 0 To pqTransaccionItemCantidad - 1
                        apqTransacciones(i).cuit = SoapResponse.return.operadores(i).cuit
                        apqTransacciones(i).estadodescrpcion = SoapResponse.return.operadores(i).estadoDescripcion
                        apqTransacciones(i).fechavigencia = SoapResponse.return.operadores(i).fechaVigencia
                        If SoapResponse.return.operadores(i).incriptoSpecified Then
                            apqTransacciones(i).inscripto = SoapResponse.return.operadores(i).incripto
                        Else
                            apqTransacciones(i).inscripto = 0
                        End If
                        apqTransacciones(i).razonsocial = SoapResponse.return.operadores(i).razonSocial
                        apqTransacciones(i).RNQP = SoapResponse.return.operadores(i).rnpq
                    Next
                End If
            Catch ex As Exception
                ' Failures here also report error number 1, so the number alone does not tell
                ' which branch failed.
                blnResultado = False
                Me.iUltimoNumeroError = 1
                Me.strUltimoMensajeError = ex.Message
            End Try
        End If
Finally1:
        Return blnResultado
    End Function


    '' <summary>
    ' pqgetCatalogoElectronicoByGLN
    '' </summary>
    Public Function pqgetCatalogoElectronicoByGLN() As Boolean
        Dim blnResultado As Boolean = True
        Dim i As Integer = 0

        iUltimoNumeroError = 0
        strUltimoMensajeError = ""

        ipqErrorItemCantidad = 0
        ipqCantPaginas = 0
        ipqHayError = False
        ReDim apqErrores(0)

        strpqRespuestaCodigoTransaccion = ""
        ipqRespuestaResultado = False
        ' The branch on Modo matches the operator query; both branches fill the same fields.
        If Modo = WSAFIPFE.rTipoAmbiente.iTestHomologacion Then
            Try
                Dim pamiTest = New pamiTest()

                Dim SoapResponse As WSAFIPFE.sPamiTest.getCatalogoElectronicoByGLNResponse
                ' The first transaction entry again serves as the query sent to the service.
                SoapResponse = pamiTest.getCatalogoElectronicoByGLN(apqTransacciones(0), Usuario, Password, TUsuario, TPassword)
                pqTransaccionItemCantidad = 0

                If ArchivoXMLRecibido <> "" Then
                    Try
                        '  Serializing an object to XML
                        Dim xmlSerializer As New XmlSerializer(GetType(WSAFIPFE.sPamiTest.getCatalogoElectronicoByGLNResponse))
                        Dim writer As New StreamWriter(ArchivoXMLRecibido)

                        xmlSerializer.Serialize(writer, SoapResponse)
                        writer.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If

                If SoapResponse Is Nothing Then
                    blnResultado = False
                    GoTo Finally1
                End If

                If SoapResponse.return Is Nothing Then
                    Exit Try
                End If

                ' pqCantPaginas
                If Not SoapResponse.return.cantPaginasSpecified Then
                    ipqCantPaginas = 0
                Else
                    ipqCantPaginas = CInt(SoapResponse.return.cantPaginas)
                End If

                ' pqHayError
                If Not SoapResponse.return.hay_errorSpecified Then
                    ' This response names the flag hay_error rather than hayError.
                    ipqHayError = False
                Else
                    ipqHayError = SoapResponse.return.hay_error
                End If

                ' pqErrorItemCantidad y pqErrorItem
                If SoapResponse.return.errores Is Nothing Then
                    ipqErrorItemCantidad = 0
                Else
                    ipqErrorItemCantidad = SoapResponse.return.errores.Length
                    ReDim apqErrores(ipqErrorItemCantidad - 1)
                    For i = 0 To ipqErrorItemCantidad - 1
                        ' Catalog errors are structured, so the code and the description are
                        ' copied separately.
                        apqErrores(i).codigo = SoapResponse.return.errores(i)._c_error
                        apqErrores(i).descripcion = SoapResponse.return.errores(i)._d_error
                    Next
                End If

                ' pqTransaccionItemCantidad y pqTransaccionItem
                If SoapResponse.return.list Is Nothing Then
                Else
                    ' Each catalog entry replaces apqTransacciones, reusing the request-shaped
                    ' fields to hold its data.
                    pqTransaccionItemCantidad = SoapResponse.return.list.Length
                    ReDim apqTransacciones(pqTransaccionItemCantidad - 1)
                    For i = 0 To pqTransaccionItemCantidad - 1
                        apqTransacciones(i).codigo_postal = SoapResponse.return.list(i).codigo_postal
                        apqTransacciones(i).cuit = SoapResponse.return.list(i).cuit
                        apqTransacciones(i).departamento = SoapResponse.return.list(i).departamento
                        apqTransacciones(i).direccion = SoapResponse.return.list(i).direccion
                        apqTransacciones(i).email = SoapResponse.return.list(i).email
                        apqTransacciones(i).entre_calle_1 = SoapResponse.return.list(i).entre_calle_1
                        apqTransacciones(i).entre_calle_2 = SoapResponse.return.list(i).entre_calle_2
                        apqTransacciones(i).fecha_alta = SoapResponse.return.list(i).fecha_alta
                        apqTransacciones(i).fecha_baja = SoapResponse.return.list(i).fecha_baja
                        apqTransacciones(i).fecha_mod = SoapResponse.return.list(i).fecha_mod
                        ' The entry's gln is stored in gln_origen and gln_principal in
                        ' gln_destino. After this call those two fields therefore hold the entry's
                        ' gln values, not the origin and destination of a transaction.
                        apqTransacciones(i).gln_origen = SoapResponse.return.list(i).gln
                        apqTransacciones(i).gln_destino = SoapResponse.return.list(i).gln_principal
                        apqTransacciones(i).idlocalidad = SoapResponse.return.list(i).id_localidad
                        apqTransacciones(i).idprovincia = SoapResponse.return.list(i).id_provincia
                        apqTransacciones(i).idtipoagente = SoapResponse.return.list(i).id_tipo_agente
                        apqTransacciones(i).nombre_localidad = SoapResponse.return.list(i).nombre_localidad
                        apqTransacciones(i).nombre_provincia = SoapResponse.return.list(i).nombre_provincia
                        apqTransacciones(i).nombre_tipo_agente = SoapResponse.return.list(i).nombre_tipo_agente
                        apqTransacciones(i).numero = SoapResponse.return.list(i).numero
                        apqTransacciones(i).piso = SoapResponse.return.list(i).piso
                        ' razon_social goes into razonsocial, the same field the operator query
                        ' fills from razonSocial.
                        apqTransacciones(i).razonsocial = SoapResponse.return.list(i).razon_social
                        apqTransacciones(i).razon_social_principal = SoapResponse.return.list(i).razon_social_principal
                        apqTransacciones(i).RNQP = SoapResponse.return.list(i).rnpq
                        apqTransacciones(i).telefono = SoapResponse.return.list(i).telefono
                    Next
                End If
            Catch ex As Exception
                blnResultado = False
                Me.iUltimoNumeroError = 1
                Me.strUltimoMensajeError = ex.Message
            End Try
        Else
            ' This production branch uses the pqpami proxy and the sPami catalog response with the
            ' same mapping as the test branch.
            Try
                Dim pami As pqpami = New pqpami()

                Dim SoapResponse As WSAFIPFE.sPami.getCatalogoElectronicoByGLNResponse
                ' apqTransacciones(0) must again hold the query before this call.
                SoapResponse = pami.getCatalogoElectronicoByGLN(apqTransacciones(0), Usuario, Password, TUsuario, TPassword)
                pqTransaccionItemCantidad = 0

                If ArchivoXMLRecibido <> "" Then
                    Try
                        '  Serializing an object to XML
                        Dim xmlSerializer As New XmlSerializer(GetType(WSAFIPFE.sPami.getCatalogoElectronicoByGLNResponse))
                        Dim writer As New StreamWriter(ArchivoXMLRecibido)

                        xmlSerializer.Serialize(writer, SoapResponse)
                        writer.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If

                If SoapResponse Is Nothing Then
                    blnResultado = False
                    GoTo Finally1
                End If

                If SoapResponse.return Is Nothing Then
                    Exit Try
                End If

                ' pqCantPaginas
                If Not SoapResponse.return.cantPaginasSpecified Then
                    ipqCantPaginas = 0
                Else
                    ipqCantPaginas = CInt(SoapResponse.return.cantPaginas)
                End If

                ' pqHayError
                If Not SoapResponse.return.hay_errorSpecified Then
                    ipqHayError = False
                Else
                    ipqHayError = SoapResponse.return.hay_error
                End If

                ' pqErrorItemCantidad y pqErrorItem
                If SoapResponse.return.errores Is Nothing Then
                    ipqErrorItemCantidad = 0
                Else
                    ipqErrorItemCantidad = SoapResponse.return.errores.Length
                    ReDim apqErrores(ipqErrorItemCantidad - 1)
                    For i = 0 To ipqErrorItemCantidad - 1
                        apqErrores(i).codigo = SoapResponse.return.errores(i)._c_error
                        apqErrores(i).descripcion = SoapResponse.return.errores(i)._d_error
                    Next
                End If

                ' pqTransaccionItemCantidad y pqTransaccionItem
                If SoapResponse.return.list Is Nothing Then
                Else
                    ' As in the test branch, the catalog list overwrites apqTransacciones and sets
                    ' the count to its length.
                    pqTransaccionItemCantidad = SoapResponse.return.list.Length
                    ReDim apqTransacciones(pqTransaccionItemCantidad - 1)
                    For i = 0 To pqTransaccionItemCantidad - 1
                        apqTransacciones(i).codigo_postal = SoapResponse.return.list(i).codigo_postal
                        apqTransacciones(i).cuit = SoapResponse.return.list(i).cuit
                        apqTransacciones(i).departamento = SoapResponse.return.list(i).departamento
                        apqTransacciones(i).direccion = SoapResponse.return.list(i).direccion
                        apqTransacciones(i).email = SoapResponse.return.list(i).email
                        apqTransacciones(i).entre_calle_1 = SoapResponse.return.list(i).entre_calle_1
                        apqTransacciones(i).entre_calle_2 = SoapResponse.return.list(i).entre_calle_2
                        apqTransacciones(i).fecha_alta = SoapResponse.return.list(i).fecha_alta
                        apqTransacciones(i).fecha_baja = SoapResponse.return.list(i).fecha_baja
                        apqTransacciones(i).fecha_mod = SoapResponse.return.list(i).fecha_mod
                        apqTransacciones(i).gln_origen = SoapResponse.return.list(i).gln
                        apqTransacciones(i).gln_destino = SoapResponse.return.list(i).gln_principal
                        apqTransacciones(i).idlocalidad = SoapResponse.return.list(i).id_localidad
                        apqTransacciones(i).idprovincia = SoapResponse.return.list(i).id_provincia
                        apqTransacciones(i).idtipoagente = SoapResponse.return.list(i).id_tipo_agente
                        apqTransacciones(i).nombre_localidad = SoapResponse.return.list(i).nombre_localidad
                        apqTransacciones(i).nombre_provincia = SoapResponse.return.list(i).nombre_provincia
                        apqTransacciones(i).nombre_tipo_agente = SoapResponse.return.list(i).nombre_tipo_agente
                        apqTransacciones(i).numero = SoapResponse.return.list(i).numero
                        apqTransacciones(i).piso = SoapResponse.return.list(i).piso
                        apqTransacciones(i).razonsocial = SoapResponse.return.list(i).razon_social
                        apqTransacciones(i).razon_social_principal = SoapResponse.return.list(i).razon_social_principal
                        apqTransacciones(i).RNQP = SoapResponse.return.list(i).rnpq
                        apqTransacciones(i).telefono = SoapResponse.return.list(i).telefono
                    Next
                End If
            Catch ex As Exception
                ' Any exception in the production branch also gives False with error number 1.
                blnResultado = False
                Me.iUltimoNumeroError = 1
                Me.strUltimoMensajeError = ex.Message
            End Try
        End If
Finally1:
        Return blnResultado
    End Function



#End Region
End Class
