' Plain property-bag classes that XmlSerializer maps to and from SOAP message bodies in a single
' shared XML namespace, so every type here carries the same XmlType namespace, and changing it on
' one class would break matching for that class alone. Some classes carry a request: a
' Token/Sign/Cuit credential, either alone or with query keys. Most response wrappers pair a
' result payload with a ClsBFEErr and a ClsBFEEvents object, so callers deserialize one wrapper
' and then inspect all three parts. No class validates or converts anything; each property reads
' or writes its backing field directly.
Imports System.CodeDom.Compiler
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace bAFIPTest
''' <summary>
''' Credential block with token, signature and a numeric Cuit. XmlSerializer writes each property as
''' an element named after it, for example Token becomes a Token element, so renaming a property
''' changes the wire format.
''' </summary>
<Serializable()>
<DesignerCategory("code")>
<XmlType([Namespace]:="http://ar.gov.afip.dif.bfe/")>
<DebuggerStepThrough()>
<GeneratedCode("System.Xml", "4.0.30319.34230")>
Public Class ClsBFEAuthRequest
    ''' <summary>
    ''' Strings stay Nothing until set, and XmlSerializer omits a Nothing string when writing, so an
    ''' unset Token produces no element at all.
    ''' </summary>
    Private tokenField As String
    Private signField As String
    ''' <summary>
    ''' Long is a value type, so a missing Cuit element deserializes as 0 rather than Nothing;
    ''' callers cannot tell "absent" from "zero".
    ''' </summary>
    Private cuitField As Long
    Public Property Token() As String
        Get
            Return Me.tokenField
        End Get
        Set(ByVal value As String)
            Me.tokenField = value
        End Set
    End Property
    Public Property Sign() As String
        Get
            Return Me.signField
        End Get
        Set(ByVal value As String)
            Me.signField = value
        End Set
    End Property
    Public Property Cuit() As Long
        Get
            Return Me.cuitField
        End Get
        Set(ByVal value As Long)
            Me.cuitField = value
        End Set
    End Property
End Class
''' <summary>
''' Single numeric identifier returned by a query; as with every Long here, a missing element leaves
''' Id at 0.
''' </summary>
<Serializable()>
<DesignerCategory("code")>
<XmlType([Namespace]:="http://ar.gov.afip.dif.bfe/")>
<GeneratedCode("System.Xml", "4.0.30319.34230")>
<DebuggerStepThrough()>
Public Class ClsBFEResponse_LastID
    Private idField As Long
    Public Property Id() As Long
        Get
            Return Me.idField
        End Get
        Set(ByVal value As Long)
            Me.idField = value
        End Set
    End Property
End Class
''' <summary>
''' Error part shared by all the response wrappers in this file. Because it is a reference-typed
''' property on those wrappers, it is Nothing when the response carries no error element, so callers
''' must null-check before reading ErrCode.
''' </summary>
<Serializable()>
<GeneratedCode("System.Xml", "4.0.30319.34230")>
<XmlType([Namespace]:="http://ar.gov.afip.dif.bfe/")>
<DesignerCategory("code")>
<DebuggerStepThrough()>
Public Class ClsBFEErr
    ''' <summary>
    ''' Integer code; an absent element leaves it at 0, which is indistinguishable from a
    ''' transmitted 0.
    ''' </summary>
    Private errCodeField As Integer
    Private errMsgField As String
    Public Property ErrCode() As Integer
        Get
            Return Me.errCodeField
        End Get
        Set(ByVal value As Integer)
            Me.errCodeField = value
        End Set
    End Property
    Public Property ErrMsg() As String
        Get
            Return Me.errMsgField
        End Get
        Set(ByVal value As String)
            Me.errMsgField = value
        End Set
    End Property
End Class
''' <summary>
''' Event part shared by all the response wrappers in this file. It has the same shape as ClsBFEErr,
''' a numeric code plus a message, and the same Nothing-when-absent behavior on the wrapper.
''' </summary>
<Serializable()>
<XmlType([Namespace]:="http://ar.gov.afip.dif.bfe/")>
<DesignerCategory("code")>
<DebuggerStepThrough()>
<GeneratedCode("System.Xml", "4.0.30319.34230")>
Public Class ClsBFEEvents
    Private eventCodeField As Integer
    Private eventMsgField As String
    Public Property EventCode() As Integer
        Get
            Return Me.eventCodeField
        End Get
        Set(ByVal value As Integer)
            Me.eventCodeField = value
        End Set
    End Property
    Public Property EventMsg() As String
        Get
            Return Me.eventMsgField
        End Get
        Set(ByVal value As String)
            Me.eventMsgField = value
        End Set
    End Property
End Class
''' <summary>
''' Three string fields reporting one value per server role. Each one stays Nothing if the matching
''' element is missing from the response.
''' </summary>
<System.SerializableAttribute()>
<System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.bfe/")>
<System.ComponentModel.DesignerCategoryAttribute("code")>
<System.Diagnostics.DebuggerStepThroughAttribute()>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34230")>
Public Class DummyResponse
    Private appServerField As String

    Private dbServerField As String

    Private authServerField As String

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
''' <summary>
''' Result of a last-number query: a number plus a date kept as text.
''' </summary>
<Serializable()>
<XmlType([Namespace]:="http://ar.gov.afip.dif.bfe/")>
<DesignerCategory("code")>
<DebuggerStepThrough()>
<GeneratedCode("System.Xml", "4.0.30319.34230")>
Public Class ClsBFE_LastCMP_Response
    Private cbte_nroField As Long
    ''' <summary>
    ''' The date is stored exactly as received, with no parsing, so any format check or conversion
    ''' to Date is left to the caller.
    ''' </summary>
    Private cbte_fechaField As String
    Public Property Cbte_nro() As Long
        Get
            Return Me.cbte_nroField
        End Get
        Set(ByVal value As Long)
            Me.cbte_nroField = value
        End Set
    End Property
    Public Property Cbte_fecha() As String
        Get
            Return Me.cbte_fechaField
        End Get
        Set(ByVal value As String)
            Me.cbte_fechaField = value
        End Set
    End Property
End Class
''' <summary>
''' Request combining the credential fields of ClsBFEAuthRequest with two Short query keys. It
''' repeats those fields instead of nesting an auth object, so the XML carries them as sibling
''' elements.
''' </summary>
<Serializable()>
<XmlType([Namespace]:="http://ar.gov.afip.dif.bfe/")>
<DesignerCategory("code")>
<DebuggerStepThrough()>
<GeneratedCode("System.Xml", "4.0.30319.34230")>
Public Class ClsBFE_LastCMP
    Private tokenField As String
    Private signField As String
    Private cuitField As Long
    ''' <summary>
    ''' Short limits Pto_venta and Tipo_cbte to -32768..32767; a larger number in incoming XML makes
    ''' XmlSerializer throw while reading the document rather than truncate.
    ''' </summary>
    Private pto_ventaField As Short
    Private tipo_cbteField As Short
    Public Property Token() As String
        Get
            Return Me.tokenField
        End Get
        Set(ByVal value As String)
            Me.tokenField = value
        End Set
    End Property
    Public Property Sign() As String
        Get
            Return Me.signField
        End Get
        Set(ByVal value As String)
            Me.signField = value
        End Set
    End Property
    Public Property Cuit() As Long
        Get
            Return Me.cuitField
        End Get
        Set(ByVal value As Long)
            Me.cuitField = value
        End Set
    End Property
    Public Property Pto_venta() As Short
        Get
            Return Me.pto_ventaField
        End Get
        Set(ByVal value As Short)
            Me.pto_ventaField = value
        End Set
    End Property
    Public Property Tipo_cbte() As Short
        Get
            Return Me.tipo_cbteField
        End Get
        Set(ByVal value As Short)
            Me.tipo_cbteField = value
        End Set
    End Property
End Class
''' <summary>
''' Wrapper whose result part is an array. XmlSerializer writes the array as a BFEResultGet element
''' holding one child per item, each named after the item type by default. A missing wrapper element
''' yields Nothing, while an empty one yields a zero-length array.
''' </summary>
<Serializable()>
<XmlType([Namespace]:="http://ar.gov.afip.dif.bfe/")>
<DesignerCategory("code")>
<DebuggerStepThrough()>
<GeneratedCode("System.Xml", "4.0.30319.34230")>
Public Class BFEResponse_Mon
    Private bFEResultGetField() As ClsBFEResponse_Mon
    Private bFEErrField As ClsBFEErr
    Private bFEEventsField As ClsBFEEvents
    ''' <summary>
    ''' Check for Nothing before iterating, because a response that carries only BFEErr leaves this
    ''' array unset.
    ''' </summary>
    Public Property BFEResultGet() As ClsBFEResponse_Mon()
        Get
            Return Me.bFEResultGetField
        End Get
        Set(ByVal value() As ClsBFEResponse_Mon)
            Me.bFEResultGetField = value
        End Set
    End Property
    ''' <summary>
    ''' Can be filled at the same time as BFEResultGet, so a non-Nothing error does not by itself
    ''' mean the result is empty.
    ''' </summary>
    Public Property BFEErr() As ClsBFEErr
        Get
            Return Me.bFEErrField
        End Get
        Set(ByVal value As ClsBFEErr)
            Me.bFEErrField = value
        End Set
    End Property
    Public Property BFEEvents() As ClsBFEEvents
        Get
            Return Me.bFEEventsField
        End Get
        Set(ByVal value As ClsBFEEvents)
            Me.bFEEventsField = value
        End Set
    End Property
End Class
''' <summary>
''' Same three-part layout as BFEResponse_Mon, with a different array element type.
''' </summary>
<Serializable()>
<XmlType([Namespace]:="http://ar.gov.afip.dif.bfe/")>
<DesignerCategory("code")>
<DebuggerStepThrough()>
<GeneratedCode("System.Xml", "4.0.30319.34230")>
Public Class BFEResponse_NCM
    Private bFEResultGetField() As ClsBFEResponse_NCM
    Private bFEErrField As ClsBFEErr
    Private bFEEventsField As ClsBFEEvents
    Public Property BFEResultGet() As ClsBFEResponse_NCM()
        Get
            Return Me.bFEResultGetField
        End Get
        Set(ByVal value() As ClsBFEResponse_NCM)
            Me.bFEResultGetField = value
        End Set
    End Property
    Public Property BFEErr() As ClsBFEErr
        Get
            Return Me.bFEErrField
        End Get
        Set(ByVal value As ClsBFEErr)
            Me.bFEErrField = value
        End Set
    End Property
    Public Property BFEEvents() As ClsBFEEvents
        Get
            Return Me.bFEEventsField
        End Get
        Set(ByVal value As ClsBFEEvents)
            Me.bFEEventsField = value
        End Set
    End Property
End Class
''' <summary>
''' One row of a list result. The validity bounds Cbte_vig_desde and Cbte_vig_hasta are kept as raw
''' strings, so comparing them as dates requires parsing by the caller. Cbte_Id is Short and has the
''' same range limit as the other Short keys.
''' </summary>
<Serializable()>
<XmlType([Namespace]:="http://ar.gov.afip.dif.bfe/")>
<DesignerCategory("code")>
<DebuggerStepThrough()>
<GeneratedCode("System.Xml", "4.0.30319.34230")>
Public Class ClsBFEResponse_Tipo_Cbte
    Private cbte_IdField As Short
    Private cbte_DsField As String
    Private cbte_vig_desdeField As String
    Private cbte_vig_hastaField As String
    Public Property Cbte_Id() As Short
        Get
            Return Me.cbte_IdField
        End Get
        Set(ByVal value As Short)
            Me.cbte_IdField = value
        End Set
    End Property
    Public Property Cbte_Ds() As String
        Get
            Return Me.cbte_DsField
        End Get
        Set(ByVal value As String)
            Me.cbte_DsField = value
        End Set
    End Property
    Public Property Cbte_vig_desde() As String
        Get
            Return Me.cbte_vig_desdeField
        End Get
        Set(ByVal value As String)
            Me.cbte_vig_desdeField = value
        End Set
    End Property
    Public Property Cbte_vig_hasta() As String
        Get
            Return Me.cbte_vig_hastaField
        End Get
        Set(ByVal value As String)
            Me.cbte_vig_hastaField = value
        End Set
    End Property
End Class
''' <summary>
''' Same three-part layout as BFEResponse_Mon, with a different array element type.
''' </summary>
<Serializable()>
<XmlType([Namespace]:="http://ar.gov.afip.dif.bfe/")>
<DesignerCategory("code")>
<DebuggerStepThrough()>
<GeneratedCode("System.Xml", "4.0.30319.34230")>
Public Class BFEResponse_Zon
    Private bFEResultGetField() As ClsBFEResponse_Zon
    Private bFEErrField As ClsBFEErr
    Private bFEEventsField As ClsBFEEvents
    Public Property BFEResultGet() As ClsBFEResponse_Zon()
        Get
            Return Me.bFEResultGetField
        End Get
        Set(ByVal value() As ClsBFEResponse_Zon)
            Me.bFEResultGetField = value
        End Set
    End Property
    Public Property BFEErr() As ClsBFEErr
        Get
            Return Me.bFEErrField
        End Get
        Set(ByVal value As ClsBFEErr)
            Me.bFEErrField = value
        End Set
    End Property
    Public Property BFEEvents() As ClsBFEEvents
        Get
            Return Me.bFEEventsField
        End Get
        Set(ByVal value As ClsBFEEvents)
            Me.bFEEventsField = value
        End Set
    End Property
End Class
''' <summary>
''' Same three-part layout as BFEResponse_Mon, with a different array element type.
''' </summary>
<Serializable()>
<XmlType([Namespace]:="http://ar.gov.afip.dif.bfe/")>
<DesignerCategory("code")>
<DebuggerStepThrough()>
<GeneratedCode("System.Xml", "4.0.30319.34230")>
Public Class BFEResponse_Tipo_IVA
    Private bFEResultGetField() As ClsBFEResponse_Tipo_IVA
    Private bFEErrField As ClsBFEErr
    Private bFEEventsField As ClsBFEEvents
    Public Property BFEResultGet() As ClsBFEResponse_Tipo_IVA()
        Get
            Return Me.bFEResultGetField
        End Get
        Set(ByVal value() As ClsBFEResponse_Tipo_IVA)
            Me.bFEResultGetField = value
        End Set
    End Property
    Public Property BFEErr() As ClsBFEErr
        Get
            Return Me.bFEErrField
        End Get
        Set(ByVal value As ClsBFEErr)
            Me.bFEErrField = value
        End Set
    End Property
    Public Property BFEEvents() As ClsBFEEvents
        Get
            Return Me.bFEEventsField
        End Get
        Set(ByVal value As ClsBFEEvents)
            Me.bFEEventsField = value
        End Set
    End Property
End Class
''' <summary>
''' Same three-part layout as BFEResponse_Mon, with a different array element type.
''' </summary>
<Serializable()>
<XmlType([Namespace]:="http://ar.gov.afip.dif.bfe/")>
<DesignerCategory("code")>
<DebuggerStepThrough()>
<GeneratedCode("System.Xml", "4.0.30319.34230")>
Public Class BFEResponse_Tipo_doc
    Private bFEResultGetField() As ClsBFEResponse_Tipo_doc
    Private bFEErrField As ClsBFEErr
    Private bFEEventsField As ClsBFEEvents
    Public Property BFEResultGet() As ClsBFEResponse_Tipo_doc()
        Get
            Return Me.bFEResultGetField
        End Get
        Set(ByVal value() As ClsBFEResponse_Tipo_doc)
            Me.bFEResultGetField = value
        End Set
    End Property
    Public Property BFEErr() As ClsBFEErr
        Get
            Return Me.bFEErrField
        End Get
        Set(ByVal value As ClsBFEErr)
            Me.bFEErrField = value
        End Set
    End Property
    Public Property BFEEvents() As ClsBFEEvents
        Get
            Return Me.bFEEventsField
        End Get
        Set(ByVal value As ClsBFEEvents)
            Me.bFEEventsField = value
        End Set
    End Property
End Class
''' <summary>
''' Unlike the list wrappers above, this one holds a single ClsBFEGetCMPR object rather than an
''' array, so its XML has one BFEResultGet element with no per-item children.
''' </summary>
<Serializable()>
<XmlType([Namespace]:="http://ar.gov.afip.dif.bfe/")>
<DesignerCategory("code")>
<DebuggerStepThrough()>
<GeneratedCode("System.Xml", "4.0.30319.34230")>
Public Class BFEGetCMPResponse
    Private bFEResultGetField As ClsBFEGetCMPR
    Private bFEErrField As ClsBFEErr
    Private bFEEventsField As ClsBFEEvents
    Public Property BFEResultGet() As ClsBFEGetCMPR
        Get
            Return Me.bFEResultGetField
        End Get
        Set(ByVal value As ClsBFEGetCMPR)
            Me.bFEResultGetField = value
        End Set
    End Property
    Public Property BFEErr() As ClsBFEErr
        Get
            Return Me.bFEErrField
        End Get
        Set(ByVal value As ClsBFEErr)
            Me.bFEErrField = value
        End Set
    End Property
    Public Property BFEEvents() As ClsBFEEvents
        Get
            Return Me.bFEEventsField
        End Get
        Set(ByVal value As ClsBFEEvents)
            Me.bFEEventsField = value
        End Set
    End Property
End Class
''' <summary>
''' Key for looking up one document: type, point number and document number. It carries no
''' credential fields, so any credentials needed for the call must travel separately.
''' </summary>
<Serializable()>
<XmlType([Namespace]:="http://ar.gov.afip.dif.bfe/")>
<DesignerCategory("code")>
<DebuggerStepThrough()>
<GeneratedCode("System.Xml", "4.0.30319.34230")>
Public Class ClsBFEGetCMP
    Private tipo_cbteField As Short
    ''' <summary>
    ''' Punto_vta is Integer here while Pto_venta on ClsBFE_LastCMP is Short. Copying a value from
    ''' this class to that one needs an explicit narrowing conversion, and that conversion overflows
    ''' above 32767.
    ''' </summary>
    Private punto_vtaField As Integer
    Private cbte_nroField As Long
    Public Property Tipo_cbte() As Short
        Get
            Return Me.tipo_cbteField
        End Get
        Set(ByVal value As Short)
            Me.tipo_cbteField = value
        End Set
    End Property
    Public Property Punto_vta() As Integer
        Get
            Return Me.punto_vtaField
        End Get
        Set(ByVal value As Integer)
            Me.punto_vtaField = value
        End Set
    End Property
    Public Property Cbte_nro() As Long
        Get
            Return Me.cbte_nroField
        End Get
        Set(ByVal value As Long)
            Me.cbte_nroField = value
        End Set
    End Property
End Class
End Namespace
