Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

' Completion delegates and event arguments that LumService's ...Completed events name and no
' other file of lumAFIP declares. Written from the events and the return types of the matching operations.

Namespace lumAFIP
    
    ''' <summary>
    ''' Handler signature for the dummy completion event. sender is the object that raised the
    ''' event, and e carries either the reply or the failure of that one call.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub dummyCompletedEventHandler(ByVal sender As Object, ByVal e As dummyCompletedEventArgs)
    
    ''' <summary>
    ''' Each delegate here is bound to exactly one args class, so a handler written for one
    ''' operation's completion cannot be attached to another operation's event.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub consultarProvinciasCompletedEventHandler(ByVal sender As Object, ByVal e As consultarProvinciasCompletedEventArgs)
    
    ''' <summary>
    ''' Handler for the locality lookup. e.Result gives the localities of the province that was
    ''' asked for, or throws if the call did not succeed.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub consultarLocalidadesPorProvinciaCompletedEventHandler(ByVal sender As Object, ByVal e As consultarLocalidadesPorProvinciaCompletedEventArgs)
    
    ''' <summary>
    ''' Handler for generarLiquidacion. Its args return the same reply type as the two settlement
    ''' lookups declared further down.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub generarLiquidacionCompletedEventHandler(ByVal sender As Object, ByVal e As generarLiquidacionCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub consultarPuntosVentaCompletedEventHandler(ByVal sender As Object, ByVal e As consultarPuntosVentaCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub consultarBonificacionesPenalizacionesCompletedEventHandler(ByVal sender As Object, ByVal e As consultarBonificacionesPenalizacionesCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub consultarOtrosImpuestosCompletedEventHandler(ByVal sender As Object, ByVal e As consultarOtrosImpuestosCompletedEventArgs)
    
    ''' <summary>
    ''' Shares its reply type with generarLiquidacion, so one routine can read the settlement
    ''' returned by either operation.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub consultarLiquidacionPorCaeCompletedEventHandler(ByVal sender As Object, ByVal e As consultarLiquidacionPorCaeCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub consultarLiquidacionPorNroComprobanteCompletedEventHandler(ByVal sender As Object, ByVal e As consultarLiquidacionPorNroComprobanteCompletedEventArgs)
    
    ''' <summary>
    ''' Handler for the last-number lookup. Its reply type belongs to this operation alone.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub consultarUltimoNroComprobantePorPtoVtaCompletedEventHandler(ByVal sender As Object, ByVal e As consultarUltimoNroComprobantePorPtoVtaCompletedEventArgs)
    
    ''' <summary>
    ''' Outcome of one asynchronous dummy call. The base class keeps Error, Cancelled and UserState,
    ''' and this class adds only the typed Result. DebuggerStepThrough makes the debugger step over
    ''' its members.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class dummyCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Values the call returned. The array reference is stored exactly as it was passed in, and
        ''' only element 0 is ever read.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Declared Friend, so only code in the same assembly can build these args. exception,
        ''' cancelled and userState are handed to the base class, which exposes them as Error,
        ''' Cancelled and UserState.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As DummyResponse
            Get
                ' Runs before any cast is attempted. If the call failed, it throws a
                ' TargetInvocationException wrapping Error; if the call was cancelled, it throws
                ' an InvalidOperationException. Handlers should test e.Error and e.Cancelled
                ' before they read Result.
                Me.RaiseExceptionIfNecessary
                ' Late-bound cast under Option Strict Off. A Nothing element yields Nothing, and
                ' an element of another type throws InvalidCastException. A Nothing or empty
                ' results array throws before the cast is reached.
                Return CType(Me.results(0),DummyResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion args for consultarProvincias, built and read the same way as
    ''' dummyCompletedEventArgs.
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
                ' A failed or cancelled call surfaces here as an exception, never as a Nothing
                ' result.
                Me.RaiseExceptionIfNecessary
                ' Errors that the service reports inside a successful reply do not throw. They
                ' arrive in the reply's errores list and must be checked separately.
                Return CType(Me.results(0),ConsultarProvinciasRespuesta)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion args for the locality lookup. Result is typed to the locality reply.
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
                Return CType(Me.results(0),ConsultarLocalidadesPorProvinciaRespuesta)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion args for generarLiquidacion. The reply type is shared with the CAE and
    ''' voucher-number lookups.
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
                ' A successful transport with a refused settlement still returns normally. The
                ' reply then carries errores, and its liquidacion may be Nothing.
                Return CType(Me.results(0),LiquidacionDetalleRespuesta)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion args for consultarPuntosVenta.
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
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ConsultarPuntosVentaRespuesta)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion args for the bonus and penalty lookup.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarBonificacionesPenalizacionesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As ConsultarBonificacionesPenalizacionesRespuesta
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ConsultarBonificacionesPenalizacionesRespuesta)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion args for consultarOtrosImpuestos.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarOtrosImpuestosCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As ConsultarOtrosImpuestosRespuesta
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ConsultarOtrosImpuestosRespuesta)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion args for the lookup by CAE. It reads the same LiquidacionDetalleRespuesta as
    ''' generarLiquidacion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarLiquidacionPorCaeCompletedEventArgs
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
                Return CType(Me.results(0),LiquidacionDetalleRespuesta)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion args for the lookup by voucher number. It has the same reply type as the CAE
    ''' lookup.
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
                Return CType(Me.results(0),LiquidacionDetalleRespuesta)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion args for the last voucher number of a point of sale.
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
        Public ReadOnly Property Result() As ConsultarUltimoNroComprobantePorPtoVtaRespuesta
            Get
                Me.RaiseExceptionIfNecessary
                ' Element 0 is cast to this operation's reply type. A reply object of any other
                ' type throws InvalidCastException here.
                Return CType(Me.results(0),ConsultarUltimoNroComprobantePorPtoVtaRespuesta)
            End Get
        End Property
    End Class
    
End Namespace
