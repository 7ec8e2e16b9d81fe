Namespace xAFIP1

    ''' <summary>
    ''' DebuggerStepThrough makes the debugger step over these members, and DesignerCategory("code")
    ''' opens the file in the code editor rather than a designer.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class FEXGetPARAM_MONCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Holds the call's output values in order; only the first one is ever read.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' Friend keeps construction inside this assembly. The exception and cancelled flag go to
        ''' the base class, which exposes them as Error and Cancelled, and userState comes back as
        ''' UserState to tell overlapping calls apart.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The array reference is kept as given, so later changes to its elements by the
            ' creator show through Result.
            Me.results = results
        End Sub

        ''' <summary>
        ''' Result is the only way to read the reply, and on a failed or cancelled call reading it
        ''' throws, so a handler that wants to avoid exceptions checks Error and Cancelled before
        ''' touching it.
        ''' </summary>
        Public ReadOnly Property Result() As FEXResponse_Mon
            Get
                ' This check must come before results is indexed. On failure it throws a
                ' TargetInvocationException wrapping Error, and on cancellation an
                ' InvalidOperationException, so the array is never read in those cases, even if it
                ' is empty or Nothing.
                Me.RaiseExceptionIfNecessary()
                ' The answer is always taken from index 0. CType throws InvalidCastException if
                ' that element holds another type, and returns Nothing when the element is
                ' Nothing.
                Return CType(Me.results(0), FEXResponse_Mon)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Carries a results array together with the error, cancellation flag and user state to a
    ''' completion handler, with Result typed as FEXResponse_Mon_CON_COTIZACION; apart from that
    ''' type it works exactly like FEXGetPARAM_MONCompletedEventArgs above.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class FEXGetPARAM_MON_CON_COTIZACIONCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' On a successful completion this array must hold at least one element, since Result reads
        ''' position 0 without checking the length.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As FEXResponse_Mon_CON_COTIZACION
            Get
                ' When this throws, the call failed or was cancelled; for a failure the original
                ' exception is both in Error and in the thrown exception's InnerException.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), FEXResponse_Mon_CON_COTIZACION)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Same shape as the classes above, with Result typed as FEXResponseLast_CMP; whatever the
    ''' creator puts at index 0 is the only value a handler can reach.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class FEXGetLast_CMPCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' No copy is taken, so this instance and its creator share one array for the
            ' instance's whole life.
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As FEXResponseLast_CMP
            Get
                Me.RaiseExceptionIfNecessary()
                ' A FEXResponseLast_CMP at index 0 comes back as the same reference, not a copy,
                ' so changes a handler makes to it are seen by anything else holding that object.
                Return CType(Me.results(0), FEXResponseLast_CMP)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Same shape as the classes above, with Result typed as DummyResponse.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class FEXDummyCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        ''' <summary>
        ''' Construction is limited to this assembly, so code outside it can receive these arguments
        ''' but never build them.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As DummyResponse
            Get
                ' Running the guard first means a cancelled call raises InvalidOperationException
                ' here instead of returning a missing or partial value.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), DummyResponse)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Same shape as the classes above, with Result typed as FEXResponse_Ctz.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class FEXGetPARAM_CtzCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As FEXResponse_Ctz
            Get
                Me.RaiseExceptionIfNecessary()
                ' Example: if results holds one FEXResponse_Ctz and Error is Nothing, the guard
                ' passes and that object is returned; if index 0 held a String instead, this cast
                ' would throw InvalidCastException.
                Return CType(Me.results(0), FEXResponse_Ctz)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Same shape as the classes above, with Result typed as FEXResponse_LastID.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class FEXGetLast_IDCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        ''' <summary>
        ''' userState is handed back unchanged, so a caller running several calls at once can match
        ''' each completion to its request by that object.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As FEXResponse_LastID
            Get
                Me.RaiseExceptionIfNecessary()
                ' A Nothing element at index 0 passes through the cast and comes back as Nothing,
                ' so even a successful completion can yield no response object.
                Return CType(Me.results(0), FEXResponse_LastID)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Same shape as the classes above, with Result typed as FEXResponse_PtoVenta.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class FEXGetPARAM_PtoVentaCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As FEXResponse_PtoVenta
            Get
                ' Nothing is cached, so the guard runs on every read and each access throws again
                ' for as long as Error is set or Cancelled is True.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), FEXResponse_PtoVenta)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Same shape as the classes above, with Result typed as FEXResponse_CheckPermiso.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class FEXCheck_PermisoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As FEXResponse_CheckPermiso
            Get
                Me.RaiseExceptionIfNecessary()
                ' Casting to the exact response type gives handlers a typed object without their
                ' own conversion; any other type stored at index 0 fails here rather than later.
                Return CType(Me.results(0), FEXResponse_CheckPermiso)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Same shape as the classes above, with Result typed as FEXResponse_Opc.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class FEXGetPARAM_OpcionalesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        ''' <summary>
        ''' The parameters follow the same order as every other constructor in this namespace:
        ''' results first, then exception, cancelled flag and user state.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As FEXResponse_Opc
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), FEXResponse_Opc)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Same shape as the classes above, with Result typed as FEXResponse_Actividades.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class FEXGetPARAM_ActividadesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As FEXResponse_Actividades
            Get
                ' Example: with Cancelled True and Error Nothing, this throws
                ' InvalidOperationException and the array is never indexed, even if it is Nothing.
                Me.RaiseExceptionIfNecessary()
                ' Only the first element is used; any further elements in the array are ignored.
                Return CType(Me.results(0), FEXResponse_Actividades)
            End Get
        End Property
    End Class

End Namespace
