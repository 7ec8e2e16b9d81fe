' Two Factura functions query the CTG web service and save the base64 file it returns to a path on
' disk. g4ConsultarCTGExcel builds its query from the g1CTG fields already set on the instance.
' g1ConsultarConstanciaCTGPDF hands off to the g2 or g4 variant when g1Version is 1 or 4;
' otherwise it queries the v11 service with a CTG number passed as an argument. Each function
' first clears the shared response and error fields. It then chooses the test or production proxy
' by Modo, authenticates with gtoken and gsign, and may dump the request and response XML. After
' decoding respuesta.archivo, it copies the service's error strings into ag1RespuestaCTGErrores.
' Results come back as a Boolean, with details in strUltimoMensajeError, iUltimoNumeroError and
' the gstrError fields.
Option Strict Off
Option Explicit On

Imports System.Web.Services.Protocols

Partial Public Class Factura

#Region "Declaraciones Privadas"

    'Variables de Errores

    'Variables de Respuesta.
    '   CTG Consultar

#End Region


#Region "Declaraciones CTG Excel"

    ''' <summary>
    ''' Returns True only when the credentials were assigned, the service answered, and
    ''' respuesta.archivo was non-null, decoded and written to strRutaArchivo. Error strings sent
    ''' back by the service do not make it False. For example, a response with a valid archivo and
    ''' two entries in arrayErrores returns True with g1iRespuestaCTGErrorItemCantidad = 2.
    ''' </summary>
    Friend Function g4ConsultarCTGExcel(ByVal strRutaArchivo As String) As Boolean

        ' The function-name variable holds the running result: it starts True, and every failure
        ' branch sets it False so that later steps can be skipped by testing it.
        g4ConsultarCTGExcel = True

        ' Clears the last error so that a message or number from an earlier call cannot be
        ' mistaken for one from this call.
        strUltimoMensajeError = ""
        iUltimoNumeroError    = 0

        ' Resets every shared CTG response field, including controls, dates and query counts that
        ' this function never fills. Callers reading them after this call see zero or empty
        ' instead of leftovers from another query.
        g1lRespuestaCTGCartaPorte    = 0
        g1lRespuestaCTGCodigoOperacion = 0 
        g1lRespuestaCTG               = 0
        g1strRespuestaCTGFecha        = ""
        g1strRespuestaCTGFechaEmision = ""
        g1strRespuestaCTGVigenciaDesde		 = ""
        g1strRespuestaCTGVigenciaHasta		 = ""
        g1iRespuestaCTGControlItemCantidad	 = 0
        g1CTGConsultaItemCantidad = 0
        g1iRespuestaCTGErrorItemCantidad	 = 0
        ' ReDim (0) leaves one-element arrays, so the array bound is 0 even when there are no
        ' errors. The real count is g1iRespuestaCTGErrorItemCantidad, not the array length.
        ReDim ag1RespuestaCTGControles(0)
        ReDim ag1RespuestaCTGErrores(0)
        Dim lCContador As Integer

        ' Modo picks between the WSAFIPFEC.G4Test proxy with g4DireccionServicioTestURL and the
        ' WSAFIPFE.g4AFIP proxy with g4DireccionServicioURL. The two branches otherwise repeat the
        ' same steps, so a change in one has to be mirrored in the other.
        If Modo = modoFiscal.Test Then

#Region "Ambiente Test"
            Dim auth	As WSAFIPFEC.G4Test.authType
            auth	= New WSAFIPFEC.G4Test.authType
            ' If assigning the credentials throws, the error number is 55 and the service is never
            ' called, because the block below is guarded by the result still being True.
            Try
                auth.cuitRepresentado		= g1CTGCuitRepresentado
                auth.token					= gtoken
                auth.sign					= gsign

            Catch excepcion As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = excepcion.Message()
                g4ConsultarCTGExcel = False
            End Try
            If g4ConsultarCTGExcel = True Then

                Try

                    Dim solic As WSAFIPFEC.G4Test.consultarCTGRequestType
                    solic = New WSAFIPFEC.G4Test.consultarCTGRequestType

                    Dim Datos As WSAFIPFEC.G4Test.consultarCTGDatosType
                    Datos = New WSAFIPFEC.G4Test.consultarCTGDatosType

                    Dim respuesta As WSAFIPFEC.G4Test.consultarCTGExcelReturnType

                    '-------- standard ------------ 
                    Dim service As New WSAFIPFEC.G4Test.CTGService_v40() ' Instancio la clase

                    ' Overwrites the endpoint compiled into the proxy with the configured URL, so
                    ' the class field decides which server is contacted.
                    service.Url = g4DireccionServicioTestURL 'Dirección obtenida del WSDL

                    ' A proxy is attached only when ProxyUserName is non-empty; otherwise the web
                    ' service class keeps its default connection settings.
                    If ProxyUserName = "" Then
                    Else
                        service.Proxy = proxydatos()
                    End If

                    solic.auth = auth

                    ' The Specified flags tell XmlSerializer whether to emit each optional
                    ' element. Setting a g1CTG...NO field to True drops that filter from the
                    ' request even though its value is still assigned below; for example, g1CTGNO
                    ' = True sends no ctg element. The emission dates get no flag here.
                    Datos.cartaPorteSpecified	        = Not g1CTGCartaPorteNO
                    Datos.ctgSpecified			        = Not g1CTGNO
                    Datos.cuitDestinoSpecified	        = Not g1CTGCuitDestinoNO
                    Datos.cuitSolicitanteSpecified      = Not g1CTGCuitSolicitanteNO

                    Datos.cartaPorte                    = g1CTGCartaPorte
                    Datos.ctg                           = g1CTG 
                    Datos.cuitDestino                   = g1CTGCuitDestino
                    Datos.cuitSolicitante               = g1CTGCuitSolicitante
                    Datos.fechaEmisionDesde             = g1CTGFechaEmisionDesde
                    Datos.fechaEmisionHasta             = g1CTGFechaEmisionHasta

                    solic.consultarCTGDatos = Datos

                    ' Optional trace of the outgoing request. The file is overwritten on each
                    ' call, and a write failure is only noted in strArchivoXMLError without
                    ' affecting the result.
                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim x As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFEC.G4Test.consultarCTGRequestType))
                            Dim streamWriter1 As New System.IO.StreamWriter(ArchivoXMLEnviado)
                            x.Serialize(streamWriter1, solic)
                            streamWriter1.Close()
                        Catch excepcion As Exception
                            strArchivoXMLError = excepcion.Message
                        End Try
                    End If

                    ' Network failures and SOAP faults raised by this call jump straight to the
                    ' Catch blocks at the end of this Try.
                    respuesta = service.consultarCTGExcel(solic)

                    ' A null response gives error 101. Exit Try skips the response dump, the file
                    ' write and the error copy, leaving the reset values in place.
                    If respuesta Is Nothing Then
                        g4ConsultarCTGExcel = False
                        iUltimoNumeroError = 101
                        strUltimoMensajeError = "sin respuesta"
                        Exit Try
                    End If

                    ' The response is dumped before archivo is checked, so the trace file exists
                    ' even when no file content came back.
                    If ArchivoXMLRecibido <> "" Then
                        Try
                            Dim x As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFEC.G4Test.consultarCTGExcelReturnType))
                            Dim streamWriter1 As New System.IO.StreamWriter(ArchivoXMLRecibido)
                            x.Serialize(streamWriter1, respuesta)
                            streamWriter1.Close()
                        Catch excepcion As Exception
                            strArchivoXMLError = excepcion.Message
                        End Try
                    End If

                    ' A missing archivo makes the result False but sets no message or number. The
                    ' error strings copied below are then the only explanation available to the
                    ' caller.
                    If respuesta.archivo Is Nothing Then
                        g4ConsultarCTGExcel = False
                    Else
                        Try
                            Dim returnValue() As Byte
                            ' Convert.FromBase64String throws FormatException on malformed text.
                            ' FileMode.Create either creates the target file or truncates an
                            ' existing one before the bytes are written.
                            returnValue = Convert.FromBase64String(respuesta.archivo)
                            Using Bstream As System.IO.FileStream = System.IO.File.Open(strRutaArchivo, System.IO.FileMode.Create, System.IO.FileAccess.ReadWrite)
                                Bstream.Write(returnValue, 0, returnValue.Length)
                                Bstream.Close()
                            End Using
                        Catch excepcion As Exception
                            ' A decode or write failure records only the message;
                            ' iUltimoNumeroError stays 0. Execution continues so that the
                            ' service's error strings are still copied.
                            strUltimoMensajeError = excepcion.Message
                            g4ConsultarCTGExcel = False
                        End Try
                    End If

                    Dim errores As Integer

                    ' The count changes only when arrayErrores is non-null; otherwise it keeps the
                    ' 0 from the reset. With three strings the count is 3 and errores is 2, so
                    ' ReDim gives indices 0 to 2. With an empty array errores is -1 and the
                    ' one-element array from the reset is kept.
                    If respuesta.arrayErrores IsNot Nothing Then g1iRespuestaCTGErrorItemCantidad = respuesta.arrayErrores.Length
                    errores = g1iRespuestaCTGErrorItemCantidad - 1
                    If errores >= 0 Then
                        ReDim ag1RespuestaCTGErrores(errores)

                        For lCContador = 0 To g1iRespuestaCTGErrorItemCantidad - 1

                            ' Each service error string lands in descripcion at the same index,
                            ' keeping the service's order.
                            ag1RespuestaCTGErrores(lCContador).descripcion = respuesta.arrayErrores(lCContador)

                        Next

                    End If

                Catch excepcion As SoapException
                    ' SoapException must be caught before the general Exception, which would
                    ' otherwise swallow it. The fault text and code go to gstrErrorMensaje and
                    ' gstrErrorCodigo and are mirrored in strUltimoMensajeError, while
                    ' iUltimoNumeroError stays 0.
                    g4ConsultarCTGExcel     = False
                    gstrErrorMensaje	= excepcion.Message
                    gstrErrorCodigo		= excepcion.Code.ToString
                    strUltimoMensajeError     = excepcion.Message
                Catch excepcion As Exception
                    ' Any other failure during the call, such as a connection error, is reported
                    ' as error number 7.
                    strUltimoMensajeError     = excepcion.Message
                    iUltimoNumeroError        = 7
                    g4ConsultarCTGExcel = False

                End Try

            End If
#End Region

        Else

#Region "Ambiente Productivo"
            ' The production branch is identical to the test one apart from using the
            ' WSAFIPFE.g4AFIP proxy types.
            Dim auth1 As WSAFIPFE.g4AFIP.authType
            auth1 = New WSAFIPFE.g4AFIP.authType
            Try
                auth1.cuitRepresentado = g1CTGCuitRepresentado
                auth1.token = gtoken
                auth1.sign = gsign

            Catch excepcion As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = excepcion.Message()
                g4ConsultarCTGExcel = False
            End Try
            If g4ConsultarCTGExcel = True Then

                Try
                    Dim solic As WSAFIPFE.g4AFIP.consultarCTGRequestType
                    solic = New WSAFIPFE.g4AFIP.consultarCTGRequestType

                    Dim Datos As WSAFIPFE.g4AFIP.consultarCTGDatosType
                    Datos = New WSAFIPFE.g4AFIP.consultarCTGDatosType

                    Dim respuesta As WSAFIPFE.g4AFIP.consultarCTGExcelReturnType

                    Dim service As New WSAFIPFE.g4AFIP.CTGService_v40() ' Instancio la clase

                    ' Production endpoint taken from the class field, not from the proxy's
                    ' default.
                    service.Url = g4DireccionServicioURL 'Dirección obtenida del WSDL

                    If ProxyUserName = "" Then
                    Else
                        service.Proxy = proxydatos()
                    End If

                    solic.auth = auth1

                    Datos.cartaPorteSpecified = Not g1CTGCartaPorteNO
                    Datos.ctgSpecified = Not g1CTGNO
                    Datos.cuitDestinoSpecified = Not g1CTGCuitDestinoNO
                    Datos.cuitSolicitanteSpecified = Not g1CTGCuitSolicitanteNO

                    Datos.cartaPorte = g1CTGCartaPorte
                    Datos.ctg = g1CTG
                    Datos.cuitDestino = g1CTGCuitDestino
                    Datos.cuitSolicitante = g1CTGCuitSolicitante
                    Datos.fechaEmisionDesde = g1CTGFechaEmisionDesde
                    Datos.fechaEmisionHasta = g1CTGFechaEmisionHasta

                    solic.consultarCTGDatos = Datos

                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim x As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFE.g4AFIP.consultarCTGRequestType))
                            Dim streamWriter1 As New System.IO.StreamWriter(ArchivoXMLEnviado)
                            x.Serialize(streamWriter1, solic)
                            streamWriter1.Close()
                        Catch excepcion As Exception
                            strArchivoXMLError = excepcion.Message
                        End Try
                    End If

                    ' As in the test branch, a fault here goes to the Catch blocks below.
                    respuesta = service.consultarCTGExcel(solic)


                    ' A null response gives error 101 and skips the dump, the file write and the
                    ' error copy.
                    If respuesta Is Nothing Then
                        g4ConsultarCTGExcel = False
                        iUltimoNumeroError = 101
                        strUltimoMensajeError = "sin respuesta"
                        Exit Try
                    End If

                    If ArchivoXMLRecibido <> "" Then
                        Try
                            Dim x As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFE.g4AFIP.consultarCTGExcelReturnType))
                            Dim streamWriter1 As New System.IO.StreamWriter(ArchivoXMLRecibido)
                            x.Serialize(streamWriter1, respuesta)
                            streamWriter1.Close()
                        Catch excepcion As Exception
                            strArchivoXMLError = excepcion.Message
                        End Try
                    End If

                    ' A missing archivo means False with an empty message; any file error leaves
                    ' iUltimoNumeroError at 0.
                    If respuesta.archivo Is Nothing Then
                        g4ConsultarCTGExcel = False
                    Else
                        Try
                            Dim returnValue() As Byte
                            returnValue = Convert.FromBase64String(respuesta.archivo)
                            Using Bstream As System.IO.FileStream = System.IO.File.Open(strRutaArchivo, System.IO.FileMode.Create, System.IO.FileAccess.ReadWrite)
                                Bstream.Write(returnValue, 0, returnValue.Length)
                                Bstream.Close()
                            End Using
                        Catch excepcion As Exception
                            strUltimoMensajeError = excepcion.Message
                            g4ConsultarCTGExcel = False
                        End Try
                    End If

                    Dim errores As Integer

                    ' Same copy of the service's error strings as in the test branch; with none,
                    ' the count stays 0.
                    If respuesta.arrayErrores IsNot Nothing Then g1iRespuestaCTGErrorItemCantidad = respuesta.arrayErrores.Length
                    errores = g1iRespuestaCTGErrorItemCantidad - 1
                    If errores >= 0 Then
                        ReDim ag1RespuestaCTGErrores(errores)

                        For lCContador = 0 To g1iRespuestaCTGErrorItemCantidad - 1

                            ag1RespuestaCTGErrores(lCContador).descripcion = respuesta.arrayErrores(lCContador)

                        Next

                    End If

                Catch excepcion As SoapException
                    ' SOAP fault details are stored in both the gstrError fields and
                    ' strUltimoMensajeError.
                    g4ConsultarCTGExcel = False
                    gstrErrorMensaje = excepcion.Message
                    gstrErrorCodigo = excepcion.Code.ToString
                    strUltimoMensajeError = excepcion.Message
                Catch excepcion As Exception
                    strUltimoMensajeError = excepcion.Message
                    iUltimoNumeroError = 7
                    g4ConsultarCTGExcel = False
                End Try


            End If
#End Region

        End If

        ' Every path reaches this line because no branch returns early, so g1ccNoEspecificar is
        ' cleared after each call and a value set for one query does not carry into the next.
        g1ccNoEspecificar = Nothing

        Return g4ConsultarCTGExcel

    End Function

    ''' <summary>
    ''' Dispatches on g1Version: 1 goes to g2ConsultarConstanciaCTGPDF and 4 to
    ''' g4ConsultarConstanciaCTGPDF. Those calls return at once, so none of the resets below and no
    ''' clearing of g1ccNoEspecificar happen here for them. Any other version uses the v11 service
    ''' below, and both the CUIT and the CTG come from the arguments rather than from class fields.
    ''' </summary>
    Public Function g1ConsultarConstanciaCTGPDF(ByVal strCUITRepresentado As String,
                                                ByVal strCTG As String,
                                                ByVal strRutaArchivo As String) As Boolean

        If g1Version = 1 Then
            Return g2ConsultarConstanciaCTGPDF(strCUITRepresentado, strCTG, strRutaArchivo)
        End If
        If g1Version = 4 Then
            Return g4ConsultarConstanciaCTGPDF(strCUITRepresentado, strCTG, strRutaArchivo)
        End If

        ' From here on the function follows the same pattern as g4ConsultarCTGExcel: result starts
        ' True, shared response fields are reset, and failures set it False.
        g1ConsultarConstanciaCTGPDF = True

        strUltimoMensajeError = ""
        iUltimoNumeroError = 0

        g1lRespuestaCTGCartaPorte = 0
        g1lRespuestaCTGCodigoOperacion = 0
        g1lRespuestaCTG = 0
        g1strRespuestaCTGFecha = ""
        g1strRespuestaCTGFechaEmision = ""
        g1strRespuestaCTGVigenciaDesde = ""
        g1strRespuestaCTGVigenciaHasta = ""
        g1iRespuestaCTGControlItemCantidad = 0
        g1CTGConsultaItemCantidad = 0
        g1iRespuestaCTGErrorItemCantidad = 0
        ReDim ag1RespuestaCTGControles(0)
        ReDim ag1RespuestaCTGErrores(0)
        Dim lCContador As Integer

        ' Test mode uses the WSAFIPFE.g1AFIPTest proxy and g1DireccionServicioTestURL; production
        ' uses WSAFIPFE.g1AFIP and g1DireccionServicioURL.
        If Modo = modoFiscal.Test Then

#Region "Ambiente Test"

            Dim auth	As WSAFIPFE.g1AFIPTest.authType
            auth	= New WSAFIPFE.g1AFIPTest.authType
            Try
                ' The represented CUIT comes from the argument, not from g1CTGCuitRepresentado as
                ' in the Excel query.
                auth.cuitRepresentado		= strCUITRepresentado
                auth.token					= gtoken
                auth.sign					= gsign

            Catch excepcion As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = excepcion.Message()
                g1ConsultarConstanciaCTGPDF = False
            End Try
            If g1ConsultarConstanciaCTGPDF = True Then

                Try
                    Dim solic As WSAFIPFE.g1AFIPTest.consultarConstanciaCTGPDFRequestType
                    solic = New WSAFIPFE.g1AFIPTest.consultarConstanciaCTGPDFRequestType

                    Dim respuesta As WSAFIPFE.g1AFIPTest.consultarConstanciaCTGPDFReturnType

                    '-------- standard ------------ 
                    Dim service As New WSAFIPFE.g1AFIPTest.CTGService_v11() ' Instancio la clase

                    service.Url = g1DireccionServicioTestURL 'Dirección obtenida del WSDL

                    If ProxyUserName = "" Then
                    Else
                        service.Proxy = proxydatos()
                    End If

                    solic.auth = auth

                    ' The request carries only the CTG string with no Specified flag, so it is
                    ' always sent as given, even when empty.
                    solic.ctg =                         strCTG

                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim x As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFE.g1AFIPTest.consultarConstanciaCTGPDFRequestType))
                            Dim streamWriter1 As New System.IO.StreamWriter(ArchivoXMLEnviado)
                            x.Serialize(streamWriter1, solic)
                            streamWriter1.Close()
                        Catch excepcion As Exception
                            strArchivoXMLError = excepcion.Message
                        End Try
                    End If

                    ' The constancia request goes to consultarConstanciaCTGPDF; faults fall
                    ' through to the Catch blocks below.
                    respuesta = service.consultarConstanciaCTGPDF(solic)

                    ' A null response gives error 101 and Exit Try leaves the target file
                    ' untouched.
                    If respuesta Is Nothing Then
                        g1ConsultarConstanciaCTGPDF = False
                        iUltimoNumeroError = 101
                        strUltimoMensajeError = "sin respuesta"
                        Exit Try
                    End If

                    If ArchivoXMLRecibido <> "" Then
                        Try
                            Dim x As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFE.g1AFIPTest.consultarConstanciaCTGPDFReturnType))
                            Dim streamWriter1 As New System.IO.StreamWriter(ArchivoXMLRecibido)
                            x.Serialize(streamWriter1, respuesta)
                            streamWriter1.Close()
                        Catch excepcion As Exception
                            strArchivoXMLError = excepcion.Message
                        End Try
                    End If

                    ' The decoded archivo bytes are written to strRutaArchivo, replacing any
                    ' existing file. A missing archivo gives False with no message set.
                    If respuesta.archivo Is Nothing Then
                        g1ConsultarConstanciaCTGPDF = False
                    Else
                        Try
                            Dim returnValue() As Byte
                            returnValue = Convert.FromBase64String(respuesta.archivo)
                            Using Bstream As System.IO.FileStream = System.IO.File.Open(strRutaArchivo, System.IO.FileMode.Create, System.IO.FileAccess.ReadWrite)
                                Bstream.Write(returnValue, 0, returnValue.Length)
                                Bstream.Close()
                            End Using
                        Catch excepcion As Exception
                            strUltimoMensajeError = excepcion.Message
                            g1ConsultarConstanciaCTGPDF = False
                        End Try
                    End If

                    Dim errores As Integer

                    ' Error strings are copied exactly as in the Excel query; a null array keeps
                    ' the count at 0.
                    If respuesta.arrayErrores IsNot Nothing Then g1iRespuestaCTGErrorItemCantidad = respuesta.arrayErrores.Length
                    errores = g1iRespuestaCTGErrorItemCantidad - 1
                    If errores >= 0 Then
                        ReDim ag1RespuestaCTGErrores(errores)

                        For lCContador = 0 To g1iRespuestaCTGErrorItemCantidad - 1

                            ag1RespuestaCTGErrores(lCContador).descripcion = respuesta.arrayErrores(lCContador)

                        Next

                    End If

                Catch excepcion As SoapException
                    ' SOAP faults fill gstrErrorMensaje and gstrErrorCodigo; other exceptions
                    ' below use error number 7.
                    g1ConsultarConstanciaCTGPDF    = False
                    gstrErrorMensaje	= excepcion.Message
                    gstrErrorCodigo		= excepcion.Code.ToString
                    strUltimoMensajeError     = excepcion.Message
                Catch excepcion As Exception
                    strUltimoMensajeError     = excepcion.Message
                    iUltimoNumeroError        = 7
                    g1ConsultarConstanciaCTGPDF = False
                End Try


            End If
#End Region

        Else

#Region "Ambiente Productivo"
            ' The production branch mirrors the test branch using the WSAFIPFE.g1AFIP proxy types.
            Dim auth1	As WSAFIPFE.g1AFIP.authType
            auth1	= New WSAFIPFE.g1AFIP.authType
            Try
                auth1.cuitRepresentado		= strCUITRepresentado
                auth1.token					= gtoken
                auth1.sign					= gsign

            Catch excepcion As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = excepcion.Message()
                g1ConsultarConstanciaCTGPDF = False
            End Try
            If g1ConsultarConstanciaCTGPDF = True Then

                Try
                    Dim solic As WSAFIPFE.g1AFIP.consultarConstanciaCTGPDFRequestType
                    solic = New WSAFIPFE.g1AFIP.consultarConstanciaCTGPDFRequestType

                    Dim respuesta As WSAFIPFE.g1AFIP.consultarConstanciaCTGPDFReturnType

                    Dim service As New WSAFIPFE.g1AFIP.CTGService_v11() ' Instancio la clase

                    ' Production endpoint from the class field.
                    service.Url = g1DireccionServicioURL 'Dirección obtenida del WSDL

                    If ProxyUserName = "" Then
                    Else
                        service.Proxy = proxydatos()
                    End If

                    solic.auth = auth1

                    solic.ctg =                         strCTG

                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim x As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFE.g1AFIP.consultarConstanciaCTGPDFRequestType))
                            Dim streamWriter1 As New System.IO.StreamWriter(ArchivoXMLEnviado)
                            x.Serialize(streamWriter1, solic)
                            streamWriter1.Close()
                        Catch excepcion As Exception
                            strArchivoXMLError = excepcion.Message
                        End Try
                    End If

                    ' Same call as in test mode, against the production service.
                    respuesta = service.consultarConstanciaCTGPDF(solic)


                    ' A null response gives error 101; Exit Try skips the remaining steps.
                    If respuesta Is Nothing Then
                        g1ConsultarConstanciaCTGPDF = False
                        iUltimoNumeroError = 101
                        strUltimoMensajeError = "sin respuesta"
                        Exit Try
                    End If

                    If ArchivoXMLRecibido <> "" Then
                        Try
                            Dim x As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFE.g1AFIP.consultarConstanciaCTGPDFReturnType))
                            Dim streamWriter1 As New System.IO.StreamWriter(ArchivoXMLRecibido)
                            x.Serialize(streamWriter1, respuesta)
                            streamWriter1.Close()
                        Catch excepcion As Exception
                            strArchivoXMLError = excepcion.Message
                        End Try
                    End If

                    ' The same archivo handling as in test mode: a missing archivo returns False,
                    ' otherwise it is decoded and written.
                    If respuesta.archivo Is Nothing Then
                        g1ConsultarConstanciaCTGPDF = False
                    Else
                        Try
                            Dim returnValue() As Byte
                            returnValue = Convert.FromBase64String(respuesta.archivo)
                            Using Bstream As System.IO.FileStream = System.IO.File.Open(strRutaArchivo, System.IO.FileMode.Create, System.IO.FileAccess.ReadWrite)
                                Bstream.Write(returnValue, 0, returnValue.Length)
                                Bstream.Close()
                            End Using
                        Catch excepcion As Exception
                            strUltimoMensajeError = excepcion.Message
                            g1ConsultarConstanciaCTGPDF = False
                        End Try
                    End If

                    Dim errores As Integer

                    ' The service's error strings are copied into ag1RespuestaCTGErrores with
                    ' their count in g1iRespuestaCTGErrorItemCantidad.
                    If respuesta.arrayErrores IsNot Nothing Then g1iRespuestaCTGErrorItemCantidad = respuesta.arrayErrores.Length
                    errores = g1iRespuestaCTGErrorItemCantidad - 1
                    If errores >= 0 Then
                        ReDim ag1RespuestaCTGErrores(errores)

                        For lCContador = 0 To g1iRespuestaCTGErrorItemCantidad - 1

                            ag1RespuestaCTGErrores(lCContador).descripcion = respuesta.arrayErrores(lCContador)

                        Next

                    End If

                Catch excepcion As SoapException
                    ' SOAP fault handling matches the test branch, leaving iUltimoNumeroError at
                    ' 0.
                    g1ConsultarConstanciaCTGPDF = False
                    gstrErrorMensaje = excepcion.Message
                    gstrErrorCodigo = excepcion.Code.ToString
                    strUltimoMensajeError = excepcion.Message
                Catch excepcion As Exception
                    strUltimoMensajeError = excepcion.Message
                    iUltimoNumeroError = 7
                    g1ConsultarConstanciaCTGPDF = False
                End Try


            End If
#End Region

        End If

        ' Cleared on every path that gets past the version dispatch, even though this function
        ' never reads it.
        g1ccNoEspecificar = Nothing

        Return g1ConsultarConstanciaCTGPDF

    End Function


#End Region

End Class
