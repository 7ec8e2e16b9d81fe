' Defines the data shapes that XmlSerializer maps to and from SOAP message elements in one XML
' namespace, along with event-argument types that hand back the results of asynchronous
' web-service calls. Each data class is a plain property bag: every public property reads and
' writes one private backing field, with no checks in between. The completed-event-args classes
' keep the object array they are built with. Their Result property first rethrows any stored error
' or cancellation, then casts element 0 to the expected response type. Option Strict Off lets
' implicit narrowing conversions compile anywhere in the file.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace sAFIP
    
    ''' <summary>
    ''' XmlType places the class in the namespace declared here, so its property elements must match
    ''' that schema namespace exactly. Serializable allows runtime serialization of the fields.
    ''' DebuggerStepThrough makes the debugger step over the accessors. DesignerCategory("code")
    ''' opens the file in the code editor rather than a designer. The same attribute block repeats
    ''' on every data class below.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.seg/")>  _
    Public Class DummyResponse
        
        ''' <summary>
        ''' The three strings start as Nothing and stay Nothing when XmlSerializer finds no matching
        ''' element, so a reply lacking DbServer yields Nothing rather than an empty string.
        ''' </summary>
        Private appServerField As String
        
        Private dbServerField As String
        
        Private authServerField As String
        
        ''' <summary>
        ''' XmlSerializer reads and writes the public read/write properties, not the private fields.
        ''' Renaming a property therefore changes the element name it maps to, unless an XmlElement
        ''' attribute pins the old name.
        ''' </summary>
        Public Property AppServer() As String
            Get
                Return Me.appServerField
            End Get
            Set
                Me.appServerField = value
            End Set
        End Property
        
        Public Property DbServer() As String
            Get
                Return Me.dbServerField
            End Get
            Set
                Me.dbServerField = value
            End Set
        End Property
        
        Public Property AuthServer() As String
            Get
                Return Me.authServerField
            End Get
            Set
                Me.authServerField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.seg/")>  _
    Public Class ClsSEG_LastCMP_Response
        
        ''' <summary>
        ''' A Long defaults to 0, and there is no companion Specified member, so a missing Cbte_nro
        ''' element cannot be told apart from an explicit 0.
        ''' </summary>
        Private cbte_nroField As Long
        
        ''' <summary>
        ''' Kept as a String, so deserialization does no parsing or format check; any conversion to
        ''' another type is left to the caller.
        ''' </summary>
        Private cbte_fechaField As String
        
        Public Property Cbte_nro() As Long
            Get
                Return Me.cbte_nroField
            End Get
            Set
                Me.cbte_nroField = value
            End Set
        End Property
        
        Public Property Cbte_fecha() As String
            Get
                Return Me.cbte_fechaField
            End Get
            Set
                Me.cbte_fechaField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.seg/")>  _
    Public Class ClsSEG_LastCMP
        
        ''' <summary>
        ''' Token and Sign are serialized exactly as set. Nothing here rejects Nothing or empty
        ''' values, and a string property left as Nothing is omitted from the written XML.
        ''' </summary>
        Private tokenField As String
        
        Private signField As String
        
        ''' <summary>
        ''' The field widths bound the accepted values. Short holds -32768 to 32767, so under Option
        ''' Strict Off assigning an Integer 40000 to Tipo_cbte compiles but throws OverflowException
        ''' at run time, while Cuit as Long takes any 64-bit integer.
        ''' </summary>
        Private cuitField As Long
        
        Private pto_ventaField As Integer
        
        Private tipo_cbteField As Short
        
        Public Property Token() As String
            Get
                Return Me.tokenField
            End Get
            Set
                Me.tokenField = value
            End Set
        End Property
        
        Public Property Sign() As String
            Get
                Return Me.signField
            End Get
            Set
                Me.signField = value
            End Set
        End Property
        
        Public Property Cuit() As Long
            Get
                Return Me.cuitField
            End Get
            Set
                Me.cuitField = value
            End Set
        End Property
        
        Public Property Pto_venta() As Integer
            Get
                Return Me.pto_ventaField
            End Get
            Set
                Me.pto_ventaField = value
            End Set
        End Property
        
        Public Property Tipo_cbte() As Short
            Get
                Return Me.tipo_cbteField
            End Get
            Set
                Me.tipo_cbteField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.seg/")>  _
    Public Class SEGResponse_Tipo_IVA
        
        ''' <summary>
        ''' Serialized as a wrapper element whose children are the array items. An absent wrapper
        ''' leaves the property Nothing, while an empty wrapper gives a zero-length array, so test
        ''' for Nothing before looping.
        ''' </summary>
        Private sEGResultGetField() As ClsSEGResponse_Tipo_IVA
        
        ''' <summary>
        ''' SEGErr and SEGEvents are single objects beside the result array. Each is Nothing when
        ''' its element is absent, regardless of whether SEGResultGet holds any items.
        ''' </summary>
        Private sEGErrField As ClsSEGErr
        
        Private sEGEventsField As ClsSEGEvents
        
        Public Property SEGResultGet() As ClsSEGResponse_Tipo_IVA()
            Get
                Return Me.sEGResultGetField
            End Get
            Set
                Me.sEGResultGetField = value
            End Set
        End Property
        
        Public Property SEGErr() As ClsSEGErr
            Get
                Return Me.sEGErrField
            End Get
            Set
                Me.sEGErrField = value
            End Set
        End Property
        
        Public Property SEGEvents() As ClsSEGEvents
            Get
                Return Me.sEGEventsField
            End Get
            Set
                Me.sEGEventsField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.seg/")>  _
    Public Class SEGResponse_Tipo_doc
        
        ''' <summary>
        ''' Mirrors SEGResponse_Tipo_IVA member for member and differs only in the element type of
        ''' SEGResultGet, so the Nothing and empty-array rules given there apply here as well.
        ''' </summary>
        Private sEGResultGetField() As ClsSEGResponse_Tipo_doc
        
        Private sEGErrField As ClsSEGErr
        
        Private sEGEventsField As ClsSEGEvents
        
        Public Property SEGResultGet() As ClsSEGResponse_Tipo_doc()
            Get
                Return Me.sEGResultGetField
            End Get
            Set
                Me.sEGResultGetField = value
            End Set
        End Property
        
        Public Property SEGErr() As ClsSEGErr
            Get
                Return Me.sEGErrField
            End Get
            Set
                Me.sEGErrField = value
            End Set
        End Property
        
        Public Property SEGEvents() As ClsSEGEvents
            Get
                Return Me.sEGEventsField
            End Get
            Set
                Me.sEGEventsField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.seg/")>  _
    Public Class ClsSEGGetCMPR
        
        ''' <summary>
        ''' Identifying values are held as Long, Short and Integer, the Imp_ and Impto_ values as
        ''' Double, and the remaining members as String, so each kind carries its own range and
        ''' precision limits.
        ''' </summary>
        Private idField As Long
        
        Private cuitField As Long
        
        Private tipo_docField As Short
        
        Private nro_docField As Long
        
        Private tipo_cbteField As Short
        
        Private punto_vtaField As Integer
        
        Private cbte_nroField As Long
        
        ''' <summary>
        ''' Double is binary floating point, so a value such as 0.1 is not stored exactly; 0.1 + 0.2
        ''' evaluates to 0.30000000000000004. Code that adds several Imp_ fields and compares the
        ''' sum with Imp_total should round or allow a tolerance.
        ''' </summary>
        Private imp_totalField As Double
        
        Private imp_tot_concField As Double
        
        Private imp_netoField As Double
        
        Private impto_liqField As Double
        
        Private impto_liq_rniField As Double
        
        Private imp_op_exField As Double
        
        Private imp_percField As Double
        
        Private imp_iibbField As Double
        
        Private imp_perc_munField As Double
        
        Private imp_internosField As Double
        
        ''' <summary>
        ''' Imp_moneda_Id is text while Imp_moneda_ctz is a Double. They are independent fields, and
        ''' nothing here requires one to be set when the other is.
        ''' </summary>
        Private imp_moneda_IdField As String
        
        Private imp_moneda_ctzField As Double
        
        Private imp_otrib_provField As Double
        
        ''' <summary>
        ''' Fecha_cbte_orig, Fecha_cbte_cae, Fch_venc_Cae, Cae, Resultado and Obs are all plain
        ''' strings passed through without any length or format check. Comparing two of them as text
        ''' only gives a meaningful order when both share one fixed-width format.
        ''' </summary>
        Private fecha_cbte_origField As String
        
        Private fecha_cbte_caeField As String
        
        Private fch_venc_CaeField As String
        
        Private caeField As String
        
        Private resultadoField As String
        
        Private obsField As String
        
        ''' <summary>
        ''' Items follows the same rule as the result arrays above: Nothing when its element is
        ''' absent, zero-length when the wrapper is empty.
        ''' </summary>
        Private itemsField() As Item
        
        ''' <summary>
        ''' XmlSerializer emits elements in the order it discovers public properties, which normally
        ''' follows declaration order. Moving a property block can therefore break a receiver that
        ''' expects a fixed element sequence.
        ''' </summary>
        Public Property Id() As Long
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
        
        Public Property Cuit() As Long
            Get
                Return Me.cuitField
            End Get
            Set
                Me.cuitField = value
            End Set
        End Property
        
        Public Property Tipo_doc() As Short
            Get
                Return Me.tipo_docField
            End Get
            Set
                Me.tipo_docField = value
            End Set
        End Property
        
        Public Property Nro_doc() As Long
            Get
                Return Me.nro_docField
            End Get
            Set
                Me.nro_docField = value
            End Set
        End Property
        
        Public Property Tipo_cbte() As Short
            Get
                Return Me.tipo_cbteField
            End Get
            Set
                Me.tipo_cbteField = value
            End Set
        End Property
        
        Public Property Punto_vta() As Integer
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
        
        Public Property Imp_total() As Double
            Get
                Return Me.imp_totalField
            End Get
            Set
                Me.imp_totalField = value
            End Set
        End Property
        
        Public Property Imp_tot_conc() As Double
            Get
                Return Me.imp_tot_concField
            End Get
            Set
                Me.imp_tot_concField = value
            End Set
        End Property
        
        Public Property Imp_neto() As Double
            Get
                Return Me.imp_netoField
            End Get
            Set
                Me.imp_netoField = value
            End Set
        End Property
        
        Public Property Impto_liq() As Double
            Get
                Return Me.impto_liqField
            End Get
            Set
                Me.impto_liqField = value
            End Set
        End Property
        
        Public Property Impto_liq_rni() As Double
            Get
                Return Me.impto_liq_rniField
            End Get
            Set
                Me.impto_liq_rniField = value
            End Set
        End Property
        
        Public Property Imp_op_ex() As Double
            Get
                Return Me.imp_op_exField
            End Get
            Set
                Me.imp_op_exField = value
            End Set
        End Property
        
        Public Property Imp_perc() As Double
            Get
                Return Me.imp_percField
            End Get
            Set
                Me.imp_percField = value
            End Set
        End Property
        
        Public Property Imp_iibb() As Double
            Get
                Return Me.imp_iibbField
            End Get
            Set
                Me.imp_iibbField = value
            End Set
        End Property
        
        Public Property Imp_perc_mun() As Double
            Get
                Return Me.imp_perc_munField
            End Get
            Set
                Me.imp_perc_munField = value
            End Set
        End Property
        
        Public Property Imp_internos() As Double
            Get
                Return Me.imp_internosField
            End Get
            Set
                Me.imp_internosField = value
            End Set
        End Property
        
        Public Property Imp_moneda_Id() As String
            Get
                Return Me.imp_moneda_IdField
            End Get
            Set
                Me.imp_moneda_IdField = value
            End Set
        End Property
        
        Public Property Imp_moneda_ctz() As Double
            Get
                Return Me.imp_moneda_ctzField
            End Get
            Set
                Me.imp_moneda_ctzField = value
            End Set
        End Property
        
        Public Property Imp_otrib_prov() As Double
            Get
                Return Me.imp_otrib_provField
            End Get
            Set
                Me.imp_otrib_provField = value
            End Set
        End Property
        
        Public Property Fecha_cbte_orig() As String
            Get
                Return Me.fecha_cbte_origField
            End Get
            Set
                Me.fecha_cbte_origField = value
            End Set
        End Property
        
        Public Property Fecha_cbte_cae() As String
            Get
                Return Me.fecha_cbte_caeField
            End Get
            Set
                Me.fecha_cbte_caeField = value
            End Set
        End Property
        
        Public Property Fch_venc_Cae() As String
            Get
                Return Me.fch_venc_CaeField
            End Get
            Set
                Me.fch_venc_CaeField = value
            End Set
        End Property
        
        Public Property Cae() As String
            Get
                Return Me.caeField
            End Get
            Set
                Me.caeField = value
            End Set
        End Property
        
        Public Property Resultado() As String
            Get
                Return Me.resultadoField
            End Get
            Set
                Me.resultadoField = value
            End Set
        End Property
        
        Public Property Obs() As String
            Get
                Return Me.obsField
            End Get
            Set
                Me.obsField = value
            End Set
        End Property
        
        Public Property Items() As Item()
            Get
                Return Me.itemsField
            End Get
            Set
                Me.itemsField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.seg/")>  _
    Public Class ClsSEGGetCMP
        
        ''' <summary>
        ''' The three members share their types with the matching members of ClsSEGGetCMPR, so
        ''' values read from one fit the other without narrowing. The property is named Punto_vta
        ''' here but Pto_venta in ClsSEG_LastCMP, so their XML elements are not interchangeable.
        ''' </summary>
        Private tipo_cbteField As Short
        
        Private punto_vtaField As Integer
        
        Private cbte_nroField As Long
        
        Public Property Tipo_cbte() As Short
            Get
                Return Me.tipo_cbteField
            End Get
            Set
                Me.tipo_cbteField = value
            End Set
        End Property
        
        Public Property Punto_vta() As Integer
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
    ''' Handed to a completion handler once an asynchronous call finishes. It holds the outcome and
    ''' exposes it only through Result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SEGAuthorizeCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The raw result array exactly as passed in; only index 0 is ever read.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend limits construction to this assembly. The exception, cancelled and userState
        ''' arguments go to the base class, which exposes them as Error, Cancelled and UserState and
        ''' consults them in RaiseExceptionIfNecessary.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As SEGResponseAuthorize
            Get
                ' If Error is set, this throws TargetInvocationException wrapping it; otherwise,
                ' if the call was cancelled, it throws InvalidOperationException. A handler that
                ' wants to avoid the throw must check Error and Cancelled before reading Result.
                Me.RaiseExceptionIfNecessary
                ' CType converts element 0 to the declared type. A Nothing array throws
                ' NullReferenceException, an empty one throws IndexOutOfRangeException, and an
                ' element of another type throws InvalidCastException.
                Return CType(Me.results(0),SEGResponseAuthorize)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SEGGetCMPCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Stored untouched, like the array in SEGAuthorizeCompletedEventArgs; only slot 0 is
        ''' consulted.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As SEGGetCMPResponse
            Get
                ' Reading Result on a failed or cancelled call throws here instead of returning
                ' Nothing, so handlers should branch on Error first.
                Me.RaiseExceptionIfNecessary
                ' The cast target is SEGGetCMPResponse; any other object in slot 0 fails with
                ' InvalidCastException.
                Return CType(Me.results(0),SEGGetCMPResponse)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SEGGetPARAM_Tipo_docCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' A successful call can still return a SEGResponse_Tipo_doc whose SEGResultGet is Nothing,
        ''' so success does not guarantee a usable array.
        ''' </summary>
        Public ReadOnly Property Result() As SEGResponse_Tipo_doc
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),SEGResponse_Tipo_doc)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SEGGetPARAM_Tipo_IVACompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Returns SEGResponse_Tipo_IVA after the same error and cancellation check; its SEGErr and
        ''' SEGEvents may each be Nothing.
        ''' </summary>
        Public ReadOnly Property Result() As SEGResponse_Tipo_IVA
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),SEGResponse_Tipo_IVA)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SEGGetPARAM_Tipo_CbteCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Casts slot 0 to SEGResponse_Tipo_Cbte once RaiseExceptionIfNecessary has passed.
        ''' </summary>
        Public ReadOnly Property Result() As SEGResponse_Tipo_Cbte
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),SEGResponse_Tipo_Cbte)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.81.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SEGGetPARAM_MONCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Casts slot 0 to SEGResponse_Mon once RaiseExceptionIfNecessary has passed; the same
        ''' empty-array and wrong-type failures apply as in the other Result properties.
        ''' </summary>
        Public ReadOnly Property Result() As SEGResponse_Mon
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),SEGResponse_Mon)
            End Get
        End Property
    End Class
End Namespace
