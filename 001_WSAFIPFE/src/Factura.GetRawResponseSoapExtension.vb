' Intercepts SOAP client messages at the AfterSerialize stage and decides what XML is written from
' chainedstream into savedstream. ProcessMessage first clears its per-call flags and then
' uppercases the called method and its declaring type. When both appear in ListaMetodos and
' ListaServicios, it stores the calling proxy in a per-service field and sets that service's
' IsResponse flag. If IntervenidoYRecibido is also set, it reparses the XML, reformats some date
' elements for the SRI services only, and writes the result. Any message that was intercepted but
' not rewritten is copied byte for byte instead, and IntervenidoYRecibido is then cleared.
Imports System.Security.Cryptography.X509Certificates
Imports WSAFIPFE.PropertiesSecurables
Imports WSAFIPFEC.DAWS
Imports System.Text
Imports QRCoder
Imports WSAFIPFE.FacturaSimulada.DownloadFiles
Imports WSAFIPFE.datosPV
Imports System.Net.Mail
Imports WSAFIPFE.FacturaSimulada
Imports System.IO
Imports System.Web
Imports System.Web.Services.Protocols
Imports System.Xml
Imports WSAFIPFEC.SRI
Imports WSAFIPFEC.CPE2.CpeService
Imports WSAFIPFEC.CPE2TEST.CpeService
Imports WSAFIPFEC.CPE.CpeService
Imports WSAFIPFEC.CPETest.CpeService
Imports WSAFIPFE.raAFIPTest.RemAzucarService
Partial Public Class Factura


    'para proceso WSFE virtual -- cambia en parte family y evento procesamiento de respuesta
    Partial Public Class GetRawResponseSoapExtension
        Inherits SoapExtension

        'no hace falta pero por las dudas

        Public Overrides Sub ProcessMessage(ByVal message As System.Web.Services.Protocols.SoapMessage)
            ' The per-message flags are cleared on every call, at every stage, so a flag set while
            ' handling one message cannot carry over to the next.
            IsResponseSRI = False
            IsResponseSRITest = False
            isRequestSRI = False
            IsResponseCPE = False
            IsResponseCPE2 = False
            IsResponseCPETest = False
            IsResponseCPE2Test = False
            IsResponseGeneral = False
            IsResponseRAzucarTest = False
            ' Only the RAZUCARTest and SRI caller fields are cleared here. sriTestLLamador and the
            ' four CPE caller fields keep their previous instance until a matching branch
            ' overwrites them.
            RAZUCARTestLLamador = Nothing
            sriLLamador = Nothing
            ' miOrigen stays empty unless a cast to SoapClientMessage below fails, in which case
            ' it holds "error 1" or "error 2" followed by the exception message.
            miOrigen = ""

            ' etapa is recorded for every stage, including the stages that the If below skips.
            etapa = message.Stage

            ' hablanoXml starts True and is set False by any branch that writes a rewritten
            ' document. The raw copy at the end runs only while it is still True, so savedstream
            ' gets either the rewritten XML or the raw bytes, never both.
            Dim hablanoXml As Boolean = True 'para SRI

            ' ix holds the byte count returned by each Read. A value of 0 means the source stream
            ' is exhausted and ends every copy loop below.
            Dim ix As Integer = 0

            ' In VB, New Byte(1000) declares the upper bound rather than the length, so
            ' Buffer.Length is 1001. Each Read call below asks for up to that many bytes.
            Dim Buffer As Byte() = New Byte(1000) {} ' para guardar el soap modificado

            Dim pv_fechaTexto As String = "" 'para que no se oculten los valores fuera del scope
            Dim pv_fechaOrigFecha As DateTime

            ' All interception work, including the reset of IntervenidoYRecibido, happens only at
            ' AfterSerialize. At the other stages the method does nothing beyond the resets above.
            If message.Stage = SoapMessageStage.AfterSerialize Then

                ' The method name is uppercased so it can match the uppercase entries tested
                ' below, such as "EMITIR".
                cmetodo = message.MethodInfo.Name.ToUpper
                ' DeclaringType.ToString gives the namespace-qualified proxy type name. For
                ' example, the SRI proxy becomes "WSAFIPFEC.SRI.C2005SOAPSERVICE" after ToUpper,
                ' which is exactly the first Case string.
                cclase = message.MethodInfo.DeclaringType.ToString.ToUpper
                isRquest = False 'es el response

                ' VB's And does not short-circuit, so both Contains calls always run. A service is
                ' handled only when both its method and its class are listed.
                If ListaMetodos.Contains(cmetodo) And ListaServicios.Contains(cclase) Then

                    Select Case cclase

                        Case "WSAFIPFEC.SRI.C2005SOAPSERVICE"
                            Try
                                'a sriLLamador le guarda la instancia que hizo el llamado para poder ver sus propiedades y métodos
                                Dim tipSoapClientMessage As SoapClientMessage = message
                                ' The assignment narrows SoapMessage to SoapClientMessage. If
                                ' message is not a client message, the cast throws, IsResponseSRI
                                ' stays False, and the error text goes to miOrigen, but the
                                ' rewrite below still runs.
                                sriLLamador = tipSoapClientMessage.Client
                                IsResponseSRI = True
                            Catch ex As Exception
                                miOrigen = "error 1" + ex.Message
                            End Try

                            ' For SRI only the EMITIR method is rewritten. Other SRI methods leave
                            ' hablanoXml True and fall through to the raw copy at the end.
                            Select Case cmetodo

                                Case "EMITIR"


                                    ' IntervenidoYRecibido gates all rewriting. When it is False,
                                    ' savedstream gets nothing from this method for this message.
                                    If IntervenidoYRecibido Then
                                        hablanoXml = False


                                        ' The stream is rewound because serialization leaves its
                                        ' position at the end, and Load would otherwise read no
                                        ' XML.
                                        chainedstream.Position = 0

                                        Dim textReader As New XmlTextReader(chainedstream)
                                        ' With XmlResolver set to Nothing, DTDs and external
                                        ' entities referenced by the message are not fetched while
                                        ' loading.
                                        textReader.XmlResolver = Nothing


                                        Dim xmlDoc As New XmlDocument()

                                        xmlDoc.Load(textReader)
                                        ' The stream is rewound again after Load so that any later
                                        ' reader of chainedstream starts at the beginning.
                                        chainedstream.Position = 0

                                        Dim nodos As XmlNodeList


                                        ' GetElementsByTagName matches by qualified name in
                                        ' document order. Only the first match, Item(0), is
                                        ' reformatted, and any later elements with the same name
                                        ' are left as they are.
                                        nodos = xmlDoc.GetElementsByTagName("fechaRetencion")
                                        If nodos.Count > 0 Then
                                            Try
                                                ' Only the first 10 characters are used, so any time
                                                ' or offset already present is discarded. Text
                                                ' shorter than 10 characters makes Substring throw,
                                                ' the empty Catch swallows it, and the element keeps
                                                ' its original text.
                                                pv_fechaTexto = nodos.Item(0).InnerText.Substring(0, 10)

                                                ' The text must match yyyy-MM-dd exactly, with
                                                ' literal dashes. Anything else, such as a compact
                                                ' yyyyMMdd value, throws and leaves the element
                                                ' unchanged.
                                                pv_fechaOrigFecha = DateTime.ParseExact(pv_fechaTexto, "yyyy-MM-dd", Nothing)
                                                Dim Vencimiento As String
                                                ' ParseExact returns midnight with an unspecified
                                                ' Kind, so zzz renders the local machine's UTC
                                                ' offset. For example, a text of the form YYYY-MM-DD
                                                ' becomes YYYY-MM-DDT00:00:00.000 followed by an
                                                ' offset such as -03:00. The T is not a format
                                                ' specifier and is copied literally.
                                                Vencimiento = pv_fechaOrigFecha.ToString("yyyy-MM-ddTHH:mm:ss.fffzzz")
                                                ' Setting InnerText replaces the element's children
                                                ' with the reformatted text in the in-memory
                                                ' document only. The change reaches the output when
                                                ' the document is saved below.
                                                nodos.Item(0).InnerText = Vencimiento

                                            Catch ex As Exception
                                            End Try
                                        End If


                                        ' fechaComprobante follows the same first-match,
                                        ' 10-character, yyyy-MM-dd rule as fechaRetencion. A parse
                                        ' failure leaves it untouched without affecting the other
                                        ' elements.
                                        nodos = xmlDoc.GetElementsByTagName("fechaComprobante")
                                        If nodos.Count > 0 Then
                                            Try
                                                pv_fechaTexto = nodos.Item(0).InnerText.Substring(0, 10)

                                                pv_fechaOrigFecha = DateTime.ParseExact(pv_fechaTexto, "yyyy-MM-dd", Nothing)
                                                Dim Vencimiento As String
                                                Vencimiento = pv_fechaOrigFecha.ToString("yyyy-MM-ddTHH:mm:ss.fffzzz")
                                                nodos.Item(0).InnerText = Vencimiento

                                            Catch ex As Exception
                                            End Try
                                        End If

                                        ' fechaPublicacion is handled the same way. Each element
                                        ' has its own Try, so one bad date does not stop the
                                        ' others from being rewritten.
                                        nodos = xmlDoc.GetElementsByTagName("fechaPublicacion")
                                        If nodos.Count > 0 Then
                                            Try
                                                pv_fechaTexto = nodos.Item(0).InnerText.Substring(0, 10)

                                                pv_fechaOrigFecha = DateTime.ParseExact(pv_fechaTexto, "yyyy-MM-dd", Nothing)
                                                Dim Vencimiento As String
                                                Vencimiento = pv_fechaOrigFecha.ToString("yyyy-MM-ddTHH:mm:ss.fffzzz")
                                                nodos.Item(0).InnerText = Vencimiento

                                            Catch ex As Exception
                                            End Try
                                        End If

                                        ' The last reformatted element uses the same rule. The
                                        ' four blocks are independent, so any subset of these
                                        ' elements may be present or absent.
                                        nodos = xmlDoc.GetElementsByTagName("fechaRetencionCertificadoOriginal")
                                        If nodos.Count > 0 Then
                                            Try
                                                pv_fechaTexto = nodos.Item(0).InnerText.Substring(0, 10)

                                                pv_fechaOrigFecha = DateTime.ParseExact(pv_fechaTexto, "yyyy-MM-dd", Nothing)
                                                Dim Vencimiento As String
                                                Vencimiento = pv_fechaOrigFecha.ToString("yyyy-MM-ddTHH:mm:ss.fffzzz")
                                                nodos.Item(0).InnerText = Vencimiento

                                            Catch ex As Exception
                                            End Try
                                        End If



                                        ' The rewritten document is serialized into a fresh
                                        ' MemoryStream, and savedstream receives it through the
                                        ' copy loop below rather than being written to directly.
                                        Dim memStream As New MemoryStream()
                                        Dim settings As New XmlWriterSettings()

                                        Dim writer As XmlWriter

                                        ' UTF8Encoding(False) omits the byte-order mark, so the
                                        ' first bytes written to savedstream are the XML itself.
                                        settings.Encoding = New UTF8Encoding(False)

                                        writer = XmlWriter.Create(memStream, settings)
                                        ' Saving through the XmlWriter applies the settings above,
                                        ' namely UTF-8 with no BOM.
                                        xmlDoc.Save(writer)

                                        ' After the save the position sits at the end of
                                        ' memStream, so it must be reset to 0 or the first Read
                                        ' would return 0 and nothing would be copied.
                                        memStream.Position = 0
                                        ' The loop copies memStream into savedstream in chunks of
                                        ' up to 1001 bytes. For example, a 2500-byte document is
                                        ' copied as 1001, 1001 and 498 bytes, and the next Read
                                        ' returns 0.
                                        ix = memStream.Read(Buffer, 0, Buffer.Length)
                                        While ix > 0
                                            savedstream.Write(Buffer, 0, ix)
                                            ix = memStream.Read(Buffer, 0, Buffer.Length)
                                        End While
                                    End If


                            End Select

                        ' The SRITEST proxy follows the SRI flow. The difference is that
                        ' fechaRetencion and fechaComprobante are expected in compact yyyyMMdd
                        ' form.
                        Case "WSAFIPFEC.SRITEST.C2005SOAPSERVICE"

                            Try
                                'a sriTestLLamador le guarda la instancia que hizo el llamado para poder ver sus propiedades y métodos
                                Dim tipSoapClientMessage As SoapClientMessage = message
                                ' The caller is stored in sriTestLLamador, which is not among the
                                ' fields cleared at the top of this method.
                                sriTestLLamador = tipSoapClientMessage.Client
                                IsResponseSRITest = True
                            Catch ex As Exception
                                miOrigen = "error 1" + ex.Message
                            End Try


                            Select Case cmetodo
                                ' As with SRI, only EMITIR is rewritten here, and every other
                                ' method falls through to the raw copy.
                                Case "EMITIR"


                                    If IntervenidoYRecibido Then
                                        hablanoXml = False


                                        chainedstream.Position = 0

                                        Dim textReader As New XmlTextReader(chainedstream)
                                        textReader.XmlResolver = Nothing

                                        Dim xmlDoc As New XmlDocument()
                                        xmlDoc.Load(textReader)
                                        chainedstream.Position = 0

                                        Dim nodos As XmlNodeList


                                        nodos = xmlDoc.GetElementsByTagName("fechaRetencion")
                                        If nodos.Count > 0 Then
                                            Try
                                                ' Only the first 8 characters are taken. A value
                                                ' already written with dashes yields "YYYY-MM-",
                                                ' which fails the yyyyMMdd parse and leaves the
                                                ' element unchanged.
                                                pv_fechaTexto = nodos.Item(0).InnerText.Substring(0, 8)

                                                ' Compact text of the form YYYYMMDD becomes
                                                ' YYYY-MM-DDT00:00:00.000 plus the local offset, in
                                                ' the same output format as the SRI branch.
                                                pv_fechaOrigFecha = DateTime.ParseExact(pv_fechaTexto, "yyyyMMdd", Nothing)
                                                Dim Vencimiento As String
                                                Vencimiento = pv_fechaOrigFecha.ToString("yyyy-MM-ddTHH:mm:ss.fffzzz")
                                                nodos.Item(0).InnerText = Vencimiento

                                            Catch ex As Exception
                                            End Try
                                        End If


                                        nodos = xmlDoc.GetElementsByTagName("fechaComprobante")
                                        If nodos.Count > 0 Then
                                            Try
                                                pv_fechaTexto = nodos.Item(0).InnerText.Substring(0, 8)

                                                pv_fechaOrigFecha = DateTime.ParseExact(pv_fechaTexto, "yyyyMMdd", Nothing)
                                                Dim Vencimiento As String
                                                Vencimiento = pv_fechaOrigFecha.ToString("yyyy-MM-ddTHH:mm:ss.fffzzz")
                                                nodos.Item(0).InnerText = Vencimiento

                                            Catch ex As Exception
                                            End Try
                                        End If

                                        nodos = xmlDoc.GetElementsByTagName("fechaPublicacion")
                                        If nodos.Count > 0 Then
                                            Try
                                                ' In this branch, fechaPublicacion and
                                                ' fechaRetencionCertificadoOriginal still use the
                                                ' dashed 10-character format, unlike the two
                                                ' compact-format fields above.
                                                pv_fechaTexto = nodos.Item(0).InnerText.Substring(0, 10)

                                                pv_fechaOrigFecha = DateTime.ParseExact(pv_fechaTexto, "yyyy-MM-dd", Nothing)
                                                Dim Vencimiento As String
                                                Vencimiento = pv_fechaOrigFecha.ToString("yyyy-MM-ddTHH:mm:ss.fffzzz")
                                                nodos.Item(0).InnerText = Vencimiento

                                            Catch ex As Exception
                                            End Try
                                        End If

                                        nodos = xmlDoc.GetElementsByTagName("fechaRetencionCertificadoOriginal")
                                        If nodos.Count > 0 Then
                                            Try
                                                pv_fechaTexto = nodos.Item(0).InnerText.Substring(0, 10)

                                                pv_fechaOrigFecha = DateTime.ParseExact(pv_fechaTexto, "yyyy-MM-dd", Nothing)
                                                Dim Vencimiento As String
                                                Vencimiento = pv_fechaOrigFecha.ToString("yyyy-MM-ddTHH:mm:ss.fffzzz")
                                                nodos.Item(0).InnerText = Vencimiento

                                            Catch ex As Exception
                                            End Try
                                        End If


                                        ' Re-serialization uses the same BOM-free UTF-8 settings
                                        ' and the same copy loop as the SRI branch.
                                        Dim memStream As New MemoryStream()
                                        Dim settings As New XmlWriterSettings()

                                        Dim writer As XmlWriter

                                        settings.Encoding = New UTF8Encoding(False)

                                        writer = XmlWriter.Create(memStream, settings)
                                        xmlDoc.Save(writer)

                                        memStream.Position = 0
                                        ix = memStream.Read(Buffer, 0, Buffer.Length)
                                        While ix > 0
                                            savedstream.Write(Buffer, 0, ix)
                                            ix = memStream.Read(Buffer, 0, Buffer.Length)
                                        End While
                                    End If

                            End Select

                        ' ToUpper is applied to the Case literal because cclase is uppercased.
                        ' Without it, the mixed-case name would never equal cclase.
                        Case "WSAFIPFEC.CPEtest.CPEService".ToUpper

                            Try
                                Dim tipSoapClientMessage As SoapClientMessage = message
                                ' On success the proxy instance is kept in cpeTestLLamador, and
                                ' IsResponseCPETest marks this message as belonging to that
                                ' service.
                                cpeTestLLamador = tipSoapClientMessage.Client
                                IsResponseCPETest = True
                            Catch ex As Exception
                                miOrigen = "error 1" + ex.Message
                            End Try

                            Select Case cmetodo

                                ' Case Else covers every listed method of this service, so none of
                                ' the CPE or RAZUCAR branches depend on the method name.
                                Case Else

                                    If IntervenidoYRecibido Then
                                        hablanoXml = False


                                        chainedstream.Position = 0

                                        Dim textReader As New XmlTextReader(chainedstream)
                                        textReader.XmlResolver = Nothing

                                        Dim xmlDoc As New XmlDocument()
                                        ' The CPE and RAZUCAR branches change no nodes. Load
                                        ' followed by Save normalizes the XML, and the encoding
                                        ' and declaration follow the writer settings.
                                        xmlDoc.Load(textReader)
                                        chainedstream.Position = 0

                                        Dim memStream As New MemoryStream()
                                        Dim settings As New XmlWriterSettings()
                                        settings.Encoding = New UTF8Encoding(False)

                                        Dim writer As XmlWriter
                                        writer = XmlWriter.Create(memStream, settings)
                                        xmlDoc.Save(writer)
                                        ' The same document is also saved to ArchivoSOAPEnviado.
                                        ' The overload that runs depends on that member's type,
                                        ' and this save uses no writer settings, unlike the one
                                        ' above.
                                        xmlDoc.Save(ArchivoSOAPEnviado)

                                        ' memStream is rewound for the same reason as in the SRI
                                        ' branch, since without it no bytes would be copied.
                                        memStream.Position = 0
                                        ix = memStream.Read(Buffer, 0, Buffer.Length)
                                        While ix > 0
                                            savedstream.Write(Buffer, 0, ix)
                                            ix = memStream.Read(Buffer, 0, Buffer.Length)
                                        End While
                                    End If

                            End Select

                        ' The CPE2 test proxy is matched case-insensitively in the same way and
                        ' gets the same reparse, save and copy steps as the CPE test branch.
                        Case "WSAFIPFEC.CPE2test.CpeService".ToUpper

                            Try
                                Dim tipSoapClientMessage As SoapClientMessage = message
                                cpe2TestLLamador = tipSoapClientMessage.Client
                                IsResponseCPE2Test = True
                            Catch ex As Exception
                                miOrigen = "error 1" + ex.Message
                            End Try

                            Select Case cmetodo

                                Case Else

                                    If IntervenidoYRecibido Then
                                        hablanoXml = False


                                        chainedstream.Position = 0

                                        Dim textReader As New XmlTextReader(chainedstream)
                                        textReader.XmlResolver = Nothing

                                        Dim xmlDoc As New XmlDocument()
                                        xmlDoc.Load(textReader)
                                        chainedstream.Position = 0

                                        Dim memStream As New MemoryStream()
                                        Dim settings As New XmlWriterSettings()
                                        settings.Encoding = New UTF8Encoding(False)

                                        Dim writer As XmlWriter
                                        writer = XmlWriter.Create(memStream, settings)
                                        xmlDoc.Save(writer)
                                        xmlDoc.Save(ArchivoSOAPEnviado)

                                        memStream.Position = 0
                                        ix = memStream.Read(Buffer, 0, Buffer.Length)
                                        While ix > 0
                                            savedstream.Write(Buffer, 0, ix)
                                            ix = memStream.Read(Buffer, 0, Buffer.Length)
                                        End While
                                    End If

                            End Select

                        ' For the production CPE proxy, the caller goes into cpeLLamador, with the
                        ' same reparse, file save and copy as the test branches.
                        Case "WSAFIPFEC.CPE.CPEService".ToUpper
                            Try
                                Dim tipSoapClientMessage As SoapClientMessage = message
                                cpeLLamador = tipSoapClientMessage.Client
                                IsResponseCPE = True
                            Catch ex As Exception
                                miOrigen = "error 1" + ex.Message
                            End Try

                            Select Case cmetodo

                                Case Else

                                    If IntervenidoYRecibido Then
                                        hablanoXml = False


                                        chainedstream.Position = 0

                                        Dim textReader As New XmlTextReader(chainedstream)
                                        textReader.XmlResolver = Nothing

                                        Dim xmlDoc As New XmlDocument()
                                        xmlDoc.Load(textReader)
                                        chainedstream.Position = 0

                                        Dim memStream As New MemoryStream()
                                        Dim settings As New XmlWriterSettings()
                                        settings.Encoding = New UTF8Encoding(False)

                                        Dim writer As XmlWriter
                                        writer = XmlWriter.Create(memStream, settings)
                                        xmlDoc.Save(writer)
                                        xmlDoc.Save(ArchivoSOAPEnviado)

                                        memStream.Position = 0
                                        ix = memStream.Read(Buffer, 0, Buffer.Length)
                                        While ix > 0
                                            savedstream.Write(Buffer, 0, ix)
                                            ix = memStream.Read(Buffer, 0, Buffer.Length)
                                        End While
                                    End If

                            End Select

                        ' The CPE2 production proxy is stored in cpe2LLamador and handled
                        ' identically to the other CPE branches.
                        Case "WSAFIPFEC.CPE2.CPEService".ToUpper
                            Try
                                Dim tipSoapClientMessage As SoapClientMessage = message
                                cpe2LLamador = tipSoapClientMessage.Client
                                IsResponseCPE2 = True
                            Catch ex As Exception
                                miOrigen = "error 1" + ex.Message
                            End Try

                            Select Case cmetodo
                                Case Else

                                    If IntervenidoYRecibido Then
                                        hablanoXml = False


                                        chainedstream.Position = 0

                                        Dim textReader As New XmlTextReader(chainedstream)
                                        textReader.XmlResolver = Nothing

                                        Dim xmlDoc As New XmlDocument()
                                        xmlDoc.Load(textReader)
                                        chainedstream.Position = 0

                                        Dim memStream As New MemoryStream()
                                        Dim settings As New XmlWriterSettings()
                                        settings.Encoding = New UTF8Encoding(False)

                                        Dim writer As XmlWriter
                                        writer = XmlWriter.Create(memStream, settings)
                                        xmlDoc.Save(writer)
                                        xmlDoc.Save(ArchivoSOAPEnviado)

                                        memStream.Position = 0
                                        ix = memStream.Read(Buffer, 0, Buffer.Length)
                                        While ix > 0
                                            savedstream.Write(Buffer, 0, ix)
                                            ix = memStream.Read(Buffer, 0, Buffer.Length)
                                        End While
                                    End If


                            End Select

                        ' This Case tests a WSAFIPFE-namespace type rather than WSAFIPFEC. It
                        ' matches only if that namespace-qualified name, uppercased, is exactly
                        ' what DeclaringType reports.
                        Case "WSAFIPFE.raAFIPTest.RemAzucarService".ToUpper
                            Try
                                Dim tipSoapClientMessage As SoapClientMessage = message
                                RAZUCARTestLLamador = tipSoapClientMessage.Client
                                IsResponseRAzucarTest = True
                            Catch ex As Exception
                                miOrigen = "error 1" + ex.Message
                            End Try

                            Select Case cmetodo
                                Case Else

                                    ' As in the other branches, the XML is rewritten only after an
                                    ' interception has been flagged. Setting hablanoXml to False
                                    ' prevents the raw bytes from also being appended afterwards.
                                    If IntervenidoYRecibido Then
                                        hablanoXml = False


                                        chainedstream.Position = 0

                                        Dim textReader As New XmlTextReader(chainedstream)
                                        textReader.XmlResolver = Nothing

                                        Dim xmlDoc As New XmlDocument()
                                        xmlDoc.Load(textReader)
                                        chainedstream.Position = 0

                                        Dim memStream As New MemoryStream()
                                        Dim settings As New XmlWriterSettings()
                                        settings.Encoding = New UTF8Encoding(False)

                                        Dim writer As XmlWriter
                                        writer = XmlWriter.Create(memStream, settings)
                                        xmlDoc.Save(writer)
                                        ' This branch also writes a copy of the re-serialized
                                        ' request to ArchivoSOAPEnviado, in addition to
                                        ' savedstream.
                                        xmlDoc.Save(ArchivoSOAPEnviado)

                                        memStream.Position = 0
                                        ix = memStream.Read(Buffer, 0, Buffer.Length)
                                        While ix > 0
                                            savedstream.Write(Buffer, 0, ix)
                                            ix = memStream.Read(Buffer, 0, Buffer.Length)
                                        End While
                                    End If


                            End Select

                    End Select

                End If

                If ListaMetodos.Contains("TODOS") Or ListaServicios.Contains("TODOS") Then
                    Select Case cmetodo

                        Case Else

                            Try
                                ' A plain Boolean assignment is the only work inside this Try, so
                                ' in practice the "error 2" text is not produced here.
                                IsResponseGeneral = True
                            Catch ex As Exception
                                miOrigen = "error 2" + ex.Message
                            End Try


                    End Select

                End If


                ' This final step runs whether or not any Case matched. It is where intercepted
                ' messages that no branch rewrote still reach savedstream.
                If IntervenidoYRecibido Then

                    ' The flag is cleared before copying, so each interception produces output for
                    ' exactly one AfterSerialize call. A later message needs IntervenidoYRecibido
                    ' to be set again.
                    IntervenidoYRecibido = False
                    ' Raw pass-through for messages no branch rewrote. Bytes are copied from
                    ' the start of chainedstream, 1001 bytes at a time.
                    If hablanoXml Then
                        chainedstream.Position = 0
                        ' When no branch rewrote the message, the original serialized bytes are
                        ' copied unchanged. The loop stops when Read returns 0 at the end of
                        ' chainedstream.
                        ix = chainedstream.Read(Buffer, 0, Buffer.Length)
                        While ix > 0
                            savedstream.Write(Buffer, 0, ix)
                            ix = chainedstream.Read(Buffer, 0, Buffer.Length)
                        End While
                    End If
                End If
            End If
        End Sub

    End Class


End Class
