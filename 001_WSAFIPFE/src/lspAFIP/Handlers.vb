Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

' Completion delegates and event arguments that LspService's ...Completed events and callbacks name and no
' other file of lspAFIP declares. Written from the events and the return types of the matching operations.

Namespace lspAFIP
    
    ''' <summary>
    ''' Handler shape for a finished dummy call. Inside the handler, check e.Error and e.Cancelled
    ''' before touching e.Result, because reading Result rethrows in either case.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub dummyCompletedEventHandler(ByVal sender As Object, ByVal e As dummyCompletedEventArgs)
    
    ''' <summary>
    ''' Receives the province query outcome. The sender comes first and the typed args second,
    ''' following the standard .NET event pattern, so any method with this two-parameter shape can
    ''' be attached.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub consultarProvinciasCompletedEventHandler(ByVal sender As Object, ByVal e As consultarProvinciasCompletedEventArgs)
    
    ''' <summary>
    ''' Receives the locality-by-province outcome. e.UserState returns whatever object the caller
    ''' supplied, which lets one handler tell overlapping calls apart.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub consultarLocalidadesPorProvinciaCompletedEventHandler(ByVal sender As Object, ByVal e As consultarLocalidadesPorProvinciaCompletedEventArgs)
    
    ''' <summary>
    ''' Receives the points-of-sale query outcome. Its typed Result is a
    ''' ConsultarPuntosVentaRespuesta, reached only after the error and cancellation checks pass.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub consultarPuntosVentaCompletedEventHandler(ByVal sender As Object, ByVal e As consultarPuntosVentaCompletedEventArgs)
    
    ''' <summary>
    ''' Receives the last-voucher-number query outcome. The args type uses the long name Ultimo,
    ''' while the result type it yields is named ConsultarUltNroComprobantePorPtoVtaRespuesta.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub consultarUltimoNroComprobantePorPtoVtaCompletedEventHandler(ByVal sender As Object, ByVal e As consultarUltimoNroComprobantePorPtoVtaCompletedEventArgs)
    
    ''' <summary>
    ''' Receives the operations query outcome. Reading e.Result on a failed call throws inside the
    ''' handler itself, so wrap that read or test e.Error first.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub consultarOperacionesCompletedEventHandler(ByVal sender As Object, ByVal e As consultarOperacionesCompletedEventArgs)
    
    ''' <summary>
    ''' Receives the voucher-type query outcome. The handler signature fixes the args class, so
    ''' swapping in another args type will not compile against this delegate.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub consultarTiposComprobanteCompletedEventHandler(ByVal sender As Object, ByVal e As consultarTiposComprobanteCompletedEventArgs)
    
    ''' <summary>
    ''' Receives the settlement-type query outcome. Result gives a
    ''' ConsultarTiposLiquidacionRespuesta once the error and cancellation checks pass.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub consultarTiposLiquidacionCompletedEventHandler(ByVal sender As Object, ByVal e As consultarTiposLiquidacionCompletedEventArgs)
    
    ''' <summary>
    ''' Receives the participant-role query outcome. As with every delegate here, the second
    ''' parameter is a specific AsyncCompletedEventArgs subclass rather than the base type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub consultarCaracteresParticipanteCompletedEventHandler(ByVal sender As Object, ByVal e As consultarCaracteresParticipanteCompletedEventArgs)
    
    ''' <summary>
    ''' Receives the category query outcome. It yields the same response type that the by-reason
    ''' category query yields.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub consultarCategoriasCompletedEventHandler(ByVal sender As Object, ByVal e As consultarCategoriasCompletedEventArgs)
    
    ''' <summary>
    ''' Receives the category-by-reason outcome. Its args expose a ConsultarCategoriasRespuesta, so
    ''' code that reads categories can serve both this and the plain category handler.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub consultarCategoriasPorMotivoCompletedEventHandler(ByVal sender As Object, ByVal e As consultarCategoriasPorMotivoCompletedEventArgs)
    
    ''' <summary>
    ''' Receives the reason query outcome. Result returns a ConsultarMotivosRespuesta once no error
    ''' or cancellation is recorded.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub consultarMotivosCompletedEventHandler(ByVal sender As Object, ByVal e As consultarMotivosCompletedEventArgs)
    
    ''' <summary>
    ''' Receives the breed query outcome. The handler gets the sender and a
    ''' consultarRazasCompletedEventArgs, whose Result is cast on each read.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub consultarRazasCompletedEventHandler(ByVal sender As Object, ByVal e As consultarRazasCompletedEventArgs)
    
    ''' <summary>
    ''' Receives the cut query outcome. Result is a ConsultarCortesRespuesta taken from slot 0 of
    ''' the stored reply array.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub consultarCortesCompletedEventHandler(ByVal sender As Object, ByVal e As consultarCortesCompletedEventArgs)
    
    ''' <summary>
    ''' Receives the expense query outcome. Reading e.Result after a cancellation raises
    ''' InvalidOperationException rather than returning Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub consultarGastosCompletedEventHandler(ByVal sender As Object, ByVal e As consultarGastosCompletedEventArgs)
    
    ''' <summary>
    ''' Receives the tax query outcome. Its args carry ConsultarTributosRespuesta in the first slot
    ''' of the reply array.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub consultarTributosCompletedEventHandler(ByVal sender As Object, ByVal e As consultarTributosCompletedEventArgs)
    
    ''' <summary>
    ''' Receives the settlement generation outcome. Its Result type, LiquidacionDetalleRespuesta, is
    ''' shared with the settlement lookup and adjustment args.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub generarLiquidacionCompletedEventHandler(ByVal sender As Object, ByVal e As generarLiquidacionCompletedEventArgs)
    
    ''' <summary>
    ''' Receives the settlement-by-voucher lookup outcome. It yields the same detail type that
    ''' generation produces, so one display path can serve both.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub consultarLiquidacionPorNroComprobanteCompletedEventHandler(ByVal sender As Object, ByVal e As consultarLiquidacionPorNroComprobanteCompletedEventArgs)
    
    ''' <summary>
    ''' Receives the adjustment outcome. This also yields LiquidacionDetalleRespuesta, so a handler
    ''' cannot tell an adjustment from a generation by the result type alone.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub generarAjusteCompletedEventHandler(ByVal sender As Object, ByVal e As generarAjusteCompletedEventArgs)
    
    ''' <summary>
    ''' Receives the poultry concept query outcome. Result is a ConsultarConceptosAvicolaRespuesta.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub consultarConceptosAvicolaCompletedEventHandler(ByVal sender As Object, ByVal e As consultarConceptosAvicolaCompletedEventArgs)
    
    ''' <summary>
    ''' Receives the poultry settlement generation outcome. Its result type,
    ''' LiquidacionAvicolaDetalleRespuesta, is shared with the poultry lookup and adjustment.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub generarLiquidacionAvicolaCompletedEventHandler(ByVal sender As Object, ByVal e As generarLiquidacionAvicolaCompletedEventArgs)
    
    ''' <summary>
    ''' Receives the poultry settlement lookup outcome. The args class name shortens the operation
    ''' to NroComp.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub consultarLiquidacionAvicolaPorNroCompCompletedEventHandler(ByVal sender As Object, ByVal e As consultarLiquidacionAvicolaPorNroCompCompletedEventArgs)
    
    ''' <summary>
    ''' Receives the poultry adjustment outcome. It is the last of the three handlers whose args
    ''' yield LiquidacionAvicolaDetalleRespuesta.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub generarAjusteAvicolaCompletedEventHandler(ByVal sender As Object, ByVal e As generarAjusteAvicolaCompletedEventArgs)
    
    ''' <summary>
    ''' Holds the outcome of one dummy call. The base class stores the error, the cancel flag and
    ''' the caller state, while the results array holds the decoded reply; Result checks the base
    ''' state and then casts slot 0 to DummyResponse. DebuggerStepThrough makes the debugger step
    ''' over these members, and DesignerCategory code opens the file in code view.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class dummyCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply values exactly as passed in. Only index 0 is ever read. The array reference itself
        ''' is kept, so changes the creator later makes to that array show up through Result.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Declared Friend, so only code in this assembly can create one. When exception is set or
        ''' cancelled is True, Result throws and the results array is never read.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' VB requires the base constructor call first. The base stores the Error, Cancelled
            ' and UserState values that RaiseExceptionIfNecessary inspects later.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As DummyResponse
            Get
                ' Throws a TargetInvocationException wrapping Error when the call failed.
                ' Otherwise it throws an InvalidOperationException when the call was cancelled.
                ' Only a clean completion reaches the cast.
                Me.RaiseExceptionIfNecessary
                ' CType turns a Nothing slot into Nothing, and a slot of another type raises
                ' InvalidCastException. A Nothing results array fails here with
                ' NullReferenceException, and an empty one with IndexOutOfRangeException.
                Return CType(Me.results(0),DummyResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Same pattern as the dummy args. Result re-runs the error and cancellation checks and
    ''' re-casts on every read, so repeated reads return the same stored object.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarProvinciasCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As ConsultarProvinciasRespuesta
            Get
                ' The Error check comes before the Cancelled check, so a call that both failed and
                ' was cancelled reports the wrapped error.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ConsultarProvinciasRespuesta)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Carries the locality lookup outcome. The stored array is not validated in the constructor,
    ''' so a bad results value surfaces only when Result is read.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarLocalidadesPorProvinciaCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As ConsultarLocalidadesPorProvinciaRespuesta
            Get
                Me.RaiseExceptionIfNecessary
                ' Casts the first reply slot to ConsultarLocalidadesPorProvinciaRespuesta. Any
                ' later elements of the array are ignored.
                Return CType(Me.results(0),ConsultarLocalidadesPorProvinciaRespuesta)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Carries the points-of-sale outcome. Error, Cancelled and UserState come straight from the
    ''' base class and can be read without throwing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarPuntosVentaCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As ConsultarPuntosVentaRespuesta
            Get
                ' Guard step. Removing it would let a failed or cancelled call return a Nothing or
                ' stale slot instead of surfacing the error.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ConsultarPuntosVentaRespuesta)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Carries the last-voucher-number outcome. The class name says Ultimo, but the property casts
    ''' to the type named with Ult.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarUltimoNroComprobantePorPtoVtaCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As ConsultarUltNroComprobantePorPtoVtaRespuesta
            Get
                Me.RaiseExceptionIfNecessary
                ' Casts slot 0 to ConsultarUltNroComprobantePorPtoVtaRespuesta. If the reply holds
                ' another type, this raises InvalidCastException.
                Return CType(Me.results(0),ConsultarUltNroComprobantePorPtoVtaRespuesta)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Carries the operations query outcome, following the same store-then-cast pattern as the
    ''' other args classes here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarOperacionesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As ConsultarOperacionesRespuesta
            Get
                ' Rethrows any stored error wrapped in TargetInvocationException. Catch that type
                ' and read its InnerException to reach the original fault.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ConsultarOperacionesRespuesta)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Carries the voucher-type outcome. The results field is private and has no setter, so Result
    ''' is the only way to read the reply.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarTiposComprobanteCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As ConsultarTiposComprobanteRespuesta
            Get
                Me.RaiseExceptionIfNecessary
                ' A Nothing in slot 0 passes the cast and reaches the caller as Nothing, so
                ' handlers should test for it.
                Return CType(Me.results(0),ConsultarTiposComprobanteRespuesta)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Carries the settlement-type outcome. The constructor keeps whatever it receives, including a
    ''' Nothing array for a failed call.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarTiposLiquidacionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As ConsultarTiposLiquidacionRespuesta
            Get
                ' Because this check runs on every read, reading Result again after a failure
                ' throws again rather than caching anything.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ConsultarTiposLiquidacionRespuesta)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Carries the participant-role outcome, unwrapped the same way as its sibling classes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarCaracteresParticipanteCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As ConsultarCaracteresParticipanteRespuesta
            Get
                Me.RaiseExceptionIfNecessary
                ' Casts slot 0 to ConsultarCaracteresParticipanteRespuesta. Widening the result
                ' type means changing this cast and the property type together.
                Return CType(Me.results(0),ConsultarCaracteresParticipanteRespuesta)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Carries the plain category outcome. It is structurally identical to the by-reason class
    ''' below except for its name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarCategoriasCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As ConsultarCategoriasRespuesta
            Get
                Me.RaiseExceptionIfNecessary
                ' Casts to ConsultarCategoriasRespuesta, the same type the by-reason args cast to.
                Return CType(Me.results(0),ConsultarCategoriasRespuesta)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Carries the category-by-reason outcome. It is a separate class so its handler delegate stays
    ''' distinct, even though Result has the same type as the plain category args.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarCategoriasPorMotivoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As ConsultarCategoriasRespuesta
            Get
                Me.RaiseExceptionIfNecessary
                ' The same cast as the plain category args. A change to that response type affects
                ' both classes.
                Return CType(Me.results(0),ConsultarCategoriasRespuesta)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Carries the reason query outcome. Only this assembly can construct it, because the
    ''' constructor is Friend.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarMotivosCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As ConsultarMotivosRespuesta
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns ConsultarMotivosRespuesta from slot 0, or Nothing if that slot is empty.
                Return CType(Me.results(0),ConsultarMotivosRespuesta)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Carries the breed query outcome. It follows the same rules as the other classes: error check
    ''' first, then cancellation, then cast.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarRazasCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As ConsultarRazasRespuesta
            Get
                Me.RaiseExceptionIfNecessary
                ' Casts slot 0 to ConsultarRazasRespuesta. A reply array of the wrong length or
                ' type fails here, not in the constructor.
                Return CType(Me.results(0),ConsultarRazasRespuesta)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Carries the cut query outcome. UserState lets the handler match this completion to the call
    ''' that started it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarCortesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As ConsultarCortesRespuesta
            Get
                Me.RaiseExceptionIfNecessary
                ' Casts slot 0 to ConsultarCortesRespuesta.
                Return CType(Me.results(0),ConsultarCortesRespuesta)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Carries the expense query outcome.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarGastosCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As ConsultarGastosRespuesta
            Get
                ' A cancelled call throws InvalidOperationException here, so a handler that only
                ' checks e.Error can still fail on a cancellation.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ConsultarGastosRespuesta)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Carries the tax query outcome.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarTributosCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As ConsultarTributosRespuesta
            Get
                Me.RaiseExceptionIfNecessary
                ' Casts slot 0 to ConsultarTributosRespuesta. Nothing in the slot passes through
                ' unchanged.
                Return CType(Me.results(0),ConsultarTributosRespuesta)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Carries the settlement generation outcome. Result is typed as LiquidacionDetalleRespuesta,
    ''' the same as the lookup and adjustment args.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class generarLiquidacionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As LiquidacionDetalleRespuesta
            Get
                Me.RaiseExceptionIfNecessary
                ' Casts slot 0 to LiquidacionDetalleRespuesta. Changing that type affects three
                ' args classes at once.
                Return CType(Me.results(0),LiquidacionDetalleRespuesta)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Carries the settlement-by-voucher lookup outcome. Its shape matches the generation args
    ''' member for member.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarLiquidacionPorNroComprobanteCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As LiquidacionDetalleRespuesta
            Get
                Me.RaiseExceptionIfNecessary
                ' Same cast as generation, so code that consumes LiquidacionDetalleRespuesta can
                ' accept the result of either call.
                Return CType(Me.results(0),LiquidacionDetalleRespuesta)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Carries the adjustment outcome, the third class that exposes LiquidacionDetalleRespuesta.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class generarAjusteCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As LiquidacionDetalleRespuesta
            Get
                ' Error first, then cancellation. An adjustment that failed never reaches the
                ' cast, so it cannot be mistaken for an empty result.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),LiquidacionDetalleRespuesta)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Carries the poultry concept query outcome.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarConceptosAvicolaCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As ConsultarConceptosAvicolaRespuesta
            Get
                Me.RaiseExceptionIfNecessary
                ' Casts slot 0 to ConsultarConceptosAvicolaRespuesta.
                Return CType(Me.results(0),ConsultarConceptosAvicolaRespuesta)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Carries the poultry settlement generation outcome. Result is
    ''' LiquidacionAvicolaDetalleRespuesta, shared with the poultry lookup and adjustment args.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class generarLiquidacionAvicolaCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As LiquidacionAvicolaDetalleRespuesta
            Get
                Me.RaiseExceptionIfNecessary
                ' Casts slot 0 to LiquidacionAvicolaDetalleRespuesta. This type is distinct from
                ' the non-poultry LiquidacionDetalleRespuesta.
                Return CType(Me.results(0),LiquidacionAvicolaDetalleRespuesta)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Carries the poultry settlement lookup outcome, with the same members as the poultry
    ''' generation args.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarLiquidacionAvicolaPorNroCompCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As LiquidacionAvicolaDetalleRespuesta
            Get
                Me.RaiseExceptionIfNecessary
                ' Same cast as poultry generation. A reply of the non-poultry detail type would
                ' raise InvalidCastException here.
                Return CType(Me.results(0),LiquidacionAvicolaDetalleRespuesta)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Carries the poultry adjustment outcome. It is the last of the three classes exposing
    ''' LiquidacionAvicolaDetalleRespuesta.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class generarAjusteAvicolaCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As LiquidacionAvicolaDetalleRespuesta
            Get
                ' Throws for a failed or cancelled adjustment before any cast is attempted.
                Me.RaiseExceptionIfNecessary
                ' Returns the poultry detail from slot 0. A Nothing slot comes back as Nothing,
                ' and a Nothing or empty array fails on the index.
                Return CType(Me.results(0),LiquidacionAvicolaDetalleRespuesta)
            End Get
        End Property
    End Class
    
End Namespace
