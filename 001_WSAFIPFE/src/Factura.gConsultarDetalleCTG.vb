' Queries the CTG detail web service for one CTG code and copies the reply into the class's shared
' result fields and arrays. gConsultarDetalleCTG hands off to g2ConsultarDetalleCTG or
' g4ConsultarDetalleCTG when g1Version is 1 or 4. Otherwise it picks the g1AFIPTest or g1AFIP
' proxy types according to Modo. It clears the result and error fields, builds an auth block from
' strCUITRepresentado, gtoken and gsign, can write the request and the reply to XML files, and
' then fills ag1Consulta and ag1RespuestaCTGErrores. The Boolean result is False on a missing
' reply, missing detail data, a SOAP fault or any other exception, and details are left in the
' error fields.
Option Strict Off
Option Explicit On
Imports System.Xml.Serialization
Imports System.Security.Cryptography.X509Certificates
Imports System.IO
Imports System.IO.IsolatedStorage
Imports System.Xml.XPath
Imports System.Security.Cryptography
Imports System.Security.Cryptography.Xml
Imports System.Security.Cryptography.Pkcs
Imports System.Security.Permissions
Imports System.Web.Services.Protocols
Imports QRCoder

Partial Public Class Factura

#Region "PROPIEDADES SOBRE ERRORES"
#End Region  '-PROPIEDADES sobre ERRORES

#Region "W S F E_V1"

#Region "W S F E  1  -  VARIABLES "



#End Region ' W S F E  1 -  VARIABLES 

#Region "W S F E  1  -  PROPIEDADES    para el manejo de errores"

#End Region ' W S F E 1  -  PROPIEDADES    para el manejo de errores

#Region "W S F E  2  -  consultar CTG  "

#Region "W S F E  1 -   METODO   gConsultarDetalleCTG"

    ''' <summary>
    ''' M E T O D O     > >     gConsultarDetalleCTG
    ''' </summary>
    Public Function gConsultarDetalleCTG(
                                       ByVal strCUITRepresentado As String,
                                       ByVal strCTG As String
                                       ) As Boolean
        ' Carries the outcome through whichever branch runs and becomes the function's return
        ' value at the end; any step that fails sets it False and later steps check it.
        Dim blnResultadoOK As Boolean


        ' Version 1 returns the delegate's result at once, so none of the resets or error-field
        ' clearing below happens on this path.
        If g1Version = 1 Then
            ' ir a la funcion g2ConsultarDetalleCTG correspondiente al servicio web 1
            gConsultarDetalleCTG = g2ConsultarDetalleCTG(strCUITRepresentado, strCTG)
            Exit Function
        End If

        ' Version 4 is delegated the same way; any other g1Version value, such as 11, falls
        ' through to the code below.
        If g1Version = 4 Then
            'Ir a la funcion  g4ConsultarDetalleCTG correspondiente al servicio web 4
            gConsultarDetalleCTG = g4ConsultarDetalleCTG(strCUITRepresentado, strCTG)
            Exit Function
        End If



        ' servicio Web 11, 
        blnResultadoOK = True

        ' Only these two error fields are cleared here; gstrErrorMensaje and gstrErrorCodigo keep
        ' whatever an earlier call left unless a SOAP fault below overwrites them.
        strUltimoMensajeError = ""
        iUltimoNumeroError = 0

        ' Test and production proxies are separate generated namespaces with distinct types, so
        ' each variable is declared twice and each branch uses only its own set.
        Dim AuthF As g1AFIP.authType
        Dim AuthFTest As g1AFIPTest.authType
        Dim servicio As g1AFIP.CTGService_v11
        Dim servicioTest As g1AFIPTest.CTGService_v11
        Dim ConsultaRequest As g1AFIP.consultarDetalleCTGRequestType
        Dim ConsultaRequestTest As g1AFIPTest.consultarDetalleCTGRequestType
        Dim respuestaCTG As g1AFIP.consultarDetalleCTGReturnType
        Dim respuestaCTGTest As g1AFIPTest.consultarDetalleCTGReturnType
        Dim archivoXML As StreamWriter
        Dim serializer As XmlSerializer

        ' These scalar results are only reset here and are not filled by this method, so after any
        ' call they read zero or empty.
        g1lRespuestaCTGCartaPorte = 0
        g1lRespuestaCTGCodigoOperacion = 0
        g1lRespuestaCTG = 0

        g1strRespuestaCTGFecha = ""
        g1strRespuestaCTGFechaEmision = ""
        g1strRespuestaCTGVigenciaDesde = ""
        g1strRespuestaCTGVigenciaHasta = ""

        ' The counters start at zero so that a reply without detail data or without an error array
        ' leaves them at zero; the error-array sizing below depends on that.
        g1iRespuestaCTGControlItemCantidad = 0
        g1CTGConsultaItemCantidad = 0
        g1iRespuestaCTGErrorItemCantidad = 0

        ' ReDim (0) leaves one default element, so callers must read the counters rather than
        ' array lengths. ag1Consulta is not reset here; after a failure it keeps the old contents
        ' while g1CTGConsultaItemCantidad is 0.
        ReDim ag1RespuestaCTGControles(0)
        ReDim ag1RespuestaCTGErrores(0)

        Dim i As Integer, j As Integer
        ' Modo chooses the endpoint family: modoFiscal.Test uses the test proxy and
        ' g1DireccionServicioTestURL, and every other value goes to the production branch under
        ' Case Else.
        Select Case Modo

            Case modoFiscal.Test


                AuthFTest = New g1AFIPTest.authType
                ' Filling the auth block has its own Try so that a failure there records error 55
                ' and skips the service call entirely.
                Try
                    AuthFTest.cuitRepresentado = strCUITRepresentado
                    AuthFTest.token = gtoken
                    AuthFTest.sign = gsign

                Catch ex As Exception
                    iUltimoNumeroError = 55
                    strUltimoMensajeError = ex.Message
                    blnResultadoOK = False
                End Try
                If blnResultadoOK Then
                    Try
                        ConsultaRequestTest = New g1AFIPTest.consultarDetalleCTGRequestType
                        servicioTest = New g1AFIPTest.CTGService_v11

                        ' Setting Url from the field overrides the endpoint built into the
                        ' generated proxy.
                        servicioTest.Url = g1DireccionServicioTestURL

                        ' An outgoing proxy is attached only when ProxyUserName is non-empty;
                        ' otherwise the client's default connection settings apply.
                        If ProxyUserName = "" Then

                        Else
                            ' iNet Proxy
                            servicioTest.Proxy = proxydatos()
                        End If

                        ConsultaRequestTest.auth = AuthFTest
                        ConsultaRequestTest.ctg = strCTG

                        ' When a path is set, the request is serialized before sending.
                        ' StreamWriter(path) overwrites any existing file. A write failure is only
                        ' recorded in strArchivoXMLError and does not stop the query.
                        If Not ArchivoXMLEnviado = "" Then
                            Try
                                serializer = New XmlSerializer(GetType(g1AFIPTest.consultarDetalleCTGRequestType))
                                archivoXML = New StreamWriter(ArchivoXMLEnviado)
                                serializer.Serialize(archivoXML, ConsultaRequestTest)
                                archivoXML.Close()
                            Catch errorXML As Exception
                                strArchivoXMLError = errorXML.Message
                            End Try
                        End If

                        ' Synchronous SOAP call; a fault returned by the service surfaces as
                        ' SoapException, which is handled at the end of this Try.
                        respuestaCTGTest = servicioTest.consultarDetalleCTG(ConsultaRequestTest)

                        ' A Nothing reply records error 101, and Exit Try then skips the reply
                        ' logging, the data copy and the error array, so the error count stays 0.
                        If respuestaCTGTest Is Nothing Then
                            blnResultadoOK = False
                            iUltimoNumeroError = 101
                            strUltimoMensajeError = "sin respuesta"
                            Exit Try
                        End If


                        ' The reply is logged only after the Nothing check, so no file is written
                        ' for an empty reply.
                        If Not ArchivoXMLRecibido = "" Then
                            Try
                                serializer = New XmlSerializer(GetType(g1AFIPTest.consultarDetalleCTGReturnType))
                                archivoXML = New StreamWriter(ArchivoXMLRecibido)
                                serializer.Serialize(archivoXML, respuestaCTGTest)
                                archivoXML.Close()

                            Catch errorXML As Exception
                                strArchivoXMLError = errorXML.Message
                            End Try
                        End If


                        ' Missing detail data makes the call return False without an error number;
                        ' the service's error strings are still collected below, and they are the
                        ' caller's way to find the cause.
                        If respuestaCTGTest.consultarDetalleCTGDatos Is Nothing Then
                            blnResultadoOK = False

                        Else
                            ' The reply holds a single detail record, so the count is fixed at 1.
                            ' That gives j = 0, a one-element array and one loop pass with i = 0.
                            g1CTGConsultaItemCantidad = 1
                            j = g1CTGConsultaItemCantidad - 1
                            ' ReDim without Preserve gives a fresh default element, so any field
                            ' not assigned below (such as cuitcanjeador when absent) holds its
                            ' type's default, not a previous value.
                            ReDim ag1Consulta(j)
                            For i = 0 To g1CTGConsultaItemCantidad - 1

                                ag1Consulta(i).cartaporte = respuestaCTGTest.consultarDetalleCTGDatos.cartaPorte
                                ag1Consulta(i).cantidadhoras = respuestaCTGTest.consultarDetalleCTGDatos.cantidadHoras
                                ag1Consulta(i).cosecha = respuestaCTGTest.consultarDetalleCTGDatos.cosecha
                                ag1Consulta(i).ctg = respuestaCTGTest.consultarDetalleCTGDatos.ctg.ToString

                                ' cuitCanjeador is optional in the reply and is copied only when
                                ' present, because calling ToString on Nothing would throw into
                                ' the general handler.
                                If respuestaCTGTest.consultarDetalleCTGDatos.cuitCanjeador Is Nothing Then
                                Else
                                    ag1Consulta(i).cuitcanjeador = respuestaCTGTest.consultarDetalleCTGDatos.cuitCanjeador.ToString

                                End If

                                ag1Consulta(i).cuitdestintario = respuestaCTGTest.consultarDetalleCTGDatos.cuitDestinatario


                                ag1Consulta(i).cuitdestino = respuestaCTGTest.consultarDetalleCTGDatos.cuitDestino
                                ag1Consulta(i).cuittranportista = respuestaCTGTest.consultarDetalleCTGDatos.cuitTransportista

                                ' The Specified flag is set by the XML serializer only when the
                                ' optional element was in the reply; when it is absent, 0 is
                                ' stored explicitly.
                                If respuestaCTGTest.consultarDetalleCTGDatos.establecimientoSpecified Then
                                    ag1Consulta(i).establecimiento = respuestaCTGTest.consultarDetalleCTGDatos.establecimiento
                                Else
                                    ag1Consulta(i).establecimiento = 0
                                End If

                                ag1Consulta(i).estado = respuestaCTGTest.consultarDetalleCTGDatos.estado
                                ag1Consulta(i).fechaemision = respuestaCTGTest.consultarDetalleCTGDatos.fechaEmision
                                ag1Consulta(i).fechavigenciadesde = respuestaCTGTest.consultarDetalleCTGDatos.fechaVigenciaDesde
                                ag1Consulta(i).fechaviigenciahasta = respuestaCTGTest.consultarDetalleCTGDatos.fechaVigenciaHasta
                                ag1Consulta(i).localidadorigen = respuestaCTGTest.consultarDetalleCTGDatos.localidadOrigen
                                ag1Consulta(i).localidaddestino = respuestaCTGTest.consultarDetalleCTGDatos.localidadDestino

                                ag1Consulta(i).especie = respuestaCTGTest.consultarDetalleCTGDatos.especie
                                ag1Consulta(i).pantente = respuestaCTGTest.consultarDetalleCTGDatos.patenteVehiculo
                                ag1Consulta(i).pesoneto = respuestaCTGTest.consultarDetalleCTGDatos.pesoNetoCarga

                                ag1Consulta(i).solicitante = respuestaCTGTest.consultarDetalleCTGDatos.solicitante
                                ag1Consulta(i).kmrecorridos = respuestaCTGTest.consultarDetalleCTGDatos.kmRecorridos

                                If respuestaCTGTest.consultarDetalleCTGDatos.tarifaReferenciaSpecified Then
                                    ag1Consulta(i).tarifaReferenciada = Convert.ToDouble(respuestaCTGTest.consultarDetalleCTGDatos.tarifaReferencia)
                                Else
                                    ag1Consulta(i).tarifaReferenciada = 0
                                End If

                            Next
                        End If

                        ' The error count is set only when the array exists. Example: 3 strings
                        ' give j = 2, so ReDim makes indexes 0 to 2. With no array, j = -1 and the
                        ' one-element array from the reset remains.
                        If respuestaCTGTest.arrayErrores IsNot Nothing Then g1iRespuestaCTGErrorItemCantidad = respuestaCTGTest.arrayErrores.Length
                        j = g1iRespuestaCTGErrorItemCantidad - 1
                        If j >= 0 Then
                            ReDim ag1RespuestaCTGErrores(j)

                            For i = 0 To g1iRespuestaCTGErrorItemCantidad - 1
                                ag1RespuestaCTGErrores(i).descripcion = respuestaCTGTest.arrayErrores(i)
                            Next
                        End If
                    Catch ex As SoapException
                        ' For a SOAP fault, the message goes both to gstrErrorMensaje and to
                        ' strUltimoMensajeError, and the fault code goes to gstrErrorCodigo, while
                        ' iUltimoNumeroError stays 0, which distinguishes it from codes 7, 55 and
                        ' 101.
                        blnResultadoOK = False
                        gstrErrorMensaje = ex.Message
                        gstrErrorCodigo = ex.Code.ToString
                        strUltimoMensajeError = ex.Message

                    Catch ex As Exception
                        ' Any other failure, such as a network error or bad reply data, is
                        ' reported as number 7 with the exception's message.
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 7

                        blnResultadoOK = False
                    End Try
                End If


            ' Mirrors the test branch step by step with g1AFIP types and g1DireccionServicioURL; a
            ' change in one branch normally needs the same change in the other.
            Case Else
                AuthF = New g1AFIP.authType
                Try
                    AuthF.cuitRepresentado = strCUITRepresentado
                    AuthF.token = gtoken
                    AuthF.sign = gsign

                Catch ex As Exception
                    ' Same auth-failure handling as the test branch: code 55, message kept,
                    ' service not called.
                    iUltimoNumeroError = 55
                    strUltimoMensajeError = ex.Message
                    blnResultadoOK = False
                End Try
                If blnResultadoOK Then
                    Try
                        ConsultaRequest = New g1AFIP.consultarDetalleCTGRequestType
                        servicio = New g1AFIP.CTGService_v11

                        ' Production endpoint comes from g1DireccionServicioURL and replaces the
                        ' proxy's built-in address.
                        servicio.Url = g1DireccionServicioURL

                        If ProxyUserName = "" Then

                        Else
                            ' iNet Proxy
                            servicio.Proxy = proxydatos()
                        End If


                        ConsultaRequest.auth = AuthF
                        ConsultaRequest.ctg = strCTG

                        ' Same optional request logging to ArchivoXMLEnviado, with failures kept
                        ' only in strArchivoXMLError.
                        If Not ArchivoXMLEnviado = "" Then
                            Try
                                serializer = New XmlSerializer(GetType(g1AFIP.consultarDetalleCTGRequestType))
                                archivoXML = New StreamWriter(ArchivoXMLEnviado)
                                serializer.Serialize(archivoXML, ConsultaRequest)
                                archivoXML.Close()
                            Catch errorXML As Exception
                                strArchivoXMLError = errorXML.Message
                            End Try
                        End If

                        ' Production call; SoapException and other exceptions are handled at the
                        ' end of this Try, as in the test branch.
                        respuestaCTG = servicio.consultarDetalleCTG(ConsultaRequest)

                        ' Nothing reply gives error 101, and Exit Try skips everything after it,
                        ' including the error collection.
                        If respuestaCTG Is Nothing Then
                            blnResultadoOK = False
                            iUltimoNumeroError = 101
                            strUltimoMensajeError = "sin respuesta"

                            Exit Try
                        End If


                        If Not ArchivoXMLRecibido = "" Then
                            Try
                                serializer = New XmlSerializer(GetType(g1AFIP.consultarDetalleCTGReturnType))
                                archivoXML = New StreamWriter(ArchivoXMLRecibido)
                                serializer.Serialize(archivoXML, respuestaCTG)
                                archivoXML.Close()

                            Catch errorXML As Exception
                                strArchivoXMLError = errorXML.Message
                            End Try
                        End If


                        ' As in the test branch, missing detail data returns False with no error
                        ' number set.
                        If respuestaCTG.consultarDetalleCTGDatos Is Nothing Then
                            blnResultadoOK = False

                        Else
                            ' coleccionar los datos
                            g1CTGConsultaItemCantidad = 1
                            j = g1CTGConsultaItemCantidad - 1
                            ' One fresh default element, filled once with i = 0.
                            ReDim ag1Consulta(j)

                            For i = 0 To g1CTGConsultaItemCantidad - 1

                                ag1Consulta(i).cartaporte = respuestaCTG.consultarDetalleCTGDatos.cartaPorte
                                ag1Consulta(i).cantidadhoras = respuestaCTG.consultarDetalleCTGDatos.cantidadHoras
                                ag1Consulta(i).cosecha = respuestaCTG.consultarDetalleCTGDatos.cosecha
                                ag1Consulta(i).ctg = respuestaCTG.consultarDetalleCTGDatos.ctg.ToString

                                If respuestaCTG.consultarDetalleCTGDatos.cuitCanjeador Is Nothing Then
                                Else
                                    ag1Consulta(i).cuitcanjeador = respuestaCTG.consultarDetalleCTGDatos.cuitCanjeador.ToString

                                End If

                                ag1Consulta(i).cuitdestintario = respuestaCTG.consultarDetalleCTGDatos.cuitDestinatario


                                ag1Consulta(i).cuitdestino = respuestaCTG.consultarDetalleCTGDatos.cuitDestino
                                ag1Consulta(i).cuittranportista = respuestaCTG.consultarDetalleCTGDatos.cuitTransportista

                                ' Optional establishment number is stored as 0 when the reply does
                                ' not carry it.
                                If respuestaCTG.consultarDetalleCTGDatos.establecimientoSpecified Then
                                    ag1Consulta(i).establecimiento = respuestaCTG.consultarDetalleCTGDatos.establecimiento
                                Else
                                    ag1Consulta(i).establecimiento = 0
                                End If

                                ag1Consulta(i).estado = respuestaCTG.consultarDetalleCTGDatos.estado
                                ag1Consulta(i).fechaemision = respuestaCTG.consultarDetalleCTGDatos.fechaEmision
                                ag1Consulta(i).fechavigenciadesde = respuestaCTG.consultarDetalleCTGDatos.fechaVigenciaDesde
                                ag1Consulta(i).fechaviigenciahasta = respuestaCTG.consultarDetalleCTGDatos.fechaVigenciaHasta
                                ag1Consulta(i).localidadorigen = respuestaCTG.consultarDetalleCTGDatos.localidadOrigen
                                ag1Consulta(i).localidaddestino = respuestaCTG.consultarDetalleCTGDatos.localidadDestino

                                ag1Consulta(i).especie = respuestaCTG.consultarDetalleCTGDatos.especie
                                ag1Consulta(i).pantente = respuestaCTG.consultarDetalleCTGDatos.patenteVehiculo
                                ag1Consulta(i).pesoneto = respuestaCTG.consultarDetalleCTGDatos.pesoNetoCarga

                                ag1Consulta(i).solicitante = respuestaCTG.consultarDetalleCTGDatos.solicitante
                                ag1Consulta(i).kmrecorridos = respuestaCTG.consultarDetalleCTGDatos.kmRecorridos

                                ' Absent tariff reads as 0 after the copy.
                                If respuestaCTG.consultarDetalleCTGDatos.tarifaReferenciaSpecified Then
                                    ag1Consulta(i).tarifaReferenciada = Convert.ToDouble(respuestaCTG.consultarDetalleCTGDatos.tarifaReferencia)
                                Else
                                    ag1Consulta(i).tarifaReferenciada = 0
                                End If

                            Next
                        End If



                        ' Error strings are copied in reply order, one per element, using the same
                        ' count-minus-one sizing as the test branch.
                        If respuestaCTG.arrayErrores IsNot Nothing Then g1iRespuestaCTGErrorItemCantidad = respuestaCTG.arrayErrores.Length
                        j = g1iRespuestaCTGErrorItemCantidad - 1
                        If j >= 0 Then
                            ReDim ag1RespuestaCTGErrores(j)

                            For i = 0 To g1iRespuestaCTGErrorItemCantidad - 1
                                ag1RespuestaCTGErrores(i).descripcion = respuestaCTG.arrayErrores(i)
                            Next
                        End If
                    Catch ex As SoapException
                        ' SOAP fault details are stored as in the test branch, with
                        ' iUltimoNumeroError left at 0.
                        blnResultadoOK = False
                        gstrErrorMensaje = ex.Message
                        gstrErrorCodigo = ex.Code.ToString
                        strUltimoMensajeError = ex.Message

                    Catch ex As Exception
                        ' Other exceptions become error 7.
                        strUltimoMensajeError = ex.Message
                        iUltimoNumeroError = 7

                        blnResultadoOK = False
                    End Try
                End If

        End Select
        ' Cleared on every path that reaches here, whether the query succeeded or not; the version
        ' 1 and 4 paths return earlier and leave it unchanged.
        g1ccNoEspecificar = Nothing

        ' Returns the accumulated flag; True means a reply with detail data arrived and no
        ' exception occurred, though ag1RespuestaCTGErrores may still hold service messages.
        gConsultarDetalleCTG = blnResultadoOK

    End Function
#End Region

#End Region ' W S F E  2  -  consultar CTG  

#End Region 'W S F E_V1



End Class
