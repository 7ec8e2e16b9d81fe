Imports System.ServiceModel
Imports System.ServiceModel.Channels
Imports System.ServiceModel.Description
Imports System.ServiceModel.Dispatcher

''' <summary>
''' Mono's System.ServiceModel cannot build a channel with the TransportSecurityBindingElement of
''' the pami clients (SecurityBindingElement.CanBuildChannelFactory is not implemented there), so
''' under Mono their bindings leave that element out and this endpoint behaviour writes the header
''' it writes: o:Security (mustUnderstand) holding a UsernameToken with the factory's
''' ClientCredentials.UserName, password as PasswordText. Under .NET Framework nothing is added.
''' </summary>
Friend Class pamiCabeceraUsuario
    Implements IEndpointBehavior, IClientMessageInspector

    ''' <summary>
    ''' Computed once when the type is initialised: Type.GetType returns Nothing when no type named
    ''' Mono.Runtime can be found, so the flag is True only when that type is present in the running
    ''' runtime.
    ''' </summary>
    Friend Shared ReadOnly EnMono As Boolean = Type.GetType("Mono.Runtime") IsNot Nothing

    ''' <summary>
    ''' Namespace of the Security, UsernameToken, Username and Password elements, written with
    ''' prefix "o"; Wsu below is used only for the token's Id attribute.
    ''' </summary>
    Private Const Wsse As String = "http://docs.oasis-open.org/wss/2004/01/oasis-200401-wss-wssecurity-secext-1.0.xsd"
    Private Const Wsu As String = "http://docs.oasis-open.org/wss/2004/01/oasis-200401-wss-wssecurity-utility-1.0.xsd"
    ''' <summary>
    ''' Value of the Password element's Type attribute, so the password travels as plain text inside
    ''' the header.
    ''' </summary>
    Private Const PasswordText As String = "http://docs.oasis-open.org/wss/2004/01/oasis-200401-wss-username-token-profile-1.0#PasswordText"

    ''' <summary>
    ''' The factory's own ClientCredentials object, held by reference; UserName and Password are
    ''' read at each send, so values set on the factory after Aplicar still reach the header.
    ''' </summary>
    Private ReadOnly credenciales As ClientCredentials

    ''' <summary>
    ''' Private, so instances come only from Aplicar, one per factory it is given.
    ''' </summary>
    Private Sub New(ByVal credenciales As ClientCredentials)
        Me.credenciales = credenciales
    End Sub

    ''' <summary>Under Mono, adds the header behaviour to the factory's endpoint.</summary>
    Friend Shared Sub Aplicar(ByVal fabrica As ChannelFactory)
        ' Endpoint.Behaviors is keyed by type, so calling Aplicar twice on the same factory under
        ' Mono makes the second Add throw instead of writing the header twice.
        If EnMono Then fabrica.Endpoint.Behaviors.Add(New pamiCabeceraUsuario(fabrica.Credentials))
    End Sub

    ''' <summary>
    ''' Runs for every outgoing request and adds a new Cabecera each time, so each message gets its
    ''' own token Id; Nothing is returned because AfterReceiveReply needs no correlation state.
    ''' </summary>
    Private Function BeforeSendRequest(ByRef request As Message, ByVal channel As IClientChannel) As Object Implements IClientMessageInspector.BeforeSendRequest
        request.Headers.Add(New Cabecera(credenciales.UserName.UserName, credenciales.UserName.Password))
        Return Nothing
    End Function

    ''' <summary>
    ''' Replies are passed through untouched; any security header in them is neither read nor
    ''' checked.
    ''' </summary>
    Private Sub AfterReceiveReply(ByRef reply As Message, ByVal correlationState As Object) Implements IClientMessageInspector.AfterReceiveReply
    End Sub

    ''' <summary>
    ''' WCF calls this when the factory opens, which is why Aplicar has to run before the channel is
    ''' created.
    ''' </summary>
    Private Sub ApplyClientBehavior(ByVal endpoint As ServiceEndpoint, ByVal clientRuntime As ClientRuntime) Implements IEndpointBehavior.ApplyClientBehavior
        clientRuntime.MessageInspectors.Add(Me)
    End Sub

    ''' <summary>
    ''' This behaviour adds no binding parameters, does nothing on the service side and does no
    ''' validation, so these three members stay empty.
    ''' </summary>
    Private Sub AddBindingParameters(ByVal endpoint As ServiceEndpoint, ByVal bindingParameters As BindingParameterCollection) Implements IEndpointBehavior.AddBindingParameters
    End Sub

    Private Sub ApplyDispatchBehavior(ByVal endpoint As ServiceEndpoint, ByVal endpointDispatcher As EndpointDispatcher) Implements IEndpointBehavior.ApplyDispatchBehavior
    End Sub

    Private Sub Validate(ByVal endpoint As ServiceEndpoint) Implements IEndpointBehavior.Validate
    End Sub

    Private Class Cabecera
        Inherits MessageHeader

        ''' <summary>
        ''' Captured when the request is sent, so the header keeps the values the credentials held
        ''' at that moment.
        ''' </summary>
        Private ReadOnly usuario As String
        Private ReadOnly clave As String

        Public Sub New(ByVal usuario As String, ByVal clave As String)
            Me.usuario = usuario
            Me.clave = clave
        End Sub

        Public Overrides ReadOnly Property Name As String
            Get
                Return "Security"
            End Get
        End Property

        Public Overrides ReadOnly Property [Namespace] As String
            Get
                Return Wsse
            End Get
        End Property

        ''' <summary>
        ''' True makes the receiver fail the message if it cannot process o:Security; the flag
        ''' itself is written by WriteHeaderAttributes below.
        ''' </summary>
        Public Overrides ReadOnly Property MustUnderstand As Boolean
            Get
                Return True
            End Get
        End Property

        ''' <summary>
        ''' Overridden so the element carries the "o" prefix; WriteHeaderAttributes then adds
        ''' mustUnderstand in the SOAP namespace of the given message version.
        ''' </summary>
        Protected Overrides Sub OnWriteStartHeader(ByVal writer As XmlDictionaryWriter, ByVal messageVersion As MessageVersion)
            writer.WriteStartElement("o", Name, [Namespace])
            WriteHeaderAttributes(writer, messageVersion)
        End Sub

        ''' <summary>
        ''' Writes UsernameToken with its u:Id, then Username, then Password with its Type
        ''' attribute; the two WriteEndElement calls close Password and UsernameToken, while the
        ''' base class closes the Security element.
        ''' </summary>
        Protected Overrides Sub OnWriteHeaderContents(ByVal writer As XmlDictionaryWriter, ByVal messageVersion As MessageVersion)
            writer.WriteStartElement("o", "UsernameToken", Wsse)
            ' A new Guid on every write, giving an Id of the form "uuid-" followed by the
            ' 36-character Guid text and "-1".
            writer.WriteAttributeString("u", "Id", Wsu, "uuid-" & Guid.NewGuid().ToString() & "-1")
            writer.WriteElementString("o", "Username", Wsse, usuario)
            writer.WriteStartElement("o", "Password", Wsse)
            writer.WriteAttributeString("Type", PasswordText)
            ' WriteString escapes XML special characters, so a password containing "<" or "&" is
            ' still written as well-formed text.
            writer.WriteString(clave)
            writer.WriteEndElement()
            writer.WriteEndElement()
        End Sub
    End Class

End Class
