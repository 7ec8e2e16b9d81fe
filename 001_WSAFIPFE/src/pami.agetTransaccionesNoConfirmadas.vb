' Queries a remote service for unconfirmed transactions and copies the reply into shared fields of
' pami. Modo selects the client: the test client for the homologation environment, the production
' client for any other value. agetTransaccionesNoConfirmadas builds its request from the first
' aTransaccionItemCantidad entries of aaTransacciones, while agetTransaccionesNoConfirmadasManual
' takes its filters as plain string arguments; after the call both follow the same path. Each call
' clears the last-error fields and aaErrores, optionally writes the raw response as XML to
' ArchivoXMLRecibido, and copies service errors into aaErrores. It then copies returned rows into
' aaTransacciones and leaves aTransaccionItemCantidad as the number of rows received. Modo and the
' four credential fields are read on every call, and results are read back from the same shared
' fields afterwards.
Imports System
Imports System.Collections.Generic
Imports System.Xml.Serialization
Imports System.ServiceModel
Imports System.IO
Imports Google.GData.Client
Imports Google.GData.Spreadsheets
Imports MySql.Data.MySqlClient
Imports QRCoder

Imports System.Security.Cryptography 'x5.09
Imports System.Collections 'x5.09

Partial Public Class pami


    ''' <summary>
    ''' Sends the current aaTransacciones entries as the request and overwrites them with the
    ''' service's answer. The result is False only when the response object is Nothing or an
    ''' exception is thrown. A reply that carries error entries or no rows still returns True, so
    ''' callers check iaErrorItemCantidad as well. aaTransacciones and aTransaccionItemCantidad are
    ''' both input and output: after the call the count describes the reply, and row fields may have
    ''' been replaced.
    ''' </summary>
    Public Function agetTransaccionesNoConfirmadas() As Boolean
        ' Starts True and is cleared only on the two failure paths below, so every other outcome,
        ' including an empty reply, reports success.
        Dim bRetorno As Boolean = True
        Dim iItem As Integer = 0

        ' The last-error fields are cleared first so a value from an earlier call can't be
        ' mistaken for a failure of this one; only the exception handler sets them again.
        Me.iUltimoNumeroError = 0
        Me.strUltimoMensajeError = ""

        Me.iaErrorItemCantidad=0
        ' With the count at 0 this is ReDim to upper bound -1, which in VB gives an empty array,
        ' so aaErrores holds no stale entries unless the reply supplies new ones.
        ReDim Me.aaErrores(iaErrorItemCantidad - 1)

        ' Reset at the start of the call so a caller never reads values left over from an earlier
        ' request.
        Me.straRespuestaCodigoTransaccion = ""
        Me.iaRespuestaResultado = False


        ' Only the homologation value picks the test client and its response type; every other
        ' Modo value falls through to the production branch below.
        If Me.Modo=WSAFIPFE.rTipoAmbiente.iTestHomologacion Then
            Try
                Dim respanmatTest As anmatTest.getTransaccionesNoConfirmadasResponse

                Dim aanmatTestItems() As aTransaccion

                'X4.55
                ReDim aanmatTestItems(aTransaccionItemCantidad - 1)
                ' Copies the first aTransaccionItemCantidad entries into a fresh request array.
                ' With a count of 3 the array is ReDim'd to upper bound 2 and indices 0 to 2 are
                ' filled; with a count of 0 the array is empty and the loop body never runs.
                For iItem = 0 To aTransaccionItemCantidad - 1
                    ' aIndiceItem follows the loop, so when it finishes it holds the last index
                    ' sent (count minus 1); it is left unchanged when the count is 0.
                    Me.aIndiceItem = iItem
                    ' Each request item is a new object filled field by field, so the request does
                    ' not share instances with aaTransacciones. Only these filter fields are sent;
                    ' result fields such as lote or nombre are not.
                    aanmatTestItems(iItem) = New aTransaccion
                    aanmatTestItems(iItem).idGlobal = aaTransacciones(iItem).idGlobal
                    aanmatTestItems(iItem).gln_informador = aaTransacciones(iItem).gln_informador
                    aanmatTestItems(iItem).gln_origen = aaTransacciones(iItem).gln_origen
                    aanmatTestItems(iItem).gln_destino = aaTransacciones(iItem).gln_destino
                    aanmatTestItems(iItem).gtin = aaTransacciones(iItem).gtin
                    aanmatTestItems(iItem).id_evento = aaTransacciones(iItem).id_evento
                    aanmatTestItems(iItem).fechaOpDesde = aaTransacciones(iItem).fechaOpDesde
                    aanmatTestItems(iItem).fechaOpHasta = aaTransacciones(iItem).fechaOpHasta
                    aanmatTestItems(iItem).fechaTDesde = aaTransacciones(iItem).fechaTDesde
                    aanmatTestItems(iItem).fechatHasta = aaTransacciones(iItem).fechatHasta
                    aanmatTestItems(iItem).fechaVtoDesde = aaTransacciones(iItem).fechaVtoDesde
                    aanmatTestItems(iItem).fechaVtoHasta = aaTransacciones(iItem).fechaVtoHasta
                    aanmatTestItems(iItem).n_remito = aaTransacciones(iItem).n_remito
                    aanmatTestItems(iItem).n_factura = aaTransacciones(iItem).n_factura
                    aanmatTestItems(iItem).idEstado = aaTransacciones(iItem).idEstado
                Next

                Dim oanmatTest As New aanmatTest
                ' Credentials go in the order Usuario, Password, TUsuario, TPassword. Any
                ' exception from the call skips the rest of the Try and lands in the handler
                ' below.
                respanmatTest = oanmatTest.getTransaccionesNoConfirmadas(aanmatTestItems, Me.Usuario, Me.Password, Me.TUsuario, Me.TPassword)
                ' When a file path is set, the raw response is serialized there before any checks
                ' on it. An existing file is overwritten, because StreamWriter opens the path
                ' without appending.
                If Me.ArchivoXMLRecibido<>"" Then
                    Try
                        Dim xmlSerializer As XmlSerializer = New XmlSerializer(GetType(anmatTest.getTransaccionesNoConfirmadasResponse))
                        Dim writer As StreamWriter = New StreamWriter(Me.ArchivoXMLRecibido)
                        xmlSerializer.Serialize(writer, respanmatTest)
                        writer.Close()
                    Catch ex As Exception
                        ' A failure to write the XML file is recorded only in strArchivoXMLError.
                        ' It does not change bRetorno or the last-error fields, so the query
                        ' itself can still succeed.
                        strArchivoXMLError = ex.Message
                    End Try
                End If

                ' From here on the count describes the reply, not the request, so every exit below
                ' leaves it at 0 unless rows are copied.
                aTransaccionItemCantidad = 0
                ' A missing response is the only failure that is not an exception. The jump skips
                ' all copying, leaving aaErrores empty and the count at 0.
                If respanmatTest Is Nothing Then
                    bRetorno = False
                    GoTo TerminarEjecucion
                End If

                ' An empty return section yields True with no rows and no errors.
                If respanmatTest.[return] Is Nothing Then
                    'No asignamos nada en este caso.
                Else
                    ' Service errors are copied only when present; otherwise aaErrores stays the
                    ' empty array set at the top.
                    If respanmatTest.[return].errores Is Nothing Then
                        'No asignamaos nada en este caso.
                    Else
                        'Ponemos en nuestro haber el que recibimos del otro.
                        Me.iaErrorItemCantidad = respanmatTest.[return].errores.Length
                        ' Sized to the number of errors received: 2 errors give ReDim to upper
                        ' bound 1, so indices 0 and 1 take the code and description of each error.
                        ReDim Me.aaErrores(Me.iaErrorItemCantidad - 1)
                        For iItem = 0 To respanmatTest.[return].errores.Length - 1
                            Me.aaErrores(iItem).codigo = respanmatTest.[return].errores(iItem)._c_error
                            Me.aaErrores(iItem).descripcion = respanmatTest.[return].errores(iItem)._d_error
                        Next
                    End If

                    ' A missing list sets the count to 0 but leaves bRetorno True, even if errors
                    ' were copied just above, so those errors are the only sign that the query was
                    ' rejected.
                    If respanmatTest.[return].list Is Nothing Then
                        aTransaccionItemCantidad = 0
                    Else

                        bRetorno = True
                        ' Row i of the reply is written into aaTransacciones(i) without resizing
                        ' that array, so the array must already hold at least list.Length entries;
                        ' a shorter one throws, and the handler resets the count to 0. With 5 rows
                        ' returned, entries 0 to 4 are overwritten and the count becomes 5.
                        aTransaccionItemCantidad = respanmatTest.[return].list.Length
                        For iItem = 0 To respanmatTest.[return].list.Length - 1
                            ' Fields that come back as Nothing are skipped rather than cleared, so
                            ' the entry keeps whatever it held before. If row 0 returns no
                            ' gln_destino, the value sent in the request at index 0 stays.
                            If respanmatTest.[return].list(iItem)._gln_destino Is Nothing Then
                            Else
                                aaTransacciones(iItem).gln_destino = respanmatTest.[return].list(iItem)._gln_destino
                            End If

                            If respanmatTest.[return].list(iItem)._gln_origen Is Nothing Then
                            Else
                                aaTransacciones(iItem).gln_origen = respanmatTest.[return].list(iItem)._gln_origen
                            End If

                            If respanmatTest.[return].list(iItem)._gtin Is Nothing Then
                            Else
                                aaTransacciones(iItem).gtin = respanmatTest.[return].list(iItem)._gtin
                            End If

                            ' The state uses the serializer's Specified flag instead of a Nothing
                            ' test. When the flag is false the field is cleared to an empty
                            ' string, unlike the fields above, which keep their old value. A
                            ' specified state is stored as its text form.
                            If respanmatTest.[return].list(iItem)._id_estadoSpecified Then 'x8.79
                                aaTransacciones(iItem).idEstado = respanmatTest.[return].list(iItem)._id_estado.ToString() 'x8.79
                            Else 'x8.79
                                aaTransacciones(iItem).idEstado = "" 'x8.79
                            End If 'x8.79

                            If respanmatTest.[return].list(iItem)._id_transaccion_global Then
                                aaTransacciones(iItem).id_transaccion_global = respanmatTest.[return].list(iItem)._id_transaccion_global
                            Else
                                aaTransacciones(iItem).id_transaccion_global = ""
                            End If

                            ' This field, like d_evento, f_evento, lote, nombre, numero_serial and
                            ' the two razon_social fields, is not sent in the request. A Nothing
                            ' here therefore leaves whatever value last filled this entry,
                            ' possibly from an earlier call.
                            If respanmatTest.[return].list(iItem)._id_transaccion Is Nothing Then
                            Else
                                aaTransacciones(iItem).id_transaccion = respanmatTest.[return].list(iItem)._id_transaccion
                            End If

                            If respanmatTest.[return].list(iItem)._d_evento Is Nothing Then
                            Else
                                aaTransacciones(iItem).d_evento = respanmatTest.[return].list(iItem)._d_evento
                            End If

                            If respanmatTest.[return].list(iItem)._f_evento Is Nothing Then
                            Else
                                aaTransacciones(iItem).f_evento = respanmatTest.[return].list(iItem)._f_evento
                            End If

                            If respanmatTest.[return].list(iItem)._lote Is Nothing Then
                            Else
                                aaTransacciones(iItem).lote = respanmatTest.[return].list(iItem)._lote
                            End If

                            If respanmatTest.[return].list(iItem)._n_remito Is Nothing Then
                            Else
                                aaTransacciones(iItem).n_remito = respanmatTest.[return].list(iItem)._n_remito
                            End If

                            If respanmatTest.[return].list(iItem)._nombre Is Nothing Then
                            Else
                                aaTransacciones(iItem).nombre = respanmatTest.[return].list(iItem)._nombre
                            End If

                            If respanmatTest.[return].list(iItem)._numero_serial Is Nothing Then
                            Else
                                aaTransacciones(iItem).numero_serial = respanmatTest.[return].list(iItem)._numero_serial
                            End If

                            If respanmatTest.[return].list(iItem)._razon_social_destino Is Nothing Then
                            Else
                                aaTransacciones(iItem).razon_social_destino = respanmatTest.[return].list(iItem)._razon_social_destino
                            End If

                            If respanmatTest.[return].list(iItem)._razon_social_origen Is Nothing Then
                            Else
                                aaTransacciones(iItem).razon_social_origen = respanmatTest.[return].list(iItem)._razon_social_origen
                            End If

                            ' Same Specified rule as the state: a missing detail id clears the
                            ' field to an empty string instead of keeping the previous value.
                            If respanmatTest.[return].list(iItem)._id_detalle_eventoSpecified Then 'x8.79
                                aaTransacciones(iItem).id_detalle_evento = respanmatTest.[return].list(iItem)._id_detalle_evento 'x8.79
                            Else 'x8.79
                                aaTransacciones(iItem).id_detalle_evento = "" 'x8.79
                            End If 'x8.79

                        Next
                    End If
                End If

            Catch ex As Exception
                ' Any exception from building the request, the service call or the copying ends
                ' here with False, count 0, error code 1 and the exception message. Error entries
                ' copied before the failure stay in aaErrores, and rows already copied stay in
                ' aaTransacciones.
                bRetorno = False
                Me.aTransaccionItemCantidad = 0
                iUltimoNumeroError = 1
                strUltimoMensajeError = ex.Message
            End Try

        Else
            ' Production branch: the same steps as the test branch, but with the aanmat client and
            ' the anmat response type. A change to the mapping in either branch has to be made in
            ' both.
            Try
                Dim respanmat As anmat.getTransaccionesNoConfirmadasResponse

                Dim aanmatItems() As aTransaccion

                'X4.55
                ReDim aanmatItems(aTransaccionItemCantidad - 1)
                ' Builds the request exactly as the test branch does; a count of 0 sends an empty
                ' array.
                For iItem = 0 To aTransaccionItemCantidad - 1
                    Me.aIndiceItem = iItem
                    aanmatItems(iItem) = New aTransaccion
                    aanmatItems(iItem).idGlobal = aaTransacciones(iItem).idGlobal
                    aanmatItems(iItem).gln_informador = aaTransacciones(iItem).gln_informador
                    aanmatItems(iItem).gln_origen = aaTransacciones(iItem).gln_origen
                    aanmatItems(iItem).gln_destino = aaTransacciones(iItem).gln_destino
                    aanmatItems(iItem).gtin = aaTransacciones(iItem).gtin
                    aanmatItems(iItem).id_evento = aaTransacciones(iItem).id_evento
                    aanmatItems(iItem).fechaOpDesde = aaTransacciones(iItem).fechaOpDesde
                    aanmatItems(iItem).fechaOpHasta = aaTransacciones(iItem).fechaOpHasta
                    aanmatItems(iItem).fechaTDesde = aaTransacciones(iItem).fechaTDesde
                    aanmatItems(iItem).fechatHasta = aaTransacciones(iItem).fechatHasta
                    aanmatItems(iItem).fechaVtoDesde = aaTransacciones(iItem).fechaVtoDesde
                    aanmatItems(iItem).fechaVtoHasta = aaTransacciones(iItem).fechaVtoHasta
                    aanmatItems(iItem).n_remito = aaTransacciones(iItem).n_remito
                    aanmatItems(iItem).n_factura = aaTransacciones(iItem).n_factura
                    aanmatItems(iItem).idEstado = aaTransacciones(iItem).idEstado
                Next

                Dim oanmat As New aanmat
                ' Production call, with the same credential order as the test call.
                respanmat = oanmat.getTransaccionesNoConfirmadas(aanmatItems, Me.Usuario, Me.Password, Me.TUsuario, Me.TPassword)
                ' Serialized with the production response type; a write failure again only sets
                ' strArchivoXMLError.
                If Me.ArchivoXMLRecibido<>"" Then
                    Try
                        Dim xmlSerializer As XmlSerializer = New XmlSerializer(GetType(anmat.getTransaccionesNoConfirmadasResponse))
                        Dim writer As StreamWriter = New StreamWriter(Me.ArchivoXMLRecibido)
                        xmlSerializer.Serialize(writer, respanmat)
                        writer.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If

                ' The count is reset before the reply is inspected, as in the test branch, so an
                ' early exit leaves it at 0.
                aTransaccionItemCantidad = 0
                ' A Nothing response returns False through the shared exit label.
                If respanmat Is Nothing Then
                    bRetorno = False
                    GoTo TerminarEjecucion
                End If

                If respanmat.[return] Is Nothing Then
                    'No asignamos nada en este caso.
                Else
                    If respanmat.[return].errores Is Nothing Then
                        'No asignamaos nada en este caso.
                    Else
                        'Ponemos en nuestro haber el que recibimos del otro.
                        Me.iaErrorItemCantidad = respanmat.[return].errores.Length
                        ' One error entry per item received; when none are received, the empty
                        ' array set at the top remains.
                        ReDim Me.aaErrores(Me.iaErrorItemCantidad - 1)
                        For iItem = 0 To respanmat.[return].errores.Length - 1
                            Me.aaErrores(iItem).codigo = respanmat.[return].errores(iItem)._c_error
                            Me.aaErrores(iItem).descripcion = respanmat.[return].errores(iItem)._d_error
                        Next
                    End If

                    ' No list means no rows: count 0, with bRetorno still True.
                    If respanmat.[return].list Is Nothing Then
                        aTransaccionItemCantidad = 0
                    Else

                        bRetorno = True
                        ' Rows overwrite aaTransacciones by index, so the array must already be
                        ' long enough for list.Length rows.
                        aTransaccionItemCantidad = respanmat.[return].list.Length
                        For iItem = 0 To respanmat.[return].list.Length - 1
                            ' Nothing values keep the entry's previous content, as in the test
                            ' branch.
                            If respanmat.[return].list(iItem)._gln_destino Is Nothing Then
                            Else
                                aaTransacciones(iItem).gln_destino = respanmat.[return].list(iItem)._gln_destino
                            End If

                            If respanmat.[return].list(iItem)._gln_origen Is Nothing Then
                            Else
                                aaTransacciones(iItem).gln_origen = respanmat.[return].list(iItem)._gln_origen
                            End If

                            If respanmat.[return].list(iItem)._gtin Is Nothing Then
                            Else
                                aaTransacciones(iItem).gtin = respanmat.[return].list(iItem)._gtin
                            End If

                            ' The state is cleared to an empty string when the reply does not
                            ' specify it.
                            If respanmat.[return].list(iItem)._id_estadoSpecified Then 'x8.79
                                aaTransacciones(iItem).idEstado = respanmat.[return].list(iItem)._id_estado.ToString() 'x8.79
                            Else 'x8.79
                                aaTransacciones(iItem).idEstado = "" 'x8.79
                            End If 'x8.79

                            If respanmat.[return].list(iItem)._id_transaccion_global Then
                                aaTransacciones(iItem).id_transaccion_global = respanmat.[return].list(iItem)._id_transaccion_global
                            Else
                                aaTransacciones(iItem).id_transaccion_global = ""
                            End If

                            If respanmat.[return].list(iItem)._id_transaccion Is Nothing Then
                            Else
                                aaTransacciones(iItem).id_transaccion = respanmat.[return].list(iItem)._id_transaccion
                            End If

                            If respanmat.[return].list(iItem)._d_evento Is Nothing Then
                            Else
                                aaTransacciones(iItem).d_evento = respanmat.[return].list(iItem)._d_evento
                            End If

                            If respanmat.[return].list(iItem)._f_evento Is Nothing Then
                            Else
                                aaTransacciones(iItem).f_evento = respanmat.[return].list(iItem)._f_evento
                            End If

                            If respanmat.[return].list(iItem)._lote Is Nothing Then
                            Else
                                aaTransacciones(iItem).lote = respanmat.[return].list(iItem)._lote
                            End If

                            If respanmat.[return].list(iItem)._n_remito Is Nothing Then
                            Else
                                aaTransacciones(iItem).n_remito = respanmat.[return].list(iItem)._n_remito
                            End If

                            If respanmat.[return].list(iItem)._nombre Is Nothing Then
                            Else
                                aaTransacciones(iItem).nombre = respanmat.[return].list(iItem)._nombre
                            End If

                            If respanmat.[return].list(iItem)._numero_serial Is Nothing Then
                            Else
                                aaTransacciones(iItem).numero_serial = respanmat.[return].list(iItem)._numero_serial
                            End If

                            If respanmat.[return].list(iItem)._razon_social_destino Is Nothing Then
                            Else
                                aaTransacciones(iItem).razon_social_destino = respanmat.[return].list(iItem)._razon_social_destino
                            End If

                            If respanmat.[return].list(iItem)._razon_social_origen Is Nothing Then
                            Else
                                aaTransacciones(iItem).razon_social_origen = respanmat.[return].list(iItem)._razon_social_origen
                            End If

                            ' The detail id is cleared when not specified, so it never carries
                            ' over from an earlier row or call.
                            If respanmat.[return].list(iItem)._id_detalle_eventoSpecified Then 'x8.79
                                aaTransacciones(iItem).id_detalle_evento = respanmat.[return].list(iItem)._id_detalle_evento 'x8.79
                            Else 'x8.79
                                aaTransacciones(iItem).id_detalle_evento = "" 'x8.79
                            End If 'x8.79

                        Next
                    End If
                End If

            Catch ex As Exception
                ' Same failure handling as the test branch: False, count 0, code 1 and the
                ' exception message.
                bRetorno = False
                Me.aTransaccionItemCantidad = 0
                iUltimoNumeroError = 1
                strUltimoMensajeError = ex.Message
            End Try

        End If


' Single exit for both branches; the GoTo on a Nothing response lands here with bRetorno False.
TerminarEjecucion:
        ' Assigning to the function name sets the value returned to the caller.
        agetTransaccionesNoConfirmadas = bRetorno
    End Function

    '1.53
    Public Function agetTransaccionesNoConfirmadasManual(
                                                    ByVal arg2 As String,
                                                    ByVal arg3 As String,
                                                    ByVal arg4 As String,
                                                    ByVal arg5 As String,
                                                    ByVal arg6 As String,
                                                    ByVal arg7 As String,
                                                    ByVal arg8 As String,
                                                    ByVal arg9 As String,
                                                    ByVal arg10 As String,
                                                    ByVal arg11 As String,
                                                    ByVal arg12 As String,
                                                    ByVal arg13 As String,
                                                    ByVal arg14 As String,
                                                    ByVal arg15 As String,
                                                    ByVal arg16 As String,
                                                    ByVal arg17 As String,
                                                    ByVal arg18 As String,
                                                    ByVal arg19 As String,
                                                    ByVal arg20 As String
                                                    ) As Boolean
        ' Manual variant: the nineteen string arguments go to the service unchanged and in order,
        ' so aaTransacciones and aTransaccionItemCantidad are not read as input. The reply is
        ' handled as in agetTransaccionesNoConfirmadas: rows go into aaTransacciones by index and
        ' errors into aaErrores. Only a Nothing response or an exception makes bRetorno, which
        ' starts True, return False.
        Dim bRetorno As Boolean = True
        Dim iItem As Integer = 0

        ' Clears the last error, the error list and the reply fields first, exactly as the first
        ' method does, so results from an earlier call don't leak into this one.
        Me.iUltimoNumeroError = 0
        Me.strUltimoMensajeError = ""

        Me.iaErrorItemCantidad = 0
        ReDim Me.aaErrores(iaErrorItemCantidad - 1)

        Me.straRespuestaCodigoTransaccion = ""
        Me.iaRespuestaResultado = False


        ' Same environment choice: only the homologation value uses the test client.
        If Me.Modo=WSAFIPFE.rTipoAmbiente.iTestHomologacion Then
            Try
                Dim oanmatTest As New aanmatTest
                Dim respanmatTest As anmatTest.getTransaccionesNoConfirmadasResponse

                ' The arguments pass through without checks or conversion, so their format is left
                ' to the service. The credentials follow the last argument in the same order as in
                ' the first method.
                respanmatTest = oanmatTest.getTransaccionesNoConfirmadasManual(arg2,
                                                                    arg3,
                                                                    arg4,
                                                                    arg5,
                                                                    arg6,
                                                                    arg7,
                                                                    arg8,
                                                                    arg9,
                                                                    arg10,
                                                                    arg11,
                                                                    arg12,
                                                                    arg13,
                                                                    arg14,
                                                                    arg15,
                                                                    arg16,
                                                                    arg17,
                                                                    arg18,
                                                                    arg19,
                                                                    arg20,
                                                                    Me.Usuario, Me.Password, Me.TUsuario, Me.TPassword)

                ' Optional XML dump of the raw test response; failures are kept only in
                ' strArchivoXMLError.
                If Me.ArchivoXMLRecibido<>"" Then
                    Try
                        Dim xmlSerializer As XmlSerializer = New XmlSerializer(GetType(anmatTest.getTransaccionesNoConfirmadasResponse))
                        Dim writer As StreamWriter = New StreamWriter(Me.ArchivoXMLRecibido)
                        xmlSerializer.Serialize(writer, respanmatTest)
                        writer.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If

                ' The request did not use the count, so it is reset here; after this it reflects
                ' only rows in the reply.
                aTransaccionItemCantidad = 0
                ' No response object: return False with no rows and no errors.
                If respanmatTest Is Nothing Then
                    bRetorno = False
                    GoTo TerminarEjecucion
                End If

                If respanmatTest.[return] Is Nothing Then
                    'No asignamos nada en este caso.
                Else
                    If respanmatTest.[return].errores Is Nothing Then
                        'No asignamaos nada en este caso.
                    Else
                        'Ponemos en nuestro haber el que recibimos del otro.
                        Me.iaErrorItemCantidad = respanmatTest.[return].errores.Length
                        ' The error array is sized to the errors received; for example, 3 errors
                        ' give indices 0 to 2.
                        ReDim Me.aaErrores(Me.iaErrorItemCantidad - 1)
                        For iItem = 0 To respanmatTest.[return].errores.Length - 1
                            Me.aaErrores(iItem).codigo = respanmatTest.[return].errores(iItem)._c_error
                            Me.aaErrores(iItem).descripcion = respanmatTest.[return].errores(iItem)._d_error
                        Next
                    End If

                    If respanmatTest.[return].list Is Nothing Then
                        aTransaccionItemCantidad = 0
                    Else

                        ' Rows are written into aaTransacciones even though this variant never
                        ' filled it, so the caller must have sized that array beforehand for
                        ' list.Length rows.
                        bRetorno = True
                        aTransaccionItemCantidad = respanmatTest.[return].list.Length
                        For iItem = 0 To respanmatTest.[return].list.Length - 1
                            ' Non-Nothing values overwrite the entry. Nothing values leave what it
                            ' held before, which here can only come from an earlier call or from
                            ' the caller.
                            If respanmatTest.[return].list(iItem)._gln_destino Is Nothing Then
                            Else
                                aaTransacciones(iItem).gln_destino = respanmatTest.[return].list(iItem)._gln_destino
                            End If

                            If respanmatTest.[return].list(iItem)._gln_origen Is Nothing Then
                            Else
                                aaTransacciones(iItem).gln_origen = respanmatTest.[return].list(iItem)._gln_origen
                            End If

                            If respanmatTest.[return].list(iItem)._gtin Is Nothing Then
                            Else
                                aaTransacciones(iItem).gtin = respanmatTest.[return].list(iItem)._gtin
                            End If

                            ' A false Specified flag clears the state to an empty string.
                            If respanmatTest.[return].list(iItem)._id_estadoSpecified Then 'x8.79
                                aaTransacciones(iItem).idEstado = respanmatTest.[return].list(iItem)._id_estado.ToString() 'x8.79
                            Else 'x8.79
                                aaTransacciones(iItem).idEstado = "" 'x8.79
                            End If 'x8.79

                            If respanmatTest.[return].list(iItem)._id_transaccion_global Then
                                aaTransacciones(iItem).id_transaccion_global = respanmatTest.[return].list(iItem)._id_transaccion_global
                            Else
                                aaTransacciones(iItem).id_transaccion_global = ""
                            End If

                            If respanmatTest.[return].list(iItem)._id_transaccion Is Nothing Then
                            Else
                                aaTransacciones(iItem).id_transaccion = respanmatTest.[return].list(iItem)._id_transaccion
                            End If

                            If respanmatTest.[return].list(iItem)._d_evento Is Nothing Then
                            Else
                                aaTransacciones(iItem).d_evento = respanmatTest.[return].list(iItem)._d_evento
                            End If

                            If respanmatTest.[return].list(iItem)._f_evento Is Nothing Then
                            Else
                                aaTransacciones(iItem).f_evento = respanmatTest.[return].list(iItem)._f_evento
                            End If

                            If respanmatTest.[return].list(iItem)._lote Is Nothing Then
                            Else
                                aaTransacciones(iItem).lote = respanmatTest.[return].list(iItem)._lote
                            End If

                            If respanmatTest.[return].list(iItem)._n_remito Is Nothing Then
                            Else
                                aaTransacciones(iItem).n_remito = respanmatTest.[return].list(iItem)._n_remito
                            End If

                            If respanmatTest.[return].list(iItem)._nombre Is Nothing Then
                            Else
                                aaTransacciones(iItem).nombre = respanmatTest.[return].list(iItem)._nombre
                            End If

                            If respanmatTest.[return].list(iItem)._numero_serial Is Nothing Then
                            Else
                                aaTransacciones(iItem).numero_serial = respanmatTest.[return].list(iItem)._numero_serial
                            End If

                            If respanmatTest.[return].list(iItem)._razon_social_destino Is Nothing Then
                            Else
                                aaTransacciones(iItem).razon_social_destino = respanmatTest.[return].list(iItem)._razon_social_destino
                            End If

                            If respanmatTest.[return].list(iItem)._razon_social_origen Is Nothing Then
                            Else
                                aaTransacciones(iItem).razon_social_origen = respanmatTest.[return].list(iItem)._razon_social_origen
                            End If

                            ' The detail id follows the same Specified rule and is cleared when
                            ' absent.
                            If respanmatTest.[return].list(iItem)._id_detalle_eventoSpecified Then 'x8.79
                                aaTransacciones(iItem).id_detalle_evento = respanmatTest.[return].list(iItem)._id_detalle_evento 'x8.79
                            Else 'x8.79
                                aaTransacciones(iItem).id_detalle_evento = "" 'x8.79
                            End If 'x8.79

                        Next
                    End If
                End If

            Catch ex As Exception
                ' Exception path: False, count 0, code 1 and the message; any error entries and
                ' rows copied before the failure remain.
                bRetorno = False
                Me.aTransaccionItemCantidad=0
                iUltimoNumeroError = 1
                strUltimoMensajeError = ex.Message
            End Try

        Else
            ' Production branch of the manual variant, using the aanmat client and the anmat
            ' response type.
            Try
                Dim oanmat As New aanmat
                Dim respanmat As anmat.getTransaccionesNoConfirmadasResponse

                ' Same pass-through of the arguments and credentials as the test call.
                respanmat = oanmat.getTransaccionesNoConfirmadasManual(arg2,
                                                                arg3,
                                                                arg4,
                                                                arg5,
                                                                arg6,
                                                                arg7,
                                                                arg8,
                                                                arg9,
                                                                arg10,
                                                                arg11,
                                                                arg12,
                                                                arg13,
                                                                arg14,
                                                                arg15,
                                                                arg16,
                                                                arg17,
                                                                arg18,
                                                                arg19,
                                                                arg20,
                                                                Me.Usuario, Me.Password, Me.TUsuario, Me.TPassword)

                ' Writes the production response to the XML file when a path is set.
                If Me.ArchivoXMLRecibido<>"" Then
                    Try
                        Dim xmlSerializer As XmlSerializer = New XmlSerializer(GetType(anmat.getTransaccionesNoConfirmadasResponse))
                        Dim writer As StreamWriter = New StreamWriter(Me.ArchivoXMLRecibido)
                        xmlSerializer.Serialize(writer, respanmat)
                        writer.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If

                ' The count is cleared before the reply is read.
                aTransaccionItemCantidad = 0
                ' A Nothing response returns False through the exit label.
                If respanmat Is Nothing Then
                    bRetorno = False
                    GoTo TerminarEjecucion
                End If

                If respanmat.[return] Is Nothing Then
                    'No asignamos nada en este caso.
                Else
                    If respanmat.[return].errores Is Nothing Then
                        'No asignamaos nada en este caso.
                    Else
                        'Ponemos en nuestro haber el que recibimos del otro.
                        Me.iaErrorItemCantidad = respanmat.[return].errores.Length
                        ' The error array is resized to the number of errors received.
                        ReDim Me.aaErrores(Me.iaErrorItemCantidad - 1)
                        For iItem = 0 To respanmat.[return].errores.Length - 1
                            Me.aaErrores(iItem).codigo = respanmat.[return].errores(iItem)._c_error
                            Me.aaErrores(iItem).descripcion = respanmat.[return].errores(iItem)._d_error
                        Next
                    End If

                    If respanmat.[return].list Is Nothing Then
                        aTransaccionItemCantidad = 0
                    Else

                        bRetorno = True
                        ' The count is taken from the reply, and row i lands in
                        ' aaTransacciones(i).
                        aTransaccionItemCantidad = respanmat.[return].list.Length
                        For iItem = 0 To respanmat.[return].list.Length - 1
                            ' Nothing fields keep the entry's previous value.
                            If respanmat.[return].list(iItem)._gln_destino Is Nothing Then
                            Else
                                aaTransacciones(iItem).gln_destino = respanmat.[return].list(iItem)._gln_destino
                            End If

                            If respanmat.[return].list(iItem)._gln_origen Is Nothing Then
                            Else
                                aaTransacciones(iItem).gln_origen = respanmat.[return].list(iItem)._gln_origen
                            End If

                            If respanmat.[return].list(iItem)._gtin Is Nothing Then
                            Else
                                aaTransacciones(iItem).gtin = respanmat.[return].list(iItem)._gtin
                            End If

                            ' An unspecified state clears the field.
                            If respanmat.[return].list(iItem)._id_estadoSpecified Then 'x8.79
                                aaTransacciones(iItem).idEstado = respanmat.[return].list(iItem)._id_estado.ToString() 'x8.79
                            Else 'x8.79
                                aaTransacciones(iItem).idEstado = "" 'x8.79
                            End If 'x8.79

                            If respanmat.[return].list(iItem)._id_transaccion_global Then
                                aaTransacciones(iItem).id_transaccion_global = respanmat.[return].list(iItem)._id_transaccion_global
                            Else
                                aaTransacciones(iItem).id_transaccion_global = ""
                            End If

                            If respanmat.[return].list(iItem)._id_transaccion Is Nothing Then
                            Else
                                aaTransacciones(iItem).id_transaccion = respanmat.[return].list(iItem)._id_transaccion
                            End If

                            If respanmat.[return].list(iItem)._d_evento Is Nothing Then
                            Else
                                aaTransacciones(iItem).d_evento = respanmat.[return].list(iItem)._d_evento
                            End If

                            If respanmat.[return].list(iItem)._f_evento Is Nothing Then
                            Else
                                aaTransacciones(iItem).f_evento = respanmat.[return].list(iItem)._f_evento
                            End If

                            If respanmat.[return].list(iItem)._lote Is Nothing Then
                            Else
                                aaTransacciones(iItem).lote = respanmat.[return].list(iItem)._lote
                            End If

                            If respanmat.[return].list(iItem)._n_remito Is Nothing Then
                            Else
                                aaTransacciones(iItem).n_remito = respanmat.[return].list(iItem)._n_remito
                            End If

                            If respanmat.[return].list(iItem)._nombre Is Nothing Then
                            Else
                                aaTransacciones(iItem).nombre = respanmat.[return].list(iItem)._nombre
                            End If

                            If respanmat.[return].list(iItem)._numero_serial Is Nothing Then
                            Else
                                aaTransacciones(iItem).numero_serial = respanmat.[return].list(iItem)._numero_serial
                            End If

                            If respanmat.[return].list(iItem)._razon_social_destino Is Nothing Then
                            Else
                                aaTransacciones(iItem).razon_social_destino = respanmat.[return].list(iItem)._razon_social_destino
                            End If

                            If respanmat.[return].list(iItem)._razon_social_origen Is Nothing Then
                            Else
                                aaTransacciones(iItem).razon_social_origen = respanmat.[return].list(iItem)._razon_social_origen
                            End If

                            ' An unspecified detail id clears the field.
                            If respanmat.[return].list(iItem)._id_detalle_eventoSpecified Then 'x8.79
                                aaTransacciones(iItem).id_detalle_evento = respanmat.[return].list(iItem)._id_detalle_evento 'x8.79
                            Else 'x8.79
                                aaTransacciones(iItem).id_detalle_evento = "" 'x8.79
                            End If 'x8.79

                        Next
                    End If
                End If

            Catch ex As Exception
                ' Exception handling identical to the other branches.
                bRetorno = False
                Me.aTransaccionItemCantidad = 0
                iUltimoNumeroError = 1
                strUltimoMensajeError = ex.Message
            End Try
        End If

' Shared exit: both branches and the Nothing-response jump end here.
TerminarEjecucion:
        agetTransaccionesNoConfirmadasManual = bRetorno
    End Function

End Class
