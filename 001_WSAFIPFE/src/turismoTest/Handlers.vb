Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

' Completion delegates and event arguments that CTService (turismoTest) and NoneService (wvalrolio) name
' and no other file declares. Written from the events and the return types of the matching operations.

Namespace turismoTest
    
    ''' <summary>
    ''' Each delegate here fixes the handler shape for one operation's completion. sender is the
    ''' object that raised the event and e is that operation's own args type, so a handler written
    ''' for one operation's args cannot be attached to another operation's event.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub dummyCompletedEventHandler(ByVal sender As Object, ByVal e As dummyCompletedEventArgs)
    
    ''' <summary>
    ''' Visual Basic's relaxed delegate conversion lets a handler with fewer parameters, or none, be
    ''' attached with AddressOf to an event of this type. Such a handler then has no access to the
    ''' outcome carried in e.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub autorizarComprobanteCompletedEventHandler(ByVal sender As Object, ByVal e As autorizarComprobanteCompletedEventArgs)
    
    ''' <summary>
    ''' Several handlers can be attached to one event of this type. As a multicast delegate they run
    ''' in the order they were added, and an exception thrown by one stops the ones after it from
    ''' running.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub consultarUltimoComprobanteAutorizadoCompletedEventHandler(ByVal sender As Object, ByVal e As consultarUltimoComprobanteAutorizadoCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub consultarComprobanteTipoPVentaNroCompletedEventHandler(ByVal sender As Object, ByVal e As consultarComprobanteTipoPVentaNroCompletedEventArgs)
    
    ''' <summary>
    ''' The GeneratedCode attribute only records the producing tool and has no effect at run time.
    ''' Bindings depend on the delegate's name and parameter types.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub consultarPuntosVentaCompletedEventHandler(ByVal sender As Object, ByVal e As consultarPuntosVentaCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub consultarTiposComprobantesCompletedEventHandler(ByVal sender As Object, ByVal e As consultarTiposComprobantesCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub consultarMonedasCompletedEventHandler(ByVal sender As Object, ByVal e As consultarMonedasCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub consultarCotizacionCompletedEventHandler(ByVal sender As Object, ByVal e As consultarCotizacionCompletedEventArgs)
    
    ''' <summary>
    ''' Renaming or changing a delegate here breaks every event declared As that type, and every
    ''' variable of it, at compile time rather than at run time.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub consultarTiposDocumentoCompletedEventHandler(ByVal sender As Object, ByVal e As consultarTiposDocumentoCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub consultarPaisesCompletedEventHandler(ByVal sender As Object, ByVal e As consultarPaisesCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub consultarCUITsPaisesCompletedEventHandler(ByVal sender As Object, ByVal e As consultarCUITsPaisesCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub consultarTiposIVACompletedEventHandler(ByVal sender As Object, ByVal e As consultarTiposIVACompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub consultarTiposDatosAdicionalesCompletedEventHandler(ByVal sender As Object, ByVal e As consultarTiposDatosAdicionalesCompletedEventArgs)
    
    ''' <summary>
    ''' The turismo namespace declares a delegate with this same name, but the two are distinct
    ''' types. A variable or event typed with one cannot hold the other, and code that imports both
    ''' namespaces must qualify the name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub consultarTiposTributoCompletedEventHandler(ByVal sender As Object, ByVal e As consultarTiposTributoCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub consultarCondicionesIVACompletedEventHandler(ByVal sender As Object, ByVal e As consultarCondicionesIVACompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub consultarNovedadesCompletedEventHandler(ByVal sender As Object, ByVal e As consultarNovedadesCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub consultarFormasPagoCompletedEventHandler(ByVal sender As Object, ByVal e As consultarFormasPagoCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub consultarTiposItemCompletedEventHandler(ByVal sender As Object, ByVal e As consultarTiposItemCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub consultarCodigosItemTurismoCompletedEventHandler(ByVal sender As Object, ByVal e As consultarCodigosItemTurismoCompletedEventArgs)
    
    ''' <summary>
    ''' Both parameters are ByVal references. A handler can read e and change its members, but it
    ''' cannot replace the object that later handlers receive.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub consultarRelacionEmisorReceptorCompletedEventHandler(ByVal sender As Object, ByVal e As consultarRelacionEmisorReceptorCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub consultarTiposCuentaCompletedEventHandler(ByVal sender As Object, ByVal e As consultarTiposCuentaCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub consultarTiposTarjetaCompletedEventHandler(ByVal sender As Object, ByVal e As consultarTiposTarjetaCompletedEventArgs)
    
End Namespace

Namespace wvalrolio
    
    ''' <summary>
    ''' The wvalrolio delegates follow the same pattern as those above. Where the matching args
    ''' class appears below, its Result type is what a handler gets: String for each one except
    ''' AddIntegers, which gives Integer.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub abrirconexion3CompletedEventHandler(ByVal sender As Object, ByVal e As abrirconexion3CompletedEventArgs)
    
    ''' <summary>
    ''' miaccesoCompletedEventArgs inherits AsyncCompletedEventArgs and so EventArgs. A general
    ''' handler taking (Object, EventArgs) can therefore also be attached through relaxed
    ''' conversion, but it must cast e before reading Result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub miaccesoCompletedEventHandler(ByVal sender As Object, ByVal e As miaccesoCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub smsgetCompletedEventHandler(ByVal sender As Object, ByVal e As smsgetCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub smsenviarCompletedEventHandler(ByVal sender As Object, ByVal e As smsenviarCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub AddIntegersCompletedEventHandler(ByVal sender As Object, ByVal e As AddIntegersCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub BuscarCUITv1CompletedEventHandler(ByVal sender As Object, ByVal e As BuscarCUITv1CompletedEventArgs)
    
    ''' <summary>
    ''' A handler for this event gets its text through e.Result, which is declared in
    ''' abrirconexionCompletedEventArgs below.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub abrirconexionCompletedEventHandler(ByVal sender As Object, ByVal e As abrirconexionCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub iniciarconexion3CompletedEventHandler(ByVal sender As Object, ByVal e As iniciarconexion3CompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0")>  _
    Public Delegate Sub smsputCompletedEventHandler(ByVal sender As Object, ByVal e As smsputCompletedEventArgs)
    
    ''' <summary>
    ''' Each args class below uses one pattern. The constructor takes the call's return values along
    ''' with its exception, cancel flag and userState, and Result reads only the first return value.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class miaccesoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The array is stored as given and indexed only when Result is read. A Nothing or empty
        ''' array therefore fails late, with NullReferenceException or IndexOutOfRangeException,
        ''' instead of at construction.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Because the constructor is Friend, only code in this assembly can create these args.
        ''' exception, cancelled and userState go to the base class, which exposes them as Error,
        ''' Cancelled and UserState.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The array stays private and is reached only through Result, so handlers never see it
            ' or any element after the first.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' RaiseExceptionIfNecessary runs before the array is touched. It throws
                ' TargetInvocationException wrapping Error when the call failed, and otherwise
                ' InvalidOperationException when it was cancelled. Result is therefore usable only
                ' after a call that succeeded; check Error and Cancelled first if the handler must
                ' not throw.
                Me.RaiseExceptionIfNecessary
                ' With Option Strict Off, CType from Object uses Visual Basic conversion, not a
                ' plain cast. A String passes through unchanged, Nothing stays Nothing, and a
                ' number such as 42 becomes "42".
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class smsgetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' A failed or cancelled call throws in the check above instead of returning
                ' Nothing. A Nothing result here means only that element 0 itself was Nothing.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class smsenviarCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Nothing is cached. Each read of Result repeats the check and the conversion, so
                ' a failed call throws again on every read.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class AddIntegersCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                ' Conversion to Integer changes the edge cases. A Nothing element yields 0, not an
                ' error, so 0 cannot tell a missing value from a real zero. A String "7" becomes
                ' 7, a non-numeric string throws InvalidCastException, and a Long above
                ' Integer.MaxValue throws OverflowException.
                Return CType(Me.results(0),Integer)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class BuscarCUITv1CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Like the other String results, a numeric element comes back as its text, so a
                ' caller that needs a number must parse it.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class abrirconexionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Reading Result from a handler attached to a different operation's event cannot
                ' happen, since each delegate names its own args type.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class iniciarconexion3CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Same rule as the classes above: a cancelled or failed call surfaces here as an
                ' exception, not as an empty string.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class smsputCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Only element 0 is read, so any further values in the array are never exposed.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
End Namespace
