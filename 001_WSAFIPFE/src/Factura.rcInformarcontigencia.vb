' Reports a remito contingency to the RemCarne, RemHarina or RemAzucar web service and keeps the
' reply on the Factura instance. The public rcInformarcontigencia routes by rcVersion: 1 goes to
' rhInformarcontigencia, 2 goes to raInformarcontigencia, and any other value runs its own
' RemCarneService call. Each path clears the shared error fields and builds an auth request from
' cuit, rctoken and rcSign. It then picks the Test or production proxy types and URL from Modo,
' calls informarContingencia and loads the reply's error lists through the matching CargarErrores
' helpers. When ArchivoXMLEnviado or ArchivoXMLRecibido hold a path, the request or the reply is
' also written there as XML.
Imports WSAFIPFE.raAFIP
Imports WSAFIPFE.raAFIPTest
Imports WSAFIPFE.rcAFIP
Imports WSAFIPFE.rcAFIPTest
Imports WSAFIPFE.rhAFIP
Imports WSAFIPFE.rhAFIPTest
Imports WSAFIPFE.raRAFIP

Imports System.IO
Imports System.Security.Cryptography.X509Certificates
Imports System.Net.Security

Imports System.Xml.Serialization
Imports WSAFIPFE.wfesoloctgAFIP
Imports WSAFIPFE.wfesoloctgAFIPTest
Imports WSAFIPFE.wfex1AFIPTest
Imports WSAFIPFE.wfex1AFIP

Imports WSAFIPFE.Utiles
Imports WSAFIPFE.wsbfe
Imports WSAFIPFE.wsbfetest
Imports Google.GData.Spreadsheets

Imports System.Xml

Imports System.Security.Permissions

Partial Public Class Factura

    'Retorna el ultimo mensaje de error si hubo error

    'Retorna el ultimo numero de error si hubo error

    'Indica la cantidad de errores de item que tiene un comprobante    



    'Remitos: Informar contingencia
    'Tipos de contingencia:
    '1. Declaración del procesamiento sin documentación de respaldo.
    '2. Declaración del procesamiento con Remito Electrónico Inutilizado.
    '3. Otras contingencias.
    '4. Declaración de mercadería perdida.

    Public Function rcInformarcontigencia(ByVal cCodRemito As String, ByVal cObservacion As String, ByVal cTipoContingencia As String) As Boolean

        ' Version dispatch comes before the error state is reset, because the delegated methods
        ' reset it themselves; when one of them runs, nothing below executes. Any rcVersion other
        ' than 1 or 2 falls through to the RemCarneService call below.
        Select Case rcVersion
            Case 1
                Return Me.rhInformarcontigencia(cCodRemito, cObservacion, cTipoContingencia)
            Case 2
                Return Me.raInformarcontigencia(cCodRemito, cObservacion, cTipoContingencia)
        End Select

        ' Clears the last error so that callers reading strUltimoMensajeError and
        ' iUltimoNumeroError after this call see only what this call produced. bOK starts True and
        ' is lowered by any failing step.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim bOK As Boolean = True
        ' Reset before any error list is loaded, so the item error count reflects this reply only
        ' and not an earlier call.
        ircErrorItemCantidad = 0


        ' Both the test and production reply fields are cleared, so afterwards at most the one for
        ' the current Modo holds a value. It stays Nothing if the call fails or returns nothing.
        xrcRespuestaInformarContingencia = Nothing
        xrcRealRespuestaInformarContingencia = Nothing


        Dim i As Integer = 0


        ' An empty remito code is sent as "0" rather than as an empty string; for example,
        ' cCodRemito = "" reaches the service as "0".
        If cCodRemito = "" Then
            cCodRemito = "0"
        End If

        ' An empty contingency type also becomes "0", which is none of the four types listed
        ' above.
        If cTipoContingencia = "" Then
            cTipoContingencia = "0"
        End If

        ' Test and production use separate proxy namespaces whose types are not interchangeable,
        ' so each branch declares its own request, contingency and reply objects and targets its
        ' own URL.
        If Modo = modoFiscal.Test Then


            Dim aprAuthRequest As New rcAFIPTest.AuthRequestType
            Dim ircInformarContigenciaResult As rcAFIPTest.InformarContingenciaReturnType = Nothing


            ' The contingency body carries only the observation text and the type; the remito code
            ' travels as its own argument to informarContingencia.
            Dim oContigencia As New rcAFIPTest.ContingenciaType

            oContigencia.observacion = cObservacion
            oContigencia.tipoContingencia = cTipoContingencia


            ' Filling the auth request is guarded separately, so a failure here is reported as
            ' error 55 and the service is never called.
            Try
                aprAuthRequest.cuitRepresentada = cuit
                aprAuthRequest.token = rctoken
                aprAuthRequest.sign = rcSign


            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bOK = False
            End Try

            ' Reached only when the auth request was filled without an exception.
            If bOK = True Then
                Try
                    Dim wsRemCarneInformarContingencia As New rcAFIPTest.RemCarneService
                    wsRemCarneInformarContingencia.Url = rcDireccionServicioTestURL
                    ' A proxy is set only when ProxyUserName is non-empty; otherwise the client
                    ' keeps its default proxy settings.
                    If ProxyUserName = "" Then
                    Else
                        wsRemCarneInformarContingencia.Proxy = proxydatos()
                    End If


                    ' Any exception thrown by this call lands in the Catch below as error 66.
                    ircInformarContigenciaResult = wsRemCarneInformarContingencia.informarContingencia(aprAuthRequest, cCodRemito, oContigencia)

                    ' A Nothing reply makes the method return False without setting an error
                    ' number or message.
                    If ircInformarContigenciaResult Is Nothing Then
                        bOK = False
                    Else
                        ' True here only means that a reply arrived. It stays True even when the
                        ' reply carries errors or observations, so callers must inspect the loaded
                        ' errors to see whether the service rejected the request.
                        bOK = True
                        xrcRespuestaInformarContingencia = ircInformarContigenciaResult


                        ' Each list is loaded only when present. The second argument tells the
                        ' loader which kind of entry it is: 0 for errors, 2 for format errors and
                        ' 3 for observations. Format errors go through the separate CargarErrores2
                        ' loader.
                        If Not ircInformarContigenciaResult.arrayErrores Is Nothing Then
                            rcCargarErrores(ircInformarContigenciaResult.arrayErrores, 0)
                        End If

                        If Not ircInformarContigenciaResult.arrayErroresFormato Is Nothing Then
                            rcCargarErrores2(ircInformarContigenciaResult.arrayErroresFormato, 2)
                        End If
                        If Not ircInformarContigenciaResult.arrayObservaciones Is Nothing Then
                            rcCargarErrores(ircInformarContigenciaResult.arrayObservaciones, 3)
                        End If

                    End If


                Catch ex As Exception
                    ' Any exception from building the client, making the call or loading the
                    ' errors is reported as error 66, with the exception text as the message.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bOK = False
                End Try


                ' Runs after the Try whether the call succeeded or not, so on a failed call the
                ' file receives whatever the serializer writes for a Nothing reply. Only the reply
                ' is saved on this path; no sent-XML file is written.
                If Not ArchivoXMLRecibido = "" Then
                    Try
                        Dim sw As StreamWriter
                        Dim mySerializer As XmlSerializer = New XmlSerializer(GetType(rcAFIPTest.InformarContingenciaReturnType))
                        ' The file is created or overwritten on each call.
                        sw = New StreamWriter(ArchivoXMLRecibido)
                        mySerializer.Serialize(sw, ircInformarContigenciaResult)
                        sw.Close()
                        'Xml Serializado
                    Catch ex As Exception
                        ' A failure writing the file is kept apart in strArchivoXMLError and does
                        ' not change bOK or the last error.
                        strArchivoXMLError = ex.Message
                    End Try
                End If

            End If

        Else  'Inicio Produccion

            ' Production mirrors the test branch but uses the rcAFIP types,
            ' rcDireccionServicioURL, and the Real reply field and Real loaders.
            Dim aprAuthRequest As New rcAFIP.AuthRequestType
            Dim ircInformarContigenciaResult As rcAFIP.InformarContingenciaReturnType = Nothing

            Dim oContigencia As New rcAFIP.ContingenciaType

            oContigencia.observacion = cObservacion
            oContigencia.tipoContingencia = cTipoContingencia


            Try
                aprAuthRequest.cuitRepresentada = cuit
                aprAuthRequest.token = rctoken
                aprAuthRequest.sign = rcSign


            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bOK = False
            End Try

            ' As in test mode, the service is skipped when filling the auth request threw.
            If bOK = True Then
                Try
                    Dim wsRemCarneInformarContingencia As New rcAFIP.RemCarneService
                    wsRemCarneInformarContingencia.Url = rcDireccionServicioURL
                    If ProxyUserName = "" Then
                    Else
                        wsRemCarneInformarContingencia.Proxy = proxydatos()
                    End If

                    ' Same argument order as the test call: the auth request, then the remito
                    ' code, then the contingency body.
                    ircInformarContigenciaResult = wsRemCarneInformarContingencia.informarContingencia(aprAuthRequest, cCodRemito, oContigencia)

                    If ircInformarContigenciaResult Is Nothing Then
                        bOK = False
                    Else
                        bOK = True
                        ' Stored in the Real field so that test and production replies never share
                        ' a field.
                        xrcRealRespuestaInformarContingencia = ircInformarContigenciaResult


                        If Not ircInformarContigenciaResult.arrayErrores Is Nothing Then
                            ' The Real loaders are used here because they match the production
                            ' reply types.
                            rcRealCargarErrores(ircInformarContigenciaResult.arrayErrores, 0)
                        End If

                        If Not ircInformarContigenciaResult.arrayErroresFormato Is Nothing Then
                            rcRealCargarErrores2(ircInformarContigenciaResult.arrayErroresFormato, 2)
                        End If
                        If Not ircInformarContigenciaResult.arrayObservaciones Is Nothing Then
                            rcRealCargarErrores(ircInformarContigenciaResult.arrayObservaciones, 3)
                        End If
                    End If


                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bOK = False
                End Try


                ' Written after the Try even when no reply came back, as in the test branch.
                If Not ArchivoXMLRecibido = "" Then
                    Try
                        Dim sw As StreamWriter
                        Dim mySerializer As XmlSerializer = New XmlSerializer(GetType(rcAFIP.InformarContingenciaReturnType))
                        sw = New StreamWriter(ArchivoXMLRecibido)
                        mySerializer.Serialize(sw, ircInformarContigenciaResult)
                        sw.Close()
                        'Xml Serializado
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If

            End If


        End If

        ' True only when the auth request was filled, a reply came back and nothing threw while
        ' loading it; file-writing failures do not affect the result.
        Return bOK

    End Function


    ''' <summary>
    ''' Variant selected when rcVersion is 1. It follows the same steps as the public method but
    ''' talks to RemHarinaService, whose reply is an OperacionReturnType. It adds a lost-goods list
    ''' to the contingency and also writes the outgoing contingency to ArchivoXMLEnviado before the
    ''' call.
    ''' </summary>
    Friend Function rhInformarcontigencia(ByVal cCodRemito As String, ByVal cObservacion As String, ByVal cTipoContingencia As String) As Boolean

        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim bOK As Boolean = True
        ircErrorItemCantidad = 0


        ' Clears only the rh reply fields; the reply fields of the other variants keep whatever an
        ' earlier call left in them.
        xrhRespuestaInformarContingencia = Nothing
        xrhRealRespuestaInformarContingencia = Nothing

        Dim strResultado As String
        Dim i As Integer = 0


        If cCodRemito = "" Then
            cCodRemito = "0"
        End If

        If cTipoContingencia = "" Then
            cTipoContingencia = "0"
        End If


        If Modo = modoFiscal.Test Then


            Dim aprAuthRequest As New rhAFIPTest.AuthRequestType
            Dim ircInformarContigenciaResult As rhAFIPTest.OperacionReturnType = Nothing


            ' Unlike the RemCarne body, this type names the field codTipoContingencia and carries
            ' arrayMercaderiaPerdida.
            Dim oContigencia As New rhAFIPTest.ContingenciaType

            oContigencia.observacion = cObservacion
            ' The lost-goods list is taken as it stands from xrhRegistrarRecepcionMercaderia, so
            ' it must be loaded before this call. It is attached for every contingency type, not
            ' only type 4.
            oContigencia.arrayMercaderiaPerdida = xrhRegistrarRecepcionMercaderia
            oContigencia.codTipoContingencia = cTipoContingencia

            ' The same rctoken and rcSign credentials used on the RemCarne path sign this request;
            ' a failure is reported as error 55.
            Try
                aprAuthRequest.cuitRepresentada = cuit
                aprAuthRequest.token = rctoken
                aprAuthRequest.sign = rcSign


            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bOK = False
            End Try

            If bOK = True Then
                Try
                    Dim wsRemHarinaInformarContingencia As New rhAFIPTest.RemHarinaService
                    wsRemHarinaInformarContingencia.Url = rcDireccionServicioTestURL
                    ' A proxy is applied only when ProxyUserName is non-empty.
                    If ProxyUserName = "" Then
                    Else
                        wsRemHarinaInformarContingencia.Proxy = proxydatos()
                    End If
                    ' The outgoing contingency is written before the call, so the file exists even
                    ' if the call then fails. Only the contingency body is saved, not the auth
                    ' request or the remito code.
                    If Not ArchivoXMLEnviado = "" Then
                        Try
                            Dim sw As StreamWriter
                            Dim mySerializer As XmlSerializer = New XmlSerializer(GetType(rhAFIPTest.ContingenciaType))
                            sw = New StreamWriter(ArchivoXMLEnviado)
                            mySerializer.Serialize(sw, oContigencia)
                            sw.Close()
                            'Xml Serializado
                        Catch ex As Exception
                            ' A write failure is recorded in strArchivoXMLError, and the call to
                            ' the service still goes ahead.
                            strArchivoXMLError = ex.Message
                        End Try
                    End If


                    ' The remito code is passed as a separate argument beside the contingency
                    ' body.
                    ircInformarContigenciaResult = wsRemHarinaInformarContingencia.informarContingencia(aprAuthRequest, cCodRemito, oContigencia)

                    ' A Nothing reply returns False with no error number set.
                    If ircInformarContigenciaResult Is Nothing Then
                        bOK = False
                    Else
                        ' True even when the reply lists errors; callers must check the loaded
                        ' errors.
                        bOK = True
                        xrhRespuestaInformarContingencia = ircInformarContigenciaResult


                        ' Lists are loaded only when present, with 0 for errors, 2 for format
                        ' errors and 3 for observations, as on the RemCarne path.
                        If Not ircInformarContigenciaResult.arrayErrores Is Nothing Then
                            rhCargarErrores(ircInformarContigenciaResult.arrayErrores, 0)
                        End If

                        If Not ircInformarContigenciaResult.arrayErroresFormato Is Nothing Then
                            rhCargarErrores2(ircInformarContigenciaResult.arrayErroresFormato, 2)
                        End If
                        If Not ircInformarContigenciaResult.arrayObservaciones Is Nothing Then
                            rhCargarErrores(ircInformarContigenciaResult.arrayObservaciones, 3)
                        End If


                    End If


                Catch ex As Exception
                    ' Exceptions from the client, the call or the error loading become error 66.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bOK = False
                End Try


                ' As in the other paths, the reply is written after the Try whether or not one
                ' came back.
                If Not ArchivoXMLRecibido = "" Then
                    Try
                        Dim sw As StreamWriter
                        Dim mySerializer As XmlSerializer = New XmlSerializer(GetType(rhAFIPTest.OperacionReturnType))
                        sw = New StreamWriter(ArchivoXMLRecibido)
                        mySerializer.Serialize(sw, ircInformarContigenciaResult)
                        sw.Close()
                        'Xml Serializado
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If

            End If

        Else  'Inicio Produccion

            ' Production mirrors the test branch with the rhAFIP types, rcDireccionServicioURL,
            ' the Real lost-goods field, and the Real reply field and loaders.
            Dim aprAuthRequest As New rhAFIP.AuthRequestType
            Dim ircInformarContigenciaResult As rhAFIP.OperacionReturnType = Nothing


            Dim oContigencia As New rhAFIP.ContingenciaType

            oContigencia.observacion = cObservacion
            ' Production reads its lost-goods list from the separate Real field, so a list loaded
            ' only into the test field is not sent here.
            oContigencia.arrayMercaderiaPerdida = xrhRealRegistrarRecepcionMercaderia
            oContigencia.codTipoContingencia = cTipoContingencia

            Try
                aprAuthRequest.cuitRepresentada = cuit
                aprAuthRequest.token = rctoken
                aprAuthRequest.sign = rcSign


            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bOK = False
            End Try

            If bOK = True Then
                Try
                    Dim wsRemHarinaInformarContingencia As New rhAFIP.RemHarinaService
                    wsRemHarinaInformarContingencia.Url = rcDireccionServicioURL
                    If ProxyUserName = "" Then
                    Else
                        wsRemHarinaInformarContingencia.Proxy = proxydatos()
                    End If
                    ' The outgoing contingency is saved before the call, as in test mode.
                    If Not ArchivoXMLEnviado = "" Then
                        Try
                            Dim sw As StreamWriter
                            Dim mySerializer As XmlSerializer = New XmlSerializer(GetType(rhAFIP.ContingenciaType))
                            sw = New StreamWriter(ArchivoXMLEnviado)
                            mySerializer.Serialize(sw, oContigencia)
                            sw.Close()
                            'Xml Serializado
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    ircInformarContigenciaResult = wsRemHarinaInformarContingencia.informarContingencia(aprAuthRequest, cCodRemito, oContigencia)

                    If ircInformarContigenciaResult Is Nothing Then
                        bOK = False
                    Else
                        bOK = True
                        ' Kept in the Real field so that a production reply does not overwrite a
                        ' test one.
                        xrhRealRespuestaInformarContingencia = ircInformarContigenciaResult


                        If Not ircInformarContigenciaResult.arrayErrores Is Nothing Then
                            ' The Real loaders match the production reply types.
                            rhRealCargarErrores(ircInformarContigenciaResult.arrayErrores, 0)
                        End If

                        If Not ircInformarContigenciaResult.arrayErroresFormato Is Nothing Then
                            rhRealCargarErrores2(ircInformarContigenciaResult.arrayErroresFormato, 2)
                        End If
                        If Not ircInformarContigenciaResult.arrayObservaciones Is Nothing Then
                            rhRealCargarErrores(ircInformarContigenciaResult.arrayObservaciones, 3)
                        End If
                    End If


                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bOK = False
                End Try


                If Not ArchivoXMLRecibido = "" Then
                    Try
                        Dim sw As StreamWriter
                        Dim mySerializer As XmlSerializer = New XmlSerializer(GetType(rhAFIP.OperacionReturnType))
                        sw = New StreamWriter(ArchivoXMLRecibido)
                        mySerializer.Serialize(sw, ircInformarContigenciaResult)
                        sw.Close()
                        'Xml Serializado
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If

            End If


        End If

        ' True only when a reply came back and nothing threw after the auth request was filled.
        Return bOK

    End Function


    ''' <summary>
    ''' Variant selected when rcVersion is 2. RemAzucarService takes a single
    ''' InformarContingenciaType that holds the remito code, observation, type and lost-goods list.
    ''' That request is kept in a class field, so it remains readable after the call.
    ''' </summary>
    Friend Function raInformarcontigencia(ByVal cCodRemito As String, ByVal cObservacion As String, ByVal cTipoContingencia As String) As Boolean

        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim bOK As Boolean = True
        ircErrorItemCantidad = 0


        ' As in the other variants, both the test and Real reply fields are reset before the call.
        xraRespuestaInformarContingencia = Nothing
        xraRealRespuestaInformarContingencia = Nothing

        Dim strResultado As String
        Dim i As Integer = 0


        If cCodRemito = "" Then
            cCodRemito = "0"
        End If

        If cTipoContingencia = "" Then
            cTipoContingencia = "0"
        End If

        If Modo = modoFiscal.Test Then


            Dim aprAuthRequest As New raAFIPTest.AuthRequestType
            Dim ircInformarContigenciaResult As raAFIPTest.InformarContingenciaReturnType = Nothing

            ' A failure filling the auth request is reported as error 55 and skips the service.
            Try
                aprAuthRequest.cuitRepresentada = cuit
                aprAuthRequest.token = rctoken
                aprAuthRequest.sign = rcSign


            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bOK = False
            End Try

            If bOK = True Then
                Try
                    Dim wsRemAzucarInformarContingencia As New raAFIPTest.RemAzucarService
                    wsRemAzucarInformarContingencia.Url = rcDireccionServicioTestURL
                    If ProxyUserName = "" Then
                    Else
                        wsRemAzucarInformarContingencia.Proxy = proxydatos()
                    End If

                    ' A fresh request object replaces any earlier one on each call, so after the
                    ' call the field holds exactly what was last built for sending.
                    xraInformarContigencia = New raAFIPTest.InformarContingenciaType
                    ' Here the remito code goes inside the request rather than being a separate
                    ' argument to the service.
                    xraInformarContigencia.codigoRemito = cCodRemito
                    xraInformarContigencia.observaciones = cObservacion
                    xraInformarContigencia.tipoContingencia = cTipoContingencia

                    ' Lost goods come from xraRegistrarRecepcionMercaderia, which must be filled
                    ' beforehand; the list is attached whatever the contingency type.
                    xraInformarContigencia.arrayMercaderiaPerdida = xraRegistrarRecepcionMercaderia

                    ' The whole request is written before the call, so the file reflects what was
                    ' sent even if the call fails.
                    If Not ArchivoXMLEnviado = "" Then
                        Try
                            Dim sw As StreamWriter
                            Dim mySerializer As XmlSerializer = New XmlSerializer(GetType(raAFIPTest.InformarContingenciaType))
                            sw = New StreamWriter(ArchivoXMLEnviado)
                            mySerializer.Serialize(sw, xraInformarContigencia)
                            sw.Close()
                            'Xml Serializado
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If


                    ' Only the auth request and the request object are passed.
                    ircInformarContigenciaResult = wsRemAzucarInformarContingencia.informarContingencia(aprAuthRequest, xraInformarContigencia)

                    If ircInformarContigenciaResult Is Nothing Then
                        bOK = False
                    Else
                        ' True only means that a reply arrived; errors inside it do not lower bOK.
                        bOK = True
                        xraRespuestaInformarContingencia = ircInformarContigenciaResult


                        ' This reply is checked for errors and format errors only; no observation
                        ' list is loaded on this path.
                        If Not ircInformarContigenciaResult.arrayErrores Is Nothing Then
                            raCargarErrores(ircInformarContigenciaResult.arrayErrores, 0)
                        End If

                        If Not ircInformarContigenciaResult.arrayErroresFormato Is Nothing Then
                            raCargarErrores2(ircInformarContigenciaResult.arrayErroresFormato, 2)
                        End If

                    End If


                Catch ex As Exception
                    ' Any exception from the client, the call or the error loading becomes error
                    ' 66.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bOK = False
                End Try


                ' Written after the Try, whether or not a reply came back.
                If Not ArchivoXMLRecibido = "" Then
                    Try
                        Dim sw As StreamWriter
                        Dim mySerializer As XmlSerializer = New XmlSerializer(GetType(raAFIPTest.InformarContingenciaReturnType))
                        sw = New StreamWriter(ArchivoXMLRecibido)
                        mySerializer.Serialize(sw, ircInformarContigenciaResult)
                        sw.Close()
                        'Xml Serializado
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If

            End If

        Else  'Inicio Produccion

            ' Production mirrors the test branch with the raAFIP types, rcDireccionServicioURL and
            ' the Real fields and loaders.
            Dim aprAuthRequest As New raAFIP.AuthRequestType
            Dim ircInformarContigenciaResult As raAFIP.InformarContingenciaReturnType = Nothing

            Try
                aprAuthRequest.cuitRepresentada = cuit
                aprAuthRequest.token = rctoken
                aprAuthRequest.sign = rcSign


            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bOK = False
            End Try

            If bOK = True Then
                Try
                    Dim wsRemAzucarInformarContingencia As New raAFIP.RemAzucarService
                    wsRemAzucarInformarContingencia.Url = rcDireccionServicioURL
                    If ProxyUserName = "" Then
                    Else
                        wsRemAzucarInformarContingencia.Proxy = proxydatos()
                    End If

                    ' Production keeps its request in xraRealInformarContigencia, separate from
                    ' the test request field.
                    xraRealInformarContigencia = New raAFIP.InformarContingenciaType
                    xraRealInformarContigencia.codigoRemito = cCodRemito
                    xraRealInformarContigencia.observaciones = cObservacion
                    xraRealInformarContigencia.tipoContingencia = cTipoContingencia

                    ' The lost-goods list comes from the Real field, so a list loaded only for
                    ' test mode is not sent.
                    xraRealInformarContigencia.arrayMercaderiaPerdida = xraRealRegistrarRecepcionMercaderia

                    If Not ArchivoXMLEnviado = "" Then
                        Try
                            Dim sw As StreamWriter
                            Dim mySerializer As XmlSerializer = New XmlSerializer(GetType(raAFIP.InformarContingenciaType))
                            sw = New StreamWriter(ArchivoXMLEnviado)
                            mySerializer.Serialize(sw, xraRealInformarContigencia)
                            sw.Close()
                            'Xml Serializado
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If


                    ' The same single-request call as in test mode, against the production URL.
                    ircInformarContigenciaResult = wsRemAzucarInformarContingencia.informarContingencia(aprAuthRequest, xraRealInformarContigencia)

                    If ircInformarContigenciaResult Is Nothing Then
                        bOK = False
                    Else
                        bOK = True
                        ' Stored in the Real reply field, apart from the test reply.
                        xraRealRespuestaInformarContingencia = ircInformarContigenciaResult


                        ' As in test mode, only errors and format errors are loaded, through the
                        ' Real loaders.
                        If Not ircInformarContigenciaResult.arrayErrores Is Nothing Then
                            raRealCargarErrores(ircInformarContigenciaResult.arrayErrores, 0)
                        End If

                        If Not ircInformarContigenciaResult.arrayErroresFormato Is Nothing Then
                            raRealCargarErrores2(ircInformarContigenciaResult.arrayErroresFormato, 2)
                        End If
                    End If


                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bOK = False
                End Try


                ' The reply file is written even after a failed call.
                If Not ArchivoXMLRecibido = "" Then
                    Try
                        Dim sw As StreamWriter
                        Dim mySerializer As XmlSerializer = New XmlSerializer(GetType(raAFIP.InformarContingenciaReturnType))
                        sw = New StreamWriter(ArchivoXMLRecibido)
                        mySerializer.Serialize(sw, ircInformarContigenciaResult)
                        sw.Close()
                        'Xml Serializado
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If

            End If


        End If

        ' True only when the auth request was filled, the call returned a reply and loading it did
        ' not throw; file-writing failures do not affect the result.
        Return bOK

    End Function


End Class
