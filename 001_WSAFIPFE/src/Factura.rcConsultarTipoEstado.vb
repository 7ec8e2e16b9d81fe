' Calls three lookup operations of a SOAP service (receiver categories, state types and groups)
' from the partial class Factura, choosing between the test proxies and the production proxies by
' Modo. Each query takes the same path. It checks rcVersion, clears the error and response fields,
' builds an AuthRequestType from cuit, rctoken and rcSign, and calls the service at the URL for
' that mode. It then publishes the response in a public field, passes any format errors to a
' CargarErrores2 routine, and optionally writes the response as XML to ArchivoXMLRecibido. Callers
' read the Boolean result together with strUltimoMensajeError, iUltimoNumeroError and the xrc/xrh
' response fields, and must set rctoken and rcSign before calling.
Imports WSAFIPFE.wa
Imports System.Xml
Imports QRCoder
Imports System.Web
Imports System.Net.Security
Imports System.Security.Cryptography.X509Certificates

Partial Public Class Factura

    ''' <summary>
    ''' Returns False at once for rcVersion 1 or 2 and sets only the message, so iUltimoNumeroError
    ''' and both response fields keep whatever an earlier call left in them. Any other value, such
    ''' as 0 or 3, goes on to the consultarTiposCategoriaReceptor query.
    ''' </summary>
    Function rcConsultarCategoriareceptor() As Boolean 'metodo no corresponde si la version es 1
        If Me.rcVersion = 1 Then
            Me.strUltimoMensajeError = "método no corresponde a remito harinero "
            Return False
        ElseIf Me.rcVersion = 2 Then
            Me.strUltimoMensajeError = "método no soportado en el servidor azucarero"
            Return False
        End If
        ' Error state is cleared only after the version check, which is why the early returns
        ' above leave the previous error number in place.
        Me.strUltimoMensajeError = ""
        Me.iUltimoNumeroError = 0
        Dim bolOK As Boolean = True 'boleano general
        Me.ircErrorItemCantidad = 0 'contador de items de errores

        ' Both response fields are cleared so that only the one for the current Modo gets filled;
        ' when the service call throws, both remain Nothing.
        Me.xrcRespuestaConsultarCategoriasReceptor = Nothing 'seteo el array de respuesta
        Me.xrcRealRespuestaConsultarCategoriasReceptor = Nothing
        Dim longCUIT As Int64



        '-------------preparo los datos---------------
        Dim iContadorIteradorDeLotes As Integer = 0
        ' An empty strCuit is rewritten to "0" on the object itself, a change that later calls
        ' also see. The next line converts it implicitly to Int64, and a non-numeric value would
        ' throw there, outside any Try, so that exception reaches the caller.
        If Me.strCuit = "" Then Me.strCuit = "0"
        longCUIT = Me.strCuit

        '-----------proceso el lote------------------
        If Me.Modo = modoFiscal.Test Then 'modo de prueba
            '=======punto de entrada a ws externo================
            Dim LoteAuthRequest As New rcAFIPTest.AuthRequestType
            ' An exception while filling the request is recorded as error 55 and clears bolOK,
            ' which skips the service call and the XML dump.
            Try
                LoteAuthRequest.cuitRepresentada = cuit
                LoteAuthRequest.token = Me.rctoken
                LoteAuthRequest.sign = Me.rcSign

            Catch xerror As Exception
                Me.iUltimoNumeroError = 55
                Me.strUltimoMensajeError = xerror.Message
                bolOK = False
            End Try
            If bolOK = True Then 'cargo los datos'
                Dim rcConsultarCategoriasReceptorReturn As rcAFIPTest.ConsultarCategoriasReceptorReturnType = Nothing

                ' Any exception from creating the client, attaching the proxy or calling the
                ' service is recorded as error 66 and makes the method return False.
                Try
                    ' Create a new Web service object
                    Dim rcService As New rcAFIPTest.RemCarneService
                    rcService.Url = Me.rcDireccionServicioTestURL
                    ' A proxy from proxydatos is attached only when ProxyUserName is non-empty;
                    ' otherwise the client keeps its default proxy settings.
                    If Me.ProxyUserName = "" Then
                    Else
                        rcService.Proxy = proxydatos()
                    End If
                    rcConsultarCategoriasReceptorReturn = rcService.consultarTiposCategoriaReceptor(LoteAuthRequest)
                    ' The response is published before it is checked, so callers can inspect it
                    ' even when it carries format errors.
                    Me.xrcRespuestaConsultarCategoriasReceptor = rcConsultarCategoriasReceptorReturn

                    If rcConsultarCategoriasReceptorReturn Is Nothing Then
                        bolOK = False
                    Else
                        ' Any non-Nothing response counts as success, even when
                        ' arrayErroresFormato is filled; those errors are loaded separately and do
                        ' not change the return value.
                        bolOK = True

                        'verifico errores
                        If Not rcConsultarCategoriasReceptorReturn.arrayErroresFormato Is Nothing Then
                            ' iContadorIteradorDeLotes is declared as 0 and never changed in this
                            ' method, so the loader always receives 0 here.
                            rcCargarErrores2(rcConsultarCategoriasReceptorReturn.arrayErroresFormato, iContadorIteradorDeLotes)
                        End If


                    End If

                Catch ex As Exception
                    Me.strUltimoMensajeError = ex.Message
                    Me.iUltimoNumeroError = 66
                    bolOK = False

                End Try

                'archivo si existe
                If Me.ArchivoXMLRecibido <> "" Then
                    ' The dump runs whenever ArchivoXMLRecibido is set, whatever bolOK is.
                    ' StreamWriter creates or overwrites the file, and a failure here only fills
                    ' strArchivoXMLError without touching the return value.
                    Try
                        'Esta ruta debe existir
                        Dim serializer As New Xml.Serialization.XmlSerializer(GetType(rcAFIPTest.ConsultarCategoriasReceptorReturnType))
                        ' Create an XML file to serialize the object's data into.
                        Dim objStreamWriter As New System.IO.StreamWriter(ArchivoXMLRecibido)
                        ' After a failed call the local response is still Nothing, so what gets
                        ' serialized is that Nothing value, not a previous response.
                        serializer.Serialize(objStreamWriter, rcConsultarCategoriasReceptorReturn)
                        objStreamWriter.Close()

                    Catch ex As Exception
                        Me.strArchivoXMLError = ex.Message
                    End Try
                End If

            End If

        Else 'Si es modo fiscal real 
            ' The production branch mirrors the test branch but uses the rcAFIP types,
            ' rcDireccionServicioURL, the xrcReal field and rcRealCargarErrores2; 55 and 66 mark
            ' the same steps as in the test branch.
            Dim rcLoteAuthRequest As New rcAFIP.AuthRequestType
            Try
                rcLoteAuthRequest.cuitRepresentada = cuit
                rcLoteAuthRequest.token = Me.rctoken
                rcLoteAuthRequest.sign = Me.rcSign

            Catch xerror As Exception
                Me.iUltimoNumeroError = 55
                Me.strUltimoMensajeError = xerror.Message
                bolOK = False
            End Try
            If bolOK = True Then 'cargo los datos'

                Dim rcRespuestaConsultarCategoriasReceptor As rcAFIP.ConsultarCategoriasReceptorReturnType = Nothing

                Try
                    Dim rcService As New rcAFIP.RemCarneService
                    rcService.Url = Me.rcDireccionServicioURL
                    If Me.ProxyUserName = "" Then
                    Else
                        rcService.Proxy = proxydatos()
                    End If
                    ' Only the URL and the proxy namespace differ from the test call, so both URL
                    ' fields must be configured for whichever Modo is used.
                    rcRespuestaConsultarCategoriasReceptor = rcService.consultarTiposCategoriaReceptor(rcLoteAuthRequest)

                    'copio a la gerarquia publica
                    Me.xrcRealRespuestaConsultarCategoriasReceptor = rcRespuestaConsultarCategoriasReceptor
                    ' A Nothing response is the only result that turns bolOK False here without an
                    ' exception, and in that case no error number or message is set.
                    If rcRespuestaConsultarCategoriasReceptor Is Nothing Then
                        bolOK = False
                    Else
                        bolOK = True

                        'verifico errores
                        If Not rcRespuestaConsultarCategoriasReceptor.arrayErroresFormato Is Nothing Then
                            rcRealCargarErrores2(rcRespuestaConsultarCategoriasReceptor.arrayErroresFormato, iContadorIteradorDeLotes)
                        End If

                    End If

                Catch ex As Exception
                    Me.strUltimoMensajeError = ex.Message
                    Me.iUltimoNumeroError = 66
                    bolOK = False
                End Try

                ' The serializer is built for the rcAFIP response type because XmlSerializer needs
                ' the exact runtime type of the object it writes.
                If Me.ArchivoXMLRecibido <> "" Then
                    Try
                        'Esta ruta debe existir
                        Dim serializer As New Xml.Serialization.XmlSerializer(GetType(rcAFIP.ConsultarCategoriasReceptorReturnType))
                        ' Create an XML file to serialize the object's data into.
                        Dim objStreamWriter As New System.IO.StreamWriter(ArchivoXMLRecibido)
                        serializer.Serialize(objStreamWriter, rcRespuestaConsultarCategoriasReceptor)
                        objStreamWriter.Close()

                    Catch ex As Exception
                        Me.strArchivoXMLError = ex.Message
                    End Try
                End If

            End If
        End If
        ' The result reflects only the request build and the service call; format errors and XML
        ' dump failures are reported through other fields.
        Return bolOK
    End Function



    ''' <summary>
    ''' Returns exactly what rcConsultarCategoriaTipoEstado returns, as does rcconsultarTipoEstado
    ''' below, so both spellings behave the same.
    ''' </summary>
    Function rcconsultarTiopEstado() As Boolean
        Return rcConsultarCategoriaTipoEstado()
    End Function

    ''' <summary>
    ''' Delegates without any added checks, so the version routing happens inside
    ''' rcConsultarCategoriaTipoEstado.
    ''' </summary>
    Function rcconsultarTipoEstado() As Boolean
        Return rcConsultarCategoriaTipoEstado()
    End Function


    Function rcConsultarCategoriaTipoEstado() As Boolean
        ' Unlike the other queries, rcVersion 1 is not rejected but redirected to
        ' rhconsultarTiposEstado, whose result is returned unchanged. Version 2 and all other
        ' values run consultarTiposEstado on RemCarneService below.
        If Me.rcVersion = 1 Then Return rhconsultarTiposEstado()
        Me.strUltimoMensajeError = ""
        Me.iUltimoNumeroError = 0
        Dim bolOK As Boolean = True 'boleano general
        Me.ircErrorItemCantidad = 0 'contador de items de errores

        ' Only the xrc state fields are cleared here; the xrh fields filled by the version-1 path
        ' keep their values from any earlier call.
        Me.xrcRespuestaConsultarTipoEstado = Nothing 'seteo el array de respuesta
        Me.xrcRealRespuestaConsultarTipoEstado = Nothing
        Dim longCUIT As Int64



        '-------------preparo los datos---------------
        Dim iContadorIteradorDeLotes As Integer = 0
        If Me.strCuit = "" Then Me.strCuit = "0"
        ' Same side effect as in the other queries: an empty strCuit becomes "0" on the object,
        ' and a non-numeric value throws before any Try.
        longCUIT = Me.strCuit

        '-----------proceso el lote------------------
        If Me.Modo = modoFiscal.Test Then 'modo de prueba
            '=======punto de entrada a ws externo================
            Dim LoteAuthRequest As New rcAFIPTest.AuthRequestType
            Try

                ' A failure here is recorded as error 55 and prevents the service from being
                ' called.
                LoteAuthRequest.cuitRepresentada = cuit
                LoteAuthRequest.token = Me.rctoken
                LoteAuthRequest.sign = Me.rcSign

            Catch xerror As Exception
                Me.iUltimoNumeroError = 55
                Me.strUltimoMensajeError = xerror.Message
                bolOK = False
            End Try
            If bolOK = True Then 'cargo los datos'
                Dim rcConsultarTiposEstadoReturn As rcAFIPTest.ConsultarTiposEstadoReturnType = Nothing

                Try
                    ' Create a new Web service object
                    Dim rcService As New rcAFIPTest.RemCarneService
                    rcService.Url = Me.rcDireccionServicioTestURL
                    If Me.ProxyUserName = "" Then
                    Else
                        rcService.Proxy = proxydatos()
                    End If
                    ' consultarTiposEstado takes only the auth request, so nothing from the
                    ' invoice data other than cuit, rctoken and rcSign reaches the service.
                    rcConsultarTiposEstadoReturn = rcService.consultarTiposEstado(LoteAuthRequest)
                    Me.xrcRespuestaConsultarTipoEstado = rcConsultarTiposEstadoReturn

                    ' A Nothing reply gives False without setting an error number, unlike an
                    ' exception, which records 66.
                    If rcConsultarTiposEstadoReturn Is Nothing Then
                        bolOK = False
                    Else
                        bolOK = True

                        'verifico errores
                        If Not rcConsultarTiposEstadoReturn.arrayErroresFormato Is Nothing Then
                            ' Format errors go to the test loader rcCargarErrores2 with counter 0
                            ' while bolOK stays True.
                            rcCargarErrores2(rcConsultarTiposEstadoReturn.arrayErroresFormato, iContadorIteradorDeLotes)
                        End If


                    End If

                Catch ex As Exception
                    Me.strUltimoMensajeError = ex.Message
                    Me.iUltimoNumeroError = 66
                    bolOK = False

                End Try

                'archivo si existe
                If Me.ArchivoXMLRecibido <> "" Then
                    ' The file is written even when the call failed, and its errors land only in
                    ' strArchivoXMLError.
                    Try
                        'Esta ruta debe existir
                        Dim serializer As New Xml.Serialization.XmlSerializer(GetType(rcAFIPTest.ConsultarTiposEstadoReturnType))
                        ' Create an XML file to serialize the object's data into.
                        Dim objStreamWriter As New System.IO.StreamWriter(ArchivoXMLRecibido)
                        serializer.Serialize(objStreamWriter, rcConsultarTiposEstadoReturn)
                        objStreamWriter.Close()

                    Catch ex As Exception
                        Me.strArchivoXMLError = ex.Message
                    End Try
                End If

            End If

        Else 'Si es modo fiscal real 

            ' From here on the flow uses the production types and rcDireccionServicioURL, with the
            ' same 55/66 numbering as the test branch.
            Dim rcLoteAuthRequest As New rcAFIP.AuthRequestType
            Try

                rcLoteAuthRequest.cuitRepresentada = cuit
                rcLoteAuthRequest.token = Me.rctoken
                rcLoteAuthRequest.sign = Me.rcSign

            Catch xerror As Exception
                Me.iUltimoNumeroError = 55
                Me.strUltimoMensajeError = xerror.Message
                bolOK = False
            End Try
            If bolOK = True Then 'cargo los datos'

                Dim rcRespuestaConsultarTipoEstado As rcAFIP.ConsultarTiposEstadoReturnType = Nothing

                Try
                    Dim rcService As New rcAFIP.RemCarneService
                    rcService.Url = Me.rcDireccionServicioURL
                    If Me.ProxyUserName = "" Then
                    Else
                        rcService.Proxy = proxydatos()
                    End If
                    rcRespuestaConsultarTipoEstado = rcService.consultarTiposEstado(rcLoteAuthRequest)

                    'copio a la gerarquia publica
                    Me.xrcRealRespuestaConsultarTipoEstado = rcRespuestaConsultarTipoEstado
                    If rcRespuestaConsultarTipoEstado Is Nothing Then
                        bolOK = False
                    Else
                        bolOK = True

                        'verifico errores
                        If Not rcRespuestaConsultarTipoEstado.arrayErroresFormato Is Nothing Then
                            ' rcRealCargarErrores2 receives the production error array; the test
                            ' loader cannot be reused here because the array types come from
                            ' different proxy namespaces.
                            rcRealCargarErrores2(rcRespuestaConsultarTipoEstado.arrayErroresFormato, iContadorIteradorDeLotes)
                        End If

                    End If

                Catch ex As Exception
                    Me.strUltimoMensajeError = ex.Message
                    Me.iUltimoNumeroError = 66
                    bolOK = False
                End Try

                ' The dump uses the production response type to match the object being serialized.
                If Me.ArchivoXMLRecibido <> "" Then
                    Try
                        'Esta ruta debe existir
                        Dim serializer As New Xml.Serialization.XmlSerializer(GetType(rcAFIP.ConsultarTiposEstadoReturnType))
                        ' Create an XML file to serialize the object's data into.
                        Dim objStreamWriter As New System.IO.StreamWriter(ArchivoXMLRecibido)
                        serializer.Serialize(objStreamWriter, rcRespuestaConsultarTipoEstado)
                        objStreamWriter.Close()

                    Catch ex As Exception
                        Me.strArchivoXMLError = ex.Message
                    End Try
                End If

            End If
        End If
        ' True means the request was built and a non-Nothing reply arrived; it does not mean the
        ' reply was free of format errors.
        Return bolOK
    End Function

    ' particular de remito harinero
    Friend Function rhconsultarTiposEstado() As Boolean
        ' Reached from rcConsultarCategoriaTipoEstado when rcVersion is 1. It calls
        ' RemHarinaService using the same rcDireccionServicio URLs and the same rctoken and
        ' rcSign, so those fields must suit that service before the call.
        Me.strUltimoMensajeError = ""
        Me.iUltimoNumeroError = 0
        Dim bolOK As Boolean = True 'boleano general
        Me.ircErrorItemCantidad = 0 'contador de items de errores

        ' Clears the xrh fields only, so after a version-1 call the xrc state fields still hold
        ' results from any earlier version-2 call.
        Me.xrhRespuestaConsultarTipoEstado = Nothing 'seteo el array de respuesta
        Me.xrhRealRespuestaConsultarTipoEstado = Nothing
        Dim longCUIT As Int64

        '-------------preparo los datos---------------
        Dim iContadorIteradorDeLotes As Integer = 0
        If Me.strCuit = "" Then Me.strCuit = "0"
        ' Same implicit conversion as in the other queries; an empty strCuit is first stored back
        ' as "0".
        longCUIT = Me.strCuit

        '-----------proceso el lote------------------
        If Me.Modo = modoFiscal.Test Then 'modo de prueba
            '=======punto de entrada a ws externo================
            Dim LoteAuthRequest As New rhAFIPTest.AuthRequestType
            Try

                ' Uses the rhAFIPTest request type, so these credentials are copied into a
                ' different proxy type from the one used by the rc queries.
                LoteAuthRequest.cuitRepresentada = cuit
                LoteAuthRequest.token = Me.rctoken
                LoteAuthRequest.sign = Me.rcSign

            Catch xerror As Exception
                Me.iUltimoNumeroError = 55
                Me.strUltimoMensajeError = xerror.Message
                bolOK = False
            End Try

            If bolOK = True Then  'cargo los datos'
                ' The reply type is ConsultarCodigoDescripcionStringReturnType, so the result
                ' stored for version 1 has a different shape from the version-2 state reply.
                Dim rhConsultarTiposEstadoReturn As rhAFIPTest.ConsultarCodigoDescripcionStringReturnType = Nothing

                Try
                    ' Create a new Web service object
                    Dim rhService As New rhAFIPTest.RemHarinaService
                    ' Reads the same test URL field as the RemCarneService queries; switching
                    ' versions does not switch URLs.
                    rhService.Url = Me.rcDireccionServicioTestURL
                    If Me.ProxyUserName = "" Then
                    Else
                        rhService.Proxy = proxydatos()
                    End If
                    rhConsultarTiposEstadoReturn = rhService.consultarTiposEstado(LoteAuthRequest)
                    ' The reply is stored in xrhRespuestaConsultarTipoEstado before it is checked,
                    ' so callers reading xrcRespuestaConsultarTipoEstado after a version-1 call
                    ' find Nothing there.
                    Me.xrhRespuestaConsultarTipoEstado = rhConsultarTiposEstadoReturn


                    If rhConsultarTiposEstadoReturn Is Nothing Then
                        bolOK = False
                    Else
                        bolOK = True
                        'verifico errores
                        If Not rhConsultarTiposEstadoReturn.arrayErroresFormato Is Nothing Then
                            ' Format errors go to rhCargarErrores2 with counter 0 and leave bolOK
                            ' True.
                            rhCargarErrores2(rhConsultarTiposEstadoReturn.arrayErroresFormato, iContadorIteradorDeLotes)
                        End If
                    End If

                Catch ex As Exception
                    Me.strUltimoMensajeError = ex.Message
                    Me.iUltimoNumeroError = 66
                    bolOK = False
                End Try

                'archivo si existe
                If Me.ArchivoXMLRecibido <> "" Then
                    ' The dump follows the same rule as the other queries: it is written whatever
                    ' the outcome, and its failures go only to strArchivoXMLError.
                    Try
                        'Esta ruta debe existir
                        Dim serializer As New Xml.Serialization.XmlSerializer(GetType(rhAFIPTest.ConsultarCodigoDescripcionStringReturnType))
                        ' Create an XML file to serialize the object's data into.
                        Dim objStreamWriter As New System.IO.StreamWriter(ArchivoXMLRecibido)
                        serializer.Serialize(objStreamWriter, rhConsultarTiposEstadoReturn)
                        objStreamWriter.Close()

                    Catch ex As Exception
                        Me.strArchivoXMLError = ex.Message

                    End Try
                End If

            End If

        Else 'Si es modo fiscal real 
            ' The production branch uses the rhAFIP types and rcDireccionServicioURL, with error
            ' numbers 55 and 66 as in the test branch.
            Dim rhLoteAuthRequest As New rhAFIP.AuthRequestType
            Try

                rhLoteAuthRequest.cuitRepresentada = cuit
                rhLoteAuthRequest.token = Me.rctoken
                rhLoteAuthRequest.sign = Me.rcSign

            Catch xerror As Exception
                Me.iUltimoNumeroError = 55
                Me.strUltimoMensajeError = xerror.Message
                bolOK = False
            End Try
            If bolOK = True Then 'cargo los datos'

                Dim rhRespuestaConsultarTipoEstado As rhAFIP.ConsultarCodigoDescripcionStringReturnType = Nothing

                Try
                    Dim rhService As New rhAFIP.RemHarinaService
                    rhService.Url = Me.rcDireccionServicioURL
                    If Me.ProxyUserName = "" Then
                    Else
                        rhService.Proxy = proxydatos()
                    End If
                    rhRespuestaConsultarTipoEstado = rhService.consultarTiposEstado(rhLoteAuthRequest)

                    'copio a la gerarquia publica
                    Me.xrhRealRespuestaConsultarTipoEstado = rhRespuestaConsultarTipoEstado
                    If rhRespuestaConsultarTipoEstado Is Nothing Then
                        bolOK = False
                    Else
                        bolOK = True

                        'verifico errores
                        If Not rhRespuestaConsultarTipoEstado.arrayErroresFormato Is Nothing Then
                            ' rhRealCargarErrores2 handles the production error array; the result
                            ' stays True when only format errors come back.
                            rhRealCargarErrores2(rhRespuestaConsultarTipoEstado.arrayErroresFormato, iContadorIteradorDeLotes)
                        End If


                    End If

                Catch ex As Exception
                    Me.strUltimoMensajeError = ex.Message
                    Me.iUltimoNumeroError = 66
                    bolOK = False
                End Try

                ' Serializes with the rhAFIP reply type to match the stored object.
                If Me.ArchivoXMLRecibido <> "" Then
                    Try
                        'Esta ruta debe existir
                        Dim serializer As New Xml.Serialization.XmlSerializer(GetType(rhAFIP.ConsultarCodigoDescripcionStringReturnType))
                        ' Create an XML file to serialize the object's data into.
                        Dim objStreamWriter As New System.IO.StreamWriter(ArchivoXMLRecibido)
                        serializer.Serialize(objStreamWriter, rhRespuestaConsultarTipoEstado)
                        objStreamWriter.Close()

                    Catch ex As Exception
                        Me.strArchivoXMLError = ex.Message
                    End Try
                End If

            End If
        End If
        ' Returned unchanged by rcConsultarCategoriaTipoEstado when it delegates here.
        Return bolOK
    End Function

    Function rcConsultarGrupoCarne() As Boolean 'metodo no corresponde si la version rh es 1
        ' Rejects rcVersion 1 and 2 with a message only; the error number and both group fields
        ' keep their earlier values. Other version values, such as 0 or 3, continue to
        ' consultarGruposCarne.
        If Me.rcVersion = 1 Then
            Me.strUltimoMensajeError = "método no corresponde a remito harinero "
            Return False
        ElseIf Me.rcVersion = 2 Then
            Me.strUltimoMensajeError = "método no soportado en el servidor azucarero"
            Return False
        End If
        Me.strUltimoMensajeError = ""
        Me.iUltimoNumeroError = 0
        Dim bolOK As Boolean = True 'boleano general
        Me.ircErrorItemCantidad = 0 'contador de items de errores

        ' Cleared after the version check, so only calls that pass it reset these fields.
        Me.xrcRespuestaConsultarGrupoCarne = Nothing 'seteo el array de respuesta
        Me.xrcRealRespuestaConsultarGrupoCarne = Nothing
        Dim longCUIT As Int64

        '-------------preparo los datos---------------
        Dim iContadorIteradorDeLotes As Integer = 0
        If Me.strCuit = "" Then Me.strCuit = "0"
        ' An empty strCuit is stored back as "0" before the implicit Int64 conversion, and a
        ' non-numeric value throws here, outside any Try.
        longCUIT = Me.strCuit

        '-----------proceso el lote------------------
        If Me.Modo = modoFiscal.Test Then 'modo de prueba
            '=======punto de entrada a ws externo================
            Dim LoteAuthRequest As New rcAFIPTest.AuthRequestType
            Try
                ' A failure here is recorded as error 55 and skips both the service call and the
                ' XML dump.
                LoteAuthRequest.cuitRepresentada = cuit
                LoteAuthRequest.token = Me.rctoken
                LoteAuthRequest.sign = Me.rcSign
            Catch xerror As Exception
                Me.iUltimoNumeroError = 55
                Me.strUltimoMensajeError = xerror.Message
                bolOK = False
            End Try

            If bolOK = True Then 'cargo los datos'
                Dim rcConsultarGrupoCarneReturn As rcAFIPTest.ConsultarGruposCarneReturnType = Nothing

                Try
                    Dim rcService As New rcAFIPTest.RemCarneService
                    rcService.Url = Me.rcDireccionServicioTestURL
                    If Me.ProxyUserName = "" Then
                    Else
                        rcService.Proxy = proxydatos()
                    End If
                    ' Uses the test URL and, when ProxyUserName is set, the proxy from proxydatos,
                    ' as the other test calls do.
                    rcConsultarGrupoCarneReturn = rcService.consultarGruposCarne(LoteAuthRequest)
                    Me.xrcRespuestaConsultarGrupoCarne = rcConsultarGrupoCarneReturn

                    ' A Nothing reply gives False with no error number; an exception gives 66.
                    If rcConsultarGrupoCarneReturn Is Nothing Then
                        bolOK = False
                    Else
                        bolOK = True

                        'verifico errores
                        If Not rcConsultarGrupoCarneReturn.arrayErroresFormato Is Nothing Then
                            ' Errors are loaded with counter 0, and the method still returns True.
                            rcCargarErrores2(rcConsultarGrupoCarneReturn.arrayErroresFormato, iContadorIteradorDeLotes)
                        End If

                    End If

                Catch ex As Exception
                    Me.strUltimoMensajeError = ex.Message
                    Me.iUltimoNumeroError = 66
                    bolOK = False
                End Try

                'archivo si existe
                If Me.ArchivoXMLRecibido <> "" Then
                    ' Written regardless of bolOK; a failure only fills strArchivoXMLError.
                    Try
                        'Esta ruta debe existir
                        Dim serializer As New Xml.Serialization.XmlSerializer(GetType(rcAFIPTest.ConsultarGruposCarneReturnType))
                        ' Create an XML file to serialize the object's data into.
                        Dim objStreamWriter As New System.IO.StreamWriter(ArchivoXMLRecibido)
                        serializer.Serialize(objStreamWriter, rcConsultarGrupoCarneReturn)
                        objStreamWriter.Close()
                    Catch ex As Exception
                        Me.strArchivoXMLError = ex.Message
                    End Try
                End If

            End If

        Else 'Si es modo fiscal real 

            ' Production path with the rcAFIP types and rcDireccionServicioURL.
            Dim rcLoteAuthRequest As New rcAFIP.AuthRequestType
            Try
                rcLoteAuthRequest.cuitRepresentada = cuit
                rcLoteAuthRequest.token = Me.rctoken
                rcLoteAuthRequest.sign = Me.rcSign
            Catch xerror As Exception
                Me.iUltimoNumeroError = 55
                Me.strUltimoMensajeError = xerror.Message
                bolOK = False
            End Try
            If bolOK = True Then 'cargo los datos'
                Dim rcRespuestaConsultarGrupoCarne As rcAFIP.ConsultarGruposCarneReturnType = Nothing

                Try
                    Dim rcService As New rcAFIP.RemCarneService
                    rcService.Url = Me.rcDireccionServicioURL
                    If Me.ProxyUserName = "" Then
                    Else
                        rcService.Proxy = proxydatos()
                    End If
                    rcRespuestaConsultarGrupoCarne = rcService.consultarGruposCarne(rcLoteAuthRequest)

                    'copio a la gerarquia publica
                    Me.xrcRealRespuestaConsultarGrupoCarne = rcRespuestaConsultarGrupoCarne
                    ' Unlike the other production branches, bolOK is not set to True here, but
                    ' this code runs only while bolOK is True, so the outcome is the same.
                    If rcRespuestaConsultarGrupoCarne Is Nothing Then
                        bolOK = False
                    Else
                        'verifico errores
                        If Not rcRespuestaConsultarGrupoCarne.arrayErroresFormato Is Nothing Then
                            rcRealCargarErrores2(rcRespuestaConsultarGrupoCarne.arrayErroresFormato, iContadorIteradorDeLotes)
                        End If

                    End If

                Catch ex As Exception
                    Me.strUltimoMensajeError = ex.Message
                    Me.iUltimoNumeroError = 66
                    bolOK = False
                End Try

                ' Serializes with the rcAFIP group reply type, which must match the stored object.
                If Me.ArchivoXMLRecibido <> "" Then
                    Try
                        'Esta ruta debe existir
                        Dim serializer As New Xml.Serialization.XmlSerializer(GetType(rcAFIP.ConsultarGruposCarneReturnType))
                        ' Create an XML file to serialize the object's data into.
                        Dim objStreamWriter As New System.IO.StreamWriter(ArchivoXMLRecibido)
                        serializer.Serialize(objStreamWriter, rcRespuestaConsultarGrupoCarne)
                        objStreamWriter.Close()

                    Catch ex As Exception
                        Me.strArchivoXMLError = ex.Message
                    End Try
                End If

            End If
        End If
        ' Reports only whether the request was built and a reply arrived; format errors and XML
        ' dump problems are read from the other fields.
        Return bolOK
    End Function


End Class
