''' <summary>
''' Client of the login service (WSAA) and the access ticket it hands out. ObtenerLoginTicketResponse
''' builds a loginTicketRequest, signs it as CMS with the caller's certificate, sends it to the
''' service's loginCms operation and keeps the token, sign and times of the answer. Errors are
''' reported through lastErrorNumero and lastErrorMensaje (0 and "" on success): 2 the certificate
''' could not be read or could not sign, 3 the service could not be reached or answered a fault,
''' 4 the answer held no ticket. The ticket fields are what the GuardarTicketAcceso and
''' RestaurarTicketAcceso methods write and read as XML; the other members are left out of it.
''' </summary>
Public Class ticket

    Public UniqueId As UInteger
    Public iModo As Integer
    Public Token As String = ""
    Public Sign As String = ""
    Public GenerationTime As DateTime
    Public ExpirationTime As DateTime
    Public lastErrorNumero As Integer    ' 0 = no error
    Public lastErrorMensaje As String = ""

    ''' <summary>Expiry of the signing certificate, as the certificate gives it.</summary>
    <System.Xml.Serialization.XmlIgnore()> Public vto As String = ""
    ''' <summary>The last loginTicketRequest, before signing.</summary>
    <System.Xml.Serialization.XmlIgnore()> Public UltimoPedidoXML As New System.Xml.XmlDocument
    ''' <summary>The last signed request: Base64 of the CMS that is sent.</summary>
    <System.Xml.Serialization.XmlIgnore()> Public UltimoPedidoFirmadoXML As String = ""

    ''' <summary>Proxy to go through; used when ProxyHost is set.</summary>
    <System.Xml.Serialization.XmlIgnore()> Public ProxyDomain As String = ""
    <System.Xml.Serialization.XmlIgnore()> Public ProxyHost As String = ""
    <System.Xml.Serialization.XmlIgnore()> Public ProxyPort As Integer
    <System.Xml.Serialization.XmlIgnore()> Public ProxyUserName As String = ""
    <System.Xml.Serialization.XmlIgnore()> Public ProxyUserPassword As String = ""

    Private Const NS_WSAA As String = "http://wsaa.view.sua.dvadac.desein.afip.gov"
    Private Const NS_SOAP As String = "http://schemas.xmlsoap.org/soap/envelope/"

    ' Last uniqueId handed out in this process, so two requests in the same second differ.
    Private Shared ultimoUniqueId As UInteger
    Private Shared ReadOnly bloqueo As New Object

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Asks the login service at strURL (a trailing ?WSDL is dropped) for a ticket to
    ''' strServicio and returns the loginTicketResponse XML; on a failure it returns what the
    ''' service answered, if anything, and sets lastErrorNumero. lIdentificador, when above 0,
    ''' is the request's uniqueId; else one is made. iTipoRuta 0 reads the certificate from the
    ''' file strRutaCertificado with strPassword; any other value reads it from the text itself.
    ''' </summary>
    Public Function ObtenerLoginTicketResponse(ByVal strServicio As String, _
                                               ByVal strURL As String, _
                                               ByVal strRutaCertificado As String, _
                                               ByVal iModoFiscal As Integer, _
                                               ByVal lIdentificador As Long, _
                                               ByVal strArchivoError As String, _
                                               ByVal iTipoRuta As Integer, _
                                               ByVal strPassword As String, _
                                               ByVal iTipoCertificado As Integer) As String
        lastErrorNumero = 0
        lastErrorMensaje = ""
        Token = ""
        Sign = ""
        UltimoPedidoFirmadoXML = ""
        iModo = iModoFiscal

        If lIdentificador > 0 And lIdentificador <= UInteger.MaxValue Then
            UniqueId = CUInt(lIdentificador)
        Else
            UniqueId = NuevoUniqueId()
        End If

        Dim ahora As DateTimeOffset = DateTimeOffset.Now
        UltimoPedidoXML = ArmarPedido(UniqueId, ahora.AddMinutes(-10), ahora.AddMinutes(10), strServicio)

        ' Certificate and signature.
        Dim cert As System.Security.Cryptography.X509Certificates.X509Certificate2
        Try
            If iTipoRuta = 0 Then
                cert = uCertificado.ObtieneCertificadoDesdeArchivo(strRutaCertificado, strArchivoError, strPassword, iTipoCertificado)
            Else
                cert = uCertificado.ObtieneCertificadoDesdeVariable(strRutaCertificado, strArchivoError)
            End If
            vto = cert.GetExpirationDateString()
        Catch ex As Exception
            lastErrorNumero = 2
            lastErrorMensaje = ex.Message
            Return ""
        End Try

        Try
            Dim bytesPedido As Byte() = System.Text.Encoding.UTF8.GetBytes(UltimoPedidoXML.OuterXml)
            UltimoPedidoFirmadoXML = System.Convert.ToBase64String(Certificado.FirmaBytesMensaje(bytesPedido, cert))
        Catch ex As Exception
            Return Fallar(2, ex.Message, strArchivoError, "")
        End Try

        ' The call.
        Dim strRespuesta As String = ""
        Dim lFalla As Boolean = False
        Try
            strRespuesta = EnviarLoginCms(DireccionServicio(strURL), UltimoPedidoFirmadoXML)
        Catch ex As System.Net.WebException
            lFalla = True
            If ex.Response IsNot Nothing Then
                Using lector As New System.IO.StreamReader(ex.Response.GetResponseStream())
                    strRespuesta = lector.ReadToEnd()
                End Using
            End If
            If strRespuesta = "" Then Return Fallar(3, ex.Message, strArchivoError, "")
        Catch ex As Exception
            Return Fallar(3, ex.Message, strArchivoError, "")
        End Try

        ' The answer: a SOAP fault, or loginCmsReturn holding the loginTicketResponse.
        Dim sobre As New System.Xml.XmlDocument
        Try
            sobre.LoadXml(strRespuesta)
        Catch ex As Exception
            Return Fallar(If(lFalla, 3, 4), ex.Message, strArchivoError, strRespuesta)
        End Try

        Dim falla As System.Xml.XmlNode = sobre.SelectSingleNode("//*[local-name()='Fault']")
        If falla IsNot Nothing Then
            Dim textoFalla As System.Xml.XmlNode = falla.SelectSingleNode("*[local-name()='faultstring']")
            Return Fallar(3, If(textoFalla Is Nothing, falla.InnerText, textoFalla.InnerText), strArchivoError, strRespuesta)
        End If

        Dim retorno As System.Xml.XmlNode = sobre.SelectSingleNode("//*[local-name()='loginCmsReturn']")
        If retorno Is Nothing Then
            Return Fallar(4, "La respuesta no trae loginCmsReturn", strArchivoError, strRespuesta)
        End If

        Dim strTicket As String = retorno.InnerText
        Try
            Dim respuesta As New System.Xml.XmlDocument
            respuesta.LoadXml(strTicket)
            Token = respuesta.SelectSingleNode("/loginTicketResponse/credentials/token").InnerText
            Sign = respuesta.SelectSingleNode("/loginTicketResponse/credentials/sign").InnerText
            GenerationTime = LeerHora(respuesta.SelectSingleNode("/loginTicketResponse/header/generationTime").InnerText)
            ExpirationTime = LeerHora(respuesta.SelectSingleNode("/loginTicketResponse/header/expirationTime").InnerText)
        Catch ex As Exception
            Token = ""
            Sign = ""
            Return Fallar(4, "loginTicketResponse no válido: " & ex.Message, strArchivoError, strTicket)
        End Try

        Return strTicket
    End Function

    ''' <summary>
    ''' The loginTicketRequest, version 1.0.
    ''' </summary>
    Private Shared Function ArmarPedido(ByVal iUniqueId As UInteger, ByVal tDesde As DateTimeOffset, ByVal tHasta As DateTimeOffset, ByVal strServicio As String) As System.Xml.XmlDocument
        Dim pedido As New System.Xml.XmlDocument
        pedido.AppendChild(pedido.CreateXmlDeclaration("1.0", "UTF-8", Nothing))
        Dim raiz As System.Xml.XmlElement = pedido.CreateElement("loginTicketRequest")
        raiz.SetAttribute("version", "1.0")
        pedido.AppendChild(raiz)
        Dim cabecera As System.Xml.XmlElement = pedido.CreateElement("header")
        raiz.AppendChild(cabecera)
        cabecera.AppendChild(pedido.CreateElement("uniqueId")).InnerText = iUniqueId.ToString()
        cabecera.AppendChild(pedido.CreateElement("generationTime")).InnerText = EscribirHora(tDesde)
        cabecera.AppendChild(pedido.CreateElement("expirationTime")).InnerText = EscribirHora(tHasta)
        raiz.AppendChild(pedido.CreateElement("service")).InnerText = strServicio
        Return pedido
    End Function

    ''' <summary>
    ''' Posts the SOAP 1.1 loginCms request and returns the answer's text.
    ''' </summary>
    Private Function EnviarLoginCms(ByVal strDireccion As String, ByVal strCmsBase64 As String) As String
        Dim strSobre As String = _
            "<?xml version=""1.0"" encoding=""utf-8""?>" & _
            "<soapenv:Envelope xmlns:soapenv=""" & NS_SOAP & """ xmlns:wsaa=""" & NS_WSAA & """>" & _
            "<soapenv:Header/><soapenv:Body><wsaa:loginCms><wsaa:in0>" & strCmsBase64 & "</wsaa:in0></wsaa:loginCms></soapenv:Body>" & _
            "</soapenv:Envelope>"
        Dim bytesSobre As Byte() = System.Text.Encoding.UTF8.GetBytes(strSobre)

        Dim pedido As System.Net.HttpWebRequest = CType(System.Net.WebRequest.Create(strDireccion), System.Net.HttpWebRequest)
        pedido.Method = "POST"
        pedido.ContentType = "text/xml; charset=utf-8"
        pedido.Headers.Add("SOAPAction", """""")
        pedido.ContentLength = bytesSobre.Length
        If ProxyHost IsNot Nothing AndAlso ProxyHost <> "" Then
            Dim proxy As New System.Net.WebProxy(ProxyHost, ProxyPort)
            proxy.Credentials = New System.Net.NetworkCredential(ProxyUserName, ProxyUserPassword, ProxyDomain)
            pedido.Proxy = proxy
        End If

        Using cuerpo As System.IO.Stream = pedido.GetRequestStream()
            cuerpo.Write(bytesSobre, 0, bytesSobre.Length)
        End Using
        Using respuesta As System.Net.WebResponse = pedido.GetResponse()
            Using lector As New System.IO.StreamReader(respuesta.GetResponseStream())
                Return lector.ReadToEnd()
            End Using
        End Using
    End Function

    ''' <summary>
    ''' The address to post to: the given one without its ?WSDL query.
    ''' </summary>
    Private Shared Function DireccionServicio(ByVal strURL As String) As String
        Dim iPregunta As Integer = strURL.IndexOf("?")
        If iPregunta >= 0 AndAlso strURL.Substring(iPregunta + 1).Trim.ToUpperInvariant = "WSDL" Then
            Return strURL.Substring(0, iPregunta)
        End If
        Return strURL
    End Function

    Private Function Fallar(ByVal iNumero As Integer, ByVal strMensaje As String, ByVal strArchivoError As String, ByVal strDevolver As String) As String
        lastErrorNumero = iNumero
        lastErrorMensaje = strMensaje
        uCertificado.RegistrarError(strArchivoError, "WSAA " & iNumero.ToString & ": " & strMensaje)
        Return strDevolver
    End Function

    Private Shared Function NuevoUniqueId() As UInteger
        Dim segundos As Long = DateTimeOffset.UtcNow.ToUnixTimeSeconds()
        SyncLock bloqueo
            If segundos > ultimoUniqueId Then
                ultimoUniqueId = CUInt(segundos)
            Else
                ultimoUniqueId = ultimoUniqueId + 1UI
            End If
            Return ultimoUniqueId
        End SyncLock
    End Function

    ' ISO 8601 with the offset, e.g. 2024-05-01T10:20:30-03:00.
    Private Shared Function EscribirHora(ByVal t As DateTimeOffset) As String
        Return t.ToString("yyyy-MM-dd'T'HH:mm:sszzz", System.Globalization.CultureInfo.InvariantCulture)
    End Function

    ' The answer's times, as local time (callers compare them with Now).
    Private Shared Function LeerHora(ByVal s As String) As DateTime
        Return DateTimeOffset.Parse(s.Trim, System.Globalization.CultureInfo.InvariantCulture).LocalDateTime
    End Function

End Class
