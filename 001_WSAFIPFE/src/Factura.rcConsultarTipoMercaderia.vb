' Queries the remito web services for reference code lists and submits a meat remito. rcVersion
' picks among the meat, flour and sugar service proxies, and Modo picks between the test and
' production proxies. Each call follows one path: clear the shared error fields and stored
' response, check strCuit, build an AuthRequestType from cuit, rctoken and rcSign, call the
' service, keep the response in a mode-specific field, and pass its error arrays to the matching
' loader. Callers learn the outcome from the Boolean result and from strUltimoMensajeError,
' iUltimoNumeroError and strArchivoXMLError, so these should be read right after each call. When
' ArchivoXMLEnviado or ArchivoXMLRecibido hold a path, the request or response is also written
' there as XML.
Imports System.Web
Imports WSAFIPFE.rcAFIPTest
Imports WSAFIPFE.rcAFIP
Imports WSAFIPFE.rhAFIPTest
Imports WSAFIPFE.rhAFIP
Imports WSAFIPFE.raAFIPTest
Imports WSAFIPFE.raAFIP
Imports WSAFIPFE.wsfexAFIP
Imports WSAFIPFE.wsfexAFIPTest

Imports System.Xml.Serialization
Imports System.IO
Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Cryptography
Imports System.Net.Mail
Imports System.ServiceModel
Imports WSAFIPFE.WSFEX
Imports System.Web.Services.Protocols
Imports System.Security.Cryptography.Pkcs

Imports System.Data.OleDb
Imports MySql.Data.MySqlClient


Imports wsftcac = WSAFIPFE.rtcAFIPTest
Imports wsftca = WSAFIPFE.rtcAFIP

Partial Public Class Factura

    'funciones publicas 
    'consultar tipo carne

    'xra 18092018


    ''' <summary>
    ''' rcVersion 1 and 2 are turned away here, so every other version value goes on to the meat
    ''' service. On that early return iUltimoNumeroError is not reset and keeps the value from the
    ''' previous call.
    ''' </summary>
    Function rcConsultarTipoCarne(ByVal cGrupo As String) As Boolean
        If rcVersion = 1 Then
            strUltimoMensajeError = "método no corresponde a remito harinero "
            Return False
        ElseIf rcVersion = 2 Then
            strUltimoMensajeError = "método no soportado en el servidor azucarero"
            Return False
        End If
        ' Resetting the message, the number and the error item count makes a caller see only this
        ' call's outcome. Both response fields are cleared so that a response left from an earlier
        ' call, in either mode, can't be mistaken for this one.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        rcConsultarTipoCarne = True
        ircErrorItemCantidad = 0
        Me.xrcRespuestaConsultarTipoCarne = Nothing
        Me.xrcRealRespuestaConsultarTipoCarne = Nothing
        Dim cTipoDocumento As Int32
        cTipoDocumento = 0
        ' The empty CUIT is replaced with "0" in the field itself, so later calls also see "0". A
        ' non-numeric CUIT gives error 55.
        If strCuit = "" Then strCuit = "0"
        Dim cIdCliente As Int64
        Try
            cIdCliente = CLng(strCuit)
        Catch ex As Exception
            iUltimoNumeroError = 55
            strUltimoMensajeError = ex.Message
            Return False
        End Try

        ' Modo picks the proxy namespace. Test uses the rcAFIPTest types with
        ' rcDireccionServicioTestURL, and any other mode uses the rcAFIP types with
        ' rcDireccionServicioURL. The two branches are otherwise step for step alike, so an edit
        ' to one has to be mirrored in the other to keep both modes behaving the same.
        If Modo = modoFiscal.Test Then
            Dim rcAuth As New rcAFIPTest.AuthRequestType
            ' The cuit member, not strCuit, is sent as cuitRepresentada; strCuit is only checked
            ' for being numeric. A failure while filling the auth object is reported as error 55,
            ' the same number as a bad CUIT, and happens before any network call.
            Try
                rcAuth.cuitRepresentada = cuit
                rcAuth.token = rctoken
                rcAuth.sign = rcSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                Return False
            End Try
            Dim rcConsultarTipoCarneRetorno As rcAFIPTest.ConsultarTiposCarneReturnType = Nothing
            Try
                Dim rcService As New rcAFIPTest.RemCarneService
                rcService.Url = rcDireccionServicioTestURL
                ' The proxy from proxydatos is attached only when ProxyUserName is non-empty. With
                ' an empty name the Proxy property is left untouched.
                Select Case ProxyUserName
                    Case ""
                    Case Else
                        rcService.Proxy = proxydatos()
                End Select
                ' The response is stored in xrcRespuestaConsultarTipoCarne before it is checked,
                ' so the field holds it even when it carries service errors.
                rcConsultarTipoCarneRetorno = rcService.consultarTiposCarne(rcAuth, cGrupo)
                Me.xrcRespuestaConsultarTipoCarne = rcConsultarTipoCarneRetorno
                ' Exit Try leaves only the Try block, so the XML dump after End Try still runs. A
                ' Nothing response gives False while iUltimoNumeroError stays 0 from the reset
                ' above.
                If rcConsultarTipoCarneRetorno Is Nothing Then
                    rcConsultarTipoCarne = False
                    Exit Try
                Else
                    rcConsultarTipoCarne = True
                End If
                ' Service errors don't turn the result to False; they are only handed to the
                ' loaders. A caller that checks only the Boolean will miss them. Both arrays are
                ' loaded with a second argument of 0 here.
                If rcConsultarTipoCarneRetorno.arrayErrores IsNot Nothing Then
                    rcCargarErrores(rcConsultarTipoCarneRetorno.arrayErrores, 0)
                End If
                If rcConsultarTipoCarneRetorno.arrayErroresFormato IsNot Nothing Then
                    rcCargarErrores2(rcConsultarTipoCarneRetorno.arrayErroresFormato, 0)
                End If
            Catch e As Exception
                strUltimoMensajeError = e.Message
                iUltimoNumeroError = 66
                rcConsultarTipoCarne = False
            End Try
            ' The received XML is written whenever ArchivoXMLRecibido is set, whether the call
            ' succeeded or not. A failure here only fills strArchivoXMLError and never changes the
            ' result or iUltimoNumeroError.
            If ArchivoXMLRecibido <> "" Then
                Try
                    Dim mySerializer As XmlSerializer = _
                    New XmlSerializer(GetType(rcAFIPTest.ConsultarTiposCarneReturnType))
                    ' StreamWriter with a path creates the file or overwrites it, so each call
                    ' replaces the previous dump.
                    Dim myWriter As New StreamWriter(ArchivoXMLRecibido)
                    mySerializer.Serialize(myWriter, rcConsultarTipoCarneRetorno)
                    myWriter.Close()
                Catch exxml As Exception
                    strArchivoXMLError = exxml.Message
                End Try
            End If
        Else
            ' Production counterpart of the test branch. It uses the rcAFIP types,
            ' rcDireccionServicioURL, the xrcReal response field and the rcReal error loaders,
            ' which take the production proxy's error types.
            Dim rcAuth As New rcAFIP.AuthRequestType
            Try
                rcAuth.cuitRepresentada = cuit
                rcAuth.token = rctoken
                rcAuth.sign = rcSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                Return False
            End Try
            Dim rcConsultarTipoCarneRetorno As rcAFIP.ConsultarTiposCarneReturnType = Nothing
            Try
                Dim rcService As New rcAFIP.RemCarneService
                rcService.Url = rcDireccionServicioURL
                Select Case ProxyUserName
                    Case ""
                    Case Else
                        rcService.Proxy = proxydatos()
                End Select
                rcConsultarTipoCarneRetorno = rcService.consultarTiposCarne(rcAuth, cGrupo)
                ' Only the production response field is filled here, so after a call exactly the
                ' field for the current Modo can be non-Nothing.
                Me.xrcRealRespuestaConsultarTipoCarne = rcConsultarTipoCarneRetorno
                If rcConsultarTipoCarneRetorno Is Nothing Then
                    rcConsultarTipoCarne = False
                    Exit Try
                Else
                    rcConsultarTipoCarne = True
                End If
                If rcConsultarTipoCarneRetorno.arrayErrores IsNot Nothing Then
                    rcRealCargarErrores(rcConsultarTipoCarneRetorno.arrayErrores, 0)
                End If
                If rcConsultarTipoCarneRetorno.arrayErroresFormato IsNot Nothing Then
                    rcRealCargarErrores2(rcConsultarTipoCarneRetorno.arrayErroresFormato, 0)
                End If
            Catch e As Exception

                strUltimoMensajeError = e.Message
                iUltimoNumeroError = 66
                rcConsultarTipoCarne = False
            End Try
            If ArchivoXMLRecibido <> "" Then
                Try
                    Dim mySerializer As XmlSerializer = _
                    New XmlSerializer(GetType(rcAFIP.ConsultarTiposCarneReturnType))
                    Dim myWriter As New StreamWriter(ArchivoXMLRecibido)
                    mySerializer.Serialize(myWriter, rcConsultarTipoCarneRetorno)
                    myWriter.Close()
                Catch exxml As Exception
                    strArchivoXMLError = exxml.Message
                End Try
            End If
        End If


    End Function

    ''' <summary>
    ''' Dispatches on rcVersion: 0 is refused with a message, 1 goes to the flour service and 2 to
    ''' the sugar service. The refusal leaves iUltimoNumeroError as it was from the previous call,
    ''' because no reset happens before it.
    ''' </summary>
    Function rcConsultarTipoMercaderia() As Boolean
        Select Case rcVersion
            Case 0
                strUltimoMensajeError = "método no corresponde a remito harinero "
                Return False
            Case 1
                Return rhconsultarTiposMercaderia()
            Case 2
                Return raconsultarTiposMercaderia()
        End Select
    End Function

    ''' <summary>
    ''' Lists merchandise types from the flour service. It takes no argument and shares the auth
    ''' fields, URLs, proxy setting and error fields with the meat calls, so it reports results the
    ''' same way.
    ''' </summary>
    Friend Function rhconsultarTiposMercaderia() As Boolean
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        rhconsultarTiposMercaderia = True
        ircErrorItemCantidad = 0
        Me.xrhRespuestaConsultarTipoMercaderia = Nothing
        Me.xrhRealRespuestaConsultarTipoMercaderia = Nothing
        Dim cTipoDocumento As Int32
        cTipoDocumento = 0
        ' As in the meat query, an empty strCuit is stored back as "0", and text that CLng can't
        ' convert returns error 55 before any service call.
        If strCuit = "" Then strCuit = "0"
        Dim cIdCliente As Int64
        Try
            cIdCliente = CLng(strCuit)
        Catch ex As Exception
            iUltimoNumeroError = 55
            strUltimoMensajeError = ex.Message
            Return False
        End Try
        ' Modo selects the rhAFIPTest or rhAFIP proxy types. The steps in the two branches match,
        ' apart from the response field and the error loader used.
        If Modo = modoFiscal.Test Then
            Dim rhAuth As New rhAFIPTest.AuthRequestType
            Try
                rhAuth.cuitRepresentada = cuit
                rhAuth.token = rctoken
                rhAuth.sign = rcSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                Return False
            End Try
            Dim rhConsultarTiposMercaderiaRetorno As rhAFIPTest.ConsultarCodigoDescripcionReturnType = Nothing
            Try
                Dim rhService As New rhAFIPTest.RemHarinaService
                ' The flour proxy reads the same rcDireccionServicioTestURL field as the meat and
                ' sugar proxies, so that field has to hold the address matching the current
                ' rcVersion.
                rhService.Url = rcDireccionServicioTestURL
                Select Case ProxyUserName
                    Case ""
                    Case Else
                        rhService.Proxy = proxydatos()
                End Select
                rhConsultarTiposMercaderiaRetorno = rhService.consultarTiposMercaderia(rhAuth)
                ' The test response goes to xrhRespuestaConsultarTipoMercaderia before any check,
                ' so it is kept even when it holds format errors.
                Me.xrhRespuestaConsultarTipoMercaderia = rhConsultarTiposMercaderiaRetorno

                If rhConsultarTiposMercaderiaRetorno Is Nothing Then
                    rhconsultarTiposMercaderia = False
                    Exit Try
                Else
                    rhconsultarTiposMercaderia = True
                End If
                ' Only arrayErroresFormato is read from ConsultarCodigoDescripcionReturnType, and
                ' it is loaded with a second argument of 0. rhCargarErrores2 serves the test proxy
                ' types.
                If rhConsultarTiposMercaderiaRetorno.arrayErroresFormato IsNot Nothing Then
                    rhCargarErrores2(rhConsultarTiposMercaderiaRetorno.arrayErroresFormato, 0)
                End If
            Catch e As Exception
                strUltimoMensajeError = e.Message
                iUltimoNumeroError = 66
                rhconsultarTiposMercaderia = False
            End Try
            ' The dump uses the test response type, so the file written depends on Modo as well as
            ' on ArchivoXMLRecibido.
            If ArchivoXMLRecibido <> "" Then
                Try
                    Dim mySerializer As XmlSerializer = _
                    New XmlSerializer(GetType(rhAFIPTest.ConsultarCodigoDescripcionReturnType))
                    Dim myWriter As New StreamWriter(ArchivoXMLRecibido)
                    mySerializer.Serialize(myWriter, rhConsultarTiposMercaderiaRetorno)
                    myWriter.Close()
                Catch exxml As Exception
                    strArchivoXMLError = exxml.Message
                End Try
            End If
        Else
            ' Production branch: rhAFIP types, rcDireccionServicioURL, xrhReal response field and
            ' rhRealCargarErrores2.
            Dim rhAuth As New rhAFIP.AuthRequestType
            Try
                rhAuth.cuitRepresentada = cuit
                rhAuth.token = rctoken
                rhAuth.sign = rcSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                Return False
            End Try
            Dim rhConsultarTiposMercaderiaRetorno As rhAFIP.ConsultarCodigoDescripcionReturnType = Nothing
            Try
                Dim rhService As New rhAFIP.RemHarinaService
                rhService.Url = rcDireccionServicioURL
                Select Case ProxyUserName
                    Case ""
                    Case Else
                        rhService.Proxy = proxydatos()
                End Select
                rhConsultarTiposMercaderiaRetorno = rhService.consultarTiposMercaderia(rhAuth)
                ' Only the production field is filled, so the test field stays Nothing after the
                ' reset above.
                Me.xrhRealRespuestaConsultarTipoMercaderia = rhConsultarTiposMercaderiaRetorno
                If rhConsultarTiposMercaderiaRetorno Is Nothing Then
                    rhconsultarTiposMercaderia = False
                    Exit Try
                Else
                    rhconsultarTiposMercaderia = True
                End If
                If rhConsultarTiposMercaderiaRetorno.arrayErroresFormato IsNot Nothing Then
                    rhRealCargarErrores2(rhConsultarTiposMercaderiaRetorno.arrayErroresFormato, 0)
                End If
            Catch e As Exception

                strUltimoMensajeError = e.Message
                iUltimoNumeroError = 66
                rhconsultarTiposMercaderia = False
            End Try
            If ArchivoXMLRecibido <> "" Then
                Try
                    Dim mySerializer As XmlSerializer = _
                    New XmlSerializer(GetType(rhAFIP.ConsultarCodigoDescripcionReturnType))
                    Dim myWriter As New StreamWriter(ArchivoXMLRecibido)
                    mySerializer.Serialize(myWriter, rhConsultarTiposMercaderiaRetorno)
                    myWriter.Close()
                Catch exxml As Exception
                    strArchivoXMLError = exxml.Message
                End Try
            End If
        End If

    End Function
    'xra 18/09/2018
    Friend Function raconsultarTiposMercaderia() As Boolean
        ' Sugar-service counterpart of rhconsultarTiposMercaderia. It differs only in the
        ' raAFIPTest or raAFIP proxy types, the xra response fields and the ra error loaders, and
        ' it returns the same way: False on a bad CUIT (55), a thrown exception (66) or a Nothing
        ' response.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        raconsultarTiposMercaderia = True
        ircErrorItemCantidad = 0
        Me.xraRespuestaConsultarTipoMercaderia = Nothing
        Me.xraRealRespuestaConsultarTipoMercaderia = Nothing
        Dim cTipoDocumento As Int32
        cTipoDocumento = 0
        If strCuit = "" Then strCuit = "0"
        Dim cIdCliente As Int64
        Try
            cIdCliente = CLng(strCuit)
        Catch ex As Exception
            iUltimoNumeroError = 55
            strUltimoMensajeError = ex.Message
            Return False
        End Try
        If Modo = modoFiscal.Test Then
            Dim raAuth As New WSAFIPFE.raAFIPTest.AuthRequestType
            Try
                raAuth.cuitRepresentada = cuit
                raAuth.token = rctoken
                raAuth.sign = rcSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                Return False
            End Try
            Dim raConsultarTiposMercaderiaRetorno As WSAFIPFE.raAFIPTest.ConsultarCodigoDescripcionReturnType = Nothing
            Try
                Dim raService As New WSAFIPFE.raAFIPTest.RemAzucarService
                ' The sugar proxy also reads rcDireccionServicioTestURL, the same field the other
                ' two services use in test mode.
                raService.Url = rcDireccionServicioTestURL
                Select Case ProxyUserName
                    Case ""
                    Case Else
                        raService.Proxy = proxydatos()
                End Select
                raConsultarTiposMercaderiaRetorno = raService.consultarTiposMercaderia(raAuth)
                Me.xraRespuestaConsultarTipoMercaderia = raConsultarTiposMercaderiaRetorno

                If raConsultarTiposMercaderiaRetorno Is Nothing Then
                    raconsultarTiposMercaderia = False
                    Exit Try
                Else
                    raconsultarTiposMercaderia = True
                End If
                ' As with the flour service, only the format error array is loaded, with a second
                ' argument of 0, and it doesn't change the True result.
                If raConsultarTiposMercaderiaRetorno.arrayErroresFormato IsNot Nothing Then
                    raCargarErrores2(raConsultarTiposMercaderiaRetorno.arrayErroresFormato, 0)
                End If
            Catch e As Exception
                strUltimoMensajeError = e.Message
                iUltimoNumeroError = 66
                raconsultarTiposMercaderia = False
            End Try
            If ArchivoXMLRecibido <> "" Then
                Try
                    Dim mySerializer As XmlSerializer = _
                    New XmlSerializer(GetType(raAFIPTest.ConsultarCodigoDescripcionReturnType))
                    Dim myWriter As New StreamWriter(ArchivoXMLRecibido)
                    mySerializer.Serialize(myWriter, raConsultarTiposMercaderiaRetorno)
                    myWriter.Close()
                Catch exxml As Exception
                    strArchivoXMLError = exxml.Message
                End Try
            End If
        Else
            ' Production branch: raAFIP types, rcDireccionServicioURL, xraReal response field and
            ' raRealCargarErrores2.
            Dim raAuth As New WSAFIPFE.raAFIP.AuthRequestType
            Try
                raAuth.cuitRepresentada = cuit
                raAuth.token = rctoken
                raAuth.sign = rcSign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                Return False
            End Try
            Dim raConsultarTiposMercaderiaRetorno As WSAFIPFE.raAFIP.ConsultarCodigoDescripcionReturnType = Nothing
            Try
                Dim raService As New WSAFIPFE.raAFIP.RemAzucarService
                raService.Url = rcDireccionServicioURL
                Select Case ProxyUserName
                    Case ""
                    Case Else
                        raService.Proxy = proxydatos()
                End Select
                raConsultarTiposMercaderiaRetorno = raService.consultarTiposMercaderia(raAuth)
                Me.xraRealRespuestaConsultarTipoMercaderia = raConsultarTiposMercaderiaRetorno

                If raConsultarTiposMercaderiaRetorno Is Nothing Then
                    raconsultarTiposMercaderia = False
                    Exit Try
                Else
                    raconsultarTiposMercaderia = True
                End If
                If raConsultarTiposMercaderiaRetorno.arrayErroresFormato IsNot Nothing Then
                    raRealCargarErrores2(raConsultarTiposMercaderiaRetorno.arrayErroresFormato, 0)
                End If

            Catch e As Exception
                strUltimoMensajeError = e.Message
                iUltimoNumeroError = 66
                raconsultarTiposMercaderia = False
            End Try
            If ArchivoXMLRecibido <> "" Then
                Try
                    Dim mySerializer As XmlSerializer = _
                    New XmlSerializer(GetType(raAFIP.ConsultarCodigoDescripcionReturnType))
                    Dim myWriter As New StreamWriter(ArchivoXMLRecibido)
                    mySerializer.Serialize(myWriter, raConsultarTiposMercaderiaRetorno)
                    myWriter.Close()
                Catch exxml As Exception
                    strArchivoXMLError = exxml.Message
                End Try
            End If
        End If

    End Function

    ''' <summary>
    ''' Differs from rcConsultarTipoMercaderia in routing: only version 1 reaches a service, version
    ''' 0 is refused with a meat-remito message, and version 2 has no case here.
    ''' </summary>
    Function rcconsultarTiposMercaderia() As Boolean
        Select Case rcVersion
            Case 0
                strUltimoMensajeError = "consulta tipo mercadería no soportado para remito cárnico"
                Return False
            Case 1
                Return rhconsultarTiposMercaderia()
        End Select
    End Function
    ''' <summary>
    ''' Versions 1 and 2 pass the client ID on to the flour or sugar generator. Every other value
    ''' builds a meat remito here from xrcRemito in test mode or xrcRealRemito in production, and
    ''' that field has to be filled before the call.
    ''' </summary>
    Function rcGenerarRemito(ByVal cIdCliente As String) As Boolean
        Select Case rcVersion

            Case 1
                'Remito Harinero
                Return rhGenerarRemito(cIdCliente)
            Case 2
                Return raGenerarRemito(cIdCliente)
            Case Else
                'Remito Cárnico
                strUltimoMensajeError = ""
                iUltimoNumeroError = 0
                rcGenerarRemito = True
                ircErrorItemCantidad = 0
                Me.xrcRespuestaRemito = Nothing
                Me.xrcRealRespuestaRemito = Nothing
                Dim cTipoDocumento As Int32
                cTipoDocumento = 0
                ' An empty client ID becomes "0", so CLng below sends 0. The ID is converted only
                ' inside the service Try, so text such as "abc" surfaces as error 66, not 55.
                If cIdCliente = "" Then cIdCliente = "0"
                Dim cuenta As Int64
                ' An empty strCuit is defaulted to "0"; one that is not a number gives error 55.
                If strCuit = "" Then strCuit = "0"
                Try
                    cuenta = CLng(strCuit)
                Catch ex As Exception
                    iUltimoNumeroError = 55
                    strUltimoMensajeError = ex.Message
                    Return False
                End Try

                ' Same test/production split as the queries. The request object also differs by
                ' mode: xrcRemito goes with the test proxy and xrcRealRemito with the production
                ' one.
                If Modo = modoFiscal.Test Then
                    Dim rcAuth As New rcAFIPTest.AuthRequestType
                    Try
                        rcAuth.cuitRepresentada = cuit
                        rcAuth.token = rctoken
                        rcAuth.sign = rcSign
                    Catch ex As Exception
                        iUltimoNumeroError = 55
                        strUltimoMensajeError = ex.Message
                        Return False
                    End Try
                    Dim rcRemitoRetorno As rcAFIPTest.RemitoReturnType = Nothing
                    Try
                        Dim rcService As New rcAFIPTest.RemCarneService
                        rcService.Url = rcDireccionServicioTestURL
                        Select Case ProxyUserName
                            Case ""
                            Case Else
                                rcService.Proxy = proxydatos()
                        End Select
                        ' The request is written before the service call, so the file exists even
                        ' when the call then fails. It serializes xrcRemito, the same object sent
                        ' below.
                        If ArchivoXMLEnviado <> "" Then
                            Try
                                Dim mySerializer As XmlSerializer = _
                                New XmlSerializer(GetType(rcAFIPTest.RemitoType))
                                Dim myWriter As New StreamWriter(ArchivoXMLEnviado)
                                mySerializer.Serialize(myWriter, xrcRemito)
                                myWriter.Close()
                            Catch exxml As Exception
                                strArchivoXMLError = exxml.Message
                            End Try
                        End If
                        ' A TimeOut of 0 leaves the proxy's own timeout. Any other value is set as
                        ' the proxy's Timeout, which for these SOAP client proxies is in
                        ' milliseconds. The query methods never apply TimeOut.
                        If TimeOut <> 0 Then
                            rcService.Timeout = TimeOut
                        End If
                        ' cIdCliente is converted to Int64 at the call. For example, "30" is sent
                        ' as 30, while a value beyond the Int64 range throws and ends as error 66.
                        rcRemitoRetorno = rcService.generarRemito(rcAuth, CLng(cIdCliente), xrcRemito)
                        Me.xrcRespuestaRemito = rcRemitoRetorno
                        If rcRemitoRetorno Is Nothing Then
                            rcGenerarRemito = False
                            Exit Try
                        Else
                            rcGenerarRemito = True
                        End If
                        ' The three arrays go to the loaders with second arguments 0, 2 and 3. A
                        ' response that carries errors or observations still returns True, so
                        ' callers need to look at what the loaders stored.
                        If rcRemitoRetorno.arrayErrores IsNot Nothing Then
                            rcCargarErrores(rcRemitoRetorno.arrayErrores, 0)
                        End If
                        If rcRemitoRetorno.arrayErroresFormato IsNot Nothing Then
                            rcCargarErrores2(rcRemitoRetorno.arrayErroresFormato, 2)
                        End If
                        If rcRemitoRetorno.arrayObservaciones IsNot Nothing Then
                            rcCargarErrores(rcRemitoRetorno.arrayObservaciones, 3)
                        End If
                    Catch e As Exception
                        strUltimoMensajeError = e.Message
                        iUltimoNumeroError = 66
                        rcGenerarRemito = False
                    End Try
                    ' The response is written after the call whatever its outcome; a write failure
                    ' only sets strArchivoXMLError.
                    If ArchivoXMLRecibido <> "" Then
                        Try
                            Dim mySerializer As XmlSerializer = _
                            New XmlSerializer(GetType(rcAFIPTest.RemitoReturnType))
                            Dim myWriter As New StreamWriter(ArchivoXMLRecibido)
                            mySerializer.Serialize(myWriter, rcRemitoRetorno)
                            myWriter.Close()
                        Catch exxml As Exception
                            strArchivoXMLError = exxml.Message
                        End Try
                    End If
                Else
                    ' Production branch: rcAFIP types, rcDireccionServicioURL, xrcRealRemito as
                    ' the request, xrcRealRespuestaRemito as the response, and the rcReal loaders.
                    Dim rcAuth As New rcAFIP.AuthRequestType
                    Try
                        rcAuth.cuitRepresentada = cuit
                        rcAuth.token = rctoken
                        rcAuth.sign = rcSign
                    Catch ex As Exception
                        iUltimoNumeroError = 55
                        strUltimoMensajeError = ex.Message
                        Return False
                    End Try
                    Dim rcRemitoRetorno As rcAFIP.RemitoReturnType = Nothing
                    Try
                        Dim rcService As New rcAFIP.RemCarneService
                        rcService.Url = rcDireccionServicioURL
                        Select Case ProxyUserName
                            Case ""
                            Case Else
                                rcService.Proxy = proxydatos()
                        End Select
                        If ArchivoXMLEnviado <> "" Then
                            Try
                                Dim mySerializer As XmlSerializer = _
                                New XmlSerializer(GetType(rcAFIP.RemitoType))
                                Dim myWriter As New StreamWriter(ArchivoXMLEnviado)
                                ' The production dump serializes xrcRealRemito, so a request built
                                ' only in xrcRemito is neither written nor sent in this mode.
                                mySerializer.Serialize(myWriter, xrcRealRemito)
                                myWriter.Close()
                            Catch exxml As Exception
                                strArchivoXMLError = exxml.Message
                            End Try
                        End If
                        If TimeOut <> 0 Then
                            rcService.Timeout = TimeOut
                        End If

                        rcRemitoRetorno = rcService.generarRemito(rcAuth, CLng(cIdCliente), xrcRealRemito)
                        Me.xrcRealRespuestaRemito = rcRemitoRetorno
                        If rcRemitoRetorno Is Nothing Then
                            rcGenerarRemito = False
                            Exit Try
                        Else
                            rcGenerarRemito = True
                        End If
                        If rcRemitoRetorno.arrayErrores IsNot Nothing Then
                            rcRealCargarErrores(rcRemitoRetorno.arrayErrores, 0)
                        End If
                        If rcRemitoRetorno.arrayErroresFormato IsNot Nothing Then
                            ' Format errors and observations use the same second arguments, 2 and
                            ' 3, as in the test branch, so both modes load them alike.
                            rcRealCargarErrores2(rcRemitoRetorno.arrayErroresFormato, 2)
                        End If
                        If rcRemitoRetorno.arrayObservaciones IsNot Nothing Then
                            rcRealCargarErrores(rcRemitoRetorno.arrayObservaciones, 3)
                        End If
                    Catch e As Exception
                        strUltimoMensajeError = e.Message
                        iUltimoNumeroError = 66
                        rcGenerarRemito = False
                    End Try
                    ' Uses the rcAFIP response type for serialization; it must match the
                    ' production response, or the serializer rejects the object.
                    If ArchivoXMLRecibido <> "" Then
                        Try
                            Dim mySerializer As XmlSerializer = _
                            New XmlSerializer(GetType(rcAFIP.RemitoReturnType))
                            Dim myWriter As New StreamWriter(ArchivoXMLRecibido)
                            mySerializer.Serialize(myWriter, rcRemitoRetorno)
                            myWriter.Close()
                        Catch exxml As Exception
                            strArchivoXMLError = exxml.Message
                        End Try
                    End If
                End If
        End Select

    End Function


End Class
