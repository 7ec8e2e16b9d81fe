' Wraps the operations of a SOAP traceability web service so callers can pass plain strings and
' arrays instead of building generated request objects. Two nested classes expose the same set of
' operations: aanmatTest works with the anmatTest proxy types and aanmat with the anmat ones. Each
' call follows one path. The caller's arguments become a request object, with string ids converted
' to Long and some empty numeric filters defaulted to 0. GetClient then builds a binding and a
' credentialed channel factory, the channel sends the request, and the response is returned
' unchanged. Conversion and service exceptions reach the caller, and GetClient also resets
' process-wide ServicePointManager settings each time.
Option Strict Off
Imports System.ServiceModel
Imports System.ServiceModel.Channels
Imports System.Security.Cryptography.X509Certificates
Imports System.Net.Security
Imports System.Net
Imports System.IO
Imports System.Xml.XPath
Imports System.Xml.Serialization
Imports WSAFIPFE.clsWSAFIPFE
Imports System.Text.Encoding

Partial Public Class pami


#Region "Metodos OOB"

    Partial Friend Class aanmatTest

        ''' <summary>
        ''' Two credential pairs are in play: usr and pass travel inside the request body, while
        ''' TUsuario and TPassword become the UserName credentials of the channel factory in
        ''' GetClient.
        ''' </summary>
        Public Function SendMedicamentos(ByVal medicamentos As anmatTest.medicamentosDTO(), ByVal usr As String, ByVal pass As String, TUsuario As String, TPassword As String) As anmatTest.sendMedicamentosResponse

            Dim request As anmatTest.sendMedicamentos = New anmatTest.sendMedicamentos(medicamentos, usr, pass)
            ' Every operation calls GetClient, so each request gets a freshly built binding,
            ' factory and channel, and nothing is reused between calls.
            Dim service As anmatTest.IWebServicePortTypeChannel = GetClient(TUsuario, TPassword)
            Return service.sendMedicamentos(request)
        End Function

        ''' <summary>
        ''' Same flow as SendMedicamentos; only the DTO array type and the service operation differ.
        ''' </summary>
        Public Function sendMedicamentosDHSerie(ByVal medicamentos As anmatTest.medicamentosDTODHSerie(), ByVal usr As String, ByVal pass As String, TUsuario As String, TPassword As String) As anmatTest.sendMedicamentosDHSerieResponse
            Dim request As anmatTest.sendMedicamentosDHSerie = New anmatTest.sendMedicamentosDHSerie(medicamentos, usr, pass)
            Dim service As anmatTest.IWebServicePortTypeChannel = GetClient(TUsuario, TPassword)
            Return service.sendMedicamentosDHSerie(request)
        End Function

        ''' <summary>
        ''' Same flow again, this time for the fraction DTO type.
        ''' </summary>
        Public Function sendMedicamentosFraccion(ByVal medicamentos As anmatTest.medicamentosDTOFraccion(), ByVal usr As String, ByVal pass As String, TUsuario As String, TPassword As String) As anmatTest.sendMedicamentosFraccionResponse
            Dim request As anmatTest.sendMedicamentosFraccion = New anmatTest.sendMedicamentosFraccion(medicamentos, usr, pass)
            Dim service As anmatTest.IWebServicePortTypeChannel = GetClient(TUsuario, TPassword)
            Return service.sendMedicamentosFraccion(request)
        End Function

        Public Function sendConfirmaTransacc(ByVal medicamentos As anmatTest.confirmacionTransaccionDTO(), ByVal usr As String, ByVal pass As String, TUsuario As String, TPassword As String) As anmatTest.sendConfirmaTransaccResponse
            ' The constructor here takes user, password and then the array, the reverse of the
            ' send operations above, which put the array first.
            Dim request As anmatTest.sendConfirmaTransacc = New anmatTest.sendConfirmaTransacc(usr, pass, medicamentos)
            Dim service As anmatTest.IWebServicePortTypeChannel = GetClient(TUsuario, TPassword)
            Return service.sendConfirmaTransacc(request)
        End Function

        Public Function sendCancelacTransacc(ByVal cId As String, ByVal usr As String, ByVal pass As String, TUsuario As String, TPassword As String) As anmatTest.sendCancelacTransaccResponse
            ' CLng runs before any network work, so a non-numeric or empty cId throws
            ' InvalidCastException locally. A fractional value is rounded to even, so "12.5" is
            ' sent as 12 and "13.5" as 14.
            Dim request As anmatTest.sendCancelacTransacc = New anmatTest.sendCancelacTransacc(CLng(cId), usr, pass)
            Dim service As anmatTest.IWebServicePortTypeChannel = GetClient(TUsuario, TPassword)
            Return service.sendCancelacTransacc(request)
        End Function

        Public Function sendCancelacTransaccParcial(ByVal cId As String, ByVal cGTIN As String, ByVal nSerie As String, ByVal usr As String, ByVal pass As String, TUsuario As String, TPassword As String) As anmatTest.sendCancelacTransaccParcialResponse
            ' Constructor order is id, user, password, GTIN, serial number, so the GTIN and serial
            ' go after the credentials even though they come first in the method signature.
            Dim request As anmatTest.sendCancelacTransaccParcial = New anmatTest.sendCancelacTransaccParcial(CLng(cId), usr, pass, cGTIN, nSerie)
            Dim service As anmatTest.IWebServicePortTypeChannel = GetClient(TUsuario, TPassword)
            Return service.sendCancelacTransaccParcial(request)
        End Function

        Public Function sendAlertaTransacc(ByVal cId As String, ByVal usr As String, ByVal pass As String, TUsuario As String, TPassword As String) As anmatTest.sendAlertaTransaccResponse
            ' The id goes out after the user and password, as the only element of a one-item
            ' Long array.
            Dim ids As Int64() = {CLng(cId)}
            Dim request As anmatTest.sendAlertaTransacc = New anmatTest.sendAlertaTransacc(usr, pass, ids)
            Dim service As anmatTest.IWebServicePortTypeChannel = GetClient(TUsuario, TPassword)
            Return service.sendAlertaTransacc(request)
        End Function

        Public Function getTransaccionesNoConfirmadas(ByVal medicamentos As aTransaccion(), ByVal usr As String, ByVal pass As String, TUsuario As String, Tpassword As String) As anmatTest.getTransaccionesNoConfirmadasResponse
            ' Only medicamentos(0) is read: later elements are ignored, and an empty array throws
            ' IndexOutOfRangeException. idGlobal, id_evento and idEstado go through CLng and must
            ' hold numbers. The last four constructor positions are fixed to two empty strings and
            ' two zeros.
            Dim request As anmatTest.getTransaccionesNoConfirmadas = New anmatTest.getTransaccionesNoConfirmadas(usr, pass, CLng(medicamentos(0).idGlobal), medicamentos(0).gln_informador, medicamentos(0).gln_origen, medicamentos(0).gln_destino, medicamentos(0).gtin, CLng(medicamentos(0).id_evento), medicamentos(0).fechaOpDesde, medicamentos(0).fechaOpHasta, medicamentos(0).fechaTDesde, medicamentos(0).fechatHasta, medicamentos(0).fechaVtoDesde, medicamentos(0).fechaVtoHasta, medicamentos(0).n_remito, medicamentos(0).n_factura, CLng(medicamentos(0).idEstado), "", "", CLng("0"), CLng("0"))
            Dim service As anmatTest.IWebServicePortTypeChannel = GetClient(TUsuario, Tpassword)
            Return service.getTransaccionesNoConfirmadas(request)
        End Function

        Public Function getTransaccionesNoConfirmadasManual(arg2 As String, arg3 As String, arg4 As String, arg5 As String, arg6 As String, arg7 As String, arg8 As String, arg9 As String, arg10 As String, arg11 As String, arg12 As String, arg13 As String, arg14 As String, arg15 As String, arg16 As String, arg17 As String, arg18 As String, arg19 As String, arg20 As String, usr As String, pass As String, TUsuario As String, Tpassword As String) As anmatTest.getTransaccionesNoConfirmadasResponse
            ' Maps the arguments by position onto the same constructor used above. arg2, arg7,
            ' arg16, arg19 and arg20 go through CLng with no empty-to-zero default, so each must
            ' be numeric. All other arguments pass verbatim. Passing "" for arg17 and arg18 and
            ' "0" for arg19 and arg20 reproduces the fixed tail of the aTransaccion-based
            ' overload.
            Dim request As anmatTest.getTransaccionesNoConfirmadas = New anmatTest.getTransaccionesNoConfirmadas(usr, pass, CLng(arg2), arg3, arg4, arg5, arg6, CLng(arg7), arg8, arg9, arg10, arg11, arg12, arg13, arg14, arg15, CLng(arg16), arg17, arg18, CLng(arg19), CLng(arg20))
            Dim service As anmatTest.IWebServicePortTypeChannel = GetClient(TUsuario, Tpassword)
            Return service.getTransaccionesNoConfirmadas(request)
        End Function

        Public Function getEnviosPropiosAlertados(ByVal medicamentos As aTransaccion(), ByVal usr As String, ByVal pass As String, TUsuario As String, TPassword As String) As anmatTest.getEnviosPropiosAlertadosResponse
            ' Unlike getTransaccionesNoConfirmadas, n_remito and n_factura are converted with CLng
            ' here, so they must contain a number. As there, only the first array element is read.
            Dim request As anmatTest.getEnviosPropiosAlertados = New anmatTest.getEnviosPropiosAlertados(usr, pass, CLng(medicamentos(0).idGlobal), medicamentos(0).gln_informador, medicamentos(0).gln_origen, medicamentos(0).gln_destino, medicamentos(0).gtin, CLng(medicamentos(0).id_evento), medicamentos(0).fechaOpDesde, medicamentos(0).fechaOpHasta, medicamentos(0).fechaTDesde, medicamentos(0).fechatHasta, medicamentos(0).fechaVtoDesde, medicamentos(0).fechaVtoHasta, CLng(medicamentos(0).n_remito), CLng(medicamentos(0).n_factura))
            Dim service As anmatTest.IWebServicePortTypeChannel = GetClient(TUsuario, TPassword)
            Return service.getEnviosPropiosAlertados(request)
        End Function

        Public Function getCatalogoElectronicoByGLN(a2 As String, a3 As String, a4 As String, a5 As String, a6 As String, a7 As String, a8 As String, a9 As String, ByVal usr As String, ByVal pass As String, TUsuario As String, TPassword As String) As anmatTest.getCatalogoElectronicoByGLNResponse
            ' Built by setting properties, where arg0 and arg1 carry the body credentials and arg2
            ' onward the search filters.
            Dim request As anmatTest.getCatalogoElectronicoByGLN = New anmatTest.getCatalogoElectronicoByGLN()
            request.arg0 = usr
            request.arg1 = pass
            request.arg2 = a2
            request.arg3 = a3
            request.arg4 = a4
            ' a5 is converted with no default, so an empty a5 throws InvalidCastException while
            ' empty a6 to a9 become 0.
            request.arg5 = CLng(a5)
            ' The guard is needed because CLng("") throws rather than returning 0.
            If a6 = "" Then a6 = "0"
            request.arg6 = CLng(a6)
            If a7 = "" Then a7 = "0"
            request.arg7 = CLng(a7)
            If a8 = "" Then a8 = "0"
            request.arg8 = CLng(a8)
            If a9 = "" Then a9 = "0"
            ' The CStr(CLng(...)) round trip normalises the text: "007" becomes 7 and is sent as
            ' "7", and an empty a9 is sent as "0". A non-numeric value still throws.
            request.arg9 = CStr(CLng(a9))
            Dim service As anmatTest.IWebServicePortTypeChannel = GetClient(TUsuario, TPassword)
            Return service.getCatalogoElectronicoByGLN(request)
        End Function

        Public Function getCatalogoElectronicoByGTIN(a2 As String, a3 As String, a4 As String, a5 As String, a6 As String, a7 As String, ByVal usr As String, ByVal pass As String, TUsuario As String, TPassword As String) As anmatTest.getCatalogoElectronicoByGTINResponse
            Dim request As anmatTest.getCatalogoElectronicoByGTIN = New anmatTest.getCatalogoElectronicoByGTIN()
            request.arg0 = usr
            request.arg1 = pass
            request.arg2 = a2
            request.arg3 = a3
            request.arg4 = a4
            ' Here a5 is passed as a string, unlike the GLN variant, where it is converted to
            ' Long.
            request.arg5 = a5
            ' Both defaults are applied before either conversion, so an empty a6 or a7 reaches the
            ' request as 0.
            If a6 = "" Then a6 = "0"
            If a7 = "" Then a7 = "0"
            request.arg6 = CLng(a6)
            request.arg7 = CLng(a7)
            Dim service As anmatTest.IWebServicePortTypeChannel = GetClient(TUsuario, TPassword)
            Return service.getCatalogoElectronicoByGTIN(request)
        End Function

        Public Function getConsultaStock(a2 As String, a3 As String, a4 As String, a5 As String, a6 As String, a7 As String, a8 As String, ByVal usr As String, ByVal pass As String, TUsuario As String, TPassword As String) As anmatTest.getConsultaStockResponse
            Dim request As anmatTest.getConsultaStock = New anmatTest.getConsultaStock()
            request.arg0 = usr
            request.arg1 = pass
            request.arg2 = a2
            request.arg3 = a3
            request.arg4 = a4
            If a5 = "" Then a5 = "0"
            ' a5 is a Long field with an empty-to-zero default, while a6 just below is passed
            ' through as raw text.
            request.arg5 = CLng(a5)
            request.arg6 = a6
            If a7 = "" Then a7 = "0"
            ' a7 and a8 are string fields, but the round trip through CLng forces them to
            ' normalised integer text, for example " 42" becomes "42".
            request.arg7 = CStr(CLng(a7))
            If a8 = "" Then a8 = "0"
            request.arg8 = CStr(CLng(a8))
            Dim service As anmatTest.IWebServicePortTypeChannel = GetClient(TUsuario, TPassword)
            Return service.getConsultaStock(request)
        End Function

        ''' <summary>
        ''' ArchivoXMLEnviado is an optional file path; when it is non-empty, the finished request
        ''' is also written there as XML.
        ''' </summary>
        Public Function getTransaccionesWS(a2 As String, a3 As String, a4 As String, a5 As String, a6 As String, a7 As String, a8 As String, a9 As String, a10 As String, a11 As String, a12 As String, a13 As String, a14 As String, a15 As String, a16 As String, ByVal usr As String, ByVal pass As String, TUsuario As String, TPassword As String, ArchivoXMLEnviado As String) As anmatTest.getTransaccionesWSResponse
            Dim request As anmatTest.getTransaccionesWS = New anmatTest.getTransaccionesWS()
            request.arg0 = usr
            request.arg1 = pass
            ' a2, a6, a15 and a16 are the only Long fields here, and each gets the empty-to-zero
            ' default before conversion. The remaining arguments are copied as text.
            If a2 = "" Then a2 = "0"
            request.arg2 = CLng(a2)
            request.arg3 = a3
            request.arg4 = a4
            request.arg5 = a5
            If a6 = "" Then a6 = "0"
            request.arg6 = CLng(a6)

            request.arg7 = a7
            request.arg8 = a8
            request.arg9 = a9
            request.arg10 = a10
            request.arg11 = a11
            request.arg12 = a12
            request.arg13 = a13
            request.arg14 = a14
            If a15 = "" Then a15 = "0"
            request.arg15 = CLng(a15)
            If a16 = "" Then a16 = "0"
            request.arg16 = CLng(a16)

            ' The channel is built before the XML dump, so binding or factory errors surface
            ' before any file is touched.
            Dim service As anmatTest.IWebServicePortTypeChannel = GetClient(TUsuario, TPassword)

            ' The dump happens before the service call, so the file records the request even when
            ' the call later fails.
            If ArchivoXMLEnviado <> "" Then
                ' Any error while serializing or writing is swallowed, so a bad path never stops
                ' the request from being sent.
                Try
                    ' The serializer covers the whole request object, so the written file includes
                    ' arg0 and arg1 along with the filters.
                    Dim xmlSerializer As XmlSerializer = New XmlSerializer(GetType(WSAFIPFE.anmatTest.getTransaccionesWS))
                    ' This StreamWriter constructor creates the file or overwrites an existing
                    ' one, writing UTF-8 text.
                    Dim writer As StreamWriter = New StreamWriter(ArchivoXMLEnviado)
                    xmlSerializer.Serialize(writer, request)
                    writer.Close()
                Catch ex As Exception

                End Try
            End If

            ' The response is returned as the proxy delivers it, whether or not the dump
            ' succeeded.
            Return service.getTransaccionesWS(request)
        End Function

        ''' <summary>
        ''' Returns a new channel whose factory carries usr and pass as UserName credentials. The
        ''' factory is sent to the endpoint in EndPointAddr over the custom binding below.
        ''' </summary>
        Private Function GetClient(ByVal usr As String, ByVal pass As String) As anmatTest.IWebServicePortTypeChannel
            Dim myBinding As CustomBinding = DirectCast(CreateMultiFactorAuthenticationBinding(), CustomBinding)
            Dim myEndPointAddress As New EndpointAddress(EndPointAddr)
            ' canal and myChannelFactory are created from the same binding and address, but the
            ' returned channel comes from fabrica.
            Dim canal As anmatTest.IWebServicePortTypeChannel = ChannelFactory(Of anmatTest.IWebServicePortTypeChannel).CreateChannel(myBinding, myEndPointAddress)
            ' ServicePointManager settings are shared by the whole process, so every call here
            ' replaces the certificate callback and protocol set for all other HTTPS connections
            ' made through it.
            System.Net.ServicePointManager.ServerCertificateValidationCallback = AddressOf customXertificateValidation
            ' Tls is combined bitwise with two further protocol flags written as raw numbers,
            ' letting the handshake settle on any of the three.
            System.Net.ServicePointManager.SecurityProtocol = System.Net.SecurityProtocolType.Tls Or CType(768, System.Net.SecurityProtocolType) Or CType(3072, System.Net.SecurityProtocolType)
            Dim myChannelFactory As ChannelFactory = New ChannelFactory(Of anmatTest.IWebServicePortTypeChannel)(myBinding, myEndPointAddress)
            Dim fabrica As ChannelFactory(Of anmatTest.IWebServicePortTypeChannel) = Nothing
            fabrica = New ChannelFactory(Of anmatTest.IWebServicePortTypeChannel)(myBinding, myEndPointAddress)
            ' Credentials must be set before CreateChannel, because creating the first channel
            ' opens the factory, after which its credentials can no longer change.
            fabrica.Credentials.UserName.UserName = usr
            fabrica.Credentials.UserName.Password = pass
            ' Aplicar receives the factory for the same reason, before CreateChannel opens it.
            pamiCabeceraUsuario.Aplicar(fabrica)
            Return fabrica.CreateChannel()
        End Function

        ''' <summary>
        ''' Builds a SOAP 1.1 text binding over HTTPS with a username token carried at the message
        ''' level and protection coming from the transport.
        ''' </summary>
        Shared Function CreateMultiFactorAuthenticationBinding() As Binding

            ' Explicitly declare the HTTPS transport object so we can configure it.
            Dim httpsTransport As New HttpsTransportBindingElement()

            ' Set the maximum size for a message to the maximum value of Integer data type.
            httpsTransport.MaxReceivedMessageSize = Integer.MaxValue

            ' Create and initialize a custom binding object.
            Dim multiFactorAuthenticationBinding As New CustomBinding()
            multiFactorAuthenticationBinding.Name = "myCustomBinding"

            ' Initialize a security binding object.
            Dim securityBinding As TransportSecurityBindingElement
            ' With username over transport, the credentials set on the factory travel as a
            ' WS-Security username token, while HTTPS protects the message itself.
            securityBinding = SecurityBindingElement.CreateUserNameOverTransportBindingElement()
            ' No timestamp element is added to the security header, and the strict layout fixes
            ' the order of header elements.
            securityBinding.IncludeTimestamp = False
            securityBinding.MessageSecurityVersion = MessageSecurityVersion.WSSecurity11WSTrust13WSSecureConversation13WSSecurityPolicy12
            securityBinding.SecurityHeaderLayout = SecurityHeaderLayout.Strict
            ' Key derivation is turned off so the security element uses no derived keys.
            securityBinding.SetKeyDerivation(False)

            ' Create a text encoding message.
            Dim encoding As New TextMessageEncodingBindingElement(MessageVersion.Soap11, System.Text.Encoding.UTF8)
            encoding.ReaderQuotas.MaxDepth = 32
            ' Strings of any length are read, but nesting deeper than 32 levels is rejected.
            encoding.ReaderQuotas.MaxStringContentLength = Integer.MaxValue
            ' Arrays, byte arrays included, longer than 16384 items in a response are rejected by
            ' the reader quota.
            encoding.ReaderQuotas.MaxArrayLength = 16384
            encoding.ReaderQuotas.MaxBytesPerRead = 4096
            encoding.ReaderQuotas.MaxNameTableCharCount = 16384

            ' Add the binding elements to the custom binding.
            multiFactorAuthenticationBinding.Elements.Add(encoding)
            ' Elements are added in the order encoding, security, transport, which puts the
            ' transport last as WCF requires. When EnMono is true the security element is skipped,
            ' leaving only encoding and transport.
            If Not pamiCabeceraUsuario.EnMono Then multiFactorAuthenticationBinding.Elements.Add(securityBinding)
            multiFactorAuthenticationBinding.Elements.Add(httpsTransport)

            Return multiFactorAuthenticationBinding
        End Function

        ''' <summary>
        ''' Accepts the server certificate only when SslPolicyErrors is None. A name mismatch or
        ''' chain error returns False and fails the handshake.
        ''' </summary>
        Shared Function customXertificateValidation(ByVal sender As Object, ByVal cert As X509Certificate, ByVal chain As X509Chain, ByVal xError As SslPolicyErrors) As Boolean
            Return xError = SslPolicyErrors.None
        End Function

    End Class

    Partial Friend Class aanmat

        ''' <summary>
        ''' Holds the service address used when channels are built, and is set once in the
        ''' constructor.
        ''' </summary>
        Private EndPointAddr As String

        Public Sub New()
            ' The address is fixed here with no way to change it after construction.
            EndPointAddr = "https://trazabilidad.pami.org.ar:9050/trazamed.WebService"
        End Sub

        ''' <summary>
        ''' Mirrors the aanmatTest operations using the anmat proxy types, with the same argument
        ''' orders, conversions and two credential pairs.
        ''' </summary>
        Public Function SendMedicamentos(ByVal medicamentos As anmat.medicamentosDTO(), ByVal usr As String, ByVal pass As String, TUsuario As String, TPassword As String) As anmat.sendMedicamentosResponse

            Dim request As anmat.sendMedicamentos = New anmat.sendMedicamentos(medicamentos, usr, pass)
            Dim service As anmat.IWebServicePortTypeChannel = GetClient(TUsuario, TPassword)
            Return service.sendMedicamentos(request)
        End Function

        Public Function sendMedicamentosDHSerie(ByVal medicamentos As anmat.medicamentosDTODHSerie(), ByVal usr As String, ByVal pass As String, TUsuario As String, TPassword As String) As anmat.sendMedicamentosDHSerieResponse
            Dim request As anmat.sendMedicamentosDHSerie = New anmat.sendMedicamentosDHSerie(medicamentos, usr, pass)
            Dim service As anmat.IWebServicePortTypeChannel = GetClient(TUsuario, TPassword)
            Return service.sendMedicamentosDHSerie(request)
        End Function

        Public Function sendMedicamentosFraccion(ByVal medicamentos As anmat.medicamentosDTOFraccion(), ByVal usr As String, ByVal pass As String, TUsuario As String, TPassword As String) As anmat.sendMedicamentosFraccionResponse
            Dim request As anmat.sendMedicamentosFraccion = New anmat.sendMedicamentosFraccion(medicamentos, usr, pass)
            Dim service As anmat.IWebServicePortTypeChannel = GetClient(TUsuario, TPassword)
            Return service.sendMedicamentosFraccion(request)
        End Function

        Public Function sendConfirmaTransacc(ByVal medicamentos As anmat.confirmacionTransaccionDTO(), ByVal usr As String, ByVal pass As String, TUsuario As String, TPassword As String) As anmat.sendConfirmaTransaccResponse
            ' As in the test class, this constructor takes user and password before the
            ' confirmation array.
            Dim request As anmat.sendConfirmaTransacc = New anmat.sendConfirmaTransacc(usr, pass, medicamentos)
            Dim service As anmat.IWebServicePortTypeChannel = GetClient(TUsuario, TPassword)
            Return service.sendConfirmaTransacc(request)
        End Function

        Public Function sendCancelacTransacc(ByVal cId As String, ByVal usr As String, ByVal pass As String, TUsuario As String, TPassword As String) As anmat.sendCancelacTransaccResponse
            ' cId must be numeric, as CLng throws before any call is made and rounds fractions to
            ' even.
            Dim request As anmat.sendCancelacTransacc = New anmat.sendCancelacTransacc(CLng(cId), usr, pass)
            Dim service As anmat.IWebServicePortTypeChannel = GetClient(TUsuario, TPassword)
            Return service.sendCancelacTransacc(request)
        End Function

        Public Function sendCancelacTransaccParcial(ByVal cId As String, ByVal cGTIN As String, ByVal nSerie As String, ByVal usr As String, ByVal pass As String, TUsuario As String, TPassword As String) As anmat.sendCancelacTransaccParcialResponse
            ' Same constructor order as the test class: id, user, password, GTIN, serial.
            Dim request As anmat.sendCancelacTransaccParcial = New anmat.sendCancelacTransaccParcial(CLng(cId), usr, pass, cGTIN, nSerie)
            Dim service As anmat.IWebServicePortTypeChannel = GetClient(TUsuario, TPassword)
            Return service.sendCancelacTransaccParcial(request)
        End Function

        Public Function sendAlertaTransacc(ByVal cId As String, ByVal usr As String, ByVal pass As String, TUsuario As String, TPassword As String) As anmat.sendAlertaTransaccResponse
            ' The id goes out after the user and password, as the only element of a one-item
            ' Long array.
            Dim ids As Int64() = {CLng(cId)}
            Dim request As anmat.sendAlertaTransacc = New anmat.sendAlertaTransacc(usr, pass, ids)
            Dim service As anmat.IWebServicePortTypeChannel = GetClient(TUsuario, TPassword)
            Return service.sendAlertaTransacc(request)
        End Function

        Public Function getTransaccionesNoConfirmadas(ByVal medicamentos As aTransaccion(), ByVal usr As String, ByVal pass As String, TUsuario As String, Tpassword As String) As anmat.getTransaccionesNoConfirmadasResponse
            ' Only the first element is read, so an empty array throws, and the four trailing
            ' values are fixed to two empty strings and two zeros.
            Dim request As anmat.getTransaccionesNoConfirmadas = New anmat.getTransaccionesNoConfirmadas(usr, pass, CLng(medicamentos(0).idGlobal), medicamentos(0).gln_informador, medicamentos(0).gln_origen, medicamentos(0).gln_destino, medicamentos(0).gtin, CLng(medicamentos(0).id_evento), medicamentos(0).fechaOpDesde, medicamentos(0).fechaOpHasta, medicamentos(0).fechaTDesde, medicamentos(0).fechatHasta, medicamentos(0).fechaVtoDesde, medicamentos(0).fechaVtoHasta, medicamentos(0).n_remito, medicamentos(0).n_factura, CLng(medicamentos(0).idEstado), "", "", CLng("0"), CLng("0"))
            Dim service As anmat.IWebServicePortTypeChannel = GetClient(TUsuario, Tpassword)
            Return service.getTransaccionesNoConfirmadas(request)
        End Function

        Public Function getTransaccionesNoConfirmadasManual(arg2 As String, arg3 As String, arg4 As String, arg5 As String, arg6 As String, arg7 As String, arg8 As String, arg9 As String, arg10 As String, arg11 As String, arg12 As String, arg13 As String, arg14 As String, arg15 As String, arg16 As String, arg17 As String, arg18 As String, arg19 As String, arg20 As String, usr As String, pass As String, TUsuario As String, Tpassword As String) As anmat.getTransaccionesNoConfirmadasResponse
            ' Positional mapping as in the test class, where arg2, arg7, arg16, arg19 and arg20
            ' must be numeric text since no empty default is applied.
            Dim request As anmat.getTransaccionesNoConfirmadas = New anmat.getTransaccionesNoConfirmadas(usr, pass, CLng(arg2), arg3, arg4, arg5, arg6, CLng(arg7), arg8, arg9, arg10, arg11, arg12, arg13, arg14, arg15, CLng(arg16), arg17, arg18, CLng(arg19), CLng(arg20))
            Dim service As anmat.IWebServicePortTypeChannel = GetClient(TUsuario, Tpassword)
            Return service.getTransaccionesNoConfirmadas(request)
        End Function

        Public Function getEnviosPropiosAlertados(ByVal medicamentos As aTransaccion(), ByVal usr As String, ByVal pass As String, TUsuario As String, TPassword As String) As anmat.getEnviosPropiosAlertadosResponse
            ' n_remito and n_factura go through CLng here, so they must be numeric, unlike in
            ' getTransaccionesNoConfirmadas.
            Dim request As anmat.getEnviosPropiosAlertados = New anmat.getEnviosPropiosAlertados(usr, pass, CLng(medicamentos(0).idGlobal), medicamentos(0).gln_informador, medicamentos(0).gln_origen, medicamentos(0).gln_destino, medicamentos(0).gtin, CLng(medicamentos(0).id_evento), medicamentos(0).fechaOpDesde, medicamentos(0).fechaOpHasta, medicamentos(0).fechaTDesde, medicamentos(0).fechatHasta, medicamentos(0).fechaVtoDesde, medicamentos(0).fechaVtoHasta, CLng(medicamentos(0).n_remito), CLng(medicamentos(0).n_factura))
            Dim service As anmat.IWebServicePortTypeChannel = GetClient(TUsuario, TPassword)
            Return service.getEnviosPropiosAlertados(request)
        End Function

    End Class


#End Region


End Class
