Imports System.IO

Partial Public Class pami

    ''' <summary>
    ''' Version 1 of sGetTransaccionesManual: the values a2 to a14 go to the vsenasa services as
    ''' filters, and the reply is read as in vGetTransacciones.
    ''' </summary>
    Friend Function vGetTransaccionesManual(ByVal a2 As String, ByVal a3 As String, ByVal a4 As String, ByVal a5 As String,
                                            ByVal a6 As String, ByVal a7 As String, ByVal a8 As String, ByVal a9 As String,
                                            ByVal a10 As String, ByVal a11 As String, ByVal a12 As String, ByVal a13 As String,
                                            ByVal a14 As String) As Boolean
        ' Starts True and becomes False only when no reply arrives or an exception is caught; a
        ' reply whose resultado is False still returns True, so callers must check
        ' isRespuestaResultado.
        vGetTransaccionesManual = True

        Dim i As Integer = 0

        ' Clears the outcome of the previous call so stale errors do not survive;
        ' sTransaccionItemCantidad is not reset here and is set only later, when a reply body
        ' arrives or an exception is caught.
        iUltimoNumeroError = 0
        strUltimoMensajeError = ""
        isErrorItemCantidad = 0
        isCantPaginas = 0
        ' ReDim to -1 leaves asErrores as an empty array with length 0.
        ReDim asErrores(-1)
        strsRespuestaCodigoTransaccion = ""
        isRespuestaResultado = False


        ' Modo equal to 0 takes the test clients; any other value takes the production branch,
        ' which repeats this mapping with the vsenasa types, so a change to one branch has to be
        ' made in both.
        If Modo = WSAFIPFE.rTipoAmbiente.iTestHomologacion Then
            Try
                Dim vOperaciones As New vvsenasaTest
                ' sTimeOut is read as milliseconds; at 0 or below, CrearCanal keeps the binding's
                ' default.
                vOperaciones.isendtimeout = Me.sTimeOut

                ' The file receives the first element of asTransacciones, serialised as
                ' sTransaccion; the filters a2 to a14 are not part of it. An empty asTransacciones
                ' throws inside the inner Try.
                If Not ArchivoXMLEnviado = "" Then
                    Try
                        Dim alltypes(0) As Type
                        alltypes(0) = GetType(pami.sTransaccion)
                        Dim x As New System.Xml.Serialization.XmlSerializer(GetType(pami.sTransaccion))
                        Dim writer As New StreamWriter(Me.ArchivoXMLEnviado)
                        x.Serialize(writer, asTransacciones(0))
                        writer.Close()
                    Catch ex As Exception
                        ' Errors while writing the file are recorded only in strArchivoXMLError
                        ' and do not stop the query.
                        strArchivoXMLError = ex.Message
                    End Try
                End If

                Dim varResponse As WSAFIPFE.vsenasatest.getTransaccionesResponse
                ' Usuario and Password travel in the body and TUsuario and TPassword in the
                ' header; a15 is left out, so it is sent empty.
                varResponse = vOperaciones.getTransaccionesManual(a2, a3, a4, a5, a6, a7, a8, a9, a10, a11, a12, a13, a14, Usuario, Password, TUsuario, TPassword)

                ' The reply is written before it is examined, so even a reply that reports errors
                ' is kept on disk.
                If Not ArchivoXMLRecibido = "" Then
                    Try

                        Dim x As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFE.vsenasatest.getTransaccionesResponse))
                        Dim writer As New StreamWriter(Me.ArchivoXMLRecibido)
                        x.Serialize(writer, varResponse)
                        writer.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If

                ' With no reply the method returns False, but iUltimoNumeroError stays 0 and
                ' strUltimoMensajeError stays empty.
                If varResponse Is Nothing Then
                    vGetTransaccionesManual = False
                    Exit Function
                End If


                ' A reply without a return body leaves the result True, with all fields still
                ' holding the values set at the start.
                If varResponse.[return] Is Nothing Then
                Else
                    strsRespuestaCodigoTransaccion = varResponse.[return].codigoTransaccion
                    ' When resultado is absent from the reply, the call is treated as successful.
                    If varResponse.[return].resultadoSpecified Then
                        isRespuestaResultado = varResponse.[return].resultado
                    Else
                        isRespuestaResultado = True
                    End If

                    If varResponse.[return].errores Is Nothing Then
                    Else
                        ' asErrores is sized to the reply's errors; for example, 2 errors fill
                        ' asErrores(0) and asErrores(1) and set isErrorItemCantidad to 2.
                        isErrorItemCantidad = varResponse.[return].errores.Length
                        ReDim asErrores(isErrorItemCantidad - 1)
                        For i = 0 To varResponse.[return].errores.Length - 1
                            asErrores(i).codigo = varResponse.[return].errores(i).c_error
                            asErrores(i).descripcion = varResponse.[return].errores(i).d_error
                        Next
                    End If

                    If varResponse.[return].list Is Nothing Then
                        sTransaccionItemCantidad = 0
                    Else
                        ' asTransacciones is not resized here: each item is written into the array
                        ' at index i, an index past its end raises an exception handled by the
                        ' outer Catch, and elements beyond the reply's count keep their earlier
                        ' contents.
                        sTransaccionItemCantidad = varResponse.[return].list.Length
                        For i = 0 To varResponse.[return].list.Length - 1

                            asTransacciones(i).apellidoNombres = nvl(varResponse.[return].list(i).apellidoNombres)
                            ' A missing cantidad becomes 0.
                            If varResponse.[return].list(i).cantidadSpecified Then
                                asTransacciones(i).n_cantidad = varResponse.[return].list(i).cantidad
                            Else
                                asTransacciones(i).n_cantidad = 0
                            End If

                            asTransacciones(i).cod_producto = nvl(varResponse.[return].list(i).cod_producto)
                            asTransacciones(i).cuit = nvl(varResponse.[return].list(i).cuit)
                            ' provincia is copied as it comes, without nvl.
                            asTransacciones(i).provincia = varResponse.[return].list(i).provincia
                            asTransacciones(i).observaciones = nvl(varResponse.[return].list(i).observaciones)
                            ' When numero is missing, the element keeps the value it held before.
                            If varResponse.[return].list(i).numeroSpecified Then
                                asTransacciones(i).numero = varResponse.[return].list(i).numero
                            End If

                            asTransacciones(i).n_serie = nvl(varResponse.[return].list(i).n_serie)
                            asTransacciones(i).n_remito = nvl(varResponse.[return].list(i).n_remito)
                            asTransacciones(i).n_manifiesto = nvl(varResponse.[return].list(i).n_manifiesto)
                            asTransacciones(i).n_lote = nvl(varResponse.[return].list(i).n_lote)
                            asTransacciones(i).n_cai = nvl(varResponse.[return].list(i).n_cai)
                            asTransacciones(i).n_cae = nvl(varResponse.[return].list(i).n_cae)
                            asTransacciones(i).motivo_devolucion = nvl(varResponse.[return].list(i).motivo_devolucion)
                            asTransacciones(i).clocalidad = nvl(varResponse.[return].list(i).localidad)

                            ' The reply's f_vencimiento and f_transaccion are stored under f_vto
                            ' and f_operacion.
                            asTransacciones(i).f_vto = nvl(varResponse.[return].list(i).f_vencimiento)
                            asTransacciones(i).f_operacion = nvl(varResponse.[return].list(i).f_transaccion)
                            asTransacciones(i).f_elaboracion = nvl(varResponse.[return].list(i).f_elaboracion)

                            ' Nothing, "", "false" and "falso" give False, and any other text
                            ' gives True; because Or evaluates every test, a Nothing value is also
                            ' compared with the two strings, as an empty string.
                            If String.IsNullOrEmpty(varResponse.[return].list(i).en_transporte) Or varResponse.[return].list(i).en_transporte = "false" Or varResponse.[return].list(i).en_transporte = "falso" Then
                                asTransacciones(i).en_transporte = False
                            Else
                                asTransacciones(i).en_transporte = True
                            End If

                            asTransacciones(i).direccion = nvl(varResponse.[return].list(i).direccion)
                            ' The reply's d_agente_* fields are stored in the gln_* fields of the
                            ' transaction.
                            asTransacciones(i).gln_destino = nvl(varResponse.[return].list(i).d_agente_destino)
                            asTransacciones(i).gln_informador = nvl(varResponse.[return].list(i).d_agente_informador)
                            asTransacciones(i).gln_origen = nvl(varResponse.[return].list(i).d_agente_origen)
                            ' A number converted to text, so no nvl is needed.
                            asTransacciones(i).id_transaccion = varResponse.[return].list(i).id_transaccion.ToString
                            asTransacciones(i).d_producto = nvl(varResponse.[return].list(i).d_producto)
                            ' d_tipo_transaccion is stored in id_tipotransaccion.
                            asTransacciones(i).id_tipotransaccion = nvl(varResponse.[return].list(i).d_tipo_transaccion)
                            asTransacciones(i).d_evento = nvl(varResponse.[return].list(i).d_evento)
                            asTransacciones(i).d_estado_transaccion = nvl(varResponse.[return].list(i).d_estado_transaccion)

                        Next
                    End If
                End If

            Catch ex As Exception
                ' Any failure, whether in the channel, the service or the indexing, ends here with
                ' False, error number 1, the exception's message and an item count of 0.
                vGetTransaccionesManual = False
                iUltimoNumeroError = 1
                strUltimoMensajeError = ex.Message
                sTransaccionItemCantidad = 0
            End Try

        Else
            ' Production branch, using vvsenasa with the same timeout and file handling.
            Try
                Dim vOperaciones As New vvsenasa
                vOperaciones.isendtimeout = Me.sTimeOut

                If Not ArchivoXMLEnviado = "" Then
                    Try
                        Dim alltypes(0) As Type
                        alltypes(0) = GetType(pami.sTransaccion)
                        Dim x As New System.Xml.Serialization.XmlSerializer(GetType(pami.sTransaccion))
                        Dim writer As New StreamWriter(Me.ArchivoXMLEnviado)
                        x.Serialize(writer, asTransacciones(0))
                        writer.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If

                Dim varResponse As WSAFIPFE.vsenasa.getTransaccionesResponse
                ' The same arguments as in the test branch, with a15 again left empty.
                varResponse = vOperaciones.getTransaccionesManual(a2, a3, a4, a5, a6, a7, a8, a9, a10, a11, a12, a13, a14, Usuario, Password, TUsuario, TPassword)

                If Not ArchivoXMLRecibido = "" Then
                    Try

                        Dim x As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFE.vsenasa.getTransaccionesResponse))
                        Dim writer As New StreamWriter(Me.ArchivoXMLRecibido)
                        x.Serialize(writer, varResponse)
                        writer.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If

                ' As in the test branch, no reply gives False with no error message.
                If varResponse Is Nothing Then
                    vGetTransaccionesManual = False
                    Exit Function
                End If


                If varResponse.[return] Is Nothing Then
                Else
                    strsRespuestaCodigoTransaccion = varResponse.[return].codigoTransaccion
                    If varResponse.[return].resultadoSpecified Then
                        isRespuestaResultado = varResponse.[return].resultado
                    Else
                        isRespuestaResultado = True
                    End If

                    If varResponse.[return].errores Is Nothing Then
                    Else
                        isErrorItemCantidad = varResponse.[return].errores.Length
                        ReDim asErrores(isErrorItemCantidad - 1)
                        For i = 0 To varResponse.[return].errores.Length - 1
                            asErrores(i).codigo = varResponse.[return].errores(i).c_error
                            asErrores(i).descripcion = varResponse.[return].errores(i).d_error
                        Next
                    End If

                    If varResponse.[return].list Is Nothing Then
                        sTransaccionItemCantidad = 0
                    Else
                        sTransaccionItemCantidad = varResponse.[return].list.Length
                        ' The same mapping of items as in the test branch, with the same limits of
                        ' the existing array.
                        For i = 0 To varResponse.[return].list.Length - 1

                            asTransacciones(i).apellidoNombres = nvl(varResponse.[return].list(i).apellidoNombres)
                            If varResponse.[return].list(i).cantidadSpecified Then
                                asTransacciones(i).n_cantidad = varResponse.[return].list(i).cantidad
                            Else
                                asTransacciones(i).n_cantidad = 0
                            End If

                            asTransacciones(i).cod_producto = nvl(varResponse.[return].list(i).cod_producto)
                            asTransacciones(i).cuit = nvl(varResponse.[return].list(i).cuit)
                            asTransacciones(i).provincia = varResponse.[return].list(i).provincia
                            asTransacciones(i).observaciones = nvl(varResponse.[return].list(i).observaciones)
                            If varResponse.[return].list(i).numeroSpecified Then
                                asTransacciones(i).numero = varResponse.[return].list(i).numero
                            End If
                            asTransacciones(i).n_serie = nvl(varResponse.[return].list(i).n_serie)
                            asTransacciones(i).n_remito = nvl(varResponse.[return].list(i).n_remito)
                            asTransacciones(i).n_manifiesto = nvl(varResponse.[return].list(i).n_manifiesto)
                            asTransacciones(i).n_lote = nvl(varResponse.[return].list(i).n_lote)
                            asTransacciones(i).n_cai = nvl(varResponse.[return].list(i).n_cai)
                            asTransacciones(i).n_cae = nvl(varResponse.[return].list(i).n_cae)
                            asTransacciones(i).motivo_devolucion = nvl(varResponse.[return].list(i).motivo_devolucion)
                            asTransacciones(i).clocalidad = nvl(varResponse.[return].list(i).localidad)

                            asTransacciones(i).f_vto = nvl(varResponse.[return].list(i).f_vencimiento)
                            asTransacciones(i).f_operacion = nvl(varResponse.[return].list(i).f_transaccion)
                            asTransacciones(i).f_elaboracion = nvl(varResponse.[return].list(i).f_elaboracion)

                            ' The same text test for en_transporte as in the test branch.
                            If String.IsNullOrEmpty(varResponse.[return].list(i).en_transporte) Or varResponse.[return].list(i).en_transporte = "false" Or varResponse.[return].list(i).en_transporte = "falso" Then
                                asTransacciones(i).en_transporte = False
                            Else
                                asTransacciones(i).en_transporte = True
                            End If

                            asTransacciones(i).direccion = nvl(varResponse.[return].list(i).direccion)
                            asTransacciones(i).gln_destino = nvl(varResponse.[return].list(i).d_agente_destino)
                            asTransacciones(i).gln_informador = nvl(varResponse.[return].list(i).d_agente_informador)
                            asTransacciones(i).gln_origen = nvl(varResponse.[return].list(i).d_agente_origen)
                            asTransacciones(i).id_transaccion = varResponse.[return].list(i).id_transaccion.ToString
                            asTransacciones(i).d_producto = nvl(varResponse.[return].list(i).d_producto)
                            asTransacciones(i).id_tipotransaccion = nvl(varResponse.[return].list(i).d_tipo_transaccion)
                            asTransacciones(i).d_evento = nvl(varResponse.[return].list(i).d_evento)
                            asTransacciones(i).d_estado_transaccion = nvl(varResponse.[return].list(i).d_estado_transaccion)

                        Next
                    End If
                End If

            Catch ex As Exception
                ' Any failure is handled as in the test branch: False, error number 1, the
                ' exception's message and an item count of 0.
                vGetTransaccionesManual = False
                iUltimoNumeroError = 1
                strUltimoMensajeError = ex.Message
                sTransaccionItemCantidad = 0
            End Try

        End If

    End Function

End Class
