' Asks a SOAP web service for the rejected CTG entries of the CUIT passed in, then copies the
' reply into fields that the Factura class shares with its other CTG calls.
' g1ConsultarCTGrechazados picks a path from g1Version: 1 goes to g2ConsultarCTGrechazados, 4 goes
' to g4ConsultarCTGrechazados, and any other value runs its own request against the CTGService_v11
' proxies. g2ConsultarCTGrechazados does the same work against CTGService_v30. Each path clears
' the result fields and builds the auth block from gtoken and gsign. It can write the request and
' the reply to XML files, then calls the service and fills ag1Consulta and ag1RespuestaCTGErrores
' along with their counts. Failures inside the Try blocks are caught and reported through the
' Boolean result, strUltimoMensajeError and iUltimoNumeroError, so callers must read those fields
' after a False return.
Imports System
Imports System.io
Imports System.Xml
Imports System.Xml.Serialization
Imports System.Web.Services.Protocols
Imports System.Web.HttpUtility
Imports System.Web
Imports Microsoft.VisualBasic

Partial Public Class Factura
#Region "Variables Internas"

#End Region

#Region "Estructuras"
    ''' <summary>
    ''' Returns True when the service answered with a list of rejected entries. Returns False when
    ''' the auth setup failed, no reply came back, the reply had no list, or an exception was
    ''' caught. For g1Version 1 and 4, the result and all field updates come from the delegated
    ''' method.
    ''' </summary>
    Function g1ConsultarCTGrechazados(ByVal strCUITRepresentado As String) As Boolean
        If g1Version = 1 Then
            ' Version 1 runs the v30 service path in g2ConsultarCTGrechazados, not the v11 path
            ' written below.
            g1ConsultarCTGrechazados = g2ConsultarCTGrechazados(strCUITRepresentado)
        ElseIf g1Version = 4 Then
            g1ConsultarCTGrechazados = g4ConsultarCTGrechazados(strCUITRepresentado)
        Else
            ' iIndice walks the reply arrays. iIndice2 holds the upper bound given to ReDim, which
            ' is always the item count minus one.
            Dim iIndice, iIndice2 As Integer
            ' The result starts as True and each failing step sets it to False. Later steps test
            ' it to decide whether to go on.
            g1ConsultarCTGrechazados = True
            ' Clearing the last error means a successful call leaves an empty message and number
            ' 0, not the values from an earlier call.
            Me.strUltimoMensajeError = ""
            Me.iUltimoNumeroError = 0
            ' These CTG response fields are not filled by this query. Clearing them stops values
            ' from an earlier CTG call being read as part of this reply.
            g1lRespuestaCTGCartaPorte = 0
            g1lRespuestaCTGCodigoOperacion = 0
            g1lRespuestaCTG = 0
            g1strRespuestaCTGFecha = ""
            g1strRespuestaCTGFechaEmision = ""
            g1strRespuestaCTGVigenciaDesde = ""
            g1strRespuestaCTGVigenciaHasta = ""
            g1iRespuestaCTGControlItemCantidad = 0
            ' The entry count is zeroed first, so every failure path reports 0 rejected entries.
            ' ag1Consulta itself is only resized once a list arrives, so callers must loop by this
            ' count and not by the array length.
            Me.g1CTGConsultaItemCantidad = 0
            g1iRespuestaCTGErrorItemCantidad = 0

            ' ReDim with upper bound 0 leaves one blank element in each array. After a call with
            ' no errors the array length is 1 while the count is 0, so loops must use the count
            ' fields.
            ReDim ag1RespuestaCTGControles(0)
            ReDim ag1RespuestaCTGErrores(0)

            ' Test mode uses the g1AFIPTest proxy types and g1DireccionServicioTestURL. Every
            ' other Modo value takes the production branch.
            If Modo = modoFiscal.Test Then
                Dim authT As WSAFIPFE.g1AFIPTest.authType = New WSAFIPFE.g1AFIPTest.authType
                ' A failure while filling the auth block is reported as error 55 and skips the
                ' service call entirely.
                Try
                    authT.cuitRepresentado = strCUITRepresentado
                    authT.token = gtoken
                    authT.sign = gsign
                Catch ex As Exception
                    iUltimoNumeroError = 55
                    strUltimoMensajeError = ex.Message()
                    g1ConsultarCTGrechazados = False
                End Try
                ' Still True here only if the auth block was built without an exception.
                If g1ConsultarCTGrechazados Then
                    Try
                        Dim oOperacionT As New WSAFIPFE.g1AFIPTest.consultarCTGRechazadosRequestType
                        Dim oRespuestaCTGT As WSAFIPFE.g1AFIPTest.consultarCTGRechazadosReturnType

                        ' A new proxy is created on each call, and its Url is replaced by the
                        ' configured test address before the request is sent.
                        Dim oservicioT As New WSAFIPFE.g1AFIPTest.CTGService_v11
                        oservicioT.Url = Me.g1DireccionServicioTestURL
                        ' The web proxy is replaced only when a proxy user name is set. With an
                        ' empty ProxyUserName the service object's Proxy property is left
                        ' untouched.
                        If ProxyUserName = "" Then
                        Else
                            oservicioT.Proxy = proxydatos()
                        End If

                        ' The request carries only the auth block, so the query is scoped by the
                        ' represented CUIT together with the token and sign.
                        oOperacionT.auth = authT
                        ' When a path is configured, the request is written as XML before sending,
                        ' so the file exists even if the call then fails. A write failure only
                        ' sets strArchivoXMLError and does not stop the call. StreamWriter on a
                        ' path replaces an existing file, so only the latest request is kept.
                        If Not ArchivoXMLEnviado = vbNullString Then
                            Try
                                Dim xmlserC As System.Xml.Serialization.XmlSerializer = New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFE.g1AFIPTest.consultarCTGRechazadosRequestType))
                                Dim xmlfileC As System.IO.StreamWriter = New System.IO.StreamWriter(ArchivoXMLEnviado)
                                xmlserC.Serialize(xmlfileC, oOperacionT)
                                xmlfileC.Close()
                            Catch ex As System.Exception
                                strArchivoXMLError = ex.Message
                            End Try
                        End If

                        ' A SOAP fault raises SoapException and any other failure raises a general
                        ' exception. The two Catch blocks below handle them differently.
                        oRespuestaCTGT = oservicioT.consultarCTGRechazados(oOperacionT)

                        ' A null reply is error 101. Exit Try leaves the block, so neither the
                        ' reply file nor the result arrays are touched.
                        If oRespuestaCTGT Is Nothing Then
                            g1ConsultarCTGrechazados = False
                            iUltimoNumeroError = 101 ' "No se obtuvo respuesta del Webservice"
                            strUltimoMensajeError = "sin respuesta"
                            Exit Try
                        End If

                        ' The reply is saved only after the null check and before the list check,
                        ' so a reply without entries is still written. As with the request dump,
                        ' failures here only set strArchivoXMLError.
                        If Not ArchivoXMLRecibido = vbNullString Then
                            Try
                                Dim xmlserC As System.Xml.Serialization.XmlSerializer = New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFE.g1AFIPTest.consultarCTGRechazadosReturnType))
                                Dim xmlfileC As System.IO.StreamWriter = New System.IO.StreamWriter(ArchivoXMLRecibido)
                                xmlserC.Serialize(xmlfileC, oRespuestaCTGT)
                                xmlfileC.Close()
                            Catch ex As System.Exception
                                strArchivoXMLError = ex.Message
                            End Try
                        End If
                        ' A reply without a list returns False but sets no error number or
                        ' message, so iUltimoNumeroError stays 0. The service error list below is
                        ' still copied in this case.
                        If oRespuestaCTGT.arrayConsultarCTGRechazados Is Nothing Then
                            g1ConsultarCTGrechazados = False
                        Else
                            ' Example: a reply with 3 entries sets the count to 3, and ReDim
                            ' ag1Consulta(2) gives slots 0 to 2 for the loop to fill. An empty
                            ' list that is not null gives ReDim ag1Consulta(-1), a zero-length
                            ' array; the loop does not run and the result stays True.
                            Me.g1CTGConsultaItemCantidad = oRespuestaCTGT.arrayConsultarCTGRechazados.Length
                            iIndice2 = Me.g1CTGConsultaItemCantidad - 1
                            ReDim ag1Consulta(iIndice2)
                            For iIndice = 0 To Me.g1CTGConsultaItemCantidad - 1
                                ag1Consulta(iIndice).cartaporte = oRespuestaCTGT.arrayConsultarCTGRechazados(iIndice).cartaPorte
                                ag1Consulta(iIndice).ctg = oRespuestaCTGT.arrayConsultarCTGRechazados(iIndice).ctg
                                ' The source field destinatario is stored in the structure field
                                ' spelled destintario.
                                ag1Consulta(iIndice).destintario = oRespuestaCTGT.arrayConsultarCTGRechazados(iIndice).destinatario
                                ag1Consulta(iIndice).destino = oRespuestaCTGT.arrayConsultarCTGRechazados(iIndice).destino
                                ag1Consulta(iIndice).fecharechazo = oRespuestaCTGT.arrayConsultarCTGRechazados(iIndice).fechaRechazo
                                ag1Consulta(iIndice).observaciones = oRespuestaCTGT.arrayConsultarCTGRechazados(iIndice).observaciones
                            Next
                        End If

                        ' If arrayErrores is Nothing, the count keeps its reset value of 0.
                        If oRespuestaCTGT.arrayErrores IsNot Nothing Then g1iRespuestaCTGErrorItemCantidad = oRespuestaCTGT.arrayErrores.Length
                        ' With a count of 0 the upper bound is -1. The array then keeps the single
                        ' blank slot from the reset at the top.
                        iIndice2 = g1iRespuestaCTGErrorItemCantidad - 1
                        ' Errors from the service do not change the Boolean result. A reply can
                        ' carry both entries and errors and still return True, so callers must
                        ' check the error count separately.
                        If iIndice2 >= 0 Then
                            ' Example: 2 error strings give ReDim (1), and slots 0 and 1 get the
                            ' texts in reply order.
                            ReDim ag1RespuestaCTGErrores(iIndice2)
                            For iIndice = 0 To g1iRespuestaCTGErrorItemCantidad - 1
                                ag1RespuestaCTGErrores(iIndice).descripcion = oRespuestaCTGT.arrayErrores(iIndice)
                            Next
                        End If
                    Catch Soapex As SoapException
                        ' A SOAP fault's message and code are kept in gstrErrorMensaje and
                        ' gstrErrorCodigo as well as in strUltimoMensajeError. iUltimoNumeroError
                        ' is not set here and keeps the 0 from the reset.
                        g1ConsultarCTGrechazados = False
                        gstrErrorMensaje = Soapex.Message
                        gstrErrorCodigo = (Soapex.Code).ToString
                        strUltimoMensajeError = Soapex.Message
                    Catch ex As Exception
                        ' Any other exception is reported as error 7. This includes one raised
                        ' while copying the reply, for example from a null item in the entry list.
                        strUltimoMensajeError = ex.Message()
                        iUltimoNumeroError = 7 'Webservice hubo un error
                        g1ConsultarCTGrechazados = False
                    End Try
                End If
            Else
                'Produccion
                Dim auth1 As WSAFIPFE.g1AFIP.authType = New WSAFIPFE.g1AFIP.authType
                ' The production branch repeats the test branch step for step. It differs only in
                ' using the g1AFIP proxy types and g1DireccionServicioURL.
                Try
                    auth1.cuitRepresentado = strCUITRepresentado
                    auth1.token = gtoken
                    auth1.sign = gsign
                Catch ex As Exception
                    iUltimoNumeroError = 55
                    strUltimoMensajeError = ex.Message()
                    g1ConsultarCTGrechazados = False
                End Try
                ' Skipped when the auth block failed, leaving error 55 as the outcome.
                If g1ConsultarCTGrechazados Then
                    Try
                        Dim oOperacion1 As New WSAFIPFE.g1AFIP.consultarCTGRechazadosRequestType
                        Dim oRespuestaCTG1 As WSAFIPFE.g1AFIP.consultarCTGRechazadosReturnType

                        Dim oservicio1 As New WSAFIPFE.g1AFIP.CTGService_v11
                        oservicio1.Url = Me.g1DireccionServicioURL
                        If ProxyUserName = "" Then
                        Else
                            oservicio1.Proxy = proxydatos()
                        End If

                        oOperacion1.auth = auth1
                        If Not ArchivoXMLEnviado = vbNullString Then
                            Try
                                Dim xmlserC As System.Xml.Serialization.XmlSerializer = New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFE.g1AFIP.consultarCTGRechazadosRequestType))
                                Dim xmlfileC As System.IO.StreamWriter = New System.IO.StreamWriter(ArchivoXMLEnviado)
                                xmlserC.Serialize(xmlfileC, oOperacion1)
                                xmlfileC.Close()
                            Catch ex As System.Exception
                                strArchivoXMLError = ex.Message
                            End Try
                        End If

                        ' The possible outcomes match the test call: a reply, a null reply (error
                        ' 101), a SoapException, or another exception (error 7).
                        oRespuestaCTG1 = oservicio1.consultarCTGRechazados(oOperacion1)

                        If oRespuestaCTG1 Is Nothing Then
                            g1ConsultarCTGrechazados = False
                            iUltimoNumeroError = 101 ' "No se obtuvo respuesta del Webservice"
                            strUltimoMensajeError = "sin respuesta"
                            Exit Try
                        End If

                        If Not ArchivoXMLRecibido = vbNullString Then
                            Try
                                Dim xmlserC As System.Xml.Serialization.XmlSerializer = New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFE.g1AFIP.consultarCTGRechazadosReturnType))
                                Dim xmlfileC As System.IO.StreamWriter = New System.IO.StreamWriter(ArchivoXMLRecibido)
                                xmlserC.Serialize(xmlfileC, oRespuestaCTG1)
                                xmlfileC.Close()
                            Catch ex As System.Exception
                                strArchivoXMLError = ex.Message
                            End Try
                        End If
                        ' Same rule as the test branch: no list gives False with error number 0.
                        ' The earlier ag1Consulta contents stay in place while the count reads 0.
                        If oRespuestaCTG1.arrayConsultarCTGRechazados Is Nothing Then
                            g1ConsultarCTGrechazados = False
                        Else
                            Me.g1CTGConsultaItemCantidad = oRespuestaCTG1.arrayConsultarCTGRechazados.Length
                            iIndice2 = Me.g1CTGConsultaItemCantidad - 1
                            ReDim ag1Consulta(iIndice2)
                            For iIndice = 0 To Me.g1CTGConsultaItemCantidad - 1
                                ag1Consulta(iIndice).cartaporte = oRespuestaCTG1.arrayConsultarCTGRechazados(iIndice).cartaPorte
                                ag1Consulta(iIndice).ctg = oRespuestaCTG1.arrayConsultarCTGRechazados(iIndice).ctg
                                ag1Consulta(iIndice).destintario = oRespuestaCTG1.arrayConsultarCTGRechazados(iIndice).destinatario
                                ag1Consulta(iIndice).destino = oRespuestaCTG1.arrayConsultarCTGRechazados(iIndice).destino
                                ag1Consulta(iIndice).fecharechazo = oRespuestaCTG1.arrayConsultarCTGRechazados(iIndice).fechaRechazo
                                ag1Consulta(iIndice).observaciones = oRespuestaCTG1.arrayConsultarCTGRechazados(iIndice).observaciones
                            Next
                        End If

                        If oRespuestaCTG1.arrayErrores IsNot Nothing Then g1iRespuestaCTGErrorItemCantidad = oRespuestaCTG1.arrayErrores.Length
                        iIndice2 = g1iRespuestaCTGErrorItemCantidad - 1
                        ' The error array is resized only when at least one error came back.
                        ' Otherwise the blank slot from the reset stays.
                        If iIndice2 >= 0 Then
                            ReDim ag1RespuestaCTGErrores(iIndice2)
                            For iIndice = 0 To g1iRespuestaCTGErrorItemCantidad - 1
                                ag1RespuestaCTGErrores(iIndice).descripcion = oRespuestaCTG1.arrayErrores(iIndice)
                            Next
                        End If
                    Catch SoapEX As SoapException
                        g1ConsultarCTGrechazados = False
                        gstrErrorMensaje = SoapEX.Message
                        gstrErrorCodigo = (SoapEX.Code).ToString
                        strUltimoMensajeError = SoapEX.Message
                    Catch ex As Exception
                        strUltimoMensajeError = ex.Message()
                        iUltimoNumeroError = 7 'Webservice hubo un error
                        g1ConsultarCTGrechazados = False
                    End Try
                End If
            End If

            ' Runs on every path through the inline branch, including failures and Exit Try,
            ' because it follows both End Try blocks. g2ConsultarCTGrechazados clears it at its
            ' own end as well.
            g1ccNoEspecificar = Nothing
        End If
    End Function
    ''' <summary>
    ''' Follows the same sequence as the inline path of g1ConsultarCTGrechazados, but uses the
    ''' g2AFIP and g2AFIPTest proxy types, CTGService_v30 and the g2 service URLs. It writes into
    ''' the same g1-prefixed counts and ag1 arrays, so callers read the outcome the same way
    ''' whichever path ran. Friend scope allows direct calls from inside the assembly, besides the
    ''' g1Version 1 route.
    ''' </summary>
    Friend Function g2ConsultarCTGrechazados(ByVal strCUITRepresentado As String) As Boolean
        Dim iIndice, iIndice2 As Integer
        g2ConsultarCTGrechazados = True
        ' The same resets as the dispatcher's inline path. They are needed here too, because this
        ' method can be entered directly and not only through g1ConsultarCTGrechazados.
        Me.strUltimoMensajeError = ""
        Me.iUltimoNumeroError = 0
        g1lRespuestaCTGCartaPorte = 0
        g1lRespuestaCTGCodigoOperacion = 0
        g1lRespuestaCTG = 0
        g1strRespuestaCTGFecha = ""
        g1strRespuestaCTGFechaEmision = ""
        g1strRespuestaCTGVigenciaDesde = ""
        g1strRespuestaCTGVigenciaHasta = ""
        g1iRespuestaCTGControlItemCantidad = 0
        Me.g1CTGConsultaItemCantidad = 0
        g1iRespuestaCTGErrorItemCantidad = 0

        ' Shrinking both arrays to one blank slot drops the controls and errors kept from an
        ' earlier call.
        ReDim ag1RespuestaCTGControles(0)
        ReDim ag1RespuestaCTGErrores(0)

        ' Test mode selects the g2AFIPTest proxy and g2DireccionServicioTestURL. Any other mode
        ' uses the g2AFIP proxy and g2DireccionServicioURL.
        If Modo = modoFiscal.Test Then
            Dim authT As WSAFIPFE.g2AFIPTest.authType = New WSAFIPFE.g2AFIPTest.authType
            ' Auth failures are error 55 and skip the call, as on the v11 path.
            Try
                authT.cuitRepresentado = strCUITRepresentado
                authT.token = gtoken
                authT.sign = gsign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message()
                g2ConsultarCTGrechazados = False
            End Try
            If g2ConsultarCTGrechazados Then
                Try
                    Dim oOperacionT As New WSAFIPFE.g2AFIPTest.consultarCTGRechazadosRequestType
                    Dim oRespuestaCTGT As WSAFIPFE.g2AFIPTest.consultarCTGRechazadosReturnType

                    ' A fresh v30 proxy is created on each call. Its Url must be set before the
                    ' call, because the request goes to whatever address Url holds at that moment.
                    Dim oservicioT As New WSAFIPFE.g2AFIPTest.CTGService_v30
                    oservicioT.Url = Me.g2DireccionServicioTestURL
                    If ProxyUserName = "" Then
                    Else
                        oservicioT.Proxy = proxydatos()
                    End If

                    oOperacionT.auth = authT
                    ' Optional request dump, written before sending. A file error here only sets
                    ' strArchivoXMLError.
                    If Not ArchivoXMLEnviado = vbNullString Then
                        Try
                            Dim xmlserC As System.Xml.Serialization.XmlSerializer = New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFE.g2AFIPTest.consultarCTGRechazadosRequestType))
                            Dim xmlfileC As System.IO.StreamWriter = New System.IO.StreamWriter(ArchivoXMLEnviado)
                            xmlserC.Serialize(xmlfileC, oOperacionT)
                            xmlfileC.Close()
                        Catch ex As System.Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    ' Possible outcomes: a reply object, null (error 101), a SoapException
                    ' (message and code kept, error number left at 0), or another exception (error
                    ' 7).
                    oRespuestaCTGT = oservicioT.consultarCTGRechazados(oOperacionT)

                    If oRespuestaCTGT Is Nothing Then
                        g2ConsultarCTGrechazados = False
                        iUltimoNumeroError = 101 ' "No se obtuvo respuesta del Webservice"
                        strUltimoMensajeError = "sin respuesta"
                        ' Exit Try skips the reply dump and the copying, and execution continues
                        ' at the reset of g1ccNoEspecificar.
                        Exit Try
                    End If

                    ' The reply is dumped before the list check, so a reply without entries is
                    ' still saved.
                    If Not ArchivoXMLRecibido = vbNullString Then
                        Try
                            Dim xmlserC As System.Xml.Serialization.XmlSerializer = New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFE.g2AFIPTest.consultarCTGRechazadosReturnType))
                            Dim xmlfileC As System.IO.StreamWriter = New System.IO.StreamWriter(ArchivoXMLRecibido)
                            xmlserC.Serialize(xmlfileC, oRespuestaCTGT)
                            xmlfileC.Close()
                        Catch ex As System.Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If
                    ' No list means a False result with no error number, while any service errors
                    ' below are still copied.
                    If oRespuestaCTGT.arrayConsultarCTGRechazados Is Nothing Then
                        g2ConsultarCTGrechazados = False
                    Else
                        ' The v30 reply is mapped field for field into the same ag1Consulta layout
                        ' as the v11 reply, with the count set first and the upper bound at count
                        ' minus one.
                        Me.g1CTGConsultaItemCantidad = oRespuestaCTGT.arrayConsultarCTGRechazados.Length
                        iIndice2 = Me.g1CTGConsultaItemCantidad - 1
                        ReDim ag1Consulta(iIndice2)
                        For iIndice = 0 To Me.g1CTGConsultaItemCantidad - 1
                            ag1Consulta(iIndice).cartaporte = oRespuestaCTGT.arrayConsultarCTGRechazados(iIndice).cartaPorte
                            ag1Consulta(iIndice).ctg = oRespuestaCTGT.arrayConsultarCTGRechazados(iIndice).ctg
                            ag1Consulta(iIndice).destintario = oRespuestaCTGT.arrayConsultarCTGRechazados(iIndice).destinatario
                            ag1Consulta(iIndice).destino = oRespuestaCTGT.arrayConsultarCTGRechazados(iIndice).destino
                            ag1Consulta(iIndice).fecharechazo = oRespuestaCTGT.arrayConsultarCTGRechazados(iIndice).fechaRechazo
                            ag1Consulta(iIndice).observaciones = oRespuestaCTGT.arrayConsultarCTGRechazados(iIndice).observaciones
                        Next
                    End If

                    If oRespuestaCTGT.arrayErrores IsNot Nothing Then g1iRespuestaCTGErrorItemCantidad = oRespuestaCTGT.arrayErrores.Length
                    iIndice2 = g1iRespuestaCTGErrorItemCantidad - 1
                    ' A non-empty error list leaves the result True when entries were also
                    ' returned.
                    If iIndice2 >= 0 Then
                        ReDim ag1RespuestaCTGErrores(iIndice2)
                        For iIndice = 0 To g1iRespuestaCTGErrorItemCantidad - 1
                            ag1RespuestaCTGErrores(iIndice).descripcion = oRespuestaCTGT.arrayErrores(iIndice)
                        Next
                    End If
                Catch Soapex As SoapException
                    ' Sets the result to False and records the SOAP fault's message and code. The
                    ' error number stays at 0.
                    g2ConsultarCTGrechazados = False
                    gstrErrorMensaje = Soapex.Message
                    gstrErrorCodigo = (Soapex.Code).ToString
                    strUltimoMensajeError = Soapex.Message
                Catch ex As Exception
                    ' Error 7 covers every non-SOAP exception, including ones raised while copying
                    ' the reply.
                    strUltimoMensajeError = ex.Message()
                    iUltimoNumeroError = 7 'Webservice hubo un error
                    g2ConsultarCTGrechazados = False
                End Try
            End If
        Else
            'Produccion
            Dim auth1 As WSAFIPFE.g2AFIP.authType = New WSAFIPFE.g2AFIP.authType
            ' The production branch mirrors the test branch with the g2AFIP types.
            Try
                auth1.cuitRepresentado = strCUITRepresentado
                auth1.token = gtoken
                auth1.sign = gsign
            Catch ex As Exception
                iUltimoNumeroError = 55
                strUltimoMensajeError = ex.Message()
                g2ConsultarCTGrechazados = False
            End Try
            If g2ConsultarCTGrechazados Then
                Try
                    Dim oOperacion1 As New WSAFIPFE.g2AFIP.consultarCTGRechazadosRequestType
                    Dim oRespuestaCTG1 As WSAFIPFE.g2AFIP.consultarCTGRechazadosReturnType

                    Dim oservicio1 As New WSAFIPFE.g2AFIP.CTGService_v30
                    ' The production address comes from g2DireccionServicioURL.
                    oservicio1.Url = Me.g2DireccionServicioURL
                    If ProxyUserName = "" Then
                    Else
                        oservicio1.Proxy = proxydatos()
                    End If

                    oOperacion1.auth = auth1
                    If Not ArchivoXMLEnviado = vbNullString Then
                        Try
                            Dim xmlserC As System.Xml.Serialization.XmlSerializer = New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFE.g2AFIP.consultarCTGRechazadosRequestType))
                            Dim xmlfileC As System.IO.StreamWriter = New System.IO.StreamWriter(ArchivoXMLEnviado)
                            xmlserC.Serialize(xmlfileC, oOperacion1)
                            xmlfileC.Close()
                        Catch ex As System.Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If

                    ' The call and its outcome handling are the same as in the test branch.
                    oRespuestaCTG1 = oservicio1.consultarCTGRechazados(oOperacion1)

                    If oRespuestaCTG1 Is Nothing Then
                        g2ConsultarCTGrechazados = False
                        iUltimoNumeroError = 101 ' "No se obtuvo respuesta del Webservice"
                        strUltimoMensajeError = "sin respuesta"
                        ' Leaves the Try block with error 101, so the arrays keep the state set by
                        ' the resets.
                        Exit Try
                    End If

                    If Not ArchivoXMLRecibido = vbNullString Then
                        Try
                            Dim xmlserC As System.Xml.Serialization.XmlSerializer = New System.Xml.Serialization.XmlSerializer(GetType(WSAFIPFE.g2AFIP.consultarCTGRechazadosReturnType))
                            Dim xmlfileC As System.IO.StreamWriter = New System.IO.StreamWriter(ArchivoXMLRecibido)
                            xmlserC.Serialize(xmlfileC, oRespuestaCTG1)
                            xmlfileC.Close()
                        Catch ex As System.Exception
                            strArchivoXMLError = ex.Message
                        End Try
                    End If
                    ' Same no-list rule: False, error number 0, and the count left at 0.
                    If oRespuestaCTG1.arrayConsultarCTGRechazados Is Nothing Then
                        g2ConsultarCTGrechazados = False
                    Else
                        Me.g1CTGConsultaItemCantidad = oRespuestaCTG1.arrayConsultarCTGRechazados.Length
                        iIndice2 = Me.g1CTGConsultaItemCantidad - 1
                        ReDim ag1Consulta(iIndice2)
                        For iIndice = 0 To Me.g1CTGConsultaItemCantidad - 1
                            ag1Consulta(iIndice).cartaporte = oRespuestaCTG1.arrayConsultarCTGRechazados(iIndice).cartaPorte
                            ag1Consulta(iIndice).ctg = oRespuestaCTG1.arrayConsultarCTGRechazados(iIndice).ctg
                            ag1Consulta(iIndice).destintario = oRespuestaCTG1.arrayConsultarCTGRechazados(iIndice).destinatario
                            ag1Consulta(iIndice).destino = oRespuestaCTG1.arrayConsultarCTGRechazados(iIndice).destino
                            ag1Consulta(iIndice).fecharechazo = oRespuestaCTG1.arrayConsultarCTGRechazados(iIndice).fechaRechazo
                            ag1Consulta(iIndice).observaciones = oRespuestaCTG1.arrayConsultarCTGRechazados(iIndice).observaciones
                        Next
                    End If

                    ' A count of 0 here leaves iIndice2 at -1 below, so the resize and the loop
                    ' are skipped. Example: 1 error gives ReDim (0), the same single-slot shape as
                    ' the reset but with its text filled in.
                    If oRespuestaCTG1.arrayErrores IsNot Nothing Then g1iRespuestaCTGErrorItemCantidad = oRespuestaCTG1.arrayErrores.Length
                    iIndice2 = g1iRespuestaCTGErrorItemCantidad - 1
                    If iIndice2 >= 0 Then
                        ReDim ag1RespuestaCTGErrores(iIndice2)
                        For iIndice = 0 To g1iRespuestaCTGErrorItemCantidad - 1
                            ag1RespuestaCTGErrores(iIndice).descripcion = oRespuestaCTG1.arrayErrores(iIndice)
                        Next
                    End If
                Catch SoapEX As SoapException
                    ' The SOAP fault path sets no error number, matching the test branch.
                    g2ConsultarCTGrechazados = False
                    gstrErrorMensaje = SoapEX.Message
                    gstrErrorCodigo = (SoapEX.Code).ToString
                    strUltimoMensajeError = SoapEX.Message
                Catch ex As Exception
                    strUltimoMensajeError = ex.Message()
                    iUltimoNumeroError = 7 'Webservice hubo un error
                    g2ConsultarCTGrechazados = False
                End Try
            End If
        End If

        ' Runs on every exit path of this method, whatever the outcome, because it follows the
        ' whole mode branch.
        g1ccNoEspecificar = Nothing
    End Function
#End Region
End Class
