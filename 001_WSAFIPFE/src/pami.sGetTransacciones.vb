' Queries transaction lists from SOAP web-service clients and copies each returned record into
' arrays and fields shared across the class. sGetTransacciones sends element 0 of asTransacciones
' as the query to one of two generated clients, chosen by Modo. It can write the request and the
' response as XML files, then fills asErrores, the result code and flag, and asTransacciones from
' the answer. pqGetTransaccioneWS passes a set of string filters to a third client and records
' only its errors and the number of returned transactions. Both methods clear the shared result
' fields first, send the same four credential properties, and report failure through their Boolean
' return plus iUltimoNumeroError and strUltimoMensajeError.
Imports MySql.Data.MySqlClient
Imports System.ServiceModel
Imports System.Xml
Imports System.Data.SqlClient
Imports System.Web.Services.Protocols
Imports System.ServiceModel.Channels
Partial Public Class pami
#Region "variables internas"

#End Region

    ''' <summary>
    ''' Returns True when the call completes, even if the service reports errors. Callers must check
    ''' isRespuestaResultado and isErrorItemCantidad for the service's own verdict. The two branches
    ''' below differ only in the client and response types, so a change to one must be copied to the
    ''' other.
    ''' </summary>
    Public Function sGetTransacciones() As Boolean

        ' With sVersion 1 the whole job goes to vGetTransacciones, and none of the resets below
        ' run.
        If sVersion = 1 Then Return vGetTransacciones()

        Dim bGetDatosOK As Boolean
        bGetDatosOK = True

        Dim i As Integer

        ' These resets run before any network call, so a caller never reads the previous call's
        ' errors or result code after this one fails early.
        iUltimoNumeroError = 0
        strUltimoMensajeError = ""
        isErrorItemCantidad = 0
        isCantPaginas = 0
        ' ReDim to -1 leaves a zero-length array rather than Nothing, so callers can loop over
        ' asErrores with no null check.
        ReDim asErrores(-1) 'Error: Matriz vacía
        strsRespuestaCodigoTransaccion = ""
        isRespuestaResultado = False

        ' Only the homologation value selects the senasaTest client. Every other Modo value goes
        ' to the senasa client in the Else branch.
        If Modo = WSAFIPFE.rTipoAmbiente.iTestHomologacion Then
            'AUTENTICACION
            Dim Respuesta As ssenasatest.getTransaccionesResponse

            Try
                Dim objCliente As New senasaTest

                Dim xmlser As System.Xml.Serialization.XmlSerializer
                Dim xmlwrite As System.IO.StreamWriter

                ' An empty path turns the request dump off. When it is set, the file is
                ' overwritten on each call because the StreamWriter opens it without append.
                If ArchivoXMLEnviado <> "" Then

                    Try


                        Dim extraTypes(0) As Type

                        extraTypes(0) = GetType(sTransaccion)

                        xmlser = New System.Xml.Serialization.XmlSerializer(GetType(sTransaccion))
                        xmlwrite = New IO.StreamWriter(ArchivoXMLEnviado)

                        ' Only asTransacciones(0) is serialized because it is the single object
                        ' sent as the query below.
                        xmlser.Serialize(xmlwrite, asTransacciones(0))
                        xmlwrite.Close()


                    Catch ex As Exception
                        ' A failed dump is stored in strArchivoXMLError and does not stop the
                        ' web-service call. The writer is closed if one was opened.
                        strArchivoXMLError = ex.Message
                        If xmlwrite IsNot Nothing Then xmlwrite.Close()
                    End Try
                End If


                ' asTransacciones(0) is the filter object sent to the service, so it must be
                ' filled before this method is called. The results later overwrite that same
                ' array.
                Respuesta = objCliente.getTransacciones(asTransacciones(0), Usuario, Password, TUsuario, TPassword)

                ' The response is dumped before the Nothing check, so the file is written even
                ' when the service gave back no usable answer.
                If ArchivoXMLRecibido <> "" Then
                    Try


                        xmlser = New Xml.Serialization.XmlSerializer(GetType(ssenasatest.getTransaccionesResponse))
                        xmlwrite = New IO.StreamWriter(Me.ArchivoXMLRecibido)

                        xmlser.Serialize(xmlwrite, Respuesta)
                        xmlwrite.Close()


                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                        If xmlwrite IsNot Nothing Then xmlwrite.Close()
                    End Try
                End If


                ' A missing response returns False without setting iUltimoNumeroError, so that
                ' number stays 0 on this path.
                If Respuesta Is Nothing Then
                    bGetDatosOK = False
                    Return bGetDatosOK
                End If

                ' With no return element the method still ends with True. Only the fields reset at
                ' the top show that nothing arrived.
                If Respuesta.return Is Nothing Then
                    'error del proveedor
                Else

                    strsRespuestaCodigoTransaccion = Respuesta.return.codigoTransaccion
                    ' In the XmlSerializer pattern the Specified flag marks whether resultado was
                    ' present. An absent resultado counts as success, not as False.
                    If Respuesta.return.resultadoSpecified Then
                        isRespuestaResultado = Respuesta.return.resultado
                    Else
                        isRespuestaResultado = True
                    End If

                    ' A null errores array leaves asErrores empty from the reset above.
                    If Respuesta.return.errores Is Nothing Then
                        'sin errores 
                    Else
                        isErrorItemCantidad = Respuesta.return.errores.Length
                        ' The upper bound is count minus one. Three errors give ReDim
                        ' asErrores(2), which holds indexes 0 to 2.
                        ReDim asErrores(isErrorItemCantidad - 1)

                        For i = 0 To Respuesta.return.errores.Length - 1
                            asErrores(i).codigo = Respuesta.return.errores(i).c_error
                            asErrores(i).descripcion = Respuesta.return.errores(i).d_error

                        Next
                    End If

                    ' Transacciones


                    If Respuesta.return.list Is Nothing Then
                        ' With no list the count is 0, and the loop below is skipped.
                        sTransaccionItemCantidad = 0
                    Else
                        sTransaccionItemCantidad = Respuesta.return.list.Length

                        ' Setting sTransaccionItemCantidad has just sized asTransacciones to
                        ' list.Length and cleared it, so the query in element 0 is replaced by the
                        ' first result.
                        For i = 0 To Respuesta.return.list.Length - 1
                            ' Each returned record i is copied into asTransacciones(i), so the
                            ' array must hold at least list.Length elements once the count is set.
                            ' nvl is applied to each text field the service may leave empty.
                            asTransacciones(i).apellidoNombres = nvl(Respuesta.return.list(i).apellidoNombres)
                            ' An absent cantidad is stored as 0D rather than kept from an earlier
                            ' value.
                            If Respuesta.return.list(i).cantidadSpecified Then
                                asTransacciones(i).n_cantidad = Respuesta.return.list(i).cantidad
                            Else
                                asTransacciones(i).n_cantidad = 0D
                            End If
                            asTransacciones(i).cod_producto = nvl(Respuesta.return.list(i).cod_producto)
                            asTransacciones(i).cuit = nvl(Respuesta.return.list(i).cuit)

                            ' The provincia value that CLng cannot convert throws inside the loop.
                            ' Records already copied stay in the array, but the count is then set
                            ' to 0.
                            asTransacciones(i).provincia = CLng(Respuesta.return.list(i).provincia)

                            asTransacciones(i).observaciones = nvl(Respuesta.return.list(i).observaciones)
                            ' numero, f_operacion, ftransaccion and idtransaccionglobal are
                            ' written only when their Specified flag is set. Otherwise that
                            ' element keeps whatever it already held.
                            If Respuesta.return.list(i).numeroSpecified Then
                                asTransacciones(i).numero = Respuesta.return.list(i).numero
                            End If

                            asTransacciones(i).n_serie = nvl(Respuesta.return.list(i).n_serie)
                            asTransacciones(i).n_remito = nvl(Respuesta.return.list(i).n_remito)
                            asTransacciones(i).n_manifiesto = nvl(Respuesta.return.list(i).n_manifiesto)
                            asTransacciones(i).n_lote = nvl(Respuesta.return.list(i).n_lote)
                            asTransacciones(i).n_cai = nvl(Respuesta.return.list(i).n_cai)
                            asTransacciones(i).n_cae = nvl(Respuesta.return.list(i).n_cae)

                            asTransacciones(i).motivo_devolucion = nvl(Respuesta.return.list(i).motivo_devolucion)
                            asTransacciones(i).clocalidad = nvl(Respuesta.return.list(i).localidad)

                            asTransacciones(i).f_vto = nvl(CStr(Respuesta.return.list(i).f_vencimiento))
                            ' Dates arrive as typed values and are turned into text with CStr
                            ' before being stored in the string fields.
                            If Respuesta.return.list(i).f_operacionSpecified Then asTransacciones(i).f_operacion = nvl(CStr(Respuesta.return.list(i).f_operacion))
                            If Respuesta.return.list(i).f_transaccionSpecified Then asTransacciones(i).ftransaccion = nvl(CStr(Respuesta.return.list(i).f_transaccion))
                            If Respuesta.return.list(i).id_transaccion_globalSpecified Then asTransacciones(i).idtransaccionglobal = Respuesta.return.list(i).id_transaccion_global

                            asTransacciones(i).f_elaboracion = nvl(CStr(Respuesta.return.list(i).f_elaboracion))

                            ' A null or empty value, "false" or "falso" gives False. Any other
                            ' text, such as "true" or "si", gives True.
                            If String.IsNullOrEmpty(Respuesta.return.list(i).en_transporte) Or Respuesta.return.list(i).en_transporte = "false" Or Respuesta.return.list(i).en_transporte = "falso" Then
                                asTransacciones(i).en_transporte = False
                            Else
                                asTransacciones(i).en_transporte = True
                            End If

                            asTransacciones(i).direccion = nvl(Respuesta.return.list(i).direccion)
                            asTransacciones(i).gln_destino = nvl(Respuesta.return.list(i).d_agente_destino)
                            asTransacciones(i).gln_informador = nvl(Respuesta.return.list(i).d_agente_informador)
                            asTransacciones(i).gln_origen = nvl(Respuesta.return.list(i).d_agente_origen)
                            ' id_transaccion is converted with ToString instead of nvl.
                            asTransacciones(i).id_transaccion = Respuesta.return.list(i).id_transaccion.ToString
                            asTransacciones(i).d_producto = nvl(Respuesta.return.list(i).d_producto)
                            asTransacciones(i).id_tipotransaccion = nvl(Respuesta.return.list(i).d_tipo_transaccion)


                            asTransacciones(i).d_evento = nvl(Respuesta.return.list(i).d_evento)
                            asTransacciones(i).d_estado_transaccion = nvl(Respuesta.return.list(i).d_estado_transaccion)

                        Next
                    End If
                End If


            Catch ex As Exception
                ' Any exception, including a failed CLng, makes the whole call fail with no items,
                ' even if some elements were already overwritten.
                bGetDatosOK = False
                ' Error number 1 marks an exception raised anywhere in the call or in the copy,
                ' and ex.Message carries the detail.
                iUltimoNumeroError = 1
                strUltimoMensajeError = ex.Message
                sTransaccionItemCantidad = 0
            End Try
        Else 'Modo es igual 1 (TEST)
            'AUTENTICACION
            Dim Respuesta As ssenasa.getTransaccionesResponse

            Try
                ' Same flow as the homologation branch, built on the senasa client and the ssenasa
                ' response types.
                Dim objCliente As New senasa

                Dim xmlser As System.Xml.Serialization.XmlSerializer
                Dim xmlwrite As System.IO.StreamWriter

                If ArchivoXMLEnviado <> "" Then

                    Try


                        Dim extraTypes(0) As Type

                        extraTypes(0) = GetType(sTransaccion)

                        xmlser = New System.Xml.Serialization.XmlSerializer(GetType(sTransaccion))
                        xmlwrite = New IO.StreamWriter(ArchivoXMLEnviado)

                        xmlser.Serialize(xmlwrite, asTransacciones(0))
                        xmlwrite.Close()


                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                        If xmlwrite IsNot Nothing Then xmlwrite.Close()
                    End Try
                End If


                ' The same asTransacciones(0) query and the same four credentials go to this
                ' client.
                Respuesta = objCliente.getTransacciones(asTransacciones(0), Usuario, Password, TUsuario, TPassword)

                If ArchivoXMLRecibido <> "" Then
                    Try


                        xmlser = New Xml.Serialization.XmlSerializer(GetType(ssenasa.getTransaccionesResponse))
                        xmlwrite = New IO.StreamWriter(Me.ArchivoXMLRecibido)

                        xmlser.Serialize(xmlwrite, Respuesta)
                        xmlwrite.Close()


                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                        If xmlwrite IsNot Nothing Then xmlwrite.Close()
                    End Try
                End If


                ' As in the other branch, a missing response returns False while
                ' iUltimoNumeroError stays 0.
                If Respuesta Is Nothing Then
                    bGetDatosOK = False
                    Return bGetDatosOK
                End If

                If Respuesta.return Is Nothing Then
                    'error del proveedor
                Else

                    strsRespuestaCodigoTransaccion = Respuesta.return.codigoTransaccion
                    ' An absent resultado again counts as success.
                    If Respuesta.return.resultadoSpecified Then
                        isRespuestaResultado = Respuesta.return.resultado
                    Else
                        isRespuestaResultado = True
                    End If

                    If Respuesta.return.errores Is Nothing Then
                        'sin errores 
                    Else
                        ' Error codes and descriptions are copied in the service's order into a
                        ' freshly sized asErrores.
                        isErrorItemCantidad = Respuesta.return.errores.Length
                        ReDim asErrores(isErrorItemCantidad - 1)

                        For i = 0 To Respuesta.return.errores.Length - 1
                            asErrores(i).codigo = Respuesta.return.errores(i).c_error
                            asErrores(i).descripcion = Respuesta.return.errores(i).d_error

                        Next
                    End If

                    ' Transacciones


                    If Respuesta.return.list Is Nothing Then
                        sTransaccionItemCantidad = 0
                    Else
                        ' The count is set before the loop writes asTransacciones(i) for every
                        ' index up to list.Length - 1.
                        sTransaccionItemCantidad = Respuesta.return.list.Length

                        For i = 0 To Respuesta.return.list.Length - 1
                            asTransacciones(i).apellidoNombres = nvl(Respuesta.return.list(i).apellidoNombres)
                            If Respuesta.return.list(i).cantidadSpecified Then
                                asTransacciones(i).n_cantidad = Respuesta.return.list(i).cantidad
                            Else
                                asTransacciones(i).n_cantidad = 0D
                            End If
                            asTransacciones(i).cod_producto = nvl(Respuesta.return.list(i).cod_producto)
                            asTransacciones(i).cuit = nvl(Respuesta.return.list(i).cuit)

                            ' A value CLng cannot convert raises an exception that ends in the
                            ' Catch below, which reports failure and sets the count to 0.
                            asTransacciones(i).provincia = CLng(Respuesta.return.list(i).provincia)

                            asTransacciones(i).observaciones = nvl(Respuesta.return.list(i).observaciones)
                            If Respuesta.return.list(i).numeroSpecified Then
                                asTransacciones(i).numero = Respuesta.return.list(i).numero
                            End If

                            asTransacciones(i).n_serie = nvl(Respuesta.return.list(i).n_serie)
                            asTransacciones(i).n_remito = nvl(Respuesta.return.list(i).n_remito)
                            asTransacciones(i).n_manifiesto = nvl(Respuesta.return.list(i).n_manifiesto)
                            asTransacciones(i).n_lote = nvl(Respuesta.return.list(i).n_lote)
                            asTransacciones(i).n_cai = nvl(Respuesta.return.list(i).n_cai)
                            asTransacciones(i).n_cae = nvl(Respuesta.return.list(i).n_cae)

                            asTransacciones(i).motivo_devolucion = nvl(Respuesta.return.list(i).motivo_devolucion)
                            asTransacciones(i).clocalidad = nvl(Respuesta.return.list(i).localidad)

                            asTransacciones(i).f_vto = nvl(CStr(Respuesta.return.list(i).f_vencimiento))
                            If Respuesta.return.list(i).f_operacionSpecified Then asTransacciones(i).f_operacion = nvl(CStr(Respuesta.return.list(i).f_operacion))
                            If Respuesta.return.list(i).f_transaccionSpecified Then asTransacciones(i).ftransaccion = nvl(CStr(Respuesta.return.list(i).f_transaccion))
                            If Respuesta.return.list(i).id_transaccion_globalSpecified Then asTransacciones(i).idtransaccionglobal = Respuesta.return.list(i).id_transaccion_global

                            asTransacciones(i).f_elaboracion = nvl(CStr(Respuesta.return.list(i).f_elaboracion))

                            ' Same rule as the other branch: only empty, "false" or "falso" means
                            ' not in transport.
                            If String.IsNullOrEmpty(Respuesta.return.list(i).en_transporte) Or Respuesta.return.list(i).en_transporte = "false" Or Respuesta.return.list(i).en_transporte = "falso" Then
                                asTransacciones(i).en_transporte = False
                            Else
                                asTransacciones(i).en_transporte = True
                            End If

                            asTransacciones(i).direccion = nvl(Respuesta.return.list(i).direccion)
                            asTransacciones(i).gln_destino = nvl(Respuesta.return.list(i).d_agente_destino)
                            asTransacciones(i).gln_informador = nvl(Respuesta.return.list(i).d_agente_informador)
                            asTransacciones(i).gln_origen = nvl(Respuesta.return.list(i).d_agente_origen)
                            asTransacciones(i).id_transaccion = Respuesta.return.list(i).id_transaccion.ToString
                            asTransacciones(i).d_producto = nvl(Respuesta.return.list(i).d_producto)
                            asTransacciones(i).id_tipotransaccion = nvl(Respuesta.return.list(i).d_tipo_transaccion)


                            asTransacciones(i).d_evento = nvl(Respuesta.return.list(i).d_evento)
                            asTransacciones(i).d_estado_transaccion = nvl(Respuesta.return.list(i).d_estado_transaccion)

                        Next
                    End If
                End If


            Catch ex As Exception
                ' The Boolean result, error number and message are set together, so a caller can
                ' use any one of them to detect the exception.
                bGetDatosOK = False
                iUltimoNumeroError = 1
                strUltimoMensajeError = ex.Message
                ' The count is set to 0 here, so callers see no items, even though some elements
                ' may already have been overwritten.
                sTransaccionItemCantidad = 0
            End Try
        End If
        Return bGetDatosOK
    End Function

    ''' <summary>
    ''' Every filter, paging value and date range is passed as a string, unchanged, to
    ''' getTransaccionsWS. The Usuario, Password, TUsuario and TPassword properties are added at the
    ''' end of the argument list.
    ''' </summary>
    Public Function pqGetTransaccioneWS(ByVal cuitFiltro As String, ByVal provinciaFiltro As String, ByVal ganadoTipoFiltro As String, _
                                        ByVal numeroEstableFiltro As String, ByVal fechaDesdeFiltro As String, ByVal fechaHastaFiltro As String, _
                                        ByVal botonBusquedaFiltro As String, ByVal paginaActual As String, ByVal cantPaginas As String, _
                                        ByVal numeroTransaccionFechaDesdeFiltro As String, ByVal tipoTransaccionFiltro As String, ByVal especieFiltro As String, _
                                        ByVal provinciaDestinoFiltro As String, ByVal numeroTransaccionFechaHastaFiltro As String, _
                                        ByVal gtinFiltro As String) As Boolean

        Dim bGetDatosOK As Boolean
        bGetDatosOK = True

        Dim i As Integer

        ' Only the pq-prefixed fields are reset here, so the results of sGetTransacciones stay as
        ' they were. The shared iUltimoNumeroError and strUltimoMensajeError are cleared as well.
        iUltimoNumeroError = 0
        strUltimoMensajeError = ""
        ipqErrorItemCantidad = 0
        ipqCantPaginas = 0
        ReDim apqErrores(-1) 'Error: Matriz vacía
        strpqRespuestaCodigoTransaccion = ""
        ipqRespuestaResultado = False

        ' In homologation mode no call is made, and the method returns True with the fields just
        ' reset.
        If Modo <> WSAFIPFE.rTipoAmbiente.iTestHomologacion Then
            'AUTENTICACION
            Dim Respuesta As sPami.getTransaccionesWsResponse

            Try
                Dim objCliente As New pqpami

                Dim xmlser As System.Xml.Serialization.XmlSerializer
                Dim xmlwrite As System.IO.StreamWriter

                ' Unlike sGetTransacciones, this method writes no request file. Only the response
                ' can be dumped.
                Respuesta = objCliente.getTransaccionsWS(cuitFiltro, provinciaFiltro, ganadoTipoFiltro, numeroEstableFiltro, fechaDesdeFiltro, fechaHastaFiltro, _
                                                         botonBusquedaFiltro, paginaActual, cantPaginas, numeroTransaccionFechaDesdeFiltro, tipoTransaccionFiltro, especieFiltro, _
                                                         provinciaDestinoFiltro, numeroTransaccionFechaHastaFiltro, gtinFiltro, Usuario, Password, TUsuario, TPassword)

                ' The response dump follows the same rules as above: the file is overwritten, and
                ' a failure goes to strArchivoXMLError without stopping the method.
                If ArchivoXMLRecibido <> "" Then
                    Try


                        xmlser = New Xml.Serialization.XmlSerializer(GetType(sPami.getTransaccionesWsResponse))
                        xmlwrite = New IO.StreamWriter(Me.ArchivoXMLRecibido)

                        xmlser.Serialize(xmlwrite, Respuesta)
                        xmlwrite.Close()


                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                        If xmlwrite IsNot Nothing Then xmlwrite.Close()
                    End Try
                End If


                ' A Nothing response returns False with iUltimoNumeroError still 0.
                If Respuesta Is Nothing Then
                    'error de conexion

                    bGetDatosOK = False
                    Return bGetDatosOK
                End If

                ' A missing return element still gives True. The counts then stay at their reset
                ' or earlier values.
                If Respuesta.return Is Nothing Then
                    'error del proveedor
                Else

                    If Respuesta.return.errores Is Nothing Then
                        'sin errores 
                    Else
                        ' This service names its error fields _c_error and _d_error. Codes and
                        ' texts still land in apqErrores with the same bounds rule, count minus
                        ' one.
                        ipqErrorItemCantidad = Respuesta.return.errores.Length
                        ReDim apqErrores(ipqErrorItemCantidad - 1)

                        For i = 0 To Respuesta.return.errores.Length - 1
                            apqErrores(i).codigo = Respuesta.return.errores(i)._c_error
                            apqErrores(i).descripcion = Respuesta.return.errores(i)._d_error

                        Next
                    End If

                    ' Only the number of returned transactions is recorded, in
                    ' pqTransaccionItemCantidad. The records themselves are not copied into any
                    ' array here.
                    If Respuesta.return.transacciones Is Nothing Then
                        pqTransaccionItemCantidad = 0

                    Else
                        pqTransaccionItemCantidad = Respuesta.return.transacciones.Length

                        For i = 0 To Respuesta.return.transacciones.Length - 1
                        Next
                    End If
                End If

            Catch ex As Exception
                ' Any exception, from the call or from the response handling, sets error number 1
                ' and the message. pqTransaccionItemCantidad is not touched.
                bGetDatosOK = False
                iUltimoNumeroError = 1
                strUltimoMensajeError = ex.Message

            End Try
        End If
        ' True means the call and the response handling finished without an exception. The
        ' service's own errors are reported through apqErrores.
        Return bGetDatosOK
    End Function

End Class
