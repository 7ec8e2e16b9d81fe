' Requests an Excel export of CTG records from a SOAP web service and writes the decoded file to a
' path the caller gives, returning a Boolean for success and reporting details through shared
' fields of Factura. g1ConsultarCTGExcel is the public entry point: it forwards to
' g2ConsultarCTGExcel when g1Version is 1 or to g4ConsultarCTGExcel when it is 4, and otherwise
' runs its own request against the CTGService_v11 proxy. Both bodies shown follow the same order:
' clear the response fields, build the auth block from gtoken, gsign and g1CTGCuitRepresentado,
' fill the query from the g1CTG* fields, optionally dump the request and response XML, call
' consultarCTGExcel, save the file and copy the returned error strings. Modo chooses between the
' test and production proxy types and URLs. Callers must set the token, sign and query fields
' before the call, then read strUltimoMensajeError, iUltimoNumeroError and ag1RespuestaCTGErrores
' afterwards.
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Security.Cryptography.X509Certificates
Imports System.IO
Imports System.Xml.Serialization
Imports System.Security.Cryptography
Imports System.ServiceModel

Imports WSAFIPFEC

Partial Public Class Factura

    ''' <summary>
    ''' Returns True only when the service answered, the response carried a file, and that file was
    ''' decoded and written. A failing step lowers bResultado, but once the auth step has passed, a
    ''' missing file still lets the error list be copied.
    ''' </summary>
    Public Function g1ConsultarCTGExcel(ByVal strRutaArchivo As String) As Boolean
        ' The version check runs before any state is reset, so the delegate must do its own reset.
        ' Any value other than 1 or 4 falls through to the v11 service below.
        If g1Version = 1 Then
            Return g2ConsultarCTGExcel(strRutaArchivo)
        End If
        If g1Version = 4 Then
            Return g4ConsultarCTGExcel(strRutaArchivo)
        End If
        ' bResultado starts True and is only ever lowered. Each failing step sets it to False, and
        ' the single return at the end reports it.
        Dim bResultado As Boolean = True
        ' Clearing every response field first keeps a caller from seeing values left by an earlier
        ' query. The carta porte, operation code, date and control fields are never filled by this
        ' method, so after it returns they stay zero or empty.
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
        ' ReDim (0) leaves a one-element array, not an empty one.
        ' g1iRespuestaCTGErrorItemCantidad, not the array length, tells how many entries are
        ' meaningful.
        ReDim ag1RespuestaCTGControles(0)
        ReDim ag1RespuestaCTGErrores(0)
        Dim i As Integer
        Dim iTope As Integer
        ' Test mode uses the g1AFIPTest proxy types and g1DireccionServicioTestURL. The Else
        ' branch repeats the same steps with the production types and g1DireccionServicioURL.
        If Modo = modoFiscal.Test Then
            Dim objAuth As New g1AFIPTest.authType
            Try
                ' CLng throws when g1CTGCuitRepresentado is not numeric or overflows a Long. That
                ' case is reported as error 55, and the service is never called.
                objAuth.cuitRepresentado = CLng(g1CTGCuitRepresentado)
                objAuth.token = gtoken
                objAuth.sign = gsign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bResultado = False
            End Try
            If bResultado Then
                Try
                    Dim objRequest As New g1AFIPTest.consultarCTGRequestType
                    Dim objDatos As New g1AFIPTest.consultarCTGDatosType
                    Dim objRespuesta As g1AFIPTest.consultarCTGExcelReturnType
                    Dim objServicio As New g1AFIPTest.CTGService_v11
                    objServicio.Url = g1DireccionServicioTestURL
                    ' The proxy is set only when a proxy user name exists. Otherwise the service
                    ' object keeps its default connection settings.
                    If ProxyUserName = "" Then
                    Else
                        objServicio.Proxy = proxydatos()
                    End If
                    objRequest.auth = objAuth
                    ' Each xxxSpecified flag tells XmlSerializer whether to emit the matching
                    ' element, so setting a g1CTG...NO field to True leaves that filter out of the
                    ' query. The values below are still converted with CLng whatever the flag
                    ' says, so a non-numeric entry in an omitted filter still raises and ends in
                    ' the general handler as error 7.
                    objDatos.cartaPorteSpecified = Not g1CTGCartaPorteNO
                    objDatos.ctgSpecified = Not g1CTGNO
                    objDatos.cuitDestinoSpecified = Not g1CTGCuitDestinoNO
                    objDatos.cuitSolicitanteSpecified = Not g1CTGCuitSolicitanteNO
                    objDatos.cartaPorte = CLng(g1CTGCartaPorte)
                    objDatos.ctg = CLng(g1CTG)
                    objDatos.cuitDestino = CLng(g1CTGCuitDestino)
                    objDatos.cuitSolicitante = CLng(g1CTGCuitSolicitante)
                    ' The emission date range is passed through unchanged, in whatever form the
                    ' caller stored it.
                    objDatos.fechaEmisionDesde = g1CTGFechaEmisionDesde
                    objDatos.fechaEmisionHasta = g1CTGFechaEmisionHasta
                    objRequest.consultarCTGDatos = objDatos
                    ' Dumping the outgoing request is optional and best effort. A write failure
                    ' only records strArchivoXMLError and never changes bResultado.
                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim objSerializador As New XmlSerializer(GetType(g1AFIPTest.consultarCTGRequestType))
                            Dim objEscritor As New StreamWriter(ArchivoXMLEnviado)
                            objSerializador.Serialize(objEscritor, objRequest)
                            objEscritor.Close()
                        Catch exXML As Exception
                            strArchivoXMLError = exXML.Message
                        End Try
                    End If
                    ' Any exception thrown by this call, including a SOAP fault, jumps to the
                    ' handlers at the end of this Try.
                    objRespuesta = objServicio.consultarCTGExcel(objRequest)
                    ' Exit Try skips the response dump, the file write and the error copy. A
                    ' Nothing response therefore returns False with error 101 and an empty error
                    ' list.
                    If objRespuesta Is Nothing Then
                        bResultado = False
                        iUltimoNumeroError = 101
                        strUltimoMensajeError = "sin respuesta"
                        Exit Try
                    End If
                    ' The response is dumped only after the Nothing check, so no received-XML file
                    ' is written when there was no answer.
                    If ArchivoXMLRecibido <> "" Then
                        Try
                            Dim objSerializador As New XmlSerializer(GetType(g1AFIPTest.consultarCTGExcelReturnType))
                            Dim objEscritor As New StreamWriter(ArchivoXMLRecibido)
                            objSerializador.Serialize(objEscritor, objRespuesta)
                            objEscritor.Close()
                        Catch exXML As Exception
                            strArchivoXMLError = exXML.Message
                        End Try
                    End If
                    ' A response without a file returns False but sets no message or number. The
                    ' error strings copied below are then the only explanation.
                    If objRespuesta.archivo Is Nothing Then
                        bResultado = False
                    Else
                        Try
                            ' Decoding and writing share one handler. Invalid Base64 or an I/O
                            ' failure records the message and returns False, while
                            ' iUltimoNumeroError stays 0. FileMode.Create overwrites any existing
                            ' file at strRutaArchivo.
                            Dim abArchivo() As Byte = Convert.FromBase64String(objRespuesta.archivo)
                            Using objArchivo As FileStream = File.Open(strRutaArchivo, FileMode.Create, FileAccess.ReadWrite)
                                objArchivo.Write(abArchivo, 0, abArchivo.Length)
                                objArchivo.Close()
                            End Using
                        Catch exArchivo As Exception
                            strUltimoMensajeError = exArchivo.Message
                            bResultado = False
                        End Try
                    End If
                    ' When arrayErrores is Nothing, the count keeps the 0 set by the reset. For
                    ' example, three strings give a count of 3 and iTope of 2, so ReDim (2) makes
                    ' slots 0 to 2, and each slot receives one description.
                    If objRespuesta.arrayErrores IsNot Nothing Then g1iRespuestaCTGErrorItemCantidad = objRespuesta.arrayErrores.Length
                    iTope = g1iRespuestaCTGErrorItemCantidad - 1
                    If iTope >= 0 Then
                        ReDim ag1RespuestaCTGErrores(iTope)
                        For i = 0 To g1iRespuestaCTGErrorItemCantidad - 1
                            ag1RespuestaCTGErrores(i).descripcion = objRespuesta.arrayErrores(i)
                        Next
                    End If
                Catch ex As SoapException
                    ' A SOAP fault also fills gstrErrorMensaje, and gstrErrorCodigo from the
                    ' fault's qualified code. It leaves iUltimoNumeroError at 0, which tells it
                    ' apart from the generic error 7.
                    bResultado = False
                    gstrErrorMensaje = ex.Message
                    gstrErrorCodigo = ex.Code.ToString()
                    strUltimoMensajeError = ex.Message
                Catch ex As Exception
                    ' Any other failure, such as a CLng conversion of a query field or a transport
                    ' error, is reported as error 7.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 7
                    bResultado = False
                End Try
            End If
        Else
            Dim objAuth As New g1AFIP.authType
            Try
                ' In the production branch the same CUIT conversion guards the call, again giving
                ' error 55 with no request sent.
                objAuth.cuitRepresentado = CLng(g1CTGCuitRepresentado)
                objAuth.token = gtoken
                objAuth.sign = gsign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bResultado = False
            End Try
            If bResultado Then
                Try
                    Dim objRequest As New g1AFIP.consultarCTGRequestType
                    Dim objDatos As New g1AFIP.consultarCTGDatosType
                    Dim objRespuesta As g1AFIP.consultarCTGExcelReturnType
                    Dim objServicio As New g1AFIP.CTGService_v11
                    ' Only the proxy types and this URL differ from the test branch. The request,
                    ' dumps, file write and error copy behave identically.
                    objServicio.Url = g1DireccionServicioURL
                    If ProxyUserName = "" Then
                    Else
                        objServicio.Proxy = proxydatos()
                    End If
                    objRequest.auth = objAuth
                    objDatos.cartaPorteSpecified = Not g1CTGCartaPorteNO
                    objDatos.ctgSpecified = Not g1CTGNO
                    objDatos.cuitDestinoSpecified = Not g1CTGCuitDestinoNO
                    objDatos.cuitSolicitanteSpecified = Not g1CTGCuitSolicitanteNO
                    objDatos.cartaPorte = CLng(g1CTGCartaPorte)
                    objDatos.ctg = CLng(g1CTG)
                    objDatos.cuitDestino = CLng(g1CTGCuitDestino)
                    objDatos.cuitSolicitante = CLng(g1CTGCuitSolicitante)
                    objDatos.fechaEmisionDesde = g1CTGFechaEmisionDesde
                    objDatos.fechaEmisionHasta = g1CTGFechaEmisionHasta
                    objRequest.consultarCTGDatos = objDatos
                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim objSerializador As New XmlSerializer(GetType(g1AFIP.consultarCTGRequestType))
                            Dim objEscritor As New StreamWriter(ArchivoXMLEnviado)
                            objSerializador.Serialize(objEscritor, objRequest)
                            objEscritor.Close()
                        Catch exXML As Exception
                            strArchivoXMLError = exXML.Message
                        End Try
                    End If
                    objRespuesta = objServicio.consultarCTGExcel(objRequest)
                    If objRespuesta Is Nothing Then
                        bResultado = False
                        iUltimoNumeroError = 101
                        strUltimoMensajeError = "sin respuesta"
                        Exit Try
                    End If
                    If ArchivoXMLRecibido <> "" Then
                        Try
                            Dim objSerializador As New XmlSerializer(GetType(g1AFIP.consultarCTGExcelReturnType))
                            Dim objEscritor As New StreamWriter(ArchivoXMLRecibido)
                            objSerializador.Serialize(objEscritor, objRespuesta)
                            objEscritor.Close()
                        Catch exXML As Exception
                            strArchivoXMLError = exXML.Message
                        End Try
                    End If
                    ' As in the test branch, a missing file returns False without a message, and
                    ' the error list still gets copied.
                    If objRespuesta.archivo Is Nothing Then
                        bResultado = False
                    Else
                        Try
                            Dim abArchivo() As Byte = Convert.FromBase64String(objRespuesta.archivo)
                            Using objArchivo As FileStream = File.Open(strRutaArchivo, FileMode.Create, FileAccess.ReadWrite)
                                objArchivo.Write(abArchivo, 0, abArchivo.Length)
                                objArchivo.Close()
                            End Using
                        Catch exArchivo As Exception
                            strUltimoMensajeError = exArchivo.Message
                            bResultado = False
                        End Try
                    End If
                    ' The error copy follows the same rule: with no arrayErrores, the count stays
                    ' 0 and the array keeps its single reset slot.
                    If objRespuesta.arrayErrores IsNot Nothing Then g1iRespuestaCTGErrorItemCantidad = objRespuesta.arrayErrores.Length
                    iTope = g1iRespuestaCTGErrorItemCantidad - 1
                    If iTope >= 0 Then
                        ReDim ag1RespuestaCTGErrores(iTope)
                        For i = 0 To g1iRespuestaCTGErrorItemCantidad - 1
                            ag1RespuestaCTGErrores(i).descripcion = objRespuesta.arrayErrores(i)
                        Next
                    End If
                Catch ex As SoapException
                    bResultado = False
                    gstrErrorMensaje = ex.Message
                    gstrErrorCodigo = ex.Code.ToString()
                    strUltimoMensajeError = ex.Message
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 7
                    bResultado = False
                End Try
            End If
        End If
        ' g1ccNoEspecificar is cleared on every path that reaches the end of this body, whether
        ' the call succeeded or failed.
        g1ccNoEspecificar = Nothing
        Return bResultado
    End Function

    ''' <summary>
    ''' Runs the same sequence as the own body of g1ConsultarCTGExcel, but against CTGService_v30
    ''' with the g2AFIP and g2AFIPTest types and the g2 URLs. It reads and writes the same
    ''' g1-prefixed fields, so callers use one set of fields whichever version runs. It does not
    ''' check g1Version itself and is reached from g1ConsultarCTGExcel when g1Version is 1.
    ''' </summary>
    Friend Function g2ConsultarCTGExcel(ByVal strRutaArchivo As String) As Boolean
        Dim bResultado As Boolean = True
        ' The reset happens here because the caller forwards before clearing anything, so stale
        ' results from a previous query are dropped before this call.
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
        Dim i As Integer
        Dim iTope As Integer
        ' Test mode selects the g2AFIPTest types and g2DireccionServicioTestURL. The production
        ' branch below uses g2AFIP and g2DireccionServicioURL.
        If Modo = modoFiscal.Test Then
            Dim objAuth As New g2AFIPTest.authType
            Try
                ' A non-numeric or overflowing g1CTGCuitRepresentado gives error 55 and skips the
                ' web call entirely.
                objAuth.cuitRepresentado = CLng(g1CTGCuitRepresentado)
                objAuth.token = gtoken
                objAuth.sign = gsign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bResultado = False
            End Try
            If bResultado Then
                Try
                    Dim objRequest As New g2AFIPTest.consultarCTGRequestType
                    Dim objDatos As New g2AFIPTest.consultarCTGDatosType
                    Dim objRespuesta As g2AFIPTest.consultarCTGExcelReturnType
                    ' This version talks to CTGService_v30, but it sends the same query fields and
                    ' receives the same Base64 file and error-string layout as the v11 path.
                    Dim objServicio As New g2AFIPTest.CTGService_v30
                    objServicio.Url = g2DireccionServicioTestURL
                    If ProxyUserName = "" Then
                    Else
                        objServicio.Proxy = proxydatos()
                    End If
                    objRequest.auth = objAuth
                    ' The Specified flags again decide which filters are sent. All four CLng
                    ' conversions still run, and a bad value surfaces as error 7.
                    objDatos.cartaPorteSpecified = Not g1CTGCartaPorteNO
                    objDatos.ctgSpecified = Not g1CTGNO
                    objDatos.cuitDestinoSpecified = Not g1CTGCuitDestinoNO
                    objDatos.cuitSolicitanteSpecified = Not g1CTGCuitSolicitanteNO
                    objDatos.cartaPorte = CLng(g1CTGCartaPorte)
                    objDatos.ctg = CLng(g1CTG)
                    objDatos.cuitDestino = CLng(g1CTGCuitDestino)
                    objDatos.cuitSolicitante = CLng(g1CTGCuitSolicitante)
                    objDatos.fechaEmisionDesde = g1CTGFechaEmisionDesde
                    objDatos.fechaEmisionHasta = g1CTGFechaEmisionHasta
                    objRequest.consultarCTGDatos = objDatos
                    ' The request dump serializes the v30 proxy type, so the XML written follows
                    ' that class layout. A failure only sets strArchivoXMLError.
                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim objSerializador As New XmlSerializer(GetType(g2AFIPTest.consultarCTGRequestType))
                            Dim objEscritor As New StreamWriter(ArchivoXMLEnviado)
                            objSerializador.Serialize(objEscritor, objRequest)
                            objEscritor.Close()
                        Catch exXML As Exception
                            strArchivoXMLError = exXML.Message
                        End Try
                    End If
                    objRespuesta = objServicio.consultarCTGExcel(objRequest)
                    ' A Nothing response leaves the Try at once with error 101, so the received
                    ' dump, file and error list are all skipped.
                    If objRespuesta Is Nothing Then
                        bResultado = False
                        iUltimoNumeroError = 101
                        strUltimoMensajeError = "sin respuesta"
                        Exit Try
                    End If
                    If ArchivoXMLRecibido <> "" Then
                        Try
                            Dim objSerializador As New XmlSerializer(GetType(g2AFIPTest.consultarCTGExcelReturnType))
                            Dim objEscritor As New StreamWriter(ArchivoXMLRecibido)
                            objSerializador.Serialize(objEscritor, objRespuesta)
                            objEscritor.Close()
                        Catch exXML As Exception
                            strArchivoXMLError = exXML.Message
                        End Try
                    End If
                    ' No file means False with no message. The error strings that follow may still
                    ' explain why.
                    If objRespuesta.archivo Is Nothing Then
                        bResultado = False
                    Else
                        Try
                            ' A bad Base64 payload or an unwritable path gives False with the
                            ' exception text and error number 0. An existing file at the path is
                            ' replaced.
                            Dim abArchivo() As Byte = Convert.FromBase64String(objRespuesta.archivo)
                            Using objArchivo As FileStream = File.Open(strRutaArchivo, FileMode.Create, FileAccess.ReadWrite)
                                objArchivo.Write(abArchivo, 0, abArchivo.Length)
                                objArchivo.Close()
                            End Using
                        Catch exArchivo As Exception
                            strUltimoMensajeError = exArchivo.Message
                            bResultado = False
                        End Try
                    End If
                    ' The error count comes from arrayErrores when present, otherwise it stays 0.
                    ' With five strings, for instance, slots 0 to 4 are created and filled in
                    ' order.
                    If objRespuesta.arrayErrores IsNot Nothing Then g1iRespuestaCTGErrorItemCantidad = objRespuesta.arrayErrores.Length
                    iTope = g1iRespuestaCTGErrorItemCantidad - 1
                    If iTope >= 0 Then
                        ReDim ag1RespuestaCTGErrores(iTope)
                        For i = 0 To g1iRespuestaCTGErrorItemCantidad - 1
                            ag1RespuestaCTGErrores(i).descripcion = objRespuesta.arrayErrores(i)
                        Next
                    End If
                Catch ex As SoapException
                    ' SOAP faults store their message and code in the shared gstr fields as well
                    ' as strUltimoMensajeError, and leave the error number at 0.
                    bResultado = False
                    gstrErrorMensaje = ex.Message
                    gstrErrorCodigo = ex.Code.ToString()
                    strUltimoMensajeError = ex.Message
                Catch ex As Exception
                    ' Everything else maps to error 7 with the exception message.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 7
                    bResultado = False
                End Try
            End If
        Else
            ' The production branch repeats the test steps with the g2AFIP types, so any change to
            ' one branch must be mirrored in the other.
            Dim objAuth As New g2AFIP.authType
            Try
                objAuth.cuitRepresentado = CLng(g1CTGCuitRepresentado)
                objAuth.token = gtoken
                objAuth.sign = gsign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                bResultado = False
            End Try
            If bResultado Then
                Try
                    Dim objRequest As New g2AFIP.consultarCTGRequestType
                    Dim objDatos As New g2AFIP.consultarCTGDatosType
                    Dim objRespuesta As g2AFIP.consultarCTGExcelReturnType
                    Dim objServicio As New g2AFIP.CTGService_v30
                    ' The production endpoint comes from g2DireccionServicioURL.
                    objServicio.Url = g2DireccionServicioURL
                    If ProxyUserName = "" Then
                    Else
                        objServicio.Proxy = proxydatos()
                    End If
                    objRequest.auth = objAuth
                    objDatos.cartaPorteSpecified = Not g1CTGCartaPorteNO
                    objDatos.ctgSpecified = Not g1CTGNO
                    objDatos.cuitDestinoSpecified = Not g1CTGCuitDestinoNO
                    objDatos.cuitSolicitanteSpecified = Not g1CTGCuitSolicitanteNO
                    objDatos.cartaPorte = CLng(g1CTGCartaPorte)
                    objDatos.ctg = CLng(g1CTG)
                    objDatos.cuitDestino = CLng(g1CTGCuitDestino)
                    objDatos.cuitSolicitante = CLng(g1CTGCuitSolicitante)
                    objDatos.fechaEmisionDesde = g1CTGFechaEmisionDesde
                    objDatos.fechaEmisionHasta = g1CTGFechaEmisionHasta
                    objRequest.consultarCTGDatos = objDatos
                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim objSerializador As New XmlSerializer(GetType(g2AFIP.consultarCTGRequestType))
                            Dim objEscritor As New StreamWriter(ArchivoXMLEnviado)
                            objSerializador.Serialize(objEscritor, objRequest)
                            objEscritor.Close()
                        Catch exXML As Exception
                            strArchivoXMLError = exXML.Message
                        End Try
                    End If
                    objRespuesta = objServicio.consultarCTGExcel(objRequest)
                    If objRespuesta Is Nothing Then
                        bResultado = False
                        iUltimoNumeroError = 101
                        strUltimoMensajeError = "sin respuesta"
                        Exit Try
                    End If
                    If ArchivoXMLRecibido <> "" Then
                        Try
                            Dim objSerializador As New XmlSerializer(GetType(g2AFIP.consultarCTGExcelReturnType))
                            Dim objEscritor As New StreamWriter(ArchivoXMLRecibido)
                            objSerializador.Serialize(objEscritor, objRespuesta)
                            objEscritor.Close()
                        Catch exXML As Exception
                            strArchivoXMLError = exXML.Message
                        End Try
                    End If
                    ' In production too, a missing file returns False without setting a message.
                    If objRespuesta.archivo Is Nothing Then
                        bResultado = False
                    Else
                        Try
                            Dim abArchivo() As Byte = Convert.FromBase64String(objRespuesta.archivo)
                            Using objArchivo As FileStream = File.Open(strRutaArchivo, FileMode.Create, FileAccess.ReadWrite)
                                objArchivo.Write(abArchivo, 0, abArchivo.Length)
                                objArchivo.Close()
                            End Using
                        Catch exArchivo As Exception
                            strUltimoMensajeError = exArchivo.Message
                            bResultado = False
                        End Try
                    End If
                    ' The same error-copy rule applies: an absent arrayErrores leaves the count at
                    ' 0 and the single reset slot in place.
                    If objRespuesta.arrayErrores IsNot Nothing Then g1iRespuestaCTGErrorItemCantidad = objRespuesta.arrayErrores.Length
                    iTope = g1iRespuestaCTGErrorItemCantidad - 1
                    If iTope >= 0 Then
                        ReDim ag1RespuestaCTGErrores(iTope)
                        For i = 0 To g1iRespuestaCTGErrorItemCantidad - 1
                            ag1RespuestaCTGErrores(i).descripcion = objRespuesta.arrayErrores(i)
                        Next
                    End If
                Catch ex As SoapException
                    bResultado = False
                    gstrErrorMensaje = ex.Message
                    gstrErrorCodigo = ex.Code.ToString()
                    strUltimoMensajeError = ex.Message
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 7
                    bResultado = False
                End Try
            End If
        End If
        ' g1ccNoEspecificar is cleared here as well, so after a call through version 1 it is empty
        ' whatever the outcome.
        g1ccNoEspecificar = Nothing
        Return bResultado
    End Function

End Class
