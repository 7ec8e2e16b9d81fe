' Downloads the CTG certificate PDF from the CTG web service and saves it to a file path the
' caller gives. The g2 and g4 functions follow the same steps against the v30 and v40 service
' proxies. Each one picks the Test or Production proxy types and URL from Modo, and builds the
' auth block from the CUIT argument and the shared gtoken/gsign. It sends the CTG number, decodes
' the base64 "archivo" to the file, and copies any returned error strings into the shared CTG
' error array. Outcome is reported through the Boolean result plus the shared fields
' strUltimoMensajeError, iUltimoNumeroError, gstrErrorMensaje/gstrErrorCodigo and
' strArchivoXMLError.
Option Strict Off
Option Explicit On

Imports System.Xml.Serialization
Imports System.IO
Imports System.Data.OleDb
Imports QRCoder
Imports System.Security.Cryptography.X509Certificates

Imports WSAFIPFE.g2AFIP
Imports WSAFIPFE.g2AFIPTest
Imports WSAFIPFE.g4AFIP


Partial Public Class Factura


#Region "Variables"

    'datos de control

#End Region


#Region "Rutinas"

    ''' <summary>
    ''' Returns True only when the auth block was built, the service answered, and the PDF bytes
    ''' were decoded and written to strRutaArchivo. A True result can still come with entries in
    ''' ag1RespuestaCTGErrores, because service errors are copied independently of the file outcome.
    ''' </summary>
    Friend Function g2ConsultarConstanciaCTGPDF(ByVal strCUITRepresentado As String, _
                                       ByVal strCTG As String, _
                                       ByVal strRutaArchivo As String _
                                       ) As Boolean

        ' Loop index for copying the returned error strings.
        Dim i As Integer

        ' Starts as success; every failure branch below sets the function result to False, and
        ' later steps test it to decide whether to continue.
        g2ConsultarConstanciaCTGPDF = True

        'Inicializo variables
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        ' Resets the shared CTG response fields so values from an earlier CTG call don't survive
        ' into this one; this function itself only fills the error count and error array.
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

        ' ReDim (0) leaves a one-element array, not an empty one, so callers must rely on
        ' g1iRespuestaCTGErrorItemCantidad (0 here) rather than the array length.
        ReDim ag1RespuestaCTGControles(0)
        ReDim ag1RespuestaCTGErrores(0)

        'proceso
        If Me.Modo = modoFiscal.Test Then
            ' Test-mode credentials: the represented CUIT from the argument plus the token and
            ' sign held in shared fields.
            Dim gaTest As New g2AFIPTest.authType
            Try
                gaTest.cuitRepresentado = strCUITRepresentado
                gaTest.token = gtoken
                gaTest.sign = gsign

            Catch ex As Exception
                ' Code 55 marks a failure while filling the auth block; the request is then
                ' skipped because the result is already False.
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                g2ConsultarConstanciaCTGPDF = False
            End Try

            ' Proceeds to the web call only if the auth block was built.
            If g2ConsultarConstanciaCTGPDF Then
                Try
                    Dim gFET As New g2AFIPTest.consultarConstanciaCTGPDFRequestType
                    Dim Service As New g2AFIPTest.CTGService_v30
                    ' Test mode always uses the test service URL, whatever the production URL
                    ' holds.
                    Service.Url = Me.g2DireccionServicioTestURL
                    ' A proxy is assigned only when ProxyUserName is non-empty; otherwise the
                    ' service object keeps its default proxy setting.
                    If Me.ProxyUserName = "" Then
                    Else
                        Service.Proxy = proxydatos()
                    End If

                    gFET.auth = gaTest
                    gFET.ctg = strCTG

                    ' Optional dump of the outgoing request as XML; a write failure is recorded
                    ' only in strArchivoXMLError and does not change the result or stop the call.
                    If Not Me.ArchivoXMLEnviado = "" Then
                        Try
                            Dim writer As StreamWriter
                            Dim SerializerEnviado As New XmlSerializer(GetType(g2AFIPTest.consultarConstanciaCTGPDFRequestType))
                            writer = New StreamWriter(Me.ArchivoXMLEnviado)
                            SerializerEnviado.Serialize(writer, gFET)
                            writer.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    ' SOAP faults raised by this call jump straight to the SoapException handler
                    ' below, so nothing after it runs.
                    Dim objRespuesta As g2AFIPTest.consultarConstanciaCTGPDFReturnType = Service.consultarConstanciaCTGPDF(gFET)

                    ' An empty reply gives code 101; Exit Try leaves the Try block without
                    ' entering any Catch, skipping the response dump, the file write and the error
                    ' copy.
                    If objRespuesta Is Nothing Then
                        g2ConsultarConstanciaCTGPDF = False
                        iUltimoNumeroError = 101
                        strUltimoMensajeError = "sin respuesta"
                        Exit Try
                    End If

                    ' The response dump happens only after the null check, so no file is produced
                    ' when the service returned nothing.
                    If Not Me.ArchivoXMLRecibido = "" Then
                        Try
                            Dim writerRecibido As StreamWriter
                            Dim SerializerRecibido As New XmlSerializer(GetType(g2AFIPTest.consultarConstanciaCTGPDFReturnType))
                            writerRecibido = New StreamWriter(Me.ArchivoXMLRecibido)
                            SerializerRecibido.Serialize(writerRecibido, objRespuesta)
                            writerRecibido.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    ' A reply with no "archivo" fails the call without setting any message or
                    ' error number, leaving both at their reset values.
                    If objRespuesta.archivo Is Nothing Then
                        g2ConsultarConstanciaCTGPDF = False
                    Else
                        Dim bits() As Byte
                        Try
                            ' The PDF comes as base64 text; malformed text throws a
                            ' FormatException, which the local Catch turns into a False result.
                            bits = Convert.FromBase64String(objRespuesta.archivo)
                            ' FileMode.Create creates the file or truncates an existing one, so a
                            ' previous PDF at the same path is replaced.
                            Using fstr As System.IO.FileStream = System.IO.File.Open(strRutaArchivo, System.IO.FileMode.Create _
                                                                                        , System.IO.FileAccess.ReadWrite)
                                fstr.Write(bits, 0, bits.Length)
                                fstr.Close()
                            End Using
                        Catch ex As Exception
                            ' Decode or write failures store the message but leave
                            ' iUltimoNumeroError at 0, unlike the other failure paths.
                            strUltimoMensajeError = ex.Message
                            g2ConsultarConstanciaCTGPDF = False
                        End Try
                    End If

                    ' When arrayErrores is Nothing the count stays at the 0 set at the start, so
                    ' the copy below is skipped.
                    If objRespuesta.arrayErrores IsNot Nothing Then g1iRespuestaCTGErrorItemCantidad = objRespuesta.arrayErrores.Length
                    ' Example: three returned strings give a count of 3, ReDim (2) creates indexes
                    ' 0 to 2, and the loop copies all three descriptions.
                    If g1iRespuestaCTGErrorItemCantidad - 1 >= 0 Then
                        ReDim ag1RespuestaCTGErrores(g1iRespuestaCTGErrorItemCantidad - 1)
                        For i = 0 To g1iRespuestaCTGErrorItemCantidad - 1
                            ag1RespuestaCTGErrores(i).descripcion = objRespuesta.arrayErrores(i)
                        Next
                    End If

                Catch ex As System.Web.Services.Protocols.SoapException
                    ' SoapException is caught before the general Exception because the first
                    ' matching Catch wins; this path fills gstrErrorMensaje and the fault code
                    ' text but leaves iUltimoNumeroError unchanged.
                    g2ConsultarConstanciaCTGPDF = False
                    gstrErrorMensaje = ex.Message
                    gstrErrorCodigo = ex.Code.ToString
                    strUltimoMensajeError = ex.Message
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    ' Any other failure in the request phase, such as a network or serialization
                    ' error, is reported as code 7.
                    iUltimoNumeroError = 7
                    g2ConsultarConstanciaCTGPDF = False
                End Try
            End If

        Else
            'PRODUCCION
            Dim gaProduccion As New g2AFIP.authType
            ' Production branch: same steps as the test branch, using the g2AFIP proxy types.
            Try
                gaProduccion.cuitRepresentado = strCUITRepresentado
                gaProduccion.token = gtoken
                gaProduccion.sign = gsign

            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                g2ConsultarConstanciaCTGPDF = False
            End Try

            If g2ConsultarConstanciaCTGPDF Then
                Try
                    Dim gFEP As New g2AFIP.consultarConstanciaCTGPDFRequestType
                    Dim Service As New g2AFIP.CTGService_v30
                    ' Production mode takes its endpoint from g2DireccionServicioURL.
                    Service.Url = Me.g2DireccionServicioURL
                    If Me.ProxyUserName = "" Then
                    Else
                        Service.Proxy = proxydatos()
                    End If

                    gFEP.auth = gaProduccion
                    gFEP.ctg = strCTG

                    If Not Me.ArchivoXMLEnviado = "" Then
                        Try
                            Dim writer As StreamWriter
                            Dim SerializerEnviado As New XmlSerializer(GetType(g2AFIP.consultarConstanciaCTGPDFRequestType))

                            writer = New StreamWriter(Me.ArchivoXMLEnviado)
                            SerializerEnviado.Serialize(writer, gFEP)
                            writer.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    ' Same reply handling as in test mode: SOAP faults go to the handler, and an
                    ' empty reply gives code 101.
                    Dim objRespuesta As g2AFIP.consultarConstanciaCTGPDFReturnType = Service.consultarConstanciaCTGPDF(gFEP)

                    If objRespuesta Is Nothing Then
                        g2ConsultarConstanciaCTGPDF = False
                        iUltimoNumeroError = 101
                        strUltimoMensajeError = "sin respuesta"
                        Exit Try
                    End If

                    If Not Me.ArchivoXMLRecibido = "" Then
                        Try
                            Dim writerRecibido As StreamWriter
                            Dim SerializerRecibido As New XmlSerializer(GetType(g2AFIP.consultarConstanciaCTGPDFReturnType))

                            writerRecibido = New StreamWriter(Me.ArchivoXMLRecibido)
                            SerializerRecibido.Serialize(writerRecibido, objRespuesta)
                            writerRecibido.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    ' Missing "archivo" in production also returns False with no message.
                    If objRespuesta.archivo Is Nothing Then
                        g2ConsultarConstanciaCTGPDF = False
                    Else
                        Dim bits() As Byte
                        Try
                            ' Same base64 decode and overwrite of strRutaArchivo as in the test
                            ' branch.
                            bits = Convert.FromBase64String(objRespuesta.archivo)
                            Using fstr As System.IO.FileStream = System.IO.File.Open(strRutaArchivo, System.IO.FileMode.Create _
                                                                                        , System.IO.FileAccess.ReadWrite)
                                fstr.Write(bits, 0, bits.Length)
                                fstr.Close()
                            End Using
                        Catch ex As Exception
                            strUltimoMensajeError = ex.Message
                            g2ConsultarConstanciaCTGPDF = False
                        End Try
                    End If

                    ' Error strings are copied into the shared array even when the PDF was written
                    ' successfully.
                    If objRespuesta.arrayErrores IsNot Nothing Then g1iRespuestaCTGErrorItemCantidad = objRespuesta.arrayErrores.Length
                    If g1iRespuestaCTGErrorItemCantidad - 1 >= 0 Then
                        ReDim ag1RespuestaCTGErrores(g1iRespuestaCTGErrorItemCantidad - 1)
                        For i = 0 To g1iRespuestaCTGErrorItemCantidad - 1
                            ag1RespuestaCTGErrores(i).descripcion = objRespuesta.arrayErrores(i)
                        Next
                    End If

                Catch ex As System.Web.Services.Protocols.SoapException
                    ' Production SOAP faults fill the same shared fault fields as in test mode.
                    g2ConsultarConstanciaCTGPDF = False
                    gstrErrorMensaje = ex.Message
                    gstrErrorCodigo = ex.Code.ToString
                    strUltimoMensajeError = ex.Message
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 7
                    g2ConsultarConstanciaCTGPDF = False
                End Try
            End If
        End If

        ' Runs on every exit path, because no branch returns early, so g1ccNoEspecificar is
        ' cleared after each call whatever the outcome.
        g1ccNoEspecificar = Nothing

    End Function


    ''' <summary>
    ''' Same contract as the g2 version, but it targets CTGService_v40: WSAFIPFEC.G4Test types in
    ''' test mode and g4AFIP types in production, with the g4 URLs.
    ''' </summary>
    Friend Function g4ConsultarConstanciaCTGPDF(ByVal strCUITRepresentado As String, _
                                   ByVal strCTG As String, _
                                   ByVal strRutaArchivo As String _
                                   ) As Boolean

        Dim i As Integer

        ' Assumed success until a failure branch sets the result to False.
        g4ConsultarConstanciaCTGPDF = True

        'Inicializo variables
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        ' Clears the same shared CTG response fields as the g2 version, so the two versions leave
        ' identical state for callers.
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

        ' One-element placeholder arrays; the error count stays 0 unless the service returns
        ' errors.
        ReDim ag1RespuestaCTGControles(0)
        ReDim ag1RespuestaCTGErrores(0)

        'proceso
        If Me.Modo = modoFiscal.Test Then
            ' Test credentials use the WSAFIPFEC.G4Test auth type and the same shared token and
            ' sign as the g2 version.
            Dim gaTest As New WSAFIPFEC.G4Test.authType
            Try
                gaTest.cuitRepresentado = strCUITRepresentado
                gaTest.token = gtoken
                gaTest.sign = gsign

            Catch ex As Exception
                ' Code 55 has the same meaning here: the auth block could not be filled, so no
                ' request is sent.
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                g4ConsultarConstanciaCTGPDF = False
            End Try

            If g4ConsultarConstanciaCTGPDF Then
                Try
                    Dim gFET As New WSAFIPFEC.G4Test.consultarConstanciaCTGPDFRequestType
                    Dim Service As New WSAFIPFEC.G4Test.CTGService_v40
                    ' The test endpoint for v40 comes from g4DireccionServicioTestURL.
                    Service.Url = Me.g4DireccionServicioTestURL
                    If Me.ProxyUserName = "" Then
                    Else
                        Service.Proxy = proxydatos()
                    End If

                    gFET.auth = gaTest
                    gFET.ctg = strCTG

                    ' The request dump is optional, and its failure only sets strArchivoXMLError.
                    If Not Me.ArchivoXMLEnviado = "" Then
                        Try
                            Dim writer As StreamWriter
                            Dim SerializerEnviado As New XmlSerializer(GetType(WSAFIPFEC.G4Test.consultarConstanciaCTGPDFRequestType))
                            writer = New StreamWriter(Me.ArchivoXMLEnviado)
                            SerializerEnviado.Serialize(writer, gFET)
                            writer.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    ' SOAP faults from the v40 call skip directly to the SoapException handler.
                    Dim objRespuesta As WSAFIPFEC.G4Test.consultarConstanciaCTGPDFReturnType = Service.consultarConstanciaCTGPDF(gFET)

                    ' A null reply gives code 101, and Exit Try skips the dump, the file write and
                    ' the error copy.
                    If objRespuesta Is Nothing Then
                        g4ConsultarConstanciaCTGPDF = False
                        iUltimoNumeroError = 101
                        strUltimoMensajeError = "sin respuesta"
                        Exit Try
                    End If

                    If Not Me.ArchivoXMLRecibido = "" Then
                        Try
                            Dim writerRecibido As StreamWriter
                            Dim SerializerRecibido As New XmlSerializer(GetType(WSAFIPFEC.G4Test.consultarConstanciaCTGPDFReturnType))
                            writerRecibido = New StreamWriter(Me.ArchivoXMLRecibido)
                            SerializerRecibido.Serialize(writerRecibido, objRespuesta)
                            writerRecibido.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    ' No "archivo" means False with no message or number set.
                    If objRespuesta.archivo Is Nothing Then
                        g4ConsultarConstanciaCTGPDF = False
                    Else
                        Dim bits() As Byte
                        Try
                            ' Invalid base64 or file I/O errors are caught locally; they set the
                            ' message and False but no error number.
                            bits = Convert.FromBase64String(objRespuesta.archivo)
                            Using fstr As System.IO.FileStream = System.IO.File.Open(strRutaArchivo, System.IO.FileMode.Create _
                                                                                        , System.IO.FileAccess.ReadWrite)
                                fstr.Write(bits, 0, bits.Length)
                                fstr.Close()
                            End Using
                        Catch ex As Exception
                            strUltimoMensajeError = ex.Message
                            g4ConsultarConstanciaCTGPDF = False
                        End Try
                    End If

                    ' The count stays 0 when arrayErrores is Nothing, keeping the placeholder
                    ' array from the reset.
                    If objRespuesta.arrayErrores IsNot Nothing Then g1iRespuestaCTGErrorItemCantidad = objRespuesta.arrayErrores.Length
                    If g1iRespuestaCTGErrorItemCantidad - 1 >= 0 Then
                        ReDim ag1RespuestaCTGErrores(g1iRespuestaCTGErrorItemCantidad - 1)
                        For i = 0 To g1iRespuestaCTGErrorItemCantidad - 1
                            ag1RespuestaCTGErrores(i).descripcion = objRespuesta.arrayErrores(i)
                        Next
                    End If

                Catch ex As System.Web.Services.Protocols.SoapException
                    ' Fault text and code go to the shared gstr fields, and iUltimoNumeroError is
                    ' left untouched.
                    g4ConsultarConstanciaCTGPDF = False
                    gstrErrorMensaje = ex.Message
                    gstrErrorCodigo = ex.Code.ToString
                    strUltimoMensajeError = ex.Message
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    ' Non-SOAP failures in the request phase are reported as code 7, as in g2.
                    iUltimoNumeroError = 7
                    g4ConsultarConstanciaCTGPDF = False
                End Try
            End If

        Else
            'PRODUCCION
            Dim gaProduccion As New g4AFIP.authType
            ' The production auth block uses the g4AFIP type; a failure while filling it gives
            ' code 55 and skips the call.
            Try
                gaProduccion.cuitRepresentado = strCUITRepresentado
                gaProduccion.token = gtoken
                gaProduccion.sign = gsign

            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                g4ConsultarConstanciaCTGPDF = False
            End Try

            If g4ConsultarConstanciaCTGPDF Then
                Try
                    Dim gFEP As New g4AFIP.consultarConstanciaCTGPDFRequestType
                    Dim Service As New g4AFIP.CTGService_v40
                    ' The production endpoint for v40 comes from g4DireccionServicioURL.
                    Service.Url = Me.g4DireccionServicioURL
                    If Me.ProxyUserName = "" Then
                    Else
                        Service.Proxy = proxydatos()
                    End If

                    gFEP.auth = gaProduccion
                    gFEP.ctg = strCTG

                    If Not Me.ArchivoXMLEnviado = "" Then
                        Try
                            Dim writer As StreamWriter
                            Dim SerializerEnviado As New XmlSerializer(GetType(g4AFIP.consultarConstanciaCTGPDFRequestType))

                            writer = New StreamWriter(Me.ArchivoXMLEnviado)
                            SerializerEnviado.Serialize(writer, gFEP)
                            writer.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    ' The production call goes to the same reply handling as the test branch.
                    Dim objRespuesta As g4AFIP.consultarConstanciaCTGPDFReturnType = Service.consultarConstanciaCTGPDF(gFEP)

                    If objRespuesta Is Nothing Then
                        g4ConsultarConstanciaCTGPDF = False
                        iUltimoNumeroError = 101
                        strUltimoMensajeError = "sin respuesta"
                        Exit Try
                    End If

                    If Not Me.ArchivoXMLRecibido = "" Then
                        Try
                            Dim writerRecibido As StreamWriter
                            Dim SerializerRecibido As New XmlSerializer(GetType(g4AFIP.consultarConstanciaCTGPDFReturnType))

                            writerRecibido = New StreamWriter(Me.ArchivoXMLRecibido)
                            SerializerRecibido.Serialize(writerRecibido, objRespuesta)
                            writerRecibido.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    ' An absent "archivo" returns False without a message.
                    If objRespuesta.archivo Is Nothing Then
                        g4ConsultarConstanciaCTGPDF = False
                    Else
                        Dim bits() As Byte
                        Try
                            ' Decoding and writing replace any existing file at strRutaArchivo.
                            bits = Convert.FromBase64String(objRespuesta.archivo)
                            Using fstr As System.IO.FileStream = System.IO.File.Open(strRutaArchivo, System.IO.FileMode.Create _
                                                                                        , System.IO.FileAccess.ReadWrite)
                                fstr.Write(bits, 0, bits.Length)
                                fstr.Close()
                            End Using
                        Catch ex As Exception
                            strUltimoMensajeError = ex.Message
                            g4ConsultarConstanciaCTGPDF = False
                        End Try
                    End If

                    ' Example: a reply with two error strings sets the count to 2 and fills
                    ' indexes 0 and 1.
                    If objRespuesta.arrayErrores IsNot Nothing Then g1iRespuestaCTGErrorItemCantidad = objRespuesta.arrayErrores.Length
                    If g1iRespuestaCTGErrorItemCantidad - 1 >= 0 Then
                        ReDim ag1RespuestaCTGErrores(g1iRespuestaCTGErrorItemCantidad - 1)
                        For i = 0 To g1iRespuestaCTGErrorItemCantidad - 1
                            ag1RespuestaCTGErrores(i).descripcion = objRespuesta.arrayErrores(i)
                        Next
                    End If

                Catch ex As System.Web.Services.Protocols.SoapException
                    ' The SoapException handler must stay ahead of the general Catch, or faults
                    ' would be reported as code 7.
                    g4ConsultarConstanciaCTGPDF = False
                    gstrErrorMensaje = ex.Message
                    gstrErrorCodigo = ex.Code.ToString
                    strUltimoMensajeError = ex.Message
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 7
                    g4ConsultarConstanciaCTGPDF = False
                End Try
            End If
        End If

        ' Cleared unconditionally at the end, matching the g2 version.
        g1ccNoEspecificar = Nothing

    End Function
#End Region


End Class
