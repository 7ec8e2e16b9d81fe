Option Strict Off
Option Explicit On

Namespace wtestvalrolio
    
    ''' <summary>
    ''' Delegates of the Completed events of NoneService, and the event arguments of the string
    ''' operations whose arguments Reference.vb does not hold.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub abrirconexion3CompletedEventHandler(ByVal sender As Object, ByVal e As abrirconexion3CompletedEventArgs)
    
    ''' <summary>
    ''' Like the other delegates here, it fixes the (sender, e) signature that a handler of the
    ''' matching Completed event must have, and the handler reads the outcome from e, whose class
    ''' decides how the result is unpacked.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub miaccesoCompletedEventHandler(ByVal sender As Object, ByVal e As miaccesoCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub smsgetCompletedEventHandler(ByVal sender As Object, ByVal e As smsgetCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub smsenviarCompletedEventHandler(ByVal sender As Object, ByVal e As smsenviarCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub AddIntegersCompletedEventHandler(ByVal sender As Object, ByVal e As AddIntegersCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub BuscarCUITv1CompletedEventHandler(ByVal sender As Object, ByVal e As BuscarCUITv1CompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub abrirconexionCompletedEventHandler(ByVal sender As Object, ByVal e As abrirconexionCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub iniciarconexion3CompletedEventHandler(ByVal sender As Object, ByVal e As iniciarconexion3CompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    Public Delegate Sub smsputCompletedEventHandler(ByVal sender As Object, ByVal e As smsputCompletedEventArgs)
    
    ''' <summary>
    ''' Carries the outcome of an asynchronous abrirconexion call to its handler: the base class
    ''' keeps the error, the cancelled flag and the caller's state, and this class adds the raw
    ''' results array from which Result takes a String.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class abrirconexionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Output values of the call in the order the operation returns them; only index 0 is read,
        ''' so an empty or Nothing array makes Result throw instead of returning a value.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in this assembly builds these arguments; the array reference is
        ''' stored as passed.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                ' Throws before any result is read: an InvalidOperationException if the call was
                ' cancelled, or a TargetInvocationException wrapping Error if it failed, so a
                ' handler should check Error and Cancelled first.
                Me.RaiseExceptionIfNecessary
                ' With Option Strict Off the element is converted to String at run time, and a
                ' Nothing element comes back as Nothing.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Same body as abrirconexionCompletedEventArgs, for iniciarconexion3; the three argument
    ''' classes in this file differ only in their names.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class iniciarconexion3CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Same body again, for smsput: Result throws through RaiseExceptionIfNecessary on error or
    ''' cancel and otherwise returns element 0 as a String.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class smsputCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
End Namespace
