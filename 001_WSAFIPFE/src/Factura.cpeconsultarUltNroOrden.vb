' Queries a remote SOAP service for the last order number issued for a voucher type and branch,
' and routes a single voucher lookup to a version-specific method. cpeconsultarUltNroOrden2S first
' runs the getLicenciaInfo and Modo gate. It then either hands off to cpe2consultarUltNroOrden2S
' when cpeVersion selects the cpe2 service, or runs the same steps against the first-generation
' service. Each path builds Auth from cuit or cCuitSolicitante plus that service's token and sign,
' and sends the request to the test or production URL chosen by Modo. Results are reported through
' shared fields (strUltimoMensajeError, iUltimoNumeroError, the error item counters and
' strArchivoXMLError), while capturarTrafico and the shared
' GetRawResponseSoapExtension.intervenido flag bracket every call.
Imports QRCoder
Imports System.IO
Imports System.IO.Ports
Imports System.IO.Compression
Imports System.Web.HttpUtility
Imports System.Web.Services.Protocols
Imports System.Xml.XPath
Imports System.Xml.Serialization
Imports System.Security.Cryptography
Imports System.Threading
Imports System.Runtime.Serialization.Formatters.Binary
Imports Google.GData.Client
Imports Google.GData.Spreadsheets


Partial Public Class Factura

    ''' <summary>
    ''' Returns the last order number as a string. Any failure before or during the call gives "0",
    ''' because nNumero starts at 0 and is set only from a non-null response, so a caller reads
    ''' strUltimoMensajeError and iUltimoNumeroError to tell a failure from a real zero.
    ''' </summary>
    Public Function cpeconsultarUltNroOrden2S(ByVal nTipoComprobante As Integer, ByVal cPuntoVenta As String, ByVal cCuitSolicitante As String) As String
        ' The empty Then branch lets execution continue when either getLicenciaInfo(30, 0) or
        ' getLicenciaInfo(34, 0) returns "SI"; otherwise only Fiscal mode is stopped, so Test mode
        ' still reaches the service.
        If getLicenciaInfo(30, 0) = "SI" Or getLicenciaInfo(34, 0) = "SI" Then
        ElseIf Modo = modoFiscal.Fiscal Then
            ' The message comes from getLicenciaMal, and iUltimoNumeroError keeps its previous
            ' value because the reset further down is never reached on this path.
            strUltimoMensajeError = getLicenciaMal()
            Return "0"
        End If

        ' Versions 20, 21, 220, 221 and 240 use the cpe2 service. Every other value uses the
        ' first-generation service below.
        Select Case cpeVersion
            Case 20, 21, 220, 221, 240
                ' The cpe2 method resets its own error fields and counter, so nothing is cleared
                ' here before delegating.
                Return cpe2consultarUltNroOrden2S(nTipoComprobante, cPuntoVenta, cCuitSolicitante)
            Case Else
                ' Clears the shared error state so that values from a previous call are not read
                ' as this call's outcome.
                strUltimoMensajeError = ""
                iUltimoNumeroError = 0
                Dim bOk As Boolean = True
                ' Zeroing the item counter before the call means a response without errores leaves
                ' the count at 0 instead of carrying over earlier items.
                cpeErrorItemCantidad = 0
                Dim nNumero As Integer = 0

                ' Test mode uses the CPETest proxy types and the test URL; every other Modo value,
                ' Fiscal included, takes the production branch below.
                If Modo = modoFiscal.Test Then
                    Dim authTest As New WSAFIPFEC.CPETest.Auth()
                    Try
                        ' A blank or whitespace-only cCuitSolicitante falls back to the cuit
                        ' field. CLng throws on non-numeric text such as "20-1", which lands in
                        ' the catch, sets code 55 and skips the request, so "0" is returned.
                        If cCuitSolicitante.Trim() = "" Then
                            authTest.cuitRepresentada = CLng(cuit)
                        Else
                            authTest.cuitRepresentada = CLng(cCuitSolicitante)
                        End If
                        ' cpetoken and cpesign must already hold credentials for this service;
                        ' they are only copied here.
                        authTest.token = cpetoken
                        authTest.sign = cpesign
                    Catch ex As Exception
                        iUltimoNumeroError = 55
                        strUltimoMensajeError = ex.Message
                        bOk = False
                    End Try

                    If bOk Then
                        Dim solicitudTest As New WSAFIPFEC.CPETest.ConsultarUltNroOrdenSolicitud()
                        ' These conversions sit outside the Try, so a non-numeric cPuntoVenta or
                        ' an nTipoComprobante outside the Short range, such as 40000, raises to
                        ' the caller instead of setting an error code.
                        solicitudTest.sucursal = CInt(cPuntoVenta)
                        solicitudTest.tipoCPE = CShort(nTipoComprobante)
                        Dim respuestaTest As WSAFIPFEC.CPETest.ConsultarUltNroOrdenRespuesta = Nothing
                        Dim servicioTest As New WSAFIPFEC.CPETest.CpeService()
                        Try
                            servicioTest.Url = cpeDireccionServicioTestURL
                            ' A proxy from proxydatos is attached only when ProxyUserName is
                            ' non-empty; otherwise the service object's default proxy settings
                            ' stay.
                            If ProxyUserName = "" Then
                            Else
                                servicioTest.Proxy = proxydatos()
                            End If
                            ' Clearing the captured reply first ensures the catch blocks below
                            ' only see XML from this call, which decides between ex.Message and
                            ' leerxmlsoaperror.
                            servicioTest.ultimoxmlrecibido = ""
                            ' capturarTrafico is called with False before the request and with
                            ' True after it; an exception from the request skips the second call.
                            capturarTrafico("", "WSAFIPFEC.CPEtest.CpeService".ToUpper(), "consultarUltNroOrden".ToUpper(), False)
                            ' The capture flag is raised only when ArchivoSOAPEnviado names a
                            ' file. It is a member of GetRawResponseSoapExtension itself, not of
                            ' this service instance, so it must be lowered again after the call.
                            If ArchivoSOAPEnviado = "" Then
                            Else
                                GetRawResponseSoapExtension.intervenido = True
                            End If
                            ' A TimeOut of 0 leaves the service object's own default timeout in
                            ' place.
                            If TimeOut <> 0 Then
                                servicioTest.Timeout = TimeOut
                            End If
                            respuestaTest = servicioTest.consultarUltNroOrden(authTest, solicitudTest)
                            If ArchivoSOAPEnviado = "" Then
                            Else
                                GetRawResponseSoapExtension.intervenido = False
                            End If
                            capturarTrafico("", "WSAFIPFEC.CPEtest.CpeService".ToUpper(), "consultarUltNroOrden".ToUpper(), True)
                            If respuestaTest Is Nothing Then
                                bOk = False
                            Else
                                bOk = True
                                ' nroOrden is converted through its string form. A value above
                                ' 2147483647 makes CInt throw OverflowException, which falls to
                                ' the general catch and yields code 66 and "0".
                                nNumero = CInt(respuestaTest.nroOrden.ToString())
                                ' Errors carried inside a successful response are loaded after
                                ' nNumero is set, so one response can report both an order number
                                ' and error items. The test branch uses cpeCargarErrores, while
                                ' production uses cpeRealCargarErrores.
                                If respuestaTest.errores IsNot Nothing Then
                                    cpeCargarErrores(respuestaTest.errores, 0)
                                End If
                            End If
                        Catch ex As InvalidOperationException
                            ' When raw XML was captured, leerxmlsoaperror builds the message from
                            ' it instead of from the exception text. The raw XML is also written
                            ' to ArchivoXMLRecibido, and a write failure goes to
                            ' strArchivoXMLError without replacing the main error.
                            iUltimoNumeroError = 95
                            If servicioTest.ultimoxmlrecibido = "" Then
                                strUltimoMensajeError = ex.Message
                            Else
                                strUltimoMensajeError = leerxmlsoaperror(servicioTest.ultimoxmlrecibido)
                            End If
                            If ArchivoXMLRecibido <> "" Then
                                Try
                                    File.WriteAllText(ArchivoXMLRecibido, servicioTest.ultimoxmlrecibido)
                                Catch ex2 As Exception
                                    strArchivoXMLError = ex2.Message
                                End Try
                            End If
                        Catch ex As SoapHeaderException
                            ' SOAP header faults get code 97, with the same message source and
                            ' raw-XML saving as the code 95 case above.
                            iUltimoNumeroError = 97
                            If servicioTest.ultimoxmlrecibido = "" Then
                                strUltimoMensajeError = ex.Message
                            Else
                                strUltimoMensajeError = leerxmlsoaperror(servicioTest.ultimoxmlrecibido)
                            End If
                            If ArchivoXMLRecibido <> "" Then
                                Try
                                    File.WriteAllText(ArchivoXMLRecibido, servicioTest.ultimoxmlrecibido)
                                Catch ex2 As Exception
                                    strArchivoXMLError = ex2.Message
                                End Try
                            End If
                        Catch ex As Exception
                            ' Any other exception, such as a conversion overflow or a network
                            ' failure, records its own message with code 66.
                            strUltimoMensajeError = ex.Message
                            iUltimoNumeroError = 66
                            bOk = False
                        End Try
                        ' Repeats the flag reset because an exception thrown by
                        ' consultarUltNroOrden skips the reset placed right after the call.
                        If ArchivoSOAPEnviado <> "" Then
                            GetRawResponseSoapExtension.intervenido = False
                        End If

                        ' Runs only after a non-null response, so on success ArchivoXMLRecibido
                        ' ends up holding the serialized response object. After a fault
                        ' respuestaTest is Nothing, and the raw XML written in the catch stays.
                        If Not ArchivoXMLRecibido = "" And Not respuestaTest Is Nothing Then
                            Try
                                Dim serializador As New XmlSerializer(GetType(WSAFIPFEC.CPETest.ConsultarUltNroOrdenRespuesta))
                                ' The StreamWriter creates or overwrites the file at
                                ' ArchivoXMLRecibido; any serialization or I/O exception is
                                ' recorded only in strArchivoXMLError.
                                Dim escritor As New StreamWriter(ArchivoXMLRecibido)
                                serializador.Serialize(escritor, respuestaTest)
                                escritor.Close()
                            Catch ex As Exception
                                strArchivoXMLError = ex.Message
                            End Try
                        End If
                    End If
                Else
                    ' Production mirrors the test branch step for step, differing only in the CPE
                    ' types, cpeDireccionServicioURL and cpeRealCargarErrores.
                    Dim auth As New WSAFIPFEC.CPE.Auth()
                    Try
                        If cCuitSolicitante.Trim() = "" Then
                            auth.cuitRepresentada = CLng(cuit)
                        Else
                            auth.cuitRepresentada = CLng(cCuitSolicitante)
                        End If
                        auth.token = cpetoken
                        auth.sign = cpesign
                    Catch ex As Exception
                        iUltimoNumeroError = 55
                        strUltimoMensajeError = ex.Message
                        bOk = False
                    End Try

                    If bOk Then
                        Dim solicitud As New WSAFIPFEC.CPE.ConsultarUltNroOrdenSolicitud()
                        solicitud.sucursal = CInt(cPuntoVenta)
                        solicitud.tipoCPE = CShort(nTipoComprobante)
                        Dim respuesta As WSAFIPFEC.CPE.ConsultarUltNroOrdenRespuesta = Nothing
                        Dim servicio As New WSAFIPFEC.CPE.CpeService()
                        Try
                            servicio.Url = cpeDireccionServicioURL
                            If ProxyUserName = "" Then
                            Else
                                servicio.Proxy = proxydatos()
                            End If
                            servicio.ultimoxmlrecibido = ""
                            capturarTrafico("", "WSAFIPFEC.CPE.CpeService".ToUpper(), "consultarUltNroOrden".ToUpper(), False)
                            If ArchivoSOAPEnviado = "" Then
                            Else
                                GetRawResponseSoapExtension.intervenido = True
                            End If
                            If TimeOut <> 0 Then
                                servicio.Timeout = TimeOut
                            End If
                            respuesta = servicio.consultarUltNroOrden(auth, solicitud)
                            If ArchivoSOAPEnviado = "" Then
                            Else
                                GetRawResponseSoapExtension.intervenido = False
                            End If
                            capturarTrafico("", "WSAFIPFEC.CPE.CpeService".ToUpper(), "consultarUltNroOrden".ToUpper(), True)
                            If respuesta Is Nothing Then
                                bOk = False
                            Else
                                bOk = True
                                nNumero = CInt(respuesta.nroOrden.ToString())
                                If respuesta.errores IsNot Nothing Then
                                    cpeRealCargarErrores(respuesta.errores, 0)
                                End If
                            End If
                        Catch ex As InvalidOperationException
                            iUltimoNumeroError = 95
                            If servicio.ultimoxmlrecibido = "" Then
                                strUltimoMensajeError = ex.Message
                            Else
                                strUltimoMensajeError = leerxmlsoaperror(servicio.ultimoxmlrecibido)
                            End If
                            If ArchivoXMLRecibido <> "" Then
                                Try
                                    File.WriteAllText(ArchivoXMLRecibido, servicio.ultimoxmlrecibido)
                                Catch ex2 As Exception
                                    strArchivoXMLError = ex2.Message
                                End Try
                            End If
                        Catch ex As SoapHeaderException
                            iUltimoNumeroError = 97
                            If servicio.ultimoxmlrecibido = "" Then
                                strUltimoMensajeError = ex.Message
                            Else
                                strUltimoMensajeError = leerxmlsoaperror(servicio.ultimoxmlrecibido)
                            End If
                            If ArchivoXMLRecibido <> "" Then
                                Try
                                    File.WriteAllText(ArchivoXMLRecibido, servicio.ultimoxmlrecibido)
                                Catch ex2 As Exception
                                    strArchivoXMLError = ex2.Message
                                End Try
                            End If
                        Catch ex As Exception
                            strUltimoMensajeError = ex.Message
                            iUltimoNumeroError = 66
                            bOk = False
                        End Try
                        ' Same reset as in the test branch, covering the path where the call
                        ' threw.
                        If ArchivoSOAPEnviado <> "" Then
                            GetRawResponseSoapExtension.intervenido = False
                        End If

                        If ArchivoXMLRecibido <> "" And Not respuesta Is Nothing Then
                            Try
                                Dim serializador As New XmlSerializer(GetType(WSAFIPFEC.CPE.ConsultarUltNroOrdenRespuesta))
                                Dim escritor As New StreamWriter(ArchivoXMLRecibido)
                                serializador.Serialize(escritor, respuesta)
                                escritor.Close()
                            Catch ex As Exception
                                strArchivoXMLError = ex.Message
                            End Try
                        End If
                    End If
                End If
                ' Reached from both the Test and production branches and from every failure inside
                ' them; it returns "0" unless a response was parsed.
                Return nNumero.ToString()
        End Select
    End Function

    ''' <summary>
    ''' Performs the same steps as the first-generation path, but against the cpe2 service. It uses
    ''' cpe2token and cpe2sign for credentials, cpe2DireccionServicioTestURL or
    ''' cpe2DireccionServicioURL chosen by Modo, and cpe2ErrorItemCantidad as the counter. It has no
    ''' licence gate of its own; when reached through cpeconsultarUltNroOrden2S, that gate has
    ''' already run.
    ''' </summary>
    Friend Function cpe2consultarUltNroOrden2S(ByVal nTipoComprobante As Integer, ByVal cPuntoVenta As String, ByVal cCuitSolicitante As String) As String
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim bOk As Boolean = True
        ' Only the cpe2 counter is reset here; cpeErrorItemCantidad keeps whatever an earlier
        ' first-generation call left.
        cpe2ErrorItemCantidad = 0
        Dim nNumero As Integer = 0

        ' Test mode picks the CPE2TEST types, and any other Modo uses CPE2.
        If Modo = modoFiscal.Test Then
            Dim authTest As New WSAFIPFEC.CPE2TEST.Auth()
            Try
                ' Blank input falls back to cuit. A non-numeric value gives code 55 and skips the
                ' request, leaving the result at "0".
                If cCuitSolicitante.Trim() = "" Then
                    authTest.cuitRepresentada = CLng(cuit)
                Else
                    authTest.cuitRepresentada = CLng(cCuitSolicitante)
                End If
                authTest.token = cpe2token
                authTest.sign = cpe2sign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bOk = False
            End Try

            If bOk Then
                Dim solicitudTest As New WSAFIPFEC.CPE2TEST.ConsultarUltNroOrdenSolicitud()
                ' Outside the Try, so conversion errors here propagate to the caller.
                solicitudTest.sucursal = CInt(cPuntoVenta)
                solicitudTest.tipoCPE = CShort(nTipoComprobante)
                Dim respuestaTest As WSAFIPFEC.CPE2TEST.ConsultarUltNroOrdenRespuesta = Nothing
                Dim servicioTest As New WSAFIPFEC.CPE2TEST.CpeService()
                Try
                    servicioTest.Url = cpe2DireccionServicioTestURL
                    If ProxyUserName = "" Then
                    Else
                        servicioTest.Proxy = proxydatos()
                    End If
                    servicioTest.ultimoxmlrecibido = ""
                    ' Brackets the request, first with False and then with True; an exception
                    ' skips the second call.
                    capturarTrafico("", "WSAFIPFEC.CPE2test.CpeService".ToUpper(), "consultarUltNroOrden".ToUpper(), False)
                    If ArchivoSOAPEnviado = "" Then
                    Else
                        ' Raised only when ArchivoSOAPEnviado is set, and lowered both right after
                        ' the call and again after the Try.
                        GetRawResponseSoapExtension.intervenido = True
                    End If
                    If TimeOut <> 0 Then
                        servicioTest.Timeout = TimeOut
                    End If
                    respuestaTest = servicioTest.consultarUltNroOrden(authTest, solicitudTest)
                    If ArchivoSOAPEnviado = "" Then
                    Else
                        GetRawResponseSoapExtension.intervenido = False
                    End If
                    capturarTrafico("", "WSAFIPFEC.CPE2test.CpeService".ToUpper(), "consultarUltNroOrden".ToUpper(), True)
                    If respuestaTest Is Nothing Then
                        bOk = False
                    Else
                        bOk = True
                        ' The same overflow rule applies: a number past 2147483647 fails CInt and
                        ' ends as code 66 with "0".
                        nNumero = CInt(respuestaTest.nroOrden.ToString())
                        If respuestaTest.errores IsNot Nothing Then
                            ' Test responses load their errors through cpe2CargarErrores, and
                            ' production ones through cpe2RealCargarErrores.
                            cpe2CargarErrores(respuestaTest.errores, 0)
                        End If
                    End If
                Catch ex As InvalidOperationException
                    ' A captured raw reply supplies the message through leerxmlsoaperror and is
                    ' saved to ArchivoXMLRecibido when that path is set.
                    iUltimoNumeroError = 95
                    If servicioTest.ultimoxmlrecibido = "" Then
                        strUltimoMensajeError = ex.Message
                    Else
                        strUltimoMensajeError = leerxmlsoaperror(servicioTest.ultimoxmlrecibido)
                    End If
                    If ArchivoXMLRecibido <> "" Then
                        Try
                            File.WriteAllText(ArchivoXMLRecibido, servicioTest.ultimoxmlrecibido)
                        Catch ex2 As Exception
                            strArchivoXMLError = ex2.Message
                        End Try
                    End If
                Catch ex As SoapHeaderException
                    ' Header faults get code 97 with the same handling as code 95.
                    iUltimoNumeroError = 97
                    If servicioTest.ultimoxmlrecibido = "" Then
                        strUltimoMensajeError = ex.Message
                    Else
                        strUltimoMensajeError = leerxmlsoaperror(servicioTest.ultimoxmlrecibido)
                    End If
                    If ArchivoXMLRecibido <> "" Then
                        Try
                            File.WriteAllText(ArchivoXMLRecibido, servicioTest.ultimoxmlrecibido)
                        Catch ex2 As Exception
                            strArchivoXMLError = ex2.Message
                        End Try
                    End If
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bOk = False
                End Try
                ' Needed because an exception from the call bypasses the reset right after it.
                If ArchivoSOAPEnviado <> "" Then
                    GetRawResponseSoapExtension.intervenido = False
                End If

                ' On success the serialized response overwrites ArchivoXMLRecibido; failures here
                ' only set strArchivoXMLError.
                If Not ArchivoXMLRecibido = "" And Not respuestaTest Is Nothing Then
                    Try
                        Dim serializador As New XmlSerializer(GetType(WSAFIPFEC.CPE2TEST.ConsultarUltNroOrdenRespuesta))
                        Dim escritor As New StreamWriter(ArchivoXMLRecibido)
                        serializador.Serialize(escritor, respuestaTest)
                        escritor.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If
        Else
            ' The production branch follows the same flow with CPE2 types and
            ' cpe2DireccionServicioURL.
            Dim auth As New WSAFIPFEC.CPE2.Auth()
            Try
                If cCuitSolicitante.Trim() = "" Then
                    auth.cuitRepresentada = CLng(cuit)
                Else
                    auth.cuitRepresentada = CLng(cCuitSolicitante)
                End If
                auth.token = cpe2token
                auth.sign = cpe2sign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bOk = False
            End Try

            If bOk Then
                Dim solicitud As New WSAFIPFEC.CPE2.ConsultarUltNroOrdenSolicitud()
                solicitud.sucursal = CInt(cPuntoVenta)
                solicitud.tipoCPE = CShort(nTipoComprobante)
                Dim respuesta As WSAFIPFEC.CPE2.ConsultarUltNroOrdenRespuesta = Nothing
                Dim servicio As New WSAFIPFEC.CPE2.CpeService()
                Try
                    servicio.Url = cpe2DireccionServicioURL
                    If ProxyUserName = "" Then
                    Else
                        servicio.Proxy = proxydatos()
                    End If
                    servicio.ultimoxmlrecibido = ""
                    capturarTrafico("", "WSAFIPFEC.CPE2.CpeService".ToUpper(), "consultarUltNroOrden".ToUpper(), False)
                    If ArchivoSOAPEnviado = "" Then
                    Else
                        GetRawResponseSoapExtension.intervenido = True
                    End If
                    If TimeOut <> 0 Then
                        servicio.Timeout = TimeOut
                    End If
                    respuesta = servicio.consultarUltNroOrden(auth, solicitud)
                    If ArchivoSOAPEnviado = "" Then
                    Else
                        GetRawResponseSoapExtension.intervenido = False
                    End If
                    capturarTrafico("", "WSAFIPFEC.CPE2.CpeService".ToUpper(), "consultarUltNroOrden".ToUpper(), True)
                    If respuesta Is Nothing Then
                        bOk = False
                    Else
                        bOk = True
                        nNumero = CInt(respuesta.nroOrden.ToString())
                        If respuesta.errores IsNot Nothing Then
                            ' Production error loader for errores returned alongside a number.
                            cpe2RealCargarErrores(respuesta.errores, 0)
                        End If
                    End If
                Catch ex As InvalidOperationException
                    iUltimoNumeroError = 95
                    If servicio.ultimoxmlrecibido = "" Then
                        strUltimoMensajeError = ex.Message
                    Else
                        strUltimoMensajeError = leerxmlsoaperror(servicio.ultimoxmlrecibido)
                    End If
                    If ArchivoXMLRecibido <> "" Then
                        Try
                            File.WriteAllText(ArchivoXMLRecibido, servicio.ultimoxmlrecibido)
                        Catch ex2 As Exception
                            strArchivoXMLError = ex2.Message
                        End Try
                    End If
                Catch ex As SoapHeaderException
                    iUltimoNumeroError = 97
                    If servicio.ultimoxmlrecibido = "" Then
                        strUltimoMensajeError = ex.Message
                    Else
                        strUltimoMensajeError = leerxmlsoaperror(servicio.ultimoxmlrecibido)
                    End If
                    If ArchivoXMLRecibido <> "" Then
                        Try
                            File.WriteAllText(ArchivoXMLRecibido, servicio.ultimoxmlrecibido)
                        Catch ex2 As Exception
                            strArchivoXMLError = ex2.Message
                        End Try
                    End If
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 66
                    bOk = False
                End Try
                ' Lowers the shared capture flag even when the call threw.
                If ArchivoSOAPEnviado <> "" Then
                    GetRawResponseSoapExtension.intervenido = False
                End If

                If ArchivoXMLRecibido <> "" And Not respuesta Is Nothing Then
                    Try
                        Dim serializador As New XmlSerializer(GetType(WSAFIPFEC.CPE2.ConsultarUltNroOrdenRespuesta))
                        Dim escritor As New StreamWriter(ArchivoXMLRecibido)
                        serializador.Serialize(escritor, respuesta)
                        escritor.Close()
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If
            End If
        End If
        ' The result is "0" whenever no response was parsed, whatever the reason.
        Return nNumero.ToString()
    End Function

    ''' <summary>
    ''' Looks up one voucher by type, branch and number, and returns the Boolean from the
    ''' version-specific method chosen below. Any details beyond that Boolean are left to those
    ''' methods.
    ''' </summary>
    Public Function cpeConsultar(ByVal cCuitSolicitante As String, ByVal nTipoComprobante As Integer, ByVal cPuntoVenta As String, ByVal cNumero As String) As Boolean
        ' Uses the same gate as the last-order query: continue when either getLicenciaInfo(30, 0)
        ' or getLicenciaInfo(34, 0) returns "SI", and stop otherwise only in Fiscal mode.
        If getLicenciaInfo(30, 0) = "SI" Or getLicenciaInfo(34, 0) = "SI" Then
        ElseIf Modo = modoFiscal.Fiscal Then
            ' Returns False with the getLicenciaMal message and without contacting any service.
            strUltimoMensajeError = getLicenciaMal()
            Return False
        End If

        ' Version 21 goes to the second rail query here, while the last-order query sends 21 to
        ' the cpe2 service.
        Select Case cpeVersion
            ' Each listed cpeVersion maps to one method. For example, 1 goes to
            ' cpeConsultarCPEFerroviario, 20 to cpe2Consultar and 240 to cpe2ConsultarDG.
            Case 1
                Return cpeConsultarCPEFerroviario(cCuitSolicitante, nTipoComprobante, cPuntoVenta, cNumero)
            Case 20
                Return cpe2Consultar(cCuitSolicitante, nTipoComprobante, cPuntoVenta, cNumero)
            Case 21
                Return cpeConsultarCPEFerroviario2(cCuitSolicitante, nTipoComprobante, cPuntoVenta, cNumero)
            Case 221, 220, 240
                Return cpe2ConsultarDG(cCuitSolicitante, nTipoComprobante, cPuntoVenta, cNumero)
            Case Else
                ' Any value not listed, such as 0 or 2, fails with this message, and
                ' iUltimoNumeroError is left as it was.
                strUltimoMensajeError = "No soportado en esta versión del instalador"
                Return False
        End Select
    End Function

End Class
