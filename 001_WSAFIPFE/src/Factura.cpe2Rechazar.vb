' Sends three kinds of carta-de-porte requests to the CPE SOAP web services through generated
' proxy classes: a rejection, a rejection of an emission, and an annulment. Each method picks the
' test or production proxy from Modo, clears the shared error and response fields, and builds an
' Auth from cuit, token and sign. It can write the outgoing request to ArchivoXMLEnviado, then
' calls the service, hands any returned errores to a loader, and can write the response to
' ArchivoXMLRecibido. The caller must fill the request field that matches the mode (plain for
' test, Real for production) before calling, and reads the response and error fields afterwards.
' cpeAnular sends some cpeVersion values to cpe2 methods and uses the older CPE service for the
' rest.
Option Strict Off
Option Explicit On

Imports System.Security.Cryptography.X509Certificates
Imports System.IO
Imports Microsoft.VisualBasic
Imports System.Math
Imports System.Data.SqlClient
Imports WSAFIPFEC
Imports System.ServiceModel 'WCF Wsaa
Imports QRCoder
Imports System.Xml.Serialization
Partial Public Class Factura
    'WSCPE
    'WSCPE2

    Friend Function cpe2Rechazar() As Boolean
        ' b carries the overall result. It starts True and only turns False when building Auth
        ' fails, the call throws, or the service returns no response.
        Dim b As Boolean
        Dim xCliente As Integer ' Testeo
        ' Resetting the last-error fields and both response fields first means leftovers from an
        ' earlier call are never read. It also means that if the service call throws, the response
        ' field stays Nothing, because the assignment is never reached.
        Me.strUltimoMensajeError = ""
        Me.iUltimoNumeroError = 0
        b = True
        Me.cpe2ErrorItemCantidad = 0
        Me.xcpe2CartaPorteRespuesta = Nothing
        Me.xcpe2RealCartaPorteRespuesta = Nothing
        ' xCliente is always 0 here and is only passed through to the error loader.
        xCliente = 0
        ' The test and production branches use different generated namespaces (CPE2TEST and CPE2),
        ' so their Auth, request and response types are not interchangeable. That is why each
        ' branch reads its own request field and fills its own response field.
        If Me.Modo = modoFiscal.Test Then
            Dim AuthcpeTEST As New WSAFIPFEC.CPE2TEST.Auth
            Try
                ' CLng throws on a cuit that is not numeric, for example an empty string. The
                ' Catch below turns that into error 55, and b = False skips the whole service
                ' call.
                AuthcpeTEST.cuitRepresentada = CLng(Me.cuit)
                AuthcpeTEST.token = Me.cpe2token
                AuthcpeTEST.sign = Me.cpe2sign
            Catch ex As Exception
                Me.iUltimoNumeroError = 55
                Me.strUltimoMensajeError = ex.Message
                b = False
            End Try
            If b Then
                Try
                    Dim oServicioTEST As New WSAFIPFEC.CPE2TEST.CpeService
                    ' The endpoint comes from the test URL property, so pointing at another test
                    ' server only needs that property changed.
                    oServicioTEST.Url = Me.cpe2DireccionServicioTestURL
                    ' The proxy is assigned only when ProxyUserName is non-empty. Otherwise the
                    ' proxy class keeps its own default.
                    If Me.ProxyUserName = "" Then
                    Else
                        oServicioTEST.Proxy = Me.proxydatos
                    End If
                    ' The request is serialized before the call, so the sent file exists even when
                    ' the call later fails. A failure to write it is kept only in
                    ' strArchivoXMLError and does not change b or the error number. The serializer
                    ' type must match the type of xcpe2RechazocpeSolicitud, or Serialize throws
                    ' and only strArchivoXMLError records it.
                    If Me.ArchivoXMLEnviado <> "" Then
                        Try
                            Dim serializer_e As New XmlSerializer(GetType(WSAFIPFEC.CPE2TEST.RechazoCPESolicitud))
                            Dim textWriter_e As New StreamWriter(Me.ArchivoXMLEnviado)
                            serializer_e.Serialize(textWriter_e, xcpe2RechazocpeSolicitud)
                            textWriter_e.Close()
                        Catch exs As Exception
                            Me.strArchivoXMLError = exs.Message
                        End Try
                    End If
                    ' A TimeOut of 0 means "not set" and leaves the proxy's default timeout in
                    ' place. Any other value is passed through unchanged.
                    If Me.TimeOut <> 0 Then
                        oServicioTEST.Timeout = Me.TimeOut
                    End If
                    ' This is the only network step. If it throws, control goes to the Catch with
                    ' error 66, and the received-file step after End Try still runs.
                    Me.xcpe2CartaPorteRespuesta = oServicioTEST.rechazoCPE(AuthcpeTEST, Me.xcpe2RechazocpeSolicitud)
                    ' A Nothing response makes the method return False while iUltimoNumeroError
                    ' stays 0 and strUltimoMensajeError stays empty. Callers therefore cannot rely
                    ' on an error number for this case. The GoTo skips the error loading but still
                    ' reaches the received-file step.
                    If Me.xcpe2CartaPorteRespuesta Is Nothing Then
                        b = False
                        GoTo ArchivoXMLRecibidocpe
                    End If
                    b = True
                    ' Errors carried inside a returned response are loaded by cpe2CargarErrores
                    ' but leave b True. A True result means the service answered, not that the
                    ' rejection was accepted.
                    If Not Me.xcpe2CartaPorteRespuesta.errores Is Nothing Then
                        Me.cpe2CargarErrores(Me.xcpe2CartaPorteRespuesta.errores, xCliente)
                    End If
                Catch ex As Exception
                    ' 66 marks any failure during the call stage, such as a timeout, a connection
                    ' problem or a SOAP fault, as opposed to 55 for building Auth.
                    Me.strUltimoMensajeError = ex.Message
                    Me.iUltimoNumeroError = 66
                    b = False
                End Try
ArchivoXMLRecibidocpe:
                ' This block sits after End Try, so it runs on success, on a Nothing response and
                ' after an exception alike. In the last two cases it serializes the Nothing left
                ' in the response field, and a write failure only sets strArchivoXMLError.
                If Me.ArchivoXMLRecibido <> "" Then
                    Try
                        Dim serializer_r As New XmlSerializer(GetType(WSAFIPFEC.CPE2TEST.CartaPorteRespuesta))
                        Dim textWriter_r As New StreamWriter(Me.ArchivoXMLRecibido)
                        serializer_r.Serialize(textWriter_r, xcpe2CartaPorteRespuesta)
                        textWriter_r.Close()
                    Catch exs As Exception
                        Me.strArchivoXMLError = exs.Message
                    End Try
                End If
            End If
        Else
            'Busco nueva licencia
            If getLicenciaInfo(30, 0) = "SI" Or getLicenciaInfo(35, 0) = "SI" Or getLicenciaInfo(36, 0) = "SI" Then
            Else
                ' Production is allowed when any one of the three getLicenciaInfo checks returns
                ' "SI". Otherwise the method returns False at once with the message from
                ' getLicenciaMal, iUltimoNumeroError still 0, and no request built or file
                ' written.
                strUltimoMensajeError = getLicenciaMal()
                Return False
            End If

            ' From here the production branch mirrors the test branch step for step. The
            ' differences are the CPE2 types, cpe2DireccionServicioURL, the Real request and
            ' response fields, and cpe2RealCargarErrores.
            Dim AuthcpeReal As New WSAFIPFEC.CPE2.Auth
            Try
                AuthcpeReal.cuitRepresentada = CLng(Me.cuit)
                AuthcpeReal.token = Me.cpe2token
                AuthcpeReal.sign = Me.cpe2sign
            Catch ex As Exception
                Me.iUltimoNumeroError = 55
                Me.strUltimoMensajeError = ex.Message
                b = False
            End Try
            If b Then
                Try
                    Dim oServicioReal As New WSAFIPFEC.CPE2.CpeService
                    oServicioReal.Url = Me.cpe2DireccionServicioURL
                    If Me.ProxyUserName = "" Then
                    Else
                        oServicioReal.Proxy = Me.proxydatos
                    End If
                    ' The file written here is xcpe2RealRechazocpeSolicitud, the same object sent
                    ' below, so the log matches the actual request.
                    If Me.ArchivoXMLEnviado <> "" Then
                        Try
                            Dim serializer_e As New XmlSerializer(GetType(WSAFIPFEC.CPE2.RechazoCPESolicitud))
                            Dim textWriter_e As New StreamWriter(Me.ArchivoXMLEnviado)
                            serializer_e.Serialize(textWriter_e, xcpe2RealRechazocpeSolicitud)
                            textWriter_e.Close()
                        Catch exs As Exception
                            Me.strArchivoXMLError = exs.Message
                        End Try
                    End If
                    If Me.TimeOut <> 0 Then
                        oServicioReal.Timeout = Me.TimeOut
                    End If
                    ' The rejection is sent with the production request field. Filling only the
                    ' test field before a production call would send whatever the Real field
                    ' holds.
                    Me.xcpe2RealCartaPorteRespuesta = oServicioReal.rechazoCPE(AuthcpeReal, Me.xcpe2RealRechazocpeSolicitud)
                    If Me.xcpe2RealCartaPorteRespuesta Is Nothing Then
                        b = False
                        GoTo ArchivoXMLRecibidoREALcpe
                    End If
                    b = True
                    ' As in test mode, returned errores go to the production loader without
                    ' changing b.
                    If Not Me.xcpe2RealCartaPorteRespuesta.errores Is Nothing Then
                        Me.cpe2RealCargarErrores(Me.xcpe2RealCartaPorteRespuesta.errores, xCliente)
                    End If

                Catch ex As Exception
                    Me.strUltimoMensajeError = ex.Message
                    Me.iUltimoNumeroError = 66
                    b = False
                End Try
ArchivoXMLRecibidoREALcpe:
                ' This label runs the same way as the test one, including after a Nothing response
                ' or an exception.
                If Me.ArchivoXMLRecibido <> "" Then
                    Try
                        Dim serializer_r As New XmlSerializer(GetType(WSAFIPFEC.CPE2.CartaPorteRespuesta))
                        Dim textWriter_r As New StreamWriter(Me.ArchivoXMLRecibido)
                        serializer_r.Serialize(textWriter_r, xcpe2RealCartaPorteRespuesta)
                        textWriter_r.Close()
                    Catch exs As Exception
                        Me.strArchivoXMLError = exs.Message
                    End Try
                End If
            End If
        End If
        ' True only when Auth was built and the service returned a response object, whatever that
        ' response contains.
        Return b
    End Function

    ''' <summary>
    ''' Follows the same sequence as cpe2Rechazar, but for rejecting an emission. It uses the
    ''' RechazarEmisionDG request fields and rechazarEmisionDG calls, and shares the same response
    ''' and error fields, so results from either method overwrite each other.
    ''' </summary>
    Friend Function cpe2RechazarEmisionDG() As Boolean
        Dim b As Boolean
        Dim xCliente As Integer ' Testeo
        Me.strUltimoMensajeError = ""
        Me.iUltimoNumeroError = 0
        b = True
        Me.cpe2ErrorItemCantidad = 0
        Me.xcpe2CartaPorteRespuesta = Nothing
        Me.xcpe2RealCartaPorteRespuesta = Nothing
        xCliente = 0
        ' Error codes are the same as in cpe2Rechazar: 55 when building Auth fails, 66 when the
        ' call throws.
        If Me.Modo = modoFiscal.Test Then
            Dim AuthcpeTEST As New WSAFIPFEC.CPE2TEST.Auth
            Try
                AuthcpeTEST.cuitRepresentada = CLng(Me.cuit)
                AuthcpeTEST.token = Me.cpe2token
                AuthcpeTEST.sign = Me.cpe2sign
            Catch ex As Exception
                Me.iUltimoNumeroError = 55
                Me.strUltimoMensajeError = ex.Message
                b = False
            End Try
            If b Then
                Try
                    Dim oServicioTEST As New WSAFIPFEC.CPE2TEST.CpeService
                    oServicioTEST.Url = Me.cpe2DireccionServicioTestURL
                    If Me.ProxyUserName = "" Then
                    Else
                        oServicioTEST.Proxy = Me.proxydatos
                    End If
                    If Me.ArchivoXMLEnviado <> "" Then
                        Try
                            ' The serializer type is RechazarEmisionDGSolicitud, matching
                            ' xcpe2RechazarEmisionDG. Using the rejection request type here would
                            ' make Serialize throw.
                            Dim serializer_e As New XmlSerializer(GetType(WSAFIPFEC.CPE2TEST.RechazarEmisionDGSolicitud))
                            Dim textWriter_e As New StreamWriter(Me.ArchivoXMLEnviado)
                            serializer_e.Serialize(textWriter_e, xcpe2RechazarEmisionDG)
                            textWriter_e.Close()
                        Catch exs As Exception
                            Me.strArchivoXMLError = exs.Message
                        End Try
                    End If
                    If Me.TimeOut <> 0 Then
                        oServicioTEST.Timeout = Me.TimeOut
                    End If
                    ' The response type is CartaPorteRespuesta, the same as for the plain
                    ' rejection, so the received-file step can serialize it the same way.
                    Me.xcpe2CartaPorteRespuesta = oServicioTEST.rechazarEmisionDG(AuthcpeTEST, Me.xcpe2RechazarEmisionDG)
                    If Me.xcpe2CartaPorteRespuesta Is Nothing Then
                        b = False
                        GoTo ArchivoXMLRecibidocpe
                    End If
                    b = True
                    If Not Me.xcpe2CartaPorteRespuesta.errores Is Nothing Then
                        Me.cpe2CargarErrores(Me.xcpe2CartaPorteRespuesta.errores, xCliente)
                    End If
                Catch ex As Exception
                    Me.strUltimoMensajeError = ex.Message
                    Me.iUltimoNumeroError = 66
                    b = False
                End Try
' The label names match those in cpe2Rechazar, which is allowed because Visual Basic labels are
' scoped to their method.
ArchivoXMLRecibidocpe:
                If Me.ArchivoXMLRecibido <> "" Then
                    Try
                        Dim serializer_r As New XmlSerializer(GetType(WSAFIPFEC.CPE2TEST.CartaPorteRespuesta))
                        Dim textWriter_r As New StreamWriter(Me.ArchivoXMLRecibido)
                        serializer_r.Serialize(textWriter_r, xcpe2CartaPorteRespuesta)
                        textWriter_r.Close()
                    Catch exs As Exception
                        Me.strArchivoXMLError = exs.Message
                    End Try
                End If
            End If
        Else
            'Busco nueva licencia
            If getLicenciaInfo(30, 0) = "SI" Or getLicenciaInfo(37, 0) = "SI" Then
            Else
                ' This production check accepts a different set of getLicenciaInfo results than
                ' cpe2Rechazar, either 30 or 37. A configuration that works for one method may
                ' still be refused by the other.
                strUltimoMensajeError = getLicenciaMal()
                Return False
            End If

            Dim AuthcpeReal As New WSAFIPFEC.CPE2.Auth
            Try
                AuthcpeReal.cuitRepresentada = CLng(Me.cuit)
                AuthcpeReal.token = Me.cpe2token
                AuthcpeReal.sign = Me.cpe2sign
            Catch ex As Exception
                Me.iUltimoNumeroError = 55
                Me.strUltimoMensajeError = ex.Message
                b = False
            End Try
            If b Then
                Try
                    Dim oServicioReal As New WSAFIPFEC.CPE2.CpeService
                    oServicioReal.Url = Me.cpe2DireccionServicioURL
                    If Me.ProxyUserName = "" Then
                    Else
                        oServicioReal.Proxy = Me.proxydatos
                    End If
                    If Me.ArchivoXMLEnviado <> "" Then
                        Try
                            Dim serializer_e As New XmlSerializer(GetType(WSAFIPFEC.CPE2.RechazarEmisionDGSolicitud))
                            Dim textWriter_e As New StreamWriter(Me.ArchivoXMLEnviado)
                            serializer_e.Serialize(textWriter_e, xcpe2RealRechazarEmisionDG)
                            textWriter_e.Close()
                        Catch exs As Exception
                            Me.strArchivoXMLError = exs.Message
                        End Try
                    End If
                    If Me.TimeOut <> 0 Then
                        oServicioReal.Timeout = Me.TimeOut
                    End If
                    ' The production call reads xcpe2RealRechazarEmisionDG, which must be filled
                    ' before calling in production mode.
                    Me.xcpe2RealCartaPorteRespuesta = oServicioReal.rechazarEmisionDG(AuthcpeReal, Me.xcpe2RealRechazarEmisionDG)
                    If Me.xcpe2RealCartaPorteRespuesta Is Nothing Then
                        b = False
                        GoTo ArchivoXMLRecibidoREALcpe
                    End If
                    b = True
                    If Not Me.xcpe2RealCartaPorteRespuesta.errores Is Nothing Then
                        Me.cpe2RealCargarErrores(Me.xcpe2RealCartaPorteRespuesta.errores, xCliente)
                    End If

                Catch ex As Exception
                    Me.strUltimoMensajeError = ex.Message
                    Me.iUltimoNumeroError = 66
                    b = False
                End Try
ArchivoXMLRecibidoREALcpe:
                If Me.ArchivoXMLRecibido <> "" Then
                    Try
                        Dim serializer_r As New XmlSerializer(GetType(WSAFIPFEC.CPE2.CartaPorteRespuesta))
                        Dim textWriter_r As New StreamWriter(Me.ArchivoXMLRecibido)
                        serializer_r.Serialize(textWriter_r, xcpe2RealCartaPorteRespuesta)
                        textWriter_r.Close()
                    Catch exs As Exception
                        Me.strArchivoXMLError = exs.Message
                    End Try
                End If
            End If
        End If
        ' The meaning matches cpe2Rechazar: True when a response arrived, even if its errores were
        ' loaded.
        Return b
    End Function
    ''' <summary>
    ''' cpeVersion decides which service version handles the annulment. Values 20 and 21 go to
    ''' cpe2Anular, and 220, 221 and 240 go to cpe2AnularEmision. Every other value, for example 10,
    ''' falls through to the older CPE service below.
    ''' </summary>
    Public Function cpeAnular() As Boolean
        Dim b As Boolean
        Dim xCliente As Integer ' Testeo
        ' The delegating cases return before any field here is reset, so the delegated methods
        ' alone decide what state is cleared and what is returned.
        Select Case cpeVersion
            Case 20, 21 'Version6
                Return Me.cpe2Anular()
            Case 220, 221, 240 'Version4 Anular Sin Emisión
                Return Me.cpe2AnularEmision()
        End Select
        ' The older path uses its own family of fields (cpeErrorItemCantidad,
        ' xcpeCartaPorteRespuesta, cpetoken, cpesign), separate from the cpe2 fields. Results of
        ' this path must be read from the cpe fields.
        Me.strUltimoMensajeError = ""
        Me.iUltimoNumeroError = 0
        b = True
        Me.cpeErrorItemCantidad = 0
        Me.xcpeCartaPorteRespuesta = Nothing
        Me.xcpeRealCartaPorteRespuesta = Nothing
        xCliente = 0


        ' Unlike the cpe2 methods, the production branch of this path has no getLicenciaInfo
        ' check.
        If Me.Modo = modoFiscal.Test Then
            Dim AuthcpeTEST As New WSAFIPFEC.CPETest.Auth
            Try
                AuthcpeTEST.cuitRepresentada = CLng(Me.cuit)
                AuthcpeTEST.token = Me.cpetoken
                AuthcpeTEST.sign = Me.cpesign
            Catch ex As Exception
                Me.iUltimoNumeroError = 55
                Me.strUltimoMensajeError = ex.Message
                b = False
            End Try
            If b Then
                Try
                    Dim oServicioTEST As New WSAFIPFEC.CPETest.CpeService
                    oServicioTEST.Url = Me.cpeDireccionServicioTestURL
                    If Me.ProxyUserName = "" Then
                    Else
                        oServicioTEST.Proxy = Me.proxydatos
                    End If
                    If Me.ArchivoXMLEnviado <> "" Then
                        Try
                            Dim serializer_e As New XmlSerializer(GetType(WSAFIPFEC.CPETest.AnularCPESolicitud))
                            Dim textWriter_e As New StreamWriter(Me.ArchivoXMLEnviado)
                            serializer_e.Serialize(textWriter_e, xcpeAnularCPESolicitud)
                            textWriter_e.Close()
                        Catch exs As Exception
                            Me.strArchivoXMLError = exs.Message
                        End Try
                    End If
                    If Me.TimeOut <> 0 Then
                        oServicioTEST.Timeout = Me.TimeOut
                    End If
                    ' The test annulment uses xcpeAnularCPESolicitud and
                    ' cpeDireccionServicioTestURL. A Nothing result jumps to ArchivoXMLRecibido
                    ' with b False and no error number.
                    Me.xcpeCartaPorteRespuesta = oServicioTEST.anularCPE(AuthcpeTEST, Me.xcpeAnularCPESolicitud)
                    If Me.xcpeCartaPorteRespuesta Is Nothing Then
                        b = False
                        GoTo ArchivoXMLRecibido
                    End If
                    b = True
                    If Not Me.xcpeCartaPorteRespuesta.errores Is Nothing Then
                        Me.cpeCargarErrores(Me.xcpeCartaPorteRespuesta.errores, xCliente)
                    End If
                Catch ex As Exception
                    Me.strUltimoMensajeError = ex.Message
                    Me.iUltimoNumeroError = 66
                    b = False
                End Try
ArchivoXMLRecibido:
                If Me.ArchivoXMLRecibido <> "" Then
                    Try
                        Dim serializer_r As New XmlSerializer(GetType(WSAFIPFEC.CPETest.CartaPorteRespuesta))
                        Dim textWriter_r As New StreamWriter(Me.ArchivoXMLRecibido)
                        serializer_r.Serialize(textWriter_r, xcpeCartaPorteRespuesta)
                        textWriter_r.Close()
                    Catch exs As Exception
                        Me.strArchivoXMLError = exs.Message
                    End Try
                End If
            End If
        Else
            ' Auth is built from cpetoken and cpesign, not the cpe2 credentials, so callers must
            ' have obtained tokens for the older service.
            Dim AuthcpeReal As New WSAFIPFEC.CPE.Auth
            Try
                AuthcpeReal.cuitRepresentada = CLng(Me.cuit)
                AuthcpeReal.token = Me.cpetoken
                AuthcpeReal.sign = Me.cpesign
            Catch ex As Exception
                Me.iUltimoNumeroError = 55
                Me.strUltimoMensajeError = ex.Message
                b = False
            End Try
            If b Then
                Try
                    Dim oServicioReal As New WSAFIPFEC.CPE.CpeService
                    oServicioReal.Url = Me.cpeDireccionServicioURL
                    If Me.ProxyUserName = "" Then
                    Else
                        oServicioReal.Proxy = Me.proxydatos
                    End If
                    If Me.ArchivoXMLEnviado <> "" Then
                        Try
                            Dim serializer_e As New XmlSerializer(GetType(WSAFIPFEC.CPE.AnularCPESolicitud))
                            Dim textWriter_e As New StreamWriter(Me.ArchivoXMLEnviado)
                            serializer_e.Serialize(textWriter_e, xcpeRealAnularCPESolicitud)
                            textWriter_e.Close()
                        Catch exs As Exception
                            Me.strArchivoXMLError = exs.Message
                        End Try
                    End If
                    If Me.TimeOut <> 0 Then
                        oServicioReal.Timeout = Me.TimeOut
                    End If
                    ' Production annulment sends xcpeRealAnularCPESolicitud. On a thrown exception
                    ' the response field keeps the Nothing set at the start.
                    Me.xcpeRealCartaPorteRespuesta = oServicioReal.anularCPE(AuthcpeReal, Me.xcpeRealAnularCPESolicitud)
                    If Me.xcpeRealCartaPorteRespuesta Is Nothing Then
                        b = False
                        GoTo ArchivoXMLRecibidoREALcpe
                    End If
                    b = True
                    If Not Me.xcpeRealCartaPorteRespuesta.errores Is Nothing Then
                        Me.cpeRealCargarErrores(Me.xcpeRealCartaPorteRespuesta.errores, xCliente)
                    End If
                Catch ex As Exception
                    Me.strUltimoMensajeError = ex.Message
                    Me.iUltimoNumeroError = 66
                    b = False
                End Try
ArchivoXMLRecibidoREALcpe:
                If Me.ArchivoXMLRecibido <> "" Then
                    Try
                        Dim serializer_r As New XmlSerializer(GetType(WSAFIPFEC.CPE.CartaPorteRespuesta))
                        Dim textWriter_r As New StreamWriter(Me.ArchivoXMLRecibido)
                        serializer_r.Serialize(textWriter_r, xcpeRealCartaPorteRespuesta)
                        textWriter_r.Close()
                    Catch exs As Exception
                        Me.strArchivoXMLError = exs.Message
                    End Try
                End If
            End If
        End If
        ' The rule is the same as in the other methods: True once the older service returned a
        ' response object, with any errores already passed to cpeRealCargarErrores or
        ' cpeCargarErrores.
        Return b
    End Function
End Class
