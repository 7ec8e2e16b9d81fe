' Carries the outcome of each asynchronous web-service call to its completion handler. Each class
' keeps the raw object array from the call, and the AsyncCompletedEventArgs base holds the error,
' the cancellation flag and the caller's state. Reading Result first checks that base state and
' throws if the call failed or was cancelled. Only then does it cast the first array element to
' the operation's return type. Two operations on rejected CTGs share operacionCTGReturnType, while
' every other class has a return type of its own.
Option Strict On
Option Explicit On


Namespace g2AFIPTest
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class consultarEstablecimientosCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Keeps the caller's array by reference, not a copy; Result reads only element 0, and any
        ''' further elements are ignored.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in the same assembly can create these; the base class exposes the
        ''' other three arguments as Error, Cancelled and UserState.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As consultarEstablecimientosReturnType
            Get
                ' If Error is set this throws a TargetInvocationException wrapping it; if
                ' Cancelled is True it throws an InvalidOperationException. A handler that skips
                ' checking Error still gets no value from a failed call.
                Me.RaiseExceptionIfNecessary
                ' Option Strict On requires this explicit cast from Object. A Nothing or empty
                ' array, or an element of another type, makes this line throw instead of
                ' returning.
                Return CType(Me.results(0),consultarEstablecimientosReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class consultarCosechasCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Built the same way as every class here: a result slot array plus the three values stored
        ''' by the base constructor.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As consultarCosechasReturnType
            Get
                ' Example: with Error Nothing, Cancelled False and results holding one
                ' consultarCosechasReturnType, the check passes and that object is returned; with
                ' Error set, this line throws and the cast is never reached.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),consultarCosechasReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class consultarProvinciasCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' userState is the token supplied when the call was started, so a handler can tell
        ''' overlapping province queries apart.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As consultarProvinciasReturnType
            Get
                ' The check comes before the index and cast, so a failure or cancellation is
                ' reported as such and not as an error from reading results.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),consultarProvinciasReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class consultarLocalidadesPorProvinciaCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Stores its arguments without validating them; any bad array shows up only when Result is
        ''' read.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As consultarLocalidadesPorProvinciaReturnType
            Get
                ' Result is worked out again on every read, with no caching, so each access
                ' repeats this check and the cast below.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),consultarLocalidadesPorProvinciaReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class consultarEspeciesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As consultarEspeciesReturnType
            Get
                ' Reading Result on a cancelled call throws even if results happens to hold data,
                ' because the check above runs first.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),consultarEspeciesReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class consultarDetalleCTGCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Storing the array and passing the status to MyBase.New must both happen here, because
        ''' the class exposes no way to set them later.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As consultarDetalleCTGReturnType
            Get
                ' Same guard as the other Result properties: Error and Cancelled are checked
                ' before results is touched.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),consultarDetalleCTGReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class consultarCTGExcelCompletedEventArgs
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
                ' The element must already be a consultarCTGExcelReturnType; CType performs no
                ' conversion between unrelated classes.
                Return CType(Me.results(0),consultarCTGExcelReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class regresarAOrigenCTGRechazadoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Shares operacionCTGReturnType with the destination-change args below, so handlers for
        ''' both operations can read the same result shape.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As operacionCTGReturnType
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns the shared operation result type, so this value alone does not show
                ' which of the two operations produced it.
                Return CType(Me.results(0),operacionCTGReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class cambiarDestinoDestinatarioCTGRechazadoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Same structure as the return-to-origin args: same result type, same storage and the same
        ''' guard.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As operacionCTGReturnType
            Get
                Me.RaiseExceptionIfNecessary
                ' Throws on error or cancellation before casting element 0 to
                ' operacionCTGReturnType.
                Return CType(Me.results(0),operacionCTGReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class CTGsPendientesResolucionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The array is kept as given, so element 0 must be the
            ' CTGsPendientesResolucionReturnType when Result is first read.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As CTGsPendientesResolucionReturnType
            Get
                Me.RaiseExceptionIfNecessary
                ' Fails with an invalid cast if element 0 holds a type other than
                ' CTGsPendientesResolucionReturnType.
                Return CType(Me.results(0),CTGsPendientesResolucionReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class modificarRemitenteComercialCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Last of the classes here; it follows the same pattern of storing the array for
            ' Result.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As modificarRemitenteComercialReturnType
            Get
                Me.RaiseExceptionIfNecessary
                ' Reached only when the call neither failed nor was cancelled; casts element 0 to
                ' modificarRemitenteComercialReturnType.
                Return CType(Me.results(0),modificarRemitenteComercialReturnType)
            End Get
        End Property
    End Class
    
End Namespace
