' Sends a batch of transaction confirmations to a SOAP service through generated proxy classes and
' copies the reply into fields shared across the pami class. ssendConfirmaTransacc uses one proxy
' set and passes the call to vsendConfirmaTransacc when sVersion is 1. Both follow the same path:
' clear the result and error fields, pick the test or production proxy by Modo, copy
' asTransacciones into the proxy's DTOs, optionally write the request and reply to XML files, then
' read codigoTransaccion, resultado and errores back. Before calling, the caller sets
' asTransacciones, sTransaccionItemCantidad, the credentials and the file paths. In the non-test
' branch, LicenciaFechaValida must accept a date before anything is sent.
Imports System.Xml 'para generacion de xml
Imports WSAFIPFE.vpami.Comunes 'para acceder a los tipos de datos del webservice
Imports System.IO 'para manejo de archivos y lectura/escritura
Imports System.Web.Mail 'para enviar mail
Imports System.Data 'para navegar por los datos
Imports System.Data.OleDb 'para asciar conexiones y acceder a los datos
Imports System.Text 'para formatear texto
Imports QRCoder

Imports Google.GData.Client ' Para comunicaciones con google
Imports Google.GData.Spreadsheets ' Para comunicaciones con google
Imports System.Net ' Para comunicaciones con google
Imports System.Net.Security ' Para comunicaciones con google  
Imports System.Security.Cryptography.X509Certificates ' Para comunicaciones con google
Imports MySql.Data.MySqlClient

Imports WSAFIPFE.mdbs ' Para guardar datos adiconales y enviar correos

Partial Public Class pami
  'variables adicionales

  Public Function ssendConfirmaTransacc() As Boolean
    ' With sVersion = 1 the whole job moves to the other proxy set. vsendConfirmaTransacc does its
    ' own reset, so nothing below has to run first.
    If sVersion = 1 Then
      Return vsendConfirmaTransacc()
    End If
    ' bRetorno starts True and only turns False on a Nothing reply or an exception. A reply that
    ' lists errors still returns True, so callers must also read isErrorItemCantidad and
    ' isRespuestaResultado.
    Dim bRetorno As Boolean : bRetorno = True

    Dim iIndice As Integer : iIndice = 0

    ' Clears what the previous call left behind. ReDim asErrores(-1) leaves an empty array with
    ' Length 0, so callers can loop over it without a null check.
    iUltimoNumeroError = 0
    strUltimoMensajeError = ""
    isErrorItemCantidad = 0
    ReDim asErrores(-1)

    ' These stay at "" and False when the reply has no return part, so those values mean no result
    ' arrived.
    strsRespuestaCodigoTransaccion = ""
    isRespuestaResultado = False

    'Test/Produccion
    If Modo = 0 Then
      Try
        ' The array size comes from sTransaccionItemCantidad, not from asTransacciones.Length. If
        ' asTransacciones holds fewer items, the copy throws IndexOutOfRangeException, which the
        ' Catch below turns into error 1. A count of 0 gives an empty array.
        Dim ssArrayTran(sTransaccionItemCantidad - 1) As ssenasatest.confirmacionTransaccionSenasaDTO

        For iIndice = 0 To sTransaccionItemCantidad - 1
          ' If a copy fails, sIndiceItem still holds the index of the item being copied. After a
          ' full loop it holds the last index.
          sIndiceItem = iIndice
          ssArrayTran(iIndice) = New ssenasatest.confirmacionTransaccionSenasaDTO
          ssArrayTran(iIndice).f_operacion = asTransacciones(iIndice).f_operacion
          ssArrayTran(iIndice).n_cantidad = asTransacciones(iIndice).n_cantidad
          ssArrayTran(iIndice).p_ids_transac = asTransacciones(iIndice).p_ids_transac
          ' XmlSerializer writes an optional element only when its matching Specified flag is
          ' True. The input keeps the opposite flag, which is why Not is used: n_cantidadNo = True
          ' sends no n_cantidad element.
          ssArrayTran(iIndice).n_cantidadSpecified = Not asTransacciones(iIndice).n_cantidadNo
          ssArrayTran(iIndice).p_ids_transacSpecified = Not asTransacciones(iIndice).p_ids_transacNo
        Next iIndice

        Dim ssSenasar As New senasaTest
        'grabo xml de salida
        If Not Me.ArchivoXMLEnviado = "" Then
          ' Only ssArrayTran(0) is serialized, so the sent-XML file holds the first confirmation,
          ' not the whole batch. With an empty batch the index throws, only strArchivoXMLError is
          ' set, and the send still goes ahead.
          Try
            Dim ssSerialArray(0) As Type
            ssSerialArray(0) = GetType(ssenasatest.transaccionSenasaDTO)

            Dim ssSerialTran As New System.Xml.Serialization.XmlSerializer(GetType(ssenasatest.confirmacionTransaccionSenasaDTO))
            Using ssStreamTran As New System.IO.StreamWriter(Me.ArchivoXMLEnviado)
              ssSerialTran.Serialize(ssStreamTran, ssArrayTran(0))
            End Using
          Catch Exip As Exception
            strArchivoXMLError = Exip.Message
          End Try
        End If

        ' The web service call itself, with both credential pairs passed on every call. Transport
        ' and SOAP faults go to the outer Catch and set error 1.
        Dim ssResp As ssenasatest.sendConfirmaTransaccResponse = ssSenasar.sendConfirmaTransacc(ssArrayTran, Me.Usuario, Me.Password, Me.TUsuario, Me.TPassword)
        'grabo xml de entrada
        If Not Me.ArchivoXMLRecibido = "" Then
          ' A failure while writing the reply file is recorded only in strArchivoXMLError. It does
          ' not change bRetorno or the reply handling below.
          Try
            Dim ssSerialRes As New System.Xml.Serialization.XmlSerializer(GetType(ssenasatest.sendConfirmaTransaccResponse))
            Dim ssStreamRes As New System.IO.StreamWriter(Me.ArchivoXMLRecibido)
            ssSerialRes.Serialize(ssStreamRes, ssResp)
            ssStreamRes.Close()
          Catch ExOp2 As Exception
            strArchivoXMLError = ExOp2.Message
          End Try
        End If
        ' A Nothing reply is the only case without an exception that returns False. The error
        ' fields stay cleared.
        If ssResp Is Nothing Then
          'Respuesta sin datos, deberia generar un error
          bRetorno = False
        Else
          ' A reply without a return part leaves bRetorno True and every result field at its reset
          ' value.
          If ssResp.[return] Is Nothing Then
            'Nada
          Else
            'En la respuesta si viene el resultado y el correspondiente error
            'Administro los valores de respuesta
            strsRespuestaCodigoTransaccion = ssResp.[return].codigoTransaccion
            ' resultado is copied only when resultadoSpecified is set. Otherwise
            ' isRespuestaResultado stays False, so a missing result reads the same as a negative
            ' one.
            If ssResp.[return].resultadoSpecified Then
              isRespuestaResultado = ssResp.[return].resultado
            End If
            If ssResp.[return].errores Is Nothing Then
              'sin error ---------------------------------------------
            Else
              ' asErrores is rebuilt to the size of the reply's list. For example, two errors give
              ' isErrorItemCantidad = 2 and fill asErrores(0) and asErrores(1) from c_error and
              ' d_error. An empty list gives ReDim (-1), which is Length 0.
              isErrorItemCantidad = ssResp.[return].errores.Length
              ReDim asErrores(isErrorItemCantidad - 1)
              For iIndice = 0 To ssResp.[return].errores.Length - 1
                asErrores(iIndice).codigo = ssResp.[return].errores(iIndice).c_error
                asErrores(iIndice).descripcion = ssResp.[return].errores(iIndice).d_error
              Next
            End If
          End If
        End If
      Catch ex As Exception
        ' Every exception inside the block is reported as error 1 with the exception text. Fields
        ' already set before the failure keep their values.
        bRetorno = False
        iUltimoNumeroError = 1
        strUltimoMensajeError = ex.Message
      End Try

      'Produccion 
    Else
      'Evaluo la Licencia para este cliente
      Dim dtClienteFechaHasta As Date = Now.Date()
      ' The date for the license check is the first transaction's f_operacion. An empty batch or a
      ' blank date falls back to today.
      If asTransacciones.Length >= 1 Then
        If asTransacciones(0).f_operacion.Trim = "" Then
          dtClienteFechaHasta = Now.Date()
        Else
          ' f_operacion must match dd/MM/yyyy exactly. Because the provider is Nothing, the slash
          ' stands for the current culture's date separator. A mismatch throws FormatException,
          ' and a Nothing f_operacion throws on Trim. Both happen outside any Try, so they reach
          ' the caller instead of setting iUltimoNumeroError.
          dtClienteFechaHasta = Date.ParseExact(asTransacciones(0).f_operacion, "dd/MM/yyyy", Nothing)
        End If
      Else
        dtClienteFechaHasta = Now.Date()
      End If

      ' When the license check returns False, nothing is sent and the function returns True with
      ' the cleared fields. The return value alone therefore does not show that the send was
      ' skipped.
      If LicenciaFechaValida(dtClienteFechaHasta) = True Then
        Try
          ' Same copy as the test branch, but into the production proxy's DTO type. That is a
          ' distinct type, so each branch builds its own array.
          Dim ssArrayTran(sTransaccionItemCantidad - 1) As ssenasa.confirmacionTransaccionSenasaDTO

          For iIndice = 0 To sTransaccionItemCantidad - 1
            sIndiceItem = iIndice
            ssArrayTran(iIndice) = New ssenasa.confirmacionTransaccionSenasaDTO
            ssArrayTran(iIndice).f_operacion = asTransacciones(iIndice).f_operacion
            ssArrayTran(iIndice).n_cantidad = asTransacciones(iIndice).n_cantidad
            ssArrayTran(iIndice).p_ids_transac = asTransacciones(iIndice).p_ids_transac
            ssArrayTran(iIndice).n_cantidadSpecified = Not asTransacciones(iIndice).n_cantidadNo
            ssArrayTran(iIndice).p_ids_transacSpecified = Not asTransacciones(iIndice).p_ids_transacNo
          Next iIndice

          Dim ssSenasar As New senasa
          'grabo xml de salida
          If Not Me.ArchivoXMLEnviado = "" Then
            Try
              Dim ssSerialArray(0) As Type
              ssSerialArray(0) = GetType(ssenasa.transaccionSenasaDTO)

              Dim ssSerialTran As New System.Xml.Serialization.XmlSerializer(GetType(ssenasa.confirmacionTransaccionSenasaDTO))
              Using ssStreamTran As New System.IO.StreamWriter(Me.ArchivoXMLEnviado)
                ' As in the test branch, only the first DTO goes to the sent-XML file.
                ssSerialTran.Serialize(ssStreamTran, ssArrayTran(0))
              End Using
            Catch Exip As Exception
              strArchivoXMLError = Exip.Message
            End Try
          End If

          ' Production proxy call. The reply handling below mirrors the test branch line for line,
          ' so a change to one branch must be repeated in the other.
          Dim ssResp As ssenasa.sendConfirmaTransaccResponse = ssSenasar.sendConfirmaTransacc(ssArrayTran, Me.Usuario, Me.Password, Me.TUsuario, Me.TPassword)
          'grabo xml de entrada
          If Not Me.ArchivoXMLRecibido = "" Then
            Try
              Dim ssSerialRes As New System.Xml.Serialization.XmlSerializer(GetType(ssenasa.sendConfirmaTransaccResponse))
              Dim ssStreamRes As New System.IO.StreamWriter(Me.ArchivoXMLRecibido)
              ssSerialRes.Serialize(ssStreamRes, ssResp)
              ssStreamRes.Close()
            Catch ExOp2 As Exception
              strArchivoXMLError = ExOp2.Message
            End Try
          End If
          If ssResp Is Nothing Then
            'Respuesta sin datos, deberia generar un error
            bRetorno = False
          Else
            If ssResp.[return] Is Nothing Then
              'Nada
            Else
              'En la respuesta si viene el resultado y el correspondiente error
              'Administro los valores de respuesta
              strsRespuestaCodigoTransaccion = ssResp.[return].codigoTransaccion
              If ssResp.[return].resultadoSpecified Then
                isRespuestaResultado = ssResp.[return].resultado
              End If
              If ssResp.[return].errores Is Nothing Then
                'sin error ---------------------------------------------
              Else
                isErrorItemCantidad = ssResp.[return].errores.Length
                ' The error array is sized exactly to the reply's list, as in the test branch.
                ReDim asErrores(isErrorItemCantidad - 1)
                For iIndice = 0 To ssResp.[return].errores.Length - 1
                  asErrores(iIndice).codigo = ssResp.[return].errores(iIndice).c_error
                  asErrores(iIndice).descripcion = ssResp.[return].errores(iIndice).d_error
                Next
              End If
            End If
          End If
        Catch ex As Exception
          ' Exceptions here are reported the same way, as error 1 with the message. Parse errors
          ' on the license date never reach this Catch.
          bRetorno = False
          iUltimoNumeroError = 1
          strUltimoMensajeError = ex.Message
        End Try
      End If
    End If
    Return bRetorno
  End Function

  ''' <summary>
  ''' Reached from ssendConfirmaTransacc when sVersion is 1. Does not check sVersion itself. Runs
  ''' the same flow with the vsenasatest/vvsenasaTest proxies for Modo 0 and vsenasa/vvsenasa for
  ''' other modes.
  ''' </summary>
  Friend Function vsendConfirmaTransacc() As Boolean
    Dim bRetorno As Boolean : bRetorno = True

    Dim iIndice As Integer : iIndice = 0

    ' Repeats the full reset, so a direct call also starts from cleared result and error fields.
    iUltimoNumeroError = 0
    strUltimoMensajeError = ""
    isErrorItemCantidad = 0
    ReDim asErrores(-1)

    strsRespuestaCodigoTransaccion = ""
    isRespuestaResultado = False

    'Test/Produccion
    If Modo = 0 Then
      Try
        ' Sized by sTransaccionItemCantidad. Fewer entries in asTransacciones end in error 1
        ' through the Catch.
        Dim vsArrayTran(sTransaccionItemCantidad - 1) As vsenasatest.confirmacionTransaccionSenasaDTO

        For iIndice = 0 To sTransaccionItemCantidad - 1
          sIndiceItem = iIndice
          vsArrayTran(iIndice) = New vsenasatest.confirmacionTransaccionSenasaDTO
          vsArrayTran(iIndice).f_operacion = asTransacciones(iIndice).f_operacion
          vsArrayTran(iIndice).n_cantidad = asTransacciones(iIndice).n_cantidad
          vsArrayTran(iIndice).p_ids_transac = asTransacciones(iIndice).p_ids_transac
          ' Not turns each stored "No" flag into the proxy's Specified flag. A True "No" flag
          ' omits that element.
          vsArrayTran(iIndice).n_cantidadSpecified = Not asTransacciones(iIndice).n_cantidadNo
          vsArrayTran(iIndice).p_ids_transacSpecified = Not asTransacciones(iIndice).p_ids_transacNo
        Next iIndice

        Dim vsSenasar As New vvsenasaTest
        'grabo xml de salida
        If Not Me.ArchivoXMLEnviado = "" Then
          Try
            Dim vsSerialArray(0) As Type
            vsSerialArray(0) = GetType(vsenasatest.transaccionSenasaDTO)

            Dim vsSerialTran As New System.Xml.Serialization.XmlSerializer(GetType(vsenasatest.confirmacionTransaccionSenasaDTO))
            Using vsStreamTran As New System.IO.StreamWriter(Me.ArchivoXMLEnviado)
              ' Writes only the first DTO. An empty batch only sets strArchivoXMLError.
              vsSerialTran.Serialize(vsStreamTran, vsArrayTran(0))
            End Using
          Catch Exip As Exception
            strArchivoXMLError = Exip.Message
          End Try
        End If

        ' The service call with both credential pairs. Any fault lands in the Catch below.
        Dim vsResp As vsenasatest.sendConfirmaTransaccResponse = vsSenasar.sendConfirmaTransacc(vsArrayTran, Me.Usuario, Me.Password, Me.TUsuario, Me.TPassword)
        'grabo xml de entrada
        If Not Me.ArchivoXMLRecibido = "" Then
          Try
            Dim vsSerialRes As New System.Xml.Serialization.XmlSerializer(GetType(vsenasatest.sendConfirmaTransaccResponse))
            ' A reply-file failure is recorded only in strArchivoXMLError.
            Dim vsStreamRes As New System.IO.StreamWriter(Me.ArchivoXMLRecibido)
            vsSerialRes.Serialize(vsStreamRes, vsResp)
            vsStreamRes.Close()
          Catch ExOp2 As Exception
            strArchivoXMLError = ExOp2.Message
          End Try
        End If
        ' A Nothing reply returns False with cleared error fields.
        If vsResp Is Nothing Then
          'Respuesta sin datos, deberia generar un error
          bRetorno = False
        Else
          If vsResp.[return] Is Nothing Then
            'Nada
          Else
            'En la respuesta si viene el resultado y el correspondiente error
            'Administro los valores de respuesta
            strsRespuestaCodigoTransaccion = vsResp.[return].codigoTransaccion
            ' Without resultadoSpecified, isRespuestaResultado stays False.
            If vsResp.[return].resultadoSpecified Then
              isRespuestaResultado = vsResp.[return].resultado
            End If
            If vsResp.[return].errores Is Nothing Then
              'sin error ---------------------------------------------
            Else
              ' isErrorItemCantidad and asErrores always end up with matching sizes. With no error
              ' list the count stays 0 and the array stays empty.
              isErrorItemCantidad = vsResp.[return].errores.Length
              ReDim asErrores(isErrorItemCantidad - 1)
              For iIndice = 0 To vsResp.[return].errores.Length - 1
                asErrores(iIndice).codigo = vsResp.[return].errores(iIndice).c_error
                asErrores(iIndice).descripcion = vsResp.[return].errores(iIndice).d_error
              Next
            End If
          End If
        End If
      Catch ex As Exception
        ' The exception message becomes strUltimoMensajeError with number 1.
        bRetorno = False
        iUltimoNumeroError = 1
        strUltimoMensajeError = ex.Message
      End Try

      'Produccion 
    Else
      'Evaluo la Licencia para este cliente
      Dim dtClienteFechaHasta As Date = Now.Date()
      ' The license date comes from the first item, or today when the batch is empty or the date
      ' is blank.
      If asTransacciones.Length >= 1 Then
        If asTransacciones(0).f_operacion.Trim = "" Then
          dtClienteFechaHasta = Now.Date()
        Else
          ' ParseExact runs outside any Try. A date not in dd/MM/yyyy form throws FormatException
          ' to the caller.
          dtClienteFechaHasta = Date.ParseExact(asTransacciones(0).f_operacion, "dd/MM/yyyy", Nothing)
        End If
      Else
        dtClienteFechaHasta = Now.Date()
      End If

      ' A rejected license skips the send and still returns True.
      If LicenciaFechaValida(dtClienteFechaHasta) = True Then
        Try
          Dim vsArrayTran(sTransaccionItemCantidad - 1) As vsenasa.confirmacionTransaccionSenasaDTO

          For iIndice = 0 To sTransaccionItemCantidad - 1
            sIndiceItem = iIndice
            vsArrayTran(iIndice) = New vsenasa.confirmacionTransaccionSenasaDTO
            vsArrayTran(iIndice).f_operacion = asTransacciones(iIndice).f_operacion
            vsArrayTran(iIndice).n_cantidad = asTransacciones(iIndice).n_cantidad
            vsArrayTran(iIndice).p_ids_transac = asTransacciones(iIndice).p_ids_transac
            vsArrayTran(iIndice).n_cantidadSpecified = Not asTransacciones(iIndice).n_cantidadNo
            vsArrayTran(iIndice).p_ids_transacSpecified = Not asTransacciones(iIndice).p_ids_transacNo
          Next iIndice

          ' Production proxy for this version. The copy, file writes and reply handling match the
          ' test branch above.
          Dim vsSenasar As New vvsenasa
          'grabo xml de salida
          If Not Me.ArchivoXMLEnviado = "" Then
            Try
              Dim vsSerialArray(0) As Type
              vsSerialArray(0) = GetType(vsenasa.transaccionSenasaDTO)

              Dim vsSerialTran As New System.Xml.Serialization.XmlSerializer(GetType(vsenasa.confirmacionTransaccionSenasaDTO))
              Using vsStreamTran As New System.IO.StreamWriter(Me.ArchivoXMLEnviado)
                vsSerialTran.Serialize(vsStreamTran, vsArrayTran(0))
              End Using
            Catch Exip As Exception
              strArchivoXMLError = Exip.Message
            End Try
          End If

          Dim vsResp As vsenasa.sendConfirmaTransaccResponse = vsSenasar.sendConfirmaTransacc(vsArrayTran, Me.Usuario, Me.Password, Me.TUsuario, Me.TPassword)
          'grabo xml de entrada
          If Not Me.ArchivoXMLRecibido = "" Then
            Try
              Dim vsSerialRes As New System.Xml.Serialization.XmlSerializer(GetType(vsenasa.sendConfirmaTransaccResponse))
              Dim vsStreamRes As New System.IO.StreamWriter(Me.ArchivoXMLRecibido)
              ' The reply is written to the received-XML file before it is checked for Nothing.
              vsSerialRes.Serialize(vsStreamRes, vsResp)
              vsStreamRes.Close()
            Catch ExOp2 As Exception
              strArchivoXMLError = ExOp2.Message
            End Try
          End If
          If vsResp Is Nothing Then
            'Respuesta sin datos, deberia generar un error
            bRetorno = False
          Else
            If vsResp.[return] Is Nothing Then
              'Nada
            Else
              'En la respuesta si viene el resultado y el correspondiente error
              'Administro los valores de respuesta
              strsRespuestaCodigoTransaccion = vsResp.[return].codigoTransaccion
              If vsResp.[return].resultadoSpecified Then
                isRespuestaResultado = vsResp.[return].resultado
              End If
              If vsResp.[return].errores Is Nothing Then
                'sin error ---------------------------------------------
              Else
                ' Rebuilds asErrores to the reply's length, one entry per c_error/d_error pair.
                isErrorItemCantidad = vsResp.[return].errores.Length
                ReDim asErrores(isErrorItemCantidad - 1)
                For iIndice = 0 To vsResp.[return].errores.Length - 1
                  asErrores(iIndice).codigo = vsResp.[return].errores(iIndice).c_error
                  asErrores(iIndice).descripcion = vsResp.[return].errores(iIndice).d_error
                Next
              End If
            End If
          End If
        Catch ex As Exception
          ' Reported as error 1 with the message. Fields already set before the failure keep their
          ' values.
          bRetorno = False
          iUltimoNumeroError = 1
          strUltimoMensajeError = ex.Message
        End Try
      End If
    End If
    Return bRetorno
  End Function


End Class
