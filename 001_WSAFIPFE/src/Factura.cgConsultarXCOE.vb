' Three query operations against SOAP web services: cgConsultarXCOE fetches a record by its COE
' code, cgSolicitarAnulacion requests its cancellation and returns the resulting certificate
' state, and lumConsultarProvincia reads the province list. Each method clears the shared error
' fields (strUltimoMensajeError, iUltimoNumeroError) and its item counters, then uses Modo to
' choose between the test and production proxy types, URLs and response fields. Each one builds an
' auth object from cuit and a token/sign pair, sets an HTTP proxy only when ProxyUserName is
' filled, and calls the service. It copies the response and its error lists into class state,
' optionally writes a PDF to lpgPDF, and optionally dumps the raw response as XML to
' ArchivoXMLRecibido.
Imports WSAFIPFEC
Imports Google.GData.Client
Imports Google.GData.Spreadsheets
Imports System.IO
Imports System.Xml
Imports System.Xml.XPath
Imports System.Security
Imports System.ServiceModel
Imports MySql.Data.MySqlClient
Imports Microsoft.VisualBasic
Imports System.Xml.Serialization
Imports System.Drawing.Printing


Partial Public Class Factura


#Region "Variables Locales de la clase"
    'VARIABLES INTERNAS DE LA CLASE
    'VARIABLES DE TRABAJO INTERNO
    'De uso masivo


#End Region

#Region "Métodos de Liquidaciones de Granos"

    ''' <summary>
    ''' Returns True only when the service answers with a non-null response and nothing in the call,
    ''' the PDF write or the error loading throws. Service-side errors in the response do not make
    ''' it False. The callers read details afterwards from xlpgRespuestaCGConsultar (test) or
    ''' xlpgRespuestaCGConsultarReal (production), from lpgxRespuesta and from the error fields.
    ''' </summary>
    Public Function cgConsultarXCOE(ByVal strCOE As String) As Boolean
        ' Limpiar errores
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim blnret As Boolean = True
        'Reinicia contadores
        lpgListaItemCantidad = 0
        ' Counters start at zero on every call, so any counts gathered while loading this
        ' response's errors do not add to those of an earlier call.
        lpgErrorItemCantidad = 0
        'limpiar variables locales
        lpgxRespuesta = Nothing
        ' Both response fields are cleared, but only one is filled afterwards, depending on Modo.
        ' The other stays Nothing, so callers must read the field that matches the mode in use.
        xlpgRespuestaCGConsultar = Nothing
        xlpgRespuestaCGConsultarReal = Nothing
        Dim intNumError As Integer = 0
        ' Only modoFiscal.Test takes this branch. Every other value of Modo goes to the production
        ' branch below.
        If Modo = modoFiscal.Test Then
            'DECLARACION DE MODO PRUEBA
            ' Campos de Autenticacion de uso comun en todos los Métodos del Web Service
            Dim lpgAuth As New lpgAFIPTest.LpgAuthType()
            ' If filling the auth fields throws, the error number is 55 and the service is never
            ' called. The XML dump below is also skipped because it sits inside the same If.
            Try
                lpgAuth.cuit = cuit
                lpgAuth.token = lpgtoken
                lpgAuth.sign = lpgSign
            Catch objException As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = objException.Message
                blnret = False
            End Try
            'Si no hay problemas Continua
            If (blnret) Then
                ' Declared outside the Try so the XML dump after it can still reach it. It stays
                ' Nothing when the call throws before assigning it.
                Dim ResultadoGet As lpgAFIPTest.CgConsultarReturnType = Nothing
                Try
                    Dim lpgWSProxy As New lpgAFIPTest.LpgService()
                    lpgWSProxy.Url = lpgDireccionServicioTestURL
                    ' The proxy is replaced only when ProxyUserName is non-empty. Otherwise the
                    ' service object keeps its default proxy settings.
                    If ProxyUserName = "" Then
                    Else
                        lpgWSProxy.Proxy = proxydatos()
                    End If

                    Dim strPdf As lpgAFIPTest.LpgSiNoType
                    Dim pdfVacio As Boolean

                    strPdf = Nothing
                    ' The fourth argument gets Not pdfVacio, so it is True only when a
                    ' PDF path is set. Both flags flip together: an empty path gives N and False,
                    ' a set path gives S and True.
                    If lpgPDF = "" Then
                        strPdf = lpgAFIPTest.LpgSiNoType.N
                        pdfVacio = True
                    Else
                        strPdf = lpgAFIPTest.LpgSiNoType.S
                        pdfVacio = False
                    End If
                    'CONSULTA XCOE
                    ResultadoGet = lpgWSProxy.cgConsultarXCoe(lpgAuth, strCOE, strPdf, Not pdfVacio)
                    ' Campos de Salida que se generaran en el archivo de Retorno
                    xlpgRespuestaCGConsultar = ResultadoGet
                    ' A Nothing response returns False but leaves iUltimoNumeroError at 0 and the
                    ' message empty, so callers cannot tell it apart from success by the error
                    ' fields alone.
                    If ResultadoGet Is Nothing Then
                        blnret = False
                    Else
                        blnret = True
                        ' Or evaluates both sides, which is harmless here since neither side can
                        ' throw. Bytes are written only when a path is set and the response
                        ' carries a PDF. WriteAllBytes replaces any existing file at that path.
                        If lpgPDF = "" Or ResultadoGet.pdf Is Nothing Then
                        Else
                            File.WriteAllBytes(lpgPDF, ResultadoGet.pdf)
                        End If
                        ' Errors returned by the service are loaded into class state but do not
                        ' change blnret. True therefore means a response arrived, not that the
                        ' query was free of errors.
                        If Not ResultadoGet.errores Is Nothing Then
                            lpgCargarErrores(ResultadoGet.errores, TipoError.Errores)
                        End If
                        If Not ResultadoGet.erroresFormato Is Nothing Then
                            lpgCargarErrores(ResultadoGet.erroresFormato, TipoError.ErroresFormato)
                        End If
                        'salida
                        If Not (ResultadoGet.cabecera Is Nothing) Then
                            ' Only the order number and the emission point are copied from the
                            ' header. ptoEmision is turned into text with ToString.
                            lpgxRespuesta.nroOrden = ResultadoGet.cabecera.nroOrden
                            lpgxRespuesta.ptoemision = ResultadoGet.cabecera.ptoEmision.ToString()
                        End If
                    End If
                Catch objException As Exception
                    ' Error 66 covers any exception after authentication: building the proxy, the
                    ' call itself, the PDF write or error loading. A failing PDF write turns the
                    ' result False even though the response field has already been set.
                    strUltimoMensajeError = objException.Message
                    iUltimoNumeroError = 66
                    blnret = False
                End Try
                'ENVIA RESULTADO A ARCHIVO XML
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim serializer As System.Xml.Serialization.XmlSerializer
                        serializer = New System.Xml.Serialization.XmlSerializer(GetType(lpgAFIPTest.CgConsultarReturnType))
                        Dim file As New System.IO.StreamWriter(ArchivoXMLRecibido)
                        serializer.Serialize(file, ResultadoGet)
                        file.Close()
                    Catch objException As Exception
                        strArchivoXMLError = objException.Message
                    End Try
                End If
            End If
        Else
            'MODO PRODUCCION
            Dim lpgAuth As New lpgAFIP.LpgAuthType()
            ' The production branch mirrors the test branch. The differences are the lpgAFIP
            ' types, lpgDireccionServicioURL, the Real response field and lpgCargarErroresReal. A
            ' change to one branch usually needs the same change in the other.
            Try
                lpgAuth.cuit = cuit
                lpgAuth.token = lpgtoken
                lpgAuth.sign = lpgSign
            Catch objException As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = objException.Message
                blnret = False
            End Try
            'Continua si no hubo problemas
            If (blnret) Then
                Dim ResultadoGet As lpgAFIP.CgConsultarReturnType = Nothing
                Try
                    Dim lpgWSProxy As New lpgAFIP.LpgService()
                    ' The production endpoint URL is separate from the test URL, so Modo alone
                    ' decides which server is contacted.
                    lpgWSProxy.Url = lpgDireccionServicioURL
                    If ProxyUserName = "" Then
                    Else
                        lpgWSProxy.Proxy = proxydatos()
                    End If

                    Dim strPdf As lpgAFIP.LpgSiNoType
                    Dim pdfVacio As Boolean

                    strPdf = Nothing
                    If lpgPDF = "" Then
                        strPdf = lpgAFIP.LpgSiNoType.N
                        pdfVacio = True
                    Else
                        strPdf = lpgAFIP.LpgSiNoType.S
                        pdfVacio = False
                    End If
                    'CONSULTA XCOE
                    ResultadoGet = lpgWSProxy.cgConsultarXCoe(lpgAuth, strCOE, strPdf, Not pdfVacio)
                    ' Campos de Salida que se generaran en el archivo de Retorno
                    xlpgRespuestaCGConsultarReal = ResultadoGet
                    ' As in test mode, a Nothing response yields False with no error number set.
                    If ResultadoGet Is Nothing Then
                        blnret = False
                    Else
                        blnret = True
                        If lpgPDF = "" Or ResultadoGet.pdf Is Nothing Then
                        Else
                            File.WriteAllBytes(lpgPDF, ResultadoGet.pdf)
                        End If
                        If Not ResultadoGet.errores Is Nothing Then
                            ' The production loader is used because the error arrays here are
                            ' lpgAFIP types, not the lpgAFIPTest types handled by
                            ' lpgCargarErrores.
                            lpgCargarErroresReal(ResultadoGet.errores, TipoError.Errores)
                        End If
                        If Not ResultadoGet.erroresFormato Is Nothing Then
                            lpgCargarErroresReal(ResultadoGet.erroresFormato, TipoError.ErroresFormato)
                        End If
                        'salida
                        If Not (ResultadoGet.cabecera Is Nothing) Then
                            lpgxRespuesta.nroOrden = ResultadoGet.cabecera.nroOrden
                            lpgxRespuesta.ptoemision = ResultadoGet.cabecera.ptoEmision.ToString()
                        End If
                    End If
                Catch objException As Exception
                    strUltimoMensajeError = objException.Message
                    iUltimoNumeroError = 66
                    blnret = False
                End Try
                'ENVIA RESULTADO A ARCHIVO XML
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim serializer As System.Xml.Serialization.XmlSerializer
                        serializer = New System.Xml.Serialization.XmlSerializer(GetType(lpgAFIP.CgConsultarReturnType))
                        Dim file As New System.IO.StreamWriter(ArchivoXMLRecibido)
                        serializer.Serialize(file, ResultadoGet)
                        file.Close()
                    Catch objException As Exception
                        strArchivoXMLError = objException.Message
                    End Try
                End If
            End If
        End If
        ' False can come from a failure setting auth fields (55), from an exception (66) or from a
        ' Nothing response (0).
        Return blnret
    End Function

    ''' <summary>
    ''' Alias that passes the COE straight through and returns the same state string as
    ''' cgSolicitarAnulacion.
    ''' </summary>
    Public Function lpgSolicitarAnulacion(ByVal strCOE As String) As String
        Return (cgSolicitarAnulacion(strCOE))
    End Function
    ''' <summary>
    ''' Returns the certificate state as text ("AC", "AN", "PA" or another state's name). It returns
    ''' "" when authentication fails, the call throws, the response is Nothing, or production mode
    ''' is active while cgLicenciaValida is False. Success is not returned as a Boolean, so callers
    ''' check for "" and the error fields.
    ''' </summary>
    Public Function cgSolicitarAnulacion(ByVal strCOE As String) As String
        ' Limpiar errores
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim blnret As Boolean = True
        'Reinicia contadores
        lpgListaItemCantidad = 0
        lpgErrorItemCantidad = 0
        'limpiar variables locales
        xlpgRespuestaCGSolicitarAnulacion = Nothing
        ' Only the field that matches Modo is refilled. The XML dump serializes these fields
        ' directly, so clearing them keeps an earlier response out of the file when this call
        ' throws.
        xlpgRespuestaCGSolicitarAnulacionReal = Nothing
        ' Stays "" on every path that does not reach the Select below.
        Dim strReturn As String = ""
        Dim intNumError As Integer = 0
        If Modo = modoFiscal.Test Then
            ' TEST
            ' Campos de Autenticacion de uso comun en todos los Métodos del Web Service
            Dim lpgAuth As New lpgAFIPTest.LpgAuthType()
            ' Same error code 55 as in the other methods when the auth fields cannot be set.
            Try
                lpgAuth.cuit = cuit
                lpgAuth.token = lpgtoken
                lpgAuth.sign = lpgSign
            Catch objException As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = objException.Message
                blnret = False
            End Try
            'Si no hay problemas Continua
            If (blnret) Then

                Try
                    Dim lpgWSProxy As New lpgAFIPTest.LpgService()
                    lpgWSProxy.Url = lpgDireccionServicioTestURL
                    If ProxyUserName = "" Then
                    Else
                        lpgWSProxy.Proxy = proxydatos()
                    End If

                    Dim strPdf As lpgAFIPTest.LpgSiNoType
                    Dim pdfVacio As Boolean

                    strPdf = Nothing
                    If lpgPDF = "" Then
                        strPdf = lpgAFIPTest.LpgSiNoType.N
                        pdfVacio = True
                    Else
                        strPdf = lpgAFIPTest.LpgSiNoType.S
                        pdfVacio = False
                    End If
                    '-----------------
                    ' CgSolicitarAnulacion
                    '-----------------
                    Dim ResultadoCgAnulacion As lpgAFIPTest.CgSolicitarAnulacionReturnType
                    ' The fourth argument is True exactly when lpgPDF holds a path, matching S/N
                    ' in strPdf.
                    ResultadoCgAnulacion = lpgWSProxy.cgSolicitarAnulacion(lpgAuth, strCOE, strPdf, Not pdfVacio)
                    ' Campos de Salida que se generaran en el archivo de Retorno

                    xlpgRespuestaCGSolicitarAnulacion = ResultadoCgAnulacion

                    ' A Nothing response leaves strReturn as "" and sets no error number.
                    If ResultadoCgAnulacion Is Nothing Then
                        blnret = False
                    Else
                        'VALIDACION CORRECTA DE CgSolicitarAnulacion-------------------------------------------------

                        blnret = True

                        ' The test branch does not write the returned PDF to lpgPDF, even when a
                        ' path is set. Only the production branch below saves it.
                        If Not ResultadoCgAnulacion.errores Is Nothing Then
                            lpgCargarErrores(ResultadoCgAnulacion.errores, TipoError.Errores)
                        End If

                        If Not ResultadoCgAnulacion.erroresFormato Is Nothing Then
                            lpgCargarErrores(ResultadoCgAnulacion.erroresFormato, TipoError.ErroresFormato)
                        End If
                        'Salidas
                        Select Case ResultadoCgAnulacion.estadoCertificado
                            ' Known states map to fixed two-letter strings. With a response of
                            ' state AN, for example, the method returns "AN".
                            Case lpgAFIPTest.LpgEstadoCertificadoType.AC
                                strReturn = "AC"
                            Case lpgAFIPTest.LpgEstadoCertificadoType.AN
                                strReturn = "AN"
                            Case lpgAFIPTest.LpgEstadoCertificadoType.PA
                                strReturn = "PA"
                            Case Else
                                ' Any other enum value falls back to ToString, which gives the
                                ' member name, or the number if the value is not a defined member.
                                strReturn = ResultadoCgAnulacion.estadoCertificado.ToString()
                        End Select
                    End If
                Catch objException As Exception
                    ' Error 66, and strReturn keeps whatever it held. If the exception comes from
                    ' error loading after the Select, which cannot happen here because the Select
                    ' runs last, it would already be set; in practice an exception leaves "".
                    strUltimoMensajeError = objException.Message
                    iUltimoNumeroError = 66
                    blnret = False
                End Try
                'ENVIA RESULTADO A ARCHIVO XML
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim serializer As System.Xml.Serialization.XmlSerializer
                        serializer = New System.Xml.Serialization.XmlSerializer(GetType(lpgAFIPTest.CgSolicitarAnulacionReturnType))
                        Dim file As New System.IO.StreamWriter(ArchivoXMLRecibido)
                        ' Serializes the field rather than a local. Because the field was cleared
                        ' at the start, it is Nothing if the call threw before the assignment.
                        serializer.Serialize(file, xlpgRespuestaCGSolicitarAnulacion)
                        file.Close()
                    Catch objException As Exception
                        strArchivoXMLError = objException.Message
                    End Try
                End If
            End If
        ElseIf cgLicenciaValida Then
            'MODO PRODUCCION
            Dim lpgAuth As New lpgAFIP.LpgAuthType()
            ' The production path runs only when cgLicenciaValida is True. Otherwise nothing is
            ' called, no error is recorded and the method returns "".
            Try
                lpgAuth.cuit = cuit
                lpgAuth.token = lpgtoken
                lpgAuth.sign = lpgSign
            Catch objException As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = objException.Message
                blnret = False
            End Try
            'Que se ejecuta solo sin no hubo errores
            If (blnret) Then
                Try
                    Dim lpgWSProxy As New lpgAFIP.LpgService()
                    lpgWSProxy.Url = lpgDireccionServicioURL
                    If ProxyUserName = "" Then
                    Else
                        lpgWSProxy.Proxy = proxydatos()
                    End If

                    Dim strPdf As lpgAFIP.LpgSiNoType
                    Dim pdfVacio As Boolean

                    strPdf = Nothing
                    If lpgPDF = "" Then
                        strPdf = lpgAFIP.LpgSiNoType.N
                        pdfVacio = True
                    Else
                        strPdf = lpgAFIP.LpgSiNoType.S
                        pdfVacio = False
                    End If
                    '-----------------
                    ' CgSolicitarAnulacion
                    '-----------------
                    Dim ResultadoCgAnulacion As lpgAFIP.CgSolicitarAnulacionReturnType
                    ' Same call shape as in test mode, but against lpgDireccionServicioURL with
                    ' lpgAFIP types.
                    ResultadoCgAnulacion = lpgWSProxy.cgSolicitarAnulacion(lpgAuth, strCOE, strPdf, Not pdfVacio)
                    ' Campos de Salida que se generaran en el archivo de Retorno

                    xlpgRespuestaCGSolicitarAnulacionReal = ResultadoCgAnulacion

                    If ResultadoCgAnulacion Is Nothing Then
                        blnret = False
                    Else
                        'VALIDACION CORRECTA DE CgSolicitarAnulacion-------------------------------------------------

                        blnret = True
                        ' The PDF is written before errors are loaded. If WriteAllBytes throws,
                        ' the error lists are not loaded and strReturn stays "".
                        If lpgPDF = "" Or ResultadoCgAnulacion.pdf Is Nothing Then
                        Else
                            File.WriteAllBytes(lpgPDF, ResultadoCgAnulacion.pdf)
                        End If
                        If Not ResultadoCgAnulacion.errores Is Nothing Then
                            lpgCargarErroresReal(ResultadoCgAnulacion.errores, TipoError.Errores)
                        End If

                        If Not ResultadoCgAnulacion.erroresFormato Is Nothing Then
                            lpgCargarErroresReal(ResultadoCgAnulacion.erroresFormato, TipoError.ErroresFormato)
                        End If
                        'Salidas
                        Select Case ResultadoCgAnulacion.estadoCertificado
                            ' The same state mapping as in test mode, applied to the lpgAFIP enum.
                            Case lpgAFIP.LpgEstadoCertificadoType.AC
                                strReturn = "AC"
                            Case lpgAFIP.LpgEstadoCertificadoType.AN
                                strReturn = "AN"
                            Case lpgAFIP.LpgEstadoCertificadoType.PA
                                strReturn = "PA"
                            Case Else
                                strReturn = ResultadoCgAnulacion.estadoCertificado.ToString()
                        End Select
                    End If
                Catch objException As Exception
                    strUltimoMensajeError = objException.Message
                    iUltimoNumeroError = 66
                    blnret = False
                End Try
                'ENVIA RESULTADO A ARCHIVO XML
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim serializer As System.Xml.Serialization.XmlSerializer
                        serializer = New System.Xml.Serialization.XmlSerializer(GetType(lpgAFIP.CgSolicitarAnulacionReturnType))
                        Dim file As New System.IO.StreamWriter(ArchivoXMLRecibido)
                        ' The production response field is dumped, using the lpgAFIP type for the
                        ' serializer.
                        serializer.Serialize(file, xlpgRespuestaCGSolicitarAnulacionReal)
                        file.Close()
                    Catch objException As Exception
                        strArchivoXMLError = objException.Message
                    End Try
                End If
            End If
        End If
        ' The state string is the only result returned. The Boolean blnret is tracked internally
        ' but never returned.
        Return (strReturn)
    End Function
#End Region
#Region "Métodos para liquidacion Unica Mensual Pesquera_ primaria"
    ''' <summary>
    ''' Returns True when the province query returns a non-null response without an exception. The
    ''' response is left in xlumRespuestaConsultarProvincia (test) or
    ''' xlumRespuestaConsultarProvinciaReal (production), and service errors are loaded through
    ''' lumCargarErrores or lumCargarErroresReal.
    ''' </summary>
    Public Function lumConsultarProvincia() As Boolean
        ' Limpiar errores
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        Dim blnRet As Boolean = True
        'Reinicia contadores
        lumErrorItemCantidad = 0
        ' Only lumErrorItemCantidad is reset here; the lpg counters used by the other methods are
        ' left untouched.
        xlumRespuestaConsultarProvincia = Nothing
        xlumRespuestaConsultarProvinciaReal = Nothing
        Dim intNumError As Integer = 0


        ' The test and production branches differ only in type namespace, URL, response field and
        ' error loader.
        If Modo = modoFiscal.Test Then
            ' TEST
            ' Campos de Autenticacion de uso comun en todos los Métodos del Web Service
            Dim lumAuth As New lumAFIPTest.Auth()
            Try
                lumAuth.cuit = cuit
                ' This service uses its own lumtoken/lumSign pair. The cuit is shared with the
                ' other services.
                lumAuth.token = lumtoken

                lumAuth.sign = lumSign
            Catch objException As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = objException.Message
                blnRet = False
            End Try
            'Si no hay problemas Continua
            If (blnRet) Then
                ' Kept outside the Try so the XML dump can serialize it even when the call fails,
                ' in which case it is Nothing.
                Dim lumRespuestaConsultarProvincia As lumAFIPTest.ConsultarProvinciasRespuesta = Nothing
                Try
                    Dim lumWSProxy As New lumAFIPTest.LumService()
                    lumWSProxy.Url = lumDireccionServicioTestURL
                    If ProxyUserName = "" Then
                    Else
                        lumWSProxy.Proxy = proxydatos()
                    End If
                    '-----------------
                    ' consultarProvincias
                    '-----------------
                    lumRespuestaConsultarProvincia = lumWSProxy.consultarProvincias(lumAuth)
                    ' Stored before the null check, so the field may hold Nothing after the call.
                    xlumRespuestaConsultarProvincia = lumRespuestaConsultarProvincia
                    ' A Nothing response returns False with no error number or message set.
                    If lumRespuestaConsultarProvincia Is Nothing Then
                        blnRet = False
                    Else
                        'VALIDACION CORRECTA DE CONSULTA DE PROVINCIAS-------------------------------------------------
                        blnRet = True
                        ' This response carries only errores. There is no erroresFormato list and
                        ' no PDF to handle.
                        If Not lumRespuestaConsultarProvincia.errores Is Nothing Then
                            lumCargarErrores(lumRespuestaConsultarProvincia.errores, TipoError.Errores)
                        End If
                    End If
                Catch objException As Exception
                    strUltimoMensajeError = objException.Message
                    iUltimoNumeroError = 66
                    blnRet = False
                End Try
                'ENVIA RESULTADO A ARCHIVO XML
                If ArchivoXMLRecibido <> "" Then
                    ' XML dump failures go only to strArchivoXMLError and do not change the return
                    ' value.
                    Try
                        Dim serializer As System.Xml.Serialization.XmlSerializer
                        serializer = New System.Xml.Serialization.XmlSerializer(GetType(lumAFIPTest.ConsultarProvinciasRespuesta))
                        Dim file As New System.IO.StreamWriter(ArchivoXMLRecibido)
                        serializer.Serialize(file, lumRespuestaConsultarProvincia)
                        file.Close()
                    Catch objException As Exception
                        strArchivoXMLError = objException.Message
                    End Try
                End If
            End If
        Else
            ' PRODUCCION
            ' Campos de Autenticacion de uso comun en todos los Métodos del Web Service
            Dim lumAuth As New lumAFIP.Auth()
            ' The production branch uses lumAFIP types and lumDireccionServicioURL, and fills the
            ' Real response field.
            Try
                lumAuth.cuit = cuit
                lumAuth.token = lumtoken

                lumAuth.sign = lumSign
            Catch objException As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = objException.Message
                blnRet = False
            End Try
            'Si no hay problemas Continua
            If (blnRet) Then
                Dim lumRespuestaConsultarProvincia As lumAFIP.ConsultarProvinciasRespuesta = Nothing
                Try
                    Dim lumWSProxy As New lumAFIP.LumService()
                    lumWSProxy.Url = lumDireccionServicioURL
                    If ProxyUserName = "" Then
                    Else
                        lumWSProxy.Proxy = proxydatos()
                    End If
                    '-----------------
                    ' consultarProvincias
                    '-----------------
                    lumRespuestaConsultarProvincia = lumWSProxy.consultarProvincias(lumAuth)
                    ' As in test mode, the field is set before the null check.
                    xlumRespuestaConsultarProvinciaReal = lumRespuestaConsultarProvincia
                    If lumRespuestaConsultarProvincia Is Nothing Then
                        blnRet = False
                    Else
                        'VALIDACION CORRECTA DE CONSULTA DE PROVINCIAS-------------------------------------------------
                        blnRet = True
                        If Not lumRespuestaConsultarProvincia.errores Is Nothing Then
                            lumCargarErroresReal(lumRespuestaConsultarProvincia.errores, TipoError.Errores)
                        End If
                    End If
                Catch objException As Exception
                    strUltimoMensajeError = objException.Message
                    iUltimoNumeroError = 66
                    blnRet = False
                End Try
                'ENVIA RESULTADO A ARCHIVO XML
                If ArchivoXMLRecibido <> "" Then
                    Try
                        Dim serializer As System.Xml.Serialization.XmlSerializer
                        serializer = New System.Xml.Serialization.XmlSerializer(GetType(lumAFIP.ConsultarProvinciasRespuesta))
                        Dim file As New System.IO.StreamWriter(ArchivoXMLRecibido)
                        serializer.Serialize(file, lumRespuestaConsultarProvincia)
                        file.Close()
                    Catch objException As Exception
                        strArchivoXMLError = objException.Message
                    End Try
                End If
            End If
        End If
        ' True means a response arrived; errors inside it must be checked separately.
        Return blnRet
    End Function
#End Region

End Class
