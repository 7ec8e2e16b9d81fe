' Requests a currency quotation and a last-authorized voucher number from one SOAP service and
' calls emitir on a second SOAP service, keeping every result and error in fields of Factura
' instead of raising them. Each method resets the shared error and event counters and the
' last-error fields, checks a ticket-validity flag, then picks the test or production URL from
' Modo and sets a proxy only when ProxyUserName is filled. After the call, the raw response can be
' written to an XML file, and Errors and Events are copied into af1Error and af1Event. A valid
' ticket is required beforehand; otherwise code 15 is recorded and the service is never contacted,
' so callers must read iUltimoNumeroError and strUltimoMensajeError after each call.
Imports System.Runtime.InteropServices
Imports System.Xml.Serialization
Imports System.Security
Imports System.IO
Imports System.Net.Mail
Imports System.Security.Cryptography.X509Certificates
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports WSAFIPFEC.sriTest
Imports WSAFIPFEC.sri


Partial Public Class Factura
    'Codigos de error
    '15   Ticket inválido
    '20   error en formación del ticket



    Public Function F1ParamGetCotizacion2(ByVal strMonId As String, ByVal cFecha As String) As Double

        Dim blnOk As Boolean

        ' The counters are cleared before anything else, so the ticket-invalid exit still leaves
        ' them at 0 rather than at the counts from an earlier call.
        if1ErrorItemCantidad = 0
        if1EventItemCantidad = 0

        ' blnOk means "no failure so far": True lets the next step run, and False marks a
        ' failure and skips the request.
        blnOk = True
        ' The last-error fields are shared by every method of the class, so they are reset here to
        ' keep a previous call's code from being read as this call's result.
        iUltimoNumeroError = 0
        strUltimoMensajeError = ""

        ' The response fields are cleared up front, so after a failure they read empty or 0 and do
        ' not hold the previous quotation.
        strF1RespuestaCAEA = ""
        iF1RespuestaMonedaCotiz = 0
        strF1RespuestaMonedaFchCotiz = ""
        strF1RespuestaMonedaId = ""

        ' The test and production branches differ only in the URL given to the service object; any
        ' change to one branch has to be copied to the other.
        If Modo = modoFiscal.Test Then
            If f1TicketValido Then
                '//- ARMADO Y ENCABEZADO DEL CReq (Comunes a ambos Métodos)
                Dim f1Credencial As New WSAFIPFE.f1AFIPTest.FEAuthRequest
                ' Building the credential from cuit, f1token and f1sign is wrapped in Try, so a
                ' failure records code 20 with the exception text and skips the request.
                Try
                    f1Credencial.Cuit = cuit
                    f1Credencial.Token = f1token
                    f1Credencial.Sign = f1sign
                Catch ex As Exception
                    iUltimoNumeroError = 20
                    strUltimoMensajeError = ex.Message
                    blnOk = False
                End Try

                If blnOk Then

                    ' A new service object is created per call, so proxy and URL settings never
                    ' carry over between calls.
                    Dim origenf1 As New WSAFIPFE.f1AFIPTest.Service
                    ' The proxy is set only when ProxyUserName is not empty; otherwise the service
                    ' object keeps its default connection settings.
                    If ProxyUserName = "" Then

                    Else
                        origenf1.Proxy = proxydatos()
                    End If

                    ' The test branch sends the request to f1DireccionServicioTestURL.
                    origenf1.Url = f1DireccionServicioTestURL


                    ' The call has no Try around it, so a connection exception reaches the caller
                    ' directly, with the fields already reset above.
                    Dim reciboResponsef1 As WSAFIPFE.f1AFIPTest.FECotizacionResponse = origenf1.FEParamGetCotizacion(f1Credencial, strMonId, cFecha)

                    ' With a file name in ArchivoXMLRecibido, the whole response is serialized to
                    ' that file and overwrites any earlier content. A write failure goes only to
                    ' strArchivoXMLError and does not change the error code.
                    If ArchivoXMLRecibido <> "" Then
                        Try
                            Dim xsReceptorf1 As New XmlSerializer(GetType(WSAFIPFE.f1AFIPTest.FECotizacionResponse))
                            Dim writerf1 As New StreamWriter(ArchivoXMLRecibido)
                            xsReceptorf1.Serialize(writerf1, reciboResponsef1)
                            writerf1.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    ' IndiceItem is reset before af1Error and af1Event are rebuilt.
                    IndiceItem = 0


                    ' Code 100 means the call returned Nothing; in that case the error and event
                    ' arrays are left as they were reset at the start.
                    If reciboResponsef1 Is Nothing Then
                        blnOk = False
                        iUltimoNumeroError = 100
                        strUltimoMensajeError = "Sin respuesta"
                    Else


                        ' With no Errors array, the count is set to 0. ReDim without Preserve
                        ' discards the entries kept from any earlier call.
                        If reciboResponsef1.Errors Is Nothing Then
                            if1ErrorItemCantidad = 0
                            ReDim af1Error(f1ErrorItemCantidad - 1)
                            For i = 0 To f1ErrorItemCantidad - 1
                                af1Error(i).code = reciboResponsef1.Errors(i).Code
                                af1Error(i).msg = reciboResponsef1.Errors(i).Msg
                            Next
                        Else
                            ' The array is sized to the response: with 2 errors the count is 2,
                            ' ReDim af1Error(1) gives indices 0 and 1, and the loop copies both
                            ' code and message.
                            if1ErrorItemCantidad = reciboResponsef1.Errors.Length
                            ReDim af1Error(f1ErrorItemCantidad - 1)
                            For i = 0 To f1ErrorItemCantidad - 1
                                af1Error(i).code = reciboResponsef1.Errors(i).Code
                                af1Error(i).msg = reciboResponsef1.Errors(i).Msg
                            Next
                        End If
                        ' Events follow the same pattern as Errors. For example, 3 events give
                        ' if1EventItemCantidad = 3 and af1Event indices 0 to 2.
                        If reciboResponsef1.Events Is Nothing Then
                            if1EventItemCantidad = 0
                            ReDim af1Event(f1EventItemCantidad - 1)
                            For i = 0 To f1EventItemCantidad - 1
                                af1Event(i).code = reciboResponsef1.Events(i).Code
                                af1Event(i).msg = reciboResponsef1.Events(i).Msg
                            Next
                        Else
                            if1EventItemCantidad = reciboResponsef1.Events.Length
                            ReDim af1Event(f1EventItemCantidad - 1)
                            For i = 0 To f1EventItemCantidad - 1
                                af1Event(i).code = reciboResponsef1.Events(i).Code
                                af1Event(i).msg = reciboResponsef1.Events(i).Msg
                            Next
                        End If
                        ' Code 101 means the service answered without a ResultGet, so there is no
                        ' quotation to return.
                        If reciboResponsef1.ResultGet Is Nothing Then
                            iUltimoNumeroError = 101
                            strUltimoMensajeError = "Sin detalle en la respuesta"
                            blnOk = False
                        Else
                            ' The rate, date and currency id are copied exactly as the service
                            ' sends them, so the date stays a string in whatever format the
                            ' response uses.
                            iF1RespuestaMonedaCotiz = reciboResponsef1.ResultGet.MonCotiz
                            strF1RespuestaMonedaFchCotiz = reciboResponsef1.ResultGet.FchCotiz
                            strF1RespuestaMonedaId = reciboResponsef1.ResultGet.MonId

                            ' Assigning the function name sets the value returned at End Function.
                            F1ParamGetCotizacion2 = iF1RespuestaMonedaCotiz
                        End If

                    End If
                    ' After any response handling, strUltimoMensajeError is set from f1ErrorMsg1
                    ' and replaces the text written at code 100 or 101; only iUltimoNumeroError
                    ' keeps the specific code.
                    strUltimoMensajeError = f1ErrorMsg1
                End If
            Else
                ' Without a valid ticket, no credential is built and no request is sent.
                blnOk = False
                iUltimoNumeroError = 15
                strUltimoMensajeError = "Ticket inválido"
            End If
        Else

            ' Production branch: same steps as the test branch, including the credential and
            ' response types.
            If f1TicketValido Then
                '//- ARMADO Y ENCABEZADO DEL CReq (Comunes a ambos Métodos)
                Dim f1Credencial As New WSAFIPFE.f1AFIPTest.FEAuthRequest
                Try
                    f1Credencial.Cuit = cuit
                    f1Credencial.Token = f1token
                    f1Credencial.Sign = f1sign
                Catch ex As Exception
                    iUltimoNumeroError = 20
                    strUltimoMensajeError = ex.Message
                    blnOk = False
                End Try

                If blnOk Then

                    Dim origenf1 As New WSAFIPFE.f1AFIPTest.Service
                    If ProxyUserName = "" Then

                    Else
                        origenf1.Proxy = proxydatos()
                    End If

                    ' Only this URL, f1DireccionServicioURL, differs from the test branch.
                    origenf1.Url = f1DireccionServicioURL


                    ' As in the test branch, an exception from this call is not caught here.
                    Dim reciboResponsef1 As WSAFIPFE.f1AFIPTest.FECotizacionResponse = origenf1.FEParamGetCotizacion(f1Credencial, strMonId, cFecha)

                    If ArchivoXMLRecibido <> "" Then
                        Try
                            Dim xsReceptorf1 As New XmlSerializer(GetType(WSAFIPFE.f1AFIPTest.FECotizacionResponse))
                            Dim writerf1 As New StreamWriter(ArchivoXMLRecibido)
                            xsReceptorf1.Serialize(writerf1, reciboResponsef1)
                            writerf1.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    IndiceItem = 0


                    If reciboResponsef1 Is Nothing Then
                        blnOk = False
                        iUltimoNumeroError = 100
                        strUltimoMensajeError = "Sin respuesta"
                    Else


                        If reciboResponsef1.Errors Is Nothing Then
                            if1ErrorItemCantidad = 0
                            ReDim af1Error(f1ErrorItemCantidad - 1)
                            For i = 0 To f1ErrorItemCantidad - 1
                                af1Error(i).code = reciboResponsef1.Errors(i).Code
                                af1Error(i).msg = reciboResponsef1.Errors(i).Msg
                            Next
                        Else
                            if1ErrorItemCantidad = reciboResponsef1.Errors.Length
                            ReDim af1Error(f1ErrorItemCantidad - 1)
                            For i = 0 To f1ErrorItemCantidad - 1
                                af1Error(i).code = reciboResponsef1.Errors(i).Code
                                af1Error(i).msg = reciboResponsef1.Errors(i).Msg
                            Next
                        End If
                        If reciboResponsef1.Events Is Nothing Then
                            if1EventItemCantidad = 0
                            ReDim af1Event(f1EventItemCantidad - 1)
                            For i = 0 To f1EventItemCantidad - 1
                                af1Event(i).code = reciboResponsef1.Events(i).Code
                                af1Event(i).msg = reciboResponsef1.Events(i).Msg
                            Next
                        Else
                            if1EventItemCantidad = reciboResponsef1.Events.Length
                            ReDim af1Event(f1EventItemCantidad - 1)
                            For i = 0 To f1EventItemCantidad - 1
                                af1Event(i).code = reciboResponsef1.Events(i).Code
                                af1Event(i).msg = reciboResponsef1.Events(i).Msg
                            Next
                        End If
                        If reciboResponsef1.ResultGet Is Nothing Then
                            iUltimoNumeroError = 101
                            strUltimoMensajeError = "Sin detalle en la respuesta"
                            blnOk = False
                        Else
                            iF1RespuestaMonedaCotiz = reciboResponsef1.ResultGet.MonCotiz
                            strF1RespuestaMonedaFchCotiz = reciboResponsef1.ResultGet.FchCotiz
                            strF1RespuestaMonedaId = reciboResponsef1.ResultGet.MonId

                            F1ParamGetCotizacion2 = iF1RespuestaMonedaCotiz
                        End If

                    End If
                    ' As in the test branch, the message from f1ErrorMsg1 replaces any text set at
                    ' code 100 or 101.
                    strUltimoMensajeError = f1ErrorMsg1
                End If
            Else
                blnOk = False
                iUltimoNumeroError = 15
                strUltimoMensajeError = "Ticket inválido"
            End If

        End If
    End Function
    ''' <summary>
    ''' Returns the CbteNro from the service for the given point of sale and voucher type. On any
    ''' failure the Integer result keeps its default of 0, so 0 by itself does not tell a failure
    ''' from a real number; check iUltimoNumeroError.
    ''' </summary>
    Public Function F1CompUltimoAutorizado(ByVal iPtoVta As Integer, ByVal iCbteTipo As Integer) As Integer

        Dim blnOk As Boolean

        ' The counters and error fields are reset as in F1ParamGetCotizacion2, so each call
        ' reports only its own outcome.
        if1ErrorItemCantidad = 0
        if1EventItemCantidad = 0

        blnOk = True
        iUltimoNumeroError = 0
        strUltimoMensajeError = ""



        ' The two branches differ only in the URL, f1DireccionServicioTestURL here and
        ' f1DireccionServicioURL below.
        If Modo = modoFiscal.Test Then
            If f1TicketValido Then
                '//- ARMADO Y ENCABEZADO DEL CReq (Comunes a ambos Métodos)
                Dim f1Credencial As New WSAFIPFE.f1AFIPTest.FEAuthRequest
                Try
                    f1Credencial.Cuit = cuit
                    f1Credencial.Token = f1token
                    f1Credencial.Sign = f1sign
                Catch ex As Exception
                    iUltimoNumeroError = 20
                    strUltimoMensajeError = ex.Message
                    blnOk = False
                End Try

                If blnOk Then


                    ' The service object is created per call, with the proxy applied only when
                    ' ProxyUserName is set.
                    Dim origenf1 As New WSAFIPFE.f1AFIPTest.Service
                    If ProxyUserName = "" Then

                    Else
                        origenf1.Proxy = proxydatos()
                    End If

                    ' The test branch uses f1DireccionServicioTestURL.
                    origenf1.Url = f1DireccionServicioTestURL

                    Dim reciboResponsef1 As WSAFIPFE.f1AFIPTest.FERecuperaLastCbteResponse
                    ' Unlike the quotation request, this call is guarded: any exception is turned
                    ' into code 99 with the exception text, and the response is set to Nothing so
                    ' the steps below take the failure path.
                    Try
                        reciboResponsef1 = origenf1.FECompUltimoAutorizado(f1Credencial, iPtoVta, iCbteTipo)
                    Catch ex As Exception
                        reciboResponsef1 = Nothing
                        iUltimoNumeroError = 99
                        strUltimoMensajeError = "error de conexión, ver reproceso:https://docs.example/documentacion-wsfev1/wsfev1/wsfev1-fallos-conexion " & ex.Message
                    End Try

                    ' The XML dump also runs after a failed call, when the response is Nothing; a
                    ' serializer error then goes only to strArchivoXMLError.
                    If ArchivoXMLRecibido <> "" Then
                        Try
                            Dim xsReceptorf1 As New XmlSerializer(GetType(WSAFIPFE.f1AFIPTest.FERecuperaLastCbteResponse))
                            Dim writerf1 As New StreamWriter(ArchivoXMLRecibido)
                            xsReceptorf1.Serialize(writerf1, reciboResponsef1)
                            writerf1.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    IndiceItem = 0


                    ' Nothing here comes only from the Catch above, so code 99 and its message
                    ' remain.
                    If reciboResponsef1 Is Nothing Then
                        blnOk = False
                    Else


                        ' Errors and Events are copied into af1Error and af1Event in the same way
                        ' as for the quotation; ReDim without Preserve drops earlier entries.
                        If reciboResponsef1.Errors Is Nothing Then
                            if1ErrorItemCantidad = 0
                            ReDim af1Error(f1ErrorItemCantidad - 1)
                            For i = 0 To f1ErrorItemCantidad - 1
                                af1Error(i).code = reciboResponsef1.Errors(i).Code
                                af1Error(i).msg = reciboResponsef1.Errors(i).Msg
                            Next
                        Else
                            ' For example, 1 error gives if1ErrorItemCantidad = 1 and af1Error(0)
                            ' filled.
                            if1ErrorItemCantidad = reciboResponsef1.Errors.Length
                            ReDim af1Error(f1ErrorItemCantidad - 1)
                            For i = 0 To f1ErrorItemCantidad - 1
                                af1Error(i).code = reciboResponsef1.Errors(i).Code
                                af1Error(i).msg = reciboResponsef1.Errors(i).Msg
                            Next
                        End If

                        If reciboResponsef1.Events Is Nothing Then
                            if1EventItemCantidad = 0
                            ReDim af1Event(f1EventItemCantidad - 1)
                            For i = 0 To f1EventItemCantidad - 1
                                af1Event(i).code = reciboResponsef1.Events(i).Code
                                af1Event(i).msg = reciboResponsef1.Events(i).Msg
                            Next
                        Else
                            if1EventItemCantidad = reciboResponsef1.Events.Length
                            ReDim af1Event(f1EventItemCantidad - 1)
                            For i = 0 To f1EventItemCantidad - 1
                                af1Event(i).code = reciboResponsef1.Events(i).Code
                                af1Event(i).msg = reciboResponsef1.Events(i).Msg
                            Next
                        End If
                        ' The number is returned even when Errors has entries, so a caller should
                        ' check if1ErrorItemCantidad as well as the result.
                        F1CompUltimoAutorizado = reciboResponsef1.CbteNro
                        blnOk = True

                    End If
                    ' f1ErrorMsg1 fills the message only when it is still blank, so the connection
                    ' text from code 99 is kept.
                    If strUltimoMensajeError.Trim = "" Then strUltimoMensajeError = f1ErrorMsg1
                End If
            Else
                ' An invalid ticket records code 15, sends no request and leaves the result at 0.
                blnOk = False
                iUltimoNumeroError = 15
                strUltimoMensajeError = "Ticket inválido"
            End If
        Else
            ' Production branch: it mirrors the test branch step for step, differing only in the
            ' URL below.
            If f1TicketValido Then
                '//- ARMADO Y ENCABEZADO DEL CReq (Comunes a ambos Métodos)
                Dim f1Credencial As New WSAFIPFE.f1AFIPTest.FEAuthRequest
                Try
                    f1Credencial.Cuit = cuit
                    f1Credencial.Token = f1token
                    f1Credencial.Sign = f1sign
                Catch ex As Exception
                    iUltimoNumeroError = 20
                    strUltimoMensajeError = ex.Message
                    blnOk = False
                End Try

                If blnOk Then


                    Dim origenf1 As New WSAFIPFE.f1AFIPTest.Service
                    If ProxyUserName = "" Then

                    Else
                        origenf1.Proxy = proxydatos()
                    End If

                    ' Only this URL, f1DireccionServicioURL, differs from the test branch.
                    origenf1.Url = f1DireccionServicioURL

                    Dim reciboResponsef1 As WSAFIPFE.f1AFIPTest.FERecuperaLastCbteResponse
                    ' As in the test branch, any exception becomes code 99 and a Nothing response.
                    Try
                        reciboResponsef1 = origenf1.FECompUltimoAutorizado(f1Credencial, iPtoVta, iCbteTipo)
                    Catch ex As Exception
                        reciboResponsef1 = Nothing
                        iUltimoNumeroError = 99
                        strUltimoMensajeError = "error de conexión, ver reproceso:https://docs.example/documentacion-wsfev1/wsfev1/wsfev1-fallos-conexion " & ex.Message
                    End Try

                    If ArchivoXMLRecibido <> "" Then
                        Try
                            Dim xsReceptorf1 As New XmlSerializer(GetType(WSAFIPFE.f1AFIPTest.FERecuperaLastCbteResponse))
                            Dim writerf1 As New StreamWriter(ArchivoXMLRecibido)
                            xsReceptorf1.Serialize(writerf1, reciboResponsef1)
                            writerf1.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    IndiceItem = 0


                    ' Nothing again means the Catch above ran, so code 99 is already recorded.
                    If reciboResponsef1 Is Nothing Then
                        blnOk = False
                    Else


                        If reciboResponsef1.Errors Is Nothing Then
                            if1ErrorItemCantidad = 0
                            ReDim af1Error(f1ErrorItemCantidad - 1)
                            For i = 0 To f1ErrorItemCantidad - 1
                                af1Error(i).code = reciboResponsef1.Errors(i).Code
                                af1Error(i).msg = reciboResponsef1.Errors(i).Msg
                            Next
                        Else
                            if1ErrorItemCantidad = reciboResponsef1.Errors.Length
                            ReDim af1Error(f1ErrorItemCantidad - 1)
                            For i = 0 To f1ErrorItemCantidad - 1
                                af1Error(i).code = reciboResponsef1.Errors(i).Code
                                af1Error(i).msg = reciboResponsef1.Errors(i).Msg
                            Next
                        End If

                        If reciboResponsef1.Events Is Nothing Then
                            if1EventItemCantidad = 0
                            ReDim af1Event(f1EventItemCantidad - 1)
                            For i = 0 To f1EventItemCantidad - 1
                                af1Event(i).code = reciboResponsef1.Events(i).Code
                                af1Event(i).msg = reciboResponsef1.Events(i).Msg
                            Next
                        Else
                            if1EventItemCantidad = reciboResponsef1.Events.Length
                            ReDim af1Event(f1EventItemCantidad - 1)
                            For i = 0 To f1EventItemCantidad - 1
                                af1Event(i).code = reciboResponsef1.Events(i).Code
                                af1Event(i).msg = reciboResponsef1.Events(i).Msg
                            Next
                        End If
                        ' As in the test branch, the number is returned whether or not Errors was
                        ' filled.
                        F1CompUltimoAutorizado = reciboResponsef1.CbteNro
                        blnOk = True

                    End If
                    ' As in the test branch, an earlier message such as the code 99 text is kept.
                    If strUltimoMensajeError.Trim = "" Then strUltimoMensajeError = f1ErrorMsg1
                End If
            Else
                blnOk = False
                iUltimoNumeroError = 15
                strUltimoMensajeError = "Ticket inválido"
            End If
        End If


    End Function
    ''' <summary>
    ''' Sends a certificate and cCodigoSeguridad through emitir on the C2005SoapService and returns
    ''' True only when the ticket was valid and neither Catch recorded an error. The reply text goes
    ''' to xsriRespueta in test mode or to xsrirealRespueta in production, and each mode sends its
    ''' own certificate field.
    ''' </summary>
    Public Function sriEmitir(ByVal cCodigoSeguridad As String) As Boolean


        Dim blnOk As Boolean

        ' The error and event counters are reset even though this method never fills af1Error or
        ' af1Event.
        if1ErrorItemCantidad = 0
        if1EventItemCantidad = 0

        blnOk = True
        iUltimoNumeroError = 0
        strUltimoMensajeError = ""
        ' Both reply fields are cleared, so after a failed or skipped call neither one holds an
        ' earlier reply.
        xsriRespueta = ""
        xsrirealRespueta = ""


        ' The test and production branches differ in the URL, the certificate field, the reply
        ' field and the service name given to capturarTrafico.
        If Modo = modoFiscal.Test Then
            If sriTicketValido Then


                If blnOk Then

                    ' The proxy is applied through a cast to HttpWebClientProtocol, the base class
                    ' of the service proxy in System.Web.Services.
                    Dim reciboTest As New WSAFIPFEC.sri.certificado
                    Dim responsesri As String
                    Dim serviciosri As New WSAFIPFEC.sri.C2005SoapService
                    If ProxyUserName = "" Then

                    Else
                        DirectCast(serviciosri, System.Web.Services.Protocols.HttpWebClientProtocol).Proxy = proxydatos()
                    End If

                    ' Create an instance of the XmlSerializer specifying type.

                    If ArchivoXMLEnviado <> "" Then
                        ' The outgoing certificate is serialized before the call, so the file in
                        ' ArchivoXMLEnviado exists even if the call fails. A write error goes only
                        ' to strArchivoXMLError.
                        Try
                            Dim xSerializer As New XmlSerializer(GetType(WSAFIPFEC.sri.certificado))

                            ' To write the file, a TextWriter is used.
                            Dim writer As TextWriter = _
                                New StreamWriter(ArchivoXMLEnviado)

                            ' Serialize the certificate and close the TextWriter.
                            xSerializer.Serialize(writer, xsriCertificado)
                            writer.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If
                    ' The test branch uses sriDireccionServicioTestURL.
                    serviciosri.Url = sriDireccionServicioTestURL
                    ' capturarTrafico is called with False before the request and True after it,
                    ' so the two calls bracket a single emitir.
                    capturarTrafico("", "WSAFIPFEC.SRITEST.C2005SOAPSERVICE", "EMITIR", False)
                    ' intervenido is a shared flag on GetRawResponseSoapExtension; it is set only
                    ' for this call and cleared after it. Both Catch blocks handle every
                    ' exception, so the reset below always runs.
                    GetRawResponseSoapExtension.intervenido = True
                    ' The order of the Catch blocks matters: Visual Basic uses the first one that
                    ' matches, so placing Exception first would send InvalidOperationException to
                    ' code 99 as well.
                    Try
                        xsriRespueta = serviciosri.emitir(sritoken, srisign, cuit, xsriCertificado, cCodigoSeguridad)
                    Catch ex As System.InvalidOperationException
                        ' Code 95 covers an InvalidOperationException raised while the call runs.
                        ' The message comes from the raw reply text when
                        ' serviciosri.ultimoxmlrecibido holds any, and from the exception
                        ' otherwise.
                        iUltimoNumeroError = 95
                        If serviciosri.ultimoxmlrecibido = "" Then
                            strUltimoMensajeError = ex.Message
                        Else
                            strUltimoMensajeError = leerxmlsoaperror(serviciosri.ultimoxmlrecibido)
                        End If
                        ' For code 95 the raw reply text is written to ArchivoXMLRecibido as it
                        ' is, since no response object exists to serialize.
                        If ArchivoXMLRecibido <> "" Then
                            Try
                                System.IO.File.WriteAllText(ArchivoXMLRecibido, serviciosri.ultimoxmlrecibido)
                            Catch ex2 As Exception
                                strArchivoXMLError = ex2.Message
                            End Try
                        End If
                    Catch ex As Exception
                        ' Any other exception is recorded as code 99, with the exception text
                        ' after the fixed prefix.
                        responsesri = ""
                        iUltimoNumeroError = 99
                        strUltimoMensajeError = "error de conexión " + ex.Message
                    End Try

                    ' Clearing intervenido here keeps later calls on the same shared flag from
                    ' being affected by this one.
                    GetRawResponseSoapExtension.intervenido = False
                    capturarTrafico("", "WSAFIPFEC.SRITEST.C2005SOAPSERVICE", "EMITIR", True)

                    ' blnOk is set from iUltimoNumeroError, so sriEmitir returns False when a
                    ' Catch above recorded code 95 or 99, as it does for code 15.
                    blnOk = (iUltimoNumeroError = 0)




                    IndiceItem = 0




                End If
            Else
                ' An invalid ticket makes sriEmitir return False with code 15, and nothing is
                ' sent.
                blnOk = False
                iUltimoNumeroError = 15
                strUltimoMensajeError = "Ticket inválido"
            End If
        Else


            ' Production branch: it uses sriDireccionServicioURL, xsrirealCertificado and
            ' xsrirealRespueta.
            If sriTicketValido Then


                If blnOk Then

                    Dim reciboReal As New WSAFIPFEC.sri.certificado
                    Dim responsesri As String
                    Dim serviciosri As New WSAFIPFEC.sri.C2005SoapService
                    If ProxyUserName = "" Then

                    Else
                        DirectCast(serviciosri, System.Web.Services.Protocols.HttpWebClientProtocol).Proxy = proxydatos()
                    End If
                    ' Here the URL is set before the certificate is serialized; only the order
                    ' differs from the test branch, not the result.
                    serviciosri.Url = sriDireccionServicioURL
                    ' Create an instance of the XmlSerializer specifying type.

                    If ArchivoXMLEnviado <> "" Then
                        ' The production certificate, xsrirealCertificado, is the one written to
                        ' ArchivoXMLEnviado.
                        Try
                            Dim xSerializer As New XmlSerializer(GetType(WSAFIPFEC.sri.certificado))

                            ' To write the file, a TextWriter is used.
                            Dim writer As TextWriter = _
                                New StreamWriter(ArchivoXMLEnviado)

                            ' Serialize the certificate and close the TextWriter.
                            xSerializer.Serialize(writer, xsrirealCertificado)
                            writer.Close()
                        Catch ex As Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If
                    ' The capture is tagged with the production service name, so captured traffic
                    ' can be told apart from test traffic.
                    capturarTrafico("", "WSAFIPFEC.SRI.C2005SOAPSERVICE", "EMITIR", False)
                    GetRawResponseSoapExtension.intervenido = True
                    Try
                        ' The reply is stored in xsrirealRespueta, while xsriRespueta stays empty
                        ' after the reset above.
                        xsrirealRespueta = serviciosri.emitir(sritoken, srisign, cuit, xsrirealCertificado, cCodigoSeguridad)
                    Catch ex As System.InvalidOperationException
                        iUltimoNumeroError = 95
                        If serviciosri.ultimoxmlrecibido = "" Then
                            strUltimoMensajeError = ex.Message
                        Else
                            strUltimoMensajeError = leerxmlsoaperror(serviciosri.ultimoxmlrecibido)
                        End If
                        If ArchivoXMLRecibido <> "" Then
                            Try
                                System.IO.File.WriteAllText(ArchivoXMLRecibido, serviciosri.ultimoxmlrecibido)
                            Catch ex2 As Exception
                                strArchivoXMLError = ex2.Message
                            End Try
                        End If
                    Catch ex As Exception
                        responsesri = ""
                        iUltimoNumeroError = 99
                        strUltimoMensajeError = "error de conexión " + ex.Message
                    End Try

                    ' As in the test branch, the shared flag is cleared whatever the call's
                    ' outcome.
                    GetRawResponseSoapExtension.intervenido = False
                    capturarTrafico("", "WSAFIPFEC.SRI.C2005SOAPSERVICE", "EMITIR", True)

                    ' As in the test branch, the return value reflects the outcome of emitir.
                    blnOk = (iUltimoNumeroError = 0)




                    IndiceItem = 0



                End If
            Else
                ' An invalid ticket returns False with code 15.
                blnOk = False
                iUltimoNumeroError = 15
                strUltimoMensajeError = "Ticket inválido"
            End If
        End If


        ' blnOk is True only when the ticket was valid and iUltimoNumeroError is still 0 after the
        ' call.
        Return blnOk
    End Function

End Class
