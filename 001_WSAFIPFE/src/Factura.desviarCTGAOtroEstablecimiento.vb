' Sends a request to a remote CTG web service to divert an existing CTG and carta de porte to
' another establishment, and records the outcome in fields shared by the rest of the partial class
' Factura. g1desviarCTGAOtroEstablecimiento is the entry point: it reads g1Version and either
' hands off to the g2 or g4 variant or runs the older service inline. Every path first resets the
' shared response and error fields. Each path then picks the test or production proxy and URL from
' Modo, optionally writes the request and response XML to files, and fills the response fields.
' The caller reads those fields after a True or False return.
Imports System.Security.Cryptography.X509Certificates
Imports System.Web
Imports System.IO

Partial Public Class Factura
    ''' <summary>
    ''' Returns True only when the authentication data could be built, the service answered, the
    ''' answer carried datosResponse, and no exception was raised. Every other outcome returns False
    ''' and leaves details in strUltimoMensajeError, iUltimoNumeroError or gstrErrorMensaje.
    ''' </summary>
    Public Function g1desviarCTGAOtroEstablecimiento(ByVal strCUITReprentado As String, ByVal strCartaPorte As String, ByVal strCTG As String, ByVal nCodigoLocalidad As Integer, ByVal strCodigoEstablecimiento As String) As Boolean
        ' Version 1 goes to the g2 variant with zero kilometres to travel, and version 4 goes to
        ' the g4 variant with zero and an empty string. Those calls return at once, so the resets
        ' and the g1ccNoEspecificar clearing below apply only to the inline path used by any other
        ' version.
        If g1Version = 1 Then
            Return g2desviarCTGAOtroEstablecimiento(strCUITReprentado, strCartaPorte, strCTG, nCodigoLocalidad, strCodigoEstablecimiento, 0)
        ElseIf g1Version = 4 Then
            Return g4desviarCTGAOtroEstablecimiento(strCUITReprentado, strCartaPorte, strCTG, nCodigoLocalidad, strCodigoEstablecimiento, 0, "")
        Else
            ' The single success flag. Any step that fails sets it to False, and the later steps
            ' check it or skip themselves.
            Dim blnValores As Boolean = True
            ' Clears results left by an earlier call on this instance, so a caller never sees
            ' stale data after a failure. The date, validity and control fields are only reset
            ' here; this operation never fills them.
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
            g1iRespuestaCTGErrorItemCantidad = 0
            ' ReDim (0) leaves each array with one default element rather than empty. The matching
            ' count fields, set to 0 above, are what tell the caller how many entries are real.
            ReDim ag1RespuestaCTGControles(0)
            ReDim ag1RespuestaCTGErrores(0)
            ' Test mode uses the test-namespace proxy types and g1DireccionServicioTestURL. The
            ' Else branch repeats the same steps with the production types and URL.
            If Modo = modoFiscal.Test Then
                Dim oAuth As New g1AFIPTest.authType
                ' Only the CUIT conversion can fail here. For example, CLng("") or CLng("abc")
                ' throws, which records error 55 and skips the service call entirely.
                Try
                    oAuth.cuitRepresentado = CLng(strCUITReprentado)
                    oAuth.token = gtoken
                    oAuth.sign = gsign
                Catch ex As Exception
                    iUltimoNumeroError = 55
                    strUltimoMensajeError = ex.Message
                    blnValores = False
                End Try
                If blnValores = True Then
                    Try
                        Dim oDE As New g1AFIPTest.desviarCTGAOtroEstablecimientoRequestType
                        Dim oDTD As New g1AFIPTest.datosDesviarCTGType
                        Dim w As New g1AFIPTest.CTGService_v11
                        w.Url = g1DireccionServicioTestURL
                        ' A proxy is attached only when ProxyUserName is non-empty. Otherwise the
                        ' web service client keeps its default connection settings.
                        If ProxyUserName = "" Then

                        Else
                            w.Proxy = proxydatos()
                        End If

                        oDE.auth = oAuth
                        ' These CLng conversions sit inside the outer Try. A non-numeric
                        ' establishment, carta de porte or CTG string therefore ends in the
                        ' generic handler with error 7, not error 55.
                        oDE.establecimiento = CLng(strCodigoEstablecimiento)
                        oDTD.codigoLocalidadDestino = nCodigoLocalidad
                        oDTD.cartaPorte = CLng(strCartaPorte)
                        oDTD.ctg = CLng(strCTG)
                        oDE.datosDesviarCTG = oDTD
                        ' Optional trace of the outgoing request. The file is overwritten, and any
                        ' file or serialization failure goes only to strArchivoXMLError without
                        ' changing the return value.
                        If ArchivoXMLEnviado <> "" Then
                            Try
                                Dim xmlserializer As Serialization.XmlSerializer = New Serialization.XmlSerializer(GetType(g1AFIPTest.desviarCTGAOtroEstablecimientoRequestType))
                                Dim file1 As StreamWriter = New StreamWriter(ArchivoXMLEnviado)
                                xmlserializer.Serialize(file1, oDE)
                                file1.Close()
                            Catch doc_ex As Exception
                                strArchivoXMLError = doc_ex.Message
                            End Try
                        End If

                        ' The actual remote call. SOAP faults and transport errors raised here are
                        ' caught by the handlers at the end of this Try.
                        Dim oRD As g1AFIPTest.operacionCTGReturnType = w.desviarCTGAOtroEstablecimiento(oDE)
                        ' A null reply is treated as a failure with code 101, and nothing else
                        ' from the response is read.
                        If oRD Is Nothing Then
                            blnValores = False
                            iUltimoNumeroError = 101
                            strUltimoMensajeError = "sin respuesta"
                        Else
                            ' Writes the reply as received, before any field is extracted, so the
                            ' file exists even if the extraction below throws.
                            If ArchivoXMLRecibido <> "" Then
                                Try
                                    Dim xmlserializer As Serialization.XmlSerializer = New Serialization.XmlSerializer(GetType(g1AFIPTest.operacionCTGReturnType))
                                    Dim file1 As StreamWriter = New StreamWriter(ArchivoXMLRecibido)
                                    xmlserializer.Serialize(file1, oRD)
                                    file1.Close()
                                Catch doc_ex As Exception
                                    strArchivoXMLError = doc_ex.Message
                                End Try
                            End If
                            ' A reply without datosResponse still returns False, but the error
                            ' list below is collected anyway, so the caller can read why the
                            ' service refused.
                            If oRD.datosResponse Is Nothing Then
                                blnValores = False
                            Else
                                ' Each value is converted through its string form into a Long. A
                                ' value that cannot be parsed throws and lands in the generic
                                ' handler with error 7.
                                g1lRespuestaCTGCartaPorte = CLng(oRD.datosResponse.cartaPorte.ToString)
                                g1lRespuestaCTG = CLng(oRD.datosResponse.ctg.ToString)
                                g1lRespuestaCTGCodigoOperacion = CLng(oRD.datosResponse.codigoOperacion.ToString)
                                g1strRespuestaCTGFecha = oRD.datosResponse.fechaHora
                            End If
                            ' The count stays 0 when the service sends no error array.
                            If oRD.arrayErrores IsNot Nothing Then g1iRespuestaCTGErrorItemCantidad = oRD.arrayErrores.Length
                            ' For example, three errors give i1 = 2, and ReDim (2) creates slots 0
                            ' to 2 for the loop. With no errors, i1 is -1 and the one-element
                            ' array from the reset is kept.
                            Dim i1 = g1iRespuestaCTGErrorItemCantidad - 1
                            If i1 >= 0 Then
                                ReDim ag1RespuestaCTGErrores(i1)
                                For i As Integer = 0 To g1iRespuestaCTGErrorItemCantidad - 1
                                    ag1RespuestaCTGErrores(i).descripcion = oRD.arrayErrores(i)
                                Next
                            End If

                        End If
                    Catch soapEx As System.Web.Services.Protocols.SoapException
                        ' SOAP faults store the fault message and code in the gstrError fields.
                        ' iUltimoNumeroError is left at 0, which tells callers this case apart
                        ' from local failures.
                        blnValores = False
                        Me.gstrErrorMensaje = soapEx.Message
                        Me.gstrErrorCodigo = soapEx.Code.ToString
                        strUltimoMensajeError = soapEx.Message
                    Catch ex As Exception
                        ' Catches conversion, network and other local failures under the fixed
                        ' code 7.
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 7
                        blnValores = False
                    End Try
                End If
            Else
                ' Production branch. It differs from the test branch only in the g1AFIP types and
                ' g1DireccionServicioURL.
                Dim oAuth As New g1AFIP.authType
                Try
                    oAuth.cuitRepresentado = CLng(strCUITReprentado)
                    oAuth.token = gtoken
                    oAuth.sign = gsign
                Catch ex As Exception
                    iUltimoNumeroError = 55
                    strUltimoMensajeError = ex.Message
                    blnValores = False
                End Try
                If blnValores = True Then
                    Try
                        Dim oDE As New g1AFIP.desviarCTGAOtroEstablecimientoRequestType
                        Dim oDTD As New g1AFIP.datosDesviarCTGType
                        Dim w As New g1AFIP.CTGService_v11
                        ' The production endpoint comes from g1DireccionServicioURL. The test
                        ' branch uses its own field instead.
                        w.Url = g1DireccionServicioURL
                        If ProxyUserName = "" Then

                        Else
                            w.Proxy = proxydatos()
                        End If
                        oDE.auth = oAuth
                        oDE.establecimiento = CLng(strCodigoEstablecimiento)
                        oDTD.codigoLocalidadDestino = nCodigoLocalidad
                        oDTD.cartaPorte = CLng(strCartaPorte)
                        oDTD.ctg = CLng(strCTG)
                        oDE.datosDesviarCTG = oDTD
                        If ArchivoXMLEnviado <> "" Then
                            Try
                                Dim xmlserializer As Serialization.XmlSerializer = New Serialization.XmlSerializer(GetType(g1AFIP.desviarCTGAOtroEstablecimientoRequestType))
                                Dim file1 As StreamWriter = New StreamWriter(ArchivoXMLEnviado)
                                xmlserializer.Serialize(file1, oDE)
                                file1.Close()
                            Catch doc_ex As Exception
                                strArchivoXMLError = doc_ex.Message
                            End Try
                        End If
                        ' Same remote operation as the test branch, with identical handling of a
                        ' null reply.
                        Dim oRD As g1AFIP.operacionCTGReturnType = w.desviarCTGAOtroEstablecimiento(oDE)
                        If oRD Is Nothing Then
                            blnValores = False
                            iUltimoNumeroError = 101
                            strUltimoMensajeError = "sin respuesta"
                        Else
                            If ArchivoXMLRecibido <> "" Then
                                Try
                                    Dim xmlserializer As Serialization.XmlSerializer = New Serialization.XmlSerializer(GetType(g1AFIP.operacionCTGReturnType))
                                    Dim file1 As StreamWriter = New StreamWriter(ArchivoXMLRecibido)
                                    xmlserializer.Serialize(file1, oRD)
                                    file1.Close()
                                Catch doc_ex As Exception
                                    strArchivoXMLError = doc_ex.Message
                                End Try
                            End If
                            ' A missing datosResponse gives False while still gathering the error
                            ' list.
                            If oRD.datosResponse Is Nothing Then
                                blnValores = False
                            Else
                                g1lRespuestaCTGCartaPorte = CLng(oRD.datosResponse.cartaPorte.ToString)
                                g1lRespuestaCTG = CLng(oRD.datosResponse.ctg.ToString)
                                g1lRespuestaCTGCodigoOperacion = CLng(oRD.datosResponse.codigoOperacion.ToString)
                                g1strRespuestaCTGFecha = oRD.datosResponse.fechaHora
                            End If
                            If oRD.arrayErrores IsNot Nothing Then g1iRespuestaCTGErrorItemCantidad = oRD.arrayErrores.Length
                            Dim i1 = g1iRespuestaCTGErrorItemCantidad - 1
                            If i1 >= 0 Then
                                ' Resizes to exactly the number of returned errors before copying
                                ' each description.
                                ReDim ag1RespuestaCTGErrores(i1)
                                For i As Integer = 0 To g1iRespuestaCTGErrorItemCantidad - 1
                                    ag1RespuestaCTGErrores(i).descripcion = oRD.arrayErrores(i)
                                Next
                            End If
                        End If
                    Catch soapEx As System.Web.Services.Protocols.SoapException
                        ' Handled the same way as SOAP faults in the test branch.
                        blnValores = False
                        Me.gstrErrorMensaje = soapEx.Message
                        Me.gstrErrorCodigo = soapEx.Code.ToString
                        strUltimoMensajeError = soapEx.Message
                    Catch ex As Exception
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 7
                        blnValores = False
                    End Try
                End If
            End If
            ' Cleared on every exit from the inline path, whether it succeeded or failed.
            g1ccNoEspecificar = Nothing
            ' The shared fields set above carry the details; this value is only the overall
            ' success.
            Return blnValores
        End If
    End Function
    ''' <summary>
    ''' Same operation against the g2 service classes. It adds nKmARecorrer to the request, and the
    ''' reply is stored in the same g1-prefixed fields that the g1 path uses.
    ''' g1desviarCTGAOtroEstablecimiento calls it with 0 when g1Version is 1.
    ''' </summary>
    Public Function g2desviarCTGAOtroEstablecimiento(ByVal strCUITReprentado As String, ByVal strCartaPorte As String, ByVal strCTG As String, ByVal nCodigoLocalidad As Integer, ByVal strCodigoEstablecimiento As String, ByVal nKmARecorrer As Integer) As Boolean
        ' Same reset of shared results as the g1 path, so either entry leaves the fields in the
        ' same starting state.
        Dim blnValores As Boolean = True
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
        g1iRespuestaCTGErrorItemCantidad = 0
        ReDim ag1RespuestaCTGControles(0)
        ReDim ag1RespuestaCTGErrores(0)
        ' The choice between test and production proxies and URLs works exactly as in
        ' g1desviarCTGAOtroEstablecimiento.
        If Modo = modoFiscal.Test Then
            Dim oAuth As New g2AFIPTest.authType
            Try
                oAuth.cuitRepresentado = CLng(strCUITReprentado)
                oAuth.token = gtoken
                oAuth.sign = gsign
            Catch ex As Exception
                ' Only a CUIT that cannot be converted reaches this code 55 branch.
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                blnValores = False
            End Try
            If blnValores = True Then
                Try
                    Dim oDE As New g2AFIPTest.desviarCTGAOtroEstablecimientoRequestType
                    Dim oDTD As New g2AFIPTest.datosDesviarCTGType
                    Dim w As New g2AFIPTest.CTGService_v30
                    w.Url = g2DireccionServicioTestURL
                    If ProxyUserName = "" Then

                    Else
                        w.Proxy = proxydatos()
                    End If

                    oDE.auth = oAuth
                    oDE.establecimiento = CLng(strCodigoEstablecimiento)
                    oDTD.codigoLocalidadDestino = nCodigoLocalidad
                    oDTD.cartaPorte = CLng(strCartaPorte)
                    oDTD.ctg = CLng(strCTG)
                    ' CUInt rejects negative values. For example, nKmARecorrer = -1 raises an
                    ' OverflowException, which the generic handler turns into error 7 and a False
                    ' return before any request is sent.
                    oDTD.kmARecorrer = CUInt(nKmARecorrer)
                    oDE.datosDesviarCTG = oDTD
                    ' The request trace is written after kmARecorrer is set, so the file shows the
                    ' full payload that was sent.
                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim xmlserializer As Serialization.XmlSerializer = New Serialization.XmlSerializer(GetType(g2AFIPTest.desviarCTGAOtroEstablecimientoRequestType))
                            Dim file1 As StreamWriter = New StreamWriter(ArchivoXMLEnviado)
                            xmlserializer.Serialize(file1, oDE)
                            file1.Close()
                        Catch doc_ex As Exception
                            strArchivoXMLError = doc_ex.Message
                        End Try
                    End If

                    ' Calls the test endpoint. A null reply sets code 101.
                    Dim oRD As g2AFIPTest.operacionCTGReturnType = w.desviarCTGAOtroEstablecimiento(oDE)
                    If oRD Is Nothing Then
                        blnValores = False
                        iUltimoNumeroError = 101
                        strUltimoMensajeError = "sin respuesta"
                    Else
                        If ArchivoXMLRecibido <> "" Then
                            Try
                                Dim xmlserializer As Serialization.XmlSerializer = New Serialization.XmlSerializer(GetType(g2AFIPTest.operacionCTGReturnType))
                                Dim file1 As StreamWriter = New StreamWriter(ArchivoXMLRecibido)
                                xmlserializer.Serialize(file1, oRD)
                                file1.Close()
                            Catch doc_ex As Exception
                                strArchivoXMLError = doc_ex.Message
                            End Try
                        End If
                        ' Missing response data gives False, but any error descriptions are still
                        ' copied.
                        If oRD.datosResponse Is Nothing Then
                            blnValores = False
                        Else
                            g1lRespuestaCTGCartaPorte = CLng(oRD.datosResponse.cartaPorte.ToString)
                            g1lRespuestaCTG = CLng(oRD.datosResponse.ctg.ToString)
                            g1lRespuestaCTGCodigoOperacion = CLng(oRD.datosResponse.codigoOperacion.ToString)
                            g1strRespuestaCTGFecha = oRD.datosResponse.fechaHora
                        End If
                        ' A reply without an error array leaves the count at 0 and the arrays at
                        ' their single reset element.
                        If oRD.arrayErrores IsNot Nothing Then g1iRespuestaCTGErrorItemCantidad = oRD.arrayErrores.Length
                        Dim i1 = g1iRespuestaCTGErrorItemCantidad - 1
                        If i1 >= 0 Then
                            ReDim ag1RespuestaCTGErrores(i1)
                            For i As Integer = 0 To g1iRespuestaCTGErrorItemCantidad - 1
                                ag1RespuestaCTGErrores(i).descripcion = oRD.arrayErrores(i)
                            Next
                        End If

                    End If
                Catch soapEx As System.Web.Services.Protocols.SoapException
                    ' The SOAP fault code goes to gstrErrorCodigo as text.
                    blnValores = False
                    Me.gstrErrorMensaje = soapEx.Message
                    Me.gstrErrorCodigo = soapEx.Code.ToString
                    strUltimoMensajeError = soapEx.Message
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 7
                    blnValores = False
                End Try
            End If
        Else
            ' Production branch. It uses the g2AFIP types and g2DireccionServicioURL and otherwise
            ' mirrors the test steps.
            Dim oAuth As New g2AFIP.authType
            Try
                oAuth.cuitRepresentado = CLng(strCUITReprentado)
                oAuth.token = gtoken
                oAuth.sign = gsign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                blnValores = False
            End Try
            If blnValores = True Then
                Try
                    Dim oDE As New g2AFIP.desviarCTGAOtroEstablecimientoRequestType
                    Dim oDTD As New g2AFIP.datosDesviarCTGType
                    Dim w As New g2AFIP.CTGService_v30
                    w.Url = g2DireccionServicioURL
                    If ProxyUserName = "" Then

                    Else
                        w.Proxy = proxydatos()
                    End If
                    oDE.auth = oAuth
                    oDE.establecimiento = CLng(strCodigoEstablecimiento)
                    oDTD.codigoLocalidadDestino = nCodigoLocalidad
                    oDTD.cartaPorte = CLng(strCartaPorte)
                    oDTD.ctg = CLng(strCTG)
                    ' Same unsigned conversion as in the test branch, so negative distances fail
                    ' here too.
                    oDTD.kmARecorrer = CUInt(nKmARecorrer)
                    oDE.datosDesviarCTG = oDTD
                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim xmlserializer As Serialization.XmlSerializer = New Serialization.XmlSerializer(GetType(g2AFIP.desviarCTGAOtroEstablecimientoRequestType))
                            Dim file1 As StreamWriter = New StreamWriter(ArchivoXMLEnviado)
                            xmlserializer.Serialize(file1, oDE)
                            file1.Close()
                        Catch doc_ex As Exception
                            strArchivoXMLError = doc_ex.Message
                        End Try
                    End If
                    ' Calls the production endpoint. The reply is handled exactly as in the test
                    ' branch.
                    Dim oRD As g2AFIP.operacionCTGReturnType = w.desviarCTGAOtroEstablecimiento(oDE)
                    If oRD Is Nothing Then
                        blnValores = False
                        iUltimoNumeroError = 101
                        strUltimoMensajeError = "sin respuesta"
                    Else
                        If ArchivoXMLRecibido <> "" Then
                            Try
                                Dim xmlserializer As Serialization.XmlSerializer = New Serialization.XmlSerializer(GetType(g2AFIP.operacionCTGReturnType))
                                Dim file1 As StreamWriter = New StreamWriter(ArchivoXMLRecibido)
                                xmlserializer.Serialize(file1, oRD)
                                file1.Close()
                            Catch doc_ex As Exception
                                strArchivoXMLError = doc_ex.Message
                            End Try
                        End If
                        If oRD.datosResponse Is Nothing Then
                            blnValores = False
                        Else
                            ' These fields are only filled when datosResponse is present.
                            ' Otherwise they keep the zero and empty values set by the reset.
                            g1lRespuestaCTGCartaPorte = CLng(oRD.datosResponse.cartaPorte.ToString)
                            g1lRespuestaCTG = CLng(oRD.datosResponse.ctg.ToString)
                            g1lRespuestaCTGCodigoOperacion = CLng(oRD.datosResponse.codigoOperacion.ToString)
                            g1strRespuestaCTGFecha = oRD.datosResponse.fechaHora
                        End If
                        ' The error count comes straight from the reply array length.
                        If oRD.arrayErrores IsNot Nothing Then g1iRespuestaCTGErrorItemCantidad = oRD.arrayErrores.Length
                        Dim i1 = g1iRespuestaCTGErrorItemCantidad - 1
                        If i1 >= 0 Then
                            ReDim ag1RespuestaCTGErrores(i1)
                            For i As Integer = 0 To g1iRespuestaCTGErrorItemCantidad - 1
                                ag1RespuestaCTGErrores(i).descripcion = oRD.arrayErrores(i)
                            Next
                        End If
                    End If
                Catch soapEx As System.Web.Services.Protocols.SoapException
                    ' SOAP fault details are kept separately from the local error code, which
                    ' stays 0.
                    blnValores = False
                    Me.gstrErrorMensaje = soapEx.Message
                    Me.gstrErrorCodigo = soapEx.Code.ToString
                    strUltimoMensajeError = soapEx.Message
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 7
                    blnValores = False
                End Try
            End If
        End If
        ' Cleared whichever branch ran, mirroring the end of the g1 path.
        g1ccNoEspecificar = Nothing
        ' True only on a full reply with response data. Callers should read the error arrays even
        ' on True, since the service may return both at once.
        Return blnValores
    End Function
End Class
