' A SOAP client for the web service bound as "LpgBinding", built on SoapHttpClientProtocol so that
' request building, XML serialization and HTTP transport come from the base class. The constructor
' reads the endpoint URL from application settings. The shadowed Url and UseDefaultCredentials
' properties share one private flag. That flag decides whether default credentials, switched on
' automatically for a local file-system endpoint, are switched off again when the URL moves
' elsewhere. Private SendOrPostCallback fields and public Completed events, named after the remote
' operations, support the event-based asynchronous call style.
Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace lpgAFIP
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="LpgBinding", [Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>  _
    Partial Public Class LpgService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Holds a SendOrPostCallback, the delegate type that SynchronizationContext and
        ''' AsyncOperation use to run a completion step on the caller's context. The fields below
        ''' follow the same pattern, one per operation name, and all start as Nothing.
        ''' </summary>
        Private dummyOperationCompleted As System.Threading.SendOrPostCallback
        
        Private liquidacionAutorizarOperationCompleted As System.Threading.SendOrPostCallback
        
        Private provinciasConsultarOperationCompleted As System.Threading.SendOrPostCallback
        
        Private localidadXProvinciaConsultarOperationCompleted As System.Threading.SendOrPostCallback
        
        Private tipoOperacionXActividadConsultarOperationCompleted As System.Threading.SendOrPostCallback
        
        Private puertoConsultarOperationCompleted As System.Threading.SendOrPostCallback
        
        Private tipoActividadConsultarOperationCompleted As System.Threading.SendOrPostCallback
        
        Private tipoActividadRepresentadoConsultarOperationCompleted As System.Threading.SendOrPostCallback
        
        Private tipoCertificadoDepositoConsultarOperationCompleted As System.Threading.SendOrPostCallback
        
        Private tipoRetencionConsultarOperationCompleted As System.Threading.SendOrPostCallback
        
        Private tipoDeduccionConsultarOperationCompleted As System.Threading.SendOrPostCallback
        
        Private tipoGranoConsultarOperationCompleted As System.Threading.SendOrPostCallback
        
        Private codigoGradoReferenciaConsultarOperationCompleted As System.Threading.SendOrPostCallback
        
        Private codigoGradoEntregadoXTipoGranoConsultarOperationCompleted As System.Threading.SendOrPostCallback
        
        Private campaniasConsultarOperationCompleted As System.Threading.SendOrPostCallback
        
        Private liquidacionXCoeConsultarOperationCompleted As System.Threading.SendOrPostCallback
        
        Private liquidacionXNroOrdenConsultarOperationCompleted As System.Threading.SendOrPostCallback
        
        Private liquidacionUltimoNroOrdenConsultarOperationCompleted As System.Threading.SendOrPostCallback
        
        Private liquidacionAnularOperationCompleted As System.Threading.SendOrPostCallback
        
        Private liquidacionAjustarUnificadoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private liquidacionAjustarContratoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ajusteXCoeConsultarOperationCompleted As System.Threading.SendOrPostCallback
        
        Private asociarLiquidacionAContratoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private liquidacionPorContratoConsultarOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ajustePorContratoConsultarOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ajusteXNroOrdenConsultarOperationCompleted As System.Threading.SendOrPostCallback
        
        Private lsgAutorizarOperationCompleted As System.Threading.SendOrPostCallback
        
        Private lsgConsultarXCoeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private lsgConsultarXNroOrdenOperationCompleted As System.Threading.SendOrPostCallback
        
        Private lsgConsultarUltimoNroOrdenOperationCompleted As System.Threading.SendOrPostCallback
        
        Private lsgAnularOperationCompleted As System.Threading.SendOrPostCallback
        
        Private lsgAjustarXCoeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private lsgAjustarXContratoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private lsgAsociarAContratoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private lsgConsultarXContratoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private cgAutorizarOperationCompleted As System.Threading.SendOrPostCallback
        
        Private cgBuscarCtgOperationCompleted As System.Threading.SendOrPostCallback
        
        Private cgBuscarCertConSaldoDisponibleOperationCompleted As System.Threading.SendOrPostCallback
        
        Private cgConsultarUltimoNroOrdenOperationCompleted As System.Threading.SendOrPostCallback
        
        Private cgSolicitarAnulacionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private cgConfirmarAnulacionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private cgConsultarXCoeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private cgConsultarXNroOrdenOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Records whether the current UseDefaultCredentials value must be kept across URL changes.
        ''' It is False only when the constructor itself turned default credentials on for a local
        ''' file-system endpoint. It becomes True on any assignment through the shadowed
        ''' UseDefaultCredentials property, or when the endpoint is not local at construction.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Takes the endpoint from application settings and sets the credentials policy from where
        ''' that endpoint points.
        ''' </summary>
        Public Sub New()
            MyBase.New
            Me.Url = My.MySettings.Default.WSAFIPFE_lpgAFIP_LpgService
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Setting this through the shadowed property also marks the flag True, so the next
                ' line must follow it to put the flag back to False. Swapping the two lines would
                ' leave credentials treated as caller-chosen, and a later Url change would never
                ' turn them off.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' Leaves UseDefaultCredentials unchanged but marks it as explicit, so later Url
                ' assignments never alter it.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Declared with Shadows rather than Overrides, so the logic here runs only when the object
        ''' is used as LpgService. Code holding it as SoapHttpClientProtocol reaches the base Url
        ''' directly and skips the credentials check.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Tests the old endpoint by reading MyBase.Url before the assignment below
                ' replaces it. Example: the client is constructed with a local file-system URL, so
                ' credentials are on and the flag is False. It is then assigned an http URL, all
                ' three tests pass, and default credentials are turned off. If the caller had set
                ' UseDefaultCredentials at any point, or the new URL is also local, the value is
                ' left alone.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes through MyBase so the flag stays False. Going through
                    ' Me.UseDefaultCredentials would mark the value as explicit and stop later Url
                    ' changes from adjusting it.
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Carries the same Shadows caveat as Url. Any set, even to the current value, marks the
        ''' choice explicit, so from then on Url changes never alter it.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Completed events, named after the operations, let subscribers receive the outcome of
        ''' asynchronous calls. Each event is typed by a handler delegate of the matching name.
        ''' </summary>
        Public Event dummyCompleted As dummyCompletedEventHandler
        
        Public Event liquidacionAutorizarCompleted As liquidacionAutorizarCompletedEventHandler
        
        Public Event provinciasConsultarCompleted As provinciasConsultarCompletedEventHandler
        
        Public Event localidadXProvinciaConsultarCompleted As localidadXProvinciaConsultarCompletedEventHandler
        
        Public Event tipoOperacionXActividadConsultarCompleted As tipoOperacionXActividadConsultarCompletedEventHandler
        
        Public Event puertoConsultarCompleted As puertoConsultarCompletedEventHandler
        
        Public Event tipoActividadConsultarCompleted As tipoActividadConsultarCompletedEventHandler
        
        Public Event tipoActividadRepresentadoConsultarCompleted As tipoActividadRepresentadoConsultarCompletedEventHandler
        
        Public Event tipoCertificadoDepositoConsultarCompleted As tipoCertificadoDepositoConsultarCompletedEventHandler
        
        Public Event tipoRetencionConsultarCompleted As tipoRetencionConsultarCompletedEventHandler
        
        Public Event tipoDeduccionConsultarCompleted As tipoDeduccionConsultarCompletedEventHandler
        
        Public Event tipoGranoConsultarCompleted As tipoGranoConsultarCompletedEventHandler
        
        Public Event codigoGradoReferenciaConsultarCompleted As codigoGradoReferenciaConsultarCompletedEventHandler
        
        Public Event codigoGradoEntregadoXTipoGranoConsultarCompleted As codigoGradoEntregadoXTipoGranoConsultarCompletedEventHandler
        
        Public Event campaniasConsultarCompleted As campaniasConsultarCompletedEventHandler
        
        Public Event liquidacionXCoeConsultarCompleted As liquidacionXCoeConsultarCompletedEventHandler
        
        Public Event liquidacionXNroOrdenConsultarCompleted As liquidacionXNroOrdenConsultarCompletedEventHandler
        
        Public Event liquidacionUltimoNroOrdenConsultarCompleted As liquidacionUltimoNroOrdenConsultarCompletedEventHandler
        
        Public Event liquidacionAnularCompleted As liquidacionAnularCompletedEventHandler
        
        Public Event liquidacionAjustarUnificadoCompleted As liquidacionAjustarUnificadoCompletedEventHandler
        
        Public Event liquidacionAjustarContratoCompleted As liquidacionAjustarContratoCompletedEventHandler
        
        Public Event ajusteXCoeConsultarCompleted As ajusteXCoeConsultarCompletedEventHandler
        
        Public Event asociarLiquidacionAContratoCompleted As asociarLiquidacionAContratoCompletedEventHandler
        
        Public Event liquidacionPorContratoConsultarCompleted As liquidacionPorContratoConsultarCompletedEventHandler
        
        Public Event ajustePorContratoConsultarCompleted As ajustePorContratoConsultarCompletedEventHandler
        
        Public Event ajusteXNroOrdenConsultarCompleted As ajusteXNroOrdenConsultarCompletedEventHandler
        
        ''' <summary>
        ''' The lsg-prefixed events follow the same one-event-per-operation naming as those above.
        ''' </summary>
        Public Event lsgAutorizarCompleted As lsgAutorizarCompletedEventHandler
        
        Public Event lsgConsultarXCoeCompleted As lsgConsultarXCoeCompletedEventHandler
        
        Public Event lsgConsultarXNroOrdenCompleted As lsgConsultarXNroOrdenCompletedEventHandler
        
        Public Event lsgConsultarUltimoNroOrdenCompleted As lsgConsultarUltimoNroOrdenCompletedEventHandler
        
        Public Event lsgAnularCompleted As lsgAnularCompletedEventHandler
        
        Public Event lsgAjustarXCoeCompleted As lsgAjustarXCoeCompletedEventHandler
        
        Public Event lsgAjustarXContratoCompleted As lsgAjustarXContratoCompletedEventHandler
        
        Public Event lsgAsociarAContratoCompleted As lsgAsociarAContratoCompletedEventHandler
        
        Public Event lsgConsultarXContratoCompleted As lsgConsultarXContratoCompletedEventHandler
        
        ''' <summary>
        ''' The cg-prefixed events follow the same pattern, pairing by name with the cg callback
        ''' fields declared earlier.
        ''' </summary>
        Public Event cgAutorizarCompleted As cgAutorizarCompletedEventHandler
        
        Public Event cgBuscarCtgCompleted As cgBuscarCtgCompletedEventHandler
        
        Public Event cgBuscarCertConSaldoDisponibleCompleted As cgBuscarCertConSaldoDisponibleCompletedEventHandler
        
        Public Event cgConsultarUltimoNroOrdenCompleted As cgConsultarUltimoNroOrdenCompletedEventHandler
        
        Public Event cgSolicitarAnulacionCompleted As cgSolicitarAnulacionCompletedEventHandler
        
    End Class
    
End Namespace
