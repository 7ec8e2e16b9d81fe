' Carries the outcome of asynchronous web service calls back to the code that handles their
' completion events. Each of the ten classes wraps the object array a call produced, together with
' any error, the cancel flag and the caller's state token. The constructors are Friend, so only
' code in this assembly can build these objects. Reading Result first calls the base class's
' RaiseExceptionIfNecessary, which throws if the call failed or was cancelled, and only then casts
' the first array element to the operation's reply type. Several operations share a reply type, so
' one handler body can serve more than one of them.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace lpgAFIPTest
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class cgConsultarUltimoNroOrdenCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw reply values in the order the call returned them; only element 0 is ever read, by
        ''' Result.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Hands the error, cancel flag and user state to AsyncCompletedEventArgs, which exposes
        ''' them as Error, Cancelled and UserState; the results array reference is kept as passed
        ''' in.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As LpgLiqUltNroOrdenReturnType
            Get
                ' Must come before the cast. If the call failed, this throws a
                ' TargetInvocationException wrapping Error, and if it was cancelled it throws an
                ' InvalidOperationException, so a failed call is never read as a reply.
                Me.RaiseExceptionIfNecessary
                ' Element 0 holds the reply. An empty or Nothing array fails here with an index or
                ' null-reference exception, an element of another type throws
                ' InvalidCastException, and a Nothing element is returned as Nothing.
                Return CType(Me.results(0),LpgLiqUltNroOrdenReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class cgSolicitarAnulacionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Same layout as the other classes here: the reply sits in element 0.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As CgSolicitarAnulacionReturnType
            Get
                ' Throws before the cast if the request call errored or was cancelled.
                Me.RaiseExceptionIfNecessary
                ' Unwraps the single reply object; the confirm operation below returns the same
                ' type.
                Return CType(Me.results(0),CgSolicitarAnulacionReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class cgConfirmarAnulacionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Friend constructor, so handlers receive instances but cannot create them.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As CgSolicitarAnulacionReturnType
            Get
                Me.RaiseExceptionIfNecessary
                ' The confirm step's reply is read as CgSolicitarAnulacionReturnType, the request
                ' step's type, so both steps can share code that inspects the reply.
                Return CType(Me.results(0),CgSolicitarAnulacionReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class cgConsultarXCoeCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' The base constructor stores error, cancel flag and state before the results are
        ''' assigned, but none of them is checked until Result is read.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As CgConsultarReturnType
            Get
                ' Checking Error or Cancelled first lets a handler avoid this exception entirely.
                Me.RaiseExceptionIfNecessary
                ' CgConsultarReturnType is shared with the query-by-order-number and
                ' quality-report operations below.
                Return CType(Me.results(0),CgConsultarReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class cgConsultarXNroOrdenCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As CgConsultarReturnType
            Get
                ' The base class throws here rather than returning Nothing when the call did not
                ' complete normally.
                Me.RaiseExceptionIfNecessary
                ' Same reply type as the query-by-code operation, so the two results can be
                ' handled alike.
                Return CType(Me.results(0),CgConsultarReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class cgInformarCalidadCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As CgConsultarReturnType
            Get
                ' Reading Result on a failed or cancelled call throws here, not at the cast.
                Me.RaiseExceptionIfNecessary
                ' This operation reports back through the same query reply type as the two lookups
                ' above.
                Return CType(Me.results(0),CgConsultarReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class lpgAutorizarAnticipoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' The user state passed here is the token the caller supplied when it started the call, so
        ''' it identifies which call finished.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As LpgLiqReturnType
            Get
                ' Guard against reading a reply from a failed or cancelled call.
                Me.RaiseExceptionIfNecessary
                ' The only class here whose reply is LpgLiqReturnType.
                Return CType(Me.results(0),LpgLiqReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class lpgCancelarAnticipoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As LpgLiqConsReturnType
            Get
                Me.RaiseExceptionIfNecessary
                ' An empty results array fails here with an index exception instead of returning
                ' Nothing.
                Return CType(Me.results(0),LpgLiqConsReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class lpgAnularContraDocumentoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As LpgLiqConsReturnType
            Get
                ' Throws if the call failed or was cancelled.
                Me.RaiseExceptionIfNecessary
                ' Unwraps element 0 as LpgLiqConsReturnType.
                Return CType(Me.results(0),LpgLiqConsReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class lsgAnularContraDocumentoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Identical in shape to the lpg class above; only the operation it completes differs.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As LpgLiqConsReturnType
            Get
                ' Throws if the call failed or was cancelled; otherwise falls through to the cast.
                Me.RaiseExceptionIfNecessary
                ' Shares LpgLiqConsReturnType with the two classes above, so all three can feed
                ' the same result handling.
                Return CType(Me.results(0),LpgLiqConsReturnType)
            End Get
        End Property
    End Class
    
End Namespace
