' Wraps the outcome of asynchronous web-service calls for their completion events, with one class
' per operation. Each class keeps the results array it is given, while the AsyncCompletedEventArgs
' base keeps the error, the cancellation flag and the user state. Reading Result first lets the
' base rethrow any failure or cancellation, and only then casts the first array element to the
' operation's reply type. Two operations share operacionCTGReturnType as their reply type. Option
' Strict Off allows implicit narrowing and late binding throughout the file.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace g1AFIP
    
    ''' <summary>
    ''' Completion data for the consultarCosechas call. Handlers should test Error and Cancelled
    ''' before reading Result, or be ready for Result to throw.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarCosechasCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Untyped reply array. Only element zero is ever read, and the field holds the same array
        ''' reference the constructor received.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend means only code in this assembly can build one. The base constructor stores
        ''' exception, cancelled and userState, and this class stores only results.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As consultarCosechasReturnType
            Get
                ' Throws TargetInvocationException wrapping Error when the call failed, or
                ' InvalidOperationException when it was cancelled. If both are set, the error is
                ' checked first and wins.
                Me.RaiseExceptionIfNecessary
                ' A Nothing element yields Nothing. An empty or Nothing array throws on indexing,
                ' and an object of another type throws InvalidCastException.
                Return CType(Me.results(0),consultarCosechasReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarProvinciasCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Same role as in consultarCosechasCompletedEventArgs: the raw reply, read only at index
        ''' zero.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As consultarProvinciasReturnType
            Get
                ' The guard runs before the cast, so a failed or cancelled call surfaces as an
                ' exception rather than as a missing or wrong value.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),consultarProvinciasReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarLocalidadesPorProvinciaCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply for the localities-by-province query, kept uncast until Result is read.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As consultarLocalidadesPorProvinciaReturnType
            Get
                ' Each read of Result repeats this check, so a handler that catches the exception
                ' and reads again gets the same exception again.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),consultarLocalidadesPorProvinciaReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarEspeciesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw reply for consultarEspecies, expected to hold a consultarEspeciesReturnType at index
        ''' zero.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As consultarEspeciesReturnType
            Get
                ' Accessing Result on a cancelled call throws here even when results holds data.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),consultarEspeciesReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarDetalleCTGCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the consultarDetalleCTG reply until a handler asks for it through Result.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As consultarDetalleCTGReturnType
            Get
                ' Error and Cancelled come from the base class, so they can be inspected without
                ' going through this check.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),consultarDetalleCTGReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarCTGExcelCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply array for consultarCTGExcel. Its element zero must be a
        ''' consultarCTGExcelReturnType for Result to succeed.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As consultarCTGExcelReturnType
            Get
                ' Failure or cancellation is reported here, before the array is touched.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),consultarCTGExcelReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class regresarAOrigenCTGRechazadoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply for regresarAOrigenCTGRechazado, whose element zero is an operacionCTGReturnType.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As operacionCTGReturnType
            Get
                ' Result is typed as operacionCTGReturnType, the same type used by
                ' cambiarDestinoDestinatarioCTGRechazadoCompletedEventArgs. Handlers must
                ' therefore tell the two operations apart by the event-args class, not by the
                ' result type.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),operacionCTGReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class cambiarDestinoDestinatarioCTGRechazadoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply for cambiarDestinoDestinatarioCTGRechazado, holding the same shared reply type as
        ''' the previous class.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As operacionCTGReturnType
            Get
                ' As in the other classes, a wrong element type here raises InvalidCastException
                ' only after the error and cancellation checks have passed.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),operacionCTGReturnType)
            End Get
        End Property
    End Class
    
End Namespace
