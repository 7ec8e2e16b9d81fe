' Completion delegates and event arguments of the LpgService ...Async calls that no other file of
' this folder declares, written from the events and callbacks of LpgService.
Option Strict Off
Option Explicit On

Namespace lpgAFIP
    
    ''' <summary>
    ''' Completion delegates and event arguments of the LpgService ...Async calls that no other file
    ''' of this folder declares. One pair per operation, named after it; Result reads the operation's
    ''' reply type from the first value of the finished call.
    ''' </summary>
    Public Delegate Sub cgConfirmarAnulacionCompletedEventHandler(ByVal sender As Object, ByVal e As cgConfirmarAnulacionCompletedEventArgs)
    
    ''' <summary>
    ''' Handler type for cgConsultarUltimoNroOrden completions; its e.Result is an
    ''' LpgLiqUltNroOrdenReturnType, the same reply type that the liquidacionUltimoNroOrdenConsultar
    ''' and lsgConsultarUltimoNroOrden arguments return, so one routine taking that type can serve
    ''' all three.
    ''' </summary>
    Public Delegate Sub cgConsultarUltimoNroOrdenCompletedEventHandler(ByVal sender As Object, ByVal e As cgConsultarUltimoNroOrdenCompletedEventArgs)
    
    ''' <summary>
    ''' Handler type for cgConsultarXCoe; e.Result is a CgConsultarReturnType, which
    ''' cgConsultarXNroOrden and cgInformarCalidad also return.
    ''' </summary>
    Public Delegate Sub cgConsultarXCoeCompletedEventHandler(ByVal sender As Object, ByVal e As cgConsultarXCoeCompletedEventArgs)
    
    ''' <summary>
    ''' Handler type for cgConsultarXNroOrden; e.Result has the same CgConsultarReturnType as the
    ''' lookup by Coe, so both handlers can share the code that reads the reply.
    ''' </summary>
    Public Delegate Sub cgConsultarXNroOrdenCompletedEventHandler(ByVal sender As Object, ByVal e As cgConsultarXNroOrdenCompletedEventArgs)
    
    ''' <summary>
    ''' Handler type for cgInformarCalidad; its e.Result is the shared CgConsultarReturnType, not a
    ''' reply type of its own.
    ''' </summary>
    Public Delegate Sub cgInformarCalidadCompletedEventHandler(ByVal sender As Object, ByVal e As cgInformarCalidadCompletedEventArgs)
    
    ''' <summary>
    ''' Handler type for cgSolicitarAnulacion; e.Result is a CgSolicitarAnulacionReturnType, which
    ''' the cgConfirmarAnulacion arguments also return.
    ''' </summary>
    Public Delegate Sub cgSolicitarAnulacionCompletedEventHandler(ByVal sender As Object, ByVal e As cgSolicitarAnulacionCompletedEventArgs)
    
    ''' <summary>
    ''' Handler type for codigoGradoEntregadoXTipoGranoConsultar; e.Result is an
    ''' LpgGradoEntReturnType, and no other argument class in this file reads that type.
    ''' </summary>
    Public Delegate Sub codigoGradoEntregadoXTipoGranoConsultarCompletedEventHandler(ByVal sender As Object, ByVal e As codigoGradoEntregadoXTipoGranoConsultarCompletedEventArgs)
    
    ''' <summary>
    ''' Handler type for codigoGradoReferenciaConsultar; e.Result is an LpgGradoRefReturnType.
    ''' </summary>
    Public Delegate Sub codigoGradoReferenciaConsultarCompletedEventHandler(ByVal sender As Object, ByVal e As codigoGradoReferenciaConsultarCompletedEventArgs)
    
    ''' <summary>
    ''' Handler type for dummy; e.Result is a dummyRespType, and no other operation here returns
    ''' that type.
    ''' </summary>
    Public Delegate Sub dummyCompletedEventHandler(ByVal sender As Object, ByVal e As dummyCompletedEventArgs)
    
    ''' <summary>
    ''' Handler type for liquidacionAjustarContrato; e.Result is an LpgAjusteContratoReturnType.
    ''' </summary>
    Public Delegate Sub liquidacionAjustarContratoCompletedEventHandler(ByVal sender As Object, ByVal e As liquidacionAjustarContratoCompletedEventArgs)
    
    ''' <summary>
    ''' Handler type for liquidacionAjustarUnificado; e.Result is an LpgAjusteUnificadoReturnType.
    ''' </summary>
    Public Delegate Sub liquidacionAjustarUnificadoCompletedEventHandler(ByVal sender As Object, ByVal e As liquidacionAjustarUnificadoCompletedEventArgs)
    
    ''' <summary>
    ''' Handler type for liquidacionAnular; e.Result is an LpgAnulacionReturnType, the same type
    ''' that lsgAnular returns.
    ''' </summary>
    Public Delegate Sub liquidacionAnularCompletedEventHandler(ByVal sender As Object, ByVal e As liquidacionAnularCompletedEventArgs)
    
    ''' <summary>
    ''' Handler type for liquidacionAutorizar; e.Result is an LpgLiqReturnType, which
    ''' lpgAutorizarAnticipo also returns.
    ''' </summary>
    Public Delegate Sub liquidacionAutorizarCompletedEventHandler(ByVal sender As Object, ByVal e As liquidacionAutorizarCompletedEventArgs)
    
    ''' <summary>
    ''' Handler type for liquidacionPorContratoConsultar; e.Result is an
    ''' LpgLiqPorContratoConsReturnType, which lsgConsultarXContrato also returns.
    ''' </summary>
    Public Delegate Sub liquidacionPorContratoConsultarCompletedEventHandler(ByVal sender As Object, ByVal e As liquidacionPorContratoConsultarCompletedEventArgs)
    
    ''' <summary>
    ''' Handler type for liquidacionUltimoNroOrdenConsultar; e.Result is the
    ''' LpgLiqUltNroOrdenReturnType that is also read by the cg and lsg last-order lookups.
    ''' </summary>
    Public Delegate Sub liquidacionUltimoNroOrdenConsultarCompletedEventHandler(ByVal sender As Object, ByVal e As liquidacionUltimoNroOrdenConsultarCompletedEventArgs)
    
    ''' <summary>
    ''' Handler type for liquidacionXCoeConsultar; e.Result is an LpgLiqConsReturnType, which six
    ''' argument classes in this file read, more than any other reply type.
    ''' </summary>
    Public Delegate Sub liquidacionXCoeConsultarCompletedEventHandler(ByVal sender As Object, ByVal e As liquidacionXCoeConsultarCompletedEventArgs)
    
    ''' <summary>
    ''' Handler type for liquidacionXNroOrdenConsultar; e.Result is the same LpgLiqConsReturnType as
    ''' the lookup by Coe.
    ''' </summary>
    Public Delegate Sub liquidacionXNroOrdenConsultarCompletedEventHandler(ByVal sender As Object, ByVal e As liquidacionXNroOrdenConsultarCompletedEventArgs)
    
    ''' <summary>
    ''' Handler type for localidadXProvinciaConsultar; e.Result is an LpgLocalidadesReturnType.
    ''' </summary>
    Public Delegate Sub localidadXProvinciaConsultarCompletedEventHandler(ByVal sender As Object, ByVal e As localidadXProvinciaConsultarCompletedEventArgs)
    
    ''' <summary>
    ''' Handler type for lpgAnularContraDocumento; e.Result is an LpgLiqConsReturnType rather than
    ''' the LpgAnulacionReturnType that liquidacionAnular reads.
    ''' </summary>
    Public Delegate Sub lpgAnularContraDocumentoCompletedEventHandler(ByVal sender As Object, ByVal e As lpgAnularContraDocumentoCompletedEventArgs)
    
    ''' <summary>
    ''' Handler type for lpgAutorizarAnticipo; e.Result is an LpgLiqReturnType, the same type that
    ''' liquidacionAutorizar returns.
    ''' </summary>
    Public Delegate Sub lpgAutorizarAnticipoCompletedEventHandler(ByVal sender As Object, ByVal e As lpgAutorizarAnticipoCompletedEventArgs)
    
    ''' <summary>
    ''' Handler type for lpgCancelarAnticipo; e.Result is an LpgLiqConsReturnType, unlike
    ''' lpgAutorizarAnticipo, so handlers for the two cannot share one reply parameter type.
    ''' </summary>
    Public Delegate Sub lpgCancelarAnticipoCompletedEventHandler(ByVal sender As Object, ByVal e As lpgCancelarAnticipoCompletedEventArgs)
    
    ''' <summary>
    ''' Handler type for lsgAjustarXCoe; e.Result is an LsgAjustarXCoeContratoReturnType, which
    ''' lsgAjustarXContrato also returns.
    ''' </summary>
    Public Delegate Sub lsgAjustarXCoeCompletedEventHandler(ByVal sender As Object, ByVal e As lsgAjustarXCoeCompletedEventArgs)
    
    ''' <summary>
    ''' Handler type for lsgAjustarXContrato; e.Result has the same LsgAjustarXCoeContratoReturnType
    ''' as the adjustment by Coe.
    ''' </summary>
    Public Delegate Sub lsgAjustarXContratoCompletedEventHandler(ByVal sender As Object, ByVal e As lsgAjustarXContratoCompletedEventArgs)
    
    ''' <summary>
    ''' Handler type for lsgAnular; e.Result is the LpgAnulacionReturnType that liquidacionAnular
    ''' also reads.
    ''' </summary>
    Public Delegate Sub lsgAnularCompletedEventHandler(ByVal sender As Object, ByVal e As lsgAnularCompletedEventArgs)
    
    ''' <summary>
    ''' Handler type for lsgAnularContraDocumento; e.Result is an LpgLiqConsReturnType, matching
    ''' lpgAnularContraDocumento.
    ''' </summary>
    Public Delegate Sub lsgAnularContraDocumentoCompletedEventHandler(ByVal sender As Object, ByVal e As lsgAnularContraDocumentoCompletedEventArgs)
    
    ''' <summary>
    ''' Handler type for lsgAsociarAContrato; e.Result is an LsgConsultaReturnType, the type that
    ''' the lsg lookups by Coe and by order number also return.
    ''' </summary>
    Public Delegate Sub lsgAsociarAContratoCompletedEventHandler(ByVal sender As Object, ByVal e As lsgAsociarAContratoCompletedEventArgs)
    
    ''' <summary>
    ''' Handler type for lsgAutorizar; e.Result is an LsgReturnType, and no other argument class in
    ''' this file reads that type.
    ''' </summary>
    Public Delegate Sub lsgAutorizarCompletedEventHandler(ByVal sender As Object, ByVal e As lsgAutorizarCompletedEventArgs)
    
    ''' <summary>
    ''' Handler type for lsgConsultarUltimoNroOrden; e.Result is the shared
    ''' LpgLiqUltNroOrdenReturnType.
    ''' </summary>
    Public Delegate Sub lsgConsultarUltimoNroOrdenCompletedEventHandler(ByVal sender As Object, ByVal e As lsgConsultarUltimoNroOrdenCompletedEventArgs)
    
    ''' <summary>
    ''' Handler type for lsgConsultarXCoe; e.Result is an LsgConsultaReturnType.
    ''' </summary>
    Public Delegate Sub lsgConsultarXCoeCompletedEventHandler(ByVal sender As Object, ByVal e As lsgConsultarXCoeCompletedEventArgs)
    
    ''' <summary>
    ''' Handler type for lsgConsultarXContrato; e.Result is an LpgLiqPorContratoConsReturnType, not
    ''' the LsgConsultaReturnType of the other lsg lookups.
    ''' </summary>
    Public Delegate Sub lsgConsultarXContratoCompletedEventHandler(ByVal sender As Object, ByVal e As lsgConsultarXContratoCompletedEventArgs)
    
    ''' <summary>
    ''' Handler type for lsgConsultarXNroOrden; e.Result is an LsgConsultaReturnType.
    ''' </summary>
    Public Delegate Sub lsgConsultarXNroOrdenCompletedEventHandler(ByVal sender As Object, ByVal e As lsgConsultarXNroOrdenCompletedEventArgs)
    
    ''' <summary>
    ''' Handler type for provinciasConsultar; e.Result is an LpgProvinciasReturnType.
    ''' </summary>
    Public Delegate Sub provinciasConsultarCompletedEventHandler(ByVal sender As Object, ByVal e As provinciasConsultarCompletedEventArgs)
    
    ''' <summary>
    ''' Handler type for puertoConsultar; e.Result is an LpgPuertoReturnType.
    ''' </summary>
    Public Delegate Sub puertoConsultarCompletedEventHandler(ByVal sender As Object, ByVal e As puertoConsultarCompletedEventArgs)
    
    ''' <summary>
    ''' Handler type for tipoActividadConsultar; e.Result is an LpgTipoActividadReturnType, which
    ''' tipoActividadRepresentadoConsultar also returns.
    ''' </summary>
    Public Delegate Sub tipoActividadConsultarCompletedEventHandler(ByVal sender As Object, ByVal e As tipoActividadConsultarCompletedEventArgs)
    
    ''' <summary>
    ''' Handler type for tipoActividadRepresentadoConsultar; e.Result has the same
    ''' LpgTipoActividadReturnType as tipoActividadConsultar.
    ''' </summary>
    Public Delegate Sub tipoActividadRepresentadoConsultarCompletedEventHandler(ByVal sender As Object, ByVal e As tipoActividadRepresentadoConsultarCompletedEventArgs)
    
    ''' <summary>
    ''' Handler type for tipoCertificadoDepositoConsultar; e.Result is an LpgTipoCertDepReturnType.
    ''' </summary>
    Public Delegate Sub tipoCertificadoDepositoConsultarCompletedEventHandler(ByVal sender As Object, ByVal e As tipoCertificadoDepositoConsultarCompletedEventArgs)
    
    ''' <summary>
    ''' Handler type for tipoDeduccionConsultar; e.Result is an LpgTipoDeduccionReturnType.
    ''' </summary>
    Public Delegate Sub tipoDeduccionConsultarCompletedEventHandler(ByVal sender As Object, ByVal e As tipoDeduccionConsultarCompletedEventArgs)
    
    ''' <summary>
    ''' Handler type for tipoGranoConsultar; e.Result is an LpgTipoGranoReturnType.
    ''' </summary>
    Public Delegate Sub tipoGranoConsultarCompletedEventHandler(ByVal sender As Object, ByVal e As tipoGranoConsultarCompletedEventArgs)
    
    ''' <summary>
    ''' Handler type for tipoOperacionXActividadConsultar; e.Result is an
    ''' LpgTipoOperacionReturnType.
    ''' </summary>
    Public Delegate Sub tipoOperacionXActividadConsultarCompletedEventHandler(ByVal sender As Object, ByVal e As tipoOperacionXActividadConsultarCompletedEventArgs)
    
    ''' <summary>
    ''' Handler type for tipoRetencionConsultar; e.Result is an LpgTipoRetencionReturnType.
    ''' </summary>
    Public Delegate Sub tipoRetencionConsultarCompletedEventHandler(ByVal sender As Object, ByVal e As tipoRetencionConsultarCompletedEventArgs)
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class ajustePorContratoConsultarCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the value array handed in when the call finishes; this class reads only index 0,
        ''' and any later entries are ignored.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Declared Friend, so only code in the same assembly can build these arguments; a handler
        ''' receives them ready-made through the completion event.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Hands the error, cancel flag and caller token to AsyncCompletedEventArgs, which
            ' exposes them as Error, Cancelled and UserState; those stay readable even when Result
            ' throws.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As LpgAjusteConsReturnType
            Get
                ' Throws before the array is touched: a TargetInvocationException wrapping Error
                ' when the call failed, otherwise an InvalidOperationException when it was
                ' cancelled.
                Me.RaiseExceptionIfNecessary
                ' Reads LpgAjusteConsReturnType, shared with the ajusteXCoe and ajusteXNroOrden
                ' arguments; CType is a checked conversion, so a first value of another type
                ' raises InvalidCastException here.
                Return CType(Me.results(0),LpgAjusteConsReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class ajusteXCoeConsultarCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Keeps the array reference as given, with no check for Nothing or for length, so a
            ' bad array shows up only on the first Result read that gets past the error check.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As LpgAjusteConsReturnType
            Get
                ' Runs on every read because nothing is cached; with Error set and Cancelled True,
                ' the getter still throws TargetInvocationException, because the error test comes
                ' first.
                Me.RaiseExceptionIfNecessary
                ' Same LpgAjusteConsReturnType as the lookups by contract and by order number.
                Return CType(Me.results(0),LpgAjusteConsReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class ajusteXNroOrdenConsultarCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' userState is the token the caller passed to the ...Async call; comparing it lets a
            ' handler tell overlapping calls of this operation apart.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As LpgAjusteConsReturnType
            Get
                ' Worked case: with Error Nothing, Cancelled False and results holding one reply,
                ' the check passes and the next line returns that reply.
                Me.RaiseExceptionIfNecessary
                ' Cast to LpgAjusteConsReturnType; the three ajuste lookups all hand their
                ' handlers this one type.
                Return CType(Me.results(0),LpgAjusteConsReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class asociarLiquidacionAContratoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Friend constructor; the error, cancel flag and token are fixed here, and nothing in this
        ''' class changes them later.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As LpgLiqConsReturnType
            Get
                ' A handler should test e.Error and e.Cancelled before reading Result, because on
                ' a failed or cancelled call this getter throws instead of returning Nothing.
                Me.RaiseExceptionIfNecessary
                ' LpgLiqConsReturnType is the reply type read most often in this file, here and by
                ' five other argument classes.
                Return CType(Me.results(0),LpgLiqConsReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class campaniasConsultarCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' An empty array passes this assignment and fails only when Result indexes slot 0,
            ' with an IndexOutOfRangeException.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As LpgCampaniaReturnType
            Get
                ' Worked case: results Nothing with Cancelled True gives
                ' InvalidOperationException, not NullReferenceException, because this check runs
                ' before the index.
                Me.RaiseExceptionIfNecessary
                ' LpgCampaniaReturnType; no other argument class in this file reads that type.
                Return CType(Me.results(0),LpgCampaniaReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class cgAutorizarCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The exception argument, when not Nothing, becomes Error and is what the getter wraps
            ' and throws.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As CgAutorizarReturnType
            Get
                ' Throws when the call failed or was cancelled, so a handler never receives a
                ' half-filled CgAutorizarReturnType from this property.
                Me.RaiseExceptionIfNecessary
                ' CgAutorizarReturnType; no other argument class in this file reads it.
                Return CType(Me.results(0),CgAutorizarReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class cgBuscarCertConSaldoDisponibleCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stores the reference only; the array is not copied, so it is the same object the
            ' creator passed in.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As CgBuscarCertConSaldoDisponibleReturnType
            Get
                ' Must stay ahead of the index below; swapping them would report a missing array
                ' in place of the real failure.
                Me.RaiseExceptionIfNecessary
                ' CgBuscarCertConSaldoDisponibleReturnType, read only by this class.
                Return CType(Me.results(0),CgBuscarCertConSaldoDisponibleReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class cgBuscarCtgCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Base state is set before the field, and both are set only here, so the arguments do
            ' not change after construction.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As CgBuscarCtgReturnType
            Get
                ' On success the check is a no-op and the getter goes straight to the cast.
                Me.RaiseExceptionIfNecessary
                ' CgBuscarCtgReturnType, read only by this class.
                Return CType(Me.results(0),CgBuscarCtgReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class cgConfirmarAnulacionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' cancelled True makes every Result read raise InvalidOperationException, while
            ' Cancelled itself can still be read.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As CgSolicitarAnulacionReturnType
            Get
                ' Rereads Error and Cancelled on each access; the getter keeps no state of its
                ' own.
                Me.RaiseExceptionIfNecessary
                ' Reads CgSolicitarAnulacionReturnType, the same type as cgSolicitarAnulacion, so
                ' code that branches on the reply's type alone cannot tell these two operations
                ' apart.
                Return CType(Me.results(0),CgSolicitarAnulacionReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class cgConsultarUltimoNroOrdenCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Only the first element matters to Result; the array's length beyond that is never
            ' checked.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As LpgLiqUltNroOrdenReturnType
            Get
                ' A failed call surfaces here as TargetInvocationException; its InnerException is
                ' the same object as Error.
                Me.RaiseExceptionIfNecessary
                ' LpgLiqUltNroOrdenReturnType, shared with the liquidacion and lsg last-order
                ' lookups.
                Return CType(Me.results(0),LpgLiqUltNroOrdenReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class cgConsultarXCoeCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Kept as given; Nothing here surfaces as NullReferenceException only when Result
            ' reads a successful call.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As CgConsultarReturnType
            Get
                ' Guard shared by every Result getter in this file; the getter reads results(0)
                ' only once both Error and Cancelled are clear.
                Me.RaiseExceptionIfNecessary
                ' CgConsultarReturnType, the same type as the lookup by order number and the
                ' quality report.
                Return CType(Me.results(0),CgConsultarReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class cgConsultarXNroOrdenCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' userState comes back unchanged as UserState, so a handler can map this completion to
            ' the request that started it.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As CgConsultarReturnType
            Get
                ' With Error Nothing and Cancelled False this passes, and the cast below runs
                ' against the first value.
                Me.RaiseExceptionIfNecessary
                ' Same CgConsultarReturnType as the lookup by Coe.
                Return CType(Me.results(0),CgConsultarReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class cgInformarCalidadCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Field assignment comes after the base call; this class never reads the field before
            ' Result is called.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As CgConsultarReturnType
            Get
                ' Throws TargetInvocationException or InvalidOperationException for a failed or
                ' cancelled call rather than return a reply.
                Me.RaiseExceptionIfNecessary
                ' Reads CgConsultarReturnType, the type of the cg lookups, rather than a type of
                ' its own.
                Return CType(Me.results(0),CgConsultarReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class cgSolicitarAnulacionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Reference stored as given; this is the only place the field is written.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As CgSolicitarAnulacionReturnType
            Get
                ' Order matters: check first, then index, so failures report their own cause.
                Me.RaiseExceptionIfNecessary
                ' CgSolicitarAnulacionReturnType, also read by the cgConfirmarAnulacion arguments.
                Return CType(Me.results(0),CgSolicitarAnulacionReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class codigoGradoEntregadoXTipoGranoConsultarCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' No check for Nothing or length here; results is trusted only after Result's error
            ' check passes.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As LpgGradoEntReturnType
            Get
                ' Any read on a failed call throws, so callers should branch on e.Error first.
                Me.RaiseExceptionIfNecessary
                ' LpgGradoEntReturnType, read only by this class.
                Return CType(Me.results(0),LpgGradoEntReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class codigoGradoReferenciaConsultarCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The three base values are the only state besides results, and none of them can be
            ' changed after this call.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As LpgGradoRefReturnType
            Get
                ' Cancelled with no error gives InvalidOperationException here.
                Me.RaiseExceptionIfNecessary
                ' LpgGradoRefReturnType, read only by this class.
                Return CType(Me.results(0),LpgGradoRefReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class dummyCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Same pattern as every other argument class here: keep the array and read only slot 0
            ' on demand.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As dummyRespType
            Get
                ' Even this operation's reply goes through the same failure check before it is
                ' returned.
                Me.RaiseExceptionIfNecessary
                ' dummyRespType, read only by this class.
                Return CType(Me.results(0),dummyRespType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class liquidacionAjustarContratoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stored without a copy, so the array is the same object the creator supplied.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As LpgAjusteContratoReturnType
            Get
                ' Error takes precedence: Error set with Cancelled True still throws
                ' TargetInvocationException.
                Me.RaiseExceptionIfNecessary
                ' LpgAjusteContratoReturnType, read only by this class.
                Return CType(Me.results(0),LpgAjusteContratoReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class liquidacionAjustarUnificadoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Only slot 0 is ever read; an array with extra values behaves the same as one with a
            ' single value.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As LpgAjusteUnificadoReturnType
            Get
                ' A read on a failed call throws rather than returning Nothing.
                Me.RaiseExceptionIfNecessary
                ' LpgAjusteUnificadoReturnType, read only by this class.
                Return CType(Me.results(0),LpgAjusteUnificadoReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class liquidacionAnularCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Field set once; later reads see this same array.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As LpgAnulacionReturnType
            Get
                ' Throws for a failed or cancelled call, so a handler must not read Result
                ' unguarded.
                Me.RaiseExceptionIfNecessary
                ' LpgAnulacionReturnType, the same type as lsgAnular.
                Return CType(Me.results(0),LpgAnulacionReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class liquidacionAutorizarCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Kept as given; a first value of the wrong type is caught only by the cast in Result.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As LpgLiqReturnType
            Get
                ' Every read repeats the check; reading Result twice on a cancelled call throws
                ' twice.
                Me.RaiseExceptionIfNecessary
                ' LpgLiqReturnType, the same type as lpgAutorizarAnticipo.
                Return CType(Me.results(0),LpgLiqReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class liquidacionPorContratoConsultarCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Reference kept, not validated.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As LpgLiqPorContratoConsReturnType
            Get
                ' Failure or cancellation stops the read here, before the array is indexed.
                Me.RaiseExceptionIfNecessary
                ' LpgLiqPorContratoConsReturnType, shared with lsgConsultarXContrato.
                Return CType(Me.results(0),LpgLiqPorContratoConsReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class liquidacionUltimoNroOrdenConsultarCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stored once at construction and read only by Result.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As LpgLiqUltNroOrdenReturnType
            Get
                ' On success this passes silently.
                Me.RaiseExceptionIfNecessary
                ' LpgLiqUltNroOrdenReturnType, shared with the cg and lsg last-order lookups.
                Return CType(Me.results(0),LpgLiqUltNroOrdenReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class liquidacionXCoeConsultarCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stored as given.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As LpgLiqConsReturnType
            Get
                ' The same guard as the other lookups.
                Me.RaiseExceptionIfNecessary
                ' LpgLiqConsReturnType, the same type as the lookup by order number.
                Return CType(Me.results(0),LpgLiqConsReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class liquidacionXNroOrdenConsultarCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stored as given; no copy is made.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As LpgLiqConsReturnType
            Get
                ' Throws for a failed or cancelled call.
                Me.RaiseExceptionIfNecessary
                ' LpgLiqConsReturnType, shared with the lookup by Coe.
                Return CType(Me.results(0),LpgLiqConsReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class localidadXProvinciaConsultarCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stored reference, read only by Result.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As LpgLocalidadesReturnType
            Get
                ' Throws before indexing when the call failed or was cancelled.
                Me.RaiseExceptionIfNecessary
                ' LpgLocalidadesReturnType, read only by this class.
                Return CType(Me.results(0),LpgLocalidadesReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class lpgAnularContraDocumentoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stored once and never replaced.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As LpgLiqConsReturnType
            Get
                ' The guard runs before the cast, as everywhere in this file.
                Me.RaiseExceptionIfNecessary
                ' LpgLiqConsReturnType, the same type as lsgAnularContraDocumento.
                Return CType(Me.results(0),LpgLiqConsReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class lpgAutorizarAnticipoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Kept as given.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As LpgLiqReturnType
            Get
                ' Failure or cancellation throws here.
                Me.RaiseExceptionIfNecessary
                ' LpgLiqReturnType, the same type as liquidacionAutorizar.
                Return CType(Me.results(0),LpgLiqReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class lpgCancelarAnticipoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Kept as given.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As LpgLiqConsReturnType
            Get
                ' The same guard.
                Me.RaiseExceptionIfNecessary
                ' LpgLiqConsReturnType, which differs from the LpgLiqReturnType of
                ' lpgAutorizarAnticipo.
                Return CType(Me.results(0),LpgLiqConsReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class lsgAjustarXCoeCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stored reference.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As LsgAjustarXCoeContratoReturnType
            Get
                ' Throws before any read of the array.
                Me.RaiseExceptionIfNecessary
                ' LsgAjustarXCoeContratoReturnType, shared with lsgAjustarXContrato.
                Return CType(Me.results(0),LsgAjustarXCoeContratoReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class lsgAjustarXContratoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stored reference.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As LsgAjustarXCoeContratoReturnType
            Get
                ' The same guard.
                Me.RaiseExceptionIfNecessary
                ' The same LsgAjustarXCoeContratoReturnType as the adjustment by Coe.
                Return CType(Me.results(0),LsgAjustarXCoeContratoReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class lsgAnularCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stored reference.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As LpgAnulacionReturnType
            Get
                ' Throws for a failed or cancelled call.
                Me.RaiseExceptionIfNecessary
                ' LpgAnulacionReturnType, the same type as liquidacionAnular.
                Return CType(Me.results(0),LpgAnulacionReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class lsgAnularContraDocumentoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stored reference.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As LpgLiqConsReturnType
            Get
                ' The same guard.
                Me.RaiseExceptionIfNecessary
                ' LpgLiqConsReturnType, the same type as lpgAnularContraDocumento.
                Return CType(Me.results(0),LpgLiqConsReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class lsgAsociarAContratoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stored reference.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As LsgConsultaReturnType
            Get
                ' Throws before indexing.
                Me.RaiseExceptionIfNecessary
                ' LsgConsultaReturnType, shared with the lsg lookups by Coe and by order number.
                Return CType(Me.results(0),LsgConsultaReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class lsgAutorizarCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stored reference.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As LsgReturnType
            Get
                ' The same guard.
                Me.RaiseExceptionIfNecessary
                ' LsgReturnType, read only by this class.
                Return CType(Me.results(0),LsgReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class lsgConsultarUltimoNroOrdenCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stored reference.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As LpgLiqUltNroOrdenReturnType
            Get
                ' Throws for a failed or cancelled call.
                Me.RaiseExceptionIfNecessary
                ' LpgLiqUltNroOrdenReturnType, shared with the cg and liquidacion last-order
                ' lookups.
                Return CType(Me.results(0),LpgLiqUltNroOrdenReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class lsgConsultarXCoeCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stored reference.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As LsgConsultaReturnType
            Get
                ' The same guard.
                Me.RaiseExceptionIfNecessary
                ' LsgConsultaReturnType.
                Return CType(Me.results(0),LsgConsultaReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class lsgConsultarXContratoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stored reference.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As LpgLiqPorContratoConsReturnType
            Get
                ' Throws before indexing.
                Me.RaiseExceptionIfNecessary
                ' LpgLiqPorContratoConsReturnType, the same type as
                ' liquidacionPorContratoConsultar, not the LsgConsultaReturnType of the other lsg
                ' lookups.
                Return CType(Me.results(0),LpgLiqPorContratoConsReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class lsgConsultarXNroOrdenCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stored reference.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As LsgConsultaReturnType
            Get
                ' The same guard.
                Me.RaiseExceptionIfNecessary
                ' LsgConsultaReturnType.
                Return CType(Me.results(0),LsgConsultaReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class provinciasConsultarCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stored reference.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As LpgProvinciasReturnType
            Get
                ' Throws for a failed or cancelled call.
                Me.RaiseExceptionIfNecessary
                ' LpgProvinciasReturnType, read only by this class.
                Return CType(Me.results(0),LpgProvinciasReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class puertoConsultarCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stored reference.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As LpgPuertoReturnType
            Get
                ' The same guard.
                Me.RaiseExceptionIfNecessary
                ' LpgPuertoReturnType, read only by this class.
                Return CType(Me.results(0),LpgPuertoReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class tipoActividadConsultarCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stored reference.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As LpgTipoActividadReturnType
            Get
                ' Throws before indexing.
                Me.RaiseExceptionIfNecessary
                ' LpgTipoActividadReturnType, shared with tipoActividadRepresentadoConsultar.
                Return CType(Me.results(0),LpgTipoActividadReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class tipoActividadRepresentadoConsultarCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stored reference.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As LpgTipoActividadReturnType
            Get
                ' The same guard.
                Me.RaiseExceptionIfNecessary
                ' The same LpgTipoActividadReturnType as tipoActividadConsultar.
                Return CType(Me.results(0),LpgTipoActividadReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class tipoCertificadoDepositoConsultarCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stored reference.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As LpgTipoCertDepReturnType
            Get
                ' Throws for a failed or cancelled call.
                Me.RaiseExceptionIfNecessary
                ' LpgTipoCertDepReturnType, read only by this class.
                Return CType(Me.results(0),LpgTipoCertDepReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class tipoDeduccionConsultarCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stored reference.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As LpgTipoDeduccionReturnType
            Get
                ' The same guard.
                Me.RaiseExceptionIfNecessary
                ' LpgTipoDeduccionReturnType, read only by this class.
                Return CType(Me.results(0),LpgTipoDeduccionReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class tipoGranoConsultarCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stored reference.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As LpgTipoGranoReturnType
            Get
                ' Throws before indexing.
                Me.RaiseExceptionIfNecessary
                ' LpgTipoGranoReturnType, read only by this class.
                Return CType(Me.results(0),LpgTipoGranoReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class tipoOperacionXActividadConsultarCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stored reference.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As LpgTipoOperacionReturnType
            Get
                ' The same guard.
                Me.RaiseExceptionIfNecessary
                ' LpgTipoOperacionReturnType, read only by this class.
                Return CType(Me.results(0),LpgTipoOperacionReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class tipoRetencionConsultarCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stored reference.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As LpgTipoRetencionReturnType
            Get
                ' Throws for a failed or cancelled call.
                Me.RaiseExceptionIfNecessary
                ' LpgTipoRetencionReturnType, read only by this class.
                Return CType(Me.results(0),LpgTipoRetencionReturnType)
            End Get
        End Property
    End Class
End Namespace
