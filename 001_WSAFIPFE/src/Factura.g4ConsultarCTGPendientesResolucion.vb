' Asks the CTG web service for the CTG items pending resolution and copies the answer into the
' shared fields of the Factura partial class. The single function clears the error and result
' fields, then picks the test or production proxy types and URL from Modo. It builds the auth
' block from the stored CUIT, token and sign, and calls CTGsPendientesResolucion, optionally
' writing the request and reply to XML files. Confirmed, granted and rejected items are merged
' into ag1Consulta and service error strings go to ag1RespuestaCTGErrores. Callers read these
' fields after checking the Boolean result.
Imports System.IO
Imports System.Xml.Serialization
Imports System.Security.Cryptography
Imports System.Security.Cryptography.X509Certificates
Imports System.Web.Script.Serialization
Imports WSAFIPFEC
Imports System.ServiceModel
Imports System.ServiceModel.Description
Imports System.Web.Services.Protocols
Imports QRCoder
Imports MySql.Data.MySqlClient

Partial Public Class Factura


    ''' <summary>
    ''' Returns True only when the auth fields were set, the service answered and no exception
    ''' escaped. On False, strUltimoMensajeError holds the reason and iUltimoNumeroError is 55, 101
    ''' or 7. After a SOAP fault it stays 0, and the fault is also copied into gstrErrorMensaje and
    ''' gstrErrorCodigo.
    ''' </summary>
    Public Function g4ConsultarCTGPendientesResolucion() As Boolean
        Dim resultado As Boolean = True
        ' The error and response fields are cleared first, so no earlier value survives a failed
        ' call. ag1Consulta itself is not cleared here; after a failure it keeps the previous
        ' call's items, while g1CTGConsultaItemCantidad reads 0.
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
        ' ReDim with bound 0 leaves one-element arrays rather than empty ones; the error array is
        ' only resized again when the service reports errors, and the controls array is not filled
        ' by this query.
        ReDim ag1RespuestaCTGControles(0)
        ReDim ag1RespuestaCTGErrores(0)

        Dim ix As Integer
        Dim i As Integer
        Dim limite As Integer

        ' Both branches run the same steps and differ only in the generated proxy namespace
        ' (G4Test or g4AFIP) and the URL field used, so any change to one branch has to be
        ' mirrored in the other.
        If (Modo = modoFiscal.Test) Then
            Dim Auth = New G4Test.authType
            Try
                Auth.cuitRepresentado = g1CTGCuitRepresentado
                Auth.token = gtoken
                Auth.sign = gsign
            Catch ex As Exception
                ' Error 55 marks a failure while filling the auth block; resultado turns False and
                ' the service is then not called at all.
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                resultado = False
            End Try
            If resultado Then
                Try

                    Dim Consulta = New G4Test.ctgsPendientesResolucionRequestType
                    Consulta.auth = Auth
                    Dim servicioCTG = New G4Test.CTGService_v40
                    ' The test endpoint comes from g4DireccionServicioTestURL, while the
                    ' production branch below uses g4DireccionServicioURL.
                    servicioCTG.Url = g4DireccionServicioTestURL

                    ' An empty ProxyUserName keeps the service's default connection settings;
                    ' otherwise proxydatos() supplies the proxy to use.
                    If ProxyUserName = "" Then
                    Else
                        servicioCTG.Proxy = proxydatos()
                    End If

                    ' Writing the request copy is best effort: StreamWriter overwrites any
                    ' existing file, and a file error only lands in strArchivoXMLError while the
                    ' query still goes ahead.
                    If (ArchivoXMLEnviado <> "") Then
                        Try
                            Dim xmlex As New XmlSerializer(GetType(G4Test.ctgsPendientesResolucionRequestType))
                            Dim writerR As New StreamWriter(ArchivoXMLEnviado)
                            xmlex.Serialize(writerR, Consulta)
                            writerR.Close()
                        Catch ex2 As Exception
                            strArchivoXMLError = ex2.Message
                        End Try
                    End If

                    ' Synchronous SOAP call; network problems and service faults surface as
                    ' exceptions caught by the Catch blocks at the end of this Try.
                    Dim respuesta = servicioCTG.CTGsPendientesResolucion(Consulta)

                    ' A Nothing reply is reported as error 101 with the message "sin respuesta",
                    ' and no item or error arrays are filled.
                    If (respuesta Is Nothing) Then
                        resultado = False
                        iUltimoNumeroError = 101
                        strUltimoMensajeError = "sin respuesta"
                    Else

                        ' The reply copy is written before any unpacking, so the file exists even
                        ' when reading the items fails afterwards.
                        If ArchivoXMLRecibido <> "" Then
                            Try
                                Dim ser As New XmlSerializer(GetType(G4Test.CTGsPendientesResolucionReturnType))
                                Dim writer As New StreamWriter(ArchivoXMLRecibido)
                                ser.Serialize(writer, respuesta)
                                writer.Close()
                            Catch ex2 As Exception
                                strArchivoXMLError = ex2.Message
                            End Try
                        End If

                        If (respuesta Is Nothing) Then
                            resultado = False
                        Else
                            ' The three lists are merged into ag1Consulta in a fixed order:
                            ' confirmed, then granted, then rejected. For 2 confirmed, 3 granted
                            ' and 1 rejected item the total is 6, and slots 0-1, 2-4 and 5 receive
                            ' them.
                            g1CTGConsultaItemCantidad = respuesta.arrayCTGsConfirmadosAResolver.Length + respuesta.arrayCTGsOtorgadosAResolver.Length + respuesta.arrayCTGsRechazadosAResolver.Length
                            limite = g1CTGConsultaItemCantidad - 1
                            ' With no pending items limite is -1 and ReDim gives a zero-length
                            ' array, so loops over the result should run on
                            ' g1CTGConsultaItemCantidad.
                            ReDim ag1Consulta(limite)
                            ix = 0

                            For i = 0 To respuesta.arrayCTGsConfirmadosAResolver.Length - 1
                                ag1Consulta(ix + i).estado = "confirmado"
                                ag1Consulta(ix + i).cartaporte = respuesta.arrayCTGsConfirmadosAResolver(i).cartaPorte
                                ag1Consulta(ix + i).ctg = respuesta.arrayCTGsConfirmadosAResolver(i).ctg
                                ' For confirmed items the fechaemision slot holds the arrival
                                ' confirmation date sent by the service.
                                ag1Consulta(ix + i).fechaemision = respuesta.arrayCTGsConfirmadosAResolver(i).fechaConfirmacionArribo
                            Next i

                            ' ix becomes the offset of the first granted item; in the example
                            ' above it is 2.
                            ix = respuesta.arrayCTGsConfirmadosAResolver.Length

                            For i = 0 To respuesta.arrayCTGsOtorgadosAResolver.Length - 1
                                ag1Consulta(ix + i).estado = "otorgado"
                                ag1Consulta(ix + i).cartaporte = respuesta.arrayCTGsOtorgadosAResolver(i).cartaPorte
                                ag1Consulta(ix + i).ctg = respuesta.arrayCTGsOtorgadosAResolver(i).ctg
                                ag1Consulta(ix + i).destino = respuesta.arrayCTGsOtorgadosAResolver(i).destino
                                ag1Consulta(ix + i).fechaemision = respuesta.arrayCTGsOtorgadosAResolver(i).fechaEmision
                            Next i

                            ' Adding the granted count moves ix past that block; 2 + 3 gives slot
                            ' 5 for the first rejected item.
                            ix = ix + respuesta.arrayCTGsOtorgadosAResolver.Length

                            ' Only rejected items carry recipient, rejection date and
                            ' observations; fields a category does not set keep the default values
                            ' the ReDim gave them.
                            For i = 0 To respuesta.arrayCTGsRechazadosAResolver.Length - 1
                                ag1Consulta(ix + i).estado = "rechazado"
                                ag1Consulta(ix + i).cartaporte = respuesta.arrayCTGsRechazadosAResolver(i).cartaPorte
                                ag1Consulta(ix + i).ctg = respuesta.arrayCTGsRechazadosAResolver(i).ctg
                                ag1Consulta(ix + i).destintario = respuesta.arrayCTGsRechazadosAResolver(i).destinatario
                                ag1Consulta(ix + i).destino = respuesta.arrayCTGsRechazadosAResolver(i).destino
                                ag1Consulta(ix + i).fecharechazo = respuesta.arrayCTGsRechazadosAResolver(i).fechaRechazo
                                ag1Consulta(ix + i).observaciones = respuesta.arrayCTGsRechazadosAResolver(i).observaciones
                            Next i
                        End If

                        ' If arrayErrores is Nothing, the count keeps its reset value of 0.
                        If respuesta.arrayErrores IsNot Nothing Then g1iRespuestaCTGErrorItemCantidad = respuesta.arrayErrores.Length
                        limite = g1iRespuestaCTGErrorItemCantidad - 1

                        ' Each service error string becomes the descripcion of one entry, in the
                        ' order the service sent them.
                        If limite >= 0 Then
                            ReDim ag1RespuestaCTGErrores(limite)
                            For i = 0 To g1iRespuestaCTGErrorItemCantidad - 1
                                ag1RespuestaCTGErrores(i).descripcion = respuesta.arrayErrores(i)
                            Next i
                        End If
                    End If
                Catch ex1 As SoapException
                    ' A SOAP fault stores its message and fault code in the global error fields as
                    ' well as in strUltimoMensajeError.
                    resultado = False
                    gstrErrorMensaje = ex1.Message
                    gstrErrorCodigo = ex1.Code.ToString
                    strUltimoMensajeError = ex1.Message
                Catch ex As Exception
                    ' Any other exception, transport errors included, is reported as error 7 with
                    ' the exception's message.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 7
                    resultado = False
                End Try
            End If
        Else
            ' Production branch: the same sequence as the test branch, built on the g4AFIP proxy
            ' types.
            Dim Auth = New g4AFIP.authType
            Try
                Auth.cuitRepresentado = g1CTGCuitRepresentado
                Auth.token = gtoken
                Auth.sign = gsign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message
                resultado = False
            End Try
            If resultado Then
                Try

                    Dim Consulta = New g4AFIP.ctgsPendientesResolucionRequestType
                    Consulta.auth = Auth
                    Dim servicio = New g4AFIP.CTGService_v40
                    ' g4DireccionServicioURL sets the production endpoint for this call.
                    servicio.Url = g4DireccionServicioURL

                    If ProxyUserName = "" Then
                    Else
                        servicio.Proxy = proxydatos()
                    End If

                    If (ArchivoXMLEnviado <> "") Then
                        Try
                            Dim xmlex As New XmlSerializer(GetType(g4AFIP.ctgsPendientesResolucionRequestType))
                            Dim writerR As New StreamWriter(ArchivoXMLEnviado)
                            xmlex.Serialize(writerR, Consulta)
                            writerR.Close()
                        Catch ex2 As Exception
                            strArchivoXMLError = ex2.Message
                        End Try
                    End If

                    ' Same synchronous call as in the test branch, with the same exception
                    ' handling at the end of this Try.
                    Dim respuesta = servicio.CTGsPendientesResolucion(Consulta)

                    If (respuesta Is Nothing) Then
                        resultado = False
                        iUltimoNumeroError = 101
                        strUltimoMensajeError = "sin respuesta"
                    Else

                        If ArchivoXMLRecibido <> "" Then
                            Try
                                Dim ser As New XmlSerializer(GetType(g4AFIP.CTGsPendientesResolucionReturnType))
                                Dim writer As New StreamWriter(ArchivoXMLRecibido)
                                ser.Serialize(writer, respuesta)
                                writer.Close()
                            Catch ex2 As Exception
                                strArchivoXMLError = ex2.Message
                            End Try
                        End If

                        If (respuesta Is Nothing) Then
                            resultado = False
                        Else
                            ' Same merge as the test branch: confirmed, granted and rejected
                            ' blocks, each starting where the previous one ended.
                            g1CTGConsultaItemCantidad = respuesta.arrayCTGsConfirmadosAResolver.Length + respuesta.arrayCTGsOtorgadosAResolver.Length + respuesta.arrayCTGsRechazadosAResolver.Length
                            limite = g1CTGConsultaItemCantidad - 1
                            ReDim ag1Consulta(limite)
                            ix = 0

                            For i = 0 To respuesta.arrayCTGsConfirmadosAResolver.Length - 1
                                ag1Consulta(ix + i).estado = "confirmado"
                                ag1Consulta(ix + i).cartaporte = respuesta.arrayCTGsConfirmadosAResolver(i).cartaPorte
                                ag1Consulta(ix + i).ctg = respuesta.arrayCTGsConfirmadosAResolver(i).ctg
                                ag1Consulta(ix + i).fechaemision = respuesta.arrayCTGsConfirmadosAResolver(i).fechaConfirmacionArribo
                            Next i

                            ix = respuesta.arrayCTGsConfirmadosAResolver.Length

                            For i = 0 To respuesta.arrayCTGsOtorgadosAResolver.Length - 1
                                ag1Consulta(ix + i).estado = "otorgado"
                                ag1Consulta(ix + i).cartaporte = respuesta.arrayCTGsOtorgadosAResolver(i).cartaPorte
                                ag1Consulta(ix + i).ctg = respuesta.arrayCTGsOtorgadosAResolver(i).ctg
                                ag1Consulta(ix + i).destino = respuesta.arrayCTGsOtorgadosAResolver(i).destino
                                ag1Consulta(ix + i).fechaemision = respuesta.arrayCTGsOtorgadosAResolver(i).fechaEmision
                            Next i

                            ix = ix + respuesta.arrayCTGsOtorgadosAResolver.Length

                            For i = 0 To respuesta.arrayCTGsRechazadosAResolver.Length - 1
                                ag1Consulta(ix + i).estado = "rechazado"
                                ag1Consulta(ix + i).cartaporte = respuesta.arrayCTGsRechazadosAResolver(i).cartaPorte
                                ag1Consulta(ix + i).ctg = respuesta.arrayCTGsRechazadosAResolver(i).ctg
                                ag1Consulta(ix + i).destintario = respuesta.arrayCTGsRechazadosAResolver(i).destinatario
                                ag1Consulta(ix + i).destino = respuesta.arrayCTGsRechazadosAResolver(i).destino
                                ag1Consulta(ix + i).fecharechazo = respuesta.arrayCTGsRechazadosAResolver(i).fechaRechazo
                                ag1Consulta(ix + i).observaciones = respuesta.arrayCTGsRechazadosAResolver(i).observaciones
                            Next i
                        End If

                        ' When arrayErrores is Nothing the count keeps its reset value of 0 and
                        ' the error array stays at one element.
                        If respuesta.arrayErrores IsNot Nothing Then g1iRespuestaCTGErrorItemCantidad = respuesta.arrayErrores.Length
                        limite = g1iRespuestaCTGErrorItemCantidad - 1

                        If limite >= 0 Then
                            ReDim ag1RespuestaCTGErrores(limite)
                            For i = 0 To g1iRespuestaCTGErrorItemCantidad - 1
                                ag1RespuestaCTGErrores(i).descripcion = respuesta.arrayErrores(i)
                            Next i
                        End If
                    End If
                Catch ex1 As SoapException
                    ' SOAP faults are handled exactly as in the test branch, leaving
                    ' iUltimoNumeroError at its reset value.
                    resultado = False
                    gstrErrorMensaje = ex1.Message
                    gstrErrorCodigo = ex1.Code.ToString
                    strUltimoMensajeError = ex1.Message
                Catch ex As Exception
                    ' Error 7 again covers every non-SOAP exception in the production call.
                    strUltimoMensajeError = ex.Message
                    iUltimoNumeroError = 7
                    resultado = False
                End Try
            End If
        End If

        ' Cleared on every path before returning, whatever the outcome of the query.
        g1ccNoEspecificar = Nothing
        Return resultado
    End Function


End Class
