' Declares a SOAP client, built on SoapHttpClientProtocol, for the web service bound as
' LpgBinding; the base class does the message serialization and the HTTP transport. The
' constructor takes the endpoint from application settings. The shadowed Url and
' UseDefaultCredentials properties share one private flag. Default credentials that were switched
' on only because the starting endpoint is local are switched off again when Url moves to a
' non-local endpoint, while a value the caller set on purpose is kept. The class also declares
' SendOrPostCallback fields and Completed events whose names begin with the service operation
' names.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace lpgAFIPTest
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="LpgBinding", [Namespace]:="http://serviciosjava.afip.gob.ar/wslpg/")>  _
    Partial Public Class LpgService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each of these fields is typed as SendOrPostCallback, the delegate type a
        ''' SynchronizationContext accepts so that a callback can run on the context captured by the
        ''' caller.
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
        ''' False by default. It becomes True when UseDefaultCredentials is set through the shadowed
        ''' setter, or when the constructor marks it for a non-local endpoint. While it is False,
        ''' the Url setter may turn default credentials off.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Reads the endpoint from application settings, so changing that setting value redirects
        ''' the client. The branch after it then records whether default credentials were chosen
        ''' implicitly or deliberately.
        ''' </summary>
        Public Sub New()
            MyBase.New()
            Me.Url = Global.WSAFIPFE.My.MySettings.Default.WSAFIPFE_lpgAFIPTest_LpgService
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                ' Must follow the assignment above. That assignment goes through the shadowed
                ' UseDefaultCredentials setter, which sets the flag to True, so resetting it here
                ' marks the credentials as implicit and lets a later move to a non-local Url clear
                ' them.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' The credentials are left untouched but the flag is set True. Nothing outside the
                ' constructor sets it back to False, so the Url setter never changes
                ' UseDefaultCredentials on this instance.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows rather than overrides the base Url, so the credential check runs only when the
        ''' property is set through a reference typed as LpgService. Assigning through a
        ''' SoapHttpClientProtocol reference reaches the base property directly.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three conditions must hold: the current endpoint is local, the credentials
                ' were switched on only implicitly, and the new endpoint is not local. For
                ' example, an instance built with a local URL has the flag False and credentials
                ' True; giving it a non-local URL turns credentials False. If the caller had first
                ' set UseDefaultCredentials, the flag is True and nothing changes. MyBase.Url is
                ' tested before it is replaced, so the old endpoint is compared with the new one.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly so the flag stays False. Going through
                    ' Me.UseDefaultCredentials would record this automatic change as a deliberate
                    ' one.
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property so that every set made through this class is recorded as a
        ''' deliberate choice, which stops the Url setter from undoing it later.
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
        ''' Each event has its own handler delegate type named after its operation. Callers
        ''' subscribe with AddHandler or a WithEvents variable with Handles.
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
        ''' The lsg-prefixed events follow the same pattern, each sharing its name prefix with one
        ''' of the lsg-prefixed callback fields above.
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
        ''' The cg-prefixed events likewise share their name prefixes with cg-prefixed callback
        ''' fields declared above.
        ''' </summary>
        Public Event cgAutorizarCompleted As cgAutorizarCompletedEventHandler
        
        Public Event cgBuscarCtgCompleted As cgBuscarCtgCompletedEventHandler
        
        Public Event cgBuscarCertConSaldoDisponibleCompleted As cgBuscarCertConSaldoDisponibleCompletedEventHandler
        
        Public Event cgConsultarUltimoNroOrdenCompleted As cgConsultarUltimoNroOrdenCompletedEventHandler
        
        Public Event cgSolicitarAnulacionCompleted As cgSolicitarAnulacionCompletedEventHandler
        
    End Class
    
End Namespace
