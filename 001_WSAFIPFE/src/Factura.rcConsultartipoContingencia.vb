' Queries a remote service for contingency types and issuer categories, and dispatches
' packaging-type queries elsewhere. The service used depends on rcVersion, and Modo picks test or
' production endpoints. Each query method first resets the shared error fields
' (strUltimoMensajeError, iUltimoNumeroError, ircErrorItemCantidad) and clears its pair of
' response fields. It then checks that strCuit is numeric and builds an AuthRequestType from cuit,
' rctoken and rcSign. Next it calls the service, keeps the reply in the matching test or
' production field, passes any format errors to a loader, and can write the reply as XML to
' ArchivoXMLRecibido. Error code 55 marks a bad CUIT or credential conversion, and 66 marks a
' failed service call.
Imports System.ServiceModel
Imports System.Xml.Serialization
Imports System.IO
Imports System.Web.Services


Imports WSAFIPFE.cAFIPMTXCA
Imports WSAFIPFE.cAFIPWSFE
Imports WSAFIPFE.cAFIPWSFEX
Imports WSAFIPFE.cAFIPWSBFE
Imports WSAFIPFE.cAFIPWSCDC
Imports WSAFIPFE.cAFIPWSCARGA

Imports WSAFIPFE.sdtConsultaconstatacion
Imports WSAFIPFE.ws_constatacion
Imports WSAFIPFE.cIngresoTicketAcceso



Imports System.Windows.Forms


Imports WSAFIPFE.tdconsultaComprobantes
Imports WSAFIPFE.wsconsultaComprobante


Imports IDO

Imports IDO.sdtidoCobranza
Imports IDO.sdtidoCobranzaResumen


Imports IDO.sdtidoConfiguracion


Imports IDO.wsidoHistorico
Imports IDO.wsidoConfiguracion


Imports MySql.Data.MySqlClient
Imports System.Configuration.ConfigurationManager

Partial Public Class Factura



    ''' <summary>
    ''' Returns True when the service answered with a non-null reply, even if that reply carries
    ''' format errors. It returns False on a conversion failure, a call exception or a null reply.
    ''' </summary>
    Public Function rcConsultartipoContingencia() As Boolean

        ' rcVersion 1 hands the whole job to rhConsultartipoContingencia and 2 to
        ' raConsultartipoContingencia. Those methods do their own state reset, so nothing below
        ' runs for them.
        Select Case rcVersion
            Case 1
                Return rhConsultartipoContingencia()
            Case 2
                Return raConsultartipoContingencia()
            ' Case 0 does nothing, so 0 falls through to the RemCarneService query below. So does
            ' any value other than 1 or 2.
            Case 0

        End Select

        ' Cleared before any work so a caller reading these after a True return never sees an
        ' error left by an earlier call.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim blnRespuestaProceso As Boolean
        Dim lngCuit As Long
        Dim rcPtoVta As Integer
        blnRespuestaProceso = True
        ' The error loaders called below report through this shared count, so it starts at zero
        ' for each query.
        ircErrorItemCantidad = 0

        ' Both the test and production reply fields are cleared, so after the call only the one
        ' matching Modo can be non-null.
        xrcRespuestaConsultarTipoContingencia = Nothing

        xrcRealRespuestaConsultarTipoContingencia = Nothing

        rcPtoVta = 0


        ' An empty CUIT is turned into "0" so it passes the numeric check below. Note that this
        ' writes back to strCuit itself.
        If strCuit = "" Then
            strCuit = "0"
        End If
        ' The parsed value serves only as a check. For example, "20123456789" parses, while
        ' "20-12345678-9" makes CLng throw and the method returns False with code 55 before any
        ' network call.
        Try
            lngCuit = CLng(strCuit)
        Catch ex As Exception
            iUltimoNumeroError = 55
            strUltimoMensajeError = ex.Message
            Return False
        End Try

        ' Test mode uses the rcAFIPTest proxy types and rcDireccionServicioTestURL. Every other
        ' Modo uses the rcAFIP types and rcDireccionServicioURL.
        If Modo = modoFiscal.Test Then

            Dim rcAuth As New rcAFIPTest.AuthRequestType

            Try
                ' The CUIT sent to the service comes from cuit, not from the strCuit value checked
                ' above. If this conversion throws, code 55 is set and the service call is
                ' skipped.
                rcAuth.cuitRepresentada = CLng(cuit)
                rcAuth.token = rctoken
                rcAuth.sign = rcSign


            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                blnRespuestaProceso = False
            End Try
            ' Reached with False only when building the credentials failed. In that case neither
            ' the call nor the XML dump happens.
            If blnRespuestaProceso = True Then
                Dim rcServer As rcAFIPTest.RemCarneService
                Dim rcresult As rcAFIPTest.ConsultarTiposContingenciaReturnType = Nothing

                Try
                    rcServer = New rcAFIPTest.RemCarneService()
                    ' The endpoint is taken from the shared URL field on every call, so changing
                    ' it between calls takes effect on the next query.
                    rcServer.Url = rcDireccionServicioTestURL
                    ' A proxy is attached only when ProxyUserName is non-empty; otherwise the
                    ' client keeps its default connection settings.
                    If ProxyUserName = "" Then
                    Else
                        rcServer.Proxy = proxydatos()
                    End If
                    rcresult = rcServer.consultarTiposContingencia(rcAuth)

                    ' The reply is stored before the null check, so callers can inspect whatever
                    ' came back, including a reply that only holds errors.
                    xrcRespuestaConsultarTipoContingencia = rcresult
                    If rcresult Is Nothing Then
                        blnRespuestaProceso = False
                        ' A null reply skips the error loading and jumps straight to the optional
                        ' XML dump, which then serializes Nothing.
                        GoTo rcConsultartipoContingencia_Exit
                    Else
                        blnRespuestaProceso = True
                        ' Format errors do not turn the result to False. They are only handed to
                        ' rcCargarErrores2 starting at index 0, and the method still returns True.
                        If rcresult.arrayErroresFormato Is Nothing Then
                        Else
                            rcCargarErrores2(rcresult.arrayErroresFormato, 0)
                        End If
                    End If
                Catch ex As Exception
                    ' Any exception from creating the client, setting the proxy or making the SOAP
                    ' call is reported as code 66 with the exception text.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    blnRespuestaProceso = False
                End Try
rcConsultartipoContingencia_Exit:

                ' The reply is written to disk only when a target path is set. This runs after a
                ' success, after a null reply and after a code 66 exception.
                If ArchivoXMLRecibido = "" Then
                Else
                    Try
                        Dim xs As New Xml.Serialization.XmlSerializer(GetType(rcAFIPTest.ConsultarTiposContingenciaReturnType))
                        Dim tw As New StreamWriter(ArchivoXMLRecibido)
                        ' StreamWriter creates or overwrites the file. When rcresult is Nothing,
                        ' the file receives the serializer's output for a null object.
                        xs.Serialize(tw, rcresult)
                        tw.Close()
                    Catch ex As Exception
                        ' A failure to write the file is kept separately in strArchivoXMLError and
                        ' does not change the return value. This field is only assigned on failure
                        ' and is not cleared here.
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If
        Else

            ' The production branch mirrors the test branch but uses the rcAFIP proxy types and
            ' the production URL.
            Dim rcAuth As New rcAFIP.AuthRequestType
            Try
                rcAuth.cuitRepresentada = CLng(cuit)
                rcAuth.token = rctoken
                rcAuth.sign = rcSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                blnRespuestaProceso = False
            End Try
            If blnRespuestaProceso = True Then
                Dim rcServer2 As rcAFIP.RemCarneService
                Dim rcresult2 As rcAFIP.ConsultarTiposContingenciaReturnType = Nothing
                Try
                    rcServer2 = New rcAFIP.RemCarneService()
                    ' The production URL comes from rcDireccionServicioURL, the counterpart of the
                    ' test URL used above.
                    rcServer2.Url = rcDireccionServicioURL
                    If ProxyUserName = "" Then
                    Else
                        rcServer2.Proxy = proxydatos()
                    End If
                    rcresult2 = rcServer2.consultarTiposContingencia(rcAuth)

                    ' Production replies go to the Real field, which keeps them apart from test
                    ' replies because the two proxy types differ.
                    xrcRealRespuestaConsultarTipoContingencia = rcresult2


                    If rcresult2 Is Nothing Then
                        blnRespuestaProceso = False
                        GoTo rcConsultartipoContingencia_Exit1
                    Else
                        blnRespuestaProceso = True
                        If rcresult2.arrayErroresFormato Is Nothing Then
                        Else
                            ' Production format errors go to rcRealCargarErrores2, which takes the
                            ' rcAFIP error type rather than the test one.
                            rcRealCargarErrores2(rcresult2.arrayErroresFormato, 0)
                        End If
                    End If

                Catch ex As Exception

                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    blnRespuestaProceso = False
                End Try
rcConsultartipoContingencia_Exit1:
                ' The same optional dump as in test mode, serialized with the production reply
                ' type.
                If ArchivoXMLRecibido = "" Then
                Else
                    Try
                        Dim xs As New Xml.Serialization.XmlSerializer(GetType(rcAFIP.ConsultarTiposContingenciaReturnType))
                        Dim tw As New StreamWriter(ArchivoXMLRecibido)
                        xs.Serialize(tw, rcresult2)
                        tw.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If

            End If
        End If

        ' The flag reflects only the credential step and the service call, never the XML file
        ' write.
        Return blnRespuestaProceso

    End Function

    ''' <summary>
    ''' Contingency-type query against RemHarinaService, reached when rcVersion is 1. It follows the
    ''' same reset, check, call and dump sequence, but its replies are
    ''' ConsultarCodigoDescripcionReturnType.
    ''' </summary>
    Friend Function rhConsultartipoContingencia() As Boolean

        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim blnRespuestaProceso As Boolean
        Dim lngCuit As Long
        Dim rcPtoVta As Integer
        blnRespuestaProceso = True
        ircErrorItemCantidad = 0

        ' The rh reply fields are cleared here. The rc and ra fields are left untouched by this
        ' path.
        xrhRespuestaConsultarTipoContingencia = Nothing

        xrhRealRespuestaConsultarTipoContingencia = Nothing

        rcPtoVta = 0


        If strCuit = "" Then
            strCuit = "0"
        End If
        Try
            lngCuit = CLng(strCuit)
        Catch ex As Exception
            iUltimoNumeroError = 55
            strUltimoMensajeError = ex.Message
            Return False
        End Try

        If Modo = modoFiscal.Test Then

            Dim rcAuth As New rhAFIPTest.AuthRequestType

            Try
                rcAuth.cuitRepresentada = CLng(cuit)
                rcAuth.token = rctoken
                rcAuth.sign = rcSign


            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                blnRespuestaProceso = False
            End Try
            If blnRespuestaProceso = True Then
                ' The client type changes to RemHarinaService, while the method name
                ' consultarTiposContingencia stays the same.
                Dim rcServer As rhAFIPTest.RemHarinaService
                Dim rcresult As rhAFIPTest.ConsultarCodigoDescripcionReturnType = Nothing

                Try
                    rcServer = New rhAFIPTest.RemHarinaService()
                    ' The same rcDireccionServicioTestURL field serves all three services, so it
                    ' must point at the right service before a version-1 call.
                    rcServer.Url = rcDireccionServicioTestURL
                    If ProxyUserName = "" Then
                    Else
                        rcServer.Proxy = proxydatos()
                    End If
                    rcresult = rcServer.consultarTiposContingencia(rcAuth)

                    xrhRespuestaConsultarTipoContingencia = rcresult
                    If rcresult Is Nothing Then
                        blnRespuestaProceso = False
                        GoTo rhConsultartipoContingencia_Exit
                    Else
                        blnRespuestaProceso = True
                        If rcresult.arrayErroresFormato Is Nothing Then
                        Else
                            ' Test-mode format errors are loaded by rhCargarErrores2 from index 0
                            ' and leave the True result unchanged.
                            rhCargarErrores2(rcresult.arrayErroresFormato, 0)
                        End If
                    End If
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    blnRespuestaProceso = False
                End Try
rhConsultartipoContingencia_Exit:

                If ArchivoXMLRecibido = "" Then
                Else
                    Try
                        ' The serializer type must match the reply type returned by this proxy, or
                        ' Serialize throws and only strArchivoXMLError is set.
                        Dim xs As New Xml.Serialization.XmlSerializer(GetType(rhAFIPTest.ConsultarCodigoDescripcionReturnType))
                        Dim tw As New StreamWriter(ArchivoXMLRecibido)
                        xs.Serialize(tw, rcresult)
                        tw.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If
        Else

            ' Production credentials for RemHarinaService are built from the same cuit, rctoken
            ' and rcSign fields as every other path here.
            Dim rcAuth As New rhAFIP.AuthRequestType
            Try
                rcAuth.cuitRepresentada = CLng(cuit)
                rcAuth.token = rctoken
                rcAuth.sign = rcSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                blnRespuestaProceso = False
            End Try
            If blnRespuestaProceso = True Then
                Dim rcServer2 As rhAFIP.RemHarinaService
                Dim rcresult2 As rhAFIP.ConsultarCodigoDescripcionReturnType = Nothing
                Try
                    rcServer2 = New rhAFIP.RemHarinaService()
                    rcServer2.Url = rcDireccionServicioURL
                    If ProxyUserName = "" Then
                    Else
                        rcServer2.Proxy = proxydatos()
                    End If
                    rcresult2 = rcServer2.consultarTiposContingencia(rcAuth)

                    ' The production reply is stored before the null check, as in the test branch.
                    xrhRealRespuestaConsultarTipoContingencia = rcresult2

                    If rcresult2 Is Nothing Then
                        blnRespuestaProceso = False
                        GoTo rhConsultartipoContingencia_Exit1
                    Else
                        blnRespuestaProceso = True
                        If rcresult2.arrayErroresFormato Is Nothing Then
                        Else
                            rhRealCargarErrores2(rcresult2.arrayErroresFormato, 0)
                        End If
                    End If

                Catch ex As Exception

                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    blnRespuestaProceso = False
                End Try
' Reached after a null reply, a success or a code 66 exception, so the dump file reflects whatever
' rcresult2 holds at that point.
rhConsultartipoContingencia_Exit1:
                If ArchivoXMLRecibido = "" Then
                Else
                    Try
                        Dim xs As New Xml.Serialization.XmlSerializer(GetType(rhAFIP.ConsultarCodigoDescripcionReturnType))
                        Dim tw As New StreamWriter(ArchivoXMLRecibido)
                        xs.Serialize(tw, rcresult2)
                        tw.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If

            End If
        End If

        ' True only when a non-null reply arrived and no earlier step raised an error.
        Return blnRespuestaProceso

    End Function

    ''' <summary>
    ''' Contingency-type query against RemAzucarService, reached when rcVersion is 2. Its reply
    ''' fields, error loaders and proxy types are the ra-prefixed ones.
    ''' </summary>
    Friend Function raConsultartipoContingencia() As Boolean

        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim blnRespuestaProceso As Boolean
        Dim lngCuit As Long
        Dim rcPtoVta As Integer
        blnRespuestaProceso = True
        ircErrorItemCantidad = 0

        ' Only the ra reply pair is reset, so the rc and rh fields from earlier calls remain
        ' readable.
        xraRespuestaConsultarTipoContingencia = Nothing

        xraRealRespuestaConsultarTipoContingencia = Nothing

        rcPtoVta = 0


        If strCuit = "" Then
            strCuit = "0"
        End If
        Try
            lngCuit = CLng(strCuit)
        Catch ex As Exception
            iUltimoNumeroError = 55
            strUltimoMensajeError = ex.Message
            Return False
        End Try

        If Modo = modoFiscal.Test Then

            Dim rcAuth As New raAFIPTest.AuthRequestType

            Try
                rcAuth.cuitRepresentada = CLng(cuit)
                rcAuth.token = rctoken
                rcAuth.sign = rcSign


            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                blnRespuestaProceso = False
            End Try
            If blnRespuestaProceso = True Then
                Dim rcServer As raAFIPTest.RemAzucarService
                Dim rcresult As raAFIPTest.ConsultarCodigoDescripcionReturnType = Nothing

                Try
                    ' A fresh client is created on every call, so proxy and URL settings are
                    ' applied each time.
                    rcServer = New raAFIPTest.RemAzucarService()
                    ' The URL again comes from the shared test field used by the rc and rh paths.
                    rcServer.Url = rcDireccionServicioTestURL
                    If ProxyUserName = "" Then
                    Else
                        rcServer.Proxy = proxydatos()
                    End If
                    rcresult = rcServer.consultarTiposContingencia(rcAuth)

                    xraRespuestaConsultarTipoContingencia = rcresult
                    If rcresult Is Nothing Then
                        blnRespuestaProceso = False
                        GoTo raConsultartipoContingencia_Exit
                    Else
                        blnRespuestaProceso = True
                        If rcresult.arrayErroresFormato Is Nothing Then
                        Else
                            ' Format errors from the RemAzucarService test endpoint go to
                            ' raCargarErrores2 from index 0.
                            raCargarErrores2(rcresult.arrayErroresFormato, 0)
                        End If
                    End If
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    blnRespuestaProceso = False
                End Try
raConsultartipoContingencia_Exit:

                If ArchivoXMLRecibido = "" Then
                Else
                    Try
                        ' The dump uses the raAFIPTest reply type, which must match rcresult.
                        Dim xs As New Xml.Serialization.XmlSerializer(GetType(raAFIPTest.ConsultarCodigoDescripcionReturnType))
                        Dim tw As New StreamWriter(ArchivoXMLRecibido)
                        xs.Serialize(tw, rcresult)
                        tw.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If
        Else

            Dim rcAuth As New raAFIP.AuthRequestType
            Try
                rcAuth.cuitRepresentada = CLng(cuit)
                rcAuth.token = rctoken
                rcAuth.sign = rcSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                blnRespuestaProceso = False
            End Try
            If blnRespuestaProceso = True Then
                Dim rcServer2 As raAFIP.RemAzucarService
                Dim rcresult2 As raAFIP.ConsultarCodigoDescripcionReturnType = Nothing
                Try
                    ' The production RemAzucarService client is set up the same way as the test
                    ' one.
                    rcServer2 = New raAFIP.RemAzucarService()
                    rcServer2.Url = rcDireccionServicioURL
                    If ProxyUserName = "" Then
                    Else
                        rcServer2.Proxy = proxydatos()
                    End If
                    rcresult2 = rcServer2.consultarTiposContingencia(rcAuth)

                    ' The production reply goes to xraRealRespuestaConsultarTipoContingencia
                    ' before being checked for null.
                    xraRealRespuestaConsultarTipoContingencia = rcresult2

                    If rcresult2 Is Nothing Then
                        blnRespuestaProceso = False
                        GoTo raConsultartipoContingencia_Exit1
                    Else
                        blnRespuestaProceso = True
                        If rcresult2.arrayErroresFormato Is Nothing Then
                        Else
                            raRealCargarErrores2(rcresult2.arrayErroresFormato, 0)
                        End If
                    End If

                Catch ex As Exception

                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    blnRespuestaProceso = False
                End Try
raConsultartipoContingencia_Exit1:
                If ArchivoXMLRecibido = "" Then
                Else
                    Try
                        ' Serialized with the raAFIP production reply type to the same
                        ' ArchivoXMLRecibido path used by every query.
                        Dim xs As New Xml.Serialization.XmlSerializer(GetType(raAFIP.ConsultarCodigoDescripcionReturnType))
                        Dim tw As New StreamWriter(ArchivoXMLRecibido)
                        xs.Serialize(tw, rcresult2)
                        tw.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If

            End If
        End If

        ' The caller reads the details from the shared error fields and the ra reply fields.
        Return blnRespuestaProceso

    End Function


    ''' <summary>
    ''' Asks the meat service for issuer categories. rcVersion 1 and 2 are rejected before any state
    ''' is reset: they return False with a message and leave iUltimoNumeroError as it was. Every
    ''' other rcVersion value queries RemCarneService.
    ''' </summary>
    Public Function rcConsultarCategoriaEmisor() As Boolean


        ' Declared before the version check because the early returns for versions 1 and 2 skip
        ' all later setup.
        Dim blnRespuestaProceso As Boolean
        Dim lngCuit As Long
        Dim rcPtoVta As Integer

        Select Case rcVersion
            Case 1
                strUltimoMensajeError = "método no corresponde a remito harinero "
                Return False
            Case 2
                strUltimoMensajeError = "método no soportado en el servidor azucarero"
                Return False
        End Select

        ' This reset happens only after the version check passes. A rejected call therefore keeps
        ' the previous iUltimoNumeroError together with the new message.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0


        blnRespuestaProceso = True
        ircErrorItemCantidad = 0

        ' Categories use their own reply fields, separate from the contingency-type fields, so
        ' both results can be held at once.
        xrcRespuestaConsultarCategoriasEmisor = Nothing

        xrcRealRespuestaConsultarCategoriasEmisor = Nothing

        rcPtoVta = 0


        ' The same empty-to-"0" rule and code 55 check apply here as in the contingency queries.
        If strCuit = "" Then
            strCuit = "0"
        End If
        Try
            lngCuit = CLng(strCuit)
        Catch ex As Exception
            iUltimoNumeroError = 55
            strUltimoMensajeError = ex.Message
            Return False
        End Try

        ' Test versus production selection works as in rcConsultartipoContingencia, with the same
        ' URL fields and proxy rule.
        If Modo = modoFiscal.Test Then

            Dim rcAuth As New rcAFIPTest.AuthRequestType

            Try
                rcAuth.cuitRepresentada = CLng(cuit)
                rcAuth.token = rctoken
                rcAuth.sign = rcSign


            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                blnRespuestaProceso = False
            End Try
            If blnRespuestaProceso = True Then
                Dim rcServer As rcAFIPTest.RemCarneService
                Dim rcresult As rcAFIPTest.ConsultarCategoriasEmisorReturnType = Nothing
                Try
                    rcServer = New rcAFIPTest.RemCarneService()
                    rcServer.Url = rcDireccionServicioTestURL
                    If ProxyUserName = "" Then
                    Else
                        rcServer.Proxy = proxydatos()
                    End If
                    ' The service operation is consultarTiposCategoriaEmisor, and its reply type
                    ' is ConsultarCategoriasEmisorReturnType.
                    rcresult = rcServer.consultarTiposCategoriaEmisor(rcAuth)
                    xrcRespuestaConsultarCategoriasEmisor = rcresult
                    If rcresult Is Nothing Then
                        blnRespuestaProceso = False
                        ' A null reply returns False and skips straight to the optional dump,
                        ' which then writes a null object.
                        GoTo rcConsultarCategoriesmisor_Exit
                    Else
                        blnRespuestaProceso = True
                        If rcresult.arrayErroresFormato Is Nothing Then
                        Else
                            rcCargarErrores2(rcresult.arrayErroresFormato, 0)
                        End If
                    End If
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    blnRespuestaProceso = False
                End Try
rcConsultarCategoriesmisor_Exit:


                ' The dump overwrites the same file used by the other queries, so only the last
                ' query's reply remains on disk.
                If ArchivoXMLRecibido = "" Then
                Else
                    Try
                        Dim xs As New Xml.Serialization.XmlSerializer(GetType(rcAFIPTest.ConsultarCategoriasEmisorReturnType))
                        Dim tw As New StreamWriter(ArchivoXMLRecibido)
                        xs.Serialize(tw, rcresult)
                        tw.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If


            End If
        Else

            Dim rcAuth As New rcAFIP.AuthRequestType
            Try
                rcAuth.cuitRepresentada = CLng(cuit)
                rcAuth.token = rctoken
                rcAuth.sign = rcSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                blnRespuestaProceso = False
            End Try
            If blnRespuestaProceso = True Then
                Dim rcServer2 As rcAFIP.RemCarneService
                Dim rcresult2 As rcAFIP.ConsultarCategoriasEmisorReturnType = Nothing
                Try
                    rcServer2 = New rcAFIP.RemCarneService()
                    rcServer2.Url = rcDireccionServicioURL
                    If ProxyUserName = "" Then
                    Else
                        rcServer2.Proxy = proxydatos()
                    End If
                    ' The production call mirrors the test one, with replies stored in
                    ' xrcRealRespuestaConsultarCategoriasEmisor.
                    rcresult2 = rcServer2.consultarTiposCategoriaEmisor(rcAuth)

                    xrcRealRespuestaConsultarCategoriasEmisor = rcresult2
                    If rcresult2 Is Nothing Then
                        blnRespuestaProceso = False
                        GoTo rcConsultarCategoriesmisor_Exit1
                    Else
                        blnRespuestaProceso = True
                        If rcresult2.arrayErroresFormato Is Nothing Then
                        Else
                            rcRealCargarErrores2(rcresult2.arrayErroresFormato, 0)
                        End If
                    End If
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    blnRespuestaProceso = False
                End Try
rcConsultarCategoriesmisor_Exit1:


                ' A write failure here sets only strArchivoXMLError.
                If ArchivoXMLRecibido = "" Then
                Else
                    Try
                        Dim xs As New Xml.Serialization.XmlSerializer(GetType(rcAFIP.ConsultarCategoriasEmisorReturnType))
                        Dim tw As New StreamWriter(ArchivoXMLRecibido)
                        xs.Serialize(tw, rcresult2)
                        tw.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If


            End If

        End If


        ' Format errors loaded above still leave this True.
        Return blnRespuestaProceso

    End Function

    ''' <summary>
    ''' Only dispatches by rcVersion: 1 runs rhconsultarTiposEmbalaje and 2 runs
    ''' raconsultarTiposEmbalaje, returning their result.
    ''' </summary>
    Public Function rcconsultartiposembalaje() As Boolean

        Select Case rcVersion
            ' Case 0 only sets the message and has no Return, so the function ends and yields
            ' Boolean's default False. The error number is not changed on this path.
            Case 0
                strUltimoMensajeError = "método no soportado para el remito cárnico"
            Case 1
                ' Any rcVersion outside 0, 1 and 2 also reaches the end without a Return and gets
                ' False, with no message set.
                Return rhconsultarTiposEmbalaje()
            Case 2
                ' The ra packaging query owns its own state reset and reply fields.
                Return raconsultarTiposEmbalaje()
        End Select


    End Function

End Class
