' Queries the remote remito service for delivery notes visible to an authorizer, filtered by role,
' authorization state, date range and optionally issuer CUIT and page. A Factura instance supplies
' the CUIT, token and sign, the target URL, the optional proxy and the optional XML dump path.
' Results land in shared fields rather than the return value. The test branch fills
' xrcrespuestaconsultarremitoemisor and the production branch fills
' xrcRealrespuestaconsultarremitoemisor, and each branch then loads the reply's error lists. The
' Boolean result only says whether a reply object came back without an exception; callers must
' inspect the error fields for service-side rejections.
Imports System
Imports System.Runtime.InteropServices
Imports Google.GData.Extensions
Imports Google.GData.Client
Imports Google.GData.Spreadsheets
Imports System.Security.Cryptography
Imports MySql.Data.MySqlClient
Imports QRCoder
Imports System.IO
Imports System.Xml.Serialization
Imports System.Web.Script
Imports System.Web.Script.Serialization
Partial Public Class Factura
    ''' <summary>
    ''' cDesde and cHasta are yyyyMMdd strings, and blank means today. cCuitEmisor and cnropagina
    ''' are numeric strings, and blank means "don't filter" and "don't page". Returns False on a bad
    ''' date, a failed auth setup, a call exception or a null reply.
    ''' </summary>
    Function rcConsultarRemitoPorAutorizador(cRolAutorizador As String, cEstadoAutorizador As String, cDesde As String, cHasta As String, cCuitEmisor As String, cnropagina As String) As Boolean

        ' With rcVersion 1 the whole request is handed to rhConsultarRemitoPorAutorizador and none
        ' of the state below is reset here.
        If Me.rcVersion = 1 Then
            Return Me.rhConsultarRemitoPorAutorizador(cRolAutorizador, cEstadoAutorizador, cDesde, cHasta, cCuitEmisor, cnropagina)
        End If

        ' Error state and both response fields are cleared up front, so a failed call never leaves
        ' a previous query's reply or message visible to the caller.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim bRet As Boolean = True

        ' The error-item counter starts at zero for this query before the error loaders below run.
        ircErrorItemCantidad = 0

        xrcrespuestaconsultarremitoemisor = Nothing
        xrcRealrespuestaconsultarremitoemisor = Nothing


        Dim cantpag As Integer = 0
        Dim bBuscarPagina As Boolean = True
        Dim bPagina As Boolean = True
        ' A blank page becomes "0" so CShort below cannot fail, and bPagina False tells the
        ' service to ignore it. For example, "" is sent as page 0 with the paging flag off.
        If Trim(cnropagina) = "" Then
            cnropagina = "0"
            bPagina = False
        End If
        ' A blank issuer becomes "0" so CLng succeeds, and bBuscarPagina False marks the issuer
        ' filter as unused. A non-numeric value is not checked here; CLng then throws inside the
        ' call's Try and yields error 66.
        If Trim(cCuitEmisor) = "" Then
            cCuitEmisor = "0"
            bBuscarPagina = False
        End If

        'VALIDA QUE EL ROL AUTORIZADOR SEA CORRECTO
        ' declaramos los objetos
        Dim rhdato_Rango As New rcAFIPTest.RangoFechasType()
        Dim rhdato_RolAutorizador As New rcAFIPTest.RolAutorizadorSimpleType()
        Dim rhdato_EstadoAutorizacion As New rcAFIPTest.EstadoAutorizacionSimpleType()

        Dim rcdato_Rango As New rcAFIP.RangoFechasType()
        Dim rcdato_RolAutorizador As New rcAFIP.RolAutorizadorSimpleType()
        Dim rcdato_EstadoAutorizacion As New rcAFIP.EstadoAutorizacionSimpleType()
        ' Test and production use separate generated proxy namespaces whose types are not
        ' interchangeable, so each branch builds its own request and response objects.
        If modo = modoFiscal.Test Then
            If True Then
                ' Input is trimmed and upper-cased, so " dep" maps to DEP. An unrecognised role
                ' leaves the enum at the value it was created with instead of raising an error.
                Select Case cRolAutorizador.Trim.ToUpper
                    Case "0", "TIT"
                        rhdato_RolAutorizador = rcAFIPTest.RolAutorizadorSimpleType.TIT
                    Case "1", "DEP"
                        rhdato_RolAutorizador = rcAFIPTest.RolAutorizadorSimpleType.DEP
                End Select
                ' Accepts the numeric code, the short code or the Spanish word. An unmatched state
                ' silently keeps the enum's initial value.
                Select Case cEstadoAutorizador.Trim.ToUpper
                    Case "0", "PE", "PENDIENTE"
                        rhdato_EstadoAutorizacion = rcAFIPTest.EstadoAutorizacionSimpleType.PE
                    Case "1", "AU", "AUTORIZADO"
                        rhdato_EstadoAutorizacion = rcAFIPTest.EstadoAutorizacionSimpleType.AU
                    Case "2", "RC", "RECHAZADO", "NOACEPTADO"
                        rhdato_EstadoAutorizacion = rcAFIPTest.EstadoAutorizacionSimpleType.RE
                    Case "0", "PE", "PENDIENTE"
                        rhdato_EstadoAutorizacion = rcAFIPTest.EstadoAutorizacionSimpleType.PE
                End Select
            End If
            ' declaramos el tipo del autorizador
            Dim rhobjAuth As New rcAFIPTest.AuthRequestType()
            Dim rhret As rcAFIPTest.ConsultarRemitosReturnType = Nothing
            Dim xVehiculo As New rcAFIPTest.VehiculoType

            Try
                ' If ParseExact throws on either date, later fields are not set. bRet goes False
                ' while iUltimoNumeroError stays 0, so only the message identifies a date error.
                If Trim(cDesde) = "" Then
                    rhdato_Rango.fechaDesde = Date.Now
                Else
                    rhdato_Rango.fechaDesde = Date.ParseExact(cDesde, "yyyyMMdd", Nothing)
                End If

                If Trim(cHasta) = "" Then
                    rhdato_Rango.fechaHasta = Date.Now
                Else
                    rhdato_Rango.fechaHasta = Date.ParseExact(cHasta, "yyyyMMdd", Nothing)
                End If
            Catch ex As Exception
                bRet = False
                strUltimoMensajeError = "la fecha debe ser en formato yyyyMMdd"
            End Try
            Try
                ' These values come from earlier state on the instance; the token and sign must
                ' already be obtained before this query runs.
                rhobjAuth.cuitRepresentada = Me.cuit
                rhobjAuth.token = rctoken
                rhobjAuth.sign = rcSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bRet = False
            End Try

            ' utilizar este bloque si utilizando la funcionalidad autorizar
            If bRet = True Then
                Try
                    ' creamos el objeto
                    Dim rhServicio As New rcAFIPTest.RemCarneService()
                    ' llamamos al WebService
                    rhServicio.Url = rcDireccionServicioTestURL
                    ' A proxy is attached only when a proxy user name is configured; otherwise the
                    ' default connection settings apply.
                    If ProxyUserName = "" Then
                    Else
                        rhServicio.Proxy = proxydatos()
                    End If
                    ' The argument order must match the generated proxy signature: auth, role,
                    ' state, range, issuer CUIT, issuer flag, page number, page flag.
                    rhret = rhServicio.consultarRemitosAutorizador(rhobjAuth _
                                                              , rhdato_RolAutorizador _
                                                              , rhdato_EstadoAutorizacion _
                                                              , rhdato_Rango _
                                                              , CLng(cCuitEmisor) _
                                                              , bBuscarPagina _
                                                              , CShort(cnropagina) _
                                                              , bPagina)

                        ' A null reply counts as failure but sets no error number or message.
                        If rhret Is Nothing Then
                            bRet = False
                        Else
                            bRet = True

                            ' The reply is stored before the errors are read, so callers can reach
                            ' the full response even when it carries service errors, and bRet
                            ' stays True in that case.
                            xrcrespuestaconsultarremitoemisor = rhret

                            ' obtenemos los errores
                            If Not (rhret.arrayErrores Is Nothing) Then
                                ' General errors and format errors go to different loaders with
                                ' different second arguments. Either list may be absent
                                ' independently.
                                rcCargarErrores(rhret.arrayErrores, 0)

                            End If
                            ' obtenemos los errores de formato
                            If Not (rhret.arrayErroresFormato Is Nothing) Then
                                rcCargarErrores2(rhret.arrayErroresFormato, 2)

                            End If
                        End If
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bRet = False
                End Try

            End If


            ' The dump runs whenever a path is set, even after a failed call. Write failures go
            ' only to strArchivoXMLError and do not change the Boolean result.
            If ArchivoXMLRecibido <> "" Then
                Try
                    '  Se inicializa el serializador con el tipo del Dto 
                    Dim xmlSerializer As System.Xml.Serialization.XmlSerializer = New System.Xml.Serialization.XmlSerializer(GetType(rcAFIPTest.ConsultarRemitosReturnType))
                    ' se crea el archivo 
                    Dim objStreamWriter As StreamWriter = New StreamWriter(ArchivoXMLRecibido)
                    ' serializando el objeto y se guarda en el archivo
                    xmlSerializer.Serialize(objStreamWriter, rhret)
                    ' Close is skipped if Serialize throws, so the writer is left open in that
                    ' case.
                    objStreamWriter.Close()
                Catch ex As Exception
                    strArchivoXMLError = ex.Message
                End Try
            End If

        Else
            ' Mirrors the test branch but uses the rcAFIP production proxy types, the production
            ' URL and the rcReal* error loaders.
            If True Then
                Select Case cRolAutorizador.Trim.ToUpper
                    Case "0", "TIT"
                        rcdato_RolAutorizador = rcAFIP.RolAutorizadorSimpleType.TIT
                    Case "1", "DEP"
                        rcdato_RolAutorizador = rcAFIP.RolAutorizadorSimpleType.DEP
                End Select
                Select Case cEstadoAutorizador.Trim.ToUpper
                    Case "0", "PE", "PENDIENTE"
                        rcdato_EstadoAutorizacion = rcAFIP.EstadoAutorizacionSimpleType.PE
                    Case "1", "AU", "AUTORIZADO"
                        rcdato_EstadoAutorizacion = rcAFIP.EstadoAutorizacionSimpleType.AU
                    ' Unlike the test branch, production also accepts "NC" as the rejected state.
                    Case "2", "RC", "RECHAZADO", "NOACEPTADO", "NC"
                        rcdato_EstadoAutorizacion = rcAFIP.EstadoAutorizacionSimpleType.RE
                    Case "0", "PE", "PENDIENTE"
                        rcdato_EstadoAutorizacion = rcAFIP.EstadoAutorizacionSimpleType.PE
                End Select
            End If
            ' declaramos el tipo del autorizador
            Dim rcobjAuth As New rcAFIP.AuthRequestType()
            Dim rcret As rcAFIP.ConsultarRemitosReturnType = Nothing
            Dim xVehiculo As New rcAFIP.VehiculoType

            Try
                If Trim(cDesde) = "" Then
                    rcdato_Rango.fechaDesde = Date.Now
                Else
                    rcdato_Rango.fechaDesde = Date.ParseExact(cDesde, "yyyyMMdd", Nothing)
                End If

                If Trim(cHasta) = "" Then
                    rcdato_Rango.fechaHasta = Date.Now
                Else
                    rcdato_Rango.fechaHasta = Date.ParseExact(cHasta, "yyyyMMdd", Nothing)
                End If
            Catch ex As Exception
                bRet = False
                strUltimoMensajeError = "la fecha debe ser en formato yyyyMMdd"
            End Try
            Try
                rcobjAuth.cuitRepresentada = Me.cuit
                rcobjAuth.token = rctoken
                rcobjAuth.sign = rcSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bRet = False
            End Try

            ' utilizar este bloque si utilizando la funcionalidad autorizar
            If bRet = True Then
                Try
                    ' creamos el objeto
                    Dim rcServicio As New rcAFIP.RemCarneService()
                    ' llamamos al WebService
                    rcServicio.Url = rcDireccionServicioURL
                    If ProxyUserName = "" Then
                    Else
                        rcServicio.Proxy = proxydatos()
                    End If
                    ' Same argument order as the test call. An exception here, including a CLng or
                    ' CShort conversion failure, is reported as error 66.
                    rcret = rcServicio.consultarRemitosAutorizador(rcobjAuth _
                                                              , rcdato_RolAutorizador _
                                                              , rcdato_EstadoAutorizacion _
                                                              , rcdato_Rango _
                                                              , CLng(cCuitEmisor) _
                                                              , bBuscarPagina _
                                                              , CShort(cnropagina) _
                                                              , bPagina)

                    If rcret Is Nothing Then
                        bRet = False
                    Else
                        bRet = True

                        ' The production reply is kept in its own field, separate from the test
                        ' field cleared at the start.
                        xrcRealrespuestaconsultarremitoemisor = rcret

                        ' obtenemos los errores
                        If Not (rcret.arrayErrores Is Nothing) Then
                            rcRealCargarErrores(rcret.arrayErrores, 0)

                        End If
                        ' obtenemos los errores de formato
                        If Not (rcret.arrayErroresFormato Is Nothing) Then
                            rcRealCargarErrores2(rcret.arrayErroresFormato, 2)

                        End If
                    End If
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bRet = False
                End Try

            End If


            ' The serializer is built for the production reply type, matching rcret, so a
            ' test-type object never reaches it.
            If ArchivoXMLRecibido <> "" Then
                Try
                    '  Se inicializa el serializador con el tipo del Dto 
                    Dim xmlSerializer As System.Xml.Serialization.XmlSerializer = New System.Xml.Serialization.XmlSerializer(GetType(rcAFIP.ConsultarRemitosReturnType))
                    ' se crea el archivo 
                    Dim objStreamWriter As StreamWriter = New StreamWriter(ArchivoXMLRecibido)
                    ' serializando el objeto y se guarda en el archivo
                    xmlSerializer.Serialize(objStreamWriter, rcret)
                    objStreamWriter.Close()
                Catch ex As Exception
                    strArchivoXMLError = ex.Message
                End Try
            End If
        End If

        ' True only if dates parsed, auth was built and a non-null reply arrived; service-reported
        ' errors do not turn it False.
        Return bRet
    End Function


End Class
