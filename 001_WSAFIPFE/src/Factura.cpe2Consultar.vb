' Queries the carta de porte web services and stores each reply in a field that the caller reads
' after the call returns. Every function first clears the shared error fields and its own response
' fields. It then builds an Auth object from cuit and the stored token and sign, fills a request,
' and calls either the test client or the production client, chosen by Modo. The request and reply
' can be written to XML files, and any errors returned by the service go to the matching
' CargarErrores routine. Exceptions set iUltimoNumeroError to 55 when the credentials cannot be
' converted and to 66 when building or sending the call fails.
Imports System.IO
Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Cryptography
Imports MySql.Data.MySqlClient
Imports WSAFIPFEC
Partial Public Class Factura

    'VARIABLES DE SOPORTE LOCAL. SI WSAFIP CAMBIA ALGO EN SU CODIGO O METODO USADOS ESTOS VAN SIEMPRE!!!

#Region "CARTA DE PORTE AUTOMOTOR"

    ''' <summary>
    ''' Consultar CPE Automotor: consulta una carta de porte automotor por tipo, sucursal y número de orden.
    ''' </summary>
    Friend Function cpe2Consultar(ByVal cCuitSolicitante As String, ByVal nTipoComprobante As Integer, ByVal cPuntoVenta As String, ByVal cNumero As String) As Boolean
        ' bRet is set True straight away and then acts as the gate for each later step. Any step
        ' that fails clears it, and the steps after it are skipped.
        Dim bRet As Boolean = False
        ' Inicializar mensajes de error
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        bRet = True

        ' Both response fields are cleared because only one of them is filled, depending on Modo.
        ' Without the reset, a caller could read a previous query's reply after this call fails.
        cpe2ErrorItemCantidad = 0
        xcpe2DetalleAutomotorRespuesta = Nothing
        xcpe2RealDetalleAutomotorRespuesta = Nothing

        Dim nRet As Integer = 0

        ' Modo Test uses the CPE2TEST proxy types and the test URL. Every other Modo value goes to
        ' the CPE2 production branch, which repeats this branch step for step. A change to one
        ' branch normally needs the same change in the other.
        If Modo = modoFiscal.Test Then

            Dim cpeAutTest As New CPE2TEST.Auth
            Try
                ' CLng throws on an empty or non-numeric cuit. That exception is caught below and
                ' recorded as error 55. cpe2token and cpe2sign are only read here, so they must
                ' already hold credentials before this function is called.
                cpeAutTest.cuitRepresentada = CLng(cuit)
                cpeAutTest.token = cpe2token
                cpeAutTest.sign = cpe2sign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bRet = False
            End Try

            ' With no valid Auth there is nothing to send, so the request, the call and the reply
            ' dump are all skipped.
            If bRet Then

                Dim solicitudConsultarAutomotor As New CPE2TEST.ConsultarAutomotorSolicitud
                solicitudConsultarAutomotor.cartaPorte = New CPE2TEST.CartaPorte
                ' These conversions run before the Try further down, so a non-numeric cNumero or
                ' cPuntoVenta is raised to the caller instead of being stored as error 66. CShort
                ' accepts only -32768 to 32767: a type of 74 fits, while 40000 overflows.
                solicitudConsultarAutomotor.cartaPorte.nroOrden = CInt(cNumero)
                solicitudConsultarAutomotor.cartaPorte.sucursal = CInt(cPuntoVenta)
                solicitudConsultarAutomotor.cartaPorte.tipoCPE = CShort(nTipoComprobante)
                ' With XmlSerializer, a Specified member set to False leaves the matching element
                ' out of the message. The query is therefore identified only by tipoCPE, sucursal
                ' and nroOrden, and no CTG number is sent.
                solicitudConsultarAutomotor.nroCTGSpecified = False

                ' A blank cCuitSolicitante drops the element altogether, and the 0 is never sent.
                ' Otherwise the text is converted with CLng and flagged as present. For example, "
                ' 123 " would be sent as 123, because CLng ignores the surrounding spaces.
                If cCuitSolicitante.Trim = "" Then
                    solicitudConsultarAutomotor.cuitSolicitanteSpecified = False
                    solicitudConsultarAutomotor.cuitSolicitante = 0
                Else
                    solicitudConsultarAutomotor.cuitSolicitanteSpecified = True
                    solicitudConsultarAutomotor.cuitSolicitante = CLng(cCuitSolicitante)
                End If

                Try
                    ' A new client is created on every call. The proxy from proxydatos is applied
                    ' only when ProxyUserName is non-empty; otherwise the client keeps its own
                    ' default proxy setting.
                    Dim soapClient As New CPE2TEST.CpeService
                    soapClient.Url = cpe2DireccionServicioTestURL
                    If ProxyUserName = "" Then
                    Else
                        soapClient.Proxy = Me.proxydatos
                    End If

                    ' The request is dumped before the call, so the file exists even when the call
                    ' fails. StreamWriter(path) overwrites any existing file. A failure while
                    ' writing is kept only in strArchivoXMLError and does not change bRet.
                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim x As New System.Xml.Serialization.XmlSerializer(GetType(CPE2TEST.ConsultarAutomotorSolicitud))
                            Using writer As New System.IO.StreamWriter(ArchivoXMLEnviado)
                                x.Serialize(writer, solicitudConsultarAutomotor)
                            End Using
                        Catch ex As System.Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    ' A TimeOut of 0 leaves the client's own timeout in place. Any other value
                    ' replaces it for this call only.
                    If TimeOut <> 0 Then
                        soapClient.Timeout = TimeOut
                    End If

                    ' The reply is kept in a class field rather than returned. Callers read
                    ' xcpe2DetalleAutomotorRespuesta after this function returns True.
                    xcpe2DetalleAutomotorRespuesta = soapClient.consultarCPEAutomotor(cpeAutTest, solicitudConsultarAutomotor)

                    ' True only means a reply object arrived. Errors reported by the service still
                    ' yield True, so callers must also check what cpe2CargarErrores loaded.
                    If xcpe2DetalleAutomotorRespuesta Is Nothing Then
                        bRet = False
                    Else
                        bRet = True
                        If xcpe2DetalleAutomotorRespuesta.errores IsNot Nothing Then
                            cpe2CargarErrores(xcpe2DetalleAutomotorRespuesta.errores, 0)
                        End If

                    End If
                Catch ex As Exception
                    ' Error 66 covers any exception from creating the client, writing the request
                    ' file being excluded, or making the SOAP call itself.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bRet = False
                End Try

                ' Aunque haya error, siempre deja el registro del XML de respuesta
                If ArchivoXMLRecibido <> "" Then
                    ' This dump sits after the Try, so it runs on both success and failure. When
                    ' the call threw, the response field is still Nothing from the reset at the
                    ' top.
                    Try
                        Dim x As New System.Xml.Serialization.XmlSerializer(GetType(CPE2TEST.DetalleAutomotorRespuesta))
                        Using writer As New System.IO.StreamWriter(ArchivoXMLRecibido)
                            x.Serialize(writer, xcpe2DetalleAutomotorRespuesta)
                        End Using
                    Catch ex As System.Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If

            End If
        Else
            ' ####### PRODUCCIÓN ######

            Dim cpeAutTest As New CPE2.Auth
            ' The production branch mirrors the test branch but uses the CPE2 types and
            ' cpe2DireccionServicioURL. It uses the same cpe2token and cpe2sign as the test
            ' branch.
            Try
                cpeAutTest.cuitRepresentada = CLng(cuit)
                cpeAutTest.token = cpe2token
                cpeAutTest.sign = cpe2sign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bRet = False
            End Try

            If bRet Then

                ' The request is built exactly as in the test branch: the triple tipo, sucursal
                ' and nroOrden, with no CTG number.
                Dim solicitudConsultarAutomotor As New CPE2.ConsultarAutomotorSolicitud
                solicitudConsultarAutomotor.cartaPorte = New CPE2.CartaPorte
                solicitudConsultarAutomotor.cartaPorte.nroOrden = CInt(cNumero)
                solicitudConsultarAutomotor.cartaPorte.sucursal = CInt(cPuntoVenta)
                solicitudConsultarAutomotor.cartaPorte.tipoCPE = CShort(nTipoComprobante)
                solicitudConsultarAutomotor.nroCTGSpecified = False

                If cCuitSolicitante.Trim = "" Then
                    solicitudConsultarAutomotor.cuitSolicitanteSpecified = False
                    solicitudConsultarAutomotor.cuitSolicitante = 0
                Else
                    solicitudConsultarAutomotor.cuitSolicitanteSpecified = True
                    solicitudConsultarAutomotor.cuitSolicitante = CLng(cCuitSolicitante)
                End If

                Try
                    Dim soapClient As New CPE2.CpeService
                    ' The production endpoint is read from cpe2DireccionServicioURL instead of the
                    ' test URL.
                    soapClient.Url = cpe2DireccionServicioURL
                    If ProxyUserName = "" Then
                    Else
                        soapClient.Proxy = Me.proxydatos
                    End If

                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim x As New System.Xml.Serialization.XmlSerializer(GetType(CPE2.ConsultarAutomotorSolicitud))
                            Using writer As New System.IO.StreamWriter(ArchivoXMLEnviado)
                                x.Serialize(writer, solicitudConsultarAutomotor)
                            End Using
                        Catch ex As System.Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    If TimeOut <> 0 Then
                        soapClient.Timeout = TimeOut
                    End If

                    ' The production reply goes to the xcpe2Real field, so callers must read the
                    ' field that matches Modo.
                    xcpe2RealDetalleAutomotorRespuesta = soapClient.consultarCPEAutomotor(cpeAutTest, solicitudConsultarAutomotor)

                    If xcpe2RealDetalleAutomotorRespuesta Is Nothing Then
                        bRet = False
                    Else
                        bRet = True
                        If xcpe2RealDetalleAutomotorRespuesta.errores IsNot Nothing Then
                            ' Production errors are loaded through cpe2RealCargarErrores, because
                            ' their types come from the CPE2 proxy and not from CPE2TEST.
                            cpe2RealCargarErrores(xcpe2RealDetalleAutomotorRespuesta.errores, 0)
                        End If

                    End If
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bRet = False
                End Try

                ' Aunque haya error, siempre deja el registro del XML de respuesta
                If ArchivoXMLRecibido <> "" Then
                    Try
                        ' The serializer type must match the proxy namespace of the object being
                        ' written. Serializing a CPE2 object with a CPE2TEST serializer would
                        ' throw, and that error would land in strArchivoXMLError.
                        Dim x As New System.Xml.Serialization.XmlSerializer(GetType(CPE2.DetalleAutomotorRespuesta))
                        Using writer As New System.IO.StreamWriter(ArchivoXMLRecibido)
                            x.Serialize(writer, xcpe2RealDetalleAutomotorRespuesta)
                        End Using
                    Catch ex As System.Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If

            End If
            ' ####### PRODUCCIÓN ######

        End If


        ' Return bRet: False if the credentials failed, the call threw or no reply came back; True
        ' otherwise.
        Return bRet
    End Function

    ''' <summary>
    ''' Consultar CPE Automotor DG: consulta una carta de porte automotor por tipo, sucursal y número de orden.
    ''' </summary>
    Friend Function cpe2ConsultarDG(ByVal cCuitSolicitante As String, ByVal nTipoComprobante As Integer, ByVal cPuntoVenta As String, ByVal cNumero As String) As Boolean
        ' This function has the same flow as cpe2Consultar, but it sends
        ' ConsultarAutomotorDGSolicitud to consultarCPEAutomotorDG and stores the reply in the DG
        ' response fields.
        Dim bRet As Boolean = False
        ' Inicializar mensajes de error
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        bRet = True

        ' Both DG response fields are cleared, and the error count is reset. VB identifiers ignore
        ' case, so xcpe2RealDetalleautomotorDGRespuesta is the same field no matter how its
        ' letters are capitalised.
        cpe2ErrorItemCantidad = 0
        xcpe2DetalleAutomotorDGRespuesta = Nothing
        xcpe2RealDetalleautomotorDGRespuesta = Nothing

        Dim nRet As Integer = 0

        If Modo = modoFiscal.Test Then

            ' Credential setup matches cpe2Consultar: a bad cuit gives error 55 and skips the
            ' call.
            Dim cpeAutTest As New CPE2TEST.Auth
            Try
                cpeAutTest.cuitRepresentada = CLng(cuit)
                cpeAutTest.token = cpe2token
                cpeAutTest.sign = cpe2sign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bRet = False
            End Try

            If bRet Then

                Dim solicitudConsultarAutomotor As New CPE2TEST.ConsultarAutomotorDGSolicitud
                solicitudConsultarAutomotor.cartaPorte = New CPE2TEST.CartaPorte
                ' Same key fields and the same CShort range limit as the non-DG query, again
                ' converted outside the Try.
                solicitudConsultarAutomotor.cartaPorte.nroOrden = CInt(cNumero)
                solicitudConsultarAutomotor.cartaPorte.sucursal = CInt(cPuntoVenta)
                solicitudConsultarAutomotor.cartaPorte.tipoCPE = CShort(nTipoComprobante)
                ' The CTG number is omitted here as well. The optional solicitante CUIT follows
                ' the same blank-means-absent rule.
                solicitudConsultarAutomotor.nroCTGSpecified = False

                If cCuitSolicitante.Trim = "" Then
                    solicitudConsultarAutomotor.cuitSolicitanteSpecified = False
                    solicitudConsultarAutomotor.cuitSolicitante = 0
                Else
                    solicitudConsultarAutomotor.cuitSolicitanteSpecified = True
                    solicitudConsultarAutomotor.cuitSolicitante = CLng(cCuitSolicitante)
                End If

                Try
                    Dim soapClient As New CPE2TEST.CpeService
                    soapClient.Url = cpe2DireccionServicioTestURL
                    If ProxyUserName = "" Then
                    Else
                        soapClient.Proxy = Me.proxydatos
                    End If

                    If ArchivoXMLEnviado <> "" Then
                        Try
                            ' Both the request serializer and the reply serializer use the DG
                            ' types. Using the non-DG types would make these dumps fail into
                            ' strArchivoXMLError.
                            Dim x As New System.Xml.Serialization.XmlSerializer(GetType(CPE2TEST.ConsultarAutomotorDGSolicitud))
                            Using writer As New System.IO.StreamWriter(ArchivoXMLEnviado)
                                x.Serialize(writer, solicitudConsultarAutomotor)
                            End Using
                        Catch ex As System.Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    If TimeOut <> 0 Then
                        soapClient.Timeout = TimeOut
                    End If

                    ' The DG reply is stored in xcpe2DetalleAutomotorDGRespuesta for the caller to
                    ' read.
                    xcpe2DetalleAutomotorDGRespuesta = soapClient.consultarCPEAutomotorDG(cpeAutTest, solicitudConsultarAutomotor)

                    If xcpe2DetalleAutomotorDGRespuesta Is Nothing Then
                        bRet = False
                    Else
                        bRet = True
                        If xcpe2DetalleAutomotorDGRespuesta.errores IsNot Nothing Then
                            ' Service errors in the DG reply are loaded through the same
                            ' cpe2CargarErrores used by the non-DG query.
                            cpe2CargarErrores(xcpe2DetalleAutomotorDGRespuesta.errores, 0)
                        End If

                    End If
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bRet = False
                End Try

                ' Aunque haya error, siempre deja el registro del XML de respuesta
                If ArchivoXMLRecibido <> "" Then
                    Try
                        ' The reply dump runs even after a failed call, just as in cpe2Consultar.
                        Dim x As New System.Xml.Serialization.XmlSerializer(GetType(CPE2TEST.DetalleAutomotorDGRespuesta))
                        Using writer As New System.IO.StreamWriter(ArchivoXMLRecibido)
                            x.Serialize(writer, xcpe2DetalleAutomotorDGRespuesta)
                        End Using
                    Catch ex As System.Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If

            End If
        Else
            ' ####### PRODUCCIÓN ######

            Dim cpeAutTest As New CPE2.Auth
            Try
                ' Production DG path, which mirrors the test DG branch above with the CPE2 types
                ' and URL.
                cpeAutTest.cuitRepresentada = CLng(cuit)
                cpeAutTest.token = cpe2token
                cpeAutTest.sign = cpe2sign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bRet = False
            End Try

            If bRet Then

                Dim solicitudConsultarAutomotor As New CPE2.ConsultarAutomotorDGSolicitud
                solicitudConsultarAutomotor.cartaPorte = New CPE2.CartaPorte
                solicitudConsultarAutomotor.cartaPorte.nroOrden = CInt(cNumero)
                solicitudConsultarAutomotor.cartaPorte.sucursal = CInt(cPuntoVenta)
                solicitudConsultarAutomotor.cartaPorte.tipoCPE = CShort(nTipoComprobante)
                solicitudConsultarAutomotor.nroCTGSpecified = False

                If cCuitSolicitante.Trim = "" Then
                    solicitudConsultarAutomotor.cuitSolicitanteSpecified = False
                    solicitudConsultarAutomotor.cuitSolicitante = 0
                Else
                    solicitudConsultarAutomotor.cuitSolicitanteSpecified = True
                    solicitudConsultarAutomotor.cuitSolicitante = CLng(cCuitSolicitante)
                End If

                Try
                    Dim soapClient As New CPE2.CpeService
                    soapClient.Url = cpe2DireccionServicioURL
                    If ProxyUserName = "" Then
                    Else
                        soapClient.Proxy = Me.proxydatos
                    End If

                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim x As New System.Xml.Serialization.XmlSerializer(GetType(CPE2.ConsultarAutomotorDGSolicitud))
                            Using writer As New System.IO.StreamWriter(ArchivoXMLEnviado)
                                x.Serialize(writer, solicitudConsultarAutomotor)
                            End Using
                        Catch ex As System.Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    If TimeOut <> 0 Then
                        soapClient.Timeout = TimeOut
                    End If

                    ' The production DG reply goes into the xcpe2Real DG field, and its errors go
                    ' to cpe2RealCargarErrores.
                    xcpe2RealDetalleautomotorDGRespuesta = soapClient.consultarCPEAutomotorDG(cpeAutTest, solicitudConsultarAutomotor)

                    If xcpe2RealDetalleautomotorDGRespuesta Is Nothing Then
                        bRet = False
                    Else
                        bRet = True
                        If xcpe2RealDetalleautomotorDGRespuesta.errores IsNot Nothing Then
                            cpe2RealCargarErrores(xcpe2RealDetalleautomotorDGRespuesta.errores, 0)
                        End If

                    End If
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bRet = False
                End Try

                ' Aunque haya error, siempre deja el registro del XML de respuesta
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim x As New System.Xml.Serialization.XmlSerializer(GetType(CPE2.DetalleAutomotorDGRespuesta))
                        Using writer As New System.IO.StreamWriter(ArchivoXMLRecibido)
                            x.Serialize(writer, xcpe2RealDetalleautomotorDGRespuesta)
                        End Using
                    Catch ex As System.Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If

            End If
            ' ####### PRODUCCIÓN ######

        End If


        ' The same result rules as cpe2Consultar apply here.
        Return bRet
    End Function

#End Region



#Region "CARTA DE PORTE - RÉGIMEN GENERAL"

    ''' <summary>
    ''' Este método Web permite consultar los domicilios registrados en SSTA, estos datos son verificados en la solicitud de autorización para la emisión de la CPE
    ''' </summary>
    Public Function cpeConsultarDomicilioPorCUIT(ByVal cCuit As String) As Boolean

        ' Or evaluates both license lookups. The function goes on if either returns "SI".
        ' Otherwise it stops with the getLicenciaMal message only when Modo is Fiscal; in any
        ' other mode it continues without a license.
        If getLicenciaInfo(30, 0) = "SI" Or getLicenciaInfo(34, 0) = "SI" Then
        Else
            If Modo = modoFiscal.Fiscal Then
                strUltimoMensajeError = getLicenciaMal()
                Return False
            End If
        End If


        ' For these cpeVersion values, the whole query is handed to cpe2ConsultarDomicilioPorCUIT
        ' and its result is returned unchanged. This happens before any error or response field is
        ' reset here, so version 21 never touches the cpe fields below.
        Select Case cpeVersion
            Case 20, 21, 220, 221, 240
                Return cpe2ConsultarDomicilioPorCUIT(cCuit)
        End Select

        Dim bRet As Boolean = False
        ' Inicializar mensajes de error
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        bRet = True

        ' This path uses the cpe error counter and response fields, not the cpe2 ones, and clears
        ' both the test and the production response fields.
        cpeErrorItemCantidad = 0
        xcpeConsultarDomiciliosPorCUITRespuesta = Nothing
        xcpeRealConsultarDomiciliosPorCUITRespuesta = Nothing

        Dim nRet As Integer = 0

        If Modo = modoFiscal.Test Then

            ' Credentials come from cpetoken and cpesign and are converted as in the functions
            ' above, with failures recorded as error 55.
            Dim cpeAutTest As New CPETest.Auth
            Try
                cpeAutTest.cuitRepresentada = CLng(cuit)
                cpeAutTest.token = cpetoken
                cpeAutTest.sign = cpesign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bRet = False
            End Try

            If bRet Then

                ' A blank CUIT becomes "0", so CLng returns 0 instead of throwing. For example, "
                ' " becomes 0 and is sent as 0.
                If cCuit.Trim = "" Then
                    cCuit = "0"
                End If

                Dim cpeCuit As Long

                Try
                    ' Unlike the Automotor queries, this conversion is inside the Try. A
                    ' non-numeric cCuit is therefore recorded as error 66 and no call is made.
                    cpeCuit = CLng(cCuit)
                    Dim soapClient As New CPETest.CpeService
                    soapClient.Url = cpeDireccionServicioTestURL
                    If ProxyUserName = "" Then
                    Else
                        soapClient.Proxy = Me.proxydatos
                    End If

                    If TimeOut <> 0 Then
                        soapClient.Timeout = TimeOut
                    End If

                    ' This method writes no request XML file; only the reply is dumped.
                    xcpeConsultarDomiciliosPorCUITRespuesta = soapClient.consultarDomiciliosPorCUIT(cpeAutTest, cpeCuit)

                    If xcpeConsultarDomiciliosPorCUITRespuesta Is Nothing Then
                        bRet = False
                    Else
                        bRet = True
                        If xcpeConsultarDomiciliosPorCUITRespuesta.errores IsNot Nothing Then
                            ' Service errors are loaded through cpeCargarErrores, and bRet stays
                            ' True when a reply exists.
                            cpeCargarErrores(xcpeConsultarDomiciliosPorCUITRespuesta.errores, 0)
                        End If

                    End If
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bRet = False
                End Try

                ' Aunque haya error, siempre deja el registro del XML de respuesta
                If ArchivoXMLRecibido <> "" Then
                    Try
                        ' The reply is dumped whether or not the call succeeded, using the CPETest
                        ' reply type.
                        Dim x As New System.Xml.Serialization.XmlSerializer(GetType(CPETest.ConsultarDomiciliosPorCUITRespuesta))
                        Using writer As New System.IO.StreamWriter(ArchivoXMLRecibido)
                            x.Serialize(writer, xcpeConsultarDomiciliosPorCUITRespuesta)
                        End Using
                    Catch ex As System.Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If

            End If
        Else
            ' ####### PRODUCCIÓN ######

            Dim cpeAutTest As New CPE.Auth
            Try
                ' Production branch, which uses the CPE types, cpeDireccionServicioURL and the
                ' same cpetoken and cpesign.
                cpeAutTest.cuitRepresentada = CLng(cuit)
                cpeAutTest.token = cpetoken
                cpeAutTest.sign = cpesign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bRet = False
            End Try

            If bRet Then

                If cCuit.Trim = "" Then
                    ' The same blank-to-"0" rule as in the test branch.
                    cCuit = "0"
                End If
                Dim cpeCuit As Long

                Try
                    cpeCuit = CLng(cCuit)
                    Dim soapClient As New CPE.CpeService
                    soapClient.Url = cpeDireccionServicioURL
                    If ProxyUserName = "" Then
                    Else
                        soapClient.Proxy = Me.proxydatos
                    End If

                    If TimeOut <> 0 Then
                        soapClient.Timeout = TimeOut
                    End If

                    ' The production reply is stored in
                    ' xcpeRealConsultarDomiciliosPorCUITRespuesta, and its errors go through
                    ' cpeRealCargarErrores.
                    xcpeRealConsultarDomiciliosPorCUITRespuesta = soapClient.consultarDomiciliosPorCUIT(cpeAutTest, cpeCuit)

                    If xcpeRealConsultarDomiciliosPorCUITRespuesta Is Nothing Then
                        bRet = False
                    Else
                        bRet = True
                        If xcpeRealConsultarDomiciliosPorCUITRespuesta.errores IsNot Nothing Then
                            cpeRealCargarErrores(xcpeRealConsultarDomiciliosPorCUITRespuesta.errores, 0)
                        End If

                    End If
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bRet = False
                End Try

                ' Aunque haya error, siempre deja el registro del XML de respuesta
                If ArchivoXMLRecibido <> "" Then
                    Try
                        ' The serializer uses the CPE reply type so that it matches the production
                        ' object.
                        Dim x As New System.Xml.Serialization.XmlSerializer(GetType(CPE.ConsultarDomiciliosPorCUITRespuesta))
                        Using writer As New System.IO.StreamWriter(ArchivoXMLRecibido)
                            x.Serialize(writer, xcpeRealConsultarDomiciliosPorCUITRespuesta)
                        End Using
                    Catch ex As System.Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If

            End If

            ' ####### PRODUCCIÓN ######
        End If

        ' Return bRet: False on a credential failure, an exception or a missing reply.
        ' Service-reported errors alone still return True.
        Return bRet
    End Function

#End Region


End Class
