' Sends a prepared editarCPEAutomotor request to the test or production web service chosen by
' Modo, and records the outcome on the Factura instance. cpeEditar picks a handler from cpeVersion
' and, for unlisted versions, runs the CPE client itself. cpe2Editar does the same with the CPE2
' clients and adds a license check before production calls. Both follow one order: clear error
' state and old responses, build Auth from cuit and a token/sign pair, configure the client,
' optionally dump the request, call, load any errores, then optionally dump the response. Callers
' must fill the matching request object (test or Real) and credentials beforehand, then read the
' response fields, strUltimoMensajeError and iUltimoNumeroError.
Imports System.Web
Imports System.Security.Cryptography
Imports System.Security.Cryptography.X509Certificates
Imports System.IO
Imports System.ServiceModel
Imports System.Xml
Imports System.Security.Permissions
Imports System.Web.HttpUtility
Imports MySql.Data.MySqlClient
Imports Google.GData.Client
Imports Google.GData.Spreadsheets
Imports System.Threading
Imports WSAFIPFEC.ComprobanteCalculoUtils
Imports System.Media
Imports System.Web.Services.Protocols

Partial Public Class Factura

    ''' <summary>
    ''' Returns the delegated handler's result for versions 1, 20 and 220, and False for 21. Any
    ''' other version runs the CPE client below and returns True whenever the service returns a
    ''' response object, even one that carries errores.
    ''' </summary>
    Public Function cpeEditar() As Boolean

        ' Dispatch happens before any state is reset, and the reset only runs in Case Else, so
        ' each delegated method must clear its own fields.
        Select Case cpeVersion

            Case 1
                Return cpeEditarF()

            Case 20
                Return cpe2Editar()

            Case 220
                Return cpe2EditarDG()

            Case 21
                ' Only the message is set here; iUltimoNumeroError is not cleared and keeps
                ' whatever value an earlier call left.
                strUltimoMensajeError = "No soportado en esta versión del instalador"
                Return False

            Case Else

                Dim bResultado As Boolean
                Dim errorEmisor As Integer
                ' Both response objects are set to Nothing before the call, so after a failed call
                ' they stay Nothing and the response dump at the end does not overwrite the raw
                ' reply saved by the exception handlers.
                strUltimoMensajeError = ""
                iUltimoNumeroError = 0

                bResultado = True
                ' The count is zeroed here, and cpeCargarErrores is only called when the response
                ' has errores, so a clean response leaves it at zero.
                Me.cpeErrorItemCantidad = 0
                Me.xcpeCartaPorteRespuesta = Nothing
                Me.xcpeRealCartaPorteRespuesta = Nothing

                'Variable usada en el rastreo de errores.
                errorEmisor = 0

                ' Test mode uses the CPETest types, xcpeEditarActivaAutomotorSolicitud and
                ' xcpeCartaPorteRespuesta; every other Modo value takes the production branch,
                ' which uses the xcpeReal fields.
                If Me.Modo = modoFiscal.Test Then

                    Dim Auth As New WSAFIPFEC.CPETest.Auth

                    ' If filling Auth throws, the result is error 55 and the service call is
                    ' skipped, so no traffic capture, no request file and no response file are
                    ' produced.
                    Try
                        Auth.cuitRepresentada = Me.cuit
                        Auth.token = Me.cpetoken
                        Auth.sign = Me.cpesign

                    Catch ex As Exception
                        Me.iUltimoNumeroError = 55
                        Me.strUltimoMensajeError = ex.Message
                        bResultado = False
                    End Try

                    If bResultado Then

                        Dim servicio As New WSAFIPFEC.CPETest.CpeService

                        servicio.Url = Me.cpeDireccionServicioTestURL

                        Try
                            ' A proxy is set only when ProxyUserName is non-empty; otherwise the
                            ' client keeps its own default proxy settings.
                            If Me.ProxyUserName = "" Then

                            Else
                                servicio.Proxy = proxydatos()
                            End If

                            ' The request is written before the call, so the file exists even if
                            ' the call later fails. A serialization error only fills
                            ' strArchivoXMLError and does not change bResultado.
                            If Not Me.ArchivoXMLEnviado = "" Then

                                Try
                                    Dim serializador As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFEC.CPETest.EditarActivaAutomotorSolicitud))

                                    Using writer As New StreamWriter(Me.ArchivoXMLEnviado)

                                        serializador.Serialize(writer, Me.xcpeEditarActivaAutomotorSolicitud)
                                    End Using
                                Catch ex As Exception
                                    Me.strArchivoXMLError = ex.Message
                                End Try

                            End If

                            ' Cleared before each call, so the handlers below can tell whether a
                            ' raw reply was captured during this call. When it is empty, the 95
                            ' handler falls back to ex.Message.
                            servicio.ultimoxmlrecibido = ""
                            ' capturarTrafico is called with False before the call and with True
                            ' after it, using the same uppercased service and method names. The
                            ' True call is reached only when editarCPEAutomotor returns without
                            ' throwing.
                            capturarTrafico("", "WSAFIPFEC.CPEtest.CpeService".ToUpper, "editarCPEAutomotor".ToUpper, False)
                            ' GetRawResponseSoapExtension.intervenido is a shared flag on the
                            ' type. It is raised only while ArchivoSOAPEnviado is set, for the
                            ' span of this one call.
                            If Me.ArchivoSOAPEnviado = "" Then

                            Else
                                GetRawResponseSoapExtension.intervenido = True
                            End If

                            ' A TimeOut of 0 leaves the client's own timeout in place; any other
                            ' value is applied unchanged.
                            If Not Me.TimeOut = 0 Then
                                servicio.Timeout = Me.TimeOut
                            End If

                            Me.xcpeCartaPorteRespuesta = servicio.editarCPEAutomotor(Auth, Me.xcpeEditarActivaAutomotorSolicitud)
                            If Me.ArchivoSOAPEnviado = "" Then

                            Else
                                GetRawResponseSoapExtension.intervenido = False
                            End If
                            capturarTrafico("", "WSAFIPFEC.CPEtest.CpeService".ToUpper, "editarCPEAutomotor".ToUpper, True)

                            'Agregado el 04052015
                            If Me.xcpeCartaPorteRespuesta Is Nothing Then
                                ' A Nothing response returns False with error number 0 and an
                                ' empty message, and jumps past the errores loading. The dump
                                ' after the label also skips, because it only writes non-Nothing
                                ' responses.
                                bResultado = False
                                GoTo intervenidoConError
                            End If

                            ' From here the result is True even when the response carries errores,
                            ' so callers must check the loaded errors and not just the return
                            ' value.
                            bResultado = True

                            If Me.xcpeCartaPorteRespuesta.errores Is Nothing Then

                            Else
                                cpeCargarErrores(Me.xcpeCartaPorteRespuesta.errores, 0)
                            End If


                        Catch ex As System.InvalidOperationException
                            ' 95 is set when the client raised InvalidOperationException while
                            ' handling the reply.
                            Me.iUltimoNumeroError = 95
                            bResultado = False
                            ' If the client captured a raw reply, the message is parsed from that
                            ' XML by leerxmlsoaperror; otherwise the exception's own text is used.
                            If servicio.ultimoxmlrecibido = "" Then
                                Me.strUltimoMensajeError = ex.Message
                            Else
                                Me.strUltimoMensajeError = leerxmlsoaperror(servicio.ultimoxmlrecibido)
                            End If
                            ' Writes the raw reply text. Because the response object is still
                            ' Nothing, the dump after the label leaves this file as written here.
                            If Not Me.ArchivoXMLRecibido = "" Then
                                Try
                                    System.IO.File.WriteAllText(Me.ArchivoXMLRecibido, servicio.ultimoxmlrecibido)
                                Catch ex3 As Exception
                                    Me.strArchivoXMLError = ex3.Message
                                End Try
                            End If
                        Catch ex As SoapHeaderException
                            ' A SOAP fault gives number 97 and the message parsed from the raw
                            ' reply.
                            Me.iUltimoNumeroError = 97
                            bResultado = False
                            ' Unlike the 95 case, there is no fallback to ex.Message here; the
                            ' message always comes from parsing the captured raw reply.
                            Me.strUltimoMensajeError = leerxmlsoaperror(servicio.ultimoxmlrecibido)
                            If Not Me.ArchivoXMLRecibido = "" Then
                                Try
                                    System.IO.File.WriteAllText(Me.ArchivoXMLRecibido, servicio.ultimoxmlrecibido)
                                Catch ex3 As Exception
                                    Me.strArchivoXMLError = ex3.Message
                                End Try
                            End If

                        Catch ex As Exception
                            ' Any other exception gives 66 with the exception's own message and
                            ' writes nothing to ArchivoXMLRecibido.
                            Me.strUltimoMensajeError = ex.Message
                            Me.iUltimoNumeroError = 66
                            bResultado = False
                        End Try
                        ' Runs after every outcome of the Try, including each catch, so the shared
                        ' flag is lowered even when the call threw before the lowering right after
                        ' it.
                        If ArchivoSOAPEnviado <> "" Then
                            GetRawResponseSoapExtension.intervenido = False
                        End If
' Also reached by the GoTo when the response is Nothing; past this point only the optional
' response dump runs.
intervenidoConError:

                        If Not Me.ArchivoXMLRecibido = "" Then

                            If Me.xcpeCartaPorteRespuesta Is Nothing Then

                            Else

                                Try
                                    ' Overwrites ArchivoXMLRecibido with the typed response, so on
                                    ' success the file holds the serialized object rather than the
                                    ' raw SOAP reply.
                                    Dim serializador As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFEC.CPETest.CartaPorteRespuesta))
                                    Dim writer As New StreamWriter(Me.ArchivoXMLRecibido)
                                    serializador.Serialize(writer, Me.xcpeCartaPorteRespuesta)
                                    writer.Close()
                                Catch ex3 As Exception
                                    Me.strArchivoXMLError = ex3.Message
                                End Try

                            End If


                        End If
                    End If
                Else

                    ' The production branch repeats the test branch step for step, but uses the
                    ' CPE client types, cpeDireccionServicioURL, the xcpeReal request and response
                    ' fields and cpeRealCargarErrores. Error numbers 55, 95, 97 and 66 mean the
                    ' same here. Unlike cpe2Editar, there is no license check before this call.
                    Dim Auth As New WSAFIPFEC.CPE.Auth

                    Try
                        Auth.cuitRepresentada = Me.cuit
                        Auth.token = Me.cpetoken
                        Auth.sign = Me.cpesign

                    Catch ex As Exception
                        Me.iUltimoNumeroError = 55
                        Me.strUltimoMensajeError = ex.Message
                        bResultado = False
                    End Try

                    If bResultado Then

                        Dim servicio As New WSAFIPFEC.CPE.CpeService

                        servicio.Url = Me.cpeDireccionServicioURL

                        Try
                            If Me.ProxyUserName = "" Then

                            Else
                                servicio.Proxy = proxydatos()
                            End If

                            If Not Me.ArchivoXMLEnviado = "" Then

                                Try
                                    Dim serializador As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFEC.CPE.EditarActivaAutomotorSolicitud))

                                    Using writer As New StreamWriter(Me.ArchivoXMLEnviado)

                                        ' Only the Real request is dumped in this branch; the test
                                        ' request object is ignored in production mode.
                                        serializador.Serialize(writer, Me.xcpeRealEditarActivaAutomotorSolicitud)
                                    End Using
                                Catch ex As Exception
                                    Me.strArchivoXMLError = ex.Message
                                End Try

                            End If

                            servicio.ultimoxmlrecibido = ""
                            capturarTrafico("", "WSAFIPFEC.CPE.CpeService".ToUpper, "editarCPEAutomotor".ToUpper, False)
                            If Me.ArchivoSOAPEnviado = "" Then

                            Else
                                GetRawResponseSoapExtension.intervenido = True
                            End If

                            If Not Me.TimeOut = 0 Then
                                servicio.Timeout = Me.TimeOut
                            End If

                            ' The response lands in xcpeRealCartaPorteRespuesta;
                            ' xcpeCartaPorteRespuesta stays Nothing after a production call.
                            Me.xcpeRealCartaPorteRespuesta = servicio.editarCPEAutomotor(Auth, Me.xcpeRealEditarActivaAutomotorSolicitud)
                            If Me.ArchivoSOAPEnviado = "" Then

                            Else
                                GetRawResponseSoapExtension.intervenido = False
                            End If
                            capturarTrafico("", "WSAFIPFEC.CPE.CpeService".ToUpper, "editarCPEAutomotor".ToUpper, True)

                            'Agregado el 04052015
                            If Me.xcpeRealCartaPorteRespuesta Is Nothing Then
                                bResultado = False
                                ' Same rule as the test branch: no response means False with no
                                ' error number, and the response file is not written.
                                GoTo intervenidoConErrorR
                            End If

                            bResultado = True

                            If Me.xcpeRealCartaPorteRespuesta.errores Is Nothing Then

                            Else
                                ' Loads errors through the Real loader, because the production
                                ' response type differs from the test one.
                                cpeRealCargarErrores(Me.xcpeRealCartaPorteRespuesta.errores, 0)
                            End If


                        Catch ex As System.InvalidOperationException
                            Me.iUltimoNumeroError = 95
                            bResultado = False
                            If servicio.ultimoxmlrecibido = "" Then
                                Me.strUltimoMensajeError = ex.Message
                            Else
                                Me.strUltimoMensajeError = leerxmlsoaperror(servicio.ultimoxmlrecibido)
                            End If
                            If Not Me.ArchivoXMLRecibido = "" Then
                                Try
                                    System.IO.File.WriteAllText(Me.ArchivoXMLRecibido, servicio.ultimoxmlrecibido)
                                Catch ex3 As Exception
                                    Me.strArchivoXMLError = ex3.Message
                                End Try
                            End If
                        Catch ex As SoapHeaderException
                            Me.iUltimoNumeroError = 97
                            bResultado = False
                            Me.strUltimoMensajeError = leerxmlsoaperror(servicio.ultimoxmlrecibido)
                            If Not Me.ArchivoXMLRecibido = "" Then
                                Try
                                    System.IO.File.WriteAllText(Me.ArchivoXMLRecibido, servicio.ultimoxmlrecibido)
                                Catch ex3 As Exception
                                    Me.strArchivoXMLError = ex3.Message
                                End Try
                            End If

                        Catch ex As Exception
                            Me.strUltimoMensajeError = ex.Message
                            Me.iUltimoNumeroError = 66
                            bResultado = False
                        End Try
                        ' Lowers the shared flag after any outcome, as in the test branch, before
                        ' the optional response dump.
                        If ArchivoSOAPEnviado <> "" Then
                            GetRawResponseSoapExtension.intervenido = False
                        End If
intervenidoConErrorR:

                        If Not Me.ArchivoXMLRecibido = "" Then

                            If Me.xcpeRealCartaPorteRespuesta Is Nothing Then

                            Else

                                Try
                                    ' The serializer type must match the production response
                                    ' class; the test CartaPorteRespuesta type would not serialize
                                    ' this object.
                                    Dim serializador As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFEC.CPE.CartaPorteRespuesta))
                                    Dim writer As New StreamWriter(Me.ArchivoXMLRecibido)
                                    serializador.Serialize(writer, Me.xcpeRealCartaPorteRespuesta)
                                    writer.Close()
                                Catch ex3 As Exception
                                    Me.strArchivoXMLError = ex3.Message
                                End Try

                            End If


                        End If
                    End If
                End If

                ' Only the branch that ran affects the result; the other mode's response field
                ' stays Nothing from the reset above.
                Return bResultado
        End Select
    End Function

    ''' <summary>
    ''' Reached from cpeEditar when cpeVersion is 20. It follows the same steps as the Case Else
    ''' path there, but uses the CPE2 types, cpe2token and cpe2sign, the cpe2 URLs, the cpe2
    ''' response fields and cpe2CargarErrores.
    ''' </summary>
    Friend Function cpe2Editar() As Boolean

        Dim bResultado As Boolean
        Dim errorEmisor As Integer
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0

        bResultado = True
        ' Only the cpe2 count and cpe2 responses are cleared; the cpe fields used by cpeEditar
        ' keep their values from any earlier call.
        Me.cpe2ErrorItemCantidad = 0
        Me.xcpe2CartaPorteRespuesta = Nothing
        Me.xcpe2RealCartaPorteRespuesta = Nothing

        'Variable usada en el rastreo de errores.
        errorEmisor = 0

        If Me.Modo = modoFiscal.Test Then

            ' Test mode builds CPE2TEST types and skips the license check that guards the
            ' production branch.
            Dim Auth As New WSAFIPFEC.CPE2TEST.Auth

            Try
                Auth.cuitRepresentada = Me.cuit
                ' Credentials come from the cpe2 pair; setting only cpetoken and cpesign leaves
                ' these empty for this call.
                Auth.token = Me.cpe2token
                Auth.sign = Me.cpe2sign

            Catch ex As Exception
                Me.iUltimoNumeroError = 55
                Me.strUltimoMensajeError = ex.Message
                bResultado = False
            End Try

            If bResultado Then

                Dim servicio As New WSAFIPFEC.CPE2TEST.CpeService

                servicio.Url = Me.cpe2DireccionServicioTestURL

                Try
                    If Me.ProxyUserName = "" Then

                    Else
                        servicio.Proxy = proxydatos()
                    End If

                    ' Dumps xcpe2EditarActivaAutomotorSolicitud before the call; a write failure
                    ' only fills strArchivoXMLError.
                    If Not Me.ArchivoXMLEnviado = "" Then

                        Try
                            Dim serializador As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFEC.CPE2TEST.EditarActivaAutomotorSolicitud))

                            Using writer As New StreamWriter(Me.ArchivoXMLEnviado)

                                serializador.Serialize(writer, Me.xcpe2EditarActivaAutomotorSolicitud)
                            End Using
                        Catch ex As Exception
                            Me.strArchivoXMLError = ex.Message
                        End Try

                    End If

                    servicio.ultimoxmlrecibido = ""
                    ' The traffic capture passes the uppercased CPE2 test service name, so its
                    ' entries name a different service than those from cpeEditar.
                    capturarTrafico("", "WSAFIPFEC.CPE2test.CpeService".ToUpper, "editarCPEAutomotor".ToUpper, False)
                    If Me.ArchivoSOAPEnviado = "" Then

                    Else
                        GetRawResponseSoapExtension.intervenido = True
                    End If

                    If Not Me.TimeOut = 0 Then
                        servicio.Timeout = Me.TimeOut
                    End If

                    Me.xcpe2CartaPorteRespuesta = servicio.editarCPEAutomotor(Auth, Me.xcpe2EditarActivaAutomotorSolicitud)
                    If Me.ArchivoSOAPEnviado = "" Then

                    Else
                        GetRawResponseSoapExtension.intervenido = False
                    End If
                    capturarTrafico("", "WSAFIPFEC.CPE2test.CpeService".ToUpper, "editarCPEAutomotor".ToUpper, True)

                    'Agregado el 04052015
                    If Me.xcpe2CartaPorteRespuesta Is Nothing Then
                        bResultado = False
                        ' No response gives False with error number 0 and an empty message, and
                        ' skips both error loading and the response dump.
                        GoTo intervenidoConError
                    End If

                    bResultado = True

                    If Me.xcpe2CartaPorteRespuesta.errores Is Nothing Then

                    Else
                        ' Errors from a returned response go through cpe2CargarErrores; the result
                        ' stays True.
                        cpe2CargarErrores(Me.xcpe2CartaPorteRespuesta.errores, 0)
                    End If


                Catch ex As System.InvalidOperationException
                    Me.iUltimoNumeroError = 95
                    bResultado = False
                    ' A captured raw reply is parsed for the message; otherwise the exception text
                    ' is used, and the raw reply, possibly empty, is written to
                    ' ArchivoXMLRecibido.
                    If servicio.ultimoxmlrecibido = "" Then
                        Me.strUltimoMensajeError = ex.Message
                    Else
                        Me.strUltimoMensajeError = leerxmlsoaperror(servicio.ultimoxmlrecibido)
                    End If
                    If Not Me.ArchivoXMLRecibido = "" Then
                        Try
                            System.IO.File.WriteAllText(Me.ArchivoXMLRecibido, servicio.ultimoxmlrecibido)
                        Catch ex3 As Exception
                            Me.strArchivoXMLError = ex3.Message
                        End Try
                    End If
                Catch ex As SoapHeaderException
                    Me.iUltimoNumeroError = 97
                    bResultado = False
                    Me.strUltimoMensajeError = leerxmlsoaperror(servicio.ultimoxmlrecibido)
                    If Not Me.ArchivoXMLRecibido = "" Then
                        Try
                            System.IO.File.WriteAllText(Me.ArchivoXMLRecibido, servicio.ultimoxmlrecibido)
                        Catch ex3 As Exception
                            Me.strArchivoXMLError = ex3.Message
                        End Try
                    End If

                Catch ex As Exception
                    Me.strUltimoMensajeError = ex.Message
                    Me.iUltimoNumeroError = 66
                    bResultado = False
                End Try
                ' Lowers the shared flag after any outcome of the Try before the optional response
                ' dump.
                If ArchivoSOAPEnviado <> "" Then
                    GetRawResponseSoapExtension.intervenido = False
                End If
intervenidoConError:

                If Not Me.ArchivoXMLRecibido = "" Then

                    If Me.xcpe2CartaPorteRespuesta Is Nothing Then

                    Else

                        Try
                            ' Uses the CPE2TEST response type and overwrites ArchivoXMLRecibido
                            ' only when a response object exists.
                            Dim serializador As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFEC.CPE2TEST.CartaPorteRespuesta))
                            Dim writer As New StreamWriter(Me.ArchivoXMLRecibido)
                            serializador.Serialize(writer, Me.xcpe2CartaPorteRespuesta)
                            writer.Close()
                        Catch ex3 As Exception
                            Me.strArchivoXMLError = ex3.Message
                        End Try

                    End If


                End If
            End If
        Else

            ' Production calls need getLicenciaInfo(30, 0) or getLicenciaInfo(35, 0) to return
            ' "SI". VB's Or evaluates both calls even when the first already matches.
            If getLicenciaInfo(30, 0) = "SI" Or getLicenciaInfo(35, 0) = "SI" Then

            Else
                ' A failed license check returns False with the getLicenciaMal message, leaves
                ' iUltimoNumeroError at 0 from the reset, and writes no request or response files.
                strUltimoMensajeError = getLicenciaMal()
                Return False
            End If


            ' From here the production branch mirrors the test branch, using the CPE2 types,
            ' cpe2DireccionServicioURL and the xcpe2Real request and response fields.
            Dim Auth As New WSAFIPFEC.CPE2.Auth

            Try
                Auth.cuitRepresentada = Me.cuit
                Auth.token = Me.cpe2token
                Auth.sign = Me.cpe2sign

            Catch ex As Exception
                Me.iUltimoNumeroError = 55
                Me.strUltimoMensajeError = ex.Message
                bResultado = False
            End Try

            If bResultado Then

                Dim servicio As New WSAFIPFEC.CPE2.CpeService

                servicio.Url = Me.cpe2DireccionServicioURL

                Try
                    If Me.ProxyUserName = "" Then

                    Else
                        servicio.Proxy = proxydatos()
                    End If

                    If Not Me.ArchivoXMLEnviado = "" Then

                        Try
                            Dim serializador As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFEC.CPE2.EditarActivaAutomotorSolicitud))

                            Using writer As New StreamWriter(Me.ArchivoXMLEnviado)

                                ' Only the Real request is dumped in production;
                                ' xcpe2EditarActivaAutomotorSolicitud is ignored here.
                                serializador.Serialize(writer, Me.xcpe2RealEditarActivaAutomotorSolicitud)
                            End Using
                        Catch ex As Exception
                            Me.strArchivoXMLError = ex.Message
                        End Try

                    End If

                    servicio.ultimoxmlrecibido = ""
                    capturarTrafico("", "WSAFIPFEC.CPE2.CpeService".ToUpper, "editarCPEAutomotor".ToUpper, False)
                    If Me.ArchivoSOAPEnviado = "" Then

                    Else
                        GetRawResponseSoapExtension.intervenido = True
                    End If

                    If Not Me.TimeOut = 0 Then
                        servicio.Timeout = Me.TimeOut
                    End If

                    ' The response is stored in xcpe2RealCartaPorteRespuesta;
                    ' xcpe2CartaPorteRespuesta stays Nothing after a production call.
                    Me.xcpe2RealCartaPorteRespuesta = servicio.editarCPEAutomotor(Auth, Me.xcpe2RealEditarActivaAutomotorSolicitud)
                    If Me.ArchivoSOAPEnviado = "" Then

                    Else
                        GetRawResponseSoapExtension.intervenido = False
                    End If
                    capturarTrafico("", "WSAFIPFEC.CPE2.CpeService".ToUpper, "editarCPEAutomotor".ToUpper, True)

                    'Agregado el 04052015
                    If Me.xcpe2RealCartaPorteRespuesta Is Nothing Then
                        bResultado = False
                        ' Same Nothing-response rule as in test mode: False, no error number, and
                        ' no response file.
                        GoTo intervenidoConErrorR
                    End If

                    bResultado = True

                    If Me.xcpe2RealCartaPorteRespuesta.errores Is Nothing Then

                    Else
                        ' Production errors go through cpe2RealCargarErrores, which matches the
                        ' CPE2 response type.
                        cpe2RealCargarErrores(Me.xcpe2RealCartaPorteRespuesta.errores, 0)
                    End If


                Catch ex As System.InvalidOperationException
                    Me.iUltimoNumeroError = 95
                    bResultado = False
                    If servicio.ultimoxmlrecibido = "" Then
                        Me.strUltimoMensajeError = ex.Message
                    Else
                        Me.strUltimoMensajeError = leerxmlsoaperror(servicio.ultimoxmlrecibido)
                    End If
                    If Not Me.ArchivoXMLRecibido = "" Then
                        Try
                            System.IO.File.WriteAllText(Me.ArchivoXMLRecibido, servicio.ultimoxmlrecibido)
                        Catch ex3 As Exception
                            Me.strArchivoXMLError = ex3.Message
                        End Try
                    End If
                Catch ex As SoapHeaderException
                    ' A SOAP fault sets 97 and takes the message from the captured raw reply, with
                    ' no fallback to ex.Message, and the raw reply is saved if requested.
                    Me.iUltimoNumeroError = 97
                    bResultado = False
                    Me.strUltimoMensajeError = leerxmlsoaperror(servicio.ultimoxmlrecibido)
                    If Not Me.ArchivoXMLRecibido = "" Then
                        Try
                            System.IO.File.WriteAllText(Me.ArchivoXMLRecibido, servicio.ultimoxmlrecibido)
                        Catch ex3 As Exception
                            Me.strArchivoXMLError = ex3.Message
                        End Try
                    End If

                Catch ex As Exception
                    Me.strUltimoMensajeError = ex.Message
                    Me.iUltimoNumeroError = 66
                    bResultado = False
                End Try
                ' Runs after every outcome, so the shared flag is never left raised for the next
                ' call on any instance.
                If ArchivoSOAPEnviado <> "" Then
                    GetRawResponseSoapExtension.intervenido = False
                End If
intervenidoConErrorR:

                If Not Me.ArchivoXMLRecibido = "" Then

                    If Me.xcpe2RealCartaPorteRespuesta Is Nothing Then

                    Else

                        Try
                            ' The serializer type must be the CPE2 production response class; it
                            ' replaces any file content written earlier in this call.
                            Dim serializador As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFEC.CPE2.CartaPorteRespuesta))
                            Dim writer As New StreamWriter(Me.ArchivoXMLRecibido)
                            serializador.Serialize(writer, Me.xcpe2RealCartaPorteRespuesta)
                            writer.Close()
                        Catch ex3 As Exception
                            Me.strArchivoXMLError = ex3.Message
                        End Try

                    End If


                End If
            End If
        End If

        ' True also covers responses that carry errores; credential failures, a missing response,
        ' the license check, the 95 and 97 cases and other exceptions return False.
        Return bResultado

    End Function

End Class
