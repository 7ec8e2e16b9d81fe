' Sends batches of records held in the pami object's shared arrays to two web services, each with
' a test client and a production client, and copies each reply back into result fields on the
' object. Both methods follow the same path. They reset the error and reply fields, then pick the
' test client when Modo is 0; otherwise they first check the license against the first record's
' date. Each record is copied into the service's DTO type, the first DTO and the reply are
' optionally written as XML files, the service is called, and the transaction code, result flag
' and error list are unpacked. Callers fill the record array and its count before calling, and
' read the reply fields once the call returns.
Imports System.Xml.Serialization
Imports System.ServiceModel

Imports System.IO
Imports System.Security.Cryptography.X509Certificates
Imports System.Web.Services.Protocols
Imports System.Security.Permissions
Imports MySql.Data.MySqlClient
Imports System.Web
Imports System.Web.Security

Partial Public Class pami

    ''' <summary>
    ''' Returns True unless the reply is Nothing, an exception is caught, or the license check
    ''' fails. A True result alone does not say the service accepted the records; that is carried by
    ''' isRespuestaResultado and asErrores.
    ''' </summary>
    Friend Function vSaveTransaccion() As Boolean

        ' Starting at True and switching to False only on the failure paths means a reply whose
        ' Return is Nothing still counts as success.
        vSaveTransaccion = True

        Dim indice As Integer = 0
        ' Clearing these shared fields first keeps values left by an earlier call from being read
        ' as this call's outcome.
        iUltimoNumeroError = 0
        strUltimoMensajeError = ""

        isErrorItemCantidad = 0
        ' ReDim to -1 leaves an empty array of Length 0, so a loop over asErrores runs zero times
        ' when the service reports no errors.
        ReDim asErrores(-1)

        strsRespuestaCodigoTransaccion = ""
        ' Stays False unless the reply marks resultado as specified.
        isRespuestaResultado = False

        ' Modo 0 uses the vsenasatest types and skips the license check. Any other value uses the
        ' vsenasa types, and only after the license test in the Else branch passes.
        If Modo = 0 Then

            Try

                ' Sized from sTransaccionItemCantidad, not from asTransacciones.Length. A count of
                ' 0 gives an empty array. A count larger than asTransacciones makes the copy loop
                ' throw, which the outer Catch turns into error 1.
                Dim aWSTransacciones(sTransaccionItemCantidad - 1) As vsenasatest.transaccionSenasaDTO

                For indice = 0 To sTransaccionItemCantidad - 1
                    ' sIndiceItem holds the index being copied, so when an exception stops the
                    ' loop it still names that item.
                    sIndiceItem = indice
                    aWSTransacciones(indice) = New vsenasatest.transaccionSenasaDTO
                    aWSTransacciones(indice).apellidoNombres = asTransacciones(indice).apellidoNombres
                    aWSTransacciones(indice).cod_producto = asTransacciones(indice).cod_producto
                    aWSTransacciones(indice).cuit = asTransacciones(indice).cuit
                    aWSTransacciones(indice).direccion = asTransacciones(indice).direccion
                    aWSTransacciones(indice).en_transporte = asTransacciones(indice).en_transporte
                    aWSTransacciones(indice).f_elaboracion = asTransacciones(indice).f_elaboracion
                    aWSTransacciones(indice).f_operacion = asTransacciones(indice).f_operacion
                    aWSTransacciones(indice).f_vto = asTransacciones(indice).f_vto
                    aWSTransacciones(indice).gln_destino = asTransacciones(indice).gln_destino
                    aWSTransacciones(indice).gln_origen = asTransacciones(indice).gln_origen
                    aWSTransacciones(indice).id_evento = asTransacciones(indice).id_evento
                    aWSTransacciones(indice).id_motivo_destruccion = asTransacciones(indice).id_motivo_destruccion
                    aWSTransacciones(indice).localidad = asTransacciones(indice).localidad
                    aWSTransacciones(indice).motivo_devolucion = asTransacciones(indice).motivo_devolucion
                    aWSTransacciones(indice).n_cae = asTransacciones(indice).n_cae
                    aWSTransacciones(indice).n_cai = asTransacciones(indice).n_cai
                    aWSTransacciones(indice).n_cantidad = asTransacciones(indice).n_cantidad
                    aWSTransacciones(indice).n_lote = asTransacciones(indice).n_lote
                    aWSTransacciones(indice).n_manifiesto = asTransacciones(indice).n_manifiesto
                    aWSTransacciones(indice).n_postal = asTransacciones(indice).n_postal
                    aWSTransacciones(indice).n_remito = asTransacciones(indice).n_remito
                    aWSTransacciones(indice).n_serie = asTransacciones(indice).n_serie
                    aWSTransacciones(indice).n_vale_compra = asTransacciones(indice).n_vale_compra
                    aWSTransacciones(indice).numero = asTransacciones(indice).numero
                    aWSTransacciones(indice).observaciones = asTransacciones(indice).observaciones
                    aWSTransacciones(indice).provincia = asTransacciones(indice).provincia
                    ' Each *No flag on the record is inverted into the matching *Specified flag.
                    ' XmlSerializer leaves out a value member whose Specified flag is False, so
                    ' setting en_transporteNo keeps en_transporte out of the request.
                    aWSTransacciones(indice).en_transporteSpecified = Not asTransacciones(indice).en_transporteNo
                    aWSTransacciones(indice).id_eventoSpecified = Not asTransacciones(indice).id_eventoNo
                    aWSTransacciones(indice).id_motivo_destruccionSpecified = Not asTransacciones(indice).id_motivo_destruccionNo
                    aWSTransacciones(indice).n_cantidadSpecified = Not asTransacciones(indice).n_cantidadNo
                    aWSTransacciones(indice).localidadSpecified = Not asTransacciones(indice).localidadNo
                    aWSTransacciones(indice).numeroSpecified = Not asTransacciones(indice).numeroNo
                    aWSTransacciones(indice).provinciaSpecified = Not asTransacciones(indice).provinciaNo

                Next
                Dim WSTest As New vvsenasaTest
                ' The request file receives only aWSTransacciones(0), not the whole batch. With an
                ' empty batch that index throws, and the message lands in strArchivoXMLError.
                If ArchivoXMLEnviado <> "" Then
                    Try
                        Dim stA(0) As System.Type
                        stA(0) = GetType(vsenasatest.transaccionSenasaDTO)
                        Dim MyXmlSerializer As XmlSerializer = New XmlSerializer(GetType(vsenasatest.transaccionSenasaDTO))
                        ' StreamWriter on a path overwrites any existing file, so the file holds
                        ' only the latest request. Using closes it even when Serialize throws.
                        Using MyWS As New StreamWriter(ArchivoXMLEnviado)
                            MyXmlSerializer.Serialize(MyWS, aWSTransacciones(0))
                        End Using
                    Catch ex As Exception
                        ' File-writing failures are kept apart from iUltimoNumeroError, so they
                        ' neither stop the service call nor change the return value.
                        strArchivoXMLError = ex.Message
                    End Try
                End If

                ' The two credential pairs are passed through unchanged. Any exception from the
                ' call, including transport failures, goes to the outer Catch.
                Dim aWSRespuesta As vsenasatest.saveTransaccionesResponse = _
                    WSTest.saveTransaccion(aWSTransacciones, Usuario, Password, TUsuario, TPassword)

                ' The whole reply object is written here, unlike the request file, which holds
                ' only the first DTO.
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim MyXmlSerializer As XmlSerializer = New XmlSerializer(GetType(vsenasatest.saveTransaccionesResponse))
                        Dim MyWS As New StreamWriter(ArchivoXMLRecibido)
                        MyXmlSerializer.Serialize(MyWS, aWSRespuesta)
                        MyWS.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If

                ' A Nothing reply is the only reply case that makes the method return False.
                If aWSRespuesta Is Nothing Then
                    vSaveTransaccion = False
                Else
                    ' A Nothing Return leaves the reset values in place: an empty code, a False
                    ' result and zero errors, while the method still returns True.
                    If aWSRespuesta.[Return] Is Nothing Then
                    Else
                        strsRespuestaCodigoTransaccion = aWSRespuesta.[Return].codigoTransaccion
                        ' resultado is copied only when resultadoSpecified is True; otherwise
                        ' isRespuestaResultado keeps the False set at the start.
                        If aWSRespuesta.[Return].resultadoSpecified Then
                            isRespuestaResultado = aWSRespuesta.[Return].resultado
                        End If
                        If aWSRespuesta.[Return].errores Is Nothing Then
                        Else
                            ' For example, three errors in the reply give isErrorItemCantidad = 3
                            ' and asErrores indices 0 to 2. Each entry takes c_error as codigo and
                            ' d_error as descripcion.
                            isErrorItemCantidad = aWSRespuesta.[Return].errores.Length
                            ReDim asErrores(isErrorItemCantidad - 1)
                            For indice = 0 To aWSRespuesta.[Return].errores.Length - 1
                                asErrores(indice).codigo = aWSRespuesta.[Return].errores(indice).c_error
                                asErrores(indice).descripcion = aWSRespuesta.[Return].errores(indice).d_error
                            Next
                        End If
                    End If

                End If

            Catch ex As Exception

                ' Any exception in the block ends here with error number 1 and the exception text,
                ' whether it came from the copy loop, the service call or the reply unpacking.
                ' Fields already set before the throw keep their values.
                vSaveTransaccion = False
                iUltimoNumeroError = 1
                strUltimoMensajeError = ex.Message

            End Try

        Else
            ' The date given to the license check comes from the first record's f_operacion. It
            ' falls back to today when there are no records or when the value is Nothing or blank.
            Dim dFecha As Date = Now.Date
            If asTransacciones.Length >= 1 Then
                If asTransacciones(0).f_operacion Is Nothing Then
                    dFecha = Now.Date
                Else
                    If asTransacciones(0).f_operacion.Trim = "" Then
                        dFecha = Now.Date
                    Else
                        ' ParseExact with "dd/MM/yyyy" requires a two-digit day, a two-digit month
                        ' and a four-digit year. With no provider, the slash matches the current
                        ' culture's date separator. Any other text throws here, outside any Try,
                        ' so the exception reaches the caller instead of setting
                        ' iUltimoNumeroError.
                        dFecha = Date.ParseExact(asTransacciones(0).f_operacion, "dd/MM/yyyy", Nothing)
                    End If
                End If
            Else
                dFecha = Now.Date
            End If
            ' VB And does not short-circuit, so LicenciaFechaValida runs even when vLicenciaValida
            ' is False. Both must be True for the service to be called.
            If vLicenciaValida And LicenciaFechaValida(dFecha) Then

                Try

                    ' Same copy as the test branch, but into vsenasa types. A change to the field
                    ' mapping has to be made in both loops, or the two modes send different data.
                    Dim aWSTransacciones(sTransaccionItemCantidad - 1) As vsenasa.transaccionSenasaDTO

                    For indice = 0 To sTransaccionItemCantidad - 1
                        ' As in the test branch, this marks the item whose copy is under way.
                        sIndiceItem = indice
                        aWSTransacciones(indice) = New vsenasa.transaccionSenasaDTO
                        aWSTransacciones(indice).apellidoNombres = asTransacciones(indice).apellidoNombres
                        aWSTransacciones(indice).cod_producto = asTransacciones(indice).cod_producto
                        aWSTransacciones(indice).cuit = asTransacciones(indice).cuit
                        aWSTransacciones(indice).direccion = asTransacciones(indice).direccion
                        aWSTransacciones(indice).en_transporte = asTransacciones(indice).en_transporte
                        aWSTransacciones(indice).f_elaboracion = asTransacciones(indice).f_elaboracion
                        aWSTransacciones(indice).f_operacion = asTransacciones(indice).f_operacion
                        aWSTransacciones(indice).f_vto = asTransacciones(indice).f_vto
                        aWSTransacciones(indice).gln_destino = asTransacciones(indice).gln_destino
                        aWSTransacciones(indice).gln_origen = asTransacciones(indice).gln_origen
                        aWSTransacciones(indice).id_evento = asTransacciones(indice).id_evento
                        aWSTransacciones(indice).id_motivo_destruccion = asTransacciones(indice).id_motivo_destruccion
                        aWSTransacciones(indice).localidad = asTransacciones(indice).localidad
                        aWSTransacciones(indice).motivo_devolucion = asTransacciones(indice).motivo_devolucion
                        aWSTransacciones(indice).n_cae = asTransacciones(indice).n_cae
                        aWSTransacciones(indice).n_cai = asTransacciones(indice).n_cai
                        aWSTransacciones(indice).n_cantidad = asTransacciones(indice).n_cantidad
                        aWSTransacciones(indice).n_lote = asTransacciones(indice).n_lote
                        aWSTransacciones(indice).n_manifiesto = asTransacciones(indice).n_manifiesto
                        aWSTransacciones(indice).n_postal = asTransacciones(indice).n_postal
                        aWSTransacciones(indice).n_remito = asTransacciones(indice).n_remito
                        aWSTransacciones(indice).n_serie = asTransacciones(indice).n_serie
                        aWSTransacciones(indice).n_vale_compra = asTransacciones(indice).n_vale_compra
                        aWSTransacciones(indice).numero = asTransacciones(indice).numero
                        aWSTransacciones(indice).observaciones = asTransacciones(indice).observaciones
                        aWSTransacciones(indice).provincia = asTransacciones(indice).provincia
                        ' The same *No to *Specified inversion as in the test branch, so flagged
                        ' fields are left out of the production request too.
                        aWSTransacciones(indice).en_transporteSpecified = Not asTransacciones(indice).en_transporteNo
                        aWSTransacciones(indice).id_eventoSpecified = Not asTransacciones(indice).id_eventoNo
                        aWSTransacciones(indice).id_motivo_destruccionSpecified = Not asTransacciones(indice).id_motivo_destruccionNo
                        aWSTransacciones(indice).n_cantidadSpecified = Not asTransacciones(indice).n_cantidadNo
                        aWSTransacciones(indice).localidadSpecified = Not asTransacciones(indice).localidadNo
                        aWSTransacciones(indice).numeroSpecified = Not asTransacciones(indice).numeroNo
                        aWSTransacciones(indice).provinciaSpecified = Not asTransacciones(indice).provinciaNo

                    Next
                    ' Unlike the panmat clients in pInformarProducto, this client gets no send
                    ' timeout assigned here.
                    Dim WS As New vvsenasa
                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim stA(0) As System.Type
                            stA(0) = GetType(vsenasa.transaccionSenasaDTO)
                            Dim MyXmlSerializer As XmlSerializer = New XmlSerializer(GetType(vsenasa.transaccionSenasaDTO))
                            Using MyWS As New StreamWriter(ArchivoXMLEnviado)
                                MyXmlSerializer.Serialize(MyWS, aWSTransacciones(0))
                            End Using
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    ' This is the production service call; exceptions from it are caught below as
                    ' error 1.
                    Dim aWSRespuesta As vsenasa.saveTransaccionesResponse = _
                        WS.saveTransaccion(aWSTransacciones, Usuario, Password, TUsuario, TPassword)

                    If ArchivoXMLRecibido <> "" Then
                        Try
                            Dim MyXmlSerializer As XmlSerializer = New XmlSerializer(GetType(vsenasa.saveTransaccionesResponse))
                            Dim MyWS As New StreamWriter(ArchivoXMLRecibido)
                            MyXmlSerializer.Serialize(MyWS, aWSRespuesta)
                            MyWS.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    ' Reply handling mirrors the test branch, so both modes report results through
                    ' the same fields.
                    If aWSRespuesta Is Nothing Then
                        vSaveTransaccion = False
                    Else
                        If aWSRespuesta.[Return] Is Nothing Then
                        Else
                            ' Unlike pInformarProducto, a Nothing codigoTransaccion is stored here
                            ' as Nothing rather than "".
                            strsRespuestaCodigoTransaccion = aWSRespuesta.[Return].codigoTransaccion
                            If aWSRespuesta.[Return].resultadoSpecified Then
                                isRespuestaResultado = aWSRespuesta.[Return].resultado
                            End If
                            If aWSRespuesta.[Return].errores Is Nothing Then
                            Else
                                isErrorItemCantidad = aWSRespuesta.[Return].errores.Length
                                ' The array is sized to the reply's error count before filling, so
                                ' asErrores.Length always equals isErrorItemCantidad after this
                                ' point.
                                ReDim asErrores(isErrorItemCantidad - 1)
                                For indice = 0 To aWSRespuesta.[Return].errores.Length - 1
                                    asErrores(indice).codigo = aWSRespuesta.[Return].errores(indice).c_error
                                    asErrores(indice).descripcion = aWSRespuesta.[Return].errores(indice).d_error
                                Next
                            End If
                        End If

                    End If

                Catch ex As Exception

                    ' Same error-number-1 handling as the test branch.
                    vSaveTransaccion = False
                    iUltimoNumeroError = 1
                    strUltimoMensajeError = ex.Message

                End Try

            Else
                ' A failed license check sets error 99 with its own message and never contacts the
                ' service. pInformarProducto uses error 1 for the same case.
                iUltimoNumeroError = 99
                strUltimoMensajeError = "Licencia no valida"
                vSaveTransaccion = False
            End If
        End If


    End Function

    ''' <summary>
    ''' Follows the same flow as vSaveTransaccion, but over aaTransacciones and
    ''' aTransaccionItemCantidad, gated by pLicenciaValida. Replies go to
    ''' straRespuestaCodigoTransaccion, iaRespuestaResultado, aaErrores and iaErrorItemCantidad, a
    ''' separate set of fields from vSaveTransaccion's, so results of the two methods do not
    ''' overwrite each other.
    ''' </summary>
    Public Function pInformarProducto() As Boolean

        pInformarProducto = True

        Dim indice As Integer = 0
        iUltimoNumeroError = 0
        strUltimoMensajeError = ""

        ' Resets the reply fields owned by this method only; the vSaveTransaccion fields are left
        ' as they were.
        iaErrorItemCantidad = 0
        ReDim aaErrores(-1)

        straRespuestaCodigoTransaccion = ""
        iaRespuestaResultado = False

        ' As in vSaveTransaccion, Modo 0 selects the panmatTest types and skips the license check.
        If Modo = 0 Then

            Try

                ' Several record fields are renamed on the way: direccion goes to calle, calle to
                ' nroCalle, cuit_destino to cuitMedico, nro_asociado to nroAfiliado, and
                ' clocalidad and cprovincia to localidad and provincia.
                Dim aWSTransacciones(aTransaccionItemCantidad - 1) As panmatTest.transaccionDTO

                For indice = 0 To aTransaccionItemCantidad - 1
                    aIndiceItem = indice
                    aWSTransacciones(indice) = New panmatTest.transaccionDTO
                    aWSTransacciones(indice).apellidos = aaTransacciones(indice).apellido
                    aWSTransacciones(indice).calle = aaTransacciones(indice).direccion
                    aWSTransacciones(indice).codPostal = aaTransacciones(indice).n_postal
                    aWSTransacciones(indice).cuitMedico = aaTransacciones(indice).cuit_destino
                    aWSTransacciones(indice).departamento = aaTransacciones(indice).depto
                    aWSTransacciones(indice).fechaNacimiento = aaTransacciones(indice).fecha_nacimiento
                    aWSTransacciones(indice).fEvento = aaTransacciones(indice).f_evento
                    aWSTransacciones(indice).glnDestino = aaTransacciones(indice).gln_destino
                    aWSTransacciones(indice).glnOrigen = aaTransacciones(indice).gln_origen
                    aWSTransacciones(indice).gtin = aaTransacciones(indice).gtin
                    aWSTransacciones(indice).hEvento = aaTransacciones(indice).h_evento
                    ' In VB a Nothing string compares equal to "", so both a blank and a missing
                    ' id_evento send 0. Other text is converted implicitly: "12" becomes 12, while
                    ' non-numeric text throws and is caught below as error 1.
                    If aaTransacciones(indice).id_evento = "" Then
                        aWSTransacciones(indice).idEvento = 0
                    Else
                        aWSTransacciones(indice).idEvento = aaTransacciones(indice).id_evento
                    End If
                    ' Whether idEvento is sent depends only on id_eventoNo, not on whether the
                    ' source was blank.
                    aWSTransacciones(indice).idEventoSpecified = Not aaTransacciones(indice).id_eventoNo
                    aWSTransacciones(indice).idMotivoDevolucion = aaTransacciones(indice).idmotivodevolucion
                    aWSTransacciones(indice).idMotivoDevolucionSpecified = Not aaTransacciones(indice).idmotivodevolucionNo
                    aWSTransacciones(indice).localidad = aaTransacciones(indice).clocalidad
                    aWSTransacciones(indice).lote = aaTransacciones(indice).lote
                    aWSTransacciones(indice).nombres = aaTransacciones(indice).nombres
                    aWSTransacciones(indice).nroAfiliado = aaTransacciones(indice).nro_asociado
                    ' The record's calle supplies the street number, not the street name; blank or
                    ' Nothing gives 0, and other text goes through the same implicit conversion as
                    ' id_evento.
                    If aaTransacciones(indice).calle = "" Then
                        aWSTransacciones(indice).nroCalle = 0
                    Else
                        aWSTransacciones(indice).nroCalle = aaTransacciones(indice).calle
                    End If
                    aWSTransacciones(indice).nroDocumento = aaTransacciones(indice).n_documento
                    aWSTransacciones(indice).nroFactura = aaTransacciones(indice).n_factura
                    aWSTransacciones(indice).nroRemito = aaTransacciones(indice).n_remito
                    aWSTransacciones(indice).nroSerial = aaTransacciones(indice).numero_serial
                    ' otroMotivoDevolucion is sent as an empty string on every record; no record
                    ' field is copied into it.
                    aWSTransacciones(indice).otroMotivoDevolucion = ""
                    aWSTransacciones(indice).piso = aaTransacciones(indice).piso
                    aWSTransacciones(indice).provincia = aaTransacciones(indice).cprovincia
                    aWSTransacciones(indice).sexo = aaTransacciones(indice).sexo
                    aWSTransacciones(indice).telefono = aaTransacciones(indice).telefono
                    aWSTransacciones(indice).vencimiento = aaTransacciones(indice).vencimiento
                    ' Same blank-to-0 rule and implicit conversion as id_evento.
                    If aaTransacciones(indice).id_obra_social = "" Then
                        aWSTransacciones(indice).idObraSocial = 0
                    Else
                        aWSTransacciones(indice).idObraSocial = aaTransacciones(indice).id_obra_social
                    End If
                    aWSTransacciones(indice).idObraSocialSpecified = Not aaTransacciones(indice).id_obra_socialNo
                    aWSTransacciones(indice).idTipoDocumento = aaTransacciones(indice).idtipodocumento
                    aWSTransacciones(indice).idTipoDocumentoSpecified = Not aaTransacciones(indice).idtipodocumentoNo
                Next

                Dim WSTest As New ppanmattest
                ' Only the panmat clients receive aTimeOut; the vsenasa clients in
                ' vSaveTransaccion are created without one being set.
                WSTest.isendtimeout = aTimeOut
                If ArchivoXMLEnviado <> "" Then
                    Try
                        Dim stA(0) As System.Type
                        stA(0) = GetType(panmatTest.transaccionDTO)
                        Dim MyXmlSerializer As XmlSerializer = New XmlSerializer(GetType(panmatTest.transaccionDTO))
                        Using MyWS As New StreamWriter(ArchivoXMLEnviado)
                            ' As in vSaveTransaccion, only the first DTO is written, and an empty
                            ' batch puts the index error into strArchivoXMLError.
                            MyXmlSerializer.Serialize(MyWS, aWSTransacciones(0))
                        End Using
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If

                ' Any exception from this call, including a timeout, goes to the outer Catch.
                Dim aWSRespuesta As panmatTest.informarProductoResponse = _
                    WSTest.InformarProducto(aWSTransacciones, Usuario, Password, TUsuario, TPassword)

                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim MyXmlSerializer As XmlSerializer = New XmlSerializer(GetType(panmatTest.informarProductoResponse))
                        Dim MyWS As New StreamWriter(ArchivoXMLRecibido)
                        MyXmlSerializer.Serialize(MyWS, aWSRespuesta)
                        MyWS.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If

                If aWSRespuesta Is Nothing Then
                    pInformarProducto = False
                Else
                    If aWSRespuesta.[Return] Is Nothing Then
                    Else
                        straRespuestaCodigoTransaccion = aWSRespuesta.[Return].codigoTransaccion
                        ' Normalized to "", so callers of this method see an empty string instead
                        ' of Nothing when the service omits the code.
                        If straRespuestaCodigoTransaccion Is Nothing Then straRespuestaCodigoTransaccion = ""
                        If aWSRespuesta.[Return].resultadoSpecified Then
                            iaRespuestaResultado = aWSRespuesta.[Return].resultado
                        End If
                        If aWSRespuesta.[Return].errores Is Nothing Then
                        Else
                            ' For example, two errors in the reply give iaErrorItemCantidad = 2
                            ' and aaErrores entries 0 and 1, each filled from c_error and d_error.
                            iaErrorItemCantidad = aWSRespuesta.[Return].errores.Length
                            ReDim aaErrores(iaErrorItemCantidad - 1)
                            For indice = 0 To aWSRespuesta.[Return].errores.Length - 1
                                aaErrores(indice).codigo = aWSRespuesta.[Return].errores(indice).c_error
                                aaErrores(indice).descripcion = aWSRespuesta.[Return].errores(indice).d_error
                            Next
                        End If
                    End If

                End If

            Catch ex As Exception

                ' Any exception in the test branch ends here as error 1 with the exception text.
                pInformarProducto = False
                iUltimoNumeroError = 1
                strUltimoMensajeError = ex.Message

            End Try

        Else
            ' Here the license date comes from the first record's f_evento, with the same
            ' fallbacks to today.
            Dim dFecha As Date = Now.Date
            If aaTransacciones.Length >= 1 Then
                If aaTransacciones(0).f_evento Is Nothing Then
                    dFecha = Now.Date
                Else
                    If aaTransacciones(0).f_evento.Trim = "" Then
                        dFecha = Now.Date
                    Else
                        ' Same exact "dd/MM/yyyy" parse as in vSaveTransaccion, also outside any
                        ' Try, so unparseable text throws to the caller.
                        dFecha = Date.ParseExact(aaTransacciones(0).f_evento, "dd/MM/yyyy", Nothing)
                    End If
                End If
            Else
                dFecha = Now.Date
            End If
            ' pLicenciaValida rather than vLicenciaValida gates this method. VB And evaluates both
            ' operands, so LicenciaFechaValida always runs.
            If pLicenciaValida And LicenciaFechaValida(dFecha) Then
                Try

                    ' This production mapping must be kept identical to the test loop above,
                    ' including the blank-to-0 conversions.
                    Dim aWSTransacciones(aTransaccionItemCantidad - 1) As panmat.transaccionDTO

                    For indice = 0 To aTransaccionItemCantidad - 1
                        aIndiceItem = indice
                        aWSTransacciones(indice) = New panmat.transaccionDTO
                        aWSTransacciones(indice).apellidos = aaTransacciones(indice).apellido
                        aWSTransacciones(indice).calle = aaTransacciones(indice).direccion
                        aWSTransacciones(indice).codPostal = aaTransacciones(indice).n_postal
                        aWSTransacciones(indice).cuitMedico = aaTransacciones(indice).cuit_destino
                        aWSTransacciones(indice).departamento = aaTransacciones(indice).depto
                        aWSTransacciones(indice).fechaNacimiento = aaTransacciones(indice).fecha_nacimiento
                        aWSTransacciones(indice).fEvento = aaTransacciones(indice).f_evento
                        aWSTransacciones(indice).glnDestino = aaTransacciones(indice).gln_destino
                        aWSTransacciones(indice).glnOrigen = aaTransacciones(indice).gln_origen
                        aWSTransacciones(indice).gtin = aaTransacciones(indice).gtin
                        aWSTransacciones(indice).hEvento = aaTransacciones(indice).h_evento
                        ' Same blank-or-Nothing to 0 rule as in the test branch.
                        If aaTransacciones(indice).id_evento = "" Then
                            aWSTransacciones(indice).idEvento = 0
                        Else
                            aWSTransacciones(indice).idEvento = aaTransacciones(indice).id_evento
                        End If
                        aWSTransacciones(indice).idEventoSpecified = Not aaTransacciones(indice).id_eventoNo
                        aWSTransacciones(indice).idMotivoDevolucion = aaTransacciones(indice).idmotivodevolucion
                        aWSTransacciones(indice).idMotivoDevolucionSpecified = Not aaTransacciones(indice).idmotivodevolucionNo
                        aWSTransacciones(indice).localidad = aaTransacciones(indice).clocalidad
                        aWSTransacciones(indice).lote = aaTransacciones(indice).lote
                        aWSTransacciones(indice).nombres = aaTransacciones(indice).nombres
                        aWSTransacciones(indice).nroAfiliado = aaTransacciones(indice).nro_asociado
                        ' Street number from the record's calle, as in the test branch.
                        If aaTransacciones(indice).calle = "" Then
                            aWSTransacciones(indice).nroCalle = 0
                        Else
                            aWSTransacciones(indice).nroCalle = aaTransacciones(indice).calle
                        End If
                        aWSTransacciones(indice).nroDocumento = aaTransacciones(indice).n_documento
                        aWSTransacciones(indice).nroFactura = aaTransacciones(indice).n_factura
                        aWSTransacciones(indice).nroRemito = aaTransacciones(indice).n_remito
                        aWSTransacciones(indice).nroSerial = aaTransacciones(indice).numero_serial
                        aWSTransacciones(indice).otroMotivoDevolucion = ""
                        aWSTransacciones(indice).piso = aaTransacciones(indice).piso
                        aWSTransacciones(indice).provincia = aaTransacciones(indice).cprovincia
                        aWSTransacciones(indice).sexo = aaTransacciones(indice).sexo
                        aWSTransacciones(indice).telefono = aaTransacciones(indice).telefono
                        aWSTransacciones(indice).vencimiento = aaTransacciones(indice).vencimiento
                        If aaTransacciones(indice).id_obra_social = "" Then
                            aWSTransacciones(indice).idObraSocial = 0
                        Else
                            aWSTransacciones(indice).idObraSocial = aaTransacciones(indice).id_obra_social
                        End If
                        aWSTransacciones(indice).idObraSocialSpecified = Not aaTransacciones(indice).id_obra_socialNo
                        aWSTransacciones(indice).idTipoDocumento = aaTransacciones(indice).idtipodocumento
                        aWSTransacciones(indice).idTipoDocumentoSpecified = Not aaTransacciones(indice).idtipodocumentoNo
                    Next

                    Dim WS As New ppanmat
                    ' Both panmat clients get the same aTimeOut, so test and production calls wait
                    ' the same length of time.
                    WS.isendtimeout = aTimeOut
                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim stA(0) As System.Type
                            stA(0) = GetType(panmatTest.transaccionDTO)
                            Dim MyXmlSerializer As XmlSerializer = New XmlSerializer(GetType(panmat.transaccionDTO))
                            Using MyWS As New StreamWriter(ArchivoXMLEnviado)
                                MyXmlSerializer.Serialize(MyWS, aWSTransacciones(0))
                            End Using
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    ' This is the production service call; its failures end in the Catch below as
                    ' error 1.
                    Dim aWSRespuesta As panmat.informarProductoResponse = _
                        WS.InformarProducto(aWSTransacciones, Usuario, Password, TUsuario, TPassword)

                    If ArchivoXMLRecibido <> "" Then
                        Try
                            Dim MyXmlSerializer As XmlSerializer = New XmlSerializer(GetType(panmat.informarProductoResponse))
                            Dim MyWS As New StreamWriter(ArchivoXMLRecibido)
                            MyXmlSerializer.Serialize(MyWS, aWSRespuesta)
                            MyWS.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    If aWSRespuesta Is Nothing Then
                        pInformarProducto = False
                    Else
                        If aWSRespuesta.[Return] Is Nothing Then
                        Else
                            straRespuestaCodigoTransaccion = aWSRespuesta.[Return].codigoTransaccion
                            ' Same normalization of a missing code to "" as in the test branch.
                            If straRespuestaCodigoTransaccion Is Nothing Then straRespuestaCodigoTransaccion = ""
                            If aWSRespuesta.[Return].resultadoSpecified Then
                                iaRespuestaResultado = aWSRespuesta.[Return].resultado
                            End If
                            If aWSRespuesta.[Return].errores Is Nothing Then
                            Else
                                iaErrorItemCantidad = aWSRespuesta.[Return].errores.Length
                                ' Sized to the reply's error count, so aaErrores.Length equals
                                ' iaErrorItemCantidad.
                                ReDim aaErrores(iaErrorItemCantidad - 1)
                                For indice = 0 To aWSRespuesta.[Return].errores.Length - 1
                                    aaErrores(indice).codigo = aWSRespuesta.[Return].errores(indice).c_error
                                    aaErrores(indice).descripcion = aWSRespuesta.[Return].errores(indice).d_error
                                Next
                            End If
                        End If

                    End If

                Catch ex As Exception

                    ' Any exception in the production branch is reported as error 1 with the
                    ' exception text.
                    pInformarProducto = False
                    iUltimoNumeroError = 1
                    strUltimoMensajeError = ex.Message

                End Try
            Else
                ' A failed license check here sets error 1 with a lowercase message and does not
                ' call the service. Because exceptions also use error 1, only
                ' strUltimoMensajeError tells the two cases apart.
                pInformarProducto = False
                iUltimoNumeroError = 1
                strUltimoMensajeError = "licencia no valida"
            End If
        End If


    End Function

End Class
