' Sends three remito operations to the web services generated under the WSAFIPFE namespaces:
' cancelling a remito, registering a remito's reception and registering a re-entry. Each routine
' follows the same sequence. It clears the shared error fields and builds an AuthRequestType from
' cuit, rctoken and rcSign. It then calls the test or production service proxy depending on Modo
' and stores the response in a field for that mode. Any error, format-error and observation arrays
' in the response go to loader methods with a category number, and the response is written as XML
' when ArchivoXMLRecibido names a file. rcRegistrarRecepcion and rcRegistrarReingreso first
' dispatch on rcVersion, so only some versions reach the RemCarneService code here.
Imports WSAFIPFE.rcAFIP
Imports WSAFIPFE.rcAFIPTest
Imports WSAFIPFE.rhAFIP
Imports WSAFIPFE.rhAFIPTest
Imports WSAFIPFE.raAFIP
Imports WSAFIPFE.raAFIPTest
Imports WSAFIPFE.feAFIP
Imports WSAFIPFE.feAFIPTest
Imports WSAFIPFE.feAFIPX
Imports WSAFIPFE.feAFIPXTest
Imports WSAFIPFE.wsOLProdAFIP
Imports WSAFIPFE.wsOLProdAFIPTest
Imports System.Web
Imports System.Security
Imports Google.GData.Client
Imports Google.GData.Spreadsheets
Imports System.Text.ASCIIEncoding
Imports System.IO
Imports System.Security.Cryptography
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization
Imports MySql.Data.MySqlClient
Imports System.ServiceModel.Security
Imports QRCoder
Partial Public Class Factura


    'Variables de Negocio

    Friend Function raAnularRemito(ByVal cCodRemito As String, ByVal cObservacion As String) As Boolean

        ' Cancels a remito through the anularRemito operation of RemHarinaService and returns
        ' whether a response came back. Clearing strUltimoMensajeError and iUltimoNumeroError
        ' first means that, after a successful call, the caller never sees a message left over
        ' from an earlier operation.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0

        Dim bEstado As Boolean = True
        ' Both response fields are cleared, so after the call only the one for the active mode can
        ' hold a response. The other stays Nothing, and the resets keep a count or response from a
        ' previous call from being mistaken for this call's result.
        ircErrorItemCantidad = 0
        xrhRespuestaAnularRemito = Nothing
        xrhRealRespuestaAnularRemito = Nothing
        Dim indicearray As Integer = 0

        ' An empty code becomes "0" so the later CLng does not fail on empty text. For example, ""
        ' turns into "0" and then 0L is sent to the service. Text that is not numeric, such as
        ' "A12", still fails in CLng inside the Try and is reported as error 66.
        If cCodRemito = "" Then
            cCodRemito = "0"
        End If

        ' Test mode uses the rhAFIPTest types, rcDireccionServicioTestURL and
        ' xrhRespuestaAnularRemito. Any other mode uses the rhAFIP types, rcDireccionServicioURL
        ' and xrhRealRespuestaAnularRemito. The two branches otherwise repeat the same steps.
        If Modo = modoFiscal.Test Then

            Dim Auth As WSAFIPFE.rhAFIPTest.AuthRequestType = New WSAFIPFE.rhAFIPTest.AuthRequestType

            ' CLng(cuit) fails when cuit is not numeric text. The failure is recorded as error 55,
            ' and bEstado False then skips both the service call and the XML write.
            Try
                Auth.cuitRepresentada = CLng(cuit)
                Auth.token = rctoken
                Auth.sign = rcSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bEstado = False
            End Try

            If bEstado Then

                Dim SalidaConsulta As WSAFIPFE.rhAFIPTest.OperacionReturnType = Nothing

                Try

                    Dim wsT As New WSAFIPFE.rhAFIPTest.RemHarinaService
                    wsT.Url = rcDireccionServicioTestURL

                    ' A proxy is only assigned when a proxy user name is set. Otherwise the proxy
                    ' class keeps its own default connection settings.
                    If ProxyUserName = "" Then
                        'Nada que hacer
                    Else
                        wsT.Proxy = proxydatos()
                    End If

                    SalidaConsulta = wsT.anularRemito(Auth, CLng(cCodRemito), cObservacion)

                    xrhRespuestaAnularRemito = SalidaConsulta

                    ' A Nothing response counts as failure but sets no error number or message.
                    ' The jump skips error loading and still reaches the XML write, which then
                    ' serializes Nothing.
                    If SalidaConsulta Is Nothing Then
                        bEstado = False
                        GoTo guardarxmlrc
                    Else
                        bEstado = True
                    End If

                    ' bEstado stays True even when the service returns errors here. True only
                    ' means that a response arrived, so callers must look at the loaded errors to
                    ' know if the cancellation was accepted. Regular errors are loaded with
                    ' category 0, and format errors with category 2 through the separate loader.
                    If SalidaConsulta.arrayErrores IsNot Nothing Then
                        rhCargarErrores(SalidaConsulta.arrayErrores, 0)
                    End If

                    If SalidaConsulta.arrayErroresFormato IsNot Nothing Then
                        rhCargarErrores2(SalidaConsulta.arrayErroresFormato, 2)
                    End If

                Catch ex As Exception
                    ' Any exception from building the proxy, from CLng(cCodRemito) or from the
                    ' remote call ends up as error 66, with the exception text as the message.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bEstado = False
                End Try

' This label is reached both by falling through and by the GoTo above. The response file is
' therefore written whether the call succeeded, failed or returned Nothing.
guardarxmlrc:

                If ArchivoXMLRecibido <> "" Then
                    Try
                        ' A failure while writing the XML is recorded only in strArchivoXMLError.
                        ' It changes neither bEstado nor the main error fields, so the returned
                        ' result reflects only the service call.
                        Dim serWriter As XmlSerializer = New XmlSerializer(GetType(WSAFIPFE.rhAFIPTest.OperacionReturnType))
                        Dim filestream As StreamWriter = New StreamWriter(ArchivoXMLRecibido)
                        serWriter.Serialize(filestream, SalidaConsulta)
                        filestream.Close()
                    Catch exr As Exception
                        strArchivoXMLError = exr.Message
                    End Try
                End If
            End If
        Else

            ' The production branch mirrors the test branch, using the rhAFIP types, the
            ' production URL and the rhReal loader methods.
            Dim Auth As WSAFIPFE.rhAFIP.AuthRequestType = New WSAFIPFE.rhAFIP.AuthRequestType

            Try
                Auth.cuitRepresentada = CLng(cuit)
                Auth.token = rctoken
                Auth.sign = rcSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bEstado = False
            End Try

            If bEstado Then

                Dim SalidaConsulta As WSAFIPFE.rhAFIP.OperacionReturnType = Nothing

                Try

                    Dim ws As New WSAFIPFE.rhAFIP.RemHarinaService
                    ws.Url = rcDireccionServicioURL

                    If ProxyUserName = "" Then
                        'Nada que hacer
                    Else
                        ws.Proxy = proxydatos()
                    End If


                    ' The same empty-to-"0" code conversion applies here, and a non-numeric code
                    ' fails in CLng and becomes error 66.
                    SalidaConsulta = ws.anularRemito(Auth, CLng(cCodRemito), cObservacion)

                    xrhRealRespuestaAnularRemito = SalidaConsulta

                    If SalidaConsulta Is Nothing Then
                        bEstado = False
                        GoTo guardarxml
                    Else
                        bEstado = True
                    End If

                    If SalidaConsulta.arrayErrores IsNot Nothing Then
                        rhRealCargarErrores(SalidaConsulta.arrayErrores, 0)
                    End If

                    ' Format errors go through rhRealCargarErrores2 with category 2, matching the
                    ' test branch's category numbers.
                    If SalidaConsulta.arrayErroresFormato IsNot Nothing Then
                        rhRealCargarErrores2(SalidaConsulta.arrayErroresFormato, 2)
                    End If

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bEstado = False
                End Try

' As in the test branch, the XML is written even after a failure and may serialize Nothing. Any
' write error goes only to strArchivoXMLError.
guardarxml:
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim serWrite As XmlSerializer = New XmlSerializer(GetType(WSAFIPFE.rhAFIP.OperacionReturnType))
                        Dim filestream As StreamWriter = New StreamWriter(ArchivoXMLRecibido)
                        serWrite.Serialize(filestream, SalidaConsulta)
                        filestream.Close()
                    Catch exr As Exception
                        strArchivoXMLError = exr.Message
                    End Try
                End If

            End If

        End If

        ' The result is False after an authentication failure, a call exception or a Nothing
        ' response. It is True whenever any response arrived, even one carrying errors.
        Return bEstado

    End Function

    ''' <summary>
    ''' Version 1 delegates to rhRegistrarReingreso. Version 0 sets a message and returns False
    ''' without resetting iUltimoNumeroError. Any other rcVersion falls out of the Select and
    ''' returns the Boolean default, False, without touching the error fields.
    ''' </summary>
    Public Function rcRegistrarReingreso(ByVal cId As String, ByVal cCodRemito As String) As Boolean

        Select Case rcVersion
            Case 1
                Return rhRegistrarReingreso(cId, cCodRemito)
            Case 0
                strUltimoMensajeError = "método no soportado en el remito cárnico"
                Return False
        End Select

    End Function


    ''' <summary>
    ''' Version 1 goes to rhRegistrarReingreso's sibling rhRegistrarRecepcion and version 2 to
    ''' raRegistrarRecepcion. Every other version, including 0, registers the reception here through
    ''' RemCarneService, with the same reset, authentication, call, error loading and XML write
    ''' sequence as the other routines.
    ''' </summary>
    Public Function rcRegistrarRecepcion(ByVal cEStado As String, ByVal cCodRemito As String, ByVal cCategoriaReceptor As String) As Boolean

        Select Case rcVersion
            Case 1
                Return rhRegistrarRecepcion(cEStado, cCodRemito, cCategoriaReceptor)
            Case 2
                Return raRegistrarRecepcion(cEStado, cCodRemito, cCategoriaReceptor)
            Case Else

                strUltimoMensajeError = ""
                iUltimoNumeroError = 0

                Dim bEstado As Boolean = True
                ircErrorItemCantidad = 0
                xrcRespuestaRegistrar = Nothing
                xrcRealRespuestaRegistrar = Nothing

                Dim indicearray As Integer = 0

                ' An empty remito code is sent as 0. cCategoriaReceptor gets no such default, so
                ' an empty category fails later in CShort.
                If cCodRemito = "" Then
                    cCodRemito = "0"
                End If

                ' Test mode fills xrcregistrarEstado and xrcRespuestaRegistrar and sends
                ' xrcRegistrarRecepcionMercaderia. Production fills the xrcReal fields and sends
                ' xrcRealRegistrarRecepcionMercaderia, so merchandise data prepared for one mode
                ' is never seen by the other.
                If Modo = modoFiscal.Test Then

                    Dim Auth As WSAFIPFE.rcAFIPTest.AuthRequestType = New WSAFIPFE.rcAFIPTest.AuthRequestType

                    Try
                        Auth.cuitRepresentada = CLng(cuit)
                        Auth.token = rctoken
                        Auth.sign = rcSign
                    Catch ex As Exception
                        iUltimoNumeroError = 55
                        strUltimoMensajeError = ex.Message
                        bEstado = False
                    End Try

                    If bEstado Then

                        Dim SalidaConsulta As WSAFIPFE.rcAFIPTest.RegistrarRecepcionReturnType = Nothing

                        xrcregistrarEstado = New WSAFIPFE.rcAFIPTest.EstadoRecepcionSimpleType
                        ' The state is matched case-insensitively, by number or by code: "2" and
                        ' "nac" both give NAC. Any other text must be integer text; it goes
                        ' through CInt and is cast to the enum without checking that it names a
                        ' member. A failed conversion is reported as error 66.
                        Select Case cEStado.ToUpper
                            Case "0", "ACE"
                                xrcregistrarEstado = WSAFIPFE.rcAFIPTest.EstadoRecepcionSimpleType.ACE
                            Case "1", "ACP"
                                xrcregistrarEstado = WSAFIPFE.rcAFIPTest.EstadoRecepcionSimpleType.ACP
                            Case "2", "NAC"
                                xrcregistrarEstado = WSAFIPFE.rcAFIPTest.EstadoRecepcionSimpleType.NAC
                            Case "3", "PEN"
                                xrcregistrarEstado = WSAFIPFE.rcAFIPTest.EstadoRecepcionSimpleType.PEN
                            Case Else
                                Try
                                    xrcregistrarEstado = CType(CInt(cEStado), WSAFIPFE.rcAFIPTest.EstadoRecepcionSimpleType)
                                Catch ex As Exception
                                    strUltimoMensajeError = ex.Message
                                    iUltimoNumeroError = 66
                                    bEstado = False
                                    ' An unconvertible state skips the service call entirely. The
                                    ' XML write still runs and serializes the still-Nothing
                                    ' response.
                                    GoTo guardarxmlrc
                                End Try
                        End Select

                        Try

                            Dim ws As New WSAFIPFE.rcAFIPTest.RemCarneService
                            ws.Url = rcDireccionServicioTestURL
                            If ProxyUserName = "" Then
                                'Nada que hacer
                            Else
                                ws.Proxy = proxydatos()
                            End If

                            ' The merchandise argument is a class field rather than a parameter,
                            ' so whatever it holds at call time is sent. cCategoriaReceptor must
                            ' be integer text within the Int16 range, for example "1". Text such
                            ' as "abc" or "40000" fails in CShort and is reported as error 66.
                            SalidaConsulta = ws.registrarRecepcion(Auth, CLng(cCodRemito), xrcregistrarEstado, xrcRegistrarRecepcionMercaderia, CShort(cCategoriaReceptor))

                            xrcRespuestaRegistrar = SalidaConsulta

                            If SalidaConsulta Is Nothing Then
                                bEstado = False
                                GoTo guardarxmlrc
                            Else
                                bEstado = True
                            End If

                            If SalidaConsulta.arrayErrores IsNot Nothing Then
                                rcCargarErrores(SalidaConsulta.arrayErrores, 0)
                            End If

                            If SalidaConsulta.arrayErroresFormato IsNot Nothing Then
                                rcCargarErrores2(SalidaConsulta.arrayErroresFormato, 2)
                            End If

                            ' Observations reuse the regular error loader with category 3, so they
                            ' go to the same store as errors and can be told apart only by that
                            ' category.
                            If SalidaConsulta.arrayObservaciones IsNot Nothing Then
                                rcCargarErrores(SalidaConsulta.arrayObservaciones, 3)
                            End If

                        Catch ex As Exception
                            strUltimoMensajeError = ex.Message
                            iUltimoNumeroError = 66
                            bEstado = False
                        End Try

' The XML is written for every outcome once authentication succeeded, including a Nothing response
' or a rejected state.
guardarxmlrc:

                        If ArchivoXMLRecibido <> "" Then
                            Try
                                Dim serWriter As XmlSerializer = New XmlSerializer(GetType(WSAFIPFE.rcAFIPTest.RegistrarRecepcionReturnType))
                                Dim filestream As StreamWriter = New StreamWriter(ArchivoXMLRecibido)
                                serWriter.Serialize(filestream, SalidaConsulta)
                                filestream.Close()
                            Catch exr As Exception
                                strArchivoXMLError = exr.Message
                            End Try
                        End If

                    End If
                Else

                    ' The production branch repeats the test branch with the rcAFIP types, the
                    ' production URL and the rcReal loaders.
                    Dim Auth As WSAFIPFE.rcAFIP.AuthRequestType = New WSAFIPFE.rcAFIP.AuthRequestType

                    Try
                        Auth.cuitRepresentada = CLng(cuit)
                        Auth.token = rctoken
                        Auth.sign = rcSign
                    Catch ex As Exception
                        iUltimoNumeroError = 55
                        strUltimoMensajeError = ex.Message
                        bEstado = False
                    End Try

                    If bEstado Then

                        Dim SalidaConsulta As WSAFIPFE.rcAFIP.RegistrarRecepcionReturnType = Nothing

                        xrcRealregistrarEstado = New WSAFIPFE.rcAFIP.EstadoRecepcionSimpleType
                        Select Case cEStado.ToUpper
                            Case "0", "ACE"
                                xrcRealregistrarEstado = WSAFIPFE.rcAFIP.EstadoRecepcionSimpleType.ACE
                            Case "1", "ACP"
                                xrcRealregistrarEstado = WSAFIPFE.rcAFIP.EstadoRecepcionSimpleType.ACP
                            Case "2", "NAC"
                                xrcRealregistrarEstado = WSAFIPFE.rcAFIP.EstadoRecepcionSimpleType.NAC
                            Case "3", "PEN"
                                xrcRealregistrarEstado = WSAFIPFE.rcAFIP.EstadoRecepcionSimpleType.PEN
                            Case Else
                                Try
                                    ' Integer text outside the named members, such as "7", is
                                    ' still cast and sent. The service decides whether that value
                                    ' is valid.
                                    xrcRealregistrarEstado = CType(CInt(cEStado), WSAFIPFE.rcAFIP.EstadoRecepcionSimpleType)
                                Catch ex As Exception
                                    strUltimoMensajeError = ex.Message
                                    iUltimoNumeroError = 66
                                    bEstado = False
                                    GoTo guardarxml
                                End Try
                        End Select

                        Try

                            Dim ws As New WSAFIPFE.rcAFIP.RemCarneService
                            ws.Url = rcDireccionServicioURL
                            If ProxyUserName = "" Then
                                'Nada que hacer
                            Else
                                ws.Proxy = proxydatos()
                            End If

                            ' The production call sends xrcRealRegistrarRecepcionMercaderia, which
                            ' has to be filled separately from the test-mode field.
                            SalidaConsulta = ws.registrarRecepcion(Auth, CLng(cCodRemito), xrcRealregistrarEstado, xrcRealRegistrarRecepcionMercaderia, CShort(cCategoriaReceptor))

                            xrcRealRespuestaRegistrar = SalidaConsulta

                            If SalidaConsulta Is Nothing Then
                                bEstado = False
                                GoTo guardarxml
                            Else
                                bEstado = True
                            End If

                            If SalidaConsulta.arrayErrores IsNot Nothing Then
                                rcRealCargarErrores(SalidaConsulta.arrayErrores, 0)
                            End If

                            If SalidaConsulta.arrayErroresFormato IsNot Nothing Then
                                rcRealCargarErrores2(SalidaConsulta.arrayErroresFormato, 2)
                            End If

                            ' Observations again use category 3 and the same loader as regular
                            ' errors.
                            If SalidaConsulta.arrayObservaciones IsNot Nothing Then
                                rcRealCargarErrores(SalidaConsulta.arrayObservaciones, 3)
                            End If

                        Catch ex As Exception
                            strUltimoMensajeError = ex.Message
                            iUltimoNumeroError = 66
                            bEstado = False
                        End Try

' A failed XML write is recorded only in strArchivoXMLError and does not change the result.
guardarxml:
                        If ArchivoXMLRecibido <> "" Then
                            Try
                                Dim serWrite As XmlSerializer = New XmlSerializer(GetType(WSAFIPFE.rcAFIP.RegistrarRecepcionReturnType))
                                Dim filestream As StreamWriter = New StreamWriter(ArchivoXMLRecibido)
                                serWrite.Serialize(filestream, SalidaConsulta)
                                filestream.Close()
                            Catch exr As Exception
                                strArchivoXMLError = exr.Message
                            End Try
                        End If

                    End If
                End If
                ' This Return covers only the versions handled here. Versions 1 and 2 return
                ' directly from their delegates.
                Return bEstado
        End Select
    End Function

    ''' <summary>
    ''' Registers a re-entry on RemHarinaService, sending cId and cCodRemito as Long values. Only
    ''' cCodRemito gets the empty-to-"0" default. An empty or non-numeric cId fails in CLng inside
    ''' the Try and is reported as error 66.
    ''' </summary>
    Friend Function rhRegistrarReingreso(ByVal cId As String, ByVal cCodRemito As String) As Boolean

        strUltimoMensajeError = ""
        iUltimoNumeroError = 0

        Dim bEstado As Boolean = True
        ircErrorItemCantidad = 0
        xrhRespuestaRegistrar = Nothing
        xrhRealRespuestaRegistrar = Nothing

        Dim indicearray As Integer = 0

        If cCodRemito = "" Then
            cCodRemito = "0"
        End If

        ' Test mode fills xrhRespuestaRegistrar and production fills xrhRealRespuestaRegistrar.
        ' Both are cleared above, so only the active mode's field holds a response afterwards.
        If Modo = modoFiscal.Test Then

            Dim Auth As WSAFIPFE.rhAFIPTest.AuthRequestType = New WSAFIPFE.rhAFIPTest.AuthRequestType

            ' A non-numeric cuit gives error 55 and skips both the call and the XML write.
            Try
                Auth.cuitRepresentada = CLng(cuit)
                Auth.token = rctoken
                Auth.sign = rcSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bEstado = False
            End Try

            If bEstado Then

                Dim SalidaConsulta As WSAFIPFE.rhAFIPTest.OperacionReturnType = Nothing

                xrhregistrarEstado = New WSAFIPFE.rhAFIPTest.EstadoRecepcionSimpleType

                Try

                    Dim ws As New WSAFIPFE.rhAFIPTest.RemHarinaService
                    ws.Url = rcDireccionServicioTestURL
                    If ProxyUserName = "" Then
                        'Nada que hacer
                    Else
                        ws.Proxy = proxydatos()
                    End If

                    ' With both values converted here, cId "15" and cCodRemito "" are sent as 15L
                    ' and 0L.
                    SalidaConsulta = ws.registrarReingreso(Auth, CLng(cId), CLng(cCodRemito))

                    xrhRespuestaRegistrar = SalidaConsulta

                    ' A Nothing response is a failure without an error number. It still leads to
                    ' the XML write.
                    If SalidaConsulta Is Nothing Then
                        bEstado = False
                        GoTo guardarxmlrh
                    Else
                        bEstado = True
                    End If

                    If SalidaConsulta.arrayErrores IsNot Nothing Then
                        rhCargarErrores(SalidaConsulta.arrayErrores, 0)
                    End If

                    If SalidaConsulta.arrayErroresFormato IsNot Nothing Then
                        rhCargarErrores2(SalidaConsulta.arrayErroresFormato, 2)
                    End If

                    ' As with the other operations, errors, format errors and observations load
                    ' with categories 0, 2 and 3. bEstado remains True if any response arrived.
                    If SalidaConsulta.arrayObservaciones IsNot Nothing Then
                        rhCargarErrores(SalidaConsulta.arrayObservaciones, 3)
                    End If

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bEstado = False
                End Try

' The response is written for every outcome after authentication, and write errors go only to
' strArchivoXMLError.
guardarxmlrh:

                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim serWriter As XmlSerializer = New XmlSerializer(GetType(WSAFIPFE.rhAFIPTest.OperacionReturnType))
                        Dim filestream As StreamWriter = New StreamWriter(ArchivoXMLRecibido)
                        serWriter.Serialize(filestream, SalidaConsulta)
                        filestream.Close()
                    Catch exr As Exception
                        strArchivoXMLError = exr.Message
                    End Try
                End If

            End If

        Else

            ' The production branch mirrors the test branch with the rhAFIP types,
            ' rcDireccionServicioURL and the rhReal loaders.
            Dim Auth As WSAFIPFE.rhAFIP.AuthRequestType = New WSAFIPFE.rhAFIP.AuthRequestType

            Try
                Auth.cuitRepresentada = CLng(cuit)
                Auth.token = rctoken
                Auth.sign = rcSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bEstado = False
            End Try

            If bEstado Then

                Dim SalidaConsulta As WSAFIPFE.rhAFIP.OperacionReturnType = Nothing

                xrhRealregistrarEstado = New WSAFIPFE.rhAFIP.EstadoRecepcionSimpleType

                Try

                    Dim ws As New WSAFIPFE.rhAFIP.RemHarinaService
                    ws.Url = rcDireccionServicioURL
                    If ProxyUserName = "" Then
                        'Nada que hacer
                    Else
                        ws.Proxy = proxydatos()
                    End If

                    ' The same Long conversions apply here, so a non-numeric cId or cCodRemito
                    ' becomes error 66 before any request is sent.
                    SalidaConsulta = ws.registrarReingreso(Auth, CLng(cId), CLng(cCodRemito))

                    xrhRealRespuestaRegistrar = SalidaConsulta

                    If SalidaConsulta Is Nothing Then
                        bEstado = False
                        GoTo guardarxml
                    Else
                        bEstado = True
                    End If

                    If SalidaConsulta.arrayErrores IsNot Nothing Then
                        rhRealCargarErrores(SalidaConsulta.arrayErrores, 0)
                    End If

                    If SalidaConsulta.arrayErroresFormato IsNot Nothing Then
                        rhRealCargarErrores2(SalidaConsulta.arrayErroresFormato, 2)
                    End If

                    If SalidaConsulta.arrayObservaciones IsNot Nothing Then
                        rhRealCargarErrores(SalidaConsulta.arrayObservaciones, 3)
                    End If

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bEstado = False
                End Try

' Both success and failure paths end here. When a file path is set, the last response, possibly
' Nothing, replaces that file's contents.
guardarxml:

                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim serWrite As XmlSerializer = New XmlSerializer(GetType(WSAFIPFE.rhAFIP.OperacionReturnType))
                        Dim filestream As StreamWriter = New StreamWriter(ArchivoXMLRecibido)
                        serWrite.Serialize(filestream, SalidaConsulta)
                        filestream.Close()
                    Catch exr As Exception
                        strArchivoXMLError = exr.Message
                    End Try
                End If

            End If
        End If

        ' The result is False after an authentication failure, a call exception or a Nothing
        ' response. Otherwise it is True, even when the service reported errors.
        Return bEstado

    End Function

End Class
