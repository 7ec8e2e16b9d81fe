Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace g2AFIP
    
    ''' <summary>
    ''' Carries the outcome of one asynchronous web service call to the handler of that call's
    ''' Completed event, with one class per remote operation. Each constructor hands the exception,
    ''' the cancel flag and the user state to AsyncCompletedEventArgs and keeps the raw output
    ''' array. Each Result property first lets the base class throw for a failed or cancelled call,
    ''' and only then casts element 0 to the operation's return type. Nothing is cached, so every
    ''' read of Result repeats both the check and the cast. The classes share no state, and the two
    ''' CTG rejection classes both return operacionCTGReturnType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarEstablecimientosCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Output values of the call in order; only index 0 is ever read.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in this assembly can build these arguments. The base class keeps
        ''' the exception, the cancel flag and the user state token that tells which pending call
        ''' finished.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Keeps a reference to the caller's array, not a copy, so later writes to that array
            ' change what Result returns.
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As consultarEstablecimientosReturnType
            Get
                ' Reading Result throws instead of returning a value if the call failed or was
                ' cancelled. A stored Error is rethrown wrapped in a TargetInvocationException,
                ' and a cancelled call raises InvalidOperationException. In a Completed handler,
                ' check Error and Cancelled before reading Result.
                Me.RaiseExceptionIfNecessary
                ' Only the first element of the result array is read. If the array is Nothing or
                ' empty, this line throws NullReferenceException or IndexOutOfRangeException. A
                ' Nothing element comes back as Nothing, and an element of another type raises
                ' InvalidCastException.
                Return CType(Me.results(0),consultarEstablecimientosReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Works the same way as consultarEstablecimientosCompletedEventArgs, for consultarCosechas. A
    ''' handler can tell concurrent calls of this operation apart only through the UserState the
    ''' base class keeps, so each pending call needs its own token.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarCosechasCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Set once in the constructor and never reassigned here, so Result always reads the array
        ''' that was passed in at construction.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' A non-Nothing exception makes the inherited Error property non-Nothing, and cancelled
        ''' True makes Cancelled return True. Together these two decide whether Result can be read
        ''' at all.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As consultarCosechasReturnType
            Get
                ' If both an exception and cancelled True were supplied, Error is checked first,
                ' so the read fails with TargetInvocationException rather than
                ' InvalidOperationException.
                Me.RaiseExceptionIfNecessary
                ' For example, with results = {r} where r is a consultarCosechasReturnType, Result
                ' returns r itself on every read.
                Return CType(Me.results(0),consultarCosechasReturnType)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarProvinciasCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' userState may be Nothing and is stored as given. A handler that compares tokens cannot
        ''' tell apart two calls that were both started with Nothing.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As consultarProvinciasReturnType
            Get
                ' A failed call stops here, so its output array is never indexed. This holds even
                ' if the array is Nothing.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),consultarProvinciasReturnType)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarLocalidadesPorProvinciaCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' A handler that only needs to know whether the call succeeded can check Error and
        ''' Cancelled and skip Result, which avoids the exception.
        ''' </summary>
        Public ReadOnly Property Result() As consultarLocalidadesPorProvinciaReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),consultarLocalidadesPorProvinciaReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Because of the step-through attribute, stepping into these members in the debugger passes
    ''' over them. To see what Result will return, inspect the event arguments inside the handler.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarEspeciesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' The base constructor runs before results is assigned. A subclass cannot exist here, so
        ''' nothing can read Result before the array is stored.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As consultarEspeciesReturnType
            Get
                Me.RaiseExceptionIfNecessary
                ' Any extra elements in results beyond index 0 are kept alive by the field but are
                ' never returned by this class.
                Return CType(Me.results(0),consultarEspeciesReturnType)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarDetalleCTGCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds whatever array the caller built. Only its first slot matters to
        ''' consultarDetalleCTGReturnType consumers.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As consultarDetalleCTGReturnType
            Get
                Me.RaiseExceptionIfNecessary
                ' The cast runs on each read. Two reads of Result return the same reference as
                ' long as element 0 of the array is not replaced in between.
                Return CType(Me.results(0),consultarDetalleCTGReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' The designer category attribute makes the IDE open this class as code rather than in a
    ''' visual designer.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarCTGExcelCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As consultarCTGExcelReturnType
            Get
                Me.RaiseExceptionIfNecessary
                ' Result is typed as consultarCTGExcelReturnType. If element 0 holds a value of
                ' another operation's return type, the read fails with InvalidCastException
                ' instead of returning a mismatched object.
                Return CType(Me.results(0),consultarCTGExcelReturnType)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class regresarAOrigenCTGRechazadoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Declared as operacionCTGReturnType, the same type that
        ''' cambiarDestinoDestinatarioCTGRechazadoCompletedEventArgs.Result returns. One routine can
        ''' therefore process the result of either rejection operation, and a change to that type
        ''' affects both.
        ''' </summary>
        Public ReadOnly Property Result() As operacionCTGReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),operacionCTGReturnType)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class cambiarDestinoDestinatarioCTGRechazadoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Reads element 0 in the same way as regresarAOrigenCTGRechazadoCompletedEventArgs. The
        ''' two classes differ only in their name and in which completion event carries them.
        ''' </summary>
        Public ReadOnly Property Result() As operacionCTGReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),operacionCTGReturnType)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CTGsPendientesResolucionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Cancelled and Error are fixed here for the life of the object. A handler that reads
            ' Result more than once gets the same outcome each time, either the same value or the
            ' same kind of exception.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As CTGsPendientesResolucionReturnType
            Get
                ' The wrapping TargetInvocationException is created on each read, so repeated
                ' reads throw different exception objects that all share the same InnerException.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),CTGsPendientesResolucionReturnType)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class modificarRemitenteComercialCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' When a handler catches the TargetInvocationException from this getter, the remote
        ''' failure is in its InnerException. That is the same object the Error property returns.
        ''' </summary>
        Public ReadOnly Property Result() As modificarRemitenteComercialReturnType
            Get
                Me.RaiseExceptionIfNecessary
                ' For example, if results holds {Nothing} after a successful call, Result returns
                ' Nothing without throwing. Callers must null-check before using the
                ' modificarRemitenteComercialReturnType.
                Return CType(Me.results(0),modificarRemitenteComercialReturnType)
            End Get
        End Property
    End Class
    
End Namespace
