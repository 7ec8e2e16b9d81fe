' Queries a remote transaction-listing service and copies its reply into the pami object's shared
' fields. Both entry points reset the error fields and pick a test or production client from Modo.
' They can write the request and the raw reply to XML files, then call the service with the stored
' Usuario, Password, TUsuario and TPassword credentials. The result flag, error list and each
' returned transaction are then copied into isRespuestaResultado, asErrores and asTransacciones
' with their counts. vGetTransacciones sends asTransacciones(0) as the query;
' sGetTransaccionesManual sends thirteen loose strings, or delegates to vGetTransaccionesManual
' when sVersion is 1.
Imports System.Web.Services
Imports System.Security.Cryptography.X509Certificates
Imports Google.GData.Spreadsheets
Imports Google.GData.Client
Imports MySql.Data.MySqlClient
Imports System.IO
Imports System.Security
Imports QRCoder
Imports System.Drawing.Bitmap

Partial Public Class pami

#Region "Propiedades privadas"
#End Region

#Region "Metodos Privados"
    ''' <summary>
    ''' Returns True unless the reply is Nothing or an exception escapes, so True only means the
    ''' call completed; callers must still read isRespuestaResultado, isErrorItemCantidad and
    ''' asErrores to see whether the service rejected the query. asTransacciones(0) must be filled
    ''' before calling, because it is the request that is sent and also the first slot that returned
    ''' rows are written into.
    ''' </summary>
    Friend Function vGetTransacciones() As Boolean
        'Funcionalidad para la Version 1.0' 
        vGetTransacciones = True

        ' One index serves both the error-copy loop and the transaction-copy loop; each For resets
        ' it, so sharing it is harmless.
        Dim i As Integer = 0

        'Inicializo la salida de error.
        iUltimoNumeroError = 0
        ' The last-error fields are cleared first so a message from an earlier call cannot be
        ' mistaken for this one. The Nothing-reply exit further down leaves them at 0 and "", so
        ' in that case only the False return reports the failure.
        strUltimoMensajeError = ""
        'Inicio parametros propios de la clase
        isErrorItemCantidad = 0
        ' isCantPaginas is only reset here and is not written again anywhere in this method.
        isCantPaginas = 0
        ' ReDim to -1 leaves asErrores as a zero-length array rather than Nothing, so callers can
        ' loop over it safely even when the reply carries no errores block.
        ReDim asErrores(-1)
        ' strsRespuestaCodigoTransaccion is only refilled when the reply has a return block, so it
        ' stays "" after a Nothing reply, an exception, or a reply without return.
        strsRespuestaCodigoTransaccion = ""
        ' The result flag starts as False, so any early exit or exception leaves it reporting
        ' failure. sTransaccionItemCantidad is not reset at this point, so a reply without a
        ' return block keeps the count from the previous call.
        isRespuestaResultado = False


        ' Only the homologation value selects the test proxy; every other Modo value falls into
        ' the production branch below. The two branches are step for step the same apart from the
        ' proxy and response types, so any mapping change has to be made in both.
        If Modo = WSAFIPFE.rTipoAmbiente.iTestHomologacion Then
            Try
                Dim vOperaciones As New vvsenasaTest
                ' The proxy timeout comes from sTimeOut on each call, so changing sTimeOut affects
                ' the next request without rebuilding anything else.
                vOperaciones.isendtimeout = Me.sTimeOut

                ' An empty ArchivoXMLEnviado turns request logging off. A non-empty path is opened
                ' with StreamWriter, which creates the file or overwrites an existing one on every
                ' call.
                If Not ArchivoXMLEnviado = "" Then
                    'grabo el xml de entrada
                    Try
                        Dim alltypes(0) As Type
                        alltypes(0) = GetType(pami.sTransaccion)
                        'Instantiate a new XmlSerializer and pass it the Type object. 
                        Dim x As New System.Xml.Serialization.XmlSerializer(GetType(pami.sTransaccion))
                        'Instantiate a TextWriter to write to a file.
                        Using writer As New StreamWriter(Me.ArchivoXMLEnviado)
                            'Serialize the object, and close the TextWriter
                            x.Serialize(writer, asTransacciones(0))
                        End Using
                    Catch ex As Exception
                        ' A logging failure only records its message in strArchivoXMLError. The
                        ' return value is not changed and the service call still runs.
                        ' strArchivoXMLError is not cleared at the start, so an old message can
                        ' outlive a later successful write.
                        strArchivoXMLError = ex.Message
                    End Try
                End If

                ' The response type belongs to the test proxy's namespace; the production branch
                ' uses a different class with the same shape, so the two cannot share a variable.
                Dim varResponse As WSAFIPFE.vsenasatest.getTransaccionesResponse
                ' asTransacciones(0) is sent as the query together with the credentials. If
                ' asTransacciones has no element 0, the indexing exception goes to the outer Catch
                ' and is reported as error 1 rather than being thrown to the caller.
                varResponse = vOperaciones.getTransacciones(asTransacciones(0), Usuario, Password, TUsuario, TPassword)

                ' The reply is written to file before it is inspected, so the file holds exactly
                ' what the proxy returned even if the mapping below later fails.
                If Not ArchivoXMLRecibido = "" Then
                    'grabo el xml recibido
                    Try

                        'Instantiate a new XmlSerializer and pass it the Type object. 
                        Dim x As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFE.vsenasatest.getTransaccionesResponse))
                        'Instantiate a TextWriter to write to a file.
                        Using writer As New StreamWriter(Me.ArchivoXMLRecibido)
                            'Serialize the object, and close the TextWriter
                            x.Serialize(writer, varResponse)
                        End Using
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If

                ' A Nothing reply returns False but leaves iUltimoNumeroError at 0. A caller can
                ' tell this case from an exception only because an exception sets the number to 1.
                ' Exit Function inside the Try skips the whole mapping.
                If varResponse Is Nothing Then
                    vGetTransacciones = False
                    Exit Function
                End If

                'Verifico si envio un mensaje de error'

                If varResponse.[return] Is Nothing Then
                    'No hay data para verificar. 
                Else
                    'Verifico si trajo un mensaje de error. 
                    strsRespuestaCodigoTransaccion = varResponse.[return].codigoTransaccion
                    ' When the reply leaves out resultado, the code assumes success and sets True.
                    ' Without this branch the flag would keep the False set during the reset.
                    If varResponse.[return].resultadoSpecified Then
                        isRespuestaResultado = varResponse.[return].resultado
                    Else
                        isRespuestaResultado = True
                    End If

                    ' A Nothing errores block leaves isErrorItemCantidad at 0 and asErrores as the
                    ' empty array made during the reset.
                    If varResponse.[return].errores Is Nothing Then
                        'El array no tiene datos'
                    Else
                        isErrorItemCantidad = varResponse.[return].errores.Length
                        ' The array is sized to the reply: three errors give ReDim asErrores(2),
                        ' holding indexes 0 to 2. An empty errores array gives ReDim
                        ' asErrores(-1), and the loop 0 To -1 then runs zero times.
                        ReDim asErrores(isErrorItemCantidad - 1)
                        For i = 0 To varResponse.[return].errores.Length - 1
                            ' Each entry takes c_error as codigo and d_error as descripcion. These
                            ' are copied as returned, without nvl, so a missing value may stay
                            ' Nothing.
                            asErrores(i).codigo = varResponse.[return].errores(i).c_error
                            asErrores(i).descripcion = varResponse.[return].errores(i).d_error
                        Next
                    End If

                    ' A Nothing list sets the count to 0. Otherwise the count is set to
                    ' list.Length before the loop, and the loop writes into asTransacciones(0) to
                    ' asTransacciones(Length - 1), so the array must hold that many slots by then
                    ' or the index error lands in the Catch.
                    If varResponse.[return].list Is Nothing Then
                        'El array no tiene datos'
                        sTransaccionItemCantidad = 0
                    Else
                        'El array si tiene datos'
                        sTransaccionItemCantidad = varResponse.[return].list.Length
                        ' Setting the count sizes asTransacciones to the returned list (its setter
                        ' runs ReDim, which also clears the request held in element 0).
                        For i = 0 To varResponse.[return].list.Length - 1

                            ' String fields go through nvl so callers get "" instead of Nothing
                            ' for absent values and can compare or concatenate without null
                            ' checks.
                            asTransacciones(i).apellidoNombres = nvl(varResponse.[return].list(i).apellidoNombres)
                            ' cantidad is trusted only when cantidadSpecified is set; otherwise 0
                            ' is stored. An omitted quantity therefore looks the same to callers
                            ' as a quantity of zero.
                            If varResponse.[return].list(i).cantidadSpecified Then
                                asTransacciones(i).n_cantidad = varResponse.[return].list(i).cantidad
                            Else
                                asTransacciones(i).n_cantidad = 0
                            End If

                            asTransacciones(i).cod_producto = nvl(varResponse.[return].list(i).cod_producto)
                            asTransacciones(i).cuit = nvl(varResponse.[return].list(i).cuit)
                            ' provincia is copied as returned, without nvl, so unlike its
                            ' neighbours it may hold whatever empty value the proxy produced.
                            asTransacciones(i).provincia = varResponse.[return].list(i).provincia
                            asTransacciones(i).observaciones = nvl(varResponse.[return].list(i).observaciones)
                            ' There is no Else here. When numeroSpecified is False, the slot keeps
                            ' whatever numero it already held instead of being cleared.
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
                            ' The service's localidad is stored in clocalidad; the local field
                            ' name differs from the service field.
                            asTransacciones(i).clocalidad = nvl(varResponse.[return].list(i).localidad)

                            ' Dates are handled as strings and only normalised by nvl.
                            ' f_vencimiento goes to f_vto, and the service's f_transaccion is
                            ' stored in f_operacion.
                            asTransacciones(i).f_vto = nvl(varResponse.[return].list(i).f_vencimiento)
                            asTransacciones(i).f_operacion = nvl(varResponse.[return].list(i).f_transaccion)
                            asTransacciones(i).f_elaboracion = nvl(varResponse.[return].list(i).f_elaboracion)

                            ' The flag is False for Nothing, "", "false" or "falso", and True for
                            ' anything else, e.g. "true" or "1". Or evaluates all three tests, but
                            ' VB's = treats Nothing as "", so a missing value does not throw.
                            If String.IsNullOrEmpty(varResponse.[return].list(i).en_transporte) Or varResponse.[return].list(i).en_transporte = "false" Or varResponse.[return].list(i).en_transporte = "falso" Then
                                asTransacciones(i).en_transporte = False
                            Else
                                asTransacciones(i).en_transporte = True
                            End If

                            asTransacciones(i).direccion = nvl(varResponse.[return].list(i).direccion)
                            ' The three d_agente_* values from the reply are stored in the gln_*
                            ' fields: destino, informador and origen, in that order.
                            asTransacciones(i).gln_destino = nvl(varResponse.[return].list(i).d_agente_destino)
                            asTransacciones(i).gln_informador = nvl(varResponse.[return].list(i).d_agente_informador)
                            asTransacciones(i).gln_origen = nvl(varResponse.[return].list(i).d_agente_origen)
                            ' id_transaccion is turned into text with ToString instead of nvl, so
                            ' it is the one identifier here that is not normalised to "".
                            asTransacciones(i).id_transaccion = varResponse.[return].list(i).id_transaccion.ToString
                            asTransacciones(i).d_producto = nvl(varResponse.[return].list(i).d_producto)
                            ' d_tipo_transaccion from the reply is stored in id_tipotransaccion.
                            asTransacciones(i).id_tipotransaccion = nvl(varResponse.[return].list(i).d_tipo_transaccion)
                            asTransacciones(i).d_evento = nvl(varResponse.[return].list(i).d_evento)
                            asTransacciones(i).d_estado_transaccion = nvl(varResponse.[return].list(i).d_estado_transaccion)

                        Next
                    End If
                End If

            Catch ex As Exception
                ' Any exception from the proxy, the indexing or the mapping returns False, sets
                ' error number 1 with the exception text, and zeroes the count. Slots already
                ' written before the failure stay in asTransacciones, but the zero count tells
                ' callers to ignore them.
                vGetTransacciones = False
                iUltimoNumeroError = 1
                strUltimoMensajeError = ex.Message
                sTransaccionItemCantidad = 0
            End Try

        Else
            ' Production branch: the same steps as above, using the vvsenasa proxy and the
            ' WSAFIPFE.vsenasa response type.
            Try
                Dim vOperaciones As New vvsenasa
                vOperaciones.isendtimeout = Me.sTimeOut

                If Not ArchivoXMLEnviado = "" Then
                    'grabo el xml de entrada
                    Try
                        Dim alltypes(0) As Type
                        alltypes(0) = GetType(pami.sTransaccion)
                        'Instantiate a new XmlSerializer and pass it the Type object. 
                        Dim x As New System.Xml.Serialization.XmlSerializer(GetType(pami.sTransaccion))
                        'Instantiate a TextWriter to write to a file.
                        Using writer As New StreamWriter(Me.ArchivoXMLEnviado)
                            'Serialize the object, and close the TextWriter
                            x.Serialize(writer, asTransacciones(0))
                        End Using
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If

                Dim varResponse As WSAFIPFE.vsenasa.getTransaccionesResponse
                ' As in the test branch, asTransacciones(0) is the query, and a missing element 0
                ' raises an exception that is handled by this branch's Catch.
                varResponse = vOperaciones.getTransacciones(asTransacciones(0), Usuario, Password, TUsuario, TPassword)

                If Not ArchivoXMLRecibido = "" Then
                    'grabo el xml recibido
                    Try

                        'Instantiate a new XmlSerializer and pass it the Type object. 
                        Dim x As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFE.vsenasa.getTransaccionesResponse))
                        'Instantiate a TextWriter to write to a file.
                        Using writer As New StreamWriter(Me.ArchivoXMLRecibido)
                            'Serialize the object, and close the TextWriter
                            x.Serialize(writer, varResponse)
                        End Using
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If

                ' A Nothing reply ends with False while the error number stays 0, the same as in
                ' the test branch.
                If varResponse Is Nothing Then
                    vGetTransacciones = False
                    Exit Function
                End If

                'Verifico si envio un mensaje de error'

                If varResponse.[return] Is Nothing Then
                    'No hay data para verificar. 
                Else
                    'Verifico si trajo un mensaje de error. 
                    strsRespuestaCodigoTransaccion = varResponse.[return].codigoTransaccion
                    ' If resultado is omitted, the result is taken as True, so only an explicit
                    ' False from the service marks the response as failed.
                    If varResponse.[return].resultadoSpecified Then
                        isRespuestaResultado = varResponse.[return].resultado
                    Else
                        isRespuestaResultado = True
                    End If

                    If varResponse.[return].errores Is Nothing Then
                        'El array no tiene datos'
                    Else
                        isErrorItemCantidad = varResponse.[return].errores.Length
                        ' Sizing works as in the test branch: N errors give ReDim asErrores(N -
                        ' 1), and zero errors give an empty array.
                        ReDim asErrores(isErrorItemCantidad - 1)
                        For i = 0 To varResponse.[return].errores.Length - 1
                            asErrores(i).codigo = varResponse.[return].errores(i).c_error
                            asErrores(i).descripcion = varResponse.[return].errores(i).d_error
                        Next
                    End If

                    If varResponse.[return].list Is Nothing Then
                        'El array no tiene datos'
                        sTransaccionItemCantidad = 0
                    Else
                        'El array si tiene datos'
                        sTransaccionItemCantidad = varResponse.[return].list.Length
                        ' This loop indexes asTransacciones(i) up to list.Length - 1, so it relies
                        ' on the count assignment just above having sized the array to the list;
                        ' otherwise the out-of-range error goes to this branch's Catch.
                        For i = 0 To varResponse.[return].list.Length - 1

                            asTransacciones(i).apellidoNombres = nvl(varResponse.[return].list(i).apellidoNombres)
                            If varResponse.[return].list(i).cantidadSpecified Then
                                asTransacciones(i).n_cantidad = varResponse.[return].list(i).cantidad
                            Else
                                asTransacciones(i).n_cantidad = 0
                            End If

                            asTransacciones(i).cod_producto = nvl(varResponse.[return].list(i).cod_producto)
                            asTransacciones(i).cuit = nvl(varResponse.[return].list(i).cuit)
                            ' As in the test branch, provincia skips nvl and is copied unchanged.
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

                            ' The same truth rule as in the test branch: only Nothing, "", "false"
                            ' and "falso" mean not in transport.
                            If String.IsNullOrEmpty(varResponse.[return].list(i).en_transporte) Or varResponse.[return].list(i).en_transporte = "false" Or varResponse.[return].list(i).en_transporte = "falso" Then
                                asTransacciones(i).en_transporte = False
                            Else
                                asTransacciones(i).en_transporte = True
                            End If

                            asTransacciones(i).direccion = nvl(varResponse.[return].list(i).direccion)
                            asTransacciones(i).gln_destino = nvl(varResponse.[return].list(i).d_agente_destino)
                            asTransacciones(i).gln_informador = nvl(varResponse.[return].list(i).d_agente_informador)
                            asTransacciones(i).gln_origen = nvl(varResponse.[return].list(i).d_agente_origen)
                            ' id_transaccion is again converted with ToString rather than nvl.
                            asTransacciones(i).id_transaccion = varResponse.[return].list(i).id_transaccion.ToString
                            asTransacciones(i).d_producto = nvl(varResponse.[return].list(i).d_producto)
                            asTransacciones(i).id_tipotransaccion = nvl(varResponse.[return].list(i).d_tipo_transaccion)
                            asTransacciones(i).d_evento = nvl(varResponse.[return].list(i).d_evento)
                            asTransacciones(i).d_estado_transaccion = nvl(varResponse.[return].list(i).d_estado_transaccion)

                        Next
                    End If
                End If

            Catch ex As Exception
                ' Failure handling matches the test branch: False, error 1, the exception message,
                ' and a zero count.
                vGetTransacciones = False
                iUltimoNumeroError = 1
                strUltimoMensajeError = ex.Message
                sTransaccionItemCantidad = 0
            End Try

        End If

    End Function

    ''' <summary>
    ''' Turns Nothing or "" into "" and returns any other string unchanged. For example,
    ''' nvl(Nothing) gives "", and nvl(" ") gives " " because whitespace does not count as empty.
    ''' Every mapping above relies on this so stored text fields are never Nothing.
    ''' </summary>
    Friend Function nvl(ByVal cCadena As String) As String
        Dim sReturn As String
        If String.IsNullOrEmpty(cCadena) Then
            sReturn = ""
        Else
            sReturn = cCadena
        End If
        nvl = sReturn
    End Function

#End Region

#Region "Obtener Transacciones Manual"
    ''' <summary>
    ''' Sends thirteen positional string arguments, a2 to a14, followed by the stored credentials,
    ''' to the service's getTransaccionesManual. Their meaning is set by that service call, not by
    ''' this method. Results come back through the same class fields as vGetTransacciones, and the
    ''' return value has the same meaning.
    ''' </summary>
    Function sGetTransaccionesManual(ByVal a2 As String, ByVal a3 As String, ByVal a4 As String, ByVal a5 As String,
                                     ByVal a6 As String, ByVal a7 As String, ByVal a8 As String, ByVal a9 As String,
                                     ByVal a10 As String, ByVal a11 As String, ByVal a12 As String, ByVal a13 As String,
                                     ByVal a14 As String) As Boolean

        ' When sVersion is 1, the whole call is handed to vGetTransaccionesManual and nothing
        ' below runs, including the resets; the result is whatever that method returns.
        If sVersion = 1 Then
            Return vGetTransaccionesManual(a2, a3, a4, a5, a6, a7, a8, a9, a10, a11, a12, a13, a14)
        End If
        'Funcionalidad para la Version 1.0' 
        sGetTransaccionesManual = True

        Dim i As Integer = 0

        'Inicializo la salida de error.
        iUltimoNumeroError = 0
        ' The error fields are cleared as in vGetTransacciones. A Nothing reply again returns
        ' False with error number 0.
        strUltimoMensajeError = ""
        'Inicio parametros propios de la clase
        isErrorItemCantidad = 0
        ' Unlike vGetTransacciones, this reset clears sTransaccionItemCantidad but not
        ' isRespuestaResultado. A failed call, a Nothing reply, or a reply without a return block
        ' therefore leaves the previous call's result flag in place.
        isCantPaginas = 0
        ' An empty rather than Nothing error array, so callers can loop over asErrores without a
        ' null check.
        ReDim asErrores(-1)
        strsRespuestaCodigoTransaccion = ""
        sTransaccionItemCantidad = 0

        ' The test branch here uses the senasaTest proxy and the ssenasatest types, not the vv*
        ' proxies used by vGetTransacciones, and sets no timeout on the proxy.
        If Modo = WSAFIPFE.rTipoAmbiente.iTestHomologacion Then
            Try
                Dim vOperaciones As New senasaTest
                ' The sent-XML file still records asTransacciones(0), not the a2 to a14 strings
                ' actually passed to the service, so it does not show this request's real
                ' parameters.
                If Not ArchivoXMLEnviado = "" Then
                    'grabo el xml de entrada
                    Try
                        Dim alltypes(0) As Type
                        alltypes(0) = GetType(pami.sTransaccion)
                        'Instantiate a new XmlSerializer and pass it the Type object. 
                        Dim x As New System.Xml.Serialization.XmlSerializer(GetType(pami.sTransaccion))
                        'Instantiate a TextWriter to write to a file.
                        Using writer As New StreamWriter(Me.ArchivoXMLEnviado)
                            'Serialize the object, and close the TextWriter
                            x.Serialize(writer, asTransacciones(0))
                        End Using
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
                Dim varResponse As WSAFIPFE.ssenasatest.getTransaccionesResponse
                ' The thirteen strings are forwarded in the order received, then Usuario,
                ' Password, TUsuario and TPassword; any exception here is handled by the outer
                ' Catch.
                varResponse = vOperaciones.getTransaccionesManual(a2, a3, a4, a5, a6, a7, a8, a9, a10, a11, a12, a13,
                                                                  a14,
                                                                  Usuario, Password, TUsuario, TPassword)

                ' The reply file is written before the Nothing check, the same as in
                ' vGetTransacciones, and overwrites any earlier file at that path.
                If Not ArchivoXMLRecibido = "" Then
                    'grabo el xml recibido
                    Try

                        'Instantiate a new XmlSerializer and pass it the Type object. 
                        Dim x As New System.Xml.Serialization.XmlSerializer(
                            GetType(WSAFIPFE.ssenasatest.getTransaccionesResponse))
                        'Instantiate a TextWriter to write to a file.
                        Using writer As New StreamWriter(Me.ArchivoXMLRecibido)
                            'Serialize the object, and close the TextWriter
                            x.Serialize(writer, varResponse)
                        End Using
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If

                ' A Nothing reply returns False without setting an error number or message.
                If varResponse Is Nothing Then
                    sGetTransaccionesManual = False
                    Exit Function
                End If

                'Verifico si envio un mensaje de error'

                If varResponse.[return] Is Nothing Then
                    'No hay data para verificar. 
                Else
                    'Verifico si trajo un mensaje de error. 
                    strsRespuestaCodigoTransaccion = varResponse.[return].codigoTransaccion
                    ' A missing resultado is read as success, as in vGetTransacciones.
                    If varResponse.[return].resultadoSpecified Then
                        isRespuestaResultado = varResponse.[return].resultado
                    Else
                        isRespuestaResultado = True
                    End If

                    If varResponse.[return].errores Is Nothing Then
                        'El array no tiene datos'
                    Else
                        isErrorItemCantidad = varResponse.[return].errores.Length
                        ' N returned errors give ReDim asErrores(N - 1); zero errors give an empty
                        ' array and the loop does not run.
                        ReDim asErrores(isErrorItemCantidad - 1)
                        For i = 0 To varResponse.[return].errores.Length - 1
                            asErrores(i).codigo = varResponse.[return].errores(i).c_error
                            asErrores(i).descripcion = varResponse.[return].errores(i).d_error
                        Next
                    End If

                    ' The count is always reset to 0 at the start of this method, so a reply
                    ' without a return block reports zero items here, unlike in vGetTransacciones.
                    If varResponse.[return].list Is Nothing Then
                        'El array no tiene datos'
                        sTransaccionItemCantidad = 0
                    Else
                        'El array si tiene datos'
                        sTransaccionItemCantidad = varResponse.[return].list.Length
                        ' As in vGetTransacciones, setting the count sizes the array to the list.
                        For i = 0 To varResponse.[return].list.Length - 1

                            ' The mapping matches vGetTransacciones except for the date fields and
                            ' id_transaccion_global handled below.
                            asTransacciones(i).apellidoNombres = nvl(varResponse.[return].list(i).apellidoNombres)
                            If varResponse.[return].list(i).cantidadSpecified Then
                                asTransacciones(i).n_cantidad = varResponse.[return].list(i).cantidad
                            Else
                                asTransacciones(i).n_cantidad = 0
                            End If

                            asTransacciones(i).cod_producto = nvl(varResponse.[return].list(i).cod_producto)
                            asTransacciones(i).cuit = nvl(varResponse.[return].list(i).cuit)
                            ' provincia is again copied without nvl.
                            asTransacciones(i).provincia = varResponse.[return].list(i).provincia
                            asTransacciones(i).observaciones = nvl(varResponse.[return].list(i).observaciones)
                            ' If numero is not specified, the slot keeps its previous numero.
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
                            ' Here f_operacion is filled from the reply's own f_operacion only
                            ' when it is specified, and f_transaccion goes to ftransaccion. In
                            ' vGetTransacciones, f_transaccion fills f_operacion. Unspecified
                            ' values leave the slot's earlier contents in place.
                            If varResponse.[return].list(i).f_operacionSpecified Then
                                asTransacciones(i).f_operacion = nvl(varResponse.[return].list(i).f_operacion)
                            End If

                            If varResponse.[return].list(i).f_transaccionSpecified Then
                                asTransacciones(i).ftransaccion = nvl(varResponse.[return].list(i).f_transaccion)
                            End If
                            asTransacciones(i).f_elaboracion = nvl(varResponse.[return].list(i).f_elaboracion)

                            ' The same transport rule: Nothing, "", "false" or "falso" give False;
                            ' any other text gives True.
                            If String.IsNullOrEmpty(varResponse.[return].list(i).en_transporte) Or varResponse.[return].list(i).en_transporte = "false" Or varResponse.[return].list(i).en_transporte = "falso" Then
                                asTransacciones(i).en_transporte = False
                            Else
                                asTransacciones(i).en_transporte = True
                            End If

                            asTransacciones(i).direccion = nvl(varResponse.[return].list(i).direccion)
                            asTransacciones(i).gln_destino = nvl(varResponse.[return].list(i).d_agente_destino)
                            asTransacciones(i).gln_informador = nvl(varResponse.[return].list(i).d_agente_informador)
                            asTransacciones(i).gln_origen = nvl(varResponse.[return].list(i).d_agente_origen)
                            ' id_transaccion is converted with ToString, not normalised through
                            ' nvl.
                            asTransacciones(i).id_transaccion = varResponse.[return].list(i).id_transaccion.ToString
                            asTransacciones(i).d_producto = nvl(varResponse.[return].list(i).d_producto)
                            asTransacciones(i).id_tipotransaccion = nvl(varResponse.[return].list(i).d_tipo_transaccion)
                            ' The global transaction id is copied only when the reply marks it as
                            ' specified; otherwise idtransaccionglobal keeps its previous value.
                            If varResponse.[return].list(i).id_transaccion_globalSpecified Then
                                asTransacciones(i).idtransaccionglobal = varResponse.[return].list(i).id_transaccion_global
                            End If
                            asTransacciones(i).d_evento = nvl(varResponse.[return].list(i).d_evento)
                            asTransacciones(i).d_estado_transaccion = nvl(varResponse.[return].list(i).d_estado_transaccion)


                        Next
                    End If
                End If

            Catch ex As Exception
                ' Any exception returns False, sets error 1 with the message, and zeroes the
                ' count; slots written before the failure remain in the array.
                sGetTransaccionesManual = False
                iUltimoNumeroError = 1
                strUltimoMensajeError = ex.Message
                sTransaccionItemCantidad = 0
            End Try

        Else
            ' Production branch: the same steps with the senasa proxy and the WSAFIPFE.ssenasa
            ' types; any mapping change must be mirrored in the test branch above.
            Try
                Dim vOperaciones As New senasa
                If Not ArchivoXMLEnviado = "" Then
                    'grabo el xml de entrada
                    Try
                        Dim alltypes(0) As Type
                        alltypes(0) = GetType(pami.sTransaccion)
                        'Instantiate a new XmlSerializer and pass it the Type object. 
                        Dim x As New System.Xml.Serialization.XmlSerializer(GetType(pami.sTransaccion))
                        'Instantiate a TextWriter to write to a file.
                        Using writer As New StreamWriter(Me.ArchivoXMLEnviado)
                            'Serialize the object, and close the TextWriter
                            x.Serialize(writer, asTransacciones(0))
                        End Using
                    Catch ex As Exception
                        ' As before, a logging failure only sets strArchivoXMLError and does not
                        ' stop the request.
                        strArchivoXMLError = ex.Message
                    End Try
                End If

                Dim varResponse As WSAFIPFE.ssenasa.getTransaccionesResponse
                ' The arguments are forwarded unchanged in the same order as in the test branch.
                varResponse = vOperaciones.getTransaccionesManual(a2, a3, a4, a5, a6, a7, a8, a9, a10, a11, a12, a13,
                                                                  a14,
                                                                  Usuario, Password, TUsuario, TPassword)

                If Not ArchivoXMLRecibido = "" Then
                    'grabo el xml recibido
                    Try

                        'Instantiate a new XmlSerializer and pass it the Type object. 
                        Dim x As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFE.ssenasa.getTransaccionesResponse))
                        'Instantiate a TextWriter to write to a file.
                        Using writer As New StreamWriter(Me.ArchivoXMLRecibido)
                            'Serialize the object, and close the TextWriter
                            x.Serialize(writer, varResponse)
                        End Using
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If

                ' A Nothing reply returns False with error number 0.
                If varResponse Is Nothing Then
                    sGetTransaccionesManual = False
                    Exit Function
                End If

                'Verifico si envio un mensaje de error'

                If varResponse.[return] Is Nothing Then
                    'No hay data para verificar. 
                Else
                    'Verifico si trajo un mensaje de error. 
                    strsRespuestaCodigoTransaccion = varResponse.[return].codigoTransaccion
                    If varResponse.[return].resultadoSpecified Then
                        isRespuestaResultado = varResponse.[return].resultado
                    Else
                        isRespuestaResultado = True
                    End If

                    If varResponse.[return].errores Is Nothing Then
                        'El array no tiene datos'
                    Else
                        isErrorItemCantidad = varResponse.[return].errores.Length
                        ' Error sizing and copying work as in the test branch.
                        ReDim asErrores(isErrorItemCantidad - 1)
                        For i = 0 To varResponse.[return].errores.Length - 1
                            asErrores(i).codigo = varResponse.[return].errores(i).c_error
                            asErrores(i).descripcion = varResponse.[return].errores(i).d_error
                        Next
                    End If

                    If varResponse.[return].list Is Nothing Then
                        'El array no tiene datos'
                        sTransaccionItemCantidad = 0
                    Else
                        'El array si tiene datos'
                        sTransaccionItemCantidad = varResponse.[return].list.Length
                        ' The loop writes asTransacciones(0) to asTransacciones(list.Length - 1),
                        ' relying on the count set just above to have sized the array; a shortfall
                        ' throws into this branch's Catch.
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
                            ' f_operacion and ftransaccion are each set only when their Specified
                            ' flag is true, the same as in the test branch.
                            If varResponse.[return].list(i).f_operacionSpecified Then
                                asTransacciones(i).f_operacion = nvl(varResponse.[return].list(i).f_operacion)
                            End If

                            If varResponse.[return].list(i).f_transaccionSpecified Then
                                asTransacciones(i).ftransaccion = nvl(varResponse.[return].list(i).f_transaccion)
                            End If
                            asTransacciones(i).f_elaboracion = nvl(varResponse.[return].list(i).f_elaboracion)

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
                            ' id_transaccion_global is copied here after the other fields rather
                            ' than before d_evento. The order has no effect, since each assignment
                            ' targets a separate field.
                            If varResponse.[return].list(i).id_transaccion_globalSpecified Then
                                asTransacciones(i).idtransaccionglobal = varResponse.[return].list(i).id_transaccion_global
                            End If
                        Next
                    End If
                End If

            Catch ex As Exception
                ' Failure handling is the same as in the test branch: False, error 1, the
                ' exception message, and a zero count.
                sGetTransaccionesManual = False
                iUltimoNumeroError = 1
                strUltimoMensajeError = ex.Message
                sTransaccionItemCantidad = 0
            End Try

        End If

    End Function
#End Region


End Class
