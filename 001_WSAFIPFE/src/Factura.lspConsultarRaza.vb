' Queries five catalogues from two remote services through generated SOAP client proxies: four
' methods call consultarRazas, consultarCortes, consultarGastos and consultarTributos on the lsp
' service, and one calls consultarOtrosImpuestos on the lum service. Every method follows the same
' path. It clears the last error and its stored responses, then builds an Auth from the cuit field
' and its service's token and sign fields. It picks the test or production proxy and URL from
' Modo, routes through proxydatos when ProxyUserName is set, calls the service, keeps the response
' in a field and passes any errores to the matching error loader. When ArchivoXMLRecibido names a
' file, the response is then also written there as XML, and write failures go to
' strArchivoXMLError. The methods share strUltimoMensajeError and iUltimoNumeroError with the rest
' of Factura, and the token and sign fields are read as they stand, so they need values before any
' call.
Imports System.Xml.Serialization
Imports System.IO
Imports System.Web
Imports System.Security.Cryptography.X509Certificates
Imports System.ServiceModel
Imports System.ServiceModel.Description

Imports MySql.Data.Common
Imports MySql.Data
Imports MySql.Data.MySqlClient

Imports System.Web.Mail
Imports System.Drawing.Imaging

Partial Public Class Factura



    ''' <summary>
    ''' Returns True whenever the service answers with a non-null response, even when that response
    ''' carries errores, so callers have to look at the loaded errors as well as the Boolean. False
    ''' has three causes: the Auth could not be built (iUltimoNumeroError 55), the call threw (66),
    ''' or the call returned Nothing, which sets no number at all.
    ''' </summary>
    Public Function lspConsultarRaza() As Boolean
        ' Both error fields are cleared first so that after the call they describe only this query
        ' and never a message left by an earlier method.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim iReturn As Boolean = True

        ' Reset before the call so an error count from a previous lsp query does not carry over
        ' into this one.
        lspErrorItemCantidad = 0
        ' Both the test and the production response fields are cleared, so after the call at most
        ' one of them holds a value: the one that matches Modo.
        xlspRespuestaConsultaRazasRespuesta = Nothing
        xlspRespuestaRealConsultaRazasRespuesta = Nothing

        Dim iIntentos As Integer = 0

        ' Modo selects the whole branch: Test uses the lspAFIPTest proxy types with
        ' lspDireccionServicioTestURL, and any other value uses lspAFIP with
        ' lspDireccionServicioURL. The two proxies are distinct generated types, so each branch
        ' needs its own Auth, service, response type and error loader.
        If Modo = modoFiscal.Test Then
            Dim loAuth As New lspAFIPTest.Auth
            Try
                ' If cuit holds text that is not a number, CType throws. For example "abc" fails,
                ' while "12345" becomes 12345. That exception is what sends the method to error 55
                ' and skips the service call.
                loAuth.cuit = CType(cuit, Long)
                loAuth.token = lsptoken
                loAuth.sign = lspSign
            Catch loEx As Exception
                'No null
                iUltimoNumeroError = 55
                strUltimoMensajeError = loEx.Message
                iReturn = False
            End Try

            ' The service is contacted only when the Auth was built without an exception;
            ' otherwise the method drops straight to its Return with False.
            If iReturn = True Then
                Dim loServicio As lspAFIPTest.LspService
                Dim loRespuesta As lspAFIPTest.ConsultarRazasRespuesta = Nothing
                Try
                    loServicio = New lspAFIPTest.LspService
                    ' The URL is read from the field on every call, so a changed address takes
                    ' effect on the next query without rebuilding anything.
                    loServicio.Url = lspDireccionServicioTestURL

                    ' With an empty ProxyUserName the client keeps its default proxy settings;
                    ' with a name set, the proxy object returned by proxydatos is used instead.
                    If ProxyUserName = "" Then
                        'Por ahora xq no estoy ejecutandolo en la sucursal
                    Else
                        loServicio.Proxy = proxydatos()
                    End If

                    ' The call is synchronous and blocks until the service answers or the client
                    ' gives up; network, SOAP and timeout exceptions all end in the Catch below as
                    ' error 66.
                    loRespuesta = loServicio.consultarRazas(loAuth)
                    ' The response is stored before it is checked, so an answer that carries only
                    ' errores stays reachable through this field after the method returns.
                    xlspRespuestaConsultaRazasRespuesta = loRespuesta

                    ' A Nothing response counts as failure but sets no error number or message, so
                    ' the caller sees False with iUltimoNumeroError still 0 and an empty message.
                    If loRespuesta Is Nothing Then
                        iReturn = False
                    Else
                        iReturn = True

                        ' Errors reported by the service are handed to the test-type loader with 0
                        ' as the second argument; they do not turn the result to False.
                        If loRespuesta.errores IsNot Nothing Then
                            'Hubieron errores
                            lspCargarErrores(loRespuesta.errores, 0)
                        Else
                            'No hubo errores
                        End If

                    End If

                Catch loEx As Exception
                    ' Error 66 marks a failure during the call or while reading its response, as
                    ' opposed to 55 for a failure while building Auth. The text comes straight
                    ' from the exception.
                    strUltimoMensajeError = loEx.Message
                    iUltimoNumeroError = 66
                    iReturn = False
                End Try

                ' The XML copy sits outside the Try above, so it is attempted whether or not the
                ' call succeeded; an empty ArchivoXMLRecibido turns it off.
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim x As XmlSerializer
                        ' The serializer is built for the test response type so that it matches
                        ' the object held in loRespuesta in this branch.
                        x = New XmlSerializer(GetType(lspAFIPTest.ConsultarRazasRespuesta))
                        Dim writer As StreamWriter

                        ' A StreamWriter opened with only a path overwrites any existing file, so
                        ' the file keeps just the latest response received.
                        writer = New StreamWriter(ArchivoXMLRecibido)

                        'Serializacion
                        x.Serialize(writer, loRespuesta)
                        writer.Close()
                    Catch loEx As Exception
                        ' A failure while writing the file is kept only in strArchivoXMLError and
                        ' leaves the return value and the main error fields untouched.
                        strArchivoXMLError = loEx.Message
                    End Try
                End If

            End If

        Else
            ' In the production branch the steps are the same as in the test branch, but they use
            ' the lspAFIP types.
            Dim loAuth As New lspAFIP.Auth
            Try
                loAuth.cuit = CType(cuit, Long)
                loAuth.token = lsptoken
                loAuth.sign = lspSign
            Catch loEx As Exception
                'No null
                iUltimoNumeroError = 55
                strUltimoMensajeError = loEx.Message
                iReturn = False
            End Try

            If iReturn = True Then
                Dim loServicio As lspAFIP.LspService
                Dim loRespuesta As lspAFIP.ConsultarRazasRespuesta = Nothing
                Try
                    loServicio = New lspAFIP.LspService
                    ' lspDireccionServicioURL is the production address; it is used for every Modo
                    ' value other than Test.
                    loServicio.Url = lspDireccionServicioURL

                    If ProxyUserName = "" Then
                        'Por ahora xq no estoy ejecutandolo en la sucursal
                    Else
                        loServicio.Proxy = proxydatos()
                    End If

                    loRespuesta = loServicio.consultarRazas(loAuth)
                    ' The production answer goes into the field with Real in its name; the test
                    ' field stays Nothing because it was cleared at the start.
                    xlspRespuestaRealConsultaRazasRespuesta = loRespuesta

                    If loRespuesta Is Nothing Then
                        iReturn = False
                    Else
                        iReturn = True

                        ' Production errores belong to the lspAFIP types, so they go to
                        ' lspCargarErroresReal rather than the loader used in the test branch.
                        If loRespuesta.errores IsNot Nothing Then
                            'Hubieron errores
                            lspCargarErroresReal(loRespuesta.errores, 0)
                        Else
                            'No hubo errores
                        End If

                    End If

                Catch loEx As Exception
                    strUltimoMensajeError = loEx.Message
                    iUltimoNumeroError = 66
                    iReturn = False
                End Try

                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim x As XmlSerializer
                        ' The serializer type matches the lspAFIP response here; the test type
                        ' would not describe this object.
                        x = New XmlSerializer(GetType(lspAFIP.ConsultarRazasRespuesta))
                        Dim writer As StreamWriter

                        writer = New StreamWriter(ArchivoXMLRecibido)

                        'Serializacion
                        x.Serialize(writer, loRespuesta)
                        writer.Close()
                    Catch loEx As Exception
                        strArchivoXMLError = loEx.Message
                    End Try
                End If


            End If
        End If

        ' iReturn reflects only the Auth and the service call; the outcome of the XML copy never
        ' reaches it.
        Return iReturn

    End Function


    ''' <summary>
    ''' Works like lspConsultarRaza but calls consultarCortes and keeps the answer in the Cortes
    ''' response fields. The True/False rules and the 55/66 error numbers are the same.
    ''' </summary>
    Public Function lspConsultarCorte() As Boolean
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim iReturn As Boolean = True

        lspErrorItemCantidad = 0
        ' Clearing both Cortes fields means a caller reading the field that does not match Modo
        ' always finds Nothing.
        xlspRespuestaConsultaCortesRespuesta = Nothing
        xlspRespuestaRealConsultaCortesRespuesta = Nothing

        Dim iIntentos As Integer = 0

        ' Test mode takes the lspAFIPTest proxy and its test URL; every other mode takes the
        ' production proxy.
        If Modo = modoFiscal.Test Then
            Dim loAuth As New lspAFIPTest.Auth
            Try
                ' A cuit that cannot become a Long throws here and stops the query before any
                ' network traffic, with error 55.
                loAuth.cuit = CType(cuit, Long)
                loAuth.token = lsptoken
                loAuth.sign = lspSign
            Catch loEx As Exception
                'No null
                iUltimoNumeroError = 55
                strUltimoMensajeError = loEx.Message
                iReturn = False
            End Try

            If iReturn = True Then
                Dim loServicio As lspAFIPTest.LspService
                Dim loRespuesta As lspAFIPTest.ConsultarCortesRespuesta = Nothing
                Try
                    loServicio = New lspAFIPTest.LspService
                    loServicio.Url = lspDireccionServicioTestURL

                    If ProxyUserName = "" Then
                        'Por ahora xq no estoy ejecutandolo en la sucursal
                    Else
                        loServicio.Proxy = proxydatos()
                    End If

                    ' The blocking consultarCortes call sends only the Auth. Its exceptions are
                    ' caught below and recorded as error 66.
                    loRespuesta = loServicio.consultarCortes(loAuth)
                    xlspRespuestaConsultaCortesRespuesta = loRespuesta

                    If loRespuesta Is Nothing Then
                        iReturn = False
                    Else
                        iReturn = True

                        ' Returned errores are loaded with the test-type loader, while the method
                        ' still reports True because a response arrived.
                        If loRespuesta.errores IsNot Nothing Then
                            'Hubieron errores
                            lspCargarErrores(loRespuesta.errores, 0)
                        Else
                            'No hubo errores
                        End If

                    End If

                Catch loEx As Exception
                    strUltimoMensajeError = loEx.Message
                    iUltimoNumeroError = 66
                    iReturn = False
                End Try

                ' The response is written to the file even after a failed call, since this block
                ' runs after the Try regardless of iReturn.
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim x As XmlSerializer
                        x = New XmlSerializer(GetType(lspAFIPTest.ConsultarCortesRespuesta))
                        Dim writer As StreamWriter

                        writer = New StreamWriter(ArchivoXMLRecibido)

                        'Serializacion
                        x.Serialize(writer, loRespuesta)
                        writer.Close()
                    Catch loEx As Exception
                        ' File errors stay separate from the service result so that a failed dump
                        ' cannot hide a successful query.
                        strArchivoXMLError = loEx.Message
                    End Try
                End If

            End If

        Else
            Dim loAuth As New lspAFIP.Auth
            Try
                ' Building the production Auth can fail the same way as in the test branch, and it
                ' is reported with the same error 55.
                loAuth.cuit = CType(cuit, Long)
                loAuth.token = lsptoken
                loAuth.sign = lspSign
            Catch loEx As Exception
                'No null
                iUltimoNumeroError = 55
                strUltimoMensajeError = loEx.Message
                iReturn = False
            End Try

            If iReturn = True Then
                Dim loServicio As lspAFIP.LspService
                Dim loRespuesta As lspAFIP.ConsultarCortesRespuesta = Nothing
                Try
                    loServicio = New lspAFIP.LspService
                    loServicio.Url = lspDireccionServicioURL

                    If ProxyUserName = "" Then
                        'Por ahora xq no estoy ejecutandolo en la sucursal
                    Else
                        loServicio.Proxy = proxydatos()
                    End If

                    loRespuesta = loServicio.consultarCortes(loAuth)
                    ' The production response lands in the Real Cortes field, the only one of the
                    ' pair that can be non-null in this branch.
                    xlspRespuestaRealConsultaCortesRespuesta = loRespuesta

                    If loRespuesta Is Nothing Then
                        iReturn = False
                    Else
                        iReturn = True

                        ' The lspAFIP error list is handed to lspCargarErroresReal with 0 as the
                        ' second argument, as in every lsp query here.
                        If loRespuesta.errores IsNot Nothing Then
                            'Hubieron errores
                            lspCargarErroresReal(loRespuesta.errores, 0)
                        Else
                            'No hubo errores
                        End If

                    End If

                Catch loEx As Exception
                    strUltimoMensajeError = loEx.Message
                    iUltimoNumeroError = 66
                    iReturn = False
                End Try

                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim x As XmlSerializer
                        x = New XmlSerializer(GetType(lspAFIP.ConsultarCortesRespuesta))
                        Dim writer As StreamWriter

                        writer = New StreamWriter(ArchivoXMLRecibido)

                        'Serializacion
                        x.Serialize(writer, loRespuesta)
                        writer.Close()
                    Catch loEx As Exception
                        strArchivoXMLError = loEx.Message
                    End Try
                End If


            End If
        End If

        ' False here means either error 55, error 66, or a Nothing response with no error number
        ' set.
        Return iReturn

    End Function


    ''' <summary>
    ''' Works like the other lsp queries but calls consultarGastos and keeps the answer in the
    ''' Gastos response fields, with the same result and error-number rules.
    ''' </summary>
    Public Function lspConsultarGasto() As Boolean
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim iReturn As Boolean = True

        ' The shared lsp error counter is reset here as well, so it reflects only whichever lsp
        ' query ran last.
        lspErrorItemCantidad = 0
        xlspRespuestaConsultaGastosRespuesta = Nothing
        xlspRespuestaRealConsultaGastosRespuesta = Nothing
        Dim iIntentos As Integer = 0

        ' The branch is chosen once from Modo; nothing in the method switches between test and
        ' production after this point.
        If Modo = modoFiscal.Test Then
            Dim loAuth As New lspAFIPTest.Auth
            Try
                ' Token and sign come from the lsp credential fields shared by all four lsp
                ' queries, so they serve for this call too.
                loAuth.cuit = CType(cuit, Long)
                loAuth.token = lsptoken
                loAuth.sign = lspSign
            Catch loEx As Exception
                'No null
                iUltimoNumeroError = 55
                strUltimoMensajeError = loEx.Message
                iReturn = False
            End Try

            If iReturn = True Then
                Dim loServicio As lspAFIPTest.LspService
                Dim loRespuesta As lspAFIPTest.ConsultarGastosRespuesta = Nothing
                Try
                    loServicio = New lspAFIPTest.LspService
                    loServicio.Url = lspDireccionServicioTestURL

                    If ProxyUserName = "" Then
                        'Por ahora xq no estoy ejecutandolo en la sucursal
                    Else
                        loServicio.Proxy = proxydatos()
                    End If

                    ' consultarGastos receives only the Auth; any failure on the wire becomes
                    ' error 66 in the Catch below.
                    loRespuesta = loServicio.consultarGastos(loAuth)
                    xlspRespuestaConsultaGastosRespuesta = loRespuesta

                    If loRespuesta Is Nothing Then
                        iReturn = False
                    Else
                        iReturn = True

                        ' A response with errores still counts as success; the errors are only
                        ' loaded for the caller to inspect.
                        If loRespuesta.errores IsNot Nothing Then
                            'Hubieron errores
                            lspCargarErrores(loRespuesta.errores, 0)
                        Else
                            'No hubo errores
                        End If

                    End If

                Catch loEx As Exception
                    strUltimoMensajeError = loEx.Message
                    iUltimoNumeroError = 66
                    iReturn = False
                End Try

                ' An empty ArchivoXMLRecibido skips the dump entirely, and then strArchivoXMLError
                ' is left as it was.
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim x As XmlSerializer
                        x = New XmlSerializer(GetType(lspAFIPTest.ConsultarGastosRespuesta))
                        Dim writer As StreamWriter

                        writer = New StreamWriter(ArchivoXMLRecibido)

                        'Serializacion
                        x.Serialize(writer, loRespuesta)
                        writer.Close()
                    Catch loEx As Exception
                        ' Only the exception message is kept, and a partly written file may remain
                        ' on disk.
                        strArchivoXMLError = loEx.Message
                    End Try
                End If

            End If

        Else
            Dim loAuth As New lspAFIP.Auth
            Try
                loAuth.cuit = CType(cuit, Long)
                loAuth.token = lsptoken
                loAuth.sign = lspSign
            Catch loEx As Exception
                'No null
                iUltimoNumeroError = 55
                strUltimoMensajeError = loEx.Message
                iReturn = False
            End Try

            If iReturn = True Then
                Dim loServicio As lspAFIP.LspService
                Dim loRespuesta As lspAFIP.ConsultarGastosRespuesta = Nothing
                Try
                    loServicio = New lspAFIP.LspService
                    ' The production address is taken fresh on each call, as in the test branch.
                    loServicio.Url = lspDireccionServicioURL

                    If ProxyUserName = "" Then
                        'Por ahora xq no estoy ejecutandolo en la sucursal
                    Else
                        loServicio.Proxy = proxydatos()
                    End If

                    loRespuesta = loServicio.consultarGastos(loAuth)
                    xlspRespuestaRealConsultaGastosRespuesta = loRespuesta

                    If loRespuesta Is Nothing Then
                        ' A Nothing production response gives False without touching
                        ' iUltimoNumeroError, which stays at the 0 set on entry.
                        iReturn = False
                    Else
                        iReturn = True

                        If loRespuesta.errores IsNot Nothing Then
                            'Hubieron errores
                            lspCargarErroresReal(loRespuesta.errores, 0)
                        Else
                            'No hubo errores
                        End If

                    End If

                Catch loEx As Exception
                    strUltimoMensajeError = loEx.Message
                    iUltimoNumeroError = 66
                    iReturn = False
                End Try

                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim x As XmlSerializer
                        ' The serializer type matches the production Gastos response held in
                        ' loRespuesta here.
                        x = New XmlSerializer(GetType(lspAFIP.ConsultarGastosRespuesta))
                        Dim writer As StreamWriter

                        writer = New StreamWriter(ArchivoXMLRecibido)

                        'Serializacion
                        x.Serialize(writer, loRespuesta)
                        writer.Close()
                    Catch loEx As Exception
                        strArchivoXMLError = loEx.Message
                    End Try
                End If

            End If
        End If

        ' iReturn carries only the outcome of the Auth and the service call back to the caller.
        Return iReturn

    End Function


    ''' <summary>
    ''' Works like the other lsp queries but calls consultarTributos; its answer goes to the Tributo
    ''' response fields under the same True/False and 55/66 rules.
    ''' </summary>
    Public Function lspConsultarTributo() As Boolean
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim iReturn As Boolean = True

        lspErrorItemCantidad = 0
        ' The test and production Tributo fields are both cleared, so only the one filled below
        ' can be non-null afterwards.
        xlspRespuestaConsultaTributoRespuesta = Nothing
        xlspRespuestaRealConsultaTributoRespuesta = Nothing

        Dim iIntentos As Integer = 0

        ' Test mode uses lspAFIPTest and its test address; the Else branch mirrors it with the
        ' production types.
        If Modo = modoFiscal.Test Then
            Dim loAuth As New lspAFIPTest.Auth
            Try
                loAuth.cuit = CType(cuit, Long)
                loAuth.token = lsptoken
                loAuth.sign = lspSign
            Catch loEx As Exception
                'No null
                iUltimoNumeroError = 55
                strUltimoMensajeError = loEx.Message
                iReturn = False
            End Try

            If iReturn = True Then
                Dim loServicio As lspAFIPTest.LspService
                Dim loRespuesta As lspAFIPTest.ConsultarTributosRespuesta = Nothing
                Try
                    loServicio = New lspAFIPTest.LspService
                    loServicio.Url = lspDireccionServicioTestURL

                    If ProxyUserName = "" Then
                        'Por ahora xq no estoy ejecutandolo en la sucursal
                    Else
                        loServicio.Proxy = proxydatos()
                    End If

                    ' The synchronous consultarTributos call sends the same Auth as the other lsp
                    ' queries.
                    loRespuesta = loServicio.consultarTributos(loAuth)
                    xlspRespuestaConsultaTributoRespuesta = loRespuesta

                    If loRespuesta Is Nothing Then
                        iReturn = False
                    Else
                        iReturn = True

                        ' Errors from the test service go to lspCargarErrores and leave the result
                        ' True.
                        If loRespuesta.errores IsNot Nothing Then
                            'Hubieron errores
                            lspCargarErrores(loRespuesta.errores, 0)
                        Else
                            'No hubo errores
                        End If

                    End If

                Catch loEx As Exception
                    strUltimoMensajeError = loEx.Message
                    iUltimoNumeroError = 66
                    iReturn = False
                End Try

                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim x As XmlSerializer
                        ' The serializer is built for the test Tributos response to match
                        ' loRespuesta in this branch.
                        x = New XmlSerializer(GetType(lspAFIPTest.ConsultarTributosRespuesta))
                        Dim writer As StreamWriter

                        writer = New StreamWriter(ArchivoXMLRecibido)

                        'Serializacion
                        x.Serialize(writer, loRespuesta)
                        writer.Close()
                    Catch loEx As Exception
                        strArchivoXMLError = loEx.Message
                    End Try
                End If

            End If

        Else
            Dim loAuth As New lspAFIP.Auth
            Try
                loAuth.cuit = CType(cuit, Long)
                loAuth.token = lsptoken
                loAuth.sign = lspSign
            Catch loEx As Exception
                'No null
                iUltimoNumeroError = 55
                strUltimoMensajeError = loEx.Message
                iReturn = False
            End Try

            If iReturn = True Then
                Dim loServicio As lspAFIP.LspService
                Dim loRespuesta As lspAFIP.ConsultarTributosRespuesta = Nothing
                Try
                    loServicio = New lspAFIP.LspService
                    loServicio.Url = lspDireccionServicioURL

                    If ProxyUserName = "" Then
                        'Por ahora xq no estoy ejecutandolo en la sucursal
                    Else
                        loServicio.Proxy = proxydatos()
                    End If

                    loRespuesta = loServicio.consultarTributos(loAuth)
                    ' The production Tributo answer is kept in its Real field for later reading by
                    ' callers.
                    xlspRespuestaRealConsultaTributoRespuesta = loRespuesta

                    If loRespuesta Is Nothing Then
                        iReturn = False
                    Else
                        iReturn = True

                        ' Production errores are loaded through lspCargarErroresReal, the loader
                        ' used for lspAFIP types.
                        If loRespuesta.errores IsNot Nothing Then
                            'Hubieron errores
                            lspCargarErroresReal(loRespuesta.errores, 0)
                        Else
                            'No hubo errores
                        End If

                    End If

                Catch loEx As Exception
                    strUltimoMensajeError = loEx.Message
                    iUltimoNumeroError = 66
                    iReturn = False
                End Try

                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim x As XmlSerializer
                        x = New XmlSerializer(GetType(lspAFIP.ConsultarTributosRespuesta))
                        Dim writer As StreamWriter

                        ' Each call overwrites the dump file, so after a sequence of queries it
                        ' holds only the last response.
                        writer = New StreamWriter(ArchivoXMLRecibido)

                        'Serializacion
                        x.Serialize(writer, loRespuesta)
                        writer.Close()
                    Catch loEx As Exception
                        strArchivoXMLError = loEx.Message
                    End Try
                End If


            End If
        End If

        ' The XML dump result is not part of iReturn; callers check strArchivoXMLError for that.
        Return iReturn

    End Function

    ''' <summary>
    ''' Calls consultarOtrosImpuestos on the lum service with its own credentials (lumtoken,
    ''' lumSign), its own error counter and the lum error loaders, so it leaves lspErrorItemCantidad
    ''' and the lsp response fields untouched. The True/False and 55/66 rules match the lsp queries.
    ''' </summary>
    Public Function lumConsultarOtros() As Boolean
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim iReturn As Boolean = True

        ' The lum error counter is reset independently of the lsp one, because the two services
        ' keep separate error lists.
        lumErrorItemCantidad = 0
        xlumRespuestaConsultarOtros = Nothing
        xlumRespuestaConsultarOtrosReal = Nothing
        Dim iIntentos As Integer = 0

        ' Test mode selects the lumAFIPTest proxy and lumDireccionServicioTestURL; other modes use
        ' lumAFIP and lumDireccionServicioURL.
        If Modo = modoFiscal.Test Then
            Dim loAuth As New lumAFIPTest.Auth
            Try
                loAuth.cuit = CType(cuit, Long)
                ' The lum service is authenticated with the lum token and sign, not the lsp pair
                ' used by the four queries above.
                loAuth.token = lumtoken
                loAuth.sign = lumSign

            Catch loEx As Exception
                'No null
                iUltimoNumeroError = 55
                strUltimoMensajeError = loEx.Message
                iReturn = False
            End Try


            If iReturn = True Then
                Dim loServicio As lumAFIPTest.LumService
                Dim loRespuesta As lumAFIPTest.ConsultarOtrosImpuestosRespuesta = Nothing
                Try
                    loServicio = New lumAFIPTest.LumService
                    loServicio.Url = lumDireccionServicioTestURL

                    If ProxyUserName = "" Then
                        'Por ahora xq no estoy ejecutandolo en la sucursal
                    Else
                        loServicio.Proxy = proxydatos()
                    End If

                    ' Any exception from this blocking call ends as error 66, the same number used
                    ' by the lsp queries.
                    loRespuesta = loServicio.consultarOtrosImpuestos(loAuth)
                    xlumRespuestaConsultarOtros = loRespuesta

                    If loRespuesta Is Nothing Then
                        iReturn = False
                    Else
                        iReturn = True

                        ' lumCargarErrores receives the test-type errores with 0 as the second
                        ' argument; the result stays True.
                        If loRespuesta.errores IsNot Nothing Then
                            'Hubieron errores
                            lumCargarErrores(loRespuesta.errores, 0)
                        Else
                            'No hubo errores
                        End If

                    End If

                Catch loEx As Exception
                    strUltimoMensajeError = loEx.Message
                    iUltimoNumeroError = 66
                    iReturn = False
                End Try

                ' The dump shares ArchivoXMLRecibido with the lsp queries, so whichever query runs
                ' last decides the file's content.
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim x As XmlSerializer
                        x = New XmlSerializer(GetType(lumAFIPTest.ConsultarOtrosImpuestosRespuesta))
                        Dim writer As StreamWriter

                        writer = New StreamWriter(ArchivoXMLRecibido)

                        'Serializacion
                        x.Serialize(writer, loRespuesta)
                        writer.Close()
                    Catch loEx As Exception
                        strArchivoXMLError = loEx.Message
                    End Try
                End If

            End If

        Else
            Dim loAuth As New lumAFIP.Auth
            Try
                ' A cuit that cannot be converted to Long stops the production lum query with
                ' error 55 before any call is made.
                loAuth.cuit = CType(cuit, Long)
                loAuth.token = lumtoken
                loAuth.sign = lumSign

            Catch loEx As Exception
                'No null
                iUltimoNumeroError = 55
                strUltimoMensajeError = loEx.Message
                iReturn = False
            End Try


            If iReturn = True Then
                Dim loServicio As lumAFIP.LumService
                Dim loRespuesta As lumAFIP.ConsultarOtrosImpuestosRespuesta = Nothing
                Try
                    loServicio = New lumAFIP.LumService
                    loServicio.Url = lumDireccionServicioURL

                    If ProxyUserName = "" Then
                        'Por ahora xq no estoy ejecutandolo en la sucursal
                    Else
                        loServicio.Proxy = proxydatos()
                    End If

                    loRespuesta = loServicio.consultarOtrosImpuestos(loAuth)
                    ' The production lum answer goes to xlumRespuestaConsultarOtrosReal, while the
                    ' test field stays Nothing from the reset above.
                    xlumRespuestaConsultarOtrosReal = loRespuesta

                    If loRespuesta Is Nothing Then
                        iReturn = False
                    Else
                        iReturn = True

                        ' Production lum errors use lumCargarErroresReal, which takes the lumAFIP
                        ' error type.
                        If loRespuesta.errores IsNot Nothing Then
                            'Hubieron errores
                            lumCargarErroresReal(loRespuesta.errores, 0)
                        Else
                            'No hubo errores
                        End If

                    End If

                Catch loEx As Exception
                    strUltimoMensajeError = loEx.Message
                    iUltimoNumeroError = 66
                    iReturn = False
                End Try

                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim x As XmlSerializer
                        ' The serializer matches the production lum response type held in
                        ' loRespuesta.
                        x = New XmlSerializer(GetType(lumAFIP.ConsultarOtrosImpuestosRespuesta))
                        Dim writer As StreamWriter

                        writer = New StreamWriter(ArchivoXMLRecibido)

                        'Serializacion
                        x.Serialize(writer, loRespuesta)
                        writer.Close()
                    Catch loEx As Exception
                        strArchivoXMLError = loEx.Message
                    End Try
                End If
            End If
        End If

        ' False means error 55, error 66, or a Nothing response that leaves iUltimoNumeroError at
        ' 0.
        Return iReturn

    End Function

End Class
