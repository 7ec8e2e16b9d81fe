' Sends transaction cancellation and alert requests to a web service through generated proxy
' clients, then copies the reply into shared fields of the pami class. Each public method checks
' sVersion first. When it equals 1, the method hands off to a Friend counterpart that uses the
' vvsenasa/vvsenasaTest proxies; otherwise it uses senasa/senasaTest. In either family, Modo picks
' the homologation or the production client. Every path resets the same result fields (last error
' number and message, error count and list, transaction code, result flag) before the call, so
' callers read them after the Boolean return and cannot rely on values from an earlier call.
' Request and response can optionally be written as XML to the files named in ArchivoXMLEnviado
' and ArchivoXMLRecibido, with file failures recorded separately from the call result.
Imports System.Runtime.InteropServices.Marshal
Imports System.ServiceModel


Imports WSAFIPFE.Math
Imports System.Data.OleDb
Imports System.Xml
Imports WSAFIPFE.ssenasa
Imports WSAFIPFE.ssenasatest
Imports WSAFIPFE.vsenasa
Imports WSAFIPFE.vsenasaTest

Imports System.IO
Imports WSAFIPFE.WSPAMI_SERVICEn
Imports WSAFIPFE.WSPAMI_SERVICEn.WSPAMI_SERVICEClient
Partial Public Class pami



    ''' <summary>
    ''' Cancels one transaction whose numeric id is passed as a string. Returns False only when
    ''' something inside the outer Try throws (a failed id conversion included) or when the service
    ''' returns no response object. True does not mean the service accepted the cancellation; that
    ''' outcome is in isRespuestaResultado and asErrores.
    ''' </summary>
    Public Function ssendCancelaTransac(ByVal transacciones As String) As Boolean
        ' Version 1 callers go entirely through vsendCancelaTransac, which does its own resets, so
        ' nothing below runs for them.
        If sVersion = 1 Then
            Return vsendCancelaTransac(transacciones)
        End If
        Dim bResultado As Boolean = True
        Dim iIndice As Integer = 0
        ' Clears the shared result state first so that leftovers from a previous call can't be
        ' mistaken for this call's outcome. strArchivoXMLError is not cleared here and can still
        ' hold a message from an earlier call.
        iUltimoNumeroError = 0
        strUltimoMensajeError = ""
        isErrorItemCantidad = 0
        ' ReDim with -1 leaves an empty, zero-element array rather than Nothing, so callers can
        ' read its length even when no errors arrive.
        ReDim asErrores(-1)
        strsRespuestaCodigoTransaccion = ""
        isRespuestaResultado = False

        ' Any Modo other than iTestHomologacion, not only an explicit production value, falls
        ' through to the production client in the Else branch.
        If Modo = WSAFIPFE.rTipoAmbiente.iTestHomologacion Then
            Try
                Dim cliente As New senasaTest
                Dim ssendCancelaTransacResponse As WSAFIPFE.ssenasatest.sendCancelaTransacResponse
                ' CLng("") would throw, so an empty id becomes "0" and the request still goes out.
                ' A numeric string such as "1234" becomes 1234L, while a non-numeric one throws
                ' and lands in the Catch below with error number 1.
                If transacciones = "" Then
                    transacciones = "0"
                End If
                ' Credentials come from the shared Usuario/Password and TUsuario/TPassword fields,
                ' so they must be set before this method is called.
                ssendCancelaTransacResponse = cliente.sendCancelaTransac(CLng(transacciones), Usuario, Password, TUsuario, TPassword)

                ' persists XML output file
                If Not ArchivoXMLRecibido = "" Then
                    ' File errors are caught separately, so a bad output path only sets
                    ' strArchivoXMLError and never changes bResultado or skips reading the
                    ' response.
                    Try
                        Dim serializer As New Xml.Serialization.XmlSerializer(GetType(WSAFIPFE.ssenasatest.sendCancelaTransacResponse))
                        Dim myStreamWriter As New StreamWriter(ArchivoXMLRecibido)
                        serializer.Serialize(myStreamWriter, ssendCancelaTransacResponse)
                        myStreamWriter.Close()
                    Catch exc_file As Exception
                        strArchivoXMLError = exc_file.Message
                    End Try
                End If

                ' A missing response object is the only service-side case that makes the method
                ' return False without an exception.
                If ssendCancelaTransacResponse Is Nothing Then
                    bResultado = False
                    Return bResultado
                End If

                ' With no return payload, bResultado is still True and the reset fields stay empty
                ' or False. Callers should therefore check strsRespuestaCodigoTransaccion or
                ' isRespuestaResultado, not the return value alone.
                If ssendCancelaTransacResponse.[return] Is Nothing Then
                    Return bResultado
                End If

                ' Fields are copied only after both null checks pass, so
                ' strsRespuestaCodigoTransaccion stays empty whenever the method returned early.
                strsRespuestaCodigoTransaccion = ssendCancelaTransacResponse.[return].codigoTransaccion
                ' resultado is meaningful only when resultadoSpecified is set, the usual
                ' XmlSerializer pattern for optional value types; otherwise isRespuestaResultado
                ' keeps the False set at the start.
                If ssendCancelaTransacResponse.[return].resultadoSpecified Then
                    isRespuestaResultado = ssendCancelaTransacResponse.[return].resultado
                End If
                If Not ssendCancelaTransacResponse.[return].errores Is Nothing Then
                    isErrorItemCantidad = ssendCancelaTransacResponse.[return].errores.Length
                    ' Sized from the service's list: 3 errors gives ReDim asErrores(2) with
                    ' indexes 0..2, and an empty list gives ReDim(-1), the same empty array as
                    ' after the reset.
                    ReDim asErrores(isErrorItemCantidad - 1)
                    For iIndice = 0 To ssendCancelaTransacResponse.[return].errores.Length - 1
                        asErrores(iIndice).codigo = ssendCancelaTransacResponse.[return].errores(iIndice).c_error
                        asErrores(iIndice).descripcion = ssendCancelaTransacResponse.[return].errores(iIndice).d_error
                    Next
                End If
            Catch exc As Exception
                ' Any exception in the call or while reading the reply ends up here. Only the
                ' number 1 and the message are kept, and fields already copied before the failure
                ' keep their copied values.
                bResultado = False
                iUltimoNumeroError = 1
                strUltimoMensajeError = exc.Message
            End Try

        Else  ' modo produccion
            ' The production branch repeats the test branch step for step, differing only in the
            ' senasa client and its response type, so a change to one branch has to be mirrored in
            ' the other.
            Try
                Dim cliente As New senasa
                Dim ssendCancelaTransacResponse As WSAFIPFE.ssenasa.sendCancelaTransacResponse
                If transacciones = "" Then
                    transacciones = "0"
                End If
                ssendCancelaTransacResponse = cliente.sendCancelaTransac(CLng(transacciones), Usuario, Password, TUsuario, TPassword)

                ' persists XML output file
                If Not ArchivoXMLRecibido = "" Then
                    Try
                        Dim serializer As New Xml.Serialization.XmlSerializer(GetType(WSAFIPFE.ssenasa.sendCancelaTransacResponse))
                        Dim myStreamWriter As New StreamWriter(ArchivoXMLRecibido)
                        serializer.Serialize(myStreamWriter, ssendCancelaTransacResponse)
                        myStreamWriter.Close()
                    Catch exc_file As Exception
                        strArchivoXMLError = exc_file.Message
                    End Try
                End If

                If ssendCancelaTransacResponse Is Nothing Then
                    bResultado = False
                    Return bResultado
                End If

                If ssendCancelaTransacResponse.[return] Is Nothing Then
                    Return bResultado
                End If
                strsRespuestaCodigoTransaccion = ssendCancelaTransacResponse.[return].codigoTransaccion
                If ssendCancelaTransacResponse.[return].resultadoSpecified Then
                    isRespuestaResultado = ssendCancelaTransacResponse.[return].resultado
                End If
                If Not ssendCancelaTransacResponse.[return].errores Is Nothing Then
                    isErrorItemCantidad = ssendCancelaTransacResponse.[return].errores.Length
                    ReDim asErrores(isErrorItemCantidad - 1)
                    For iIndice = 0 To ssendCancelaTransacResponse.[return].errores.Length - 1
                        asErrores(iIndice).codigo = ssendCancelaTransacResponse.[return].errores(iIndice).c_error
                        asErrores(iIndice).descripcion = ssendCancelaTransacResponse.[return].errores(iIndice).d_error
                    Next
                End If
            Catch exc As Exception
                bResultado = False
                iUltimoNumeroError = 1
                strUltimoMensajeError = exc.Message
            End Try

        End If
        Return bResultado


    End Function
    ''' <summary>
    ''' Counterpart used when sVersion is 1. It does not check sVersion itself, so a direct call
    ''' always uses the vvsenasa proxies. The result fields and return value follow the same rules
    ''' as ssendCancelaTransac.
    ''' </summary>
    Friend Function vsendCancelaTransac(ByVal transacciones As String) As Boolean

        Dim bResultado As Boolean = True
        Dim iIndice As Integer = 0
        iUltimoNumeroError = 0
        strUltimoMensajeError = ""
        isErrorItemCantidad = 0
        ReDim asErrores(-1)
        strsRespuestaCodigoTransaccion = ""
        isRespuestaResultado = False

        If Modo = WSAFIPFE.rTipoAmbiente.iTestHomologacion Then
            Try
                ' The vvsenasaTest client returns types from the vsenasatest namespace, which is
                ' why the serializer below names that namespace's response type.
                Dim cliente As New vvsenasaTest
                Dim vsendCancelaTransacResponse As WSAFIPFE.vsenasatest.sendCancelaTransacResponse
                ' Same empty-to-"0" substitution as the newer path, so an empty id still sends 0
                ' rather than failing in CLng.
                If transacciones = "" Then
                    transacciones = "0"
                End If
                vsendCancelaTransacResponse = cliente.sendCancelaTransac(CLng(transacciones), Usuario, Password, TUsuario, TPassword)

                ' persists XML output file
                If Not ArchivoXMLRecibido = "" Then
                    Try
                        Dim serializer As New Xml.Serialization.XmlSerializer(GetType(WSAFIPFE.vsenasatest.sendCancelaTransacResponse))
                        Dim myStreamWriter As New StreamWriter(ArchivoXMLRecibido)
                        serializer.Serialize(myStreamWriter, vsendCancelaTransacResponse)
                        myStreamWriter.Close()
                    Catch exc_file As Exception
                        strArchivoXMLError = exc_file.Message
                    End Try
                End If

                If vsendCancelaTransacResponse Is Nothing Then
                    bResultado = False
                    Return bResultado
                End If

                If vsendCancelaTransacResponse.[return] Is Nothing Then
                    Return bResultado
                End If

                strsRespuestaCodigoTransaccion = vsendCancelaTransacResponse.[return].codigoTransaccion
                If vsendCancelaTransacResponse.[return].resultadoSpecified Then
                    isRespuestaResultado = vsendCancelaTransacResponse.[return].resultado
                End If
                If Not vsendCancelaTransacResponse.[return].errores Is Nothing Then
                    isErrorItemCantidad = vsendCancelaTransacResponse.[return].errores.Length
                    ReDim asErrores(isErrorItemCantidad - 1)
                    For iIndice = 0 To vsendCancelaTransacResponse.[return].errores.Length - 1
                        asErrores(iIndice).codigo = vsendCancelaTransacResponse.[return].errores(iIndice).c_error
                        asErrores(iIndice).descripcion = vsendCancelaTransacResponse.[return].errores(iIndice).d_error
                    Next
                End If
            Catch exc As Exception
                bResultado = False
                iUltimoNumeroError = 1
                strUltimoMensajeError = exc.Message
            End Try

        Else  ' modo produccion
            Try
                ' As in ssendCancelaTransac, every Modo other than iTestHomologacion reaches this
                ' production client.
                Dim cliente As New vvsenasa
                Dim vsendCancelaTransacResponse As WSAFIPFE.vsenasa.sendCancelaTransacResponse
                If transacciones = "" Then
                    transacciones = "0"
                End If
                vsendCancelaTransacResponse = cliente.sendCancelaTransac(CLng(transacciones), Usuario, Password, TUsuario, TPassword)

                ' persists XML output file
                If Not ArchivoXMLRecibido = "" Then
                    Try
                        Dim serializer As New Xml.Serialization.XmlSerializer(GetType(WSAFIPFE.vsenasa.sendCancelaTransacResponse))
                        Dim myStreamWriter As New StreamWriter(ArchivoXMLRecibido)
                        serializer.Serialize(myStreamWriter, vsendCancelaTransacResponse)
                        myStreamWriter.Close()
                    Catch exc_file As Exception
                        strArchivoXMLError = exc_file.Message
                    End Try
                End If

                If vsendCancelaTransacResponse Is Nothing Then
                    bResultado = False
                    Return bResultado
                End If

                If vsendCancelaTransacResponse.[return] Is Nothing Then
                    Return bResultado
                End If
                strsRespuestaCodigoTransaccion = vsendCancelaTransacResponse.[return].codigoTransaccion
                If vsendCancelaTransacResponse.[return].resultadoSpecified Then
                    isRespuestaResultado = vsendCancelaTransacResponse.[return].resultado
                End If
                If Not vsendCancelaTransacResponse.[return].errores Is Nothing Then
                    isErrorItemCantidad = vsendCancelaTransacResponse.[return].errores.Length
                    ReDim asErrores(isErrorItemCantidad - 1)
                    For iIndice = 0 To vsendCancelaTransacResponse.[return].errores.Length - 1
                        asErrores(iIndice).codigo = vsendCancelaTransacResponse.[return].errores(iIndice).c_error
                        asErrores(iIndice).descripcion = vsendCancelaTransacResponse.[return].errores(iIndice).d_error
                    Next
                End If
            Catch exc As Exception
                bResultado = False
                iUltimoNumeroError = 1
                strUltimoMensajeError = exc.Message
            End Try

        End If
        Return bResultado

    End Function

    ''' <summary>
    ''' Sends a single alert request covering the first sTransaccionItemCantidad entries of
    ''' asTransacciones. It takes no arguments, so the caller must fill asTransacciones and
    ''' sTransaccionItemCantidad first. The return value follows the same rules as
    ''' ssendCancelaTransac.
    ''' </summary>
    Public Function ssendAlertaTransacc() As Boolean
        If sVersion = 1 Then
            Return vsendAlertaTransacc()
        End If
        Dim bResultado As Boolean = True
        Dim iIndice As Integer = 0
        iUltimoNumeroError = 0
        strUltimoMensajeError = ""
        isErrorItemCantidad = 0
        ReDim asErrores(-1)
        strsRespuestaCodigoTransaccion = ""
        isRespuestaResultado = False

        If Modo = WSAFIPFE.rTipoAmbiente.iTestHomologacion Then
            Try
                Dim ids_transac() As Long

                ' Builds the id array from the shared list. With sTransaccionItemCantidad = 3,
                ' entries 0..2 are copied and ids_transac has length 3. A count of 0 gives an
                ' empty array and the request is still sent; a count larger than asTransacciones
                ' throws and is reported through the outer Catch as error 1.
                ReDim ids_transac(sTransaccionItemCantidad - 1)
                For iIndice = 0 To sTransaccionItemCantidad - 1
                    ' sIndiceItem follows the index being copied, so after the loop it holds count
                    ' - 1 (2 in the example above), or the failing index if a copy threw.
                    sIndiceItem = iIndice
                    ids_transac(iIndice) = asTransacciones(iIndice).p_ids_transac
                Next

                Dim cliente As New senasaTest
                Dim ssendAlertaTransaccResponse As WSAFIPFE.ssenasatest.sendAlertaTransaccResponse

                ' persists XML input parameters
                If Not ArchivoXMLEnviado = "" Then
                    ' Only ids_transac(0) is written to the request file, as a single Long, not
                    ' the whole list. With an empty list that index throws, and this inner Catch
                    ' turns it into strArchivoXMLError while the service call still goes ahead.
                    Try
                        Dim typeArray(0) As Type
                        typeArray(0) = GetType(Long)
                        Dim serializer As New Xml.Serialization.XmlSerializer(GetType(Long))
                        Using myStreamWriterReq As New StreamWriter(ArchivoXMLEnviado)
                        serializer.Serialize(myStreamWriterReq, ids_transac(0))
                        End Using
                    Catch exc_file As Exception
                        strArchivoXMLError = exc_file.Message
                    End Try
                End If

                ' The request file is written before the call and the response file after it, so
                ' when the call throws, only the request file has been written for this attempt.
                ssendAlertaTransaccResponse = cliente.sendAlertaTransacc(ids_transac, Usuario, Password, TUsuario, TPassword)

                ' persists XML output file
                If Not ArchivoXMLRecibido = "" Then
                    Try
                        Dim serializer As New Xml.Serialization.XmlSerializer(GetType(WSAFIPFE.ssenasatest.sendAlertaTransaccResponse))
                        Dim myStreamWriter As New StreamWriter(ArchivoXMLRecibido)
                        serializer.Serialize(myStreamWriter, ssendAlertaTransaccResponse)
                        myStreamWriter.Close()
                    Catch exc_file As Exception
                        strArchivoXMLError = exc_file.Message
                    End Try
                End If

                If ssendAlertaTransaccResponse Is Nothing Then
                    bResultado = False
                    Return bResultado
                End If

                ' As with cancellation, a response without a return payload still returns True
                ' with empty result fields.
                If ssendAlertaTransaccResponse.[return] Is Nothing Then
                    Return bResultado
                End If

                strsRespuestaCodigoTransaccion = ssendAlertaTransaccResponse.[return].codigoTransaccion
                If ssendAlertaTransaccResponse.[return].resultadoSpecified Then
                    isRespuestaResultado = ssendAlertaTransaccResponse.[return].resultado
                End If
                If Not ssendAlertaTransaccResponse.[return].errores Is Nothing Then
                    isErrorItemCantidad = ssendAlertaTransaccResponse.[return].errores.Length
                    ReDim asErrores(isErrorItemCantidad - 1)
                    For iIndice = 0 To ssendAlertaTransaccResponse.[return].errores.Length - 1
                        asErrores(iIndice).codigo = ssendAlertaTransaccResponse.[return].errores(iIndice).c_error
                        asErrores(iIndice).descripcion = ssendAlertaTransaccResponse.[return].errores(iIndice).d_error
                    Next
                End If
            Catch exc As Exception
                bResultado = False
                iUltimoNumeroError = 1
                strUltimoMensajeError = exc.Message
            End Try

        Else  ' modo produccion
            Try
                Dim ids_transac() As Long

                ' The production path builds the same id array as the test path, and sIndiceItem
                ' ends the same way.
                ReDim ids_transac(sTransaccionItemCantidad - 1)
                For iIndice = 0 To sTransaccionItemCantidad - 1
                    sIndiceItem = iIndice
                    ids_transac(iIndice) = asTransacciones(iIndice).p_ids_transac
                Next

                Dim cliente As New senasa
                Dim ssendAlertaTransaccResponse As WSAFIPFE.ssenasa.sendAlertaTransaccResponse

                ' persists XML input file
                If Not ArchivoXMLEnviado = "" Then
                    Try
                        Dim typeArray(0) As Type
                        typeArray(0) = GetType(Long)
                        Dim serializer As New Xml.Serialization.XmlSerializer(GetType(Long))
                        Using myStreamWriterReq As New StreamWriter(ArchivoXMLEnviado)
                        ' Same single-id request file as in the test branch; a failure here only
                        ' sets strArchivoXMLError.
                        serializer.Serialize(myStreamWriterReq, ids_transac(0))
                        End Using
                    Catch exc_file As Exception
                        strArchivoXMLError = exc_file.Message
                    End Try
                End If

                ssendAlertaTransaccResponse = cliente.sendAlertaTransacc(ids_transac, Usuario, Password, TUsuario, TPassword)

                ' persists XML output file
                If Not ArchivoXMLRecibido = "" Then
                    Try
                        Dim serializer As New Xml.Serialization.XmlSerializer(GetType(WSAFIPFE.ssenasa.sendAlertaTransaccResponse))
                        Dim myStreamWriter As New StreamWriter(ArchivoXMLRecibido)
                        serializer.Serialize(myStreamWriter, ssendAlertaTransaccResponse)
                        myStreamWriter.Close()
                    Catch exc_file As Exception
                        strArchivoXMLError = exc_file.Message
                    End Try
                End If

                If ssendAlertaTransaccResponse Is Nothing Then
                    bResultado = False
                    Return bResultado
                End If

                If ssendAlertaTransaccResponse.[return] Is Nothing Then
                    Return bResultado
                End If
                strsRespuestaCodigoTransaccion = ssendAlertaTransaccResponse.[return].codigoTransaccion
                If ssendAlertaTransaccResponse.[return].resultadoSpecified Then
                    isRespuestaResultado = ssendAlertaTransaccResponse.[return].resultado
                End If
                If Not ssendAlertaTransaccResponse.[return].errores Is Nothing Then
                    isErrorItemCantidad = ssendAlertaTransaccResponse.[return].errores.Length
                    ReDim asErrores(isErrorItemCantidad - 1)
                    For iIndice = 0 To ssendAlertaTransaccResponse.[return].errores.Length - 1
                        asErrores(iIndice).codigo = ssendAlertaTransaccResponse.[return].errores(iIndice).c_error
                        asErrores(iIndice).descripcion = ssendAlertaTransaccResponse.[return].errores(iIndice).d_error
                    Next
                End If
            Catch exc As Exception
                bResultado = False
                iUltimoNumeroError = 1
                strUltimoMensajeError = exc.Message
            End Try

        End If
        Return bResultado


    End Function
    ''' <summary>
    ''' Version 1 counterpart of ssendAlertaTransacc, reached when sVersion = 1. It uses the
    ''' vvsenasa proxies, reads the same asTransacciones list and fills the same result fields. It
    ''' does not check sVersion itself.
    ''' </summary>
    Friend Function vsendAlertaTransacc() As Boolean

        Dim bResultado As Boolean = True
        Dim iIndice As Integer = 0
        iUltimoNumeroError = 0
        strUltimoMensajeError = ""
        isErrorItemCantidad = 0
        ReDim asErrores(-1)
        strsRespuestaCodigoTransaccion = ""
        isRespuestaResultado = False

        If Modo = WSAFIPFE.rTipoAmbiente.iTestHomologacion Then
            Try
                Dim ids_transac() As Long

                ' Same copy loop as the newer path: an empty count sends an empty array, and an
                ' out-of-range count is reported as error 1.
                ReDim ids_transac(sTransaccionItemCantidad - 1)
                For iIndice = 0 To sTransaccionItemCantidad - 1
                    sIndiceItem = iIndice
                    ids_transac(iIndice) = asTransacciones(iIndice).p_ids_transac
                Next

                Dim cliente As New vvsenasaTest
                Dim vsendAlertaTransaccResponse As WSAFIPFE.vsenasatest.sendAlertaTransaccResponse

                ' persists XML input parameters
                If Not ArchivoXMLEnviado = "" Then
                    Try
                        Dim typeArray(0) As Type
                        typeArray(0) = GetType(Long)
                        Dim serializer As New Xml.Serialization.XmlSerializer(GetType(Long))
                        Using myStreamWriterReq As New StreamWriter(ArchivoXMLEnviado)
                        ' As in the newer path, only the first id reaches the request file.
                        serializer.Serialize(myStreamWriterReq, ids_transac(0))
                        End Using
                    Catch exc_file As Exception
                        strArchivoXMLError = exc_file.Message
                    End Try
                End If

                ' The full id array is sent, with the same shared credentials the other methods
                ' use.
                vsendAlertaTransaccResponse = cliente.sendAlertaTransacc(ids_transac, Usuario, Password, TUsuario, TPassword)

                ' persists XML output file
                If Not ArchivoXMLRecibido = "" Then
                    Try
                        Dim serializer As New Xml.Serialization.XmlSerializer(GetType(WSAFIPFE.vsenasatest.sendAlertaTransaccResponse))
                        Dim myStreamWriter As New StreamWriter(ArchivoXMLRecibido)
                        serializer.Serialize(myStreamWriter, vsendAlertaTransaccResponse)
                        myStreamWriter.Close()
                    Catch exc_file As Exception
                        strArchivoXMLError = exc_file.Message
                    End Try
                End If

                If vsendAlertaTransaccResponse Is Nothing Then
                    bResultado = False
                    Return bResultado
                End If

                If vsendAlertaTransaccResponse.[return] Is Nothing Then
                    Return bResultado
                End If

                strsRespuestaCodigoTransaccion = vsendAlertaTransaccResponse.[return].codigoTransaccion
                If vsendAlertaTransaccResponse.[return].resultadoSpecified Then
                    isRespuestaResultado = vsendAlertaTransaccResponse.[return].resultado
                End If
                If Not vsendAlertaTransaccResponse.[return].errores Is Nothing Then
                    isErrorItemCantidad = vsendAlertaTransaccResponse.[return].errores.Length
                    ReDim asErrores(isErrorItemCantidad - 1)
                    For iIndice = 0 To vsendAlertaTransaccResponse.[return].errores.Length - 1
                        asErrores(iIndice).codigo = vsendAlertaTransaccResponse.[return].errores(iIndice).c_error
                        asErrores(iIndice).descripcion = vsendAlertaTransaccResponse.[return].errores(iIndice).d_error
                    Next
                End If
            Catch exc As Exception
                bResultado = False
                iUltimoNumeroError = 1
                strUltimoMensajeError = exc.Message
            End Try

        Else  ' modo produccion
            Try
                Dim ids_transac() As Long

                ReDim ids_transac(sTransaccionItemCantidad - 1)
                ' The production branch mirrors the test branch above, so changes need to be made
                ' in both.
                For iIndice = 0 To sTransaccionItemCantidad - 1
                    sIndiceItem = iIndice
                    ids_transac(iIndice) = asTransacciones(iIndice).p_ids_transac
                Next

                Dim cliente As New vvsenasa
                Dim vsendAlertaTransaccResponse As WSAFIPFE.vsenasa.sendAlertaTransaccResponse

                ' persists XML input file
                If Not ArchivoXMLEnviado = "" Then
                    Try
                        Dim typeArray(0) As Type
                        typeArray(0) = GetType(Long)
                        Dim serializer As New Xml.Serialization.XmlSerializer(GetType(Long))
                        Using myStreamWriterReq As New StreamWriter(ArchivoXMLEnviado)
                        serializer.Serialize(myStreamWriterReq, ids_transac(0))
                        End Using
                    Catch exc_file As Exception
                        strArchivoXMLError = exc_file.Message
                    End Try
                End If

                vsendAlertaTransaccResponse = cliente.sendAlertaTransacc(ids_transac, Usuario, Password, TUsuario, TPassword)

                ' persists XML output file
                If Not ArchivoXMLRecibido = "" Then
                    Try
                        Dim serializer As New Xml.Serialization.XmlSerializer(GetType(WSAFIPFE.vsenasa.sendAlertaTransaccResponse))
                        Dim myStreamWriter As New StreamWriter(ArchivoXMLRecibido)
                        serializer.Serialize(myStreamWriter, vsendAlertaTransaccResponse)
                        myStreamWriter.Close()
                    Catch exc_file As Exception
                        strArchivoXMLError = exc_file.Message
                    End Try
                End If

                If vsendAlertaTransaccResponse Is Nothing Then
                    bResultado = False
                    Return bResultado
                End If

                If vsendAlertaTransaccResponse.[return] Is Nothing Then
                    Return bResultado
                End If
                strsRespuestaCodigoTransaccion = vsendAlertaTransaccResponse.[return].codigoTransaccion
                If vsendAlertaTransaccResponse.[return].resultadoSpecified Then
                    isRespuestaResultado = vsendAlertaTransaccResponse.[return].resultado
                End If
                If Not vsendAlertaTransaccResponse.[return].errores Is Nothing Then
                    isErrorItemCantidad = vsendAlertaTransaccResponse.[return].errores.Length
                    ReDim asErrores(isErrorItemCantidad - 1)
                    For iIndice = 0 To vsendAlertaTransaccResponse.[return].errores.Length - 1
                        asErrores(iIndice).codigo = vsendAlertaTransaccResponse.[return].errores(iIndice).c_error
                        asErrores(iIndice).descripcion = vsendAlertaTransaccResponse.[return].errores(iIndice).d_error
                    Next
                End If
            Catch exc As Exception
                bResultado = False
                iUltimoNumeroError = 1
                strUltimoMensajeError = exc.Message
            End Try

        End If
        ' bResultado is False only after a caught exception or a null response. A rejection by the
        ' service shows up in isRespuestaResultado and asErrores instead.
        Return bResultado

    End Function

End Class
