' Wraps the LSP service queries consultarProvincias, consultarConceptosAvicola,
' consultarOperaciones and consultarCaracteresParticipante, plus the LUM query
' consultarLocalidadesPorProvincia, and stores each reply in a Factura field for the caller to
' read afterwards. Each query runs the same steps: it clears the last error and the stored
' replies, then copies cuit and that service's token and sign into an Auth object. It then calls
' the service through the test or production client chosen by Modo, loads any errores list from
' the reply, and, when a file name is set, writes the reply to ArchivoXMLRecibido. The production
' branch of lspConsultarConceptoAvicola is the one exception and never calls the service. The
' token and sign must already be held in lsptoken/lspSign or lumtoken/lumSign, because nothing
' here obtains them. Failures are reported through iUltimoNumeroError and strUltimoMensajeError,
' with 55 for a failure while filling Auth and 66 for a failure during the call.
Option Explicit On

Imports System.IO
Imports System.Xml


Imports System.Xml.XPath
Imports System.Xml.Serialization
Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Cryptography
Imports System.Net.Mail
Imports MySql.Data.MySqlClient

Partial Public Class Factura


    'seccion Proyecto LUM

    'proyecto LSP


    ''' <summary>
    ''' proyecto LSP
    ''' metodo  consultarProvincias
    ''' </summary>
    Public Function lspConsultarProvincia() As Boolean


        ' The error state is cleared on entry so that, after the call, strUltimoMensajeError and
        ' iUltimoNumeroError describe only this query; a fully successful call leaves them at ""
        ' and 0.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0

        Dim bReturn As Boolean = True
        ' The error item count is zeroed before any reply is read, so a reply without an errores
        ' list leaves it at 0 instead of the count from an earlier query.
        lspErrorItemCantidad = 0

        ' Both the test and the production reply fields are cleared, because only the one matching
        ' Modo is written below; the other stays Nothing for this call.
        xlspRespuestaconsultarProvincia = Nothing
        xlspRespuestaRealconsultarProvincia = Nothing

        Dim iIntentos As Integer = 0


        ' Modo selects the whole path: either the lspAFIPTest types with
        ' lspDireccionServicioTestURL and lspCargarErrores, or the lspAFIP types with
        ' lspDireccionServicioURL and lspCargarErroresReal. The two namespaces hold separate
        ' types, so an Auth or reply from one cannot be passed to the other.
        If Modo = modoFiscal.Test Then


            Dim auth As New lspAFIPTest.Auth
            'opcion test

            Try
                ' Filling Auth has its own Try, so a failure here is reported as error 55 and the
                ' If below skips the service call entirely.
                auth.cuit = cuit
                auth.token = lsptoken
                auth.sign = lspSign

            Catch ex As Exception

                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message

                bReturn = False

            End Try

            If bReturn Then


                Dim R As lspAFIPTest.ConsultarProvinciasRespuesta = Nothing

                Try

                    Dim w As New lspAFIPTest.LspService
                    ' A new client is built on every call, so a changed URL or proxy setting takes
                    ' effect on the next query without any reset.
                    w.Url = lspDireccionServicioTestURL

                    ' A proxy is assigned only when ProxyUserName is non-empty; with an empty name
                    ' the client keeps its default proxy behaviour.
                    If ProxyUserName = "" Then
                        'sin proxy
                    Else
                        w.Proxy = proxydatos()
                    End If

                    ' The reply is stored before it is checked, so a caller can still read a reply
                    ' that carries an errores list.
                    R = w.consultarProvincias(auth)

                    xlspRespuestaconsultarProvincia = R

                    ' The return value only tells whether a reply arrived: a non-null reply gives
                    ' True even when it carries errores, which are loaded from index 0 for the
                    ' caller to inspect.
                    If R Is Nothing Then
                        bReturn = False
                    Else
                        bReturn = True
                        If Not R.errores Is Nothing Then

                            lspCargarErrores(R.errores, 0)

                        End If

                    End If


                Catch ex As Exception

                    ' Any exception from the call or from loading the errors becomes error 66 with
                    ' its message. The reply field stays Nothing unless the reply had already been
                    ' stored.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66

                    bReturn = False
                End Try

                'opcion si hay archivo de salida
                If Not ArchivoXMLRecibido = "" Then
                    Try
                        Dim x As New System.Xml.Serialization.XmlSerializer(GetType(lspAFIPTest.ConsultarProvinciasRespuesta))
                        Using w As New StreamWriter(ArchivoXMLRecibido)

                            x.Serialize(w, R)

                        End Using
                    Catch ex As Exception
                        ' A write failure is kept apart in strArchivoXMLError and changes neither
                        ' bReturn nor iUltimoNumeroError, so a successful query still returns True
                        ' when the file cannot be written.
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If

        Else    'opcion produccion  
            ' The production branch mirrors the test branch step by step with the lspAFIP types,
            ' so a change to one branch usually needs the same change in the other.
            Dim auth As New lspAFIP.Auth

            Try
                auth.cuit = cuit
                auth.token = lsptoken
                auth.sign = lspSign

            Catch ex As Exception

                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message

                bReturn = False

            End Try

            If bReturn Then

                Dim R As lspAFIP.ConsultarProvinciasRespuesta = Nothing

                Try
                    Dim w As New lspAFIP.LspService
                    w.Url = lspDireccionServicioURL

                    If ProxyUserName = "" Then
                        'sin proxy
                    Else
                        w.Proxy = proxydatos()
                    End If

                    R = w.consultarProvincias(auth)

                    ' The production reply goes to the separate Real field, which is the one to
                    ' read when Modo is not Test.
                    xlspRespuestaRealconsultarProvincia = R

                    If R Is Nothing Then
                        bReturn = False
                    Else
                        bReturn = True
                        If Not R.errores Is Nothing Then

                            ' Production errors are loaded by lspCargarErroresReal because this
                            ' errores list has the lspAFIP type, not the test one.
                            lspCargarErroresReal(R.errores, 0)

                        End If
                    End If


                Catch ex As Exception

                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66

                    bReturn = False
                End Try

                'opcion si hay archivo de salida
                If Not ArchivoXMLRecibido = "" Then
                    Try
                        ' The serializer must be built for the production reply type to match this
                        ' R.
                        Dim x As New System.Xml.Serialization.XmlSerializer(GetType(lspAFIP.ConsultarProvinciasRespuesta))
                        Using w As New StreamWriter(ArchivoXMLRecibido)

                            x.Serialize(w, R)

                        End Using
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If
        End If

        Return bReturn
    End Function

    ''' <summary>
    '''  proyecto LSP metodo consultarConceptosAvicola()
    ''' </summary>
    ''' <remarks>se requiere un certificado que no se genero, igual va el metodo</remarks>
    Public Function lspConsultarConceptoAvicola() As Boolean


        ' Uses the same entry reset and test path as lspConsultarProvincia, but differs in
        ' production, where no service call is made.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0

        Dim bReturn As Boolean = True
        lspErrorItemCantidad = 0

        ' Only one reply field exists for this query, because the production branch below never
        ' fills a reply.
        xlsprespuestaConceptosAvicola = Nothing

        Dim iIntentos As Integer = 0


        If Modo = modoFiscal.Test Then

            Dim auth As New lspAFIPTest.Auth

            'opcion test

            Try
                auth.cuit = cuit
                auth.token = lsptoken
                auth.sign = lspSign

            Catch ex As Exception

                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message

                bReturn = False

            End Try

            If bReturn Then


                Dim R As lspAFIPTest.ConsultarConceptosAvicolaRespuesta = Nothing

                Try
                    Dim w As New lspAFIPTest.LspService
                    w.Url = lspDireccionServicioTestURL

                    If ProxyUserName = "" Then
                        'sin proxy
                    Else
                        w.Proxy = proxydatos()
                    End If

                    ' Like consultarProvincias, this operation takes only the Auth object and no
                    ' request.
                    R = w.consultarConceptosAvicola(auth)

                    xlsprespuestaConceptosAvicola = R

                    If R Is Nothing Then
                        bReturn = False
                    Else
                        bReturn = True
                        If Not R.errores Is Nothing Then

                            ' The test errors go through the same loader as the other LSP test
                            ' queries, from index 0.
                            lspCargarErrores(R.errores, 0)

                        End If
                    End If


                Catch ex As Exception

                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66

                    bReturn = False
                End Try

                'opcion si hay archivo de salida
                If Not ArchivoXMLRecibido = "" Then
                    Try
                        ' The serializer type must match the test reply type assigned to R above.
                        Dim x As New System.Xml.Serialization.XmlSerializer(GetType(lspAFIPTest.ConsultarConceptosAvicolaRespuesta))
                        Using w As New StreamWriter(ArchivoXMLRecibido)

                            x.Serialize(w, R)

                        End Using
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If

        Else    'opcion produccion  NO soportado en el servidor instalador
            ' In production no request is sent. The error number is set to 0, the notice goes to
            ' strUltimaRespuestaXML rather than strUltimoMensajeError, and bReturn keeps its
            ' initial True, so the caller sees success while xlsprespuestaConceptosAvicola stays
            ' Nothing.
            iUltimoNumeroError = 0
            strUltimaRespuestaXML = "modo no soporte en esta versión del instalador"

        End If

        Return bReturn
    End Function

    ''' <summary>
    '''  proyecto LSP metodo consultarOperaciones()
    ''' </summary>
    Public Function lspConsultarOperacion() As Boolean


        ' Follows the same sequence as lspConsultarProvincia; only the service operation, the
        ' reply types and the two reply fields differ.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0

        Dim bReturn As Boolean = True
        lspErrorItemCantidad = 0

        ' Cleared first so a failed call leaves Nothing rather than the previous reply.
        xlspRespuestaConsultarOperacion = Nothing
        xlspRespuestaRealConsultarOperacion = Nothing

        Dim iIntentos As Integer = 0


        If Modo = modoFiscal.Test Then

            Dim auth As New lspAFIPTest.Auth

            'opcion test

            Try
                auth.cuit = cuit
                auth.token = lsptoken
                auth.sign = lspSign

            Catch ex As Exception

                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message

                bReturn = False

            End Try

            ' The call is attempted only when the credentials were copied into Auth without error.
            If bReturn Then


                Dim R As lspAFIPTest.ConsultarOperacionesRespuesta = Nothing

                Try
                    Dim w As New lspAFIPTest.LspService
                    w.Url = lspDireccionServicioTestURL

                    If ProxyUserName = "" Then
                        'sin proxy
                    Else
                        w.Proxy = proxydatos()
                    End If

                    ' consultarOperaciones takes only the Auth object, with no request parameters.
                    R = w.consultarOperaciones(auth)

                    xlspRespuestaConsultarOperacion = R

                    If R Is Nothing Then
                        bReturn = False
                    Else
                        bReturn = True
                        If Not R.errores Is Nothing Then

                            ' Any errores are loaded from index 0 while the method still returns
                            ' True, because a reply did arrive.
                            lspCargarErrores(R.errores, 0)

                        End If
                    End If

                Catch ex As Exception

                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66

                    bReturn = False
                End Try

                'opcion si hay archivo de salida
                If Not ArchivoXMLRecibido = "" Then
                    Try
                        ' The serializer type must match the test reply type held in R.
                        Dim x As New System.Xml.Serialization.XmlSerializer(GetType(lspAFIPTest.ConsultarOperacionesRespuesta))
                        Using w As New StreamWriter(ArchivoXMLRecibido)

                            x.Serialize(w, R)

                        End Using
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If

        Else    'opcion produccion

            ' The production path uses lspAFIP types and lspDireccionServicioURL but the same
            ' lsptoken and lspSign credentials as the test path.
            Dim auth As New lspAFIP.Auth

            Try
                auth.cuit = cuit
                auth.token = lsptoken
                auth.sign = lspSign


            Catch ex As Exception

                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message

                bReturn = False

            End Try

            If bReturn Then

                Dim R As lspAFIP.ConsultarOperacionesRespuesta = Nothing

                Try
                    Dim w As New lspAFIP.LspService
                    w.Url = lspDireccionServicioURL

                    If ProxyUserName = "" Then
                        'sin proxy
                    Else
                        w.Proxy = proxydatos()
                    End If

                    R = w.consultarOperaciones(auth)

                    ' This production reply goes to xlspRespuestaRealConsultarOperacion, so
                    ' xlspRespuestaConsultarOperacion stays Nothing in this mode.
                    xlspRespuestaRealConsultarOperacion = R

                    If R Is Nothing Then
                        bReturn = False
                    Else
                        bReturn = True
                        If Not R.errores Is Nothing Then

                            ' Production errors go through lspCargarErroresReal to match the
                            ' lspAFIP errores type.
                            lspCargarErroresReal(R.errores, 0)

                        End If
                    End If
                Catch ex As Exception

                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66

                    bReturn = False

                End Try

                'opcion si hay archivo de salida
                If Not ArchivoXMLRecibido = "" Then
                    Try
                        ' The file receives the production reply, or Nothing if the call failed.
                        Dim x As New System.Xml.Serialization.XmlSerializer(GetType(lspAFIP.ConsultarOperacionesRespuesta))
                        Using w As New StreamWriter(ArchivoXMLRecibido)

                            x.Serialize(w, R)

                        End Using
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If
        End If
        'fin opcion produccion
        Return bReturn
    End Function

    ''' <summary>
    '''  proyecto LSP metodo consultarCaracteresParticipante()
    ''' </summary>
    Public Function lspConsultarCaracteresParticipante() As Boolean


        ' Follows the same sequence as the other LSP queries, with the
        ' consultarCaracteresParticipante operation and its own reply fields.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0

        Dim bReturn As Boolean = True
        lspErrorItemCantidad = 0

        ' The field names here read Consulta rather than Consultar, so any code reading these
        ' replies must use these names exactly.
        xlspRespuestaConsultaCaracteresParticipante = Nothing
        xlspRespuestaRealConsultaCaracteresParticipante = Nothing

        Dim iIntentos As Integer = 0


        If Modo = modoFiscal.Test Then

            Dim auth As New lspAFIPTest.Auth

            'opcion test

            Try
                auth.cuit = cuit
                auth.token = lsptoken
                auth.sign = lspSign


            Catch ex As Exception

                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message

                bReturn = False

            End Try

            If bReturn Then


                Dim R As lspAFIPTest.ConsultarCaracteresParticipanteRespuesta = Nothing

                Try
                    Dim w As New lspAFIPTest.LspService
                    w.Url = lspDireccionServicioTestURL

                    If ProxyUserName = "" Then
                        'sin proxy
                    Else
                        w.Proxy = proxydatos()
                    End If

                    ' The operation needs only Auth; its reply is stored before its errores are
                    ' examined.
                    R = w.consultarCaracteresParticipante(auth)

                    xlspRespuestaConsultaCaracteresParticipante = R

                    If R Is Nothing Then
                        bReturn = False
                    Else
                        bReturn = True
                        If Not R.errores Is Nothing Then

                            ' A reply carrying errores still yields True; the loaded error items
                            ' are the sign that the service rejected something.
                            lspCargarErrores(R.errores, 0)

                        End If
                    End If


                Catch ex As Exception

                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66

                    bReturn = False
                End Try

                'opcion si hay archivo de salida
                If Not ArchivoXMLRecibido = "" Then
                    Try
                        ' The serializer is created for the test reply type to match R.
                        Dim x As New System.Xml.Serialization.XmlSerializer(GetType(lspAFIPTest.ConsultarCaracteresParticipanteRespuesta))
                        Using w As New StreamWriter(ArchivoXMLRecibido)

                            x.Serialize(w, R)

                        End Using
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If

        Else    'opcion produccion

            ' The production branch repeats the test steps with the lspAFIP client and
            ' lspDireccionServicioURL.
            Dim auth As New lspAFIP.Auth


            Try
                auth.cuit = cuit
                auth.token = lsptoken
                auth.sign = lspSign


            Catch ex As Exception

                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message

                bReturn = False

            End Try

            If bReturn Then

                Dim R As lspAFIP.ConsultarCaracteresParticipanteRespuesta = Nothing

                Try
                    Dim w As New lspAFIP.LspService
                    w.Url = lspDireccionServicioURL

                    If ProxyUserName = "" Then
                        'sin proxy
                    Else
                        w.Proxy = proxydatos()
                    End If

                    R = w.consultarCaracteresParticipante(auth)

                    ' Read the Real field when Modo is not Test; the test field was cleared at
                    ' entry and stays Nothing.
                    xlspRespuestaRealConsultaCaracteresParticipante = R

                    If R Is Nothing Then
                        bReturn = False
                    Else
                        bReturn = True
                        If Not R.errores Is Nothing Then

                            lspCargarErroresReal(R.errores, 0)

                        End If
                    End If

                Catch ex As Exception

                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66

                    bReturn = False
                End Try

                'opcion si hay archivo de salida
                If Not ArchivoXMLRecibido = "" Then
                    Try
                        ' The serializer is built for the production reply type to match R.
                        Dim x As New System.Xml.Serialization.XmlSerializer(GetType(lspAFIP.ConsultarCaracteresParticipanteRespuesta))
                        Using w As New StreamWriter(ArchivoXMLRecibido)

                            x.Serialize(w, R)

                        End Using
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If
        End If
        'fin opcion produccion
        Return bReturn
    End Function

    ''' <summary>
    ''' este metodo utiliza el proyecto LumService
    ''' no es conveniente agregarle la correspondiente enumeracion pues es un problema para mantener las versiones (por ahora)
    ''' </summary>
    ''' <param name="nProvincia">es el codigo entre 1 y 24 para las provincias argentinas</param>
    Public Function lumConsultarLocalidad(nProvincia As Integer) As Boolean


        ' Follows the LSP pattern against the LUM service, with its own credentials (lumtoken,
        ' lumSign), its own counter and its own error loaders; the LSP token and sign are not
        ' used.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0

        Dim bReturn As Boolean = True
        ' Only the LUM counter is reset; lspErrorItemCantidad keeps whatever the last LSP query
        ' left in it.
        lumErrorItemCantidad = 0

        xlumRespuestaConsultarLocalidad = Nothing
        xlumRespuestaConsultarLocalidadReal = Nothing

        Dim iIntentos As Integer = 0


        If Modo = modoFiscal.Test Then

            Dim auth As New lumAFIPTest.Auth

            'opcion test

            Try
                auth.cuit = cuit
                auth.token = lumtoken
                auth.sign = lumSign

            Catch ex As Exception

                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message

                bReturn = False

            End Try

            If bReturn Then

                ' Unlike the LSP queries, this operation needs a request object besides Auth, and
                ' it is created before the Try.
                Dim solicitud As New lumAFIPTest.ConsultarLocalidadesPorProvinciaSolicitud
                Dim R As lumAFIPTest.ConsultarLocalidadesPorProvinciaRespuesta = Nothing

                Try
                    Dim w As New lumAFIPTest.LumService
                    w.Url = lumDireccionServicioTestURL

                    If ProxyUserName = "" Then
                        'sin proxy
                    Else
                        w.Proxy = proxydatos()
                    End If

                    ' nProvincia is copied into codProvincia as given, with no range check here,
                    ' so any value the caller passes is sent to the service unchanged.
                    solicitud.codProvincia = nProvincia
                    R = w.consultarLocalidadesPorProvincia(auth, solicitud)

                    xlumRespuestaConsultarLocalidad = R

                    If R Is Nothing Then
                        bReturn = False
                    Else
                        bReturn = True
                        If Not R.errores Is Nothing Then

                            ' Test errors for LUM go through lumCargarErrores, which is separate
                            ' from the LSP loaders and works with lumErrorItemCantidad.
                            lumCargarErrores(R.errores, 0)

                        End If
                    End If


                Catch ex As Exception

                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66

                    bReturn = False
                End Try

                'opcion si hay archivo de salida
                If Not ArchivoXMLRecibido = "" Then
                    Try
                        ' The serializer must use the lumAFIPTest reply type, matching R.
                        Dim x As New System.Xml.Serialization.XmlSerializer(GetType(lumAFIPTest.ConsultarLocalidadesPorProvinciaRespuesta))
                        Using w As New StreamWriter(ArchivoXMLRecibido)

                            x.Serialize(w, R)

                        End Using
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If

        Else    'opcion produccion  

            ' Production credentials come from the same lumtoken and lumSign as in test; only the
            ' Auth type and the URL change.
            Dim auth As New lumAFIP.Auth
            Try
                auth.cuit = cuit
                auth.token = lumtoken
                auth.sign = lumSign

            Catch ex As Exception

                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message

                bReturn = False

            End Try


            ' Both the reply and the request use lumAFIP types, matching the production client and
            ' lumCargarErroresReal below.
            Dim R As lumAFIP.ConsultarLocalidadesPorProvinciaRespuesta = Nothing

            Dim solicitud As New lumAFIP.ConsultarLocalidadesPorProvinciaSolicitud
            Try
                Dim w As New lumAFIP.LumService
                w.Url = lumDireccionServicioURL

                If ProxyUserName = "" Then
                    'sin proxy
                Else
                    w.Proxy = proxydatos()
                End If


                ' The province code is passed exactly as the caller gave it, the same as in the
                ' test branch.
                solicitud.codProvincia = nProvincia


                R = w.consultarLocalidadesPorProvincia(auth, solicitud)

                ' The production reply goes to xlumRespuestaConsultarLocalidadReal, while
                ' xlumRespuestaConsultarLocalidad stays Nothing after the clearing at entry.
                xlumRespuestaConsultarLocalidadReal = R

                If R Is Nothing Then
                    bReturn = False
                Else
                    bReturn = True
                    If Not R.errores Is Nothing Then

                        ' Production errors are loaded by lumCargarErroresReal starting at index
                        ' 0.
                        lumCargarErroresReal(R.errores, 0)

                    End If
                End If

            Catch ex As Exception

                strUltimoMensajeError = ex.Message
                iUltimoNumeroError = 66

                bReturn = False
            End Try

            'opcion si hay archivo de salida
            If Not ArchivoXMLRecibido = "" Then
                Try
                    ' The file receives the production reply, or Nothing after a failed call; a
                    ' write error only sets strArchivoXMLError.
                    Dim x As New System.Xml.Serialization.XmlSerializer(GetType(lumAFIP.ConsultarLocalidadesPorProvinciaRespuesta))
                    Using w As New StreamWriter(ArchivoXMLRecibido)

                        x.Serialize(w, R)

                    End Using
                Catch ex As Exception
                    strArchivoXMLError = ex.Message
                End Try
            End If
        End If
        'fin opcion produccion
        Return bReturn
    End Function

End Class
