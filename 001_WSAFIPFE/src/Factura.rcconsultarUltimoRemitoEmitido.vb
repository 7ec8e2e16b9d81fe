' Queries web services for the last issued remito number and for two code lists. Each query builds
' an auth request from cuit and the service's token and sign, then calls a generated SOAP client
' whose URL and proxy types depend on Modo. The raw response is kept in a field specific to the
' mode, for the caller to read. Class state carries the inputs (credentials, URLs, proxy settings,
' Modo) and the outputs: strUltimoMensajeError and iUltimoNumeroError for the last failure, error
' lists filled by the Cargar helpers, and those response fields. rcconsultarUltimoRemitoEmitido
' hands off to rhconsultarUltimoRemitoEmitido when rcVersion is 1. When ArchivoXMLRecibido names a
' file, each query also writes the response there as XML.
Imports WSAFIPFEC

Imports System.Xml.Schema
Imports System.Xml.Serialization
Imports System.IO
Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Cryptography
Imports System.Net.Mail
Imports MySql.Data.MySqlClient


Partial Public Class Factura


    'remito

    Public Function rcconsultarUltimoRemitoEmitido(ntipoComprobante As Integer, nPuntoEmision As Integer) As String

        ' rcVersion 1 routes to the RemHarinaService variant and returns its text directly,
        ' skipping every reset below; any other value falls through to the RemCarneService code.
        Select Case rcVersion
            Case 1
                Return rhconsultarUltimoRemitoEmitido(ntipoComprobante, nPuntoEmision)
        End Select
        'Section 1
        'Varaibles reset
        strUltimoMensajeError = ""
        ' Clearing the error fields first means a 0 in iUltimoNumeroError after the call describes
        ' this call, not a stale failure left by an earlier request on the same object.
        iUltimoNumeroError = 0
        Dim bSuccedded As Boolean = True

        'items de error de validacion
        ircErrorItemCantidad = 0

        ' Both response fields are cleared, so afterwards only the one matching the current Modo
        ' can be non-Nothing; a caller can tell a test answer from a production one by which field
        ' is set.
        xrcRespuestaConsultarRemito = Nothing
        xrcRealRespuestaConsultarRemito = Nothing

        ' The result stays "0" unless the response carries a remito, so a failed call and an
        ' answer without a remito return the same text; iUltimoNumeroError and the loaded error
        ' lists tell them apart.
        Dim completarNumero As String = "0"

        Dim iCantidadComprobante As Integer = 0

        'token
        If Modo = modoFiscal.Test Then

            Dim objAuth As New rcAFIPTest.AuthRequestType()
            Dim objResp As rcAFIPTest.ConsultarRemitoReturnType = Nothing

            ' Only property assignments happen here; if one throws, code 55 and the message are
            ' recorded, the service is never called, and the method returns "0".
            Try
                objAuth.cuitRepresentada = cuit
                objAuth.token = rctoken
                objAuth.sign = rcSign

            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bSuccedded = False
            End Try

            If (bSuccedded = True) Then

                Try
                    Dim objClient As New rcAFIPTest.RemCarneService()
                    ' The test branch uses the rcAFIPTest proxy types and
                    ' rcDireccionServicioTestURL; the production branch below swaps in rcAFIP and
                    ' rcDireccionServicioURL.
                    objClient.Url = rcDireccionServicioTestURL

                    ' A proxy from proxydatos is attached only when ProxyUserName is non-empty;
                    ' with an empty name the client keeps its default connection settings.
                    If ProxyUserName = "" Then
                    Else
                        objClient.Proxy = proxydatos()
                    End If

                    ' ntipoComprobante and nPuntoEmision go to the web method unchanged; transport
                    ' or SOAP faults thrown here land in the Catch below as code 66.
                    objResp = objClient.consultarUltimoRemitoEmitido(objAuth, ntipoComprobante, nPuntoEmision)
                    xrcRespuestaConsultarRemito = objResp

                    If objResp Is Nothing Then
                        bSuccedded = False
                    Else
                        bSuccedded = True
                    End If

                    xrcRespuestaConsultarRemito = objResp

                    If objResp Is Nothing Then
                        bSuccedded = False
                    Else

                        'Tengo errores
                        If objResp.arrayErrores IsNot Nothing Then rcCargarErrores(objResp.arrayErrores, 0)
                        ' Errors, format errors and observations are each passed with their own
                        ' tag (0, 2 and 3), format errors through the separate rcCargarErrores2;
                        ' any array the service omits is skipped.
                        If objResp.arrayErroresFormato IsNot Nothing Then rcCargarErrores2(objResp.arrayErroresFormato, 2)
                        If objResp.arrayObservaciones IsNot Nothing Then rcCargarErrores(objResp.arrayObservaciones, 3)

                        ' Error arrays and a remito can arrive together; the number is still taken
                        ' whenever remito is present, whatever errors were loaded.
                        If objResp.remito IsNot Nothing Then

                            ' The number is read through datosEmision; if that part is Nothing the
                            ' NullReferenceException is caught as code 66 and the result stays
                            ' "0". Example: nroRemito 125 makes the method return "125".
                            completarNumero = objResp.remito.datosEmision.nroRemito.ToString

                        End If

                    End If


                Catch ex As Exception
                    ' Exceptions from the call or from reading the response stop here, so service
                    ' problems reach the caller only as code 66, this message and the "0" result.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bSuccedded = False
                End Try

                ' The dump runs whether or not the call succeeded, so objResp may be Nothing here;
                ' serializer or file errors go to strArchivoXMLError and never change the returned
                ' text or iUltimoNumeroError.
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim serialWriter As StreamWriter
                        Dim xmlSerial As XmlSerializer
                        xmlSerial = New XmlSerializer(GetType(rcAFIPTest.ConsultarRemitoReturnType))
                        ' A StreamWriter opened on a path overwrites an existing file, so each
                        ' call replaces the previous dump instead of appending to it.
                        serialWriter = New StreamWriter(ArchivoXMLRecibido)
                        xmlSerial.Serialize(serialWriter, objResp)
                        serialWriter.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If

            End If

        Else

            ' Production branch: same steps as the test branch, with the rcAFIP proxy types,
            ' rcDireccionServicioURL, the xrcReal response field and the rcReal error loaders.
            Dim objAuth As New rcAFIP.AuthRequestType()
            Dim objResp As rcAFIP.ConsultarRemitoReturnType = Nothing

            Try
                objAuth.cuitRepresentada = cuit
                objAuth.token = rctoken
                objAuth.sign = rcSign

            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bSuccedded = False
            End Try


            If (bSuccedded = True) Then

                Try

                    Dim objClient As New rcAFIP.RemCarneService()
                    objClient.Url = rcDireccionServicioURL

                    If ProxyUserName = "" Then
                    Else
                        objClient.Proxy = proxydatos()
                    End If

                    objResp = objClient.consultarUltimoRemitoEmitido(objAuth, ntipoComprobante, nPuntoEmision)
                    ' The answer goes to xrcRealRespuestaConsultarRemito, leaving
                    ' xrcRespuestaConsultarRemito Nothing after the reset above.
                    xrcRealRespuestaConsultarRemito = objResp

                    If objResp Is Nothing Then
                        bSuccedded = False
                    Else
                        bSuccedded = True
                    End If

                    xrcRealRespuestaConsultarRemito = objResp

                    If objResp Is Nothing Then
                        bSuccedded = False
                    Else

                        'Tengo errores
                        If objResp.arrayErrores IsNot Nothing Then rcRealCargarErrores(objResp.arrayErrores, 0)
                        ' The production loaders rcRealCargarErrores and rcRealCargarErrores2
                        ' receive the same tags as the test branch, so callers read errors the
                        ' same way in either mode.
                        If objResp.arrayErroresFormato IsNot Nothing Then rcRealCargarErrores2(objResp.arrayErroresFormato, 2)
                        If objResp.arrayObservaciones IsNot Nothing Then rcRealCargarErrores(objResp.arrayObservaciones, 3)

                        If objResp.remito IsNot Nothing Then

                            ' As in the test branch, a missing datosEmision throws into the Catch
                            ' below and leaves the result at "0".
                            completarNumero = objResp.remito.datosEmision.nroRemito.ToString

                        End If

                    End If

                Catch ex As Exception
                    ' Same failure recording as the test branch: code 66 and the exception message
                    ' replace any earlier values.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bSuccedded = False
                End Try


                ' The production dump serializes with the rcAFIP response type; it must match
                ' objResp's type, or the serializer throws and only strArchivoXMLError records it.
                If ArchivoXMLRecibido <> "" Then
                    Try

                        Dim serialWriter As StreamWriter
                        Dim xmlSerial As XmlSerializer

                        xmlSerial = New XmlSerializer(GetType(rcAFIP.ConsultarRemitoReturnType))
                        serialWriter = New StreamWriter(ArchivoXMLRecibido)
                        xmlSerial.Serialize(serialWriter, objResp)
                        serialWriter.Close()

                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If

            End If

        End If

        Return completarNumero

    End Function


    ''' <summary>
    ''' Same flow for the RemHarinaService client, reached from rcconsultarUltimoRemitoEmitido when
    ''' rcVersion is 1. The returned text comes from remitoOutput.datosAutAFIP.nroRemito and is "0" when there
    ''' is none or a step fails.
    ''' </summary>
    Friend Function rhconsultarUltimoRemitoEmitido(ntipoComprobante As Integer, nPuntoEmision As Integer) As String

        'Section 1
        'Varaibles reset
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim bSuccedded As Boolean = True

        'items de error de validacion
        ircErrorItemCantidad = 0

        ' Only the rh response fields are reset; the rc fields keep whatever an earlier
        ' RemCarneService call left in them.
        xrhRespuestaConsultarRemito = Nothing
        xrhRealRespuestaConsultarRemito = Nothing

        ' As in the rc path, "0" is both the failure result and the answer when no remitoOutput
        ' comes back.
        Dim completarNumero As String = "0"

        Dim iCantidadComprobante As Integer = 0

        'token
        If Modo = modoFiscal.Test Then

            Dim objAuth As New rhAFIPTest.AuthRequestType()
            Dim objResp As rhAFIPTest.ConsultarRemitoReturnType = Nothing

            Try
                objAuth.cuitRepresentada = cuit
                ' Authentication reuses rctoken and rcSign, the same credentials as the
                ' RemCarneService path; there is no separate rh token.
                objAuth.token = rctoken
                objAuth.sign = rcSign

            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bSuccedded = False
            End Try

            If (bSuccedded = True) Then

                Try
                    Dim objClient As New rhAFIPTest.RemHarinaService()
                    ' The endpoint is rcDireccionServicioTestURL as well, so both remito services
                    ' share one URL setting per mode and rcVersion alone picks the client type.
                    objClient.Url = rcDireccionServicioTestURL

                    If ProxyUserName = "" Then
                    Else
                        objClient.Proxy = proxydatos()
                    End If

                    objResp = objClient.consultarUltimoRemitoEmitido(objAuth, ntipoComprobante, nPuntoEmision)
                    xrhRespuestaConsultarRemito = objResp

                    If objResp Is Nothing Then
                        bSuccedded = False
                    Else
                        bSuccedded = True
                    End If

                    xrhRespuestaConsultarRemito = objResp

                    If objResp Is Nothing Then
                        bSuccedded = False
                    Else

                        'Tengo errores
                        If objResp.arrayErrores IsNot Nothing Then rhCargarErrores(objResp.arrayErrores, 0)
                        ' Unlike the rc path, observations are not read; only errors (tag 0) and
                        ' format errors (tag 2) go to the rh loaders.
                        If objResp.arrayErroresFormato IsNot Nothing Then rhCargarErrores2(objResp.arrayErroresFormato, 2)

                        If objResp.remitoOutput IsNot Nothing Then

                            ' The number comes from remitoOutput.datosAutAFIP rather than
                            ' datosEmision; a Nothing datosAutAFIP throws, is caught as code 66
                            ' and leaves "0".
                            completarNumero = objResp.remitoOutput.datosAutAFIP.nroRemito.ToString

                        End If

                    End If


                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bSuccedded = False
                End Try

                ' The dump uses the rhAFIPTest response type to match objResp; a Nothing objResp
                ' is still passed to the serializer.
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim serialWriter As StreamWriter
                        Dim xmlSerial As XmlSerializer
                        xmlSerial = New XmlSerializer(GetType(rhAFIPTest.ConsultarRemitoReturnType))
                        serialWriter = New StreamWriter(ArchivoXMLRecibido)
                        xmlSerial.Serialize(serialWriter, objResp)
                        serialWriter.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If

            End If

        Else

            ' Production branch for RemHarinaService: rhAFIP types, rcDireccionServicioURL, the
            ' xrhReal field and the rhReal loaders, otherwise the same steps as the test branch.
            Dim objAuth As New rhAFIP.AuthRequestType()
            Dim objResp As rhAFIP.ConsultarRemitoReturnType = Nothing

            Try
                objAuth.cuitRepresentada = cuit
                objAuth.token = rctoken
                objAuth.sign = rcSign

            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bSuccedded = False
            End Try


            If (bSuccedded = True) Then

                Try

                    Dim objClient As New rhAFIP.RemHarinaService()
                    objClient.Url = rcDireccionServicioURL

                    If ProxyUserName = "" Then
                    Else
                        objClient.Proxy = proxydatos()
                    End If

                    objResp = objClient.consultarUltimoRemitoEmitido(objAuth, ntipoComprobante, nPuntoEmision)
                    ' The answer is stored in xrhRealRespuestaConsultarRemito, so the test field
                    ' stays Nothing after a production call.
                    xrhRealRespuestaConsultarRemito = objResp

                    If objResp Is Nothing Then
                        bSuccedded = False
                    Else
                        bSuccedded = True
                    End If

                    xrhRealRespuestaConsultarRemito = objResp

                    If objResp Is Nothing Then
                        bSuccedded = False
                    Else

                        'Tengo errores
                        If objResp.arrayErrores IsNot Nothing Then rhRealCargarErrores(objResp.arrayErrores, 0)
                        If objResp.arrayErroresFormato IsNot Nothing Then rhRealCargarErrores2(objResp.arrayErroresFormato, 2)

                        If objResp.remitoOutput IsNot Nothing Then

                            ' Same read path as the test branch, so the same example holds:
                            ' nroRemito 125 returns "125".
                            completarNumero = objResp.remitoOutput.datosAutAFIP.nroRemito.ToString

                        End If

                    End If

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bSuccedded = False
                End Try


                If ArchivoXMLRecibido <> "" Then
                    Try

                        Dim serialWriter As StreamWriter
                        Dim xmlSerial As XmlSerializer

                        xmlSerial = New XmlSerializer(GetType(rhAFIP.ConsultarRemitoReturnType))
                        serialWriter = New StreamWriter(ArchivoXMLRecibido)
                        xmlSerial.Serialize(serialWriter, objResp)
                        serialWriter.Close()

                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If

            End If

        End If

        Return completarNumero
    End Function

    ''' <summary>
    ''' Calls consultarTiposFormasCancelacion and returns True when a response object arrived
    ''' without exception, even if it carries format errors. It returns False after a setup failure
    ''' (55), a call failure (66) or a Nothing response. The list itself is left in
    ''' xfecRespuestaConsultarTipoFormaCancelacion or its Real counterpart.
    ''' </summary>
    Public Function fecconsultarTiposFormasCancelacion() As Boolean
        'Section 1
        'Varaibles reset
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim bSuccedded As Boolean = True

        'items de error de validacion
        ifecErrorItemCantidad = 0
        ' Both fields start as Nothing, so after a call the field for the other mode is guaranteed
        ' empty, not left over from an earlier call.
        xfecRespuestaConsultarTipoFormaCancelacion = Nothing
        xfecRealRespuestaConsultarTipoFormaCancelacion = Nothing

        Dim iCantidadComprobante As Integer = 0

        ' An empty strCuit is rewritten to "0" in the field itself, a change that outlasts this
        ' call; the Int64 conversion sits outside any Try, so a non-numeric strCuit throws to the
        ' caller before any error code is set.
        If strCuit = "" Then strCuit = "0"
        Dim cuits As Int64 = CType(strCuit, Int64)

        If Modo = modoFiscal.Test Then

            Dim objAuth As New FECTest.AuthRequestType()
            Try
                objAuth.cuitRepresentada = cuit
                ' FECred calls use their own credentials, fectoken and fecSign, and their own
                ' URLs, separate from the remito services.
                objAuth.token = fectoken
                objAuth.sign = fecSign

            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bSuccedded = False
            End Try

            If (bSuccedded = True) Then

                Dim objResp As FECTest.ConsultarCodigoDescripcionReturnType = Nothing

                Try
                    Dim objClient As New FECTest.FECredService()
                    objClient.Url = fecDireccionServicioTestURL

                    If ProxyUserName = "" Then
                    Else
                        objClient.Proxy = proxydatos()
                    End If

                    objResp = objClient.consultarTiposFormasCancelacion(objAuth)
                    xfecRespuestaConsultarTipoFormaCancelacion = objResp

                    If objResp Is Nothing Then
                        bSuccedded = False
                    Else
                        ' Success is set before format errors are loaded, so a response that
                        ' carries only format errors still returns True; callers must also check
                        ' the fec error list, whose count ifecErrorItemCantidad was reset above.
                        bSuccedded = True

                        ' Only arrayErroresFormato is inspected here, and it is loaded with tag 0,
                        ' not the 2 used by the remito paths.
                        If objResp.arrayErroresFormato IsNot Nothing Then fecCargarErrores2(objResp.arrayErroresFormato, 0)
                    End If

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bSuccedded = False
                End Try

                ' As in the remito queries, the response is written whatever the outcome, and a
                ' write failure only sets strArchivoXMLError.
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim serialWriter As StreamWriter
                        Dim xmlSerial As XmlSerializer
                        xmlSerial = New XmlSerializer(GetType(FECTest.ConsultarCodigoDescripcionReturnType))
                        serialWriter = New StreamWriter(ArchivoXMLRecibido)
                        xmlSerial.Serialize(serialWriter, objResp)
                        serialWriter.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If

            End If

        Else


            ' Production branch: afipFEC types, fecDireccionServicioURL, the xfecReal field and
            ' fecRealCargarErrores2; otherwise it matches the test branch.
            Dim objAuth As New afipFEC.AuthRequestType()
            Try
                objAuth.cuitRepresentada = cuit
                objAuth.token = fectoken
                objAuth.sign = fecSign

            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bSuccedded = False
            End Try


            If (bSuccedded = True) Then

                Dim objResp As afipFEC.ConsultarCodigoDescripcionReturnType = Nothing
                Try

                    Dim objClient As New afipFEC.FECredService()
                    objClient.Url = fecDireccionServicioURL

                    If ProxyUserName = "" Then
                    Else
                        objClient.Proxy = proxydatos()
                    End If

                    objResp = objClient.consultarTiposFormasCancelacion(objAuth)
                    xfecRealRespuestaConsultarTipoFormaCancelacion = objResp

                    If objResp Is Nothing Then
                        bSuccedded = False
                    Else
                        bSuccedded = True
                        ' The same rule applies as in test mode: bSuccedded is already True when
                        ' the production format errors are loaded, so they never turn the result
                        ' to False.
                        If objResp.arrayErroresFormato IsNot Nothing Then fecRealCargarErrores2(objResp.arrayErroresFormato, 0)
                    End If

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bSuccedded = False
                End Try

                If ArchivoXMLRecibido <> "" Then
                    Try

                        Dim serialWriter As StreamWriter
                        Dim xmlSerial As XmlSerializer

                        xmlSerial = New XmlSerializer(GetType(afipFEC.ConsultarCodigoDescripcionReturnType))
                        serialWriter = New StreamWriter(ArchivoXMLRecibido)
                        xmlSerial.Serialize(serialWriter, objResp)
                        serialWriter.Close()

                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If

            End If

        End If

        ' The return value depends only on whether a response object arrived without an exception;
        ' a failed XML dump never changes it.
        Return bSuccedded
    End Function

    ''' <summary>
    ''' Same flow as fecconsultarTiposFormasCancelacion, applied to consultarTiposMotivosRechazo,
    ''' with the answer left in the xfecRespuestaconsultarTiposMotivosRechazo fields and the same
    ''' True, False and error-code rules.
    ''' </summary>
    Public Function fecconsultarTiposMotivosRechazo() As Boolean
        'Section 1
        'Varaibles reset
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim bSuccedded As Boolean = True

        'items de error de validacion
        ifecErrorItemCantidad = 0
        xfecRespuestaconsultarTiposMotivosRechazo = Nothing
        xfecRealRespuestaconsultarTiposMotivosRechazo = Nothing

        Dim iCantidadComprobante As Integer = 0

        ' The same strCuit handling as above: an empty value becomes "0" permanently, and a
        ' non-numeric one throws to the caller from outside any Try.
        If strCuit = "" Then strCuit = "0"
        Dim cuits As Int64 = CType(strCuit, Int64)

        If Modo = modoFiscal.Test Then

            Dim objAuth As New FECTest.AuthRequestType()
            Try
                objAuth.cuitRepresentada = cuit
                objAuth.token = fectoken
                objAuth.sign = fecSign

            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bSuccedded = False
            End Try

            If (bSuccedded = True) Then

                Dim objResp As FECTest.ConsultarCodigoDescripcionReturnType = Nothing

                Try
                    Dim objClient As New FECTest.FECredService()
                    objClient.Url = fecDireccionServicioTestURL

                    If ProxyUserName = "" Then
                    Else
                        objClient.Proxy = proxydatos()
                    End If

                    ' The request carries only the auth object; the list of codes comes back in
                    ' the ConsultarCodigoDescripcionReturnType response stored next.
                    objResp = objClient.consultarTiposMotivosRechazo(objAuth)
                    xfecRespuestaconsultarTiposMotivosRechazo = objResp

                    If objResp Is Nothing Then
                        bSuccedded = False
                    Else
                        ' True is set before format errors are loaded, so format errors alone do
                        ' not make this method return False.
                        bSuccedded = True

                        If objResp.arrayErroresFormato IsNot Nothing Then fecCargarErrores2(objResp.arrayErroresFormato, 0)
                    End If

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bSuccedded = False
                End Try

                ' Each call overwrites the dump file, so calling the two fec queries in turn
                ' leaves only the second response on disk.
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim serialWriter As StreamWriter
                        Dim xmlSerial As XmlSerializer
                        xmlSerial = New XmlSerializer(GetType(FECTest.ConsultarCodigoDescripcionReturnType))
                        serialWriter = New StreamWriter(ArchivoXMLRecibido)
                        xmlSerial.Serialize(serialWriter, objResp)
                        serialWriter.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If

            End If

        Else

            ' Production branch with afipFEC types and fecDireccionServicioURL, mirroring the test
            ' branch step for step.
            Dim objAuth As New afipFEC.AuthRequestType()
            Try
                objAuth.cuitRepresentada = cuit
                objAuth.token = fectoken
                objAuth.sign = fecSign

            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bSuccedded = False
            End Try


            If (bSuccedded = True) Then

                Dim objResp As afipFEC.ConsultarCodigoDescripcionReturnType = Nothing

                Try

                    Dim objClient As New afipFEC.FECredService()
                    objClient.Url = fecDireccionServicioURL

                    If ProxyUserName = "" Then
                    Else
                        objClient.Proxy = proxydatos()
                    End If

                    objResp = objClient.consultarTiposMotivosRechazo(objAuth)
                    ' The production answer fills xfecRealRespuestaconsultarTiposMotivosRechazo;
                    ' the test field stays Nothing from the reset.
                    xfecRealRespuestaconsultarTiposMotivosRechazo = objResp

                    If objResp Is Nothing Then
                        bSuccedded = False
                    Else
                        bSuccedded = True
                        ' Format errors go to the production loader fecRealCargarErrores2 with tag
                        ' 0, as in the other fec query.
                        If objResp.arrayErroresFormato IsNot Nothing Then fecRealCargarErrores2(objResp.arrayErroresFormato, 0)
                    End If

                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bSuccedded = False
                End Try

                If ArchivoXMLRecibido <> "" Then
                    Try

                        Dim serialWriter As StreamWriter
                        Dim xmlSerial As XmlSerializer

                        xmlSerial = New XmlSerializer(GetType(afipFEC.ConsultarCodigoDescripcionReturnType))
                        serialWriter = New StreamWriter(ArchivoXMLRecibido)
                        xmlSerial.Serialize(serialWriter, objResp)
                        serialWriter.Close()

                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If

            End If

        End If

        ' False means setup failed, the call threw or no response came back; True still allows
        ' format errors in the fec list.
        Return bSuccedded
    End Function

End Class
