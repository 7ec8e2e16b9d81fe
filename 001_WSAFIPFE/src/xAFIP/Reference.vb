' Holds the XML-serializable data types and the completion-event argument types for an
' asynchronous SOAP client. Permiso, ClsFEXGetCMP and FEXGetCMPResponse are plain property bags.
' XmlSerializer reads and writes them through their public properties under one XML namespace, so
' a request or reply is just an instance with its properties set. Each CompletedEventArgs class
' wraps the object array handed over when an asynchronous call finishes, along with its error,
' cancellation flag and user state. Its Result property checks the error and the cancellation
' flag, then casts the first array element to the matching response type. Option Strict Off
' permits implicit narrowing conversions and late binding throughout the file.
Option Strict Off
Option Explicit On


Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace xAFIP
    
    ''' <summary>
    ''' SerializableAttribute lets formatter-based serialization copy the private fields directly,
    ''' which is separate from XmlSerializer and its use of the public properties. The XmlType
    ''' namespace sets the namespace the serializer writes and expects for this type, so changing it
    ''' changes the XML on the wire.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.fex/")>  _
    Public Class Permiso
        
        ''' <summary>
        ''' Starts as Nothing, and XmlSerializer leaves a Nothing string out of the output rather
        ''' than writing an empty element.
        ''' </summary>
        Private id_permisoField As String
        
        ''' <summary>
        ''' A value type, so it starts at 0 and is always serialized even if never assigned; a
        ''' reader cannot tell an unset value from an explicit 0.
        ''' </summary>
        Private dst_mercField As Integer
        
        ''' <summary>
        ''' A plain pass-through with no validation: Nothing, an empty string or any other text is
        ''' stored and sent exactly as given.
        ''' </summary>
        Public Property Id_permiso() As String
            Get
                Return Me.id_permisoField
            End Get
            Set
                Me.id_permisoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' No range check happens here, so negative or zero values are stored and serialized
        ''' unchanged.
        ''' </summary>
        Public Property Dst_merc() As Integer
            Get
                Return Me.dst_mercField
            End Get
            Set
                Me.dst_mercField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' A reply container with three independent parts. After deserialization, any part missing from
    ''' the XML stays Nothing, so each must be tested before it is dereferenced.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.fex/")>  _
    Public Class FEXGetCMPResponse
        
        ''' <summary>
        ''' Stays Nothing unless the reply contained it, and nothing here ties its presence to that
        ''' of FEXErr or FEXEvents.
        ''' </summary>
        Private fEXResultGetField As ClsFEXGetCMPR
        
        Private fEXErrField As ClsFEXErr
        
        Private fEXEventsField As ClsFEXEvents
        
        Public Property FEXResultGet() As ClsFEXGetCMPR
            Get
                Return Me.fEXResultGetField
            End Get
            Set
                Me.fEXResultGetField = value
            End Set
        End Property
        
        ''' <summary>
        ''' FEXErr and FEXEvents sit beside the result rather than replacing it. One object can
        ''' therefore carry a result together with an error or events, and no code here enforces
        ''' that only one is set.
        ''' </summary>
        Public Property FEXErr() As ClsFEXErr
            Get
                Return Me.fEXErrField
            End Get
            Set
                Me.fEXErrField = value
            End Set
        End Property
        
        Public Property FEXEvents() As ClsFEXEvents
            Get
                Return Me.fEXEventsField
            End Get
            Set
                Me.fEXEventsField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Three numeric keys. All are value types, so each is always written to the XML, as 0 if never
    ''' assigned.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.fex/")>  _
    Public Class ClsFEXGetCMP
        
        ''' <summary>
        ''' Short holds -32768 to 32767. Assigning the Integer 40000 throws OverflowException at the
        ''' conversion, and with Option Strict Off that conversion can happen implicitly at the call
        ''' site.
        ''' </summary>
        Private tipo_cbteField As Short
        
        ''' <summary>
        ''' Same Short range and overflow behaviour as tipo_cbteField.
        ''' </summary>
        Private punto_vtaField As Short
        
        ''' <summary>
        ''' Long is 64-bit, so numbers far beyond the Short range fit, up to
        ''' 9,223,372,036,854,775,807.
        ''' </summary>
        Private cbte_nroField As Long
        
        Public Property Tipo_cbte() As Short
            Get
                Return Me.tipo_cbteField
            End Get
            Set
                Me.tipo_cbteField = value
            End Set
        End Property
        
        Public Property Punto_vta() As Short
            Get
                Return Me.punto_vtaField
            End Get
            Set
                Me.punto_vtaField = value
            End Set
        End Property
        
        Public Property Cbte_nro() As Long
            Get
                Return Me.cbte_nroField
            End Get
            Set
                Me.cbte_nroField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Carries the outcome of one finished asynchronous call. The base class keeps the error, the
    ''' cancellation flag and the user state, and this class adds the raw results array.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class FEXAuthorizeCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Result only ever reads element 0 of this array. Any further elements are kept but never
        ''' exposed.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code inside the same assembly can construct one. No check is made on
        ''' results here: a Nothing or empty array only surfaces as an exception when Result is
        ''' read.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base constructor stores exception, cancelled and userState, which
            ' RaiseExceptionIfNecessary consults on every Result read.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' On a failed or cancelled call, reading Result throws instead of returning Nothing.
        ''' </summary>
        Public ReadOnly Property Result() As FEXResponseAuthorize
            Get
                ' Throws TargetInvocationException wrapping the stored error when there is one, or
                ' InvalidOperationException when the call was cancelled. The cast below runs only
                ' if neither applies.
                Me.RaiseExceptionIfNecessary
                ' CType to a class type behaves as follows: Nothing in element 0 yields Nothing,
                ' an object of another type throws InvalidCastException, and a Nothing or empty
                ' array throws before any cast happens.
                Return CType(Me.results(0),FEXResponseAuthorize)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Same construction and Result logic as FEXAuthorizeCompletedEventArgs, but typed to
    ''' FEXGetCMPResponse. A successful Result can still hold a non-Nothing FEXErr, which this
    ''' property does not inspect.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class FEXGetCMPCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As FEXGetCMPResponse
            Get
                Me.RaiseExceptionIfNecessary
                ' Example: with results = {resp}, no error and not cancelled, this returns resp;
                ' with results = {Nothing}, it returns Nothing without throwing.
                Return CType(Me.results(0),FEXGetCMPResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for the call whose reply is FEXResponse_Tipo_Cbte. Construction and
    ''' Result work exactly as in the classes above.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class FEXGetPARAM_Tipo_CbteCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As FEXResponse_Tipo_Cbte
            Get
                Me.RaiseExceptionIfNecessary
                ' The check runs on every read, so reading Result twice after a cancelled call
                ' throws twice rather than caching anything.
                Return CType(Me.results(0),FEXResponse_Tipo_Cbte)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Same pattern, with Result typed as FEXResponse_Tex; note the class name ends in Tipo_Expo
    ''' while the result type name does not match it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class FEXGetPARAM_Tipo_ExpoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As FEXResponse_Tex
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),FEXResponse_Tex)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Same pattern, with Result typed as FEXResponse_Inc.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class FEXGetPARAM_IncotermsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As FEXResponse_Inc
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),FEXResponse_Inc)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Same pattern, with Result typed as FEXResponse_Idi.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class FEXGetPARAM_IdiomasCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As FEXResponse_Idi
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),FEXResponse_Idi)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Same pattern, with Result typed as FEXResponse_Umed.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class FEXGetPARAM_UMedCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As FEXResponse_Umed
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),FEXResponse_Umed)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' The userState given to the constructor comes back through the inherited UserState property,
    ''' so a handler can match this completion to the call that started it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class FEXGetPARAM_DST_paisCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As FEXResponse_DST_pais
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),FEXResponse_DST_pais)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Same pattern, with Result typed as FEXResponse_DST_cuit.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class FEXGetPARAM_DST_CUITCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As FEXResponse_DST_cuit
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),FEXResponse_DST_cuit)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Error and Cancelled are also exposed by the base class, so a handler can test them directly
    ''' instead of catching the exception thrown from Result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class FEXGetPARAM_MONCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As FEXResponse_Mon
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),FEXResponse_Mon)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Same pattern, with Result typed as FEXResponseLast_CMP.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class FEXGetLast_CMPCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As FEXResponseLast_CMP
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),FEXResponseLast_CMP)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Same pattern, with Result typed as DummyResponse; the cast and exception rules match the
    ''' classes above.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class FEXDummyCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As DummyResponse
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),DummyResponse)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Same pattern, with Result typed as FEXResponse_Ctz.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class FEXGetPARAM_CtzCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As FEXResponse_Ctz
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),FEXResponse_Ctz)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Same pattern, with Result typed as FEXResponse_LastID.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class FEXGetLast_IDCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As FEXResponse_LastID
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),FEXResponse_LastID)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Same pattern, with Result typed as FEXResponse_PtoVenta.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class FEXGetPARAM_PtoVentaCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As FEXResponse_PtoVenta
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),FEXResponse_PtoVenta)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Same pattern, with Result typed as FEXResponse_CheckPermiso.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.33440"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class FEXCheck_PermisoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As FEXResponse_CheckPermiso
            Get
                Me.RaiseExceptionIfNecessary
                ' As in every class above, the cast throws InvalidCastException if element 0 holds
                ' any type other than FEXResponse_CheckPermiso, and it returns Nothing if element
                ' 0 is Nothing.
                Return CType(Me.results(0),FEXResponse_CheckPermiso)
            End Get
        End Property
    End Class
End Namespace
