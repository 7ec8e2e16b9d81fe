' Queries remote services for emission points and voucher types and records each outcome in fields
' of the Factura instance. rcConsultartipoComprobante is the public entry point: rcVersion 1 goes
' to rhConsultartipoComprobante, 2 goes to raConsultartipoComprobante, and any other value runs
' its own rcAFIP query. Every query takes the same steps in order: it clears the last error and
' the stored responses, checks strCuit, builds an AuthRequestType from cuit, rctoken and rcSign,
' and calls the test or production proxy that Modo selects. It then loads any error arrays and, if
' ArchivoXMLRecibido is set, serializes the response to that file. Callers read the Boolean result
' together with iUltimoNumeroError, strUltimoMensajeError and the stored response fields.
Option Explicit On

Imports System.IO
Imports System.IO.Path
Imports System.Xml
Imports System.Xml.Serialization
Imports System.Security.Cryptography
Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Cryptography.Xml
Imports MySql.Data.MySqlClient
Imports System.Web
Imports System.Web.Services
Imports System.Web.Services.Protocols

Partial Public Class Factura
#Region " Resultados y parámetros de rc "


    ''' <summary>
    ''' Asks the raAFIP service for its emission points. It returns True whenever the proxy call
    ''' gives back a non-null response, even one that carries error arrays, so those arrays must be
    ''' checked separately after they are loaded. It returns False with error 55 when strCuit or
    ''' cuit is not a number, and False with error 66 when the call or the error loading throws.
    ''' </summary>
    Friend Function raConsultarPuntoEmision() As Boolean
        ' The last error and the error item counter are cleared on entry, so values left by an
        ' earlier query do not leak into this result.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        raConsultarPuntoEmision = True

        ircErrorItemCantidad = 0

        ' Both stored responses are cleared here. After the call, only the field that matches the
        ' current Modo can hold a value: the test branch fills xraRespuestaConsultarPuntoEmision
        ' and the production branch fills xraRealRespuestaConsultarPuntoEmision.
        xraRespuestaConsultarPuntoEmision = Nothing
        xraRealRespuestaConsultarPuntoEmision = Nothing

        Dim iCantOpcionales As Integer
        Dim lCuit As Int64
        Dim i As Integer

        iCantOpcionales = 0

        ' An empty strCuit is replaced by "0" and written back to the field, so CLng always has a
        ' number to parse. A value such as "20-123" makes CLng throw, and the method returns False
        ' with error 55 before any service object is created.
        If strCuit = "" Then strCuit = "0"
        Try
            lCuit = CLng(strCuit)
        Catch Exception As Exception
            iUltimoNumeroError = 55
            strUltimoMensajeError = Exception.Message
            Return False
        End Try

        ' Modo selects three things together: the proxy namespace, the URL field and the response
        ' field. Test uses raAFIPTest with rcDireccionServicioTestURL; any other mode uses raAFIP
        ' with rcDireccionServicioURL.
        If Modo = modoFiscal.Test Then

            Dim xraAuthRequestType As New raAFIPTest.AuthRequestType

            ' The credentials are copied from cuit, rctoken and rcSign. If CLng(cuit) throws,
            ' error 55 is set and the result stays False, which skips both the service call and
            ' the XML dump below.
            Try
                xraAuthRequestType.cuitRepresentada = CLng(cuit)
                xraAuthRequestType.token = rctoken
                xraAuthRequestType.sign = rcSign

            Catch Exception As Exception

                iUltimoNumeroError = 55
                strUltimoMensajeError = Exception.Message
                raConsultarPuntoEmision = False

            End Try

            ' This tests the function's own return variable, which can only be False at this point
            ' if building the request failed.
            If raConsultarPuntoEmision = True Then

                Dim xraRespuesta As raAFIPTest.ConsultarPuntosEmisionReturnType = Nothing
                Try
                    Dim oRemAzucar As New raAFIPTest.RemAzucarService
                    oRemAzucar.Url = rcDireccionServicioTestURL
                    ' A proxy is attached only when ProxyUserName is non-empty; otherwise the
                    ' Proxy property of the service object is left as it was.
                    If ProxyUserName = "" Then
                    Else
                        oRemAzucar.Proxy = proxydatos()
                    End If

                    ' The response is stored in the shared field before it is checked, so callers
                    ' can inspect it even when it carries errors.
                    xraRespuesta = oRemAzucar.consultarPuntosEmision(xraAuthRequestType)

                    xraRespuestaConsultarPuntoEmision = xraRespuesta

                    ' A Nothing response gives False without setting an error number or message,
                    ' so iUltimoNumeroError stays 0 in this case.
                    If xraRespuesta Is Nothing Then

                        raConsultarPuntoEmision = False

                    Else

                        'Tomo la respuesta
                        raConsultarPuntoEmision = True

                        ' Business errors and format errors are loaded by separate helpers, each
                        ' called with 0 as the second argument. Here arrayErrores is loaded first,
                        ' while the voucher-type queries load arrayErroresFormato first.
                        If Not xraRespuesta.arrayErrores Is Nothing Then
                            raCargarErrores(xraRespuesta.arrayErrores, 0)
                        End If

                        If Not xraRespuesta.arrayErroresFormato Is Nothing Then
                            raCargarErrores2(xraRespuesta.arrayErroresFormato, 0)
                        End If

                    End If

                Catch Exception As Exception

                    'Pasa algo
                    strUltimoMensajeError = Exception.Message
                    ' Any exception from the proxy call or from the error loaders lands here. It
                    ' sets error 66, copies the exception message and turns the result to False.
                    iUltimoNumeroError = 66
                    raConsultarPuntoEmision = False

                End Try

                'XML
                If ArchivoXMLRecibido <> "" Then
                    ' The dump runs whenever ArchivoXMLRecibido is set, even after a failed call,
                    ' when xraRespuesta is still Nothing. StreamWriter(path) overwrites an
                    ' existing file. A failure here only fills strArchivoXMLError and does not
                    ' change the value returned.
                    Try
                        Dim xmlSer As New XmlSerializer(GetType(raAFIPTest.ConsultarPuntosEmisionReturnType))
                        Dim file1 As New System.IO.StreamWriter(ArchivoXMLRecibido)
                        xmlSer.Serialize(file1, xraRespuesta)
                        file1.Close()
                    Catch Exception As Exception
                        strArchivoXMLError = Exception.Message
                    End Try
                End If

            End If

        Else

            ' The production branch repeats the test steps using the raAFIP types,
            ' rcDireccionServicioURL, the xraReal response field and the raReal error loaders.
            Dim xraAuthRequestType As New raAFIP.AuthRequestType

            Try
                xraAuthRequestType.cuitRepresentada = CLng(cuit)
                xraAuthRequestType.token = rctoken
                xraAuthRequestType.sign = rcSign

            Catch Exception As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = Exception.Message
                raConsultarPuntoEmision = False

            End Try

            ' As in the test branch, the call runs only if copying the credentials did not fail.
            If raConsultarPuntoEmision = True Then

                Dim xraRespuesta As raAFIP.ConsultarPuntosEmisionReturnType = Nothing
                Try

                    Dim oRemAzucar As New raAFIP.RemAzucarService
                    oRemAzucar.Url = rcDireccionServicioURL
                    If ProxyUserName = "" Then
                    Else
                        oRemAzucar.Proxy = proxydatos()
                    End If

                    xraRespuesta = oRemAzucar.consultarPuntosEmision(xraAuthRequestType)


                    ' The response goes only into the production field, so
                    ' xraRespuestaConsultarPuntoEmision stays Nothing on this branch.
                    xraRealRespuestaConsultarPuntoEmision = xraRespuesta

                    If xraRespuesta Is Nothing Then

                        raConsultarPuntoEmision = False

                    Else

                        'Tomo la respuesta
                        raConsultarPuntoEmision = True

                        If Not xraRespuesta.arrayErrores Is Nothing Then
                            ' Production errors go through raRealCargarErrores and
                            ' raRealCargarErrores2, not the test loaders used above.
                            raRealCargarErrores(xraRespuesta.arrayErrores, 0)
                        End If

                        If Not xraRespuesta.arrayErroresFormato Is Nothing Then
                            raRealCargarErrores2(xraRespuesta.arrayErroresFormato, 0)
                        End If

                    End If

                Catch Exception As Exception
                    'Pasa algo
                    strUltimoMensajeError = Exception.Message
                    ' Same code 66 as the test branch, so callers cannot tell the two modes apart
                    ' by the error number.
                    iUltimoNumeroError = 66
                    raConsultarPuntoEmision = False

                End Try

                'XML
                If ArchivoXMLRecibido <> "" Then

                    Try
                        ' The serializer must be built for the production response type, because
                        ' XmlSerializer rejects an object of a type it was not created for.
                        Dim xmlSer As New XmlSerializer(GetType(raAFIP.ConsultarPuntosEmisionReturnType))
                        Dim file1 As New System.IO.StreamWriter(ArchivoXMLRecibido)
                        xmlSer.Serialize(file1, xraRespuesta)
                        file1.Close()
                    Catch Exception As Exception
                        strArchivoXMLError = Exception.Message
                    End Try

                End If

            End If

        End If

        ' The value returned is True only if a non-null response arrived and nothing threw before
        ' the XML dump.
        Return raConsultarPuntoEmision

    End Function

    ''' <summary>
    ''' Public entry point for the voucher-type query. rcVersion 1 delegates to
    ''' rhConsultartipoComprobante and 2 to raConsultartipoComprobante, returning their results
    ''' directly. Any other value, 0 included, runs the rcAFIP query inline. That inline path ends
    ''' without a Return statement, so it returns whatever was last assigned to the function name.
    ''' </summary>
    Public Function rcConsultartipoComprobante() As Boolean
        Select Case rcVersion
            Case 1
                Return rhConsultartipoComprobante()
            Case 2
                Return raConsultartipoComprobante()
            Case Else
                ' Only the inline rc path resets state here; the delegated versions do their own
                ' reset.
                strUltimoMensajeError = ""
                iUltimoNumeroError = 0
                rcConsultartipoComprobante = True

                ircErrorItemCantidad = 0

                ' Only the two rc response fields are cleared; the rh and ra response fields are
                ' left untouched on this path.
                xrcRespuestaConsultarTipoComprobante = Nothing
                xrcRealRespuestaConsultarTipoComprobante = Nothing

                Dim iCantOpcionales As Integer
                Dim lCuit As Int64
                Dim i As Integer

                iCantOpcionales = 0

                ' Same CUIT check as the other queries: an empty value becomes "0", and a
                ' non-numeric value returns False with error 55.
                If strCuit = "" Then strCuit = "0"
                Try
                    lCuit = CLng(strCuit)
                Catch Exception As Exception
                    iUltimoNumeroError = 55
                    strUltimoMensajeError = Exception.Message
                    Return False
                End Try

                ' Test mode calls rcAFIPTest.RemCarneService at rcDireccionServicioTestURL. The rh
                ' and ra queries read the same URL field, so it has to hold the address of
                ' whichever service rcVersion selects.
                If Modo = modoFiscal.Test Then

                    Dim xrcAuthRequestType As New rcAFIPTest.AuthRequestType

                    Try
                        xrcAuthRequestType.cuitRepresentada = CLng(cuit)
                        xrcAuthRequestType.token = rctoken
                        xrcAuthRequestType.sign = rcSign

                    Catch Exception As Exception

                        iUltimoNumeroError = 55
                        strUltimoMensajeError = Exception.Message
                        rcConsultartipoComprobante = False

                    End Try

                    ' If CLng(cuit) failed above, the function variable is already False, and both
                    ' the call and the dump are skipped.
                    If rcConsultartipoComprobante = True Then

                        Dim xrcRespuesta As rcAFIPTest.ConsultarTiposComprobanteReturnType = Nothing
                        Try
                            Dim oRemCarne As New rcAFIPTest.RemCarneService
                            oRemCarne.Url = rcDireccionServicioTestURL
                            If ProxyUserName = "" Then
                            Else
                                oRemCarne.Proxy = proxydatos()
                            End If

                            ' The response is kept in xrcRespuestaConsultarTipoComprobante before
                            ' the Nothing check.
                            xrcRespuesta = oRemCarne.consultarTiposComprobante(xrcAuthRequestType)

                            xrcRespuestaConsultarTipoComprobante = xrcRespuesta

                            If xrcRespuesta Is Nothing Then

                                rcConsultartipoComprobante = False

                            Else

                                'Tomo la respuesta
                                rcConsultartipoComprobante = True

                                ' Only arrayErroresFormato is loaded on this path, through
                                ' rcCargarErrores2 with 0 as the second argument.
                                If Not xrcRespuesta.arrayErroresFormato Is Nothing Then
                                    rcCargarErrores2(xrcRespuesta.arrayErroresFormato, 0)
                                End If

                            End If

                        Catch Exception As Exception


                            'Pasa algo
                            strUltimoMensajeError = Exception.Message
                            ' Error 66 marks a service call that threw, the same code the rh and
                            ' ra queries use.
                            iUltimoNumeroError = 66
                            rcConsultartipoComprobante = False

                        End Try

                        'XML
                        If ArchivoXMLRecibido <> "" Then
                            ' The dump is written even if the call threw, in which case it
                            ' serializes a Nothing response. A write failure is reported only
                            ' through strArchivoXMLError.
                            Try
                                Dim xmlSer As New XmlSerializer(GetType(rcAFIPTest.ConsultarTiposComprobanteReturnType))
                                Dim file1 As New System.IO.StreamWriter(ArchivoXMLRecibido)
                                xmlSer.Serialize(file1, xrcRespuesta)
                                file1.Close()
                            Catch Exception As Exception
                                strArchivoXMLError = Exception.Message
                            End Try
                        End If

                    End If

                Else

                    ' The production branch mirrors the test one using rcAFIP types,
                    ' rcDireccionServicioURL, xrcRealRespuestaConsultarTipoComprobante and
                    ' rcRealCargarErrores2.
                    Dim xrcAuthRequestType As New rcAFIP.AuthRequestType

                    Try
                        xrcAuthRequestType.cuitRepresentada = CLng(cuit)
                        xrcAuthRequestType.token = rctoken
                        xrcAuthRequestType.sign = rcSign

                    Catch Exception As Exception
                        iUltimoNumeroError = 55
                        strUltimoMensajeError = Exception.Message
                        rcConsultartipoComprobante = False

                    End Try

                    If rcConsultartipoComprobante = True Then

                        Dim xrcRespuesta As rcAFIP.ConsultarTiposComprobanteReturnType = Nothing
                        Try

                            Dim oRemCarne As New rcAFIP.RemCarneService
                            ' The production URL field is also read by the rh and ra production
                            ' branches.
                            oRemCarne.Url = rcDireccionServicioURL
                            If ProxyUserName = "" Then
                            Else
                                oRemCarne.Proxy = proxydatos()
                            End If

                            xrcRespuesta = oRemCarne.consultarTiposComprobante(xrcAuthRequestType)


                            ' The response goes only into the production field; the test field
                            ' stays Nothing after the reset above.
                            xrcRealRespuestaConsultarTipoComprobante = xrcRespuesta

                            If xrcRespuesta Is Nothing Then

                                rcConsultartipoComprobante = False

                            Else

                                'Tomo la respuesta
                                rcConsultartipoComprobante = True

                                If Not xrcRespuesta.arrayErroresFormato Is Nothing Then
                                    ' Format errors are the only error array loaded here, matching
                                    ' the test branch.
                                    rcRealCargarErrores2(xrcRespuesta.arrayErroresFormato, 0)
                                End If

                            End If

                        Catch Exception As Exception


                            'Pasa algo
                            strUltimoMensajeError = Exception.Message
                            iUltimoNumeroError = 66
                            rcConsultartipoComprobante = False

                        End Try

                        'XML
                        If ArchivoXMLRecibido <> "" Then

                            Try
                                ' The serializer type matches
                                ' rcAFIP.ConsultarTiposComprobanteReturnType, the type of
                                ' xrcRespuesta on this branch.
                                Dim xmlSer As New XmlSerializer(GetType(rcAFIP.ConsultarTiposComprobanteReturnType))
                                Dim file1 As New System.IO.StreamWriter(ArchivoXMLRecibido)
                                xmlSer.Serialize(file1, xrcRespuesta)
                                file1.Close()
                            Catch Exception As Exception
                                strArchivoXMLError = Exception.Message
                            End Try

                        End If

                    End If

                End If
        End Select
    End Function

    ''' <summary>
    ''' Version 1 of the voucher-type query, sent through
    ''' RemHarinaService.consultarTiposComprobante. Its response type is
    ''' ConsultarCodigoDescripcionReturnType, and both error arrays are loaded, format errors first.
    ''' The result rules match the other queries: True for any non-null response, False with 55 for
    ''' a bad CUIT, and False with 66 when the call throws.
    ''' </summary>
    Friend Function rhConsultartipoComprobante() As Boolean
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        rhConsultartipoComprobante = True

        ircErrorItemCantidad = 0

        xrhRespuestaConsultarTipoComprobante = Nothing
        xrhRealRespuestaConsultarTipoComprobante = Nothing

        Dim iCantOpcionales As Integer
        Dim lCuit As Int64
        Dim i As Integer

        iCantOpcionales = 0

        ' An empty strCuit is stored back as "0"; a non-numeric one ends the method with error 55.
        If strCuit = "" Then strCuit = "0"
        Try
            lCuit = CLng(strCuit)
        Catch Exception As Exception
            iUltimoNumeroError = 55
            strUltimoMensajeError = Exception.Message
            Return False
        End Try

        ' Test mode uses the rhAFIPTest proxy; any other Modo uses rhAFIP.
        If Modo = modoFiscal.Test Then

            Dim xrhAuthRequestType As New rhAFIPTest.AuthRequestType

            ' The request reuses the rc credentials rctoken and rcSign, converting cuit separately
            ' from strCuit.
            Try
                xrhAuthRequestType.cuitRepresentada = CLng(cuit)
                xrhAuthRequestType.token = rctoken
                xrhAuthRequestType.sign = rcSign

            Catch Exception As Exception

                iUltimoNumeroError = 55
                strUltimoMensajeError = Exception.Message
                rhConsultartipoComprobante = False

            End Try

            If rhConsultartipoComprobante = True Then

                Dim xrhRespuesta As rhAFIPTest.ConsultarCodigoDescripcionReturnType = Nothing
                Try
                    Dim oRemHarina As New rhAFIPTest.RemHarinaService
                    ' This query reads the rc URL fields: rcDireccionServicioTestURL here and
                    ' rcDireccionServicioURL in production.
                    oRemHarina.Url = rcDireccionServicioTestURL
                    If ProxyUserName = "" Then
                    Else
                        oRemHarina.Proxy = proxydatos()
                    End If

                    xrhRespuesta = oRemHarina.consultarTiposComprobante(xrhAuthRequestType)

                    ' The test response is stored before the Nothing check, so a response that
                    ' carries errors is still readable by the caller.
                    xrhRespuestaConsultarTipoComprobante = xrhRespuesta

                    If xrhRespuesta Is Nothing Then

                        rhConsultartipoComprobante = False

                    Else

                        'Tomo la respuesta
                        rhConsultartipoComprobante = True

                        ' Format errors are loaded before business errors, the reverse of
                        ' raConsultarPuntoEmision.
                        If Not xrhRespuesta.arrayErroresFormato Is Nothing Then
                            rhCargarErrores2(xrhRespuesta.arrayErroresFormato, 0)
                        End If

                        If Not xrhRespuesta.arrayErrores Is Nothing Then
                            rhCargarErrores(xrhRespuesta.arrayErrores, 0)
                        End If

                    End If

                Catch Exception As Exception
                    'Pasa algo
                    strUltimoMensajeError = Exception.Message
                    ' Exceptions from the call or the loaders give error 66 and False.
                    iUltimoNumeroError = 66
                    rhConsultartipoComprobante = False

                End Try

                'XML
                If ArchivoXMLRecibido <> "" Then
                    ' The file is overwritten with the serialized response, or with a Nothing
                    ' response if the call failed; serialization errors go only to
                    ' strArchivoXMLError.
                    Try
                        Dim xmlSer As New XmlSerializer(GetType(rhAFIPTest.ConsultarCodigoDescripcionReturnType))
                        Dim file1 As New System.IO.StreamWriter(ArchivoXMLRecibido)
                        xmlSer.Serialize(file1, xrhRespuesta)
                        file1.Close()
                    Catch Exception As Exception
                        strArchivoXMLError = Exception.Message
                    End Try
                End If

            End If

        Else

            ' The production branch uses rhAFIP types and the rhReal error loaders, and stores its
            ' response in xrhRealRespuestaConsultarTipoComprobante.
            Dim xrhAuthRequestType As New rhAFIP.AuthRequestType

            Try
                xrhAuthRequestType.cuitRepresentada = CLng(cuit)
                xrhAuthRequestType.token = rctoken
                xrhAuthRequestType.sign = rcSign

            Catch Exception As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = Exception.Message
                rhConsultartipoComprobante = False

            End Try

            If rhConsultartipoComprobante = True Then

                Dim xrhRespuesta As rhAFIP.ConsultarCodigoDescripcionReturnType = Nothing
                Try

                    Dim oRemHarina As New rhAFIP.RemHarinaService
                    oRemHarina.Url = rcDireccionServicioURL
                    If ProxyUserName = "" Then
                    Else
                        oRemHarina.Proxy = proxydatos()
                    End If

                    xrhRespuesta = oRemHarina.consultarTiposComprobante(xrhAuthRequestType)


                    ' Only the production field is filled on this branch.
                    xrhRealRespuestaConsultarTipoComprobante = xrhRespuesta

                    If xrhRespuesta Is Nothing Then

                        rhConsultartipoComprobante = False

                    Else

                        'Tomo la respuesta
                        rhConsultartipoComprobante = True

                        If Not xrhRespuesta.arrayErroresFormato Is Nothing Then
                            rhRealCargarErrores2(xrhRespuesta.arrayErroresFormato, 0)
                        End If

                        If Not xrhRespuesta.arrayErrores Is Nothing Then
                            rhRealCargarErrores(xrhRespuesta.arrayErrores, 0)
                        End If

                    End If

                Catch Exception As Exception
                    'Pasa algo
                    strUltimoMensajeError = Exception.Message
                    iUltimoNumeroError = 66
                    rhConsultartipoComprobante = False

                End Try

                'XML

                If ArchivoXMLRecibido <> "" Then
                    Try

                        ' The serializer is built for the production response type so that it
                        ' accepts xrhRespuesta.
                        Dim xmlSer As New XmlSerializer(GetType(rhAFIP.ConsultarCodigoDescripcionReturnType))
                        Dim file1 As New System.IO.StreamWriter(ArchivoXMLRecibido)
                        xmlSer.Serialize(file1, xrhRespuesta)
                        file1.Close()

                    Catch Exception As Exception
                        strArchivoXMLError = Exception.Message
                    End Try
                End If

            End If

        End If

        ' True only when a non-null response arrived and neither the call nor the error loading
        ' threw.
        Return rhConsultartipoComprobante

    End Function

    ''' <summary>
    ''' Version 2 of the voucher-type query, sent through
    ''' RemAzucarService.consultarTiposComprobante. In test mode the call is wrapped with traffic
    ''' capture. The production path follows the same steps as the other production branches, using
    ''' the raReal loaders.
    ''' </summary>
    Friend Function raConsultartipoComprobante() As Boolean
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        raConsultartipoComprobante = True

        ircErrorItemCantidad = 0

        xraRespuestaConsultarTipoComprobante = Nothing
        xraRealRespuestaConsultarTipoComprobante = Nothing

        Dim iCantOpcionales As Integer
        Dim lCuit As Int64
        Dim i As Integer

        iCantOpcionales = 0

        ' The same CUIT guard: "" becomes "0", and any non-numeric text returns False with error
        ' 55.
        If strCuit = "" Then strCuit = "0"
        Try
            lCuit = CLng(strCuit)
        Catch Exception As Exception
            iUltimoNumeroError = 55
            strUltimoMensajeError = Exception.Message
            Return False
        End Try

        If Modo = modoFiscal.Test Then

            Dim xraAuthRequestType As New raAFIPTest.AuthRequestType

            ' A failing CLng(cuit) leaves the result False, so the request, the capture and the
            ' dump are all skipped.
            Try
                xraAuthRequestType.cuitRepresentada = CLng(cuit)
                xraAuthRequestType.token = rctoken
                xraAuthRequestType.sign = rcSign

            Catch Exception As Exception

                iUltimoNumeroError = 55
                strUltimoMensajeError = Exception.Message
                raConsultartipoComprobante = False

            End Try

            If raConsultartipoComprobante = True Then

                Dim xraRespuesta As raAFIPTest.ConsultarTiposComprobanteReturnType = Nothing
                Try
                    Dim oRemAzucar As New raAFIPTest.RemAzucarService
                    oRemAzucar.Url = rcDireccionServicioTestURL
                    If ProxyUserName = "" Then
                    Else
                        oRemAzucar.Proxy = proxydatos()

                    End If

                    ' capturarTrafico is called with False just before the request and with True
                    ' right after it, naming the service and method in upper case. If the request
                    ' throws, control jumps to the Catch and the second capture call is never
                    ' made.
                    capturarTrafico("", "WSAFIPFE.raAFIPTest.RemAzucarService".ToUpper, "consultarTiposComprobante".ToUpper, False)

                    ' GetRawResponseSoapExtension.intervenido is set only when ArchivoSOAPEnviado
                    ' is non-empty, and it is set before the request so it is already in place
                    ' while the call runs. Nothing in this method sets it back.
                    If ArchivoSOAPEnviado = "" Then
                    Else
                        GetRawResponseSoapExtension.intervenido = True
                    End If

                    xraRespuesta = oRemAzucar.consultarTiposComprobante(xraAuthRequestType)

                    capturarTrafico("", "WSAFIPFE.raAFIPTest.RemAzucarService".ToUpper, "consultarTiposComprobante".ToUpper, True)

                    ' The test response is stored before the Nothing check.
                    xraRespuestaConsultarTipoComprobante = xraRespuesta

                    If xraRespuesta Is Nothing Then

                        raConsultartipoComprobante = False

                    Else

                        'Tomo la respuesta
                        raConsultartipoComprobante = True

                        ' Format errors are loaded first, then business errors, each with 0 as the
                        ' second argument.
                        If Not xraRespuesta.arrayErroresFormato Is Nothing Then
                            raCargarErrores2(xraRespuesta.arrayErroresFormato, 0)
                        End If

                        If Not xraRespuesta.arrayErrores Is Nothing Then
                            raCargarErrores(xraRespuesta.arrayErrores, 0)
                        End If

                    End If

                Catch Exception As Exception

                    'Pasa algo
                    strUltimoMensajeError = Exception.Message
                    ' Any throw from the request, the second capture call or the loaders ends up
                    ' here with error 66.
                    iUltimoNumeroError = 66
                    raConsultartipoComprobante = False

                End Try

                'XML
                Dim xmlSer As XmlSerializer
                ' The dump runs whether or not the call succeeded; failures here only fill
                ' strArchivoXMLError.
                If ArchivoXMLRecibido <> "" Then
                    Try
                        xmlSer = New XmlSerializer(GetType(raAFIPTest.ConsultarTiposComprobanteReturnType))
                        Dim file1 As New System.IO.StreamWriter(ArchivoXMLRecibido)
                        xmlSer.Serialize(file1, xraRespuesta)
                        file1.Close()
                    Catch Exception As Exception
                        strArchivoXMLError = Exception.Message
                    End Try
                End If

            End If

        Else

            ' The production branch uses raAFIP types and rcDireccionServicioURL, with no traffic
            ' capture around the call.
            Dim xraAuthRequestType As New raAFIP.AuthRequestType

            Try
                xraAuthRequestType.cuitRepresentada = CLng(cuit)
                xraAuthRequestType.token = rctoken
                xraAuthRequestType.sign = rcSign

            Catch Exception As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = Exception.Message
                raConsultartipoComprobante = False

            End Try

            If raConsultartipoComprobante = True Then

                Dim xraRespuesta As raAFIP.ConsultarTiposComprobanteReturnType = Nothing
                Try

                    Dim oRemAzucar As New raAFIP.RemAzucarService
                    oRemAzucar.Url = rcDireccionServicioURL
                    If ProxyUserName = "" Then
                    Else
                        oRemAzucar.Proxy = proxydatos()
                    End If

                    ' Only the test call is wrapped by capturarTrafico; this one goes straight to
                    ' the service.
                    xraRespuesta = oRemAzucar.consultarTiposComprobante(xraAuthRequestType)


                    ' The response is kept in the production field, leaving
                    ' xraRespuestaConsultarTipoComprobante Nothing.
                    xraRealRespuestaConsultarTipoComprobante = xraRespuesta

                    If xraRespuesta Is Nothing Then

                        raConsultartipoComprobante = False

                    Else

                        'Tomo la respuesta
                        raConsultartipoComprobante = True

                        ' Production errors go through the raReal loaders, format errors first.
                        If Not xraRespuesta.arrayErroresFormato Is Nothing Then
                            raRealCargarErrores2(xraRespuesta.arrayErroresFormato, 0)
                        End If

                        If Not xraRespuesta.arrayErrores Is Nothing Then
                            raRealCargarErrores(xraRespuesta.arrayErrores, 0)
                        End If
                    End If

                Catch Exception As Exception

                    'Pasa algo
                    strUltimoMensajeError = Exception.Message
                    ' A thrown call or loader gives error 66 and False, just as in test mode.
                    iUltimoNumeroError = 66
                    raConsultartipoComprobante = False

                End Try

                'XML
                If ArchivoXMLRecibido <> "" Then

                    Try
                        ' The serializer type must be the production
                        ' ConsultarTiposComprobanteReturnType to accept xraRespuesta.
                        Dim xmlSer As New XmlSerializer(GetType(raAFIP.ConsultarTiposComprobanteReturnType))
                        Dim file1 As New System.IO.StreamWriter(ArchivoXMLRecibido)
                        xmlSer.Serialize(file1, xraRespuesta)
                        file1.Close()
                    Catch Exception As Exception
                        strArchivoXMLError = Exception.Message
                    End Try

                End If

            End If

        End If

        ' Returns True only if a non-null response arrived and nothing threw before the XML dump.
        Return raConsultartipoComprobante
    End Function

#End Region

End Class
