' Wraps the outcome of each asynchronous web service operation in its own event-arguments class
' derived from AsyncCompletedEventArgs. Every class follows one path: its Friend constructor
' passes the error, cancellation flag and caller state to the base class and keeps the raw results
' array, and its Result property later checks that state before casting the first array element to
' the operation's return type. Result only yields data after a completion with no error and no
' cancellation; otherwise the base check throws. Instances share no state; each keeps its own
' array.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace g4AFIP
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarCTGRechazadosCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw reply values in call order; only element 0 is ever read, so any further elements are
        ''' ignored by this class.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend scope means only code in the same assembly can build these arguments; the base
        ''' constructor stores exception, cancelled and userState so that Error, Cancelled and
        ''' UserState report them.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The array reference is kept as passed, so later changes to that array by its owner
            ' show through Result.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As consultarCTGRechazadosReturnType
            Get
                ' Throws a TargetInvocationException wrapping Error when an exception was
                ' recorded, or an InvalidOperationException when the call was cancelled, so stale
                ' or missing data is never returned silently.
                Me.RaiseExceptionIfNecessary
                ' A null array raises NullReferenceException, an empty one
                ' IndexOutOfRangeException, and an element of another type InvalidCastException; a
                ' Nothing element is returned as Nothing.
                Return CType(Me.results(0),consultarCTGRechazadosReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarCTGActivosPorPatenteCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the reply values for the active-by-plate query; Result reads only the first slot.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Exception, cancellation flag and user state go to the base class before the results
            ' are kept, matching every other class here.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As consultarCTGActivosPorPatenteReturnType
            Get
                ' Checking the base state first means a failed call surfaces its exception here
                ' rather than a cast error on missing data.
                Me.RaiseExceptionIfNecessary
                ' Example: results of length one holding a consultarCTGActivosPorPatenteReturnType
                ' yields that object; length zero throws IndexOutOfRangeException.
                Return CType(Me.results(0),consultarCTGActivosPorPatenteReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarConstanciaCTGPDFCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply values for the PDF certificate query, read only at index 0.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Same ordering as the other constructors: base state first, then the array.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As consultarConstanciaCTGPDFReturnType
            Get
                ' Must stay before the cast: when Error is set the results array may not hold a
                ' usable reply.
                Me.RaiseExceptionIfNecessary
                ' The cast is explicit, so a wrong element type fails here at the property read
                ' rather than later in the caller.
                Return CType(Me.results(0),consultarConstanciaCTGPDFReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarEstablecimientosCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Stores the establishments reply; the array is never resized or copied by this class.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Keeps the caller's array reference unchanged.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As consultarEstablecimientosReturnType
            Get
                ' A cancelled call throws InvalidOperationException here even if results happens
                ' to be filled.
                Me.RaiseExceptionIfNecessary
                ' Only index 0 is consulted; other elements are ignored.
                Return CType(Me.results(0),consultarEstablecimientosReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarCosechasCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply array for the harvests query; Result reads element 0.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As consultarCosechasReturnType
            Get
                ' Error and cancellation are checked before the array is touched.
                Me.RaiseExceptionIfNecessary
                ' A Nothing element comes back as Nothing, so callers must handle a null Result.
                Return CType(Me.results(0),consultarCosechasReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarProvinciasCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply array for the provinces query.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As consultarProvinciasReturnType
            Get
                ' Same guard as every Result getter: failure or cancellation throws instead of
                ' returning data.
                Me.RaiseExceptionIfNecessary
                ' Casts the first slot to consultarProvinciasReturnType.
                Return CType(Me.results(0),consultarProvinciasReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarLocalidadesPorProvinciaCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply array for the localities-by-province query.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As consultarLocalidadesPorProvinciaReturnType
            Get
                ' Guard runs first so a recorded exception is rethrown wrapped rather than lost.
                Me.RaiseExceptionIfNecessary
                ' An element of another type raises InvalidCastException here.
                Return CType(Me.results(0),consultarLocalidadesPorProvinciaReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarEspeciesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply array for the species query; index 0 carries the result.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As consultarEspeciesReturnType
            Get
                ' Throws when Error is set or Cancelled is true.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),consultarEspeciesReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarDetalleCTGCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply array for the detail query.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As consultarDetalleCTGReturnType
            Get
                ' Guard first; no data is read after a failed call.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),consultarDetalleCTGReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarCTGExcelCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply array for the Excel query.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As consultarCTGExcelReturnType
            Get
                ' Same error and cancellation check as the other classes.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),consultarCTGExcelReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class regresarAOrigenCTGRechazadoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply array whose first element is an operacionCTGReturnType, the return type shared
        ''' with the destination-change class below.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As operacionCTGReturnType
            Get
                ' A failed or cancelled operation throws here instead of returning an operation
                ' result.
                Me.RaiseExceptionIfNecessary
                ' Both operation classes cast to operacionCTGReturnType, so a change to that type
                ' affects both.
                Return CType(Me.results(0),operacionCTGReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class cambiarDestinoDestinatarioCTGRechazadoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply array, read at index 0 as operacionCTGReturnType.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As operacionCTGReturnType
            Get
                ' Guard before the cast, as in every Result getter.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),operacionCTGReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CTGsPendientesResolucionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply array for the pending-resolution query.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As CTGsPendientesResolucionReturnType
            Get
                ' Throws on a recorded error or cancellation before reading results.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),CTGsPendientesResolucionReturnType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class modificarRemitenteComercialCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply array for the commercial sender change.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As modificarRemitenteComercialReturnType
            Get
                ' Same guard: no value is returned unless the call finished without error or
                ' cancellation.
                Me.RaiseExceptionIfNecessary
                ' Casts the first element to modificarRemitenteComercialReturnType; an empty array
                ' raises IndexOutOfRangeException.
                Return CType(Me.results(0),modificarRemitenteComercialReturnType)
            End Get
        End Property
    End Class
    
End Namespace
