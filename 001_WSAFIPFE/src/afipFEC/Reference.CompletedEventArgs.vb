' Holds the outcome of two asynchronous SOAP calls for a completion handler to read: each class
' keeps the raw results array it was built with, and its Result property first rethrows any
' recorded error or cancellation, then returns the first element cast to that operation's return
' type.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace afipFEC
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarMontoObligadoRecepcionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Values returned by the call, in operation order; index 0 carries the call's return
        ''' value.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in this assembly builds these args, passing the results together
        ''' with the error, cancel flag and caller state that the base class keeps.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ConsultarMontoObligadoRecepcionReturnType
            Get
                ' Throws when the call failed or was cancelled, so Result never returns a value
                ' from an aborted call; after a cancel, reading Result raises
                ' InvalidOperationException instead of returning Nothing.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ConsultarMontoObligadoRecepcionReturnType)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0")>  _
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class modificarOpcionTransferenciaCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As OperacionFECredReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),OperacionFECredReturnType)
            End Get
        End Property
    End Class
End Namespace
