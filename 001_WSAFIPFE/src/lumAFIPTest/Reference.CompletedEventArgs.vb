' Carries the results of asynchronous web-service calls back to completion handlers, with one
' event-argument class per operation. Each class receives the raw result array, any exception, the
' cancellation flag and the caller's state object through a Friend constructor, so only code in
' the same assembly can build one. The base AsyncCompletedEventArgs keeps the error, the
' cancellation flag and the state, while each class keeps only the array. Reading Result first
' rethrows any stored failure and then casts the first array element to that operation's response
' type, so handlers should check Error or Cancelled before touching Result.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace lumAFIPTest
    
    ''' <summary>
    ''' Completion data for consultarPuntosVenta. The same pattern repeats unchanged in every class
    ''' below, differing only in the response type.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarPuntosVentaCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the response values as untyped objects, and only element 0 is ever read.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The array reference is stored as given, so later changes the caller makes to that array
        ''' show through Result.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Passing exception, cancelled and userState to the base lets handlers read Error,
            ' Cancelled and UserState without touching Result.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As ConsultarPuntosVentaRespuesta
            Get
                ' Throws if the call was cancelled or failed, so a failed call never yields a
                ' partial or default result.
                Me.RaiseExceptionIfNecessary
                ' A Nothing or empty array fails here with NullReferenceException or
                ' IndexOutOfRangeException. A Nothing element returns Nothing, and an element of
                ' another type raises InvalidCastException.
                Return CType(Me.results(0),ConsultarPuntosVentaRespuesta)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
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
                ' This is the same rethrow-then-cast as above, for
                ' consultarBonificacionesPenalizaciones.
                Return CType(Me.results(0),ConsultarBonificacionesPenalizacionesRespuesta)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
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
                ' Element 0 must hold a ConsultarOtrosImpuestosRespuesta for this cast to succeed.
                Return CType(Me.results(0),ConsultarOtrosImpuestosRespuesta)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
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
                ' This class and the next both return LiquidacionDetalleRespuesta, so one handler
                ' body can serve both consultarLiquidacionPorCae and
                ' consultarLiquidacionPorNroComprobante.
                Return CType(Me.results(0),LiquidacionDetalleRespuesta)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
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
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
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
                ' Because Result is a property rather than a cached field, every access repeats
                ' both the rethrow check and the cast.
                Return CType(Me.results(0),ConsultarUltimoNroComprobantePorPtoVtaRespuesta)
            End Get
        End Property
    End Class
    
End Namespace
