' Wraps the remote calls the Factura class makes: cancelling a voucher through the sri proxy,
' asking the f1 service for the last authorized voucher number and for the records-per-request
' limit, and a set of list queries handed to fxConsultarLista. Each web method first clears
' iUltimoNumeroError, strUltimoMensajeError and the error and event counters. It then picks a test
' or production branch from Modo and routes through proxydatos() when ProxyUserName is set. On
' failure it stores a numeric code (15 invalid ticket, 20 auth setup, 95 to 100 for service,
' connection or empty-reply failures) and a message. When ArchivoXMLEnviado or ArchivoXMLRecibido
' is set, the message sent or received is written there as XML, and file errors go to
' strArchivoXMLError without stopping the call. The f1 calls need f1TicketValido, f1token and
' f1sign set by an earlier login, and they copy the service's errors and events into af1Error and
' af1Event for the caller to read afterwards.
Imports System.IO
Imports System.ServiceModel
Imports Google.GData.Client
Imports Google.GData.Spreadsheets
Imports MySql.Data.MySqlClient
Imports System.Xml
Imports QRCoder

Imports WSAFIPFE.Factura.modoFiscal
Imports WSAFIPFE.f1AFIP
Imports WSAFIPFE.f1AFIPTest
Imports System.Web.Services.Protocols
Imports System.Web.Script.Serialization

Partial Public Class Factura

    ''' <summary>
    ''' Cancels the voucher identified by cCodigoSeguridad, using the test service when Modo is Test
    ''' and the production service otherwise. The result is True only when anular
    ''' returns without throwing. Otherwise iUltimoNumeroError and strUltimoMensajeError describe
    ''' the failure.
    ''' </summary>
    Public Function sriAnular(ByVal cCodigoSeguridad As String) As Boolean
        ' Zeroes the error and event counters so arrays left over from an earlier call are not
        ' read as belonging to this cancellation.
        if1ErrorItemCantidad = 0
        if1EventItemCantidad = 0
        Dim bEstado As Boolean
        bEstado = False
        ' Both response holders are cleared because only one is filled: the test branch writes
        ' xsriRespuestaAnulacion and production writes xsrirealRespuestaAnulacion, so the caller
        ' must read the one that matches Modo.
        iUltimoNumeroError = 0
        strUltimoMensajeError = ""
        xsriRespuestaAnulacion = ""
        xsrirealRespuestaAnulacion = ""

        Dim cEstadoRecepcion As String
        cEstadoRecepcion = ""

        ' Both branches build the same proxy type. Test points it at sriDireccionServicioTestURL
        ' and sends xsriCertificadoAnulacion. Production keeps the proxy's own address and sends
        ' xsrirealCertificadoAnulacion, so each mode needs its own certificate object filled
        ' before calling.
        If Modo = modoFiscal.Test Then

            Dim cert As New WSAFIPFEC.sri.certificado
            Dim sri As New WSAFIPFEC.sri.C2005SoapService
            If ProxyUserName <> "" Then
                sri.Proxy = proxydatos()
            End If
            sri.Url = sriDireccionServicioTestURL


            ' para depurar generando log
            If ArchivoXMLEnviado <> "" Then
                Try
                    Dim xmlS As System.Xml.Serialization.XmlSerializer
                    Dim streamW As System.IO.StreamWriter

                    ' Writes the certificate about to be sent to ArchivoXMLEnviado. An IO or
                    ' serialization failure is kept in strArchivoXMLError and the cancellation
                    ' still goes ahead.
                    xmlS = New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFEC.sri.certificadoAnulacion))
                    streamW = New System.IO.StreamWriter(ArchivoXMLEnviado)
                    xmlS.Serialize(streamW, xsriCertificadoAnulacion)
                    streamW.Close()

                Catch ex As Exception
                    strArchivoXMLError = ex.Message
                End Try
            End If


            ' capturarTrafico is called with False just before the request and with True right
            ' after it, using the same service and operation names, so the two calls bracket
            ' exactly one anular request.
            capturarTrafico("", "WSAFIPFEC.SRITEST.C2005SOAPSERVICE", "ANULAR", False)



            Try
                ' Success here means only that anular returned without throwing. The response is
                ' stored for the caller but its content is not inspected.
                xsriRespuestaAnulacion = sri.anular(sritoken, srisign, cuit, xsriCertificadoAnulacion, cCodigoSeguridad)

                bEstado = True

            Catch ex1 As InvalidOperationException

                ' Code 95 is used for InvalidOperationException. If the proxy kept a raw reply in
                ' ultimoxmlrecibido, the message is taken from its faultstring and detail text
                ' through leerxmlsoaperror; otherwise the exception's own text is used.
                iUltimoNumeroError = 95
                If sri.ultimoxmlrecibido = "" Then
                    strUltimoMensajeError = ex1.Message
                Else
                    strUltimoMensajeError = leerxmlsoaperror(sri.ultimoxmlrecibido)
                End If

                If ArchivoXMLRecibido <> "" Then
                    Try
                        ' The raw reply is saved to ArchivoXMLRecibido only on this failure path,
                        ' so the caller can inspect what the service actually sent back.
                        File.WriteAllText(ArchivoXMLRecibido, sri.ultimoxmlrecibido)
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If

            Catch ex As Exception
                ' Any other exception in test mode is treated as a connection failure with code
                ' 99.
                cEstadoRecepcion = ""
                iUltimoNumeroError = 99
                strUltimoMensajeError = "error de conexión " & ex.Message
            End Try

            capturarTrafico("", "WSAFIPFEC.SRITEST.C2005SOAPSERVICE", "ANULAR", True)

            ' The result is recomputed from the error code, so any handler that set a nonzero code
            ' makes the method return False.
            bEstado = (iUltimoNumeroError = 0)

            IndiceItem = 0

        Else

            Dim cert As New WSAFIPFEC.sri.certificado
            Dim sri As New WSAFIPFEC.sri.C2005SoapService
            ' Clears ultimoxmlrecibido on the new proxy before the request, so the handler below
            ' picks the exception text unless a reply was stored during this call.
            sri.ultimoxmlrecibido = ""

            If ProxyUserName <> "" Then
                sri.Proxy = proxydatos()
            End If


            ' para depurar generando log
            If ArchivoXMLEnviado <> "" Then
                Try
                    Dim xmlS As System.Xml.Serialization.XmlSerializer
                    Dim streamW As System.IO.StreamWriter

                    xmlS = New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFEC.sri.certificadoAnulacion))
                    streamW = New System.IO.StreamWriter(ArchivoXMLEnviado)
                    xmlS.Serialize(streamW, xsrirealCertificadoAnulacion)
                    streamW.Close()

                Catch ex As Exception
                    strArchivoXMLError = ex.Message
                End Try
            End If


            capturarTrafico("", "WSAFIPFEC.SRI.C2005SOAPSERVICE", "ANULAR", False)


            Try
                xsrirealRespuestaAnulacion = sri.anular(sritoken, srisign, cuit, xsrirealCertificadoAnulacion, cCodigoSeguridad)
                bEstado = True

            Catch ex1 As InvalidOperationException

                ' Production records a distinct reception state for each failure kind, alongside
                ' the same numeric codes and messages the caller reads.
                cEstadoRecepcion = "error5"
                iUltimoNumeroError = 95
                If sri.ultimoxmlrecibido = "" Then
                    strUltimoMensajeError = ex1.Message
                Else
                    strUltimoMensajeError = leerxmlsoaperror(sri.ultimoxmlrecibido)
                End If

                If ArchivoXMLRecibido <> "" Then
                    Try
                        File.WriteAllText(ArchivoXMLRecibido, sri.ultimoxmlrecibido)
                    Catch ex As Exception
                        strArchivoXMLError = ex.Message
                    End Try
                End If

            Catch ex As System.ServiceModel.FaultException
                cEstadoRecepcion = "error4"
                iUltimoNumeroError = 97
                strUltimoMensajeError = "error de falla " & ex.Message

            Catch ex2 As SoapHeaderException
                cEstadoRecepcion = "error3"
                iUltimoNumeroError = 97
                strUltimoMensajeError = "error de servicio " & ex2.Message

            Catch ex3 As SoapException
                cEstadoRecepcion = "error2"
                iUltimoNumeroError = 98
                strUltimoMensajeError = "error de servicio " & ex3.Message

            Catch ex As Exception
                ' Anything not matched above is reported as a connection error with code 99.
                cEstadoRecepcion = "error"
                iUltimoNumeroError = 99
                strUltimoMensajeError = "error de conexión " & ex.Message
            End Try

            capturarTrafico("", "WSAFIPFEC.SRI.C2005SOAPSERVICE", "ANULAR", True)

        End If


        ' In production bEstado is True only when anular returned. In test it was recomputed from
        ' iUltimoNumeroError above.
        Return bEstado

    End Function

    ''' <summary>
    ''' Builds a readable message from a raw SOAP reply. It joins the inner text of every
    ''' faultstring element and then every detail element, each preceded by a space, using the
    ''' function name as the accumulator. For example, a reply whose faultstring holds "Bad sign"
    ''' and whose detail holds "x" gives " Bad sign x".
    ''' </summary>
    Friend Function leerxmlsoaperror(ctexto As String) As String


        Dim xmlDoc As Xml.XmlDocument
        Dim xli As Xml.XmlNodeList
        Dim iitem As Integer
        leerxmlsoaperror = ""

        xmlDoc = New Xml.XmlDocument
        ' With no resolver, LoadXml does not fetch external DTDs or entities that the reply may
        ' reference.
        xmlDoc.XmlResolver = Nothing
        Try
            xmlDoc.LoadXml(ctexto)
        Catch ex As Exception
            ' A reply that is not well-formed XML is not an error here. The document is dropped
            ' and the raw-text fallback below supplies the message.
            xmlDoc = Nothing
        End Try

        If Not xmlDoc Is Nothing Then
            ' GetElementsByTagName compares against the element's full qualified name, so a
            ' prefixed element such as soap:faultstring is not matched. A count of zero simply
            ' skips the loop.
            xli = xmlDoc.GetElementsByTagName("faultstring")
            For iitem = 1 To xli.Count
                leerxmlsoaperror = leerxmlsoaperror & " " & xli.Item(iitem - 1).InnerText
            Next

            xli = xmlDoc.GetElementsByTagName("detail")
            For iitem = 1 To xli.Count
                leerxmlsoaperror = leerxmlsoaperror & " " & xli.Item(iitem - 1).InnerText
            Next
        End If

        ' The raw text is returned when nothing was extracted, so callers always get some message.
        ' An empty faultstring still adds a space, which makes the result a lone space rather than
        ' the raw reply.
        If leerxmlsoaperror = "" Then
            leerxmlsoaperror = ctexto
        End If

    End Function

    Public Function F1CompUltimoAutorizadoST() As String
        ' Resets both f1 indexes and queries with the header's point of sale and voucher type, so
        ' F1CabeceraPtoVta and F1CabeceraCbteTipo must be set before calling.
        f1Indice = 0
        f1IndiceItem = 0
        Return F1CompUltimoAutorizadoS(F1CabeceraPtoVta, F1CabeceraCbteTipo)
    End Function

    'Para testear con archivo excel
    Public Function F1CompUltimoAutorizadoSS(iPtoVta As String, iCbteTipo As Integer) As String
        ' The string iPtoVta is converted to Integer implicitly when passed on, so non-numeric
        ' text throws InvalidCastException before any request is made.
        Return F1CompUltimoAutorizadoS(iPtoVta, iCbteTipo)
    End Function


    ''' <summary>
    ''' The only output is the number as text, and it stays "0" (the Long default) on every failure
    ''' path. Failures show in iUltimoNumeroError (15, 20 or 99). Errors reported by the service
    ''' arrive in af1Error while iUltimoNumeroError stays 0.
    ''' </summary>
    Public Function F1CompUltimoAutorizadoS(iPtoVta As Integer, iCbteTipo As Integer) As String
        Dim bEstado As Boolean
        Dim dUltimoComprobante As Long
        if1ErrorItemCantidad = 0
        if1EventItemCantidad = 0

        bEstado = True
        iUltimoNumeroError = 0
        strUltimoMensajeError = ""

        If Modo = modoFiscal.Test Then
            'fe f1
            If f1TicketValido Then
                Dim f1au As New f1AFIPTest.FEAuthRequest

                Try
                    ' The auth request is built from cuit, f1token and f1sign. A failure while
                    ' setting them gives code 20 and skips the service call.
                    f1au.Cuit = cuit
                    f1au.Token = f1token
                    f1au.Sign = f1sign
                Catch ex As Exception

                    iUltimoNumeroError = 20
                    strUltimoMensajeError = ex.Message
                    bEstado = False
                End Try

                If bEstado Then
                    ' In test mode the proxy keeps its built-in address. The production branch
                    ' overrides it with f1DireccionServicioURL.
                    Dim f1s As New f1AFIPTest.Service
                    If ProxyUserName <> "" Then
                        f1s.Proxy = proxydatos()
                    End If

                    Dim f1f1CompUltimoAutorizadoResponse As f1AFIPTest.FERecuperaLastCbteResponse = Nothing
                    Try
                        ' Any exception from the request, whether network or SOAP fault, leaves
                        ' the response as Nothing and sets code 99, with a fixed help reference
                        ' prefixed to the exception text.
                        f1f1CompUltimoAutorizadoResponse = f1s.FECompUltimoAutorizado(f1au, iPtoVta, iCbteTipo)
                    Catch ex As Exception
                        f1f1CompUltimoAutorizadoResponse = Nothing
                        iUltimoNumeroError = 99
                        strUltimoMensajeError = "error de conexión, ver reproceso:https://ayuda.example/wsfev1/wsfev1-fallos-conexion " & ex.Message
                    End Try

                    ' para depurar generando log
                    If ArchivoXMLRecibido <> "" Then
                        Try
                            Dim xmlS As System.Xml.Serialization.XmlSerializer
                            Dim streamW As System.IO.StreamWriter

                            xmlS = New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFE.f1AFIPTest.FERecuperaLastCbteResponse))
                            streamW = New System.IO.StreamWriter(ArchivoXMLRecibido)
                            xmlS.Serialize(streamW, f1f1CompUltimoAutorizadoResponse)
                            streamW.Close()

                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    IndiceItem = 0
                    ' With no response, bEstado stays False and the number stays 0. The code 99
                    ' set by the catch above is kept for the caller.
                    If f1f1CompUltimoAutorizadoResponse Is Nothing Then
                        'No hay XML al que acudir para saber cual es el error
                        bEstado = False
                    Else

                        If f1f1CompUltimoAutorizadoResponse.Errors Is Nothing Then
                            if1ErrorItemCantidad = 0
                            ReDim af1Error(f1ErrorItemCantidad - 1)
                            For i As Integer = 0 To f1ErrorItemCantidad - 1
                                af1Error(i).code = f1f1CompUltimoAutorizadoResponse.Errors(i).Code
                                af1Error(i).msg = f1f1CompUltimoAutorizadoResponse.Errors(i).Msg
                            Next
                        Else
                            ' When the service returns errors, if1ErrorItemCantidad takes their
                            ' count and af1Error is rebuilt entry by entry in the same order. For
                            ' example, two returned errors fill af1Error(0) and af1Error(1).
                            if1ErrorItemCantidad = f1f1CompUltimoAutorizadoResponse.Errors.Length
                            ReDim af1Error(f1ErrorItemCantidad - 1)
                            For i As Integer = 0 To f1ErrorItemCantidad - 1
                                af1Error(i).code = f1f1CompUltimoAutorizadoResponse.Errors(i).Code
                                af1Error(i).msg = f1f1CompUltimoAutorizadoResponse.Errors(i).Msg
                            Next
                        End If

                        If f1f1CompUltimoAutorizadoResponse.Events Is Nothing Then
                            if1EventItemCantidad = 0
                            ReDim af1Event(f1EventItemCantidad - 1)
                            For i As Integer = 0 To f1EventItemCantidad - 1
                                af1Event(i).code = f1f1CompUltimoAutorizadoResponse.Events(i).Code
                                af1Event(i).msg = f1f1CompUltimoAutorizadoResponse.Events(i).Msg
                            Next
                        Else
                            ' Events are copied the same way into af1Event, with
                            ' if1EventItemCantidad holding their count.
                            if1EventItemCantidad = f1f1CompUltimoAutorizadoResponse.Events.Length
                            ReDim af1Event(f1EventItemCantidad - 1)
                            For i As Integer = 0 To f1EventItemCantidad - 1
                                af1Event(i).code = f1f1CompUltimoAutorizadoResponse.Events(i).Code
                                af1Event(i).msg = f1f1CompUltimoAutorizadoResponse.Events(i).Msg
                            Next
                        End If

                        ' CbteNro is read even when Errors is present, so a reply carrying errors
                        ' still sets bEstado to True and yields whatever number the service sent.
                        dUltimoComprobante = f1f1CompUltimoAutorizadoResponse.CbteNro
                        bEstado = True

                    End If

                    ' f1ErrorMsg1 is used only when no message was set yet, so a connection
                    ' message from the catch above is kept.
                    If strUltimoMensajeError.Trim = "" Then
                        strUltimoMensajeError = f1ErrorMsg1
                    End If

                End If

            Else
                bEstado = False
                iUltimoNumeroError = 15
                strUltimoMensajeError = "Ticket inválido"

            End If

        Else
            'fe f1
            If f1TicketValido Then
                ' Production follows the same steps as the test branch. It builds the same proxy
                ' types; only the service address differs.
                Dim f1au As New f1AFIPTest.FEAuthRequest

                Try
                    f1au.Cuit = cuit
                    f1au.Token = f1token
                    f1au.Sign = f1sign
                Catch ex As Exception

                    iUltimoNumeroError = 20
                    strUltimoMensajeError = ex.Message
                    bEstado = False
                End Try

                If bEstado Then
                    Dim f1s As New f1AFIPTest.Service
                    If ProxyUserName <> "" Then
                        f1s.Proxy = proxydatos()
                    End If
                    ' Points the proxy at the production address. If f1DireccionServicioURL is
                    ' wrong, every production call lands in the code 99 path.
                    f1s.Url = f1DireccionServicioURL

                    Dim f1f1CompUltimoAutorizadoResponse As f1AFIPTest.FERecuperaLastCbteResponse = Nothing
                    Try
                        f1f1CompUltimoAutorizadoResponse = f1s.FECompUltimoAutorizado(f1au, iPtoVta, iCbteTipo)
                    Catch ex As Exception
                        f1f1CompUltimoAutorizadoResponse = Nothing
                        iUltimoNumeroError = 99
                        strUltimoMensajeError = "error de conexión, ver reproceso:https://ayuda.example/wsfev1/wsfev1-fallos-conexion " & ex.Message
                    End Try

                    If ArchivoXMLRecibido <> "" Then
                        Try
                            Dim xmlS As System.Xml.Serialization.XmlSerializer
                            Dim streamW As System.IO.StreamWriter

                            xmlS = New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFE.f1AFIPTest.FERecuperaLastCbteResponse))
                            streamW = New System.IO.StreamWriter(ArchivoXMLRecibido)
                            xmlS.Serialize(streamW, f1f1CompUltimoAutorizadoResponse)
                            streamW.Close()

                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    IndiceItem = 0
                    If f1f1CompUltimoAutorizadoResponse Is Nothing Then
                        'No hay XML al que acudir para saber cual es el error
                        bEstado = False
                    Else
                        ' Errors and events are copied exactly as in the test branch, so af1Error
                        ' and af1Event look the same to callers in either mode.
                        If f1f1CompUltimoAutorizadoResponse.Errors Is Nothing Then
                            if1ErrorItemCantidad = 0
                            ReDim af1Error(f1ErrorItemCantidad - 1)
                            For i As Integer = 0 To f1ErrorItemCantidad - 1
                                af1Error(i).code = f1f1CompUltimoAutorizadoResponse.Errors(i).Code
                                af1Error(i).msg = f1f1CompUltimoAutorizadoResponse.Errors(i).Msg
                            Next
                        Else
                            if1ErrorItemCantidad = f1f1CompUltimoAutorizadoResponse.Errors.Length
                            ReDim af1Error(f1ErrorItemCantidad - 1)
                            For i As Integer = 0 To f1ErrorItemCantidad - 1
                                af1Error(i).code = f1f1CompUltimoAutorizadoResponse.Errors(i).Code
                                af1Error(i).msg = f1f1CompUltimoAutorizadoResponse.Errors(i).Msg
                            Next
                        End If
                        If f1f1CompUltimoAutorizadoResponse.Events Is Nothing Then
                            if1EventItemCantidad = 0
                            ReDim af1Event(f1EventItemCantidad - 1)
                            For i As Integer = 0 To f1EventItemCantidad - 1
                                af1Event(i).code = f1f1CompUltimoAutorizadoResponse.Events(i).Code
                                af1Event(i).msg = f1f1CompUltimoAutorizadoResponse.Events(i).Msg
                            Next
                        Else
                            if1EventItemCantidad = f1f1CompUltimoAutorizadoResponse.Events.Length
                            ReDim af1Event(f1EventItemCantidad - 1)
                            For i As Integer = 0 To f1EventItemCantidad - 1
                                af1Event(i).code = f1f1CompUltimoAutorizadoResponse.Events(i).Code
                                af1Event(i).msg = f1f1CompUltimoAutorizadoResponse.Events(i).Msg
                            Next
                        End If
                        ' As in test mode, the number is taken whether or not the reply carried
                        ' errors.
                        dUltimoComprobante = f1f1CompUltimoAutorizadoResponse.CbteNro
                        bEstado = True
                    End If

                    If strUltimoMensajeError.Trim = "" Then
                        strUltimoMensajeError = f1ErrorMsg1
                    End If

                End If

            Else
                bEstado = False
                iUltimoNumeroError = 15
                strUltimoMensajeError = "Ticket inválido"

            End If
        End If

        ' For example, a failed call returns "0", and a successful reply with CbteNro 125 returns
        ' "125".
        Return dUltimoComprobante.ToString

    End Function

    ''' <summary>
    ''' Returns the maximum number of records the service accepts per request (RegXReq). It returns
    ''' 0, the Integer default, when the ticket is invalid, auth setup fails, or no response
    ''' arrives.
    ''' </summary>
    Public Function F1CompTotXRequest() As Integer
        if1ErrorItemCantidad = 0
        if1EventItemCantidad = 0

        Dim bEstado As Boolean
        bEstado = True
        iUltimoNumeroError = 0
        strUltimoMensajeError = ""
        Dim nTotalRegXReq As Integer

        If Modo = modoFiscal.Test Then
            'fe f1
            If f1TicketValido Then
                Dim f1au As New f1AFIPTest.FEAuthRequest

                Try
                    f1au.Cuit = cuit
                    f1au.Token = f1token
                    f1au.Sign = f1sign
                Catch ex As Exception

                    iUltimoNumeroError = 20
                    strUltimoMensajeError = ex.Message
                    bEstado = False
                End Try

                If bEstado Then
                    Dim f1s As New f1AFIPTest.Service
                    If ProxyUserName <> "" Then
                        f1s.Proxy = proxydatos()
                    End If

                    Dim f1f1CompTotXRequestResponse As f1AFIPTest.FERegXReqResponse
                    ' This call is not inside a Try, so a network or SOAP exception propagates to
                    ' the caller. In that case none of the error fields below are set for it.
                    f1f1CompTotXRequestResponse = f1s.FECompTotXRequest(f1au)


                    ' para depurar generando log
                    If ArchivoXMLRecibido <> "" Then
                        Try
                            Dim xmlS As System.Xml.Serialization.XmlSerializer
                            Dim streamW As System.IO.StreamWriter

                            xmlS = New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFE.f1AFIPTest.FERegXReqResponse))
                            streamW = New System.IO.StreamWriter(ArchivoXMLRecibido)
                            xmlS.Serialize(streamW, f1f1CompTotXRequestResponse)
                            streamW.Close()

                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    IndiceItem = 0
                    ' A Nothing response gives code 100 with "Sin respuesta" and leaves the result
                    ' at 0.
                    If f1f1CompTotXRequestResponse Is Nothing Then
                        'No hay XML al que acudir para saber cual es el error
                        bEstado = False
                        iUltimoNumeroError = 100
                        strUltimoMensajeError = "Sin respuesta"
                    Else
                        If f1f1CompTotXRequestResponse.Errors Is Nothing Then
                            if1ErrorItemCantidad = 0
                            ReDim af1Error(f1ErrorItemCantidad - 1)
                            For i As Integer = 0 To f1ErrorItemCantidad - 1
                                af1Error(i).code = f1f1CompTotXRequestResponse.Errors(i).Code
                                af1Error(i).msg = f1f1CompTotXRequestResponse.Errors(i).Msg
                            Next
                        Else
                            ' Errors and events are copied the same way as in
                            ' F1CompUltimoAutorizadoS, so callers read them through af1Error and
                            ' af1Event with the same counters.
                            if1ErrorItemCantidad = f1f1CompTotXRequestResponse.Errors.Length
                            ReDim af1Error(f1ErrorItemCantidad - 1)
                            For i As Integer = 0 To f1ErrorItemCantidad - 1
                                af1Error(i).code = f1f1CompTotXRequestResponse.Errors(i).Code
                                af1Error(i).msg = f1f1CompTotXRequestResponse.Errors(i).Msg
                            Next
                        End If

                        If f1f1CompTotXRequestResponse.Events Is Nothing Then
                            if1EventItemCantidad = 0
                            ReDim af1Event(f1EventItemCantidad - 1)
                            For i As Integer = 0 To f1EventItemCantidad - 1
                                af1Event(i).code = f1f1CompTotXRequestResponse.Events(i).Code
                                af1Event(i).msg = f1f1CompTotXRequestResponse.Events(i).Msg
                            Next
                        Else
                            if1EventItemCantidad = f1f1CompTotXRequestResponse.Events.Length
                            ReDim af1Event(f1EventItemCantidad - 1)
                            For i As Integer = 0 To f1EventItemCantidad - 1
                                af1Event(i).code = f1f1CompTotXRequestResponse.Events(i).Code
                                af1Event(i).msg = f1f1CompTotXRequestResponse.Events(i).Msg
                            Next
                        End If

                        ' RegXReq is taken even when the reply also lists errors.
                        nTotalRegXReq = f1f1CompTotXRequestResponse.RegXReq
                        bEstado = True

                    End If

                    ' Unlike F1CompUltimoAutorizadoS, this always replaces strUltimoMensajeError
                    ' with f1ErrorMsg1, including the "Sin respuesta" text set just above.
                    ' iUltimoNumeroError is what still tells the caller why the call failed.
                    strUltimoMensajeError = f1ErrorMsg1

                End If

            Else
                ' An invalid ticket gives code 15, and the result stays 0.
                bEstado = False
                iUltimoNumeroError = 15
                strUltimoMensajeError = "Ticket inválido"

            End If

        Else
            'fe f1
            If f1TicketValido Then
                Dim f1au As New f1AFIPTest.FEAuthRequest

                Try
                    f1au.Cuit = cuit
                    f1au.Token = f1token
                    f1au.Sign = f1sign
                Catch ex As Exception

                    iUltimoNumeroError = 20
                    strUltimoMensajeError = ex.Message
                    bEstado = False
                End Try

                If bEstado Then
                    Dim f1s As New f1AFIPTest.Service
                    If ProxyUserName <> "" Then
                        f1s.Proxy = proxydatos()
                    End If
                    ' Production differs from test only by this address override on the same proxy
                    ' type.
                    f1s.Url = f1DireccionServicioURL
                    Dim f1f1CompTotXRequestResponse As f1AFIPTest.FERegXReqResponse
                    ' As in test mode, exceptions from this request are not caught here and reach
                    ' the caller directly.
                    f1f1CompTotXRequestResponse = f1s.FECompTotXRequest(f1au)

                    If ArchivoXMLRecibido <> "" Then
                        Try
                            Dim xmlS As System.Xml.Serialization.XmlSerializer
                            Dim streamW As System.IO.StreamWriter

                            xmlS = New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFE.f1AFIPTest.FERegXReqResponse))
                            streamW = New System.IO.StreamWriter(ArchivoXMLRecibido)
                            xmlS.Serialize(streamW, f1f1CompTotXRequestResponse)
                            streamW.Close()

                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    IndiceItem = 0
                    If f1f1CompTotXRequestResponse Is Nothing Then
                        'No hay XML al que acudir para saber cual es el error
                        bEstado = False
                        iUltimoNumeroError = 100
                        strUltimoMensajeError = "Sin respuesta"
                    Else
                        If f1f1CompTotXRequestResponse.Errors Is Nothing Then
                            if1ErrorItemCantidad = 0
                            ReDim af1Error(f1ErrorItemCantidad - 1)
                            For i As Integer = 0 To f1ErrorItemCantidad - 1
                                af1Error(i).code = f1f1CompTotXRequestResponse.Errors(i).Code
                                af1Error(i).msg = f1f1CompTotXRequestResponse.Errors(i).Msg
                            Next
                        Else
                            if1ErrorItemCantidad = f1f1CompTotXRequestResponse.Errors.Length
                            ReDim af1Error(f1ErrorItemCantidad - 1)
                            For i As Integer = 0 To f1ErrorItemCantidad - 1
                                af1Error(i).code = f1f1CompTotXRequestResponse.Errors(i).Code
                                af1Error(i).msg = f1f1CompTotXRequestResponse.Errors(i).Msg
                            Next
                        End If
                        If f1f1CompTotXRequestResponse.Events Is Nothing Then
                            if1EventItemCantidad = 0
                            ReDim af1Event(f1EventItemCantidad - 1)
                            For i As Integer = 0 To f1EventItemCantidad - 1
                                af1Event(i).code = f1f1CompTotXRequestResponse.Events(i).Code
                                af1Event(i).msg = f1f1CompTotXRequestResponse.Events(i).Msg
                            Next
                        Else
                            if1EventItemCantidad = f1f1CompTotXRequestResponse.Events.Length
                            ReDim af1Event(f1EventItemCantidad - 1)
                            For i As Integer = 0 To f1EventItemCantidad - 1
                                af1Event(i).code = f1f1CompTotXRequestResponse.Events(i).Code
                                af1Event(i).msg = f1f1CompTotXRequestResponse.Events(i).Msg
                            Next
                        End If

                        nTotalRegXReq = f1f1CompTotXRequestResponse.RegXReq
                        bEstado = True

                    End If

                    ' The message is overwritten with f1ErrorMsg1 here too, whatever was set
                    ' above.
                    strUltimoMensajeError = f1ErrorMsg1

                End If

            Else
                bEstado = False
                iUltimoNumeroError = 15
                strUltimoMensajeError = "Ticket inválido"

            End If
        End If

        ' The result is 0 on every failure path handled in this method, and the service's RegXReq
        ' otherwise.
        Return nTotalRegXReq

    End Function

    Public Function fxConsultarTiposComprobante() As Boolean
        ' Each of these list queries passes a fixed upper-case list key and 0 to fxConsultarLista
        ' and returns its Boolean unchanged. The key is the only thing that differs between them.
        Return fxConsultarLista("TIPOSCOMPROBANTE", 0)
    End Function

    Public Function fxConsultarTiposDatosAdicionales() As Boolean
        ' Same pattern as the other list queries, with its own list key.
        Return fxConsultarLista("TIPOSDATOSADICIONALES", 0)
    End Function


    Public Function fxConsultarTiposDocumento() As Boolean
        ' Delegates with its own key. Results and errors are whatever fxConsultarLista leaves in
        ' the shared fields.
        Return fxConsultarLista("TIPOSDOCUMENTO", 0)
    End Function

    Public Function fxConsultarAlicutasIva() As Boolean
        ' The key passed here is the one fxConsultarLista receives, whatever the method's own name
        ' says.
        Return fxConsultarLista("ALICUOTASIVA", 0)
    End Function

    Public Function fxConsultarCondicionesIva() As Boolean
        ' Last of the list queries. It follows the same delegation, with its own key and 0.
        Return fxConsultarLista("CONDICIONESIVA", 0)
    End Function


End Class
