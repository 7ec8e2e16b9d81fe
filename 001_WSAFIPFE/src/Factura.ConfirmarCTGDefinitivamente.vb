' Confirms a CTG definitively through a SOAP web service, in two versions: the g2 function uses
' the v30 service proxies and the g4 function uses the v40 proxies. Each function clears the
' shared last-error and CTG response fields, then uses Modo to choose the test or production proxy
' types and URL. It fills an auth object from the represented CUIT plus the class's gtoken and
' gsign, and builds the request from the text parameters. It can write the request and the reply
' to XML files, then calls confirmarDefinitivo and copies the reply's detail and error list into
' the shared g1 and ag1 fields. The Boolean result and the error fields report whether the
' exchange itself worked.
Imports System.Xml
Imports System.IO

Partial Public Class Factura

#Region "COMUN"
#Region "Atributos-Principales"
    'Campos relacionados con errores, infaltables en todas las clases.

#End Region
#End Region

#Region "Propiedades"
#Region "Comunes"
#End Region
#End Region


    ''' <summary>
    ''' Returns True when the auth set-up, the call and the reading of the reply all finish without
    ''' an exception and a reply object comes back. A reply that carries service errors in
    ''' arrayErrores still returns True, so callers must also check
    ''' g1iRespuestaCTGErrorItemCantidad. Blank especie or peso neto are left out of the request.
    ''' </summary>
    Public Function g2ConfirmarCTGDefinitivamente(ByVal strCUITRepresentado As String, ByVal strCartaPorte As String, _
                                                  ByVal strCTG As String, ByVal ccodigoCosecha As String, _
                                                  ByVal ccodigoEspecie As String, ByVal cPesoNeto As String) As Boolean
        Dim blnResultado As Boolean = True
        ' Every call first clears the last-error fields and every CTG response field. This
        ' includes fields this method never fills, such as carta porte, operation code, dates and
        ' validity. A caller reading them afterwards therefore sees blanks, not values left over
        ' from an earlier CTG call.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        g1strRespuestaCTGObservacion = ""
        g1lRespuestaCTGCartaPorte = 0
        g1lRespuestaCTGCodigoOperacion = 0
        g1lRespuestaCTG = 0
        g1strRespuestaCTGFecha = ""
        g1strRespuestaCTGFechaEmision = ""
        g1strRespuestaCTGVigenciaDesde = ""
        g1strRespuestaCTGVigenciaHasta = ""
        g1iRespuestaCTGControlItemCantidad = 0
        g1iRespuestaCTGErrorItemCantidad = 0
        ' ReDim with upper bound 0 leaves arrays with one element, not empty arrays. When the
        ' reply has no errors, ag1RespuestaCTGErrores keeps that single blank entry, so callers
        ' should loop on the count field and not on the array length.
        ReDim ag1RespuestaCTGControles(0)
        ReDim ag1RespuestaCTGErrores(0)

        ' Modo selects the proxy set. Test uses the g2AFIPTest types and
        ' g2DireccionServicioTestURL; any other value uses the g2AFIP types and
        ' g2DireccionServicioURL. Both branches run the same steps in the same order.
        If Modo = modoFiscal.Test Then
            'Defino la Autorización
            Dim gAuth As WSAFIPFE.g2AFIPTest.authType
            gAuth = New WSAFIPFE.g2AFIPTest.authType
            ' gtoken and gsign are read from class state here, so they must be set before this
            ' function is called. An exception while filling the auth object is recorded as error
            ' 55 and the web service is not called at all.
            Try
                gAuth.cuitRepresentado = strCUITRepresentado
                gAuth.token = gtoken
                gAuth.sign = gsign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                blnResultado = False
            End Try

            If blnResultado = True Then
                Try
                    Dim confirmarDefinitivoRequest As WSAFIPFE.g2AFIPTest.confirmarDefinitivoRequestType
                    confirmarDefinitivoRequest = New WSAFIPFE.g2AFIPTest.confirmarDefinitivoRequestType
                    Dim confirmarDefinitivoConsulta As WSAFIPFE.g2AFIPTest.datosConfirmarDefinitivoType
                    confirmarDefinitivoConsulta = New WSAFIPFE.g2AFIPTest.datosConfirmarDefinitivoType
                    Dim CTGService As WSAFIPFE.g2AFIPTest.CTGService_v30
                    CTGService = New WSAFIPFE.g2AFIPTest.CTGService_v30
                    ' The URL is set on a new proxy instance each call, so a change to the address
                    ' field takes effect on the next call.
                    CTGService.Url = g2DireccionServicioTestURL
                    ' An empty ProxyUserName leaves the client's default proxy behaviour in place;
                    ' otherwise the proxy built by proxydatos is attached.
                    If ProxyUserName = "" Then
                    Else
                        CTGService.Proxy = proxydatos()
                    End If

                    'ahora el llamado al webservice
                    confirmarDefinitivoRequest.auth = gAuth

                    'ahora los parametros del llamado
                    confirmarDefinitivoConsulta.cartaPorte = strCartaPorte
                    confirmarDefinitivoConsulta.ctg = strCTG
                    confirmarDefinitivoConsulta.codigoCosecha = ccodigoCosecha
                    ' Blank or whitespace-only especie is sent as 0 with especieSpecified False.
                    ' XmlSerializer omits an optional value-type element whose Specified flag is
                    ' False, so the element is left out of the message instead of being sent as
                    ' zero.
                    If Trim(ccodigoEspecie) = "" Then
                        confirmarDefinitivoConsulta.especie = 0
                        confirmarDefinitivoConsulta.especieSpecified = False
                    Else
                        confirmarDefinitivoConsulta.especie = ccodigoEspecie
                        confirmarDefinitivoConsulta.especieSpecified = True
                    End If
                    ' Peso neto follows the same rule as especie. For example, "   " trims to "",
                    ' so the element is omitted; "30000" is assigned and pesoNetoSpecified becomes
                    ' True, so it is sent.
                    If Trim(cPesoNeto) = "" Then
                        confirmarDefinitivoConsulta.pesoNeto = 0
                        confirmarDefinitivoConsulta.pesoNetoSpecified = False
                    Else
                        confirmarDefinitivoConsulta.pesoNeto = cPesoNeto
                        confirmarDefinitivoConsulta.pesoNetoSpecified = True
                    End If

                    confirmarDefinitivoRequest.datosConfirmarDefinitivo = confirmarDefinitivoConsulta

                    ' Saving the request is optional, and an empty ArchivoXMLEnviado turns it off.
                    ' StreamWriter(path) overwrites an existing file. A failure here only fills
                    ' strArchivoXMLError and does not change blnResultado, so the web service is
                    ' still called.
                    If Not ArchivoXMLEnviado = "" Then
                        Dim objStreamWriter As StreamWriter
                        Try
                            Dim s As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFE.g2AFIPTest.confirmarDefinitivoRequestType))
                            objStreamWriter = New StreamWriter(ArchivoXMLEnviado)
                            s.Serialize(objStreamWriter, confirmarDefinitivoRequest)
                            objStreamWriter.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If
                    'ahora la llamada al webservice
                    'ahora las respuestas, que estan guardadas dentro de confirmarDefinitivoReturn

                    Dim confirmarDefinitivoReturn As WSAFIPFE.g2AFIPTest.confirmarDefinitivoReturnType

                    ' A SOAP fault raises SoapException, and a transport or other failure raises a
                    ' general exception; both are handled by the Catch blocks at the end of this
                    ' Try.
                    confirmarDefinitivoReturn = CTGService.confirmarDefinitivo(confirmarDefinitivoRequest)

                    'Grabo la respuesta recibida en XML...
                    If confirmarDefinitivoReturn Is Nothing Then
                        ' A Nothing reply counts as failure with error 101. It jumps to o2, which
                        ' skips the response file and the copying of the reply, so the response
                        ' fields keep the values cleared at the start.
                        blnResultado = False
                        iUltimoNumeroError = 101
                        strUltimoMensajeError = "sin respuesta"
                        GoTo o2
                    ElseIf Not ArchivoXMLRecibido = "" Then
                        Dim objStreamWriter As StreamWriter
                        Try
                            ' The reply is serialized with its own return type only when it exists
                            ' and ArchivoXMLRecibido is not empty. As with the request file, a
                            ' failure only sets strArchivoXMLError.
                            Dim s As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFE.g2AFIPTest.confirmarDefinitivoReturnType))
                            objStreamWriter = New StreamWriter(ArchivoXMLRecibido)
                            s.Serialize(objStreamWriter, confirmarDefinitivoReturn)
                            objStreamWriter.Close()
                        Catch ex As Exception
                            If objStreamWriter IsNot Nothing Then objStreamWriter.Close()
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    If confirmarDefinitivoReturn Is Nothing Then
                        blnResultado = False
                    Else
                        ' Only detalle and the error list are taken from the reply; all other g1
                        ' response fields stay at their reset values.
                        g1strRespuestaCTGObservacion = confirmarDefinitivoReturn.detalle
                    End If
                    ' Without an error array the count stays 0 from the reset, and the array keeps
                    ' its single blank element. Example: three errors give a count of 3, a ReDim
                    ' to upper bound 2, and the loop copies indices 0 to 2 into descripcion.
                    If confirmarDefinitivoReturn.arrayErrores IsNot Nothing Then g1iRespuestaCTGErrorItemCantidad = confirmarDefinitivoReturn.arrayErrores.Length
                    If g1iRespuestaCTGErrorItemCantidad - 1 >= 0 Then
                        ReDim ag1RespuestaCTGErrores(g1iRespuestaCTGErrorItemCantidad - 1)
                        Dim i As Integer
                        For i = 0 To g1iRespuestaCTGErrorItemCantidad - 1
                            ag1RespuestaCTGErrores(i).descripcion = confirmarDefinitivoReturn.arrayErrores(i)
                        Next i
                    End If
                Catch wse As System.Web.Services.Protocols.SoapException
                    ' A SOAP fault stores its message and its code (an XmlQualifiedName converted
                    ' to text) in gstrErrorMensaje and gstrErrorCodigo. iUltimoNumeroError is not
                    ' set here and stays 0 from the reset, which tells this case apart from the
                    ' general Catch below.
                    blnResultado = False
                    gstrErrorMensaje = wse.Message
                    gstrErrorCodigo = wse.Code.ToString
                    strUltimoMensajeError = wse.Message
                Catch ex As Exception
                    ' Any other exception, including network failures, is recorded as error 7 with
                    ' its message.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 7
                    blnResultado = False
                End Try
' Target of the jump taken for a Nothing reply in the test branch; control then falls through to
' o1.
o2:
            End If

        Else

            'Defino la Autorización
            Dim gAuth As WSAFIPFE.g2AFIP.authType
            ' Production branch: the same sequence as the test branch, built on the g2AFIP types
            ' and g2DireccionServicioURL.
            gAuth = New WSAFIPFE.g2AFIP.authType
            Try
                gAuth.cuitRepresentado = strCUITRepresentado
                gAuth.token = gtoken
                gAuth.sign = gsign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                blnResultado = False
            End Try

            If blnResultado = True Then
                Try
                    Dim confirmarDefinitivoRequest As WSAFIPFE.g2AFIP.confirmarDefinitivoRequestType
                    confirmarDefinitivoRequest = New WSAFIPFE.g2AFIP.confirmarDefinitivoRequestType
                    Dim confirmarDefinitivoConsulta As WSAFIPFE.g2AFIP.datosConfirmarDefinitivoType
                    confirmarDefinitivoConsulta = New WSAFIPFE.g2AFIP.datosConfirmarDefinitivoType
                    Dim confirmarDefinitivoReturn As WSAFIPFE.g2AFIP.confirmarDefinitivoReturnType
                    Dim CTGService As WSAFIPFE.g2AFIP.CTGService_v30
                    CTGService = New WSAFIPFE.g2AFIP.CTGService_v30
                    ' The production address is a separate field from the test address, so both
                    ' must be set correctly for their respective modes.
                    CTGService.Url = g2DireccionServicioURL
                    If ProxyUserName = "" Then
                    Else
                        CTGService.Proxy = proxydatos()
                    End If

                    'ahora el llamado al webservice
                    confirmarDefinitivoRequest.auth = gAuth

                    'ahora los parametros del llamado
                    confirmarDefinitivoConsulta.cartaPorte = strCartaPorte
                    confirmarDefinitivoConsulta.ctg = strCTG
                    confirmarDefinitivoConsulta.codigoCosecha = ccodigoCosecha
                    If Trim(ccodigoEspecie) = "" Then
                        confirmarDefinitivoConsulta.especie = 0
                        confirmarDefinitivoConsulta.especieSpecified = False
                    Else
                        confirmarDefinitivoConsulta.especie = ccodigoEspecie
                        confirmarDefinitivoConsulta.especieSpecified = True
                    End If
                    If Trim(cPesoNeto) = "" Then
                        confirmarDefinitivoConsulta.pesoNeto = 0
                        confirmarDefinitivoConsulta.pesoNetoSpecified = False
                    Else
                        confirmarDefinitivoConsulta.pesoNeto = cPesoNeto
                        confirmarDefinitivoConsulta.pesoNetoSpecified = True
                    End If

                    confirmarDefinitivoRequest.datosConfirmarDefinitivo = confirmarDefinitivoConsulta

                    If Not ArchivoXMLEnviado = "" Then
                        Dim objStreamWriter As StreamWriter
                        Try
                            Dim s As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFE.g2AFIP.confirmarDefinitivoRequestType))
                            objStreamWriter = New StreamWriter(ArchivoXMLEnviado)
                            s.Serialize(objStreamWriter, confirmarDefinitivoRequest)
                            objStreamWriter.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If
                    'ahora la llamada al webservice

                    confirmarDefinitivoReturn = CTGService.confirmarDefinitivo(confirmarDefinitivoRequest)

                    'Grabo la respuesta recibida en XML...
                    If confirmarDefinitivoReturn Is Nothing Then
                        blnResultado = False
                        iUltimoNumeroError = 101
                        strUltimoMensajeError = "sin respuesta"
                        ' Here the jump goes straight to o1, the common exit shared with the test
                        ' branch.
                        GoTo o1
                    ElseIf Not ArchivoXMLRecibido = "" Then
                        Dim objStreamWriter As StreamWriter
                        Try
                            Dim s As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFE.g2AFIP.confirmarDefinitivoReturnType))
                            objStreamWriter = New StreamWriter(ArchivoXMLRecibido)
                            s.Serialize(objStreamWriter, confirmarDefinitivoReturn)
                            objStreamWriter.Close()
                        Catch ex As Exception
                            If objStreamWriter IsNot Nothing Then objStreamWriter.Close()
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    'ahora las respuestas, que estan guardadas dentro de confirmarDefinitivoReturnType
                    If confirmarDefinitivoReturn Is Nothing Then
                        blnResultado = False
                    Else
                        g1strRespuestaCTGObservacion = confirmarDefinitivoReturn.detalle
                    End If
                    ' Same counting as in the test branch: the error array is sized to the reply's
                    ' error count, and the array is only re-dimensioned when at least one error
                    ' came back.
                    If confirmarDefinitivoReturn.arrayErrores IsNot Nothing Then g1iRespuestaCTGErrorItemCantidad = confirmarDefinitivoReturn.arrayErrores.Length
                    If g1iRespuestaCTGErrorItemCantidad - 1 >= 0 Then
                        ReDim ag1RespuestaCTGErrores(g1iRespuestaCTGErrorItemCantidad - 1)
                        Dim i As Integer
                        For i = 0 To g1iRespuestaCTGErrorItemCantidad - 1
                            ag1RespuestaCTGErrores(i).descripcion = confirmarDefinitivoReturn.arrayErrores(i)
                        Next i
                    End If
                Catch wse As System.Web.Services.Protocols.SoapException
                    ' Fault handling matches the test branch: the message and code are kept, the
                    ' number stays 0, and the result becomes False.
                    blnResultado = False
                    gstrErrorMensaje = wse.Message
                    gstrErrorCodigo = wse.Code.ToString
                    strUltimoMensajeError = wse.Message
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 7
                    blnResultado = False
                End Try
            End If
        End If
o1:
        ' Every exit path, including both GoTo jumps, passes through o1, so g1ccNoEspecificar is
        ' cleared after each call whatever the result.
        g1ccNoEspecificar = Nothing
        Return blnResultado

    End Function


    ''' <summary>
    ''' Same flow as the g2 function, but against the v40 service. Test mode uses the
    ''' WSAFIPFEC.G4Test types with g4DireccionServicioTestURL; production uses WSAFIPFE.g4AFIP with
    ''' g4DireccionServicioURL. It writes the same shared response and error fields, so callers read
    ''' the outcome the same way for either version.
    ''' </summary>
    Public Function g4ConfirmarCTGDefinitivamente(ByVal strCUITRepresentado As String, ByVal strCartaPorte As String, _
                                                  ByVal strCTG As String, ByVal ccodigoCosecha As String, _
                                                  ByVal ccodigoEspecie As String, ByVal cPesoNeto As String) As Boolean
        Dim blnResultado As Boolean = True
        ' Clears the same shared fields as the g2 function, so a caller switching between versions
        ' never sees results mixed from both.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0
        g1strRespuestaCTGObservacion = ""
        g1lRespuestaCTGCartaPorte = 0
        g1lRespuestaCTGCodigoOperacion = 0
        g1lRespuestaCTG = 0
        g1strRespuestaCTGFecha = ""
        g1strRespuestaCTGFechaEmision = ""
        g1strRespuestaCTGVigenciaDesde = ""
        g1strRespuestaCTGVigenciaHasta = ""
        g1iRespuestaCTGControlItemCantidad = 0
        g1iRespuestaCTGErrorItemCantidad = 0
        ReDim ag1RespuestaCTGControles(0)
        ReDim ag1RespuestaCTGErrores(0)

        ' Test mode takes its types from a different root namespace than production in this
        ' function, so changes to one proxy set must be repeated in the other.
        If Modo = modoFiscal.Test Then
            'Defino la Autorización
            Dim gAuth As WSAFIPFEC.G4Test.authType
            gAuth = New WSAFIPFEC.G4Test.authType
            ' Auth failures are again error 55 and prevent the call.
            Try
                gAuth.cuitRepresentado = strCUITRepresentado
                gAuth.token = gtoken
                gAuth.sign = gsign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                blnResultado = False
            End Try

            If blnResultado = True Then
                Try
                    Dim confirmarDefinitivoRequest As WSAFIPFEC.G4Test.confirmarDefinitivoRequestType
                    confirmarDefinitivoRequest = New WSAFIPFEC.G4Test.confirmarDefinitivoRequestType
                    Dim confirmarDefinitivoConsulta As WSAFIPFEC.G4Test.datosConfirmarDefinitivoType
                    confirmarDefinitivoConsulta = New WSAFIPFEC.G4Test.datosConfirmarDefinitivoType
                    Dim CTGService As WSAFIPFEC.G4Test.CTGService_v40
                    CTGService = New WSAFIPFEC.G4Test.CTGService_v40
                    ' The v40 test address is used only here; the production branch reads
                    ' g4DireccionServicioURL.
                    CTGService.Url = g4DireccionServicioTestURL
                    If ProxyUserName = "" Then
                    Else
                        CTGService.Proxy = proxydatos()
                    End If

                    'ahora el llamado al webservice
                    confirmarDefinitivoRequest.auth = gAuth

                    'ahora los parametros del llamado
                    confirmarDefinitivoConsulta.cartaPorte = strCartaPorte
                    confirmarDefinitivoConsulta.ctg = strCTG
                    confirmarDefinitivoConsulta.codigoCosecha = ccodigoCosecha
                    ' Blank especie and peso neto are omitted through their Specified flags,
                    ' exactly as in the v30 request.
                    If Trim(ccodigoEspecie) = "" Then
                        confirmarDefinitivoConsulta.especie = 0
                        confirmarDefinitivoConsulta.especieSpecified = False
                    Else
                        confirmarDefinitivoConsulta.especie = ccodigoEspecie
                        confirmarDefinitivoConsulta.especieSpecified = True
                    End If
                    If Trim(cPesoNeto) = "" Then
                        confirmarDefinitivoConsulta.pesoNeto = 0
                        confirmarDefinitivoConsulta.pesoNetoSpecified = False
                    Else
                        confirmarDefinitivoConsulta.pesoNeto = cPesoNeto
                        confirmarDefinitivoConsulta.pesoNetoSpecified = True
                    End If

                    confirmarDefinitivoRequest.datosConfirmarDefinitivo = confirmarDefinitivoConsulta

                    ' The request file is optional and overwritten on each call; a write failure
                    ' is reported only through strArchivoXMLError.
                    If Not ArchivoXMLEnviado = "" Then
                        Dim objStreamWriter As StreamWriter
                        Try
                            Dim s As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFEC.G4Test.confirmarDefinitivoRequestType))
                            objStreamWriter = New StreamWriter(ArchivoXMLEnviado)
                            s.Serialize(objStreamWriter, confirmarDefinitivoRequest)
                            objStreamWriter.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If
                    'ahora la llamada al webservice
                    'ahora las respuestas, que estan guardadas dentro de confirmarDefinitivoReturn

                    Dim confirmarDefinitivoReturn As WSAFIPFEC.G4Test.confirmarDefinitivoReturnType

                    ' Faults and transport failures from this call are caught below with the same
                    ' codes as the g2 function: 0 for a SOAP fault and 7 for anything else.
                    confirmarDefinitivoReturn = CTGService.confirmarDefinitivo(confirmarDefinitivoRequest)

                    'Grabo la respuesta recibida en XML...
                    If confirmarDefinitivoReturn Is Nothing Then
                        ' A missing reply gives error 101 and skips straight to o2, so no response
                        ' file is written and no fields are copied.
                        blnResultado = False
                        iUltimoNumeroError = 101
                        strUltimoMensajeError = "sin respuesta"
                        GoTo o2
                    ElseIf Not ArchivoXMLRecibido = "" Then
                        Dim objStreamWriter As StreamWriter
                        Try
                            Dim s As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFEC.G4Test.confirmarDefinitivoReturnType))
                            objStreamWriter = New StreamWriter(ArchivoXMLRecibido)
                            s.Serialize(objStreamWriter, confirmarDefinitivoReturn)
                            objStreamWriter.Close()
                        Catch ex As Exception
                            If objStreamWriter IsNot Nothing Then objStreamWriter.Close()
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    If confirmarDefinitivoReturn Is Nothing Then
                        blnResultado = False
                    Else
                        g1strRespuestaCTGObservacion = confirmarDefinitivoReturn.detalle
                    End If
                    ' The error count comes from the reply's array length; the error array is only
                    ' resized when the count is at least 1.
                    If confirmarDefinitivoReturn.arrayErrores IsNot Nothing Then g1iRespuestaCTGErrorItemCantidad = confirmarDefinitivoReturn.arrayErrores.Length
                    If g1iRespuestaCTGErrorItemCantidad - 1 >= 0 Then
                        ReDim ag1RespuestaCTGErrores(g1iRespuestaCTGErrorItemCantidad - 1)
                        Dim i As Integer
                        For i = 0 To g1iRespuestaCTGErrorItemCantidad - 1
                            ag1RespuestaCTGErrores(i).descripcion = confirmarDefinitivoReturn.arrayErrores(i)
                        Next i
                    End If
                Catch wse As System.Web.Services.Protocols.SoapException
                    ' The SOAP fault code and message go to gstrErrorCodigo and gstrErrorMensaje,
                    ' and iUltimoNumeroError keeps 0.
                    blnResultado = False
                    gstrErrorMensaje = wse.Message
                    gstrErrorCodigo = wse.Code.ToString
                    strUltimoMensajeError = wse.Message
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 7
                    blnResultado = False
                End Try
' Landing point for the Nothing-reply jump in the v40 test branch; execution continues to o1.
o2:
            End If

        Else

            'Defino la Autorización
            Dim gAuth As WSAFIPFE.g4AFIP.authType
            ' Production branch of the v40 version, using the g4AFIP types.
            gAuth = New WSAFIPFE.g4AFIP.authType
            Try
                gAuth.cuitRepresentado = strCUITRepresentado
                gAuth.token = gtoken
                gAuth.sign = gsign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                blnResultado = False
            End Try

            If blnResultado = True Then
                Try
                    Dim confirmarDefinitivoRequest As WSAFIPFE.g4AFIP.confirmarDefinitivoRequestType
                    confirmarDefinitivoRequest = New WSAFIPFE.g4AFIP.confirmarDefinitivoRequestType
                    Dim confirmarDefinitivoConsulta As WSAFIPFE.g4AFIP.datosConfirmarDefinitivoType
                    confirmarDefinitivoConsulta = New WSAFIPFE.g4AFIP.datosConfirmarDefinitivoType
                    Dim confirmarDefinitivoReturn As WSAFIPFE.g4AFIP.confirmarDefinitivoReturnType
                    Dim CTGService As WSAFIPFE.g4AFIP.CTGService_v40
                    CTGService = New WSAFIPFE.g4AFIP.CTGService_v40
                    CTGService.Url = g4DireccionServicioURL
                    If ProxyUserName = "" Then
                    Else
                        ' The proxy is attached only when a proxy user name is configured.
                        CTGService.Proxy = proxydatos()
                    End If

                    'ahora el llamado al webservice
                    confirmarDefinitivoRequest.auth = gAuth

                    'ahora los parametros del llamado
                    confirmarDefinitivoConsulta.cartaPorte = strCartaPorte
                    confirmarDefinitivoConsulta.ctg = strCTG
                    confirmarDefinitivoConsulta.codigoCosecha = ccodigoCosecha
                    If Trim(ccodigoEspecie) = "" Then
                        confirmarDefinitivoConsulta.especie = 0
                        confirmarDefinitivoConsulta.especieSpecified = False
                    Else
                        confirmarDefinitivoConsulta.especie = ccodigoEspecie
                        confirmarDefinitivoConsulta.especieSpecified = True
                    End If
                    ' An empty peso neto is sent as absent; any other text is assigned and flagged
                    ' as specified.
                    If Trim(cPesoNeto) = "" Then
                        confirmarDefinitivoConsulta.pesoNeto = 0
                        confirmarDefinitivoConsulta.pesoNetoSpecified = False
                    Else
                        confirmarDefinitivoConsulta.pesoNeto = cPesoNeto
                        confirmarDefinitivoConsulta.pesoNetoSpecified = True
                    End If

                    confirmarDefinitivoRequest.datosConfirmarDefinitivo = confirmarDefinitivoConsulta

                    ' As in the other branches, a failed request file does not stop the web
                    ' service call.
                    If Not ArchivoXMLEnviado = "" Then
                        Dim objStreamWriter As StreamWriter
                        Try
                            Dim s As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFE.g4AFIP.confirmarDefinitivoRequestType))
                            objStreamWriter = New StreamWriter(ArchivoXMLEnviado)
                            s.Serialize(objStreamWriter, confirmarDefinitivoRequest)
                            objStreamWriter.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If
                    'ahora la llamada al webservice

                    confirmarDefinitivoReturn = CTGService.confirmarDefinitivo(confirmarDefinitivoRequest)

                    'Grabo la respuesta recibida en XML...
                    If confirmarDefinitivoReturn Is Nothing Then
                        ' Failure 101 for a Nothing reply; the GoTo skips the response handling
                        ' and goes to the common exit.
                        blnResultado = False
                        iUltimoNumeroError = 101
                        strUltimoMensajeError = "sin respuesta"
                        GoTo o1
                    ElseIf Not ArchivoXMLRecibido = "" Then
                        Dim objStreamWriter As StreamWriter
                        Try
                            Dim s As New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFE.g4AFIP.confirmarDefinitivoReturnType))
                            objStreamWriter = New StreamWriter(ArchivoXMLRecibido)
                            s.Serialize(objStreamWriter, confirmarDefinitivoReturn)
                            objStreamWriter.Close()
                        Catch ex As Exception
                            If objStreamWriter IsNot Nothing Then objStreamWriter.Close()
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    'ahora las respuestas, que estan guardadas dentro de confirmarDefinitivoReturnType
                    If confirmarDefinitivoReturn Is Nothing Then
                        blnResultado = False
                    Else
                        g1strRespuestaCTGObservacion = confirmarDefinitivoReturn.detalle
                    End If
                    ' Only the detail and the error descriptions are copied; the remaining
                    ' response fields stay cleared.
                    If confirmarDefinitivoReturn.arrayErrores IsNot Nothing Then g1iRespuestaCTGErrorItemCantidad = confirmarDefinitivoReturn.arrayErrores.Length
                    If g1iRespuestaCTGErrorItemCantidad - 1 >= 0 Then
                        ReDim ag1RespuestaCTGErrores(g1iRespuestaCTGErrorItemCantidad - 1)
                        Dim i As Integer
                        For i = 0 To g1iRespuestaCTGErrorItemCantidad - 1
                            ag1RespuestaCTGErrores(i).descripcion = confirmarDefinitivoReturn.arrayErrores(i)
                        Next i
                    End If
                Catch wse As System.Web.Services.Protocols.SoapException
                    ' SOAP faults in production are recorded the same way as in test mode.
                    blnResultado = False
                    gstrErrorMensaje = wse.Message
                    gstrErrorCodigo = wse.Code.ToString
                    strUltimoMensajeError = wse.Message
                Catch ex As Exception
                    ' Any other failure becomes error 7 and returns False.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 7
                    blnResultado = False
                End Try
            End If
        End If
o1:
        ' Reached by every path of the g4 function, so this field is cleared after each call, just
        ' as in the g2 function.
        g1ccNoEspecificar = Nothing
        Return blnResultado

    End Function

End Class
