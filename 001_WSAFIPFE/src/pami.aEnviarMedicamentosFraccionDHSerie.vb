' Sends batches of medicine movement records to a remote service through generated client proxies,
' in two variants: one where each item carries a quantity and a single serial number, and one
' where each item carries a serial range. Both methods work from shared class state: the item
' array aaTransacciones with its count aTransaccionItemCantidad, two credential pairs, the
' environment mode and optional paths for dumping the sent and received XML. Each call resets the
' error and response fields, picks the test or production proxy by Modo, copies every item into
' that proxy's DTO type, calls the service and unpacks the transaction code, result and per-item
' errors into class fields. Production calls pass a license check against the first item's event
' date; test calls skip it. Callers fill the item fields before calling and read the response
' fields afterwards.
Imports System.IO
Imports System.Xml.Serialization
Imports WSAFIPFE.wsConsulta
Imports System.Security.Cryptography.X509Certificates

Partial Public Class pami

#Region "Propiedades"

#End Region

#Region "Métodos"

#Region "PAMI 2340 Medicamentos Fraccion"
    ''' <summary>
    ''' Returns False only when an exception is caught, the service returns Nothing, or the license
    ''' check fails. Errors the service reports inside its reply still leave the result True, so
    ''' callers must read iaErrorItemCantidad and aaErrores as well as the return value.
    ''' </summary>
    Public Function aEnviarMedicamentosFraccion() As Boolean

        Dim lngI As Integer

        ' Starts as True; each failure path below sets False explicitly before it leaves.
        aEnviarMedicamentosFraccion = True
        lngI = 0

        ' Clears the last-error pair so a value left by an earlier call is not read as belonging
        ' to this one.
        iUltimoNumeroError = 0
        strUltimoMensajeError = ""

        iaErrorItemCantidad = 0
        ' ReDim to -1 leaves a zero-length array rather than Nothing, so callers can read Length
        ' and loop without a null check even when no errors come back.
        ReDim aaErrores(-1)

        straRespuestaCodigoTransaccion = ""
        ' Resets to the type's default; it is set again only when the reply flags the result as
        ' present.
        iaRespuestaResultado = Nothing

        ' Homologation mode uses the test proxy and skips the license check; every other mode goes
        ' through the license gate in the Else branch.
        If Modo = WSAFIPFE.rTipoAmbiente.iTestHomologacion Then

            Try

                ' Bounds come from aTransaccionItemCantidad, not from aaTransacciones.Length. With
                ' a count of 3 the array is 0 To 2; a count of 0 gives 0 To -1, an empty array.
                ' The count must not exceed the filled part of aaTransacciones, or the copy loop
                ' throws into the outer Catch.
                Dim xaTransacciones(0 To aTransaccionItemCantidad - 1) As anmatTest.medicamentosDTOFraccion
                For lngI = 0 To aTransaccionItemCantidad - 1
                    ' Records the index before copying so that, if a copy throws, aIndiceItem
                    ' still names the failing item when the Catch runs.
                    aIndiceItem = lngI
                    xaTransacciones(lngI) = New anmatTest.medicamentosDTOFraccion
                    xaTransacciones(lngI).apellido = aaTransacciones(lngI).apellido
                    xaTransacciones(lngI).cantidad = aaTransacciones(lngI).cantidad
                    xaTransacciones(lngI).cuit_destino = aaTransacciones(lngI).cuit_destino
                    xaTransacciones(lngI).cuit_origen = aaTransacciones(lngI).cuit_origen
                    xaTransacciones(lngI).depto = aaTransacciones(lngI).depto
                    xaTransacciones(lngI).direccion = aaTransacciones(lngI).direccion
                    xaTransacciones(lngI).f_evento = aaTransacciones(lngI).f_evento
                    xaTransacciones(lngI).fecha_nacimiento = aaTransacciones(lngI).fecha_nacimiento
                    xaTransacciones(lngI).gln_destino = aaTransacciones(lngI).gln_destino
                    xaTransacciones(lngI).gln_origen = aaTransacciones(lngI).gln_origen
                    xaTransacciones(lngI).gtin = aaTransacciones(lngI).gtin
                    xaTransacciones(lngI).h_evento = aaTransacciones(lngI).h_evento
                    xaTransacciones(lngI).id_evento = aaTransacciones(lngI).id_evento
                    xaTransacciones(lngI).id_obra_social = aaTransacciones(lngI).id_obra_social
                    xaTransacciones(lngI).localidad = aaTransacciones(lngI).localidad
                    xaTransacciones(lngI).lote = aaTransacciones(lngI).lote
                    xaTransacciones(lngI).n_documento = aaTransacciones(lngI).n_documento
                    xaTransacciones(lngI).n_factura = aaTransacciones(lngI).n_factura
                    xaTransacciones(lngI).n_postal = aaTransacciones(lngI).n_postal
                    xaTransacciones(lngI).n_remito = aaTransacciones(lngI).n_remito
                    ' The only field whose name differs between source and target: the source
                    ' nombre goes to the proxy's nombres.
                    xaTransacciones(lngI).nombres = aaTransacciones(lngI).nombre
                    xaTransacciones(lngI).nro_asociado = aaTransacciones(lngI).nro_asociado
                    xaTransacciones(lngI).numero = aaTransacciones(lngI).numero
                    xaTransacciones(lngI).numero_serial = aaTransacciones(lngI).numero_serial
                    xaTransacciones(lngI).piso = aaTransacciones(lngI).piso
                    xaTransacciones(lngI).provincia = aaTransacciones(lngI).provincia
                    xaTransacciones(lngI).sexo = aaTransacciones(lngI).sexo
                    xaTransacciones(lngI).telefono = aaTransacciones(lngI).telefono
                    xaTransacciones(lngI).tipo_documento = aaTransacciones(lngI).tipo_documento
                    xaTransacciones(lngI).vencimiento = aaTransacciones(lngI).vencimiento
                Next

                ' Test-environment proxy; the production branch builds aanmat instead and
                ' otherwise repeats this code.
                Dim cliente As New aanmatTest

                ' An empty path turns off the dump of the outgoing request.
                If ArchivoXMLEnviado <> "" Then
                    Try
                        ' Serializamos conjunto y guardamos en archivo
                        Dim types(0) As Type
                        types(0) = GetType(anmatTest.medicamentosDTO)
                        ' The serializer is built for a single DTO and only element 0 is written,
                        ' so the file holds the first item even when several are sent. With an
                        ' empty array the index throws, and that exception is caught just below.
                        Dim serializer As XmlSerializer = New XmlSerializer(GetType(anmatTest.medicamentosDTOFraccion))
                        Using writer As TextWriter = New StreamWriter(ArchivoXMLEnviado)
                            serializer.Serialize(writer, xaTransacciones(0))
                        End Using
                    Catch ex As Exception
                        ' A failed dump is recorded but does not stop the send. strArchivoXMLError
                        ' is written only on failure and this method never clears it.
                        strArchivoXMLError = ex.Message
                    End Try
                End If

                Dim Salida As anmatTest.sendMedicamentosFraccionResponse
                ' Sends the whole array in one call with both credential pairs. A transport or
                ' service exception skips the rest of the block and lands in the outer Catch with
                ' error number 1.
                Salida = cliente.sendMedicamentosFraccion(xaTransacciones,
                                        Usuario, Password,
                                        TUsuario, TPassword)


                ' The reply is dumped before it is checked for Nothing, so the file is written as
                ' soon as the call returns.
                If ArchivoXMLRecibido <> "" Then
                    Try
                        ' Serializamos conjunto y guardamos en archivo
                        Dim serializer As XmlSerializer = New XmlSerializer(GetType(anmatTest.sendMedicamentosFraccionResponse))
                        ' Here the writer is closed by hand rather than by Using, so the file is
                        ' flushed only when Serialize returns normally.
                        Dim writer As TextWriter = New StreamWriter(ArchivoXMLRecibido)
                        serializer.Serialize(writer, Salida)
                        writer.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If

                ' No reply at all counts as failure, but iUltimoNumeroError is not set and stays
                ' 0.
                If Salida Is Nothing Then
                    aEnviarMedicamentosFraccion = False
                    Exit Function
                End If
                ' A reply with no body still returns True, leaving the code, result and error
                ' fields at their reset values.
                If Salida.[return] Is Nothing Then
                    Exit Function
                End If

                straRespuestaCodigoTransaccion = Salida.[return].codigoTransaccion
                ' resultado is paired with an XmlSerializer Specified flag. When the flag is False
                ' the field holds only its default, so it is copied only when flagged and
                ' otherwise keeps its reset value.
                If Salida.[return].resultadoSpecified Then iaRespuestaResultado = Salida.[return].resultado

                ' No error list means there is nothing to report; aaErrores stays the zero-length
                ' array set at the start.
                If Salida.[return].errores Is Nothing Then Exit Function
                iaErrorItemCantidad = Salida.[return].errores.Length
                ' Sizes the error array to the reply: two errors give aaErrores(0 To 1), and an
                ' empty list gives ReDim(-1), a zero-length array.
                ReDim aaErrores(iaErrorItemCantidad - 1)
                For lngI = 0 To Salida.[return].errores.Length - 1
                    ' Elements are filled in place without New, which relies on the element type
                    ' of aaErrores being a structure.
                    aaErrores(lngI).codigo = Salida.[return].errores(lngI)._c_error
                    aaErrores(lngI).descripcion = Salida.[return].errores(lngI)._d_error
                Next

            Catch ex As Exception
                ' Any exception in the branch ends here, including one thrown part way through the
                ' copy. The message is kept and the number is 1, distinct from the 99 used for a
                ' license refusal.
                aEnviarMedicamentosFraccion = False
                iUltimoNumeroError = 1
                strUltimoMensajeError = ex.Message
            End Try

        Else

            ' The date passed to the license check: the first item's event date when present,
            ' otherwise today.
            Dim aaa As Date = Now.Date
            If aaTransacciones.Length >= 1 Then
                ' Both Nothing and a blank or whitespace-only string fall back to today's date.
                If aaTransacciones(0).f_evento Is Nothing Then
                    aaa = Now.Date
                Else
                    If aaTransacciones(0).f_evento.Trim = "" Then
                        aaa = Now.Date
                    Else
                        ' A non-blank value must match day, month, year exactly, with two-digit
                        ' day and month and a four-digit year. Passing Nothing as the provider
                        ' makes ParseExact use the current culture.
                        aaa = Date.ParseExact(aaTransacciones(0).f_evento, "dd/MM/yyyy", Nothing)
                    End If
                End If
            Else
                aaa = Now.Date
            End If

            ' VB And does not short-circuit, so LicenciaFechaValida runs even when aLicenciaValida
            ' is already False. Only the first item's date is checked, whatever the later items
            ' carry.
            If aLicenciaValida And LicenciaFechaValida(aaa) Then

                Try

                    ' Same field mapping as the test branch, but into the production proxy's DTO
                    ' type.
                    Dim xaTransacciones(0 To aTransaccionItemCantidad - 1) As anmat.medicamentosDTOFraccion
                    For lngI = 0 To aTransaccionItemCantidad - 1
                        ' Records the index before copying so the Catch can still report which
                        ' item failed.
                        aIndiceItem = lngI
                        xaTransacciones(lngI) = New anmat.medicamentosDTOFraccion
                        xaTransacciones(lngI).apellido = aaTransacciones(lngI).apellido
                        xaTransacciones(lngI).cantidad = aaTransacciones(lngI).cantidad
                        xaTransacciones(lngI).cuit_destino = aaTransacciones(lngI).cuit_destino
                        xaTransacciones(lngI).cuit_origen = aaTransacciones(lngI).cuit_origen
                        xaTransacciones(lngI).depto = aaTransacciones(lngI).depto
                        xaTransacciones(lngI).direccion = aaTransacciones(lngI).direccion
                        xaTransacciones(lngI).f_evento = aaTransacciones(lngI).f_evento
                        xaTransacciones(lngI).fecha_nacimiento = aaTransacciones(lngI).fecha_nacimiento
                        xaTransacciones(lngI).gln_destino = aaTransacciones(lngI).gln_destino
                        xaTransacciones(lngI).gln_origen = aaTransacciones(lngI).gln_origen
                        xaTransacciones(lngI).gtin = aaTransacciones(lngI).gtin
                        xaTransacciones(lngI).h_evento = aaTransacciones(lngI).h_evento
                        xaTransacciones(lngI).id_evento = aaTransacciones(lngI).id_evento
                        xaTransacciones(lngI).id_obra_social = aaTransacciones(lngI).id_obra_social
                        xaTransacciones(lngI).localidad = aaTransacciones(lngI).localidad
                        xaTransacciones(lngI).lote = aaTransacciones(lngI).lote
                        xaTransacciones(lngI).n_documento = aaTransacciones(lngI).n_documento
                        xaTransacciones(lngI).n_factura = aaTransacciones(lngI).n_factura
                        xaTransacciones(lngI).n_postal = aaTransacciones(lngI).n_postal
                        xaTransacciones(lngI).n_remito = aaTransacciones(lngI).n_remito
                        xaTransacciones(lngI).nombres = aaTransacciones(lngI).nombre
                        xaTransacciones(lngI).nro_asociado = aaTransacciones(lngI).nro_asociado
                        xaTransacciones(lngI).numero = aaTransacciones(lngI).numero
                        xaTransacciones(lngI).numero_serial = aaTransacciones(lngI).numero_serial
                        xaTransacciones(lngI).piso = aaTransacciones(lngI).piso
                        xaTransacciones(lngI).provincia = aaTransacciones(lngI).provincia
                        xaTransacciones(lngI).sexo = aaTransacciones(lngI).sexo
                        xaTransacciones(lngI).telefono = aaTransacciones(lngI).telefono
                        xaTransacciones(lngI).tipo_documento = aaTransacciones(lngI).tipo_documento
                        xaTransacciones(lngI).vencimiento = aaTransacciones(lngI).vencimiento
                    Next

                    ' Production proxy; from here the steps match the test branch one for one.
                    Dim cliente As New aanmat

                    If ArchivoXMLEnviado <> "" Then
                        Try
                            ' Serializamos conjunto y guardamos en archivo
                            Dim types(0) As Type
                            types(0) = GetType(anmatTest.medicamentosDTO)
                            Dim serializer As XmlSerializer = New XmlSerializer(GetType(anmat.medicamentosDTOFraccion))
                            Using writer As TextWriter = New StreamWriter(ArchivoXMLEnviado)
                                ' As in the test branch, only the first item is written to the
                                ' request dump.
                                serializer.Serialize(writer, xaTransacciones(0))
                            End Using
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    Dim Salida As anmat.sendMedicamentosFraccionResponse
                    ' Exceptions from this call fall to the Catch below with error number 1.
                    Salida = cliente.sendMedicamentosFraccion(xaTransacciones,
                                            Usuario, Password,
                                            TUsuario, TPassword)


                    If ArchivoXMLRecibido <> "" Then
                        Try
                            ' Serializamos conjunto y guardamos en archivo
                            Dim serializer As XmlSerializer = New XmlSerializer(GetType(anmat.sendMedicamentosFraccionResponse))
                            Dim writer As TextWriter = New StreamWriter(ArchivoXMLRecibido)
                            serializer.Serialize(writer, Salida)
                            writer.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    ' A missing reply returns False with iUltimoNumeroError left at 0.
                    If Salida Is Nothing Then
                        aEnviarMedicamentosFraccion = False
                        Exit Function
                    End If
                    ' A reply without a body returns True with no code, result or errors captured.
                    If Salida.[return] Is Nothing Then
                        Exit Function
                    End If

                    straRespuestaCodigoTransaccion = Salida.[return].codigoTransaccion
                    ' Copied only when the Specified flag says the reply carried a result.
                    If Salida.[return].resultadoSpecified Then iaRespuestaResultado = Salida.[return].resultado

                    If Salida.[return].errores Is Nothing Then Exit Function
                    iaErrorItemCantidad = Salida.[return].errores.Length
                    ' Sized to the reply's error count; aaErrores is replaced, not appended to.
                    ReDim aaErrores(iaErrorItemCantidad - 1)
                    For lngI = 0 To Salida.[return].errores.Length - 1
                        aaErrores(lngI).codigo = Salida.[return].errores(lngI)._c_error
                        aaErrores(lngI).descripcion = Salida.[return].errores(lngI)._d_error
                    Next

                Catch ex As Exception
                    ' The 1 here separates runtime failures from the license refusal below.
                    aEnviarMedicamentosFraccion = False
                    iUltimoNumeroError = 1
                    strUltimoMensajeError = ex.Message
                End Try

            Else

                ' 99 marks a license refusal. Nothing is sent, and the response fields keep the
                ' values reset at the start.
                iUltimoNumeroError = 99
                strUltimoMensajeError = "Licencia no valida"
                aEnviarMedicamentosFraccion = False

            End If

        End If

    End Function

#End Region

#Region "PAMI 2454 Medicamentos DH en Serie"
    ''' <summary>
    ''' Same flow, reset rules and return rules as aEnviarMedicamentosFraccion, but each item
    ''' carries a serial range in desde_numero_serial and hasta_numero_serial instead of a quantity
    ''' and single serial, and the service call is sendMedicamentosDHSerie. The same shared fields
    ''' are read before the call and written after it.
    ''' </summary>
    Public Function aEnviarMedicamentosDHSerie() As Boolean

        Dim lngI As Integer

        aEnviarMedicamentosDHSerie = True
        lngI = 0

        iUltimoNumeroError = 0
        strUltimoMensajeError = ""

        iaErrorItemCantidad = 0
        ReDim aaErrores(-1)

        straRespuestaCodigoTransaccion = ""
        iaRespuestaResultado = Nothing

        ' Homologation mode uses the test proxy with no license check; other modes are gated
        ' below.
        If Modo = WSAFIPFE.rTipoAmbiente.iTestHomologacion Then

            Try

                ' Array bounds again come from aTransaccionItemCantidad; a count of 2 gives 0 To
                ' 1, and 0 gives an empty array.
                Dim xaTransacciones(0 To aTransaccionItemCantidad - 1) As anmatTest.medicamentosDTODHSerie
                For lngI = 0 To aTransaccionItemCantidad - 1
                    ' Set before each copy so aIndiceItem points at the failing item if a copy
                    ' throws.
                    aIndiceItem = lngI
                    xaTransacciones(lngI) = New anmatTest.medicamentosDTODHSerie
                    xaTransacciones(lngI).apellido = aaTransacciones(lngI).apellido
                    xaTransacciones(lngI).cuit_destino = aaTransacciones(lngI).cuit_destino
                    xaTransacciones(lngI).cuit_origen = aaTransacciones(lngI).cuit_origen
                    xaTransacciones(lngI).depto = aaTransacciones(lngI).depto
                    ' Start of the serial range; the range end is copied a few fields further
                    ' down.
                    xaTransacciones(lngI).desde_numero_serial = aaTransacciones(lngI).desde_numero_serial
                    xaTransacciones(lngI).direccion = aaTransacciones(lngI).direccion
                    xaTransacciones(lngI).f_evento = aaTransacciones(lngI).f_evento
                    xaTransacciones(lngI).fecha_nacimiento = aaTransacciones(lngI).fecha_nacimiento
                    xaTransacciones(lngI).gln_destino = aaTransacciones(lngI).gln_destino
                    xaTransacciones(lngI).gln_origen = aaTransacciones(lngI).gln_origen
                    xaTransacciones(lngI).gtin = aaTransacciones(lngI).gtin
                    xaTransacciones(lngI).h_evento = aaTransacciones(lngI).h_evento
                    xaTransacciones(lngI).hasta_numero_serial = aaTransacciones(lngI).hasta_numero_serial
                    xaTransacciones(lngI).id_evento = aaTransacciones(lngI).id_evento
                    xaTransacciones(lngI).id_obra_social = aaTransacciones(lngI).id_obra_social
                    xaTransacciones(lngI).localidad = aaTransacciones(lngI).localidad
                    xaTransacciones(lngI).lote = aaTransacciones(lngI).lote
                    xaTransacciones(lngI).n_documento = aaTransacciones(lngI).n_documento
                    xaTransacciones(lngI).n_factura = aaTransacciones(lngI).n_factura
                    xaTransacciones(lngI).n_postal = aaTransacciones(lngI).n_postal
                    xaTransacciones(lngI).n_remito = aaTransacciones(lngI).n_remito
                    ' As in the other method, the source nombre maps to the target nombres.
                    xaTransacciones(lngI).nombres = aaTransacciones(lngI).nombre
                    xaTransacciones(lngI).nro_asociado = aaTransacciones(lngI).nro_asociado
                    xaTransacciones(lngI).numero = aaTransacciones(lngI).numero
                    xaTransacciones(lngI).piso = aaTransacciones(lngI).piso
                    xaTransacciones(lngI).provincia = aaTransacciones(lngI).provincia
                    xaTransacciones(lngI).sexo = aaTransacciones(lngI).sexo
                    xaTransacciones(lngI).telefono = aaTransacciones(lngI).telefono
                    xaTransacciones(lngI).tipo_documento = aaTransacciones(lngI).tipo_documento
                    xaTransacciones(lngI).vencimiento = aaTransacciones(lngI).vencimiento
                Next

                Dim cliente As New aanmatTest

                ' An empty path turns off the request dump.
                If ArchivoXMLEnviado <> "" Then
                    Try
                        ' Serializamos conjunto y guardamos en archivo
                        Dim types(0) As Type
                        types(0) = GetType(anmatTest.medicamentosDTO)
                        ' Only element 0 is serialized, so the file shows the first range item
                        ' even for multi-item batches.
                        Dim serializer As XmlSerializer = New XmlSerializer(GetType(anmatTest.medicamentosDTODHSerie))
                        Using writer As TextWriter = New StreamWriter(ArchivoXMLEnviado)
                            serializer.Serialize(writer, xaTransacciones(0))
                        End Using
                    Catch ex As Exception
                        ' A failed dump is recorded without stopping the send.
                        strArchivoXMLError = ex.Message
                    End Try
                End If

                Dim Salida As anmatTest.sendMedicamentosDHSerieResponse
                ' One call sends every item. Exceptions go to the outer Catch with error number 1.
                Salida = cliente.sendMedicamentosDHSerie(xaTransacciones,
                                        Usuario, Password,
                                        TUsuario, TPassword)


                ' The reply is dumped before the null checks that follow.
                If ArchivoXMLRecibido <> "" Then
                    Try
                        ' Serializamos conjunto y guardamos en archivo
                        Dim serializer As XmlSerializer = New XmlSerializer(GetType(anmatTest.sendMedicamentosDHSerieResponse))
                        Dim writer As TextWriter = New StreamWriter(ArchivoXMLRecibido)
                        serializer.Serialize(writer, Salida)
                        writer.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If

                ' No reply returns False without setting an error number.
                If Salida Is Nothing Then
                    aEnviarMedicamentosDHSerie = False
                    Exit Function
                End If
                ' A reply without a body returns True with the response fields still reset.
                If Salida.[return] Is Nothing Then
                    Exit Function
                End If

                straRespuestaCodigoTransaccion = Salida.[return].codigoTransaccion
                ' Copied only when the reply flags the result as present.
                If Salida.[return].resultadoSpecified Then iaRespuestaResultado = Salida.[return].resultado

                If Salida.[return].errores Is Nothing Then Exit Function
                iaErrorItemCantidad = Salida.[return].errores.Length
                ' Two reported errors give aaErrores(0 To 1); no list leaves it empty.
                ReDim aaErrores(iaErrorItemCantidad - 1)
                For lngI = 0 To Salida.[return].errores.Length - 1
                    aaErrores(lngI).codigo = Salida.[return].errores(lngI)._c_error
                    aaErrores(lngI).descripcion = Salida.[return].errores(lngI)._d_error
                Next

            Catch ex As Exception
                ' Any exception in the branch, from the copy, the call or the unpacking, sets
                ' number 1 and keeps the message.
                aEnviarMedicamentosDHSerie = False
                iUltimoNumeroError = 1
                strUltimoMensajeError = ex.Message
            End Try

        Else

            ' The license date is the first item's event date, or today when there are no items or
            ' the date is blank.
            Dim aaa As Date = Now.Date
            If aaTransacciones.Length >= 1 Then
                If aaTransacciones(0).f_evento Is Nothing Then
                    aaa = Now.Date
                Else
                    If aaTransacciones(0).f_evento.Trim = "" Then
                        aaa = Now.Date
                    Else
                        ' Must match the exact day, month, year pattern to parse.
                        aaa = Date.ParseExact(aaTransacciones(0).f_evento, "dd/MM/yyyy", Nothing)
                    End If
                End If
            Else
                aaa = Now.Date
            End If

            ' Both operands are always evaluated because And does not short-circuit; only the
            ' first item's date takes part.
            If aLicenciaValida And LicenciaFechaValida(aaa) Then

                Try

                    ' Production mapping, field for field the same as the test branch.
                    Dim xaTransacciones(0 To aTransaccionItemCantidad - 1) As anmat.medicamentosDTODHSerie
                    For lngI = 0 To aTransaccionItemCantidad - 1
                        ' Set before each copy so the Catch can report the failing item.
                        aIndiceItem = lngI
                        xaTransacciones(lngI) = New anmat.medicamentosDTODHSerie
                        xaTransacciones(lngI).apellido = aaTransacciones(lngI).apellido
                        xaTransacciones(lngI).cuit_destino = aaTransacciones(lngI).cuit_destino
                        xaTransacciones(lngI).cuit_origen = aaTransacciones(lngI).cuit_origen
                        xaTransacciones(lngI).depto = aaTransacciones(lngI).depto
                        xaTransacciones(lngI).desde_numero_serial = aaTransacciones(lngI).desde_numero_serial
                        xaTransacciones(lngI).direccion = aaTransacciones(lngI).direccion
                        xaTransacciones(lngI).f_evento = aaTransacciones(lngI).f_evento
                        xaTransacciones(lngI).fecha_nacimiento = aaTransacciones(lngI).fecha_nacimiento
                        xaTransacciones(lngI).gln_destino = aaTransacciones(lngI).gln_destino
                        xaTransacciones(lngI).gln_origen = aaTransacciones(lngI).gln_origen
                        xaTransacciones(lngI).gtin = aaTransacciones(lngI).gtin
                        xaTransacciones(lngI).h_evento = aaTransacciones(lngI).h_evento
                        xaTransacciones(lngI).hasta_numero_serial = aaTransacciones(lngI).hasta_numero_serial
                        xaTransacciones(lngI).id_evento = aaTransacciones(lngI).id_evento
                        xaTransacciones(lngI).id_obra_social = aaTransacciones(lngI).id_obra_social
                        xaTransacciones(lngI).localidad = aaTransacciones(lngI).localidad
                        xaTransacciones(lngI).lote = aaTransacciones(lngI).lote
                        xaTransacciones(lngI).n_documento = aaTransacciones(lngI).n_documento
                        xaTransacciones(lngI).n_factura = aaTransacciones(lngI).n_factura
                        xaTransacciones(lngI).n_postal = aaTransacciones(lngI).n_postal
                        xaTransacciones(lngI).n_remito = aaTransacciones(lngI).n_remito
                        xaTransacciones(lngI).nombres = aaTransacciones(lngI).nombre
                        xaTransacciones(lngI).nro_asociado = aaTransacciones(lngI).nro_asociado
                        xaTransacciones(lngI).numero = aaTransacciones(lngI).numero
                        xaTransacciones(lngI).piso = aaTransacciones(lngI).piso
                        xaTransacciones(lngI).provincia = aaTransacciones(lngI).provincia
                        xaTransacciones(lngI).sexo = aaTransacciones(lngI).sexo
                        xaTransacciones(lngI).telefono = aaTransacciones(lngI).telefono
                        xaTransacciones(lngI).tipo_documento = aaTransacciones(lngI).tipo_documento
                        xaTransacciones(lngI).vencimiento = aaTransacciones(lngI).vencimiento
                    Next

                    ' Production proxy; the remaining steps match the test branch.
                    Dim cliente As New aanmat

                    If ArchivoXMLEnviado <> "" Then
                        Try
                            ' Serializamos conjunto y guardamos en archivo
                            Dim types(0) As Type
                            types(0) = GetType(anmat.medicamentosDTO)
                            Dim serializer As XmlSerializer = New XmlSerializer(GetType(anmat.medicamentosDTODHSerie))
                            Using writer As TextWriter = New StreamWriter(ArchivoXMLEnviado)
                                ' Writes only the first item of the batch.
                                serializer.Serialize(writer, xaTransacciones(0))
                            End Using
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    Dim Salida As anmat.sendMedicamentosDHSerieResponse
                    ' Failures from the service call land in the Catch below.
                    Salida = cliente.sendMedicamentosDHSerie(xaTransacciones,
                                            Usuario, Password,
                                            TUsuario, TPassword)


                    If ArchivoXMLRecibido <> "" Then
                        Try
                            ' Serializamos conjunto y guardamos en archivo
                            Dim serializer As XmlSerializer = New XmlSerializer(GetType(anmat.sendMedicamentosDHSerieResponse))
                            Dim writer As TextWriter = New StreamWriter(ArchivoXMLRecibido)
                            serializer.Serialize(writer, Salida)
                            writer.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    ' A missing reply returns False with iUltimoNumeroError still 0.
                    If Salida Is Nothing Then
                        aEnviarMedicamentosDHSerie = False
                        Exit Function
                    End If
                    ' A reply without a body still counts as success.
                    If Salida.[return] Is Nothing Then
                        Exit Function
                    End If

                    straRespuestaCodigoTransaccion = Salida.[return].codigoTransaccion
                    ' Copied only when the Specified flag is set.
                    If Salida.[return].resultadoSpecified Then iaRespuestaResultado = Salida.[return].resultado

                    If Salida.[return].errores Is Nothing Then Exit Function
                    iaErrorItemCantidad = Salida.[return].errores.Length
                    ' Replaces aaErrores with one element per reported error.
                    ReDim aaErrores(iaErrorItemCantidad - 1)
                    For lngI = 0 To Salida.[return].errores.Length - 1
                        aaErrores(lngI).codigo = Salida.[return].errores(lngI)._c_error
                        aaErrores(lngI).descripcion = Salida.[return].errores(lngI)._d_error
                    Next

                Catch ex As Exception
                    ' Runtime failures use number 1, distinct from the 99 license refusal.
                    aEnviarMedicamentosDHSerie = False
                    iUltimoNumeroError = 1
                    strUltimoMensajeError = ex.Message
                End Try

            Else

                ' License refusal: nothing is sent and the method returns False with number 99.
                iUltimoNumeroError = 99
                strUltimoMensajeError = "Licencia no valida"
                aEnviarMedicamentosDHSerie = False

            End If

        End If

    End Function

#End Region

#End Region

End Class
