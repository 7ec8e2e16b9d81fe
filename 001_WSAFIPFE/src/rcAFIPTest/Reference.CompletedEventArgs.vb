' Holds the outcome of each asynchronous web service operation so that a completion handler can
' read it. Each class pairs the object array returned by the finished call with the error,
' cancellation flag and caller state kept by its base AsyncCompletedEventArgs. The Result property
' is the only way to read the payload. It first lets the base class rethrow a stored failure or
' reject a cancelled call, and only then casts the first array element to that operation's return
' type. The constructors are Friend, so only code in the same assembly can build these objects;
' other code only reads them.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace rcAFIPTest
    
    ''' <summary>
    ''' Carries the finished consultarPuntosEmision outcome; every class below repeats this layout
    ''' exactly and differs only in the type that Result casts to.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class consultarPuntosEmisionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw values from the finished call. Only element 0 is ever read. The array is stored by
        ''' reference, so any later change its creator makes to the array shows through Result.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Exception, cancellation flag and user state go to the base class, which exposes them as
        ''' Error, Cancelled and UserState; a handler can compare UserState to tell apart several
        ''' overlapping calls of the same operation.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As ConsultarPuntosEmisionReturnType
            Get
                ' Runs before the array is touched. If Error is set, the base throws
                ' TargetInvocationException with that error as its inner exception; if the call
                ' was cancelled, it throws InvalidOperationException. A failed or cancelled call
                ' therefore never reaches the cast.
                Me.RaiseExceptionIfNecessary
                ' Reads index 0 on every access without caching. A Nothing array raises
                ' NullReferenceException, an empty one raises IndexOutOfRangeException, a stored
                ' Nothing returns Nothing, and an object of another type raises
                ' InvalidCastException.
                Return CType(Me.results(0),ConsultarPuntosEmisionReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class consultarTiposCarneCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Same contract as the class above; the base keeps the error and state, and this class
        ''' keeps only the result array.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As ConsultarTiposCarneReturnType
            Get
                ' Because this throws on failure or cancellation, a handler that must not throw
                ' should check Error and Cancelled before reading Result.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ConsultarTiposCarneReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class consultarGruposCarneCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Built the same way as the other classes; nothing here validates the array, so a bad
        ''' array shows up only when Result is read.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As ConsultarGruposCarneReturnType
            Get
                Me.RaiseExceptionIfNecessary
                ' CType on an Object performs a runtime conversion, so the stored element must
                ' already be a ConsultarGruposCarneReturnType or Nothing.
                Return CType(Me.results(0),ConsultarGruposCarneReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class consultarRemitosEmisorCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' consultarRemitosEmisor, consultarRemitosAutorizador and consultarRemitosReceptor below
        ''' all hold the same kind of result.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As ConsultarRemitosReturnType
            Get
                Me.RaiseExceptionIfNecessary
                ' Yields ConsultarRemitosReturnType, the same type as the next two classes, so one
                ' routine can process the payload of all three events once Result has been read.
                Return CType(Me.results(0),ConsultarRemitosReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class consultarRemitosAutorizadorCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' The Friend constructor keeps creation inside this assembly; outside code cannot
        ''' construct one with a chosen result.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As ConsultarRemitosReturnType
            Get
                Me.RaiseExceptionIfNecessary
                ' Same cast as the sibling classes; only the event class tells which of the three
                ' queries produced this ConsultarRemitosReturnType.
                Return CType(Me.results(0),ConsultarRemitosReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarRemitosReceptorCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' The attributes on this class come in a different order, which has no effect;
        ''' construction matches the classes above.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As ConsultarRemitosReturnType
            Get
                Me.RaiseExceptionIfNecessary
                ' Third class that returns ConsultarRemitosReturnType, so a change to that type
                ' touches all three of these events.
                Return CType(Me.results(0),ConsultarRemitosReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarEstadosRemitoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Stores the consultarEstadosRemito outcome without inspecting it; any checks happen in
        ''' Result.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As ConsultarEstadosRemitoReturnType
            Get
                Me.RaiseExceptionIfNecessary
                ' Throws on failure or cancellation, as the other classes do, then casts element 0
                ' to ConsultarEstadosRemitoReturnType.
                Return CType(Me.results(0),ConsultarEstadosRemitoReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Class generarRemitoRecNoCategCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' The generarRemitoRecNoCateg, generarRemitoRecNoCategImporte and generarRemitoImporte
        ''' classes all share RemitoReturnType as their result.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As RemitoReturnType
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns RemitoReturnType, the same type as the two other generar classes below.
                Return CType(Me.results(0),RemitoReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Class consultarProvinciasCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Same single-element contract; only index 0 of the array matters to this class.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As ConsultarProvinciasReturnType
            Get
                Me.RaiseExceptionIfNecessary
                ' Each read repeats the exception check and the cast, so the cost is paid again on
                ' every access to Result.
                Return CType(Me.results(0),ConsultarProvinciasReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class generarRemitoRecNoCategImporteCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Stores the generarRemitoRecNoCategImporte outcome; its payload type matches
        ''' generarRemitoRecNoCateg above.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As RemitoReturnType
            Get
                Me.RaiseExceptionIfNecessary
                ' Casts to RemitoReturnType, so handlers for this event and for
                ' generarRemitoRecNoCateg can share their result-handling code.
                Return CType(Me.results(0),RemitoReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class generarRemitoImporteCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Stores the generarRemitoImporte outcome; the array is kept as passed, without copying or
        ''' validation.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As RemitoReturnType
            Get
                Me.RaiseExceptionIfNecessary
                ' Third class that returns RemitoReturnType; a change to that type affects all
                ' three generar events.
                Return CType(Me.results(0),RemitoReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarRemitoImporteCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Stores the consultarRemitoImporte outcome. Its result type is separate from the
        ''' RemitoReturnType used by the generar classes.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As ConsultarRemitoImporteReturnType
            Get
                Me.RaiseExceptionIfNecessary
                ' Casts to ConsultarRemitoImporteReturnType, not RemitoReturnType, so this payload
                ' cannot be passed to code written for the generar events.
                Return CType(Me.results(0),ConsultarRemitoImporteReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarReceptoresValidosCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Last class, built the same way; the base class keeps the error, cancellation flag and
        ''' user state.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As consultarReceptoresValidosReturnType
            Get
                Me.RaiseExceptionIfNecessary
                ' Visual Basic names are case-insensitive, so the lowercase spelling
                ' consultarReceptoresValidosReturnType binds to that type whatever casing its
                ' declaration uses.
                Return CType(Me.results(0),consultarReceptoresValidosReturnType)
            End Get
        End Property
    End Class
    
End Namespace
