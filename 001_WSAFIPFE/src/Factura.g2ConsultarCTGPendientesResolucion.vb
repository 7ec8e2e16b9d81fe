' Asks a remote CTG web service for the CTGs still pending resolution and copies the reply into
' fields of the Factura class. Modo picks either the generated test client (g2AFIPTest,
' g2DireccionServicioTestURL) or the production client (g2AFIP, g2DireccionServicioURL). Either
' way, the same steps follow: build auth from g1CTGCuitRepresentado, gtoken and gsign, optionally
' dump the request and reply as XML files, and call CTGsPendientesResolucion. The confirmed,
' granted and rejected arrays are flattened into ag1Consulta, and error strings go into
' ag1RespuestaCTGErrores. The function returns True on success; on failure it returns False and
' leaves a code and message in iUltimoNumeroError and strUltimoMensajeError.
Imports System
Imports System.IO
Imports System.IO.Path
Imports System.Security.Cryptography
Imports System.Security.Cryptography.X509Certificates
Imports System.Math

Imports System.Web
Imports System.ServiceModel

Imports Google.GData.Client
Imports Google.GData.Spreadsheets
Imports Google.GData.Extensions

Imports MySql.Data.MySqlClient

Partial Public Class Factura
      '//AFIP
      '-----------------------------------

    ' ----  Ver 7    ---

    ' Version 8
    ' --------------


    ' ver 7
    Public Function g2ConsultarCTGPendientesResolucion() As Boolean
        ' The function name is the result variable. It starts True and each failure path sets it
        ' False, and later steps test it to decide whether to go on.
        g2ConsultarCTGPendientesResolucion = True

        ' Resets every output field so nothing from an earlier call survives. ReDim (0) leaves
        ' one-element arrays, not empty ones, so callers must use the count fields rather than
        ' array lengths.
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

        ' i is the loop index; z holds "count minus one", the upper bound ReDim needs.
        Dim i As Integer
        Dim z As Integer

        ' The two branches below are mirror copies that differ only in proxy namespace and URL
        ' field, so any change to one must be repeated in the other.
        If Modo = modoFiscal.Test Then
            Dim authtest As New WSAFIPFE.g2AFIPTest.authType
            ' Filling the credentials is wrapped in its own Try. A failure here gives error 55 and
            ' stops the service from being called at all.
            Try
                authtest.cuitRepresentado = g1CTGCuitRepresentado
                authtest.token = gtoken
                authtest.sign = gsign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                g2ConsultarCTGPendientesResolucion = False
            End Try
            ' Goes on only when the credentials were filled without an exception.
            If g2ConsultarCTGPendientesResolucion = True Then
                Try
                    Dim requestCTGPendientesRes = New WSAFIPFE.g2AFIPTest.ctgsPendientesResolucionRequestType()
                    requestCTGPendientesRes.auth = authtest

                    Dim servicio As New WSAFIPFE.g2AFIPTest.CTGService_v30
                    servicio.Url = g2DireccionServicioTestURL
                    ' An empty ProxyUserName means no proxy is set and the client's default is
                    ' used; otherwise the proxy comes from proxydatos().
                    If ProxyUserName = "" Then
                    Else
                        servicio.Proxy = proxydatos()
                    End If
                    ' When ArchivoXMLEnviado holds a path, the request is serialized there before
                    ' sending, replacing any existing file. A failure only sets strArchivoXMLError
                    ' and does not change the result.
                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim serializer As New Xml.Serialization.XmlSerializer(GetType(WSAFIPFE.g2AFIPTest.ctgsPendientesResolucionRequestType))
                            Dim sw As New StreamWriter(ArchivoXMLEnviado)
                            serializer.Serialize(sw, requestCTGPendientesRes)
                            sw.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If
                    ' Synchronous SOAP call; a SOAP fault is caught below as SoapException and
                    ' anything else by the general Catch.
                    Dim respuestaCTGPendientesRes As WSAFIPFE.g2AFIPTest.CTGsPendientesResolucionReturnType = servicio.CTGsPendientesResolucion(requestCTGPendientesRes)
                    ' A reply of Nothing is error 101. Exit Try jumps past the rest of the block,
                    ' so g1CTGConsultaItemCantidad stays at the 0 set by the reset.
                    If respuestaCTGPendientesRes Is Nothing Then
                        g2ConsultarCTGPendientesResolucion = False
                        iUltimoNumeroError = 101
                        strUltimoMensajeError = "sin respuesta"
                        Exit Try
                    End If
                    ' The reply is written only after the Nothing check, so the file is produced
                    ' only for a real reply; write failures again only set strArchivoXMLError.
                    If ArchivoXMLRecibido <> "" Then
                        Try
                            Dim serializer As New Xml.Serialization.XmlSerializer(GetType(WSAFIPFE.g2AFIPTest.CTGsPendientesResolucionReturnType))
                            Dim sw As New StreamWriter(ArchivoXMLRecibido)
                            serializer.Serialize(sw, respuestaCTGPendientesRes)
                            sw.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    If respuestaCTGPendientesRes Is Nothing Then
                        g2ConsultarCTGPendientesResolucion = False
                    Else
                        ' Total rows are the sum of the three array lengths, laid out confirmed
                        ' first, then granted, then rejected. Example: 2 confirmed, 3 granted and
                        ' 1 rejected give 6 rows, at indices 0-1, 2-4 and 5.
                        g1CTGConsultaItemCantidad = respuestaCTGPendientesRes.arrayCTGsConfirmadosAResolver.Length +
                                                        respuestaCTGPendientesRes.arrayCTGsOtorgadosAResolver.Length +
                                                        respuestaCTGPendientesRes.arrayCTGsRechazadosAResolver.Length

                        ' With zero rows z is -1, and ReDim ag1Consulta(-1) yields an empty array.
                        z = g1CTGConsultaItemCantidad - 1
                        ReDim ag1Consulta(z)
                        Dim iDesplazamiento As Integer
                        iDesplazamiento = 0
                        ' For confirmed rows, fechaConfirmacionArribo is stored in fechaemision,
                        ' so what fechaemision means depends on estado.
                        For i = 0 To respuestaCTGPendientesRes.arrayCTGsConfirmadosAResolver.Length - 1
                            ag1Consulta(iDesplazamiento + i).estado = "confirmado"
                            ag1Consulta(iDesplazamiento + i).cartaporte = respuestaCTGPendientesRes.arrayCTGsConfirmadosAResolver(i).cartaPorte
                            ag1Consulta(iDesplazamiento + i).ctg = respuestaCTGPendientesRes.arrayCTGsConfirmadosAResolver(i).ctg
                            ag1Consulta(iDesplazamiento + i).fechaemision = respuestaCTGPendientesRes.arrayCTGsConfirmadosAResolver(i).fechaConfirmacionArribo
                        Next
                        ' The offset skips past the confirmed rows; with the example above it
                        ' becomes 2.
                        iDesplazamiento = respuestaCTGPendientesRes.arrayCTGsConfirmadosAResolver.Length
                        ' Granted rows also fill destino, and their fechaemision is the real
                        ' emission date.
                        For i = 0 To respuestaCTGPendientesRes.arrayCTGsOtorgadosAResolver.Length - 1
                            ag1Consulta(iDesplazamiento + i).estado = "otorgado"
                            ag1Consulta(iDesplazamiento + i).cartaporte = respuestaCTGPendientesRes.arrayCTGsOtorgadosAResolver(i).cartaPorte
                            ag1Consulta(iDesplazamiento + i).ctg = respuestaCTGPendientesRes.arrayCTGsOtorgadosAResolver(i).ctg
                            ag1Consulta(iDesplazamiento + i).destino = respuestaCTGPendientesRes.arrayCTGsOtorgadosAResolver(i).destino
                            ag1Consulta(iDesplazamiento + i).fechaemision = respuestaCTGPendientesRes.arrayCTGsOtorgadosAResolver(i).fechaEmision
                        Next
                        ' The offset now accumulates both earlier blocks; in the example 2 + 3 =
                        ' 5, where the single rejected row goes.
                        iDesplazamiento = iDesplazamiento + respuestaCTGPendientesRes.arrayCTGsOtorgadosAResolver.Length
                        ' Rejected rows fill destintario, destino, fecharechazo and observaciones.
                        ' Fields not set for a state keep their default values.
                        For i = 0 To respuestaCTGPendientesRes.arrayCTGsRechazadosAResolver.Length - 1
                            ag1Consulta(iDesplazamiento + i).estado = "rechazado"
                            ag1Consulta(iDesplazamiento + i).cartaporte = respuestaCTGPendientesRes.arrayCTGsRechazadosAResolver(i).cartaPorte
                            ag1Consulta(iDesplazamiento + i).ctg = respuestaCTGPendientesRes.arrayCTGsRechazadosAResolver(i).ctg
                            ag1Consulta(iDesplazamiento + i).destintario = respuestaCTGPendientesRes.arrayCTGsRechazadosAResolver(i).destinatario
                            ag1Consulta(iDesplazamiento + i).destino = respuestaCTGPendientesRes.arrayCTGsRechazadosAResolver(i).destino
                            ag1Consulta(iDesplazamiento + i).fecharechazo = respuestaCTGPendientesRes.arrayCTGsRechazadosAResolver(i).fechaRechazo
                            ag1Consulta(iDesplazamiento + i).observaciones = respuestaCTGPendientesRes.arrayCTGsRechazadosAResolver(i).observaciones
                        Next
                    End If

                    ' Errors are counted only when the array is present; otherwise the count stays
                    ' 0 from the reset.
                    If respuestaCTGPendientesRes.arrayErrores IsNot Nothing Then g1iRespuestaCTGErrorItemCantidad = respuestaCTGPendientesRes.arrayErrores.Length
                    z = g1iRespuestaCTGErrorItemCantidad - 1
                    ' ReDim happens only when there is at least one error. Example: 2 errors give
                    ' z = 1 and slots 0 and 1. With none, the one-element array from the reset
                    ' stays.
                    If z >= 0 Then
                        ReDim ag1RespuestaCTGErrores(z)
                        For i = 0 To g1iRespuestaCTGErrorItemCantidad - 1
                            ag1RespuestaCTGErrores(i).descripcion = respuestaCTGPendientesRes.arrayErrores(i)
                        Next
                    End If
                Catch ex As Web.Services.Protocols.SoapException
                    ' On a SOAP fault the message and code go into gstrErrorMensaje and
                    ' gstrErrorCodigo as well as strUltimoMensajeError. iUltimoNumeroError is not
                    ' set here, so it keeps the 0 from the reset.
                    g2ConsultarCTGPendientesResolucion = False
                    gstrErrorMensaje = ex.Message
                    gstrErrorCodigo = (ex.Code.ToString())
                    strUltimoMensajeError = ex.Message
                Catch ex As Exception
                    ' Any other exception, including one thrown while reading the reply arrays, is
                    ' reported as error 7.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 7
                    g2ConsultarCTGPendientesResolucion = False
                End Try
            End If
        Else
            ' Production branch: same flow using the g2AFIP proxy types.
            Dim auth As New WSAFIPFE.g2AFIP.authType
            Try
                auth.cuitRepresentado = g1CTGCuitRepresentado
                auth.token = gtoken
                auth.sign = gsign
            Catch ex As Exception
                ' Same code 55 as the test branch for a failure while filling credentials.
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                g2ConsultarCTGPendientesResolucion = False
            End Try
            If g2ConsultarCTGPendientesResolucion = True Then
                Try
                    Dim requestCTGPendientesRes = New WSAFIPFE.g2AFIP.ctgsPendientesResolucionRequestType()
                    requestCTGPendientesRes.auth = auth

                    Dim servicio As New WSAFIPFE.g2AFIP.CTGService_v30
                    ' Production uses g2DireccionServicioURL instead of the test URL.
                    servicio.Url = g2DireccionServicioURL
                    If ProxyUserName = "" Then
                    Else
                        servicio.Proxy = proxydatos()
                    End If
                    ' The request dump works as in the test branch; file errors only set
                    ' strArchivoXMLError.
                    If ArchivoXMLEnviado <> "" Then
                        Try
                            Dim serializer As New Xml.Serialization.XmlSerializer(GetType(WSAFIPFE.g2AFIP.ctgsPendientesResolucionRequestType))
                            Dim sw As New StreamWriter(ArchivoXMLEnviado)
                            serializer.Serialize(sw, requestCTGPendientesRes)
                            sw.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If
                    Dim respuestaCTGPendientesRes As WSAFIPFE.g2AFIP.CTGsPendientesResolucionReturnType = servicio.CTGsPendientesResolucion(requestCTGPendientesRes)
                    ' A missing reply is error 101 here too, and the rest of the block is skipped.
                    If respuestaCTGPendientesRes Is Nothing Then
                        g2ConsultarCTGPendientesResolucion = False
                        iUltimoNumeroError = 101
                        strUltimoMensajeError = "sin respuesta"
                        Exit Try
                    End If
                    If ArchivoXMLRecibido <> "" Then
                        Try
                            Dim serializer As New Xml.Serialization.XmlSerializer(GetType(WSAFIPFE.g2AFIP.CTGsPendientesResolucionReturnType))
                            Dim sw As New StreamWriter(ArchivoXMLRecibido)
                            serializer.Serialize(sw, respuestaCTGPendientesRes)
                            sw.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    If respuestaCTGPendientesRes Is Nothing Then
                        g2ConsultarCTGPendientesResolucion = False
                    Else
                        ' Rows use the same confirmed, granted, rejected layout and offsets as the
                        ' test branch, so callers read both modes alike.
                        g1CTGConsultaItemCantidad = respuestaCTGPendientesRes.arrayCTGsConfirmadosAResolver.Length +
                                                        respuestaCTGPendientesRes.arrayCTGsOtorgadosAResolver.Length +
                                                        respuestaCTGPendientesRes.arrayCTGsRechazadosAResolver.Length

                        z = g1CTGConsultaItemCantidad - 1
                        ReDim ag1Consulta(z)
                        Dim iDesplazamiento As Integer
                        iDesplazamiento = 0
                        For i = 0 To respuestaCTGPendientesRes.arrayCTGsConfirmadosAResolver.Length - 1
                            ag1Consulta(iDesplazamiento + i).estado = "confirmado"
                            ag1Consulta(iDesplazamiento + i).cartaporte = respuestaCTGPendientesRes.arrayCTGsConfirmadosAResolver(i).cartaPorte
                            ag1Consulta(iDesplazamiento + i).ctg = respuestaCTGPendientesRes.arrayCTGsConfirmadosAResolver(i).ctg
                            ag1Consulta(iDesplazamiento + i).fechaemision = respuestaCTGPendientesRes.arrayCTGsConfirmadosAResolver(i).fechaConfirmacionArribo
                        Next
                        iDesplazamiento = respuestaCTGPendientesRes.arrayCTGsConfirmadosAResolver.Length
                        For i = 0 To respuestaCTGPendientesRes.arrayCTGsOtorgadosAResolver.Length - 1
                            ag1Consulta(iDesplazamiento + i).estado = "otorgado"
                            ag1Consulta(iDesplazamiento + i).cartaporte = respuestaCTGPendientesRes.arrayCTGsOtorgadosAResolver(i).cartaPorte
                            ag1Consulta(iDesplazamiento + i).ctg = respuestaCTGPendientesRes.arrayCTGsOtorgadosAResolver(i).ctg
                            ag1Consulta(iDesplazamiento + i).destino = respuestaCTGPendientesRes.arrayCTGsOtorgadosAResolver(i).destino
                            ag1Consulta(iDesplazamiento + i).fechaemision = respuestaCTGPendientesRes.arrayCTGsOtorgadosAResolver(i).fechaEmision
                        Next
                        iDesplazamiento = iDesplazamiento + respuestaCTGPendientesRes.arrayCTGsOtorgadosAResolver.Length
                        For i = 0 To respuestaCTGPendientesRes.arrayCTGsRechazadosAResolver.Length - 1
                            ag1Consulta(iDesplazamiento + i).estado = "rechazado"
                            ag1Consulta(iDesplazamiento + i).cartaporte = respuestaCTGPendientesRes.arrayCTGsRechazadosAResolver(i).cartaPorte
                            ag1Consulta(iDesplazamiento + i).ctg = respuestaCTGPendientesRes.arrayCTGsRechazadosAResolver(i).ctg
                            ag1Consulta(iDesplazamiento + i).destintario = respuestaCTGPendientesRes.arrayCTGsRechazadosAResolver(i).destinatario
                            ag1Consulta(iDesplazamiento + i).destino = respuestaCTGPendientesRes.arrayCTGsRechazadosAResolver(i).destino
                            ag1Consulta(iDesplazamiento + i).fecharechazo = respuestaCTGPendientesRes.arrayCTGsRechazadosAResolver(i).fechaRechazo
                            ag1Consulta(iDesplazamiento + i).observaciones = respuestaCTGPendientesRes.arrayCTGsRechazadosAResolver(i).observaciones
                        Next
                    End If

                    ' Error strings are copied in the same way as in the test branch.
                    If respuestaCTGPendientesRes.arrayErrores IsNot Nothing Then g1iRespuestaCTGErrorItemCantidad = respuestaCTGPendientesRes.arrayErrores.Length
                    z = g1iRespuestaCTGErrorItemCantidad - 1
                    If z >= 0 Then
                        ReDim ag1RespuestaCTGErrores(z)
                        For i = 0 To g1iRespuestaCTGErrorItemCantidad - 1
                            ag1RespuestaCTGErrores(i).descripcion = respuestaCTGPendientesRes.arrayErrores(i)
                        Next
                    End If
                Catch ex As Web.Services.Protocols.SoapException
                    ' SOAP faults are recorded exactly as in the test branch.
                    g2ConsultarCTGPendientesResolucion = False
                    gstrErrorMensaje = ex.Message
                    gstrErrorCodigo = (ex.Code.ToString())
                    strUltimoMensajeError = ex.Message
                Catch ex As Exception
                    ' Other exceptions give error 7, as in the test branch.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 7
                    g2ConsultarCTGPendientesResolucion = False
                End Try
            End If

        End If
        ' Runs after either branch, whether the call succeeded or failed, including after Exit
        ' Try, so g1ccNoEspecificar is always cleared when the function returns.
        g1ccNoEspecificar = Nothing
    End Function

End Class
