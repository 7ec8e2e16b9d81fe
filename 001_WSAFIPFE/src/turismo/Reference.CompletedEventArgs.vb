' Carries the outcome of five asynchronous queries to the turismo web service to the code that
' handles their completion events. Each class hands the error, cancellation flag and caller state
' to AsyncCompletedEventArgs and keeps the raw reply array for itself. Its Result property checks
' that base state before it casts the first array element to the reply type for that query. All
' five classes follow the same pattern, so a change to one usually belongs in all of them.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace turismo

    ''' <summary>
    ''' Completion data for the tipos-item query. Its constructor is Friend, so only code in this
    ''' assembly can create it.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class consultarTiposItemCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Raw reply values exactly as the caller passed them in. Only element 0 is ever read.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' The base class keeps the exception, the cancellation flag and the user state. This class
        ''' keeps only the reply array, and a null or empty array is stored without any check.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As ConsultarTiposItemReturnType
            Get
                ' If the call failed or was cancelled, this throws before the array is touched. A
                ' failed call comes back as a TargetInvocationException that wraps Error, and a
                ' cancelled call as an InvalidOperationException. Callers should check Error and
                ' Cancelled first.
                Me.RaiseExceptionIfNecessary()
                ' An empty array throws IndexOutOfRangeException, a null array throws
                ' NullReferenceException, and an element of another type throws
                ' InvalidCastException.
                Return CType(Me.results(0), ConsultarTiposItemReturnType)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Same pattern as above, for the query that lists turismo item codes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class consultarCodigosItemTurismoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As ConsultarCodigosItemTurismoReturnType
            Get
                Me.RaiseExceptionIfNecessary()
                ' The cast expects element 0 to be a ConsultarCodigosItemTurismoReturnType and
                ' nothing else.
                Return CType(Me.results(0), ConsultarCodigosItemTurismoReturnType)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Same pattern, for the issuer-receiver relation query.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class consultarRelacionEmisorReceptorCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As ConsultarRelacionEmisorReceptorReturnType
            Get
                Me.RaiseExceptionIfNecessary()
                ' This line runs only when no error or cancellation was recorded.
                Return CType(Me.results(0), ConsultarRelacionEmisorReceptorReturnType)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Same pattern, for the account-type query.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class consultarTiposCuentaCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As ConsultarTiposCuentaReturnType
            Get
                Me.RaiseExceptionIfNecessary()
                ' Each read of Result repeats the check and the cast, and nothing is cached
                ' between reads.
                Return CType(Me.results(0), ConsultarTiposCuentaReturnType)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Same pattern, for the card-type query.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class consultarTiposTarjetaCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As ConsultarTiposTarjetaReturnType
            Get
                Me.RaiseExceptionIfNecessary()
                ' Reads element 0 of the reply array as a ConsultarTiposTarjetaReturnType.
                Return CType(Me.results(0), ConsultarTiposTarjetaReturnType)
            End Get
        End Property
    End Class

End Namespace
