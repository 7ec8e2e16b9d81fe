' Eight completion-argument classes carry the outcome of asynchronous web-service calls in the
' g1AFIPTest namespace, one class per operation. Each is built from a results array, an exception,
' a cancellation flag and a caller state object, and the last three are handed to
' AsyncCompletedEventArgs. Reading Result first runs the base-class check, so a failed or
' cancelled call throws instead of yielding a value. Only a successful call reaches the cast of
' the first array element to that operation's return type. Consumers must therefore check Error
' and Cancelled before reading Result.
Option Strict On
Option Explicit On


Namespace g1AFIPTest
    
    ''' <summary>
    ''' Completion data for consultarCosechas, whose Result is typed as consultarCosechasReturnType.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarCosechasCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw reply values stored as passed in; the only element read is index 0, which holds the
        ''' operation's return value.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in this assembly can create these arguments.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base class keeps exception, cancelled and userState as Error, Cancelled and
            ' UserState, which RaiseExceptionIfNecessary later checks.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As consultarCosechasReturnType
            Get
                ' Throws a TargetInvocationException wrapping Error when Error is set, otherwise
                ' an InvalidOperationException when Cancelled is true, so the cast below runs only
                ' for a successful call.
                Me.RaiseExceptionIfNecessary
                ' With Option Strict On this is an explicit cast: an element of another type
                ' raises InvalidCastException, Nothing stays Nothing, and an empty array raises
                ' IndexOutOfRangeException.
                Return CType(Me.results(0),consultarCosechasReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarProvinciasCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Built the same way as the consultarCosechas arguments, differing only in the type that
        ''' Result casts to.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As consultarProvinciasReturnType
            Get
                Me.RaiseExceptionIfNecessary
                ' A failed consultarProvincias call never gets here, because the check above
                ' throws first.
                Return CType(Me.results(0),consultarProvinciasReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarLocalidadesPorProvinciaCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' userState passes through unchanged to UserState, so a caller running several
        ''' consultarLocalidadesPorProvincia requests at once can tell their completions apart.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As consultarLocalidadesPorProvinciaReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),consultarLocalidadesPorProvinciaReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarEspeciesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As consultarEspeciesReturnType
            Get
                Me.RaiseExceptionIfNecessary
                ' Reading Result again repeats the check and the cast, and returns the same
                ' element each time.
                Return CType(Me.results(0),consultarEspeciesReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarDetalleCTGCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The exception, if any, becomes Error, and Result then rethrows it wrapped in a
            ' TargetInvocationException.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As consultarDetalleCTGReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),consultarDetalleCTGReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarCTGExcelCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As consultarCTGExcelReturnType
            Get
                Me.RaiseExceptionIfNecessary
                ' Any values after index 0 are ignored, since this property reads only the first
                ' element.
                Return CType(Me.results(0),consultarCTGExcelReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class regresarAOrigenCTGRechazadoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' regresarAOrigenCTGRechazado shares operacionCTGReturnType with
        ''' cambiarDestinoDestinatarioCTGRechazado, so both Result properties return the same type.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As operacionCTGReturnType
            Get
                Me.RaiseExceptionIfNecessary
                ' Cast to the shared operacionCTGReturnType rather than to a type named after this
                ' operation.
                Return CType(Me.results(0),operacionCTGReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class cambiarDestinoDestinatarioCTGRechazadoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As operacionCTGReturnType
            Get
                Me.RaiseExceptionIfNecessary
                ' As in every class here, a cancelled call throws InvalidOperationException before
                ' this cast.
                Return CType(Me.results(0),operacionCTGReturnType)
            End Get
        End Property
    End Class
End Namespace
