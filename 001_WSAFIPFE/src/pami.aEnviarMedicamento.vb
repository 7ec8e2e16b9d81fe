' Sends medicine event records to a remote medicine-tracking web service and reads fields back out
' of stored service responses by dotted path text. aEnviarMedicamento copies the queued
' transactions into request objects, optionally writes the request and response to XML files,
' calls SendMedicamentos and spreads the reply into the shared class state (transaction code,
' result flag, error list). Modo selects a test client and test response types or, after a license
' check, a production client. pLeerMedico and aLeerConsultaStock read response objects already
' held in class fields, using reflection to fetch any property by name. Both report failures
' through iUltimoNumeroError and strUltimoMensajeError.
Imports System
Imports System.Web
Imports System.Web.Services
Imports System.Data
Imports System.Data.SqlClient
Imports System.Xml.Serialization
Imports System.IO
Imports System.Web.Services.Protocols
Imports System.Reflection
Imports Microsoft.VisualBasic

Partial Public Class pami

#Region "Otras variables"


#End Region

    ''' <summary>
    ''' Returns True unless an exception occurs, the response is Nothing or the license check fails.
    ''' Callers read the detailed outcome from the shared response fields, not from the return
    ''' value.
    ''' </summary>
    Function aEnviarMedicamento() As Boolean
        ' When aVersion is 1 the whole request is handed to pInformarProducto, and none of the
        ' state reset below happens.
        If (aVersion = 1) Then
            Return pInformarProducto()
        End If

        Dim bOk As Boolean = True
        Dim i As Integer = 0


        ' Clears the error and response state so that nothing from an earlier call survives.
        ' strArchivoXMLError is not reset by this method.
        iUltimoNumeroError = 0
        strUltimoMensajeError = ""

        iaErrorItemCantidad = 0
        ' ReDim to an upper bound of -1 gives a zero-length array, so callers see no errors until
        ' the service returns some.
        ReDim aaErrores(-1)

        straRespuestaCodigoTransaccion = ""

        iaRespuestaResultado = False

        ' Modo 0 uses the test client with no license check. Any other value goes through the
        ' license check and the production client.
        If Modo = 0 Then

            Try

                ' Only the first aTransaccionItemCantidad entries of aaTransacciones are sent. A
                ' count of 0 gives an empty request array.
                Dim aPAR(aTransaccionItemCantidad - 1) As WSAFIPFE.anmatTest.medicamentosDTO
                For i = 0 To aTransaccionItemCantidad - 1
                    ' aIndiceItem is left on the item being copied. If a copy throws, it points at
                    ' that transaction when the outer Catch records the message.
                    aIndiceItem = i
                    aPAR(i) = New WSAFIPFE.anmatTest.medicamentosDTO
                    aPAR(i).apellido = aaTransacciones(i).apellido
                    aPAR(i).cuit_destino = aaTransacciones(i).cuit_destino
                    aPAR(i).cuit_origen = aaTransacciones(i).cuit_origen
                    aPAR(i).depto = aaTransacciones(i).depto
                    aPAR(i).direccion = aaTransacciones(i).direccion
                    aPAR(i).f_evento = aaTransacciones(i).f_evento
                    aPAR(i).fecha_nacimiento = aaTransacciones(i).fecha_nacimiento
                    aPAR(i).gln_destino = aaTransacciones(i).gln_destino
                    aPAR(i).gln_origen = aaTransacciones(i).gln_origen
                    aPAR(i).gtin = aaTransacciones(i).gtin
                    aPAR(i).h_evento = aaTransacciones(i).h_evento
                    aPAR(i).id_evento = aaTransacciones(i).id_evento
                    aPAR(i).id_obra_social = aaTransacciones(i).id_obra_social
                    aPAR(i).localidad = aaTransacciones(i).localidad
                    aPAR(i).lote = aaTransacciones(i).lote
                    aPAR(i).n_documento = aaTransacciones(i).n_documento
                    aPAR(i).n_factura = aaTransacciones(i).n_factura
                    aPAR(i).n_postal = aaTransacciones(i).n_postal
                    aPAR(i).n_remito = aaTransacciones(i).n_remito
                    ' The request field is named nombres, but its source field is nombre.
                    aPAR(i).nombres = aaTransacciones(i).nombre
                    aPAR(i).nro_asociado = aaTransacciones(i).nro_asociado
                    aPAR(i).numero = aaTransacciones(i).numero
                    aPAR(i).numero_serial = aaTransacciones(i).numero_serial
                    aPAR(i).piso = aaTransacciones(i).piso
                    aPAR(i).provincia = aaTransacciones(i).provincia
                    aPAR(i).sexo = aaTransacciones(i).sexo
                    aPAR(i).telefono = aaTransacciones(i).telefono
                    aPAR(i).tipo_documento = aaTransacciones(i).tipo_documento
                    aPAR(i).vencimiento = aaTransacciones(i).vencimiento
                Next

                Dim clSRESTest As aanmatTest = New aanmatTest

                ' Only aPAR(0) is serialized, so the request file shows the first record even when
                ' several are sent. With an empty array the index throws, and the inner Catch
                ' records the message.
                If ArchivoXMLEnviado <> "" Then

                    Try
                        Dim aTypes(0) As Type
                        aTypes(0) = GetType(WSAFIPFE.anmatTest.medicamentosDTO)
                        Dim serializer As New XmlSerializer(GetType(WSAFIPFE.anmatTest.medicamentosDTO))
                        Using writer As New StreamWriter(ArchivoXMLEnviado)
                            serializer.Serialize(writer, aPAR(0))
                        End Using
                    Catch ex As Exception
                        ' A file-writing failure is kept apart in strArchivoXMLError and does not
                        ' stop the send or change bOk.
                        strArchivoXMLError = ex.Message
                    End Try
                End If

                ' The call sends the whole array together with both credential pairs. A network or
                ' SOAP fault is caught by the outer Catch, giving error number 1.
                Dim RespuestaSRES As WSAFIPFE.anmatTest.sendMedicamentosResponse = clSRESTest.SendMedicamentos(aPAR, Usuario, Password, TUsuario, TPassword)

                ' The response is written before it is checked, so a Nothing response is also
                ' serialized.
                If ArchivoXMLRecibido <> "" Then

                    Try
                        Dim serializer As New XmlSerializer(GetType(WSAFIPFE.anmatTest.sendMedicamentosResponse))
                        Dim writer As New StreamWriter(ArchivoXMLRecibido)
                        serializer.Serialize(writer, RespuestaSRES)
                        writer.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If

                ' Exit Function here returns the implicit function value, which is never assigned,
                ' so the result is False. The bOk assignment has no effect on what is returned.
                If RespuestaSRES Is Nothing Then
                    bOk = False
                    Exit Function

                End If
                ' Exit Try jumps to the final Return with bOk still True. A reply without a return
                ' body therefore counts as success, with empty response fields.
                If RespuestaSRES.return Is Nothing Then
                    Exit Try
                End If

                straRespuestaCodigoTransaccion = RespuestaSRES.return.codigoTransaccion

                ' The transaction code is normalized to an empty string so callers can compare it
                ' without a null check.
                If straRespuestaCodigoTransaccion Is Nothing Then
                    straRespuestaCodigoTransaccion = ""
                End If

                ' resultado is copied only when the service marked it present. Otherwise
                ' iaRespuestaResultado keeps the False set above.
                If RespuestaSRES.return.resultadoSpecified = True Then
                    iaRespuestaResultado = RespuestaSRES.return.resultado
                End If

                If RespuestaSRES.return.errores Is Nothing Then
                    Exit Try
                End If

                iaErrorItemCantidad = RespuestaSRES.return.errores.Length
                ' The error array is sized to the service's error count. For example, 2 errors
                ' give aaErrores(0) and aaErrores(1), and 0 errors give an empty array.
                ReDim aaErrores(iaErrorItemCantidad - 1)

                For i = 0 To RespuestaSRES.return.errores.Length - 1
                    aaErrores(i).codigo = RespuestaSRES.return.errores(i)._c_error
                    aaErrores(i).descripcion = RespuestaSRES.return.errores(i)._d_error
                Next

            Catch ex As Exception
                ' Error number 1 marks an exception during building, sending or parsing. Fields
                ' filled before the exception keep their values.
                bOk = False
                iUltimoNumeroError = 1
                strUltimoMensajeError = ex.Message
            End Try
        Else

            ' The date passed to the license check is today unless the first transaction carries
            ' an event date.
            Dim aFecha As Date
            aFecha = Now.Date

            ' Only the first transaction's f_evento is considered, even when several items are
            ' sent.
            If aaTransacciones.Length >= 1 Then
                If aaTransacciones(0).f_evento Is Nothing Then
                    aFecha = Now.Date
                ElseIf aaTransacciones(0).f_evento.Trim() = "" Then
                    aFecha = Now.Date
                Else
                    ' The text must be exactly two-digit day, two-digit month and four-digit year
                    ' separated by slashes. This parse sits outside any Try in the method, so a
                    ' mismatch raises an exception to the caller.
                    aFecha = Date.ParseExact(aaTransacciones(0).f_evento, "dd/MM/yyyy", Nothing)
                End If
            Else
                aFecha = Now.Date
            End If

            ' VB And does not short-circuit, so LicenciaFechaValida runs even when aLicenciaValida
            ' is False. Both must be True to send.
            If aLicenciaValida And LicenciaFechaValida(aFecha) Then

                Try

                    ' This is the production copy of the test mapping above, filling the anmat
                    ' types and calling the aanmat client. The same rules apply to counts,
                    ' aIndiceItem and nombre to nombres.
                    Dim aPA(aTransaccionItemCantidad - 1) As WSAFIPFE.anmat.medicamentosDTO
                    For i = 0 To aTransaccionItemCantidad - 1
                        aIndiceItem = i
                        aPA(i) = New WSAFIPFE.anmat.medicamentosDTO
                        aPA(i).apellido = aaTransacciones(i).apellido
                        aPA(i).cuit_destino = aaTransacciones(i).cuit_destino
                        aPA(i).cuit_origen = aaTransacciones(i).cuit_origen
                        aPA(i).depto = aaTransacciones(i).depto
                        aPA(i).direccion = aaTransacciones(i).direccion
                        aPA(i).f_evento = aaTransacciones(i).f_evento
                        aPA(i).fecha_nacimiento = aaTransacciones(i).fecha_nacimiento
                        aPA(i).gln_destino = aaTransacciones(i).gln_destino
                        aPA(i).gln_origen = aaTransacciones(i).gln_origen
                        aPA(i).gtin = aaTransacciones(i).gtin
                        aPA(i).h_evento = aaTransacciones(i).h_evento
                        aPA(i).id_evento = aaTransacciones(i).id_evento
                        aPA(i).id_obra_social = aaTransacciones(i).id_obra_social
                        aPA(i).localidad = aaTransacciones(i).localidad
                        aPA(i).lote = aaTransacciones(i).lote
                        aPA(i).n_documento = aaTransacciones(i).n_documento
                        aPA(i).n_factura = aaTransacciones(i).n_factura
                        aPA(i).n_postal = aaTransacciones(i).n_postal
                        aPA(i).n_remito = aaTransacciones(i).n_remito
                        aPA(i).nombres = aaTransacciones(i).nombre
                        aPA(i).nro_asociado = aaTransacciones(i).nro_asociado
                        aPA(i).numero = aaTransacciones(i).numero
                        aPA(i).numero_serial = aaTransacciones(i).numero_serial
                        aPA(i).piso = aaTransacciones(i).piso
                        aPA(i).provincia = aaTransacciones(i).provincia
                        aPA(i).sexo = aaTransacciones(i).sexo
                        aPA(i).telefono = aaTransacciones(i).telefono
                        aPA(i).tipo_documento = aaTransacciones(i).tipo_documento
                        aPA(i).vencimiento = aaTransacciones(i).vencimiento
                    Next

                    Dim clSRES As aanmat = New aanmat

                    ' As in test mode, only the first request record is written to the file, and
                    ' write errors go to strArchivoXMLError.
                    If ArchivoXMLEnviado <> "" Then

                        Try
                            Dim aTypes(0) As Type
                            aTypes(0) = GetType(WSAFIPFE.anmat.medicamentosDTO)
                            Dim serializer As New XmlSerializer(GetType(WSAFIPFE.anmat.medicamentosDTO))
                            Using writer As New StreamWriter(ArchivoXMLEnviado)
                                serializer.Serialize(writer, aPA(0))
                            End Using
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    ' The production call uses the same credential fields as the test call.
                    Dim RespuestaSRES As WSAFIPFE.anmat.sendMedicamentosResponse = clSRES.SendMedicamentos(aPA, Usuario, Password, TUsuario, TPassword)

                    If ArchivoXMLRecibido <> "" Then

                        Try
                            Dim serializer As New XmlSerializer(GetType(WSAFIPFE.anmat.sendMedicamentosResponse))
                            Dim writer As New StreamWriter(ArchivoXMLRecibido)
                            serializer.Serialize(writer, RespuestaSRES)
                            writer.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    ' As in test mode, this path returns the unassigned function value, which is
                    ' False.
                    If RespuestaSRES Is Nothing Then
                        bOk = False
                        Exit Function

                    End If

                    ' A missing return body leaves bOk True and the response fields empty.
                    If RespuestaSRES.return Is Nothing Then
                        Exit Try
                    End If

                    straRespuestaCodigoTransaccion = RespuestaSRES.return.codigoTransaccion

                    If straRespuestaCodigoTransaccion Is Nothing Then
                        straRespuestaCodigoTransaccion = ""
                    End If

                    If RespuestaSRES.return.resultadoSpecified = True Then
                        iaRespuestaResultado = RespuestaSRES.return.resultado
                    End If

                    If RespuestaSRES.return.errores Is Nothing Then
                        Exit Try
                    End If

                    ' The error list is refilled from the production response by the same index
                    ' mapping used in test mode.
                    iaErrorItemCantidad = RespuestaSRES.return.errores.Length
                    ReDim aaErrores(iaErrorItemCantidad - 1)

                    For i = 0 To RespuestaSRES.return.errores.Length - 1
                        aaErrores(i).codigo = RespuestaSRES.return.errores(i)._c_error
                        aaErrores(i).descripcion = RespuestaSRES.return.errores(i)._d_error
                    Next

                Catch ex As Exception
                    ' Error number 1 is shared by test and production exceptions, so the message
                    ' is the only way to tell them apart.
                    bOk = False
                    iUltimoNumeroError = 1
                    strUltimoMensajeError = ex.Message
                End Try
            Else
                ' Error number 99 means no request was built or sent. The response fields stay as
                ' reset at the start.
                iUltimoNumeroError = 99
                strUltimoMensajeError = "Licencia no valida"
                bOk = False

            End If
        End If

        Return bOk

    End Function

    ''' <summary>
    ''' Returns one property of the stored doctor response as text, or an empty string when there is
    ''' no response or the lookup fails. nIndice does not affect the result.
    ''' </summary>
    Function pLeerMedico(ByVal cTexto As String, ByVal nIndice As Integer) As String

        Dim cParte As String = ""
        Dim cRetorno As String
        Dim c1 As String = ""
        Dim c2 As String = ""
        Dim c3 As String = ""

        ' The path is upper-cased, so the segment names compared below must be upper case.
        ' Property lookup later ignores case, so "medico.nombre" and "MEDICO.NOMBRE" behave alike.
        cTexto = cTexto.Trim().ToUpper()
        cRetorno = ""
        iUltimoNumeroError = 0
        strUltimoMensajeError = ""

        Dim iPos As Integer

        ' Each stage takes the text before the next dot and keeps the rest. A segment with no dot
        ' takes all that remains. For example, "A.B.C.D.E" gives cParte A, c1 B, c2 C and c3 D,
        ' and "E" is dropped.
        iPos = cTexto.IndexOf(".")

        If iPos >= 0 Then
            cParte = cTexto.Substring(0, iPos)
            cTexto = cTexto.Substring(iPos + 1)
        Else
            cParte = cTexto
            cTexto = ""
        End If

        iPos = cTexto.IndexOf(".")

        If iPos >= 0 Then
            c1 = cTexto.Substring(0, iPos)
            cTexto = cTexto.Substring(iPos + 1)
        Else
            c1 = cTexto
            cTexto = ""
        End If

        iPos = cTexto.IndexOf(".")

        If iPos >= 0 Then
            c2 = cTexto.Substring(0, iPos)
            cTexto = cTexto.Substring(iPos + 1)
        Else
            c2 = cTexto
            cTexto = ""
        End If

        iPos = cTexto.IndexOf(".")

        If iPos >= 0 Then
            c3 = cTexto.Substring(0, iPos)
            cTexto = cTexto.Substring(iPos + 1)
        Else
            c3 = cTexto
            cTexto = ""
        End If

        ' The test response field is used only when Modo equals iTestHomologacion. Every other
        ' Modo reads the production field.
        If Modo = WSAFIPFE.rTipoAmbiente.iTestHomologacion Then

            If atRespuestaMedico Is Nothing = False Then


                Try

                    Dim objeto As Object
                    Dim pro As PropertyInfo

                    ' "MEDICO" reads a property named by the second segment from return.medico.
                    ' Any other first segment is read directly from return.
                    Select Case cParte
                        Case "MEDICO"
                            ' If no property matches, pro is Nothing and GetValue throws. A
                            ' property holding Nothing makes ToString throw. Both cases land in
                            ' the Catch and leave cRetorno empty.
                            pro = atRespuestaMedico.return.medico.GetType().GetProperty(c1, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                            objeto = pro.GetValue(atRespuestaMedico.return.medico, Nothing)
                            cRetorno = objeto.ToString()

                        Case Else
                            ' ***** MISCELLANEOUS *****
                            pro = atRespuestaMedico.return.GetType().GetProperty(cParte, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                            objeto = pro.GetValue(atRespuestaMedico.return, Nothing)
                            cRetorno = objeto.ToString()
                    End Select

                Catch ex As Exception
                    ' Error number 199 marks a failed read. The function still returns normally
                    ' with an empty string.
                    iUltimoNumeroError = 199
                    strUltimoMensajeError = ex.Message
                End Try

            End If

        Else

            ' This is the production copy of the lookup above, with the same path rules and the
            ' same error 199 handling.
            If apRespuestaMedico Is Nothing = False Then

                Try

                    Dim objeto As Object
                    Dim pro As PropertyInfo

                    Select Case cParte
                        Case "MEDICO"
                            pro = apRespuestaMedico.return.medico.GetType().GetProperty(c1, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                            objeto = pro.GetValue(apRespuestaMedico.return.medico, Nothing)
                            cRetorno = objeto.ToString()

                        Case Else
                            ' ***** MISCELLANEOUS *****
                            pro = apRespuestaMedico.return.GetType().GetProperty(cParte, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                            objeto = pro.GetValue(apRespuestaMedico.return, Nothing)
                            cRetorno = objeto.ToString()
                    End Select

                Catch ex As Exception
                    iUltimoNumeroError = 199
                    strUltimoMensajeError = ex.Message
                End Try

            End If


        End If

        Return cRetorno

    End Function

    ''' <summary>
    ''' Returns one value from the stored stock-query response as text. nIndice picks the list entry
    ''' and nIndice2 picks the serial entry within it. Out-of-range indices throw inside the Try and
    ''' give error 199 and an empty string.
    ''' </summary>
    Function aLeerConsultaStock(ByVal cTexto As String, ByVal nIndice As Integer, ByVal nIndice2 As Integer) As String

        Dim cParte As String = ""
        Dim cRetorno As String
        Dim c1 As String = ""
        Dim c2 As String = ""
        Dim c3 As String = ""

        ' The path is split exactly as in pLeerMedico: up to four dot-separated, upper-cased
        ' segments. cParte picks the area, and c1 and c2 pick members inside it. c3 is not used
        ' below.
        cTexto = cTexto.Trim().ToUpper()
        cRetorno = ""
        iUltimoNumeroError = 0
        strUltimoMensajeError = ""

        Dim iPos As Integer

        iPos = cTexto.IndexOf(".")

        If iPos >= 0 Then
            cParte = cTexto.Substring(0, iPos)
            cTexto = cTexto.Substring(iPos + 1)
        Else
            cParte = cTexto
            cTexto = ""
        End If

        iPos = cTexto.IndexOf(".")

        If iPos >= 0 Then
            c1 = cTexto.Substring(0, iPos)
            cTexto = cTexto.Substring(iPos + 1)
        Else
            c1 = cTexto
            cTexto = ""
        End If

        iPos = cTexto.IndexOf(".")

        If iPos >= 0 Then
            c2 = cTexto.Substring(0, iPos)
            cTexto = cTexto.Substring(iPos + 1)
        Else
            c2 = cTexto
            cTexto = ""
        End If

        iPos = cTexto.IndexOf(".")

        If iPos >= 0 Then
            c3 = cTexto.Substring(0, iPos)
            cTexto = cTexto.Substring(iPos + 1)
        Else
            c3 = cTexto
            cTexto = ""
        End If

        ' The test response is read only when Modo equals iTestHomologacion. Otherwise the
        ' production response is read.
        If Modo = WSAFIPFE.rTipoAmbiente.iTestHomologacion Then

            If aatRespuestaConsultaStock Is Nothing = False Then


                Try

                    Dim objeto As Object
                    Dim pro As PropertyInfo

                    ' Under "LIST", the words SERIES, SERIE and CANTIDAD are intercepted before
                    ' any reflection. Properties with those names can never be read through this
                    ' path.
                    Select Case cParte
                        ' ***** LIST *****
                        Case "LIST"
                            Select Case c1
                                ' SERIES and SERIE are handled the same way. For example,
                                ' "list.serie.cantidad" with nIndice 2 returns the number of
                                ' serial entries in the third list element.
                                Case "SERIES"
                                    Select Case c2
                                        Case "CANTIDAD"
                                            cRetorno = aatRespuestaConsultaStock.return.list(nIndice).serie.Length().ToString()
                                        Case Else
                                            pro = aatRespuestaConsultaStock.return.list(nIndice).serie(nIndice2).GetType().GetProperty(c2, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                                            objeto = pro.GetValue(aatRespuestaConsultaStock.return.list(nIndice).serie(nIndice2), Nothing)
                                            cRetorno = objeto.ToString()
                                    End Select
                                Case "SERIE"
                                    Select Case c2
                                        Case "CANTIDAD"
                                            cRetorno = aatRespuestaConsultaStock.return.list(nIndice).serie.Length().ToString()
                                        Case Else
                                            pro = aatRespuestaConsultaStock.return.list(nIndice).serie(nIndice2).GetType().GetProperty(c2, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                                            objeto = pro.GetValue(aatRespuestaConsultaStock.return.list(nIndice).serie(nIndice2), Nothing)
                                            cRetorno = objeto.ToString()
                                    End Select
                                ' "LIST.CANTIDAD" returns the number of list entries, for example
                                ' "3" for a list of three.
                                Case "CANTIDAD"
                                    cRetorno = aatRespuestaConsultaStock.return.list.Length().ToString()
                                Case Else
                                    ' The property is looked up on the type of list(0) but read
                                    ' from list(nIndice). An empty list therefore throws here even
                                    ' when the type lookup would not matter.
                                    pro = aatRespuestaConsultaStock.return.list(0).GetType().GetProperty(c1, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                                    objeto = pro.GetValue(aatRespuestaConsultaStock.return.list(nIndice), Nothing)
                                    cRetorno = objeto.ToString()

                            End Select


                        ' Any first segment other than LIST is read as a property directly on
                        ' return, ignoring case.
                        Case Else
                            ' ***** MISCELLANEOUS *****
                            pro = aatRespuestaConsultaStock.return.GetType().GetProperty(cParte, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                            objeto = pro.GetValue(aatRespuestaConsultaStock.return, Nothing)
                            cRetorno = objeto.ToString()
                    End Select



                Catch ex As Exception
                    ' Error number 199 is set for any failed read. cRetorno is assigned only after
                    ' ToString succeeds, so the result stays empty.
                    iUltimoNumeroError = 199
                    strUltimoMensajeError = ex.Message
                End Try

            End If

        Else

            ' This is the production copy of the test branch, with identical path handling and
            ' error 199 on failure.
            If aaRespuestaConsultaStock Is Nothing = False Then

                Try

                    Dim objeto As Object
                    Dim pro As PropertyInfo

                    Select Case cParte
                        ' ***** LIST *****
                        Case "LIST"
                            Select Case c1
                                Case "SERIES"
                                    Select Case c2
                                        Case "CANTIDAD"
                                            cRetorno = aaRespuestaConsultaStock.return.list(nIndice).serie.Length().ToString()
                                        Case Else
                                            pro = aaRespuestaConsultaStock.return.list(nIndice).serie(nIndice2).GetType().GetProperty(c2, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                                            objeto = pro.GetValue(aaRespuestaConsultaStock.return.list(nIndice).serie(nIndice2), Nothing)
                                            cRetorno = objeto.ToString()
                                    End Select
                                Case "SERIE"
                                    Select Case c2
                                        Case "CANTIDAD"
                                            cRetorno = aaRespuestaConsultaStock.return.list(nIndice).serie.Length().ToString()
                                        Case Else
                                            pro = aaRespuestaConsultaStock.return.list(nIndice).serie(nIndice2).GetType().GetProperty(c2, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                                            objeto = pro.GetValue(aaRespuestaConsultaStock.return.list(nIndice).serie(nIndice2), Nothing)
                                            cRetorno = objeto.ToString()
                                    End Select
                                Case "CANTIDAD"
                                    cRetorno = aaRespuestaConsultaStock.return.list.Length().ToString()
                                Case Else
                                    pro = aaRespuestaConsultaStock.return.list(0).GetType().GetProperty(c1, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                                    objeto = pro.GetValue(aaRespuestaConsultaStock.return.list(nIndice), Nothing)
                                    cRetorno = objeto.ToString()
                            End Select

                        Case Else
                            ' ***** MISCELLANEOUS *****
                            pro = aaRespuestaConsultaStock.return.GetType().GetProperty(cParte, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                            objeto = pro.GetValue(aaRespuestaConsultaStock.return, Nothing)
                            cRetorno = objeto.ToString()
                    End Select

                Catch ex As Exception
                    iUltimoNumeroError = 199
                    strUltimoMensajeError = ex.Message
                End Try

            End If

        End If


        ' The result is an empty string both when no response is stored and when the read fails.
        ' iUltimoNumeroError tells those cases apart.
        Return cRetorno


    End Function

End Class
