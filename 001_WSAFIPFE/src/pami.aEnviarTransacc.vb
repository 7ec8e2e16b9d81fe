' Sends transaction confirmations, alerts, full cancellations and partial cancellations to a
' remote web service through generated SOAP client proxies. The shared Modo setting chooses
' between a test proxy and a production proxy. Each public method first clears the shared result
' state (last error number and message, error list, response code, associated id, result flag),
' then calls the service, optionally writes request or response objects to the XML files named by
' ArchivoXMLEnviado and ArchivoXMLRecibido, and finally copies the server's code, result flag and
' error list into those shared fields. The returned Boolean reports whether the exchange
' completed, not the server's verdict, which callers read from iaRespuestaResultado and aaErrores.
' Only the confirmation method, and only in its non-test branch, checks the licence before
' calling.
Imports System
Imports System.Security.Cryptography
Imports System.Security.Cryptography.Xml
Imports System.Xml
Imports System.IO
Imports System.Security.Cryptography.X509Certificates
Imports System.Xml.Serialization
Imports WSAFIPFEC
Imports System.Web.Services
Imports MySql.Data.MySqlClient
Imports System.Math

Partial Public Class pami

    ''' <summary>
    ''' Builds one confirmation DTO per transaction entry, up to aTransaccionItemCantidad, and sends
    ''' them all in a single sendConfirmaTransacc call. Returns False on an exception, a missing
    ''' response, a missing return part or a failed licence check. iUltimoNumeroError is set to 1
    ''' for exceptions and 99 for the licence, but stays 0 when the response or its return part is
    ''' missing.
    ''' </summary>
    Public Function aEnviarConfirmaTransacc() As Boolean

        Dim Resultado As Boolean
        Resultado = True

        Dim i As Integer

        ' Clearing the shared state first means a failed call never leaves the previous call's
        ' code, result or errors visible to the caller.
        iUltimoNumeroError = 0
        strUltimoMensajeError = ""
        iaErrorItemCantidad = 0
        ' ReDim to -1 gives an empty array (Length 0), so callers can loop over aaErrores without
        ' first checking for Nothing.
        ReDim aaErrores(-1)

        straRespuestaCodigoTransaccion = ""
        straid_transac_asociada = ""
        iaRespuestaResultado = False

        ' Modo 0 selects the test proxy types; any other value goes to the production proxy and,
        ' only there, to the licence check.
        If Modo = 0 Then
            Try

                ' The array is sized from aTransaccionItemCantidad, not from
                ' aaTransacciones.Length. If the count is larger than the stored entries, reading
                ' aaTransacciones(i) throws and the outer Catch reports it. A count of 0 gives an
                ' empty array.
                Dim confTrans(aTransaccionItemCantidad - 1) As anmatTest.confirmacionTransaccionDTO

                For i = 0 To aTransaccionItemCantidad - 1

                    ' aIndiceItem is left at the index being copied, so after a conversion failure
                    ' the caller can tell which item caused it.
                    aIndiceItem = i
                    confTrans(i) = New anmatTest.confirmacionTransaccionDTO
                    confTrans(i).f_operacion = aaTransacciones(i).f_operacion
                    ' CLng raises if the id cannot be converted to a Long; the outer Catch turns
                    ' that into error number 1 with the exception text.
                    confTrans(i).p_ids_transac = CLng(aaTransacciones(i).p_ids_transac)
                    ' Under the XmlSerializer Specified convention, False makes the proxy leave
                    ' p_ids_transac out of the request. Setting p_ids_transacNo therefore
                    ' suppresses the id entirely instead of sending whatever value was converted.
                    confTrans(i).p_ids_transacSpecified = Not aaTransacciones(i).p_ids_transacNo

                Next


                Dim ws As aanmatTest

                ws = New aanmatTest

                ' Only the first DTO is written to the sent-XML file, not the whole request array.
                ' The file is written before the web call, so it exists even if the call then
                ' fails. With no items, confTrans(0) raises; the inner Catch stores the message
                ' and the send still goes ahead.
                If ArchivoXMLEnviado <> "" Then
                    Try

                        Dim types(0) As Type
                        types(0) = GetType(anmatTest.confirmacionTransaccionDTO)

                        Dim sxml As New Xml.Serialization.XmlSerializer(GetType(anmatTest.confirmacionTransaccionDTO))
                        Using sw As New System.IO.StreamWriter(ArchivoXMLEnviado)

                        sxml.Serialize(sw, confTrans(0))
                        End Using
                    Catch ex As Exception
                        ' File-writing failures are recorded separately in strArchivoXMLError and
                        ' change neither Resultado nor the last-error fields.
                        strArchivoXMLError = ex.Message
                    End Try
                End If


                ' Credentials are taken from the shared Usuario, Password, TUsuario and TPassword
                ' fields and passed unchanged on every call in this class.
                Dim oRespuesta As anmatTest.sendConfirmaTransaccResponse = ws.sendConfirmaTransacc(confTrans, Usuario, Password, TUsuario, TPassword)


                ' The received object is written before it is checked for Nothing, so the write is
                ' attempted even when the method then returns False.
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim sxml As New Xml.Serialization.XmlSerializer(GetType(anmatTest.sendConfirmaTransaccResponse))
                        Dim sw As New System.IO.StreamWriter(ArchivoXMLRecibido)

                        sxml.Serialize(sw, oRespuesta)
                        sw.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If

                ' A missing response returns False at once with iUltimoNumeroError still 0.
                ' Callers cannot rely on the error number alone to detect this failure.
                If oRespuesta Is Nothing Then
                    Resultado = False
                    Return Resultado
                End If

                ' respuesta del servidor
                If oRespuesta.return Is Nothing Then
                    ' Here a missing return part counts as failure. The alert and cancellation
                    ' methods below leave Resultado True in the same case.
                    Resultado = False
                Else

                    straRespuestaCodigoTransaccion = oRespuesta.return.codigoTransaccion
                    straid_transac_asociada = oRespuesta.return.id_transac_asociada
                    ' resultado is read only when the server marks it as present; otherwise
                    ' iaRespuestaResultado keeps the False set at the start.
                    If oRespuesta.return.resultadoSpecified Then
                        iaRespuestaResultado = oRespuesta.return.resultado
                    End If


                    ' Errores
                    If oRespuesta.return.errores IsNot Nothing Then
                        ' The error list is rebuilt to the server's exact length; for example,
                        ' three server errors give iaErrorItemCantidad 3 and aaErrores indices 0
                        ' to 2. An empty server list gives ReDim(-1), the same empty array as at
                        ' the start.
                        iaErrorItemCantidad = oRespuesta.return.errores.Length
                        ReDim aaErrores(iaErrorItemCantidad - 1)
                        For i = 0 To oRespuesta.return.errores.Length - 1
                            ' Only the code and description are carried over from each server
                            ' error entry.
                            aaErrores(i).codigo = oRespuesta.return.errores(i)._c_error
                            aaErrores(i).descripcion = oRespuesta.return.errores(i)._d_error
                        Next

                    End If

                End If


            Catch ex As Exception
                ' Any exception while building, sending or reading is reduced to error number 1
                ' plus the exception text. Fields already copied from the response before the
                ' exception keep their values.
                Resultado = False
                iUltimoNumeroError = 1
                strUltimoMensajeError = ex.Message
            End Try
        Else


            ' Only the first transaction's operation date drives the licence check; later items'
            ' dates are not looked at. An absent, empty or blank first date falls back to today.
            Dim aux As Date = Now.Date

            If aaTransacciones.Length >= 1 Then
                If aaTransacciones(0).f_operacion Is Nothing Then
                    aux = Now.Date
                ElseIf aaTransacciones(0).f_operacion.Trim = "" Then
                    aux = Now.Date
                Else
                    ' The date must be day, then month, then a four-digit year, separated by
                    ' slashes. This parse sits outside any Try, so a malformed value raises
                    ' FormatException to the caller instead of setting the error fields.
                    aux = Date.ParseExact(aaTransacciones(0).f_operacion, "dd/MM/yyyy", Nothing)
                End If
            Else
                aux = Now.Date
            End If


            ' And, not AndAlso, so LicenciaFechaValida runs even when aLicenciaValida is False.
            ' Both must be True to reach the web call.
            If aLicenciaValida And (LicenciaFechaValida(aux)) Then


                Try

                    ' Same construction as the test branch but with the production proxy types, so
                    ' any change to the field mapping has to be made in both branches.
                    Dim confTrans(aTransaccionItemCantidad - 1) As anmat.confirmacionTransaccionDTO


                    For i = 0 To aTransaccionItemCantidad - 1

                        aIndiceItem = i
                        confTrans(i) = New anmat.confirmacionTransaccionDTO
                        confTrans(i).f_operacion = aaTransacciones(i).f_operacion
                        confTrans(i).p_ids_transac = CLng(aaTransacciones(i).p_ids_transac)
                        confTrans(i).p_ids_transacSpecified = Not aaTransacciones(i).p_ids_transacNo

                    Next

                    Dim ws As aanmat

                    ws = New aanmat

                    ' Same sent-file rule as the test branch: only the first DTO, written before
                    ' the call.
                    If ArchivoXMLEnviado <> "" Then
                        Try

                            Dim types(0) As Type
                            types(0) = GetType(anmat.confirmacionTransaccionDTO)

                            Dim sxml As New Xml.Serialization.XmlSerializer(GetType(anmat.confirmacionTransaccionDTO))
                            Using sw As New System.IO.StreamWriter(ArchivoXMLEnviado)

                            sxml.Serialize(sw, confTrans(0))
                            End Using
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If


                    ' The production request is made only after the licence check above has
                    ' passed.
                    Dim oRespuesta As anmat.sendConfirmaTransaccResponse = ws.sendConfirmaTransacc(confTrans, Usuario, Password, TUsuario, TPassword)

                    If ArchivoXMLRecibido <> "" Then
                        Try
                            Dim sxml As New Xml.Serialization.XmlSerializer(GetType(anmat.sendConfirmaTransaccResponse))
                            Dim sw As New System.IO.StreamWriter(ArchivoXMLRecibido)

                            sxml.Serialize(sw, oRespuesta)
                            sw.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    If oRespuesta Is Nothing Then
                        Resultado = False
                        ' The early return skips parsing but keeps any received file already
                        ' written.
                        Return Resultado
                    End If

                    ' respuesta del servidor
                    If oRespuesta.return Is Nothing Then
                        ' As in the test branch, a missing return part is a failure that leaves
                        ' the error number at 0.
                        Resultado = False
                    Else

                        straRespuestaCodigoTransaccion = oRespuesta.return.codigoTransaccion
                        straid_transac_asociada = oRespuesta.return.id_transac_asociada
                        If oRespuesta.return.resultadoSpecified Then
                            iaRespuestaResultado = oRespuesta.return.resultado
                        End If


                        ' Errores
                        If oRespuesta.return.errores IsNot Nothing Then
                            iaErrorItemCantidad = oRespuesta.return.errores.Length
                            ReDim aaErrores(iaErrorItemCantidad - 1)
                            For i = 0 To oRespuesta.return.errores.Length - 1
                                aaErrores(i).codigo = oRespuesta.return.errores(i)._c_error
                                aaErrores(i).descripcion = oRespuesta.return.errores(i)._d_error
                            Next

                        End If

                    End If


                Catch ex As Exception
                    Resultado = False
                    iUltimoNumeroError = 1
                    strUltimoMensajeError = ex.Message
                End Try
            Else

                ' 99 distinguishes the licence rejection from the exception code 1. No request is
                ' built or sent and no XML file is written.
                iUltimoNumeroError = 99
                strUltimoMensajeError = "Licencia no valida"

                Resultado = False

            End If

        End If

        Return Resultado
    End Function

    ''' <summary>
    ''' Sends an alert for transaction id cId and copies the reply into the shared fields. Unlike
    ''' the confirmation method, it compares Modo with the test-environment enum value, writes no
    ''' sent-XML file and has no licence check in either branch. straid_transac_asociada is cleared
    ''' but not filled here.
    ''' </summary>
    Public Function aEnviarAlertaTransacc(ByVal cId As String) As Boolean

        Dim Resultado As Boolean
        Resultado = True

        Dim i As Integer

        iUltimoNumeroError = 0
        strUltimoMensajeError = ""
        iaErrorItemCantidad = 0
        ReDim aaErrores(-1)

        straRespuestaCodigoTransaccion = ""
        straid_transac_asociada = ""
        iaRespuestaResultado = False

        If Modo = WSAFIPFE.rTipoAmbiente.iTestHomologacion Then
            Try

                Dim ws As aanmatTest

                ws = New aanmatTest

                ' cId is passed exactly as given; nothing checks its format before the call.
                Dim oRespuesta As anmatTest.sendAlertaTransaccResponse = ws.sendAlertaTransacc(cId, Usuario, Password, TUsuario, TPassword)


                ' guarda el XML provisional
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim sxml As New Xml.Serialization.XmlSerializer(GetType(anmatTest.sendAlertaTransaccResponse))
                        Dim sw As New System.IO.StreamWriter(ArchivoXMLRecibido)

                        sxml.Serialize(sw, oRespuesta)
                        sw.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If

                ' A missing response gives False with error number 0, as in the confirmation
                ' method.
                If oRespuesta Is Nothing Then
                    Resultado = False
                    Return Resultado
                End If

                ' respuesta del servidor
                If oRespuesta.return Is Nothing Then
                Else

                    ' Reached only when the return part exists. When it is missing, the empty
                    ' branch above leaves Resultado True with all response fields at their cleared
                    ' values, so callers see True with an empty code.
                    straRespuestaCodigoTransaccion = oRespuesta.return.codigoTransaccion
                    If oRespuesta.return.resultadoSpecified Then
                        iaRespuestaResultado = oRespuesta.return.resultado
                    End If


                    ' Errores
                    If oRespuesta.return.errores IsNot Nothing Then
                        ' Same error copy as in the confirmation method, using the _c_error and
                        ' _d_error members of this proxy's error type.
                        iaErrorItemCantidad = oRespuesta.return.errores.Length
                        ReDim aaErrores(iaErrorItemCantidad - 1)
                        For i = 0 To oRespuesta.return.errores.Length - 1
                            aaErrores(i).codigo = oRespuesta.return.errores(i)._c_error
                            aaErrores(i).descripcion = oRespuesta.return.errores(i)._d_error
                        Next

                    End If

                End If


            Catch ex As Exception
                ' Exceptions from the call or from reading the reply set error number 1; a failed
                ' received-file write is caught earlier and does not reach here.
                Resultado = False
                iUltimoNumeroError = 1
                strUltimoMensajeError = ex.Message
            End Try
        Else


            Try


                Dim ws As aanmat

                ws = New aanmat

                ' The production alert call is used for every Modo value other than the
                ' test-environment one.
                Dim oRespuesta As anmat.sendAlertaTransaccResponse = ws.sendAlertaTransacc(cId, Usuario, Password, TUsuario, TPassword)


                ' guarda el XML provisional
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim sxml As New Xml.Serialization.XmlSerializer(GetType(anmat.sendAlertaTransaccResponse))
                        Dim sw As New System.IO.StreamWriter(ArchivoXMLRecibido)

                        sxml.Serialize(sw, oRespuesta)
                        sw.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If

                If oRespuesta Is Nothing Then
                    Resultado = False
                    Return Resultado
                End If

                ' respuesta del servidor
                If oRespuesta.return Is Nothing Then
                Else

                    ' As in the test branch, True is returned even when the return part is
                    ' missing.
                    straRespuestaCodigoTransaccion = oRespuesta.return.codigoTransaccion
                    If oRespuesta.return.resultadoSpecified Then
                        iaRespuestaResultado = oRespuesta.return.resultado
                    End If


                    ' Errores
                    If oRespuesta.return.errores IsNot Nothing Then
                        iaErrorItemCantidad = oRespuesta.return.errores.Length
                        ReDim aaErrores(iaErrorItemCantidad - 1)
                        For i = 0 To oRespuesta.return.errores.Length - 1
                            aaErrores(i).codigo = oRespuesta.return.errores(i)._c_error
                            aaErrores(i).descripcion = oRespuesta.return.errores(i)._d_error
                        Next

                    End If

                End If


            Catch ex As Exception
                Resultado = False
                iUltimoNumeroError = 1
                strUltimoMensajeError = ex.Message
            End Try
        End If

        Return Resultado
    End Function

    ''' <summary>
    ''' Requests full cancellation of transaction cId. The flow mirrors aEnviarAlertaTransacc step
    ''' for step, differing only in the service operation and the response type.
    ''' </summary>
    Public Function aEnviarCancelacTransacc(ByVal cId As String) As Boolean

        Dim Resultado As Boolean
        Resultado = True

        Dim i As Integer

        iUltimoNumeroError = 0
        strUltimoMensajeError = ""
        iaErrorItemCantidad = 0
        ReDim aaErrores(-1)

        straRespuestaCodigoTransaccion = ""
        straid_transac_asociada = ""
        iaRespuestaResultado = False

        If Modo = WSAFIPFE.rTipoAmbiente.iTestHomologacion Then
            Try

                Dim ws As aanmatTest

                ws = New aanmatTest

                ' Test cancellation call; no sent-XML file is written for cancellations.
                Dim oRespuesta As anmatTest.sendCancelacTransaccResponse = ws.sendCancelacTransacc(cId, Usuario, Password, TUsuario, TPassword)


                ' guarda el XML provisional
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim sxml As New Xml.Serialization.XmlSerializer(GetType(anmatTest.sendCancelacTransaccResponse))
                        Dim sw As New System.IO.StreamWriter(ArchivoXMLRecibido)

                        sxml.Serialize(sw, oRespuesta)
                        sw.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If

                ' A missing response returns False at once and skips all field updates.
                If oRespuesta Is Nothing Then
                    Resultado = False
                    Return Resultado
                End If

                ' respuesta del servidor
                If oRespuesta.return Is Nothing Then
                Else

                    ' With a missing return part, the empty branch leaves Resultado True and the
                    ' code empty.
                    straRespuestaCodigoTransaccion = oRespuesta.return.codigoTransaccion
                    If oRespuesta.return.resultadoSpecified Then
                        iaRespuestaResultado = oRespuesta.return.resultado
                    End If


                    ' Errores
                    If oRespuesta.return.errores IsNot Nothing Then
                        ' The server's errors replace the empty list set at the start; for
                        ' example, one error gives iaErrorItemCantidad 1 and a single aaErrores
                        ' entry.
                        iaErrorItemCantidad = oRespuesta.return.errores.Length
                        ReDim aaErrores(iaErrorItemCantidad - 1)
                        For i = 0 To oRespuesta.return.errores.Length - 1
                            aaErrores(i).codigo = oRespuesta.return.errores(i)._c_error
                            aaErrores(i).descripcion = oRespuesta.return.errores(i)._d_error
                        Next

                    End If

                End If


            Catch ex As Exception
                Resultado = False
                iUltimoNumeroError = 1
                strUltimoMensajeError = ex.Message
            End Try
        Else

            Try


                Dim ws As aanmat

                ws = New aanmat

                ' Production cancellation, chosen when Modo is not the test-environment value.
                Dim oRespuesta As anmat.sendCancelacTransaccResponse = ws.sendCancelacTransacc(cId, Usuario, Password, TUsuario, TPassword)


                ' guarda el XML provisional
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim sxml As New Xml.Serialization.XmlSerializer(GetType(anmat.sendCancelacTransaccResponse))
                        Dim sw As New System.IO.StreamWriter(ArchivoXMLRecibido)

                        sxml.Serialize(sw, oRespuesta)
                        sw.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If

                If oRespuesta Is Nothing Then
                    Resultado = False
                    Return Resultado
                End If

                ' respuesta del servidor
                If oRespuesta.return Is Nothing Then
                Else

                    straRespuestaCodigoTransaccion = oRespuesta.return.codigoTransaccion
                    If oRespuesta.return.resultadoSpecified Then
                        iaRespuestaResultado = oRespuesta.return.resultado
                    End If


                    ' Errores
                    If oRespuesta.return.errores IsNot Nothing Then
                        ' Same error mapping as the test branch.
                        iaErrorItemCantidad = oRespuesta.return.errores.Length
                        ReDim aaErrores(iaErrorItemCantidad - 1)
                        For i = 0 To oRespuesta.return.errores.Length - 1
                            aaErrores(i).codigo = oRespuesta.return.errores(i)._c_error
                            aaErrores(i).descripcion = oRespuesta.return.errores(i)._d_error
                        Next

                    End If

                End If


            Catch ex As Exception
                Resultado = False
                iUltimoNumeroError = 1
                strUltimoMensajeError = ex.Message
            End Try

        End If

        Return Resultado
    End Function

    ''' <summary>
    ''' Performs the same full cancellation as aEnviarCancelacTransacc, but through the separate
    ''' ppanmattest and ppanmat clients and their panmatTest and panmat response types. Shared-field
    ''' handling and return rules are identical.
    ''' </summary>
    Public Function psendCancelacTransacc(ByVal cId As String) As Boolean
        Dim Resultado As Boolean
        Resultado = True

        Dim i As Integer

        iUltimoNumeroError = 0
        strUltimoMensajeError = ""
        iaErrorItemCantidad = 0
        ReDim aaErrores(-1)

        straRespuestaCodigoTransaccion = ""
        straid_transac_asociada = ""
        iaRespuestaResultado = False

        If Modo = WSAFIPFE.rTipoAmbiente.iTestHomologacion Then
            Try

                Dim ws As ppanmattest

                ws = New ppanmattest

                ' The credentials and cId are passed the same way as in the other cancellation
                ' method.
                Dim oRespuesta As panmatTest.sendCancelacTransaccResponse = ws.sendCancelacTransacc(cId, Usuario, Password, TUsuario, TPassword)


                ' guarda el XML provisional
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim sxml As New Xml.Serialization.XmlSerializer(GetType(panmatTest.sendCancelacTransaccResponse))
                        Dim sw As New System.IO.StreamWriter(ArchivoXMLRecibido)

                        sxml.Serialize(sw, oRespuesta)
                        sw.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If

                ' A missing response gives False with error number 0.
                If oRespuesta Is Nothing Then
                    Resultado = False
                    Return Resultado
                End If

                ' respuesta del servidor
                If oRespuesta.return Is Nothing Then
                Else

                    straRespuestaCodigoTransaccion = oRespuesta.return.codigoTransaccion
                    If oRespuesta.return.resultadoSpecified Then
                        iaRespuestaResultado = oRespuesta.return.resultado
                    End If


                    ' Errores
                    If oRespuesta.return.errores IsNot Nothing Then
                        iaErrorItemCantidad = oRespuesta.return.errores.Length
                        ReDim aaErrores(iaErrorItemCantidad - 1)
                        For i = 0 To oRespuesta.return.errores.Length - 1
                            ' These error entries expose c_error and d_error without the leading
                            ' underscore. Mapping them into the same aaErrores shape lets callers
                            ' read errors the same way whichever cancellation method was used.
                            aaErrores(i).codigo = oRespuesta.return.errores(i).c_error
                            aaErrores(i).descripcion = oRespuesta.return.errores(i).d_error
                        Next

                    End If

                End If


            Catch ex As Exception
                Resultado = False
                iUltimoNumeroError = 1
                strUltimoMensajeError = ex.Message
            End Try
        Else

            Try


                Dim ws As ppanmat

                ws = New ppanmat

                ' Production call through the ppanmat client when Modo is not the test-environment
                ' value.
                Dim oRespuesta As panmat.sendCancelacTransaccResponse = ws.sendCancelacTransacc(cId, Usuario, Password, TUsuario, TPassword)


                ' guarda el XML provisional
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim sxml As New Xml.Serialization.XmlSerializer(GetType(panmat.sendCancelacTransaccResponse))
                        Dim sw As New System.IO.StreamWriter(ArchivoXMLRecibido)

                        sxml.Serialize(sw, oRespuesta)
                        sw.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If

                If oRespuesta Is Nothing Then
                    Resultado = False
                    Return Resultado
                End If

                ' respuesta del servidor
                If oRespuesta.return Is Nothing Then
                Else

                    straRespuestaCodigoTransaccion = oRespuesta.return.codigoTransaccion
                    If oRespuesta.return.resultadoSpecified Then
                        iaRespuestaResultado = oRespuesta.return.resultado
                    End If


                    ' Errores
                    If oRespuesta.return.errores IsNot Nothing Then
                        iaErrorItemCantidad = oRespuesta.return.errores.Length
                        ReDim aaErrores(iaErrorItemCantidad - 1)
                        For i = 0 To oRespuesta.return.errores.Length - 1
                            ' Same field mapping as the test branch of this method.
                            aaErrores(i).codigo = oRespuesta.return.errores(i).c_error
                            aaErrores(i).descripcion = oRespuesta.return.errores(i).d_error
                        Next

                    End If

                End If


            Catch ex As Exception
                Resultado = False
                iUltimoNumeroError = 1
                strUltimoMensajeError = ex.Message
            End Try

        End If

        Return Resultado
    End Function

    ''' <summary>
    ''' Cancels part of transaction cId, identified by the product code cGTIN and the serial nSerie.
    ''' All three are passed to the service unchanged along with the shared credentials, and the
    ''' reply is handled as in the full cancellation.
    ''' </summary>
    Public Function aEnviarCancelacTransaccParcial(ByVal cId As String, ByVal cGTIN As String, ByVal nSerie As String) As Boolean

        Dim Resultado As Boolean
        Resultado = True

        Dim i As Integer

        iUltimoNumeroError = 0
        strUltimoMensajeError = ""
        iaErrorItemCantidad = 0
        ReDim aaErrores(-1)

        straRespuestaCodigoTransaccion = ""
        straid_transac_asociada = ""
        iaRespuestaResultado = False


        If Modo = WSAFIPFE.rTipoAmbiente.iTestHomologacion Then
            Try


                Dim ws As aanmatTest

                ws = New aanmatTest

                ' The order of arguments is id, product code, serial, then the four credential
                ' fields.
                Dim oRespuesta As anmatTest.sendCancelacTransaccParcialResponse = ws.sendCancelacTransaccParcial(cId, cGTIN, nSerie, Usuario, Password, TUsuario, TPassword)


                ' guarda el XML provisional
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim sxml As New Xml.Serialization.XmlSerializer(GetType(anmatTest.sendCancelacTransaccParcialResponse))
                        Dim sw As New System.IO.StreamWriter(ArchivoXMLRecibido)

                        sxml.Serialize(sw, oRespuesta)
                        sw.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If

                ' A missing response returns False at once; a missing return part below still
                ' leaves True.
                If oRespuesta Is Nothing Then
                    Resultado = False
                    Return Resultado
                End If

                ' respuesta del servidor
                If oRespuesta.return Is Nothing Then
                Else

                    straRespuestaCodigoTransaccion = oRespuesta.return.codigoTransaccion
                    If oRespuesta.return.resultadoSpecified Then
                        iaRespuestaResultado = oRespuesta.return.resultado
                    End If


                    ' Errores
                    If oRespuesta.return.errores IsNot Nothing Then
                        ' The error count and list come straight from the server's array length.
                        iaErrorItemCantidad = oRespuesta.return.errores.Length
                        ReDim aaErrores(iaErrorItemCantidad - 1)
                        For i = 0 To oRespuesta.return.errores.Length - 1
                            aaErrores(i).codigo = oRespuesta.return.errores(i)._c_error
                            aaErrores(i).descripcion = oRespuesta.return.errores(i)._d_error
                        Next

                    End If

                End If


            Catch ex As Exception
                Resultado = False
                iUltimoNumeroError = 1
                strUltimoMensajeError = ex.Message
            End Try
        Else


            Try


                Dim ws As aanmat

                ws = New aanmat

                ' Production partial cancellation with the same argument order as the test call.
                Dim oRespuesta As anmat.sendCancelacTransaccParcialResponse = ws.sendCancelacTransaccParcial(cId, cGTIN, nSerie, Usuario, Password, TUsuario, TPassword)


                ' guarda el XML provisional
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim sxml As New Xml.Serialization.XmlSerializer(GetType(anmat.sendCancelacTransaccParcialResponse))
                        Dim sw As New System.IO.StreamWriter(ArchivoXMLRecibido)

                        sxml.Serialize(sw, oRespuesta)
                        sw.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If

                If oRespuesta Is Nothing Then
                    Resultado = False
                    Return Resultado
                End If

                ' respuesta del servidor
                If oRespuesta.return Is Nothing Then
                Else

                    straRespuestaCodigoTransaccion = oRespuesta.return.codigoTransaccion
                    If oRespuesta.return.resultadoSpecified Then
                        iaRespuestaResultado = oRespuesta.return.resultado
                    End If


                    ' Errores
                    If oRespuesta.return.errores IsNot Nothing Then
                        iaErrorItemCantidad = oRespuesta.return.errores.Length
                        ReDim aaErrores(iaErrorItemCantidad - 1)
                        For i = 0 To oRespuesta.return.errores.Length - 1
                            aaErrores(i).codigo = oRespuesta.return.errores(i)._c_error
                            aaErrores(i).descripcion = oRespuesta.return.errores(i)._d_error
                        Next

                    End If

                End If


            Catch ex As Exception
                ' Exceptions give error number 1 and the exception text, as in every other method
                ' here.
                Resultado = False
                iUltimoNumeroError = 1
                strUltimoMensajeError = ex.Message
            End Try
        End If

        Return Resultado
    End Function

End Class
