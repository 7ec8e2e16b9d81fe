' Adds remittance queries to the Factura partial class, each sending one lookup to a remote remito
' web service and keeping the answer on the instance. rcConsultarRemito dispatches on rcVersion:
' version 1 goes to rhConsultarRemito (RemHarinaService), version 2 to raConsultarRemito, and any
' other value is handled inline with RemCarneService, as is rcConsultarRemitoImporte. Every inline
' path follows the same order: clear the error fields, turn blank arguments into "0" with a False
' flag, build credentials from cuit, rctoken and rcSign, and pick the test or production client
' from Modo. It then calls the service, stores the reply in a response field, loads its errors and
' observations, and optionally writes the reply as XML to ArchivoXMLRecibido. Callers read the
' outcome from shared fields such as iUltimoNumeroError, strUltimoMensajeError and the xrc/xrh
' response fields.
Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Xml.Serialization
Imports MySql.Data.MySqlClient
Imports Google.GData.Spreadsheets
Imports System.Web.Script.Serialization
Imports QRCoder

Partial Public Class Factura



    ''' <summary>
    ''' Returns True only when the service answered. The reply lands in xrcRespuestaConsultarRemito
    ''' in test mode or xrcRealRespuestaConsultarRemito in production. Versions 1 and 2 return the
    ''' delegate's result unchanged, and none of the resets below run for them.
    ''' </summary>
    Public Function rcConsultarRemito(ByVal cCodRemito As String, ByVal cIdCliente As String, ByVal cTipoComprobante As String, ByVal cPuntoEmision As String, ByVal cNumero As String, ByVal cCuit As String) As Boolean
        Select Case rcVersion
            Case 1
                Return rhConsultarRemito(cCodRemito, cIdCliente, cTipoComprobante, cPuntoEmision, cNumero, cCuit)
            Case 2
                Return raConsultarRemito(cCodRemito, cIdCliente, cTipoComprobante, cPuntoEmision, cNumero, cCuit)
            Case Else
                ' Clearing the last error first means a True result is never paired with a stale
                ' message from an earlier call.
                strUltimoMensajeError = ""
                iUltimoNumeroError = 0
                ' The function result doubles as a running success flag. It starts True, any
                ' failing step sets it False, and later steps test it instead of returning early.
                rcConsultarRemito = True
                ' Each flag travels next to the argument with the same role. True means the caller
                ' supplied a value; False means the argument was blank and "0" was sent in its
                ' place.
                Dim lCodRemito As Boolean
                Dim lIdCliente As Boolean
                Dim lNumero As Boolean
                Dim lCuit As Boolean
                Dim iTipoComprobante As Boolean
                Dim iPuntoEmision As Boolean

                Dim tipoCmp As Integer

                ' The item count and both response fields are cleared, so a failed query leaves no
                ' reply from a previous one behind.
                ircErrorItemCantidad = 0
                xrcRespuestaConsultarRemito = Nothing
                xrcRealRespuestaConsultarRemito = Nothing

                tipoCmp = 0

                ' All six flags start True, and each blank check below turns off only its own
                ' flag.
                lCodRemito = True
                lIdCliente = True
                iTipoComprobante = True
                iPuntoEmision = True
                lNumero = True
                lCuit = True

                ' The check uses Trim, so whitespace counts as blank. For example, cCuit = "  "
                ' becomes "0" with lCuit = False, and the service receives ("0", False) instead of
                ' an empty string.
                If cCuit.Trim = "" Then
                    cCuit = "0"
                    lCuit = False
                End If

                If cCodRemito.Trim = "" Then
                    cCodRemito = "0"
                    lCodRemito = False
                End If
                If cIdCliente.Trim = "" Then
                    cIdCliente = "0"
                    lIdCliente = False
                End If
                If cTipoComprobante.Trim = "" Then
                    ' The Integer 0 is converted implicitly to the String "0", matching the other
                    ' substitutions.
                    cTipoComprobante = 0
                    iTipoComprobante = False
                End If
                If cPuntoEmision.Trim = "" Then
                    cPuntoEmision = "0"
                    iPuntoEmision = False
                End If
                If cNumero.Trim = "" Then
                    cNumero = "0"
                    lNumero = False
                End If

                'creo autenticacion
                If Modo = modoFiscal.Test Then

                    ' Test branch: it uses rcAFIPTest proxy types and rcDireccionServicioTestURL,
                    ' and its results go to the non-Real fields and loaders.
                    Dim Auth As New rcAFIPTest.AuthRequestType
                    Dim Respuesta As rcAFIPTest.ConsultarRemitoReturnType = Nothing
                    Dim vehiculoDato As New rcAFIPTest.VehiculoType

                    ' If the credentials cannot be filled, error 55 is recorded and the result
                    ' becomes False. That skips both the call and the XML dump, since both sit
                    ' inside the If below.
                    Try
                        Auth.cuitRepresentada = Me.cuit
                        Auth.token = rctoken
                        Auth.sign = rcSign
                    Catch ex As Exception
                        iUltimoNumeroError = 55
                        strUltimoMensajeError = ex.Message
                        rcConsultarRemito = False
                    End Try

                    If rcConsultarRemito = True Then
                        Try
                            ' A new client is built for every call. The proxy is assigned only
                            ' when ProxyUserName is non-empty; otherwise the client keeps its
                            ' default.
                            Dim objWS As New rcAFIPTest.RemCarneService
                            objWS.Url = rcDireccionServicioTestURL
                            If ProxyUserName = "" Then
                            Else
                                objWS.Proxy = proxydatos()
                            End If


                            ' Arguments go as value/flag pairs in this order: remito code, client,
                            ' CUIT, voucher type, emission point, number. This order must match
                            ' the proxy signature; the rh variant sends CUIT last.
                            Respuesta = objWS.consultarRemito(Auth, cCodRemito, lCodRemito, cIdCliente, lIdCliente, cCuit, lCuit, cTipoComprobante, iTipoComprobante, cPuntoEmision, iPuntoEmision, cNumero, lNumero)
                            ' A Nothing reply returns False without setting an error number or
                            ' message, so both stay cleared. The GoTo skips storing the reply and
                            ' loading errors but still reaches the XML dump.
                            If Respuesta Is Nothing Then
                                rcConsultarRemito = False
                                GoTo Salida
                            Else
                                rcConsultarRemito = True
                            End If
                            ' A reply that carries errors still returns True. The result only says
                            ' an answer arrived, so callers must inspect the loaded errors to
                            ' judge it.
                            xrcRespuestaConsultarRemito = Respuesta

                            ' The second argument tags the category: 0 for errors, 2 for format
                            ' errors (which go through the separate rcCargarErrores2 loader), and
                            ' 3 for observations.
                            If Not Respuesta.arrayErrores Is Nothing Then
                                rcCargarErrores(Respuesta.arrayErrores, 0)
                            End If
                            If Not Respuesta.arrayErroresFormato Is Nothing Then
                                rcCargarErrores2(Respuesta.arrayErroresFormato, 2)
                            End If
                            If Not Respuesta.arrayObservaciones Is Nothing Then
                                rcCargarErrores(Respuesta.arrayObservaciones, 3)
                            End If
                        Catch ex2 As Exception
                            ' Any exception from the call or from the loaders is reported as error
                            ' 66, and control then falls through to the XML dump.
                            strUltimoMensajeError = ex2.Message
                            iUltimoNumeroError = 66
                            rcConsultarRemito = False
                        End Try
' Reached after success, after a Nothing response and after a caught exception, so the file is
' written whenever the credentials step succeeded. In the last two cases Respuesta may be Nothing.
Salida:
                        ' The dump runs only when a file path is set. A failure here is recorded
                        ' only in strArchivoXMLError and does not change the return value or
                        ' iUltimoNumeroError.
                        If ArchivoXMLRecibido <> "" Then
                            Dim mySerializador As XmlSerializer
                            Try
                                mySerializador = New XmlSerializer(GetType(rcAFIPTest.ConsultarRemitoReturnType))
                                ' StreamWriter opened on a path overwrites an existing file, so
                                ' the file holds only the latest reply.
                                Dim myWriter As New StreamWriter(ArchivoXMLRecibido)

                                mySerializador.Serialize(myWriter, Respuesta)
                                myWriter.Close()
                            Catch salvedaDatos As Exception
                                strArchivoXMLError = salvedaDatos.Message
                            End Try
                        End If
                    End If
                Else

                    ' Production branch: it repeats the test steps with rcAFIP types,
                    ' rcDireccionServicioURL, the Real response field and the rcReal loaders, so
                    ' test and production results never share a field.
                    Dim Auth As New rcAFIP.AuthRequestType
                    Dim Respuesta As rcAFIP.ConsultarRemitoReturnType = Nothing
                    Dim vehiculoDato As New rcAFIP.VehiculoType

                    Try

                        Auth.cuitRepresentada = Me.cuit
                        Auth.token = rctoken
                        Auth.sign = rcSign
                    Catch ex As Exception
                        iUltimoNumeroError = 55
                        strUltimoMensajeError = ex.Message
                        rcConsultarRemito = False
                    End Try

                    ' The call runs only if the credentials step kept the result True.
                    If rcConsultarRemito = True Then
                        Try

                            Dim objWS As New rcAFIP.RemCarneService
                            objWS.Url = rcDireccionServicioURL
                            If ProxyUserName = "" Then
                            Else
                                objWS.Proxy = proxydatos()
                            End If


                            ' Same argument order as the test call above.
                            Respuesta = objWS.consultarRemito(Auth, cCodRemito, lCodRemito, cIdCliente, lIdCliente, cCuit, lCuit, cTipoComprobante, iTipoComprobante, cPuntoEmision, iPuntoEmision, cNumero, lNumero)
                            ' Same Nothing handling as in test mode: the result is False with no
                            ' error code, and the dump is still reached.
                            If Respuesta Is Nothing Then
                                rcConsultarRemito = False
                                GoTo Salida2
                            Else
                                rcConsultarRemito = True
                            End If
                            ' Production replies are kept apart from test replies in the Real
                            ' field.
                            xrcRealRespuestaConsultarRemito = Respuesta

                            If Not Respuesta.arrayErrores Is Nothing Then
                                ' The rcReal loaders use the same category tags: 0, 2 and 3.
                                rcRealCargarErrores(Respuesta.arrayErrores, 0)
                            End If
                            If Not Respuesta.arrayErroresFormato Is Nothing Then
                                rcRealCargarErrores2(Respuesta.arrayErroresFormato, 2)
                            End If
                            If Not Respuesta.arrayObservaciones Is Nothing Then
                                rcRealCargarErrores(Respuesta.arrayObservaciones, 3)
                            End If
                        Catch ex2 As Exception
                            ' The exception code 66 is the same as in test mode.
                            strUltimoMensajeError = ex2.Message
                            iUltimoNumeroError = 66
                            rcConsultarRemito = False
                        End Try
' A separate label name is needed because VB label names must be unique within one procedure.
Salida2:
                        ' The production reply is written with its own rcAFIP type, so the XML
                        ' shape follows the branch that ran.
                        If ArchivoXMLRecibido <> "" Then
                            Dim mySerializador As XmlSerializer
                            Try
                                mySerializador = New XmlSerializer(GetType(rcAFIP.ConsultarRemitoReturnType))
                                Dim myWriter As New StreamWriter(ArchivoXMLRecibido)

                                mySerializador.Serialize(myWriter, Respuesta)
                                myWriter.Close()
                            Catch salvedaDatos As Exception
                                strArchivoXMLError = salvedaDatos.Message
                            End Try
                        End If
                    End If

                End If
        End Select

    End Function

    ''' <summary>
    ''' Queries the remito amount with the same steps as rcConsultarRemito. Its reply lands in
    ''' xrcRespuestaconsultarremitoImporte or xrcRealRespuestaconsultarremitoImporte. Only version 1
    ''' is refused; version 2 and every other value run the inline RemCarneService code.
    ''' </summary>
    Public Function rcConsultarRemitoImporte(ByVal cCodRemito As String, ByVal cIdCliente As String, ByVal cTipoComprobante As String, ByVal cPuntoEmision As String, ByVal cNumero As String, ByVal cCuit As String) As Boolean

        ' The flags are declared before the Select but used only on the inline path, with the same
        ' meaning as in rcConsultarRemito.
        Dim lCodRemito As Boolean
        Dim lIdCliente As Boolean
        Dim lNumero As Boolean
        Dim lCuit As Boolean
        Dim iTipoComprobante As Boolean
        Dim iPuntoEmision As Boolean

        Select Case rcVersion
            Case 1
                ' Version 1 returns 99 before any reset, so the two amount response fields keep
                ' whatever an earlier call stored.
                iUltimoNumeroError = 99
                strUltimoMensajeError = "método no soportado en el servidor de remito harinero"
                Return False
            Case Else
                strUltimoMensajeError = ""
                iUltimoNumeroError = 0
                ' Same running success flag as rcConsultarRemito: set False by any failing step.
                rcConsultarRemitoImporte = True

                Dim tipoCmp As Integer

                ' Clearing here lets a failed query leave both amount response fields as Nothing.
                ircErrorItemCantidad = 0
                xrcRespuestaconsultarremitoImporte = Nothing
                xrcRealRespuestaconsultarremitoImporte = Nothing

                tipoCmp = 0

                lCodRemito = True
                lIdCliente = True
                iTipoComprobante = True
                iPuntoEmision = True
                lNumero = True
                lCuit = True

                ' Blank or whitespace arguments become "0" with their flag False, exactly as in
                ' rcConsultarRemito.
                If cCuit.Trim = "" Then
                    cCuit = "0"
                    lCuit = False
                End If

                If cCodRemito.Trim = "" Then
                    cCodRemito = "0"
                    lCodRemito = False
                End If
                If cIdCliente.Trim = "" Then
                    cIdCliente = "0"
                    lIdCliente = False
                End If
                If cTipoComprobante.Trim = "" Then
                    ' The Integer 0 is converted implicitly to "0".
                    cTipoComprobante = 0
                    iTipoComprobante = False
                End If
                If cPuntoEmision.Trim = "" Then
                    cPuntoEmision = "0"
                    iPuntoEmision = False
                End If
                If cNumero.Trim = "" Then
                    cNumero = "0"
                    lNumero = False
                End If

                'creo autenticacion
                If Modo = modoFiscal.Test Then

                    ' Test branch for the amount query, using
                    ' rcAFIPTest.ConsultarRemitoImporteReturnType for the reply.
                    Dim Auth As New rcAFIPTest.AuthRequestType
                    Dim Respuesta As rcAFIPTest.ConsultarRemitoImporteReturnType = Nothing
                    Dim vehiculoDato As New rcAFIPTest.VehiculoType

                    ' A credentials failure gives error 55 and skips the call and the dump.
                    Try
                        Auth.cuitRepresentada = Me.cuit
                        Auth.token = rctoken
                        Auth.sign = rcSign
                    Catch ex As Exception
                        iUltimoNumeroError = 55
                        strUltimoMensajeError = ex.Message
                        rcConsultarRemitoImporte = False
                    End Try

                    If rcConsultarRemitoImporte = True Then
                        Try
                            ' The proxy rule matches the other methods: it is set only for a
                            ' non-empty ProxyUserName.
                            Dim objWS As New rcAFIPTest.RemCarneService
                            objWS.Url = rcDireccionServicioTestURL
                            If ProxyUserName = "" Then
                            Else
                                objWS.Proxy = proxydatos()
                            End If


                            ' The argument order is identical to consultarRemito, with CUIT third.
                            Respuesta = objWS.consultarRemitoImporte(Auth, cCodRemito, lCodRemito, cIdCliente, lIdCliente, cCuit, lCuit, cTipoComprobante, iTipoComprobante, cPuntoEmision, iPuntoEmision, cNumero, lNumero)
                            ' A Nothing reply gives False with no error code, and control still
                            ' reaches the dump.
                            If Respuesta Is Nothing Then
                                rcConsultarRemitoImporte = False
                                GoTo Salida
                            Else
                                rcConsultarRemitoImporte = True
                            End If
                            ' Stored before error loading, so the reply stays available even if a
                            ' loader throws.
                            xrcRespuestaconsultarremitoImporte = Respuesta

                            ' Category tags 0, 2 and 3 match the other query.
                            If Not Respuesta.arrayErrores Is Nothing Then
                                rcCargarErrores(Respuesta.arrayErrores, 0)
                            End If
                            If Not Respuesta.arrayErroresFormato Is Nothing Then
                                rcCargarErrores2(Respuesta.arrayErroresFormato, 2)
                            End If
                            If Not Respuesta.arrayObservaciones Is Nothing Then
                                rcCargarErrores(Respuesta.arrayObservaciones, 3)
                            End If
                        Catch ex2 As Exception
                            ' A call or loader exception becomes error 66.
                            strUltimoMensajeError = ex2.Message
                            iUltimoNumeroError = 66
                            rcConsultarRemitoImporte = False
                        End Try
' Like the label in rcConsultarRemito, this is reached after success, a Nothing reply or an
' exception.
Salida:
                        ' A dump failure affects only strArchivoXMLError.
                        If ArchivoXMLRecibido <> "" Then
                            Dim mySerializador As XmlSerializer
                            Try
                                mySerializador = New XmlSerializer(GetType(rcAFIPTest.ConsultarRemitoImporteReturnType))
                                Dim myWriter As New StreamWriter(ArchivoXMLRecibido)

                                mySerializador.Serialize(myWriter, Respuesta)
                                myWriter.Close()
                            Catch salvedaDatos As Exception
                                strArchivoXMLError = salvedaDatos.Message
                            End Try
                        End If
                    End If
                Else

                    ' Production mirror of the amount query, using rcAFIP types and
                    ' rcDireccionServicioURL.
                    Dim Auth As New rcAFIP.AuthRequestType
                    Dim Respuesta As rcAFIP.ConsultarRemitoImporteReturnType = Nothing
                    Dim vehiculoDato As New rcAFIP.VehiculoType

                    Try
                        Auth.cuitRepresentada = Me.cuit
                        Auth.token = rctoken
                        Auth.sign = rcSign
                    Catch ex As Exception
                        iUltimoNumeroError = 55
                        strUltimoMensajeError = ex.Message
                        rcConsultarRemitoImporte = False
                    End Try

                    If rcConsultarRemitoImporte = True Then
                        Try
                            Dim objWS As New rcAFIP.RemCarneService
                            ' Production requests always use rcDireccionServicioURL, whatever the
                            ' test URL holds.
                            objWS.Url = rcDireccionServicioURL
                            If ProxyUserName = "" Then
                            Else
                                objWS.Proxy = proxydatos()
                            End If


                            ' Same argument order as the test call.
                            Respuesta = objWS.consultarRemitoImporte(Auth, cCodRemito, lCodRemito, cIdCliente, lIdCliente, cCuit, lCuit, cTipoComprobante, iTipoComprobante, cPuntoEmision, iPuntoEmision, cNumero, lNumero)
                            If Respuesta Is Nothing Then
                                rcConsultarRemitoImporte = False
                                GoTo Salida2
                            Else
                                rcConsultarRemitoImporte = True
                            End If
                            ' The production reply goes to the Real amount field.
                            xrcRealRespuestaconsultarremitoImporte = Respuesta

                            If Not Respuesta.arrayErrores Is Nothing Then
                                ' The rcReal loaders handle production replies, with tags 0, 2 and
                                ' 3.
                                rcRealCargarErrores(Respuesta.arrayErrores, 0)
                            End If
                            If Not Respuesta.arrayErroresFormato Is Nothing Then
                                rcRealCargarErrores2(Respuesta.arrayErroresFormato, 2)
                            End If
                            If Not Respuesta.arrayObservaciones Is Nothing Then
                                rcRealCargarErrores(Respuesta.arrayObservaciones, 3)
                            End If
                        Catch ex2 As Exception
                            ' An exception is reported as 66, as in the other branches.
                            strUltimoMensajeError = ex2.Message
                            iUltimoNumeroError = 66
                            rcConsultarRemitoImporte = False
                        End Try

' A distinct label is required because Salida already exists in this procedure.
Salida2:
                        ' The reply is serialized with the production type when a path is set.
                        If ArchivoXMLRecibido <> "" Then
                            Dim mySerializador As XmlSerializer
                            Try
                                mySerializador = New XmlSerializer(GetType(rcAFIP.ConsultarRemitoImporteReturnType))
                                Dim myWriter As New StreamWriter(ArchivoXMLRecibido)

                                mySerializador.Serialize(myWriter, Respuesta)
                                myWriter.Close()
                            Catch salvedaDatos As Exception
                                strArchivoXMLError = salvedaDatos.Message
                            End Try
                        End If
                    End If

                End If
        End Select

    End Function

    ''' <summary>
    ''' This is the version 1 path that rcConsultarRemito delegates to, and it is public, so it can
    ''' also be called directly. It talks to RemHarinaService through rhAFIPTest/rhAFIP, stores
    ''' replies in xrhRespuestaConsultarRemito or xrhRealRespuestaConsultarRemito, and loads errors
    ''' through the rh loaders.
    ''' </summary>
    Public Function rhConsultarRemito(ByVal cCodRemito As String, ByVal cIdCliente As String, ByVal cTipoComprobante As String, ByVal cPuntoEmision As String, ByVal cNumero As String, ByVal cCuit As String) As Boolean
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        rhConsultarRemito = True
        Dim lCodRemito As Boolean
        Dim lIdCliente As Boolean
        Dim lNumero As Boolean
        Dim lCuit As Boolean
        Dim iTipoComprobante As Boolean
        Dim iPuntoEmision As Boolean

        Dim tipoCmp As Integer

        ' ircErrorItemCantidad is the same field the rc methods reset, so the two families share
        ' it.
        ircErrorItemCantidad = 0
        ' Both rh response fields are cleared, so a failed query leaves them as Nothing.
        xrhRespuestaConsultarRemito = Nothing
        xrhRealRespuestaConsultarRemito = Nothing

        tipoCmp = 0

        lCodRemito = True
        lIdCliente = True
        iTipoComprobante = True
        iPuntoEmision = True
        lNumero = True
        lCuit = True

        ' Blank or whitespace arguments become "0" with a False flag, as in the rc methods.
        If cCuit.Trim = "" Then
            cCuit = "0"
            lCuit = False
        End If

        If cCodRemito.Trim = "" Then
            cCodRemito = "0"
            lCodRemito = False
        End If
        If cIdCliente.Trim = "" Then
            cIdCliente = "0"
            lIdCliente = False
        End If
        If cTipoComprobante.Trim = "" Then
            ' The Integer 0 is converted implicitly to "0".
            cTipoComprobante = 0
            iTipoComprobante = False
        End If
        If cPuntoEmision.Trim = "" Then
            cPuntoEmision = "0"
            iPuntoEmision = False
        End If
        If cNumero.Trim = "" Then
            cNumero = "0"
            lNumero = False
        End If

        'creo autenticacion
        If Modo = modoFiscal.Test Then

            ' Test branch, using rhAFIPTest proxy types.
            Dim Auth As New rhAFIPTest.AuthRequestType
            Dim Respuesta As rhAFIPTest.ConsultarRemitoReturnType = Nothing
            Dim vehiculoDato As New rhAFIPTest.VehiculoType

            Try
                Auth.cuitRepresentada = Me.cuit
                ' The credentials reuse rctoken and rcSign, so the rc credential fields must be
                ' valid for this service as well.
                Auth.token = rctoken
                Auth.sign = rcSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                rhConsultarRemito = False
            End Try

            If rhConsultarRemito = True Then
                Try
                    ' The test URL comes from rcDireccionServicioTestURL, the same field the rc
                    ' methods use, so it must point at this service when version 1 is in use.
                    Dim objWS As New rhAFIPTest.RemHarinaService
                    objWS.Url = rcDireccionServicioTestURL
                    If ProxyUserName = "" Then
                    Else
                        objWS.Proxy = proxydatos()
                    End If


                    ' The argument order differs from the rc calls: CUIT is sent last, after
                    ' voucher type, emission point and number.
                    Respuesta = objWS.consultarRemito(Auth, cCodRemito, lCodRemito, cIdCliente, lIdCliente, cTipoComprobante, iTipoComprobante, cPuntoEmision, iPuntoEmision, cNumero, lNumero, cCuit, lCuit)
                    ' A Nothing reply gives False with no error code and jumps to the dump.
                    If Respuesta Is Nothing Then
                        rhConsultarRemito = False
                        GoTo Salida
                    Else
                        rhConsultarRemito = True
                    End If
                    ' The reply is stored before error loading. A True result means only that an
                    ' answer arrived.
                    xrhRespuestaConsultarRemito = Respuesta

                    ' Tags 0, 2 and 3 again mark errors, format errors and observations.
                    If Not Respuesta.arrayErrores Is Nothing Then
                        rhCargarErrores(Respuesta.arrayErrores, 0)
                    End If
                    If Not Respuesta.arrayErroresFormato Is Nothing Then
                        rhCargarErrores2(Respuesta.arrayErroresFormato, 2)
                    End If
                    If Not Respuesta.arrayObservaciones Is Nothing Then
                        rhCargarErrores(Respuesta.arrayObservaciones, 3)
                    End If
                Catch ex2 As Exception
                    ' Exceptions from the call or the loaders become error 66.
                    strUltimoMensajeError = ex2.Message
                    iUltimoNumeroError = 66
                    rhConsultarRemito = False
                End Try
' This label is reached after success, a Nothing reply or an exception; the reply may be Nothing.
Salida:
                ' A dump failure is recorded only in strArchivoXMLError.
                If ArchivoXMLRecibido <> "" Then
                    Dim mySerializador As XmlSerializer
                    Try
                        mySerializador = New XmlSerializer(GetType(rhAFIPTest.ConsultarRemitoReturnType))
                        Dim myWriter As New StreamWriter(ArchivoXMLRecibido)

                        mySerializador.Serialize(myWriter, Respuesta)
                        myWriter.Close()
                    Catch salvedaDatos As Exception
                        strArchivoXMLError = salvedaDatos.Message
                    End Try
                End If
            End If
        Else

            ' Production branch, using rhAFIP types and the rh Real field and loaders.
            Dim Auth As New rhAFIP.AuthRequestType
            Dim Respuesta As rhAFIP.ConsultarRemitoReturnType = Nothing
            Dim vehiculoDato As New rhAFIP.VehiculoType

            Try

                Auth.cuitRepresentada = Me.cuit
                Auth.token = rctoken
                Auth.sign = rcSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                rhConsultarRemito = False
            End Try

            If rhConsultarRemito = True Then
                Try

                    Dim objWS As New rhAFIP.RemHarinaService
                    ' The production URL is the shared rcDireccionServicioURL field.
                    objWS.Url = rcDireccionServicioURL
                    If ProxyUserName = "" Then
                    Else
                        objWS.Proxy = proxydatos()
                    End If


                    ' Same CUIT-last order as the test call.
                    Respuesta = objWS.consultarRemito(Auth, cCodRemito, lCodRemito, cIdCliente, lIdCliente, cTipoComprobante, iTipoComprobante, cPuntoEmision, iPuntoEmision, cNumero, lNumero, cCuit, lCuit)
                    ' Same Nothing handling: False, no error code, still dumped.
                    If Respuesta Is Nothing Then
                        rhConsultarRemito = False
                        GoTo Salida2
                    Else
                        rhConsultarRemito = True
                    End If
                    ' Production replies go to the rh Real field only.
                    xrhRealRespuestaConsultarRemito = Respuesta

                    If Not Respuesta.arrayErrores Is Nothing Then
                        ' The rhReal loaders use tags 0, 2 and 3.
                        rhRealCargarErrores(Respuesta.arrayErrores, 0)
                    End If
                    If Not Respuesta.arrayErroresFormato Is Nothing Then
                        rhRealCargarErrores2(Respuesta.arrayErroresFormato, 2)
                    End If
                    If Not Respuesta.arrayObservaciones Is Nothing Then
                        rhRealCargarErrores(Respuesta.arrayObservaciones, 3)
                    End If
                Catch ex2 As Exception
                    ' An exception is reported as 66.
                    strUltimoMensajeError = ex2.Message
                    iUltimoNumeroError = 66
                    rhConsultarRemito = False
                End Try
' A separate label name is needed because labels are unique per procedure.
Salida2:
                ' The reply is written with the rhAFIP production type when a path is set.
                If ArchivoXMLRecibido <> "" Then
                    Dim mySerializador As XmlSerializer
                    Try
                        mySerializador = New XmlSerializer(GetType(rhAFIP.ConsultarRemitoReturnType))
                        Dim myWriter As New StreamWriter(ArchivoXMLRecibido)

                        mySerializador.Serialize(myWriter, Respuesta)
                        myWriter.Close()
                    Catch salvedaDatos As Exception
                        strArchivoXMLError = salvedaDatos.Message
                    End Try
                End If
            End If

        End If

    End Function

End Class
