' Queries a remote remito service for documents received by the represented taxpayer, filtered by
' reception state, issuer taxpayer number, date range and page number. The response is left in a
' Factura field for other members to read. The public method hands off to the rh method when
' rcVersion is 1. Otherwise each method uses Modo to pick the test or production proxy types,
' builds an auth block from cuit, rctoken and rcSign, and calls consultarRemitosReceptor. Response
' errors go to the matching error loaders, and failures are recorded in strUltimoMensajeError and
' iUltimoNumeroError. When ArchivoXMLRecibido is set, the response is also serialized to that
' file.
Imports System.IO
Imports System.Xml.Serialization

Partial Public Class Factura

    ''' <summary>
    ''' cDesde and cHasta are yyyyMMdd strings or blank. cCuitEmisor and cnropagina are numeric
    ''' strings or blank. Returns True when a response object came back, even if that response
    ''' carries service errors in arrayErrores or arrayErroresFormato.
    ''' </summary>
    Public Function rcConsultarRemitoPorReceptor(ByVal cEstadoRecepcion As String, ByVal cDesde As String, ByVal cHasta As String, ByVal cCuitEmisor As String, ByVal cnropagina As String) As Boolean
        ' With rcVersion 1 the whole query goes to rhConsultarRemitoPorReceptor, and none of the
        ' code below runs. Any other value falls through to the rc proxies.
        Select Case rcVersion
            Case 1
                Return rhConsultarRemitoPorReceptor(cEstadoRecepcion, cDesde, cHasta, cCuitEmisor, cnropagina)
        End Select
        ' Error state is cleared at the start, so after the call it describes only this query.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim blnIniciar As Boolean = True
        ircErrorItemCantidad = 0
        ' Both the test and production response fields are cleared, so a failed call cannot leave
        ' a previous query's response readable.
        xrcrespuestaconsultarremitoemisor = Nothing 'Inicializo para el reuso
        xrcRealrespuestaconsultarremitoemisor = Nothing 'Inicializo para el reuso
        Dim iCLResultados As Integer = 0
        ' Each flag goes along with its value to the service call. A flag stays True when its
        ' value was supplied and turns False when the value was blank.
        Dim bFlVariosChoferes As Boolean = True, bFlVariosDestinatarios As Boolean = True
        ' A blank page becomes "0" with bFlVariosDestinatarios False. A supplied page keeps the
        ' flag True.
        If cnropagina.Trim = "" Then
            cnropagina = "0"
            bFlVariosDestinatarios = False
        End If

        ' A blank issuer becomes "0" with bFlVariosChoferes False. For example, "" is sent as 0
        ' with False, while "20123456789" is sent as that number with True.
        If cCuitEmisor.Trim = "" Then
            cCuitEmisor = "0"
            bFlVariosChoferes = False
        End If

        ' rhrangofecha and rchestado feed the test call, and rcrangofecha and rhestado feed the
        ' production call, whatever their prefixes suggest.
        Dim rhrangofecha As New rcAFIPTest.RangoFechasType
        Dim rchestado As New rcAFIPTest.EstadoRecepcionSimpleType
        Dim rcrangofecha As New rcAFIP.RangoFechasType
        Dim rhestado As New rcAFIP.EstadoRecepcionSimpleType
        ' The test and production branches do the same work. They differ only in proxy namespace,
        ' service URL and the response field that is filled.
        If Modo = modoFiscal.Test Then
            ' Matching ignores case and surrounding spaces, so " pen " selects PEN. An unmatched
            ' value leaves the enum at its default zero value, with no error.
            Select Case cEstadoRecepcion.Trim.ToUpper
                Case "0", "ACE", "ACEPTADO"
                    rchestado = rcAFIPTest.EstadoRecepcionSimpleType.ACE
                Case "1", "ACP", "PARCIAL"
                    rchestado = rcAFIPTest.EstadoRecepcionSimpleType.ACP
                Case "2", "NAC", "NOACEPTADO"
                    rchestado = rcAFIPTest.EstadoRecepcionSimpleType.NAC
                Case "3", "PEN", "PENDIENTE"
                    rchestado = rcAFIPTest.EstadoRecepcionSimpleType.PEN
            End Select
            ' xvehiculo is declared in this branch but never passed to the service.
            Dim rcauth As rcAFIPTest.AuthRequestType = New rcAFIPTest.AuthRequestType
            Dim conscarta As rcAFIPTest.ConsultarRemitosReturnType = Nothing
            Dim xvehiculo As New rcAFIPTest.VehiculoType
            Try
                ' A non-numeric or overflowing cuit raises an exception here. That sets error 55
                ' and blocks the service call.
                rcauth.cuitRepresentada = CLng(cuit)
                rcauth.token = Me.rctoken
                rcauth.sign = Me.rcSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                blnIniciar = False
            End Try


            ' This block still runs after an auth failure. If the dates also fail, the date
            ' message replaces the auth message, while iUltimoNumeroError stays 55.
            Try
                ' A blank bound means the current moment, so blank cDesde and cHasta query a range
                ' that starts and ends now.
                If cDesde.Trim = "" Then
                    rhrangofecha.fechaDesde = Date.Now
                Else
                    rhrangofecha.fechaDesde = Date.ParseExact(cDesde, "yyyyMMdd", Nothing)
                End If
                If cHasta.Trim = "" Then
                    rhrangofecha.fechaHasta = Date.Now
                Else
                    rhrangofecha.fechaHasta = Date.ParseExact(cHasta, "yyyyMMdd", Nothing)
                End If

            Catch ex As Exception
                ' A bad date sets only the message. iUltimoNumeroError keeps its current value,
                ' which is 0 unless the auth step set 55.
                blnIniciar = False
                strUltimoMensajeError = "la fecha debe ser en formato yyyyMMdd"
            End Try
            ' Invocar al WebService
            If blnIniciar Then

                ' CLng(cCuitEmisor) and CShort(cnropagina) are converted inside this Try. A
                ' non-numeric issuer, or a page above the Short range such as 40000, ends up as
                ' error 66.
                Try
                    Dim cservicio As New rcAFIPTest.RemCarneService
                    cservicio.Url = rcDireccionServicioTestURL
                    ' A proxy is set only when ProxyUserName is not empty. Otherwise the client
                    ' keeps its default proxy.
                    If ProxyUserName = "" Then
                    Else
                        cservicio.Proxy = proxydatos()
                    End If
                    conscarta = cservicio.consultarRemitosReceptor(rcauth, rchestado, CLng(cCuitEmisor), bFlVariosChoferes, rhrangofecha, CShort(cnropagina), bFlVariosDestinatarios)
                    ' A Nothing response fails the query without setting any message or error
                    ' number.
                    If conscarta Is Nothing Then
                        blnIniciar = False
                        Exit Try
                    End If
                    ' Reaching this point means a response exists. Errors the service reports
                    ' inside it are loaded below but do not change the return value.
                    blnIniciar = True
                    xrcrespuestaconsultarremitoemisor = conscarta
                    ' Business errors and format errors go to separate loaders, with arguments 0
                    ' and 2 respectively. ircErrorItemCantidad was reset above, before either
                    ' loader runs.
                    If conscarta.arrayErrores IsNot Nothing Then
                        rcCargarErrores(conscarta.arrayErrores, 0)
                    End If
                    If conscarta.arrayErroresFormato IsNot Nothing Then
                        rcCargarErrores2(conscarta.arrayErroresFormato, 2)
                    End If
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    blnIniciar = False
                End Try

                ' The file is written whenever a path is set, including after a failed call, when
                ' conscarta may be Nothing. A write failure is stored only in strArchivoXMLError
                ' and does not affect the result.
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim objSerializer As New XmlSerializer(GetType(WSAFIPFE.rcAFIPTest.ConsultarRemitosReturnType))
                        Dim objStreamWriter As StreamWriter = New StreamWriter(ArchivoXMLRecibido)
                        objSerializer.Serialize(objStreamWriter, conscarta)
                        objStreamWriter.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If

            End If
        Else
            ' Production uses the same state mapping as the test branch. An unmatched value again
            ' leaves the enum at its default.
            Select Case cEstadoRecepcion.Trim.ToUpper
                Case "0", "ACE", "ACEPTADO"
                    rhestado = rcAFIP.EstadoRecepcionSimpleType.ACE
                Case "1", "ACP", "PARCIAL"
                    rhestado = rcAFIP.EstadoRecepcionSimpleType.ACP
                Case "2", "NAC", "NOACEPTADO"
                    rhestado = rcAFIP.EstadoRecepcionSimpleType.NAC
                Case "3", "PEN", "PENDIENTE"
                    rhestado = rcAFIP.EstadoRecepcionSimpleType.PEN
            End Select
            ' The auth block is built the same way as in the test branch, with the same 55 error
            ' on a bad cuit.
            Dim rcauth As rcAFIP.AuthRequestType = New rcAFIP.AuthRequestType
            Dim conscarta As rcAFIP.ConsultarRemitosReturnType = Nothing
            Dim xvehiculo As New rcAFIP.VehiculoType
            Try
                rcauth.cuitRepresentada = CLng(cuit)
                rcauth.token = Me.rctoken
                rcauth.sign = Me.rcSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                blnIniciar = False
            End Try


            ' Date handling mirrors the test branch: blank means now, and a bad format sets only
            ' the message.
            Try
                If cDesde.Trim = "" Then
                    rcrangofecha.fechaDesde = Date.Now
                Else
                    rcrangofecha.fechaDesde = Date.ParseExact(cDesde, "yyyyMMdd", Nothing)
                End If
                If cHasta.Trim = "" Then
                    rcrangofecha.fechaHasta = Date.Now
                Else
                    rcrangofecha.fechaHasta = Date.ParseExact(cHasta, "yyyyMMdd", Nothing)
                End If

            Catch ex As Exception
                blnIniciar = False
                strUltimoMensajeError = "la fecha debe ser en formato yyyyMMdd"
            End Try
            ' Invocar al WebService
            If blnIniciar Then

                ' The production client uses rcDireccionServicioURL, where the test branch used
                ' rcDireccionServicioTestURL.
                Try
                    Dim cservicio2 As New rcAFIP.RemCarneService
                    cservicio2.Url = rcDireccionServicioURL
                    If ProxyUserName = "" Then
                    Else
                        cservicio2.Proxy = proxydatos()
                    End If
                    ' The arguments go in the same order as in the test call, but use the
                    ' production-typed state and date range.
                    conscarta = cservicio2.consultarRemitosReceptor(rcauth, rhestado, CLng(cCuitEmisor), bFlVariosChoferes, rcrangofecha, CShort(cnropagina), bFlVariosDestinatarios)
                    If conscarta Is Nothing Then
                        blnIniciar = False
                        Exit Try
                    End If
                    blnIniciar = True
                    ' Production responses go to the xrcReal field and to the rcReal error
                    ' loaders, so callers read a different field depending on Modo.
                    xrcRealrespuestaconsultarremitoemisor = conscarta
                    If conscarta.arrayErrores IsNot Nothing Then
                        rcRealCargarErrores(conscarta.arrayErrores, 0)
                    End If
                    If conscarta.arrayErroresFormato IsNot Nothing Then
                        rcRealCargarErrores2(conscarta.arrayErroresFormato, 2)
                    End If
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    blnIniciar = False
                End Try

                ' The response is serialized with the production return type, so the file's shape
                ' matches the proxy that was used.
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim objSerializer As New XmlSerializer(GetType(WSAFIPFE.rcAFIP.ConsultarRemitosReturnType))
                        Dim objStreamWriter As StreamWriter = New StreamWriter(ArchivoXMLRecibido)
                        objSerializer.Serialize(objStreamWriter, conscarta)
                        objStreamWriter.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If

            End If
        End If
        ' False means the auth, date, conversion or service step failed, or the service returned
        ' nothing.
        Return blnIniciar
    End Function


#Region " rh Funciones para el manejo de Carta de Porte "
    ''' <summary>
    ''' Follows the same flow as rcConsultarRemitoPorReceptor, but uses the rh proxies and
    ''' RemHarinaService. It still reads the rc URLs, token and sign. It does not check rcVersion
    ''' itself.
    ''' </summary>
    Friend Function rhConsultarRemitoPorReceptor(ByVal cEstadoRecepcion As String, ByVal cDesde As String, ByVal cHasta As String, ByVal cCuitEmisor As String, ByVal cnropagina As String) As Boolean
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim blnIniciar As Boolean = True
        ircErrorItemCantidad = 0
        ' Only the rh response fields are cleared here. The rc fields keep whatever an earlier rc
        ' query left in them.
        xrhrespuestaconsultarremitoemisor = Nothing 'Inicializo para el reuso
        xrhRealrespuestaconsultarremitoemisor = Nothing 'Inicializo para el reuso
        Dim iCLResultados As Integer = 0
        ' The blank-to-zero rules for page and issuer are the same as in the rc method, with the
        ' same flags.
        Dim bFlVariosChoferes As Boolean = True, bFlVariosDestinatarios As Boolean = True
        If cnropagina.Trim = "" Then
            cnropagina = "0"
            bFlVariosDestinatarios = False
        End If

        If cCuitEmisor.Trim = "" Then
            cCuitEmisor = "0"
            bFlVariosChoferes = False
        End If

        Dim rhrangofecha As New rhAFIPTest.RangoFechasType
        Dim rchestado As New rhAFIPTest.EstadoRecepcionSimpleType
        Dim rcrangofecha As New rhAFIP.RangoFechasType
        Dim rhestado As New rhAFIP.EstadoRecepcionSimpleType
        If Modo = modoFiscal.Test Then
            Select Case cEstadoRecepcion.Trim.ToUpper
                Case "0", "ACE", "ACEPTADO"
                    rchestado = rhAFIPTest.EstadoRecepcionSimpleType.ACE
                Case "1", "ACP", "PARCIAL"
                    rchestado = rhAFIPTest.EstadoRecepcionSimpleType.ACP
                ' Unlike the rc mapping, "REC" and "RECHAZADO" are also accepted here and map to
                ' NAC.
                Case "2", "NAC", "NOACEPTADO", "REC", "RECHAZADO"
                    rchestado = rhAFIPTest.EstadoRecepcionSimpleType.NAC
                Case "3", "PEN", "PENDIENTE"
                    rchestado = rhAFIPTest.EstadoRecepcionSimpleType.PEN
            End Select
            Dim rcauth As rhAFIPTest.AuthRequestType = New rhAFIPTest.AuthRequestType
            Dim conscarta As rhAFIPTest.ConsultarRemitosReturnType = Nothing
            Dim xvehiculo As New rhAFIPTest.VehiculoType
            Try
                rcauth.cuitRepresentada = CLng(cuit)
                rcauth.token = Me.rctoken
                rcauth.sign = Me.rcSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                blnIniciar = False
            End Try


            Try
                If cDesde.Trim = "" Then
                    rhrangofecha.fechaDesde = Date.Now
                Else
                    rhrangofecha.fechaDesde = Date.ParseExact(cDesde, "yyyyMMdd", Nothing)
                End If
                If cHasta.Trim = "" Then
                    rhrangofecha.fechaHasta = Date.Now
                Else
                    rhrangofecha.fechaHasta = Date.ParseExact(cHasta, "yyyyMMdd", Nothing)
                End If

            Catch ex As Exception
                blnIniciar = False
                strUltimoMensajeError = "la fecha debe ser en formato yyyyMMdd"
            End Try
            ' Invocar al WebService
            If blnIniciar Then

                Try
                    ' The test client is RemHarinaService, but it still takes its address from
                    ' rcDireccionServicioTestURL.
                    Dim cservicio As New rhAFIPTest.RemHarinaService
                    cservicio.Url = rcDireccionServicioTestURL
                    If ProxyUserName = "" Then
                    Else
                        cservicio.Proxy = proxydatos()
                    End If
                    conscarta = cservicio.consultarRemitosReceptor(rcauth, rchestado, CLng(cCuitEmisor), bFlVariosChoferes, rhrangofecha, CShort(cnropagina), bFlVariosDestinatarios)
                    If conscarta Is Nothing Then
                        blnIniciar = False
                        Exit Try
                    End If
                    blnIniciar = True
                    ' Test responses are stored in xrhrespuestaconsultarremitoemisor, and errors
                    ' go through the rh loaders.
                    xrhrespuestaconsultarremitoemisor = conscarta
                    If conscarta.arrayErrores IsNot Nothing Then
                        rhCargarErrores(conscarta.arrayErrores, 0)
                    End If
                    If conscarta.arrayErroresFormato IsNot Nothing Then
                        rhCargarErrores2(conscarta.arrayErroresFormato, 2)
                    End If
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    blnIniciar = False
                End Try

                ' The same file rules apply: the file is written whenever a path is set, and write
                ' errors stay in strArchivoXMLError.
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim objSerializer As New XmlSerializer(GetType(WSAFIPFE.rhAFIPTest.ConsultarRemitosReturnType))
                        Dim objStreamWriter As StreamWriter = New StreamWriter(ArchivoXMLRecibido)
                        objSerializer.Serialize(objStreamWriter, conscarta)
                        objStreamWriter.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If

            End If
        Else
            Select Case cEstadoRecepcion.Trim.ToUpper
                Case "0", "ACE", "ACEPTADO"
                    rhestado = rhAFIP.EstadoRecepcionSimpleType.ACE
                Case "1", "ACP", "PARCIAL"
                    rhestado = rhAFIP.EstadoRecepcionSimpleType.ACP
                ' The production mapping also accepts "REC" and "RECHAZADO" as NAC, matching the
                ' rh test branch.
                Case "2", "NAC", "NOACEPTADO", "REC", "RECHAZADO"
                    rhestado = rhAFIP.EstadoRecepcionSimpleType.NAC
                Case "3", "PEN", "PENDIENTE"
                    rhestado = rhAFIP.EstadoRecepcionSimpleType.PEN
            End Select
            Dim rcauth As rhAFIP.AuthRequestType = New rhAFIP.AuthRequestType
            Dim conscarta As rhAFIP.ConsultarRemitosReturnType = Nothing
            Dim xvehiculo As New rhAFIP.VehiculoType
            Try
                rcauth.cuitRepresentada = CLng(cuit)
                rcauth.token = Me.rctoken
                rcauth.sign = Me.rcSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                blnIniciar = False
            End Try


            Try
                If cDesde.Trim = "" Then
                    rcrangofecha.fechaDesde = Date.Now
                Else
                    rcrangofecha.fechaDesde = Date.ParseExact(cDesde, "yyyyMMdd", Nothing)
                End If
                If cHasta.Trim = "" Then
                    rcrangofecha.fechaHasta = Date.Now
                Else
                    rcrangofecha.fechaHasta = Date.ParseExact(cHasta, "yyyyMMdd", Nothing)
                End If

            Catch ex As Exception
                blnIniciar = False
                strUltimoMensajeError = "la fecha debe ser en formato yyyyMMdd"
            End Try
            ' Invocar al WebService
            If blnIniciar Then

                Try
                    ' The production RemHarinaService client uses rcDireccionServicioURL, which is
                    ' shared with the rc path.
                    Dim cservicio2 As New rhAFIP.RemHarinaService
                    cservicio2.Url = rcDireccionServicioURL
                    If ProxyUserName = "" Then
                    Else
                        cservicio2.Proxy = proxydatos()
                    End If
                    conscarta = cservicio2.consultarRemitosReceptor(rcauth, rhestado, CLng(cCuitEmisor), bFlVariosChoferes, rcrangofecha, CShort(cnropagina), bFlVariosDestinatarios)
                    If conscarta Is Nothing Then
                        blnIniciar = False
                        Exit Try
                    End If
                    blnIniciar = True
                    ' Production rh responses go to the xrhReal field and the rhReal error
                    ' loaders.
                    xrhRealrespuestaconsultarremitoemisor = conscarta
                    If conscarta.arrayErrores IsNot Nothing Then
                        rhRealCargarErrores(conscarta.arrayErrores, 0)
                    End If
                    If conscarta.arrayErroresFormato IsNot Nothing Then
                        rhRealCargarErrores2(conscarta.arrayErroresFormato, 2)
                    End If
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    blnIniciar = False
                End Try

                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim objSerializer As New XmlSerializer(GetType(WSAFIPFE.rhAFIP.ConsultarRemitosReturnType))
                        Dim objStreamWriter As StreamWriter = New StreamWriter(ArchivoXMLRecibido)
                        objSerializer.Serialize(objStreamWriter, conscarta)
                        objStreamWriter.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If

            End If
        End If
        ' The result means the same as in the rc method: True only when the service returned a
        ' response without an exception.
        Return blnIniciar
    End Function


#End Region

End Class
