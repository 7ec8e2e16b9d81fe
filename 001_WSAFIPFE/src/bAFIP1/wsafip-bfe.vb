' Defines the request and response shapes that XmlSerializer maps to and from the bfev1 XML
' namespace named in each class's XmlType attribute. Two request types carry Token, Sign and Cuit:
' ClsBFEAuthRequest and ClsBFE_LastCMP, which also carries Pto_venta and Tipo_cbte. Every
' BFEResponse_ wrapper shares one envelope: a BFEResultGet payload, a ClsBFEErr and a
' ClsBFEEvents, and any of the three is Nothing when its element is absent from the XML. Each
' wrapper's payload is an array of item objects, except BFEResponse_Cotizacion, whose payload is a
' single Cotizacion. The classes only hold state, and the serializer does all the work by reading
' and writing their public read/write properties.
Imports System.Xml.Serialization

Namespace bAFIP1

    ''' <summary>
    ''' Every class below repeats this attribute set. Serializable allows runtime serialization, and
    ''' DebuggerStepThrough makes the debugger step over these accessors. DesignerCategory("code")
    ''' makes designers open the file as code. XmlType puts the type in the service namespace, so
    ''' the XML element names and namespace must match what the service sends, or deserialization
    ''' leaves the properties at their defaults.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.bfev1/")> _
    Public Class ClsBFEAuthRequest

        ''' <summary>
        ''' No XmlElement attributes appear, so each element is named after its property.
        ''' XmlSerializer writes elements in the order reflection reports the properties, which
        ''' follows declaration order here. Renaming or reordering Token, Sign and Cuit therefore
        ''' changes the XML sent. Token and Sign are passed through as text with no checks or
        ''' trimming.
        ''' </summary>
        Private tokenField As String

        Private signField As String

        ''' <summary>
        ''' Held as a 64-bit number, so it serializes as plain digits with no separators or leading
        ''' zeros. There is no matching Specified property, so the element is always written. An
        ''' unset Cuit therefore goes out as 0 instead of being left out.
        ''' </summary>
        Private cuitField As Long

        Public Sub New()
            ' XmlSerializer needs a public parameterless constructor to create the object before
            ' it fills the properties from the XML. Every class here has one, and removing it
            ' breaks deserialization of that type.
            MyBase.New()
        End Sub

        ''' <remarks/>
        Public Property Token() As String
            Get
                Return Me.tokenField
            End Get
            Set(value As String)
                ' Setters in this file store the value exactly as given, with no range or format
                ' checks, so any validation is left to the caller or the service.
                Me.tokenField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property Sign() As String
            Get
                Return Me.signField
            End Get
            Set(value As String)
                Me.signField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property Cuit() As Long
            Get
                Return Me.cuitField
            End Get
            Set(value As Long)
                Me.cuitField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.bfev1/")> _
    Public Class ClsBFEResponse_CondicionIvaReceptor

        ''' <summary>
        ''' Value-type fields start at 0. If the Id element is missing, Id stays 0, and that cannot
        ''' be told apart from a real Id of 0.
        ''' </summary>
        Private idField As Integer

        Private descField As String

        Private cmp_ClaseField As String

        Public Sub New()
            MyBase.New()
        End Sub

        ''' <remarks/>
        Public Property Id() As Integer
            Get
                Return Me.idField
            End Get
            Set(value As Integer)
                Me.idField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property Desc() As String
            Get
                Return Me.descField
            End Get
            Set(value As String)
                Me.descField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property Cmp_Clase() As String
            Get
                Return Me.cmp_ClaseField
            End Get
            Set(value As String)
                Me.cmp_ClaseField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.bfev1/")> _
    Public Class BFEResponse_CondicionIvaReceptor

        ''' <summary>
        ''' Maps to a wrapper element named BFEResultGet with one child per item. No XmlArrayItem
        ''' attribute is given, so each child element name defaults to the item type name,
        ''' ClsBFEResponse_CondicionIvaReceptor. A missing wrapper leaves Nothing, and an empty
        ''' wrapper gives a zero-length array, so callers must check for both before indexing.
        ''' </summary>
        Private bFEResultGetField() As ClsBFEResponse_CondicionIvaReceptor

        ''' <summary>
        ''' Nothing when the response had no error element. Check for Nothing before reading ErrCode
        ''' or ErrMsg to avoid a NullReferenceException.
        ''' </summary>
        Private bFEErrField As ClsBFEErr

        ''' <summary>
        ''' Filled independently of BFEResultGet and BFEErr, so a response can carry a result and
        ''' events together. Check for Nothing before use.
        ''' </summary>
        Private bFEEventsField As ClsBFEEvents

        Public Sub New()
            MyBase.New()
        End Sub

        ''' <remarks/>
        Public Property BFEResultGet() As ClsBFEResponse_CondicionIvaReceptor()
            Get
                Return Me.bFEResultGetField
            End Get
            Set(value As ClsBFEResponse_CondicionIvaReceptor())
                ' Stores the caller's array reference, not a copy. Later changes to that array
                ' show through this property, and through the XML if the object is serialized
                ' again.
                Me.bFEResultGetField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property BFEErr() As ClsBFEErr
            Get
                Return Me.bFEErrField
            End Get
            Set(value As ClsBFEErr)
                Me.bFEErrField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property BFEEvents() As ClsBFEEvents
            Get
                Return Me.bFEEventsField
            End Get
            Set(value As ClsBFEEvents)
                Me.bFEEventsField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.bfev1/")> _
    Public Class ClsBFEErr

        ''' <summary>
        ''' Defaults to 0 when the element is absent. Use the presence of the ClsBFEErr object, not
        ''' a zero code, to tell whether an error was reported.
        ''' </summary>
        Private errCodeField As Integer

        ''' <summary>
        ''' The message text is kept exactly as received, including any whitespace the XML carries.
        ''' </summary>
        Private errMsgField As String

        Public Sub New()
            MyBase.New()
        End Sub

        ''' <remarks/>
        Public Property ErrCode() As Integer
            Get
                Return Me.errCodeField
            End Get
            Set(value As Integer)
                Me.errCodeField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property ErrMsg() As String
            Get
                Return Me.errMsgField
            End Get
            Set(value As String)
                Me.errMsgField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.bfev1/")> _
    Public Class ClsBFEEvents

        ''' <summary>
        ''' Like ErrCode, an absent EventCode element leaves 0, so a zero value alone does not show
        ''' that the service sent a code.
        ''' </summary>
        Private eventCodeField As Integer

        Private eventMsgField As String

        Public Sub New()
            MyBase.New()
        End Sub

        ''' <remarks/>
        Public Property EventCode() As Integer
            Get
                Return Me.eventCodeField
            End Get
            Set(value As Integer)
                Me.eventCodeField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property EventMsg() As String
            Get
                Return Me.eventMsgField
            End Get
            Set(value As String)
                Me.eventMsgField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.bfev1/")> _
    Public Class Cotizacion

        Private monIdField As String

        ''' <summary>
        ''' XmlSerializer writes and reads this in invariant xsd:double form, so a rate of 1234.5
        ''' appears as 1234.5 whatever the machine's decimal separator is. As a binary Double, a
        ''' decimal such as 0.1 is held as the nearest binary value, so tiny rounding can show up
        ''' after arithmetic.
        ''' </summary>
        Private monCotizField As Double

        ''' <summary>
        ''' Kept as raw text with no date parsing here. Callers must parse it in whatever format the
        ''' service sends, and handle Nothing when the element is missing.
        ''' </summary>
        Private fchCotizField As String

        Public Sub New()
            MyBase.New()
        End Sub

        ''' <remarks/>
        Public Property MonId() As String
            Get
                Return Me.monIdField
            End Get
            Set(value As String)
                Me.monIdField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property MonCotiz() As Double
            Get
                Return Me.monCotizField
            End Get
            Set(value As Double)
                Me.monCotizField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property FchCotiz() As String
            Get
                Return Me.fchCotizField
            End Get
            Set(value As String)
                Me.fchCotizField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.bfev1/")> _
    Public Class BFEResponse_Cotizacion

        ''' <summary>
        ''' Unlike the other BFEResponse_ wrappers, this payload is one Cotizacion object, not an
        ''' array. It maps to a single element with no per-item children and is Nothing when that
        ''' element is absent.
        ''' </summary>
        Private bFEResultGetField As Cotizacion

        Private bFEErrField As ClsBFEErr

        Private bFEEventsField As ClsBFEEvents

        Public Sub New()
            MyBase.New()
        End Sub

        ''' <remarks/>
        Public Property BFEResultGet() As Cotizacion
            Get
                Return Me.bFEResultGetField
            End Get
            Set(value As Cotizacion)
                Me.bFEResultGetField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property BFEErr() As ClsBFEErr
            Get
                Return Me.bFEErrField
            End Get
            Set(value As ClsBFEErr)
                Me.bFEErrField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property BFEEvents() As ClsBFEEvents
            Get
                Return Me.bFEEventsField
            End Get
            Set(value As ClsBFEEvents)
                Me.bFEEventsField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.bfev1/")> _
    Public Class ClsBFEResponse_LastID

        ''' <summary>
        ''' Declared as Long, so an id above 2,147,483,647 (the Integer maximum) still deserializes.
        ''' Assigning it to an Integer variable would need an explicit conversion that can overflow.
        ''' </summary>
        Private idField As Long

        Public Sub New()
            MyBase.New()
        End Sub

        ''' <remarks/>
        Public Property Id() As Long
            Get
                Return Me.idField
            End Get
            Set(value As Long)
                Me.idField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.bfev1/")> _
    Public Class DummyResponse

        ''' <summary>
        ''' Each of these three status strings is copied from its element text as is. An absent
        ''' element leaves Nothing, so compare with care before treating a value as a status.
        ''' </summary>
        Private appServerField As String

        Private dbServerField As String

        Private authServerField As String

        Public Sub New()
            MyBase.New()
        End Sub

        ''' <remarks/>
        Public Property AppServer() As String
            Get
                Return Me.appServerField
            End Get
            Set(value As String)
                Me.appServerField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property DbServer() As String
            Get
                Return Me.dbServerField
            End Get
            Set(value As String)
                Me.dbServerField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property AuthServer() As String
            Get
                Return Me.authServerField
            End Get
            Set(value As String)
                Me.authServerField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.bfev1/")> _
    Public Class ClsBFE_LastCMP_Response

        ''' <summary>
        ''' A 64-bit number, so a value such as 3000000000 fits. It defaults to 0 when the element
        ''' is missing.
        ''' </summary>
        Private cbte_nroField As Long

        ''' <summary>
        ''' Held as text like the other date-like fields, so ordering by this value needs parsing
        ''' first. Comparing the strings only gives the right order when every value uses the same
        ''' fixed-width format.
        ''' </summary>
        Private cbte_fechaField As String

        Public Sub New()
            MyBase.New()
        End Sub

        ''' <remarks/>
        Public Property Cbte_nro() As Long
            Get
                Return Me.cbte_nroField
            End Get
            Set(value As Long)
                Me.cbte_nroField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property Cbte_fecha() As String
            Get
                Return Me.cbte_fechaField
            End Get
            Set(value As String)
                Me.cbte_fechaField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.bfev1/")> _
    Public Class ClsBFE_LastCMP

        ''' <summary>
        ''' Token, Sign and Cuit are repeated here instead of nesting a ClsBFEAuthRequest, so the
        ''' XML places them directly under this type's element. Filling this object means copying
        ''' the three values from wherever the auth data is kept.
        ''' </summary>
        Private tokenField As String

        Private signField As String

        Private cuitField As Long

        ''' <summary>
        ''' Integer range, so any value from -2,147,483,648 to 2,147,483,647 serializes as written.
        ''' No check keeps it within what the service accepts.
        ''' </summary>
        Private pto_ventaField As Integer

        ''' <summary>
        ''' A Short holds -32768 to 32767. Assigning 40000 from an Integer fails under Option
        ''' Strict, or overflows at run time, and deserializing "40000" throws instead of wrapping
        ''' around.
        ''' </summary>
        Private tipo_cbteField As Short

        Public Sub New()
            MyBase.New()
        End Sub

        ''' <remarks/>
        Public Property Token() As String
            Get
                Return Me.tokenField
            End Get
            Set(value As String)
                Me.tokenField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property Sign() As String
            Get
                Return Me.signField
            End Get
            Set(value As String)
                Me.signField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property Cuit() As Long
            Get
                Return Me.cuitField
            End Get
            Set(value As Long)
                Me.cuitField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property Pto_venta() As Integer
            Get
                Return Me.pto_ventaField
            End Get
            Set(value As Integer)
                Me.pto_ventaField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property Tipo_cbte() As Short
            Get
                Return Me.tipo_cbteField
            End Get
            Set(value As Short)
                Me.tipo_cbteField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.bfev1/")> _
    Public Class BFEResponse_Mon

        ''' <summary>
        ''' Same array envelope as the other wrappers, with ClsBFEResponse_Mon as the default item
        ''' element name. Nothing when the wrapper is missing.
        ''' </summary>
        Private bFEResultGetField() As ClsBFEResponse_Mon

        Private bFEErrField As ClsBFEErr

        Private bFEEventsField As ClsBFEEvents

        Public Sub New()
            MyBase.New()
        End Sub

        ''' <remarks/>
        Public Property BFEResultGet() As ClsBFEResponse_Mon()
            Get
                Return Me.bFEResultGetField
            End Get
            Set(value As ClsBFEResponse_Mon())
                Me.bFEResultGetField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property BFEErr() As ClsBFEErr
            Get
                Return Me.bFEErrField
            End Get
            Set(value As ClsBFEErr)
                Me.bFEErrField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property BFEEvents() As ClsBFEEvents
            Get
                Return Me.bFEEventsField
            End Get
            Set(value As ClsBFEEvents)
                Me.bFEEventsField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.bfev1/")> _
    Public Class BFEResponse_NCM

        ''' <summary>
        ''' Each child element defaults to the name ClsBFEResponse_NCM. An absent BFEResultGet
        ''' wrapper leaves Nothing instead of an empty array.
        ''' </summary>
        Private bFEResultGetField() As ClsBFEResponse_NCM

        Private bFEErrField As ClsBFEErr

        Private bFEEventsField As ClsBFEEvents

        Public Sub New()
            MyBase.New()
        End Sub

        ''' <remarks/>
        Public Property BFEResultGet() As ClsBFEResponse_NCM()
            Get
                Return Me.bFEResultGetField
            End Get
            Set(value As ClsBFEResponse_NCM())
                Me.bFEResultGetField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property BFEErr() As ClsBFEErr
            Get
                Return Me.bFEErrField
            End Get
            Set(value As ClsBFEErr)
                Me.bFEErrField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property BFEEvents() As ClsBFEEvents
            Get
                Return Me.bFEEventsField
            End Get
            Set(value As ClsBFEEvents)
                Me.bFEEventsField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.bfev1/")> _
    Public Class ClsBFEResponse_Tipo_Cbte

        ''' <summary>
        ''' Declared as Short, the same type as Tipo_cbte in ClsBFE_LastCMP, so an id taken from
        ''' this list can be assigned there without conversion or range loss.
        ''' </summary>
        Private cbte_IdField As Short

        Private cbte_DsField As String

        ''' <summary>
        ''' Stored as strings, so a date check against this range needs both ends parsed first.
        ''' Either end is Nothing when its element is absent, and that must be handled before
        ''' parsing.
        ''' </summary>
        Private cbte_vig_desdeField As String

        Private cbte_vig_hastaField As String

        Public Sub New()
            MyBase.New()
        End Sub

        ''' <remarks/>
        Public Property Cbte_Id() As Short
            Get
                Return Me.cbte_IdField
            End Get
            Set(value As Short)
                Me.cbte_IdField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property Cbte_Ds() As String
            Get
                Return Me.cbte_DsField
            End Get
            Set(value As String)
                Me.cbte_DsField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property Cbte_vig_desde() As String
            Get
                Return Me.cbte_vig_desdeField
            End Get
            Set(value As String)
                Me.cbte_vig_desdeField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property Cbte_vig_hasta() As String
            Get
                Return Me.cbte_vig_hastaField
            End Get
            Set(value As String)
                Me.cbte_vig_hastaField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.bfev1/")> _
    Public Class BFEResponse_Zon

        ''' <summary>
        ''' Default item element name is ClsBFEResponse_Zon. As with the other wrappers, check for
        ''' Nothing and for zero length before looping.
        ''' </summary>
        Private bFEResultGetField() As ClsBFEResponse_Zon

        Private bFEErrField As ClsBFEErr

        Private bFEEventsField As ClsBFEEvents

        Public Sub New()
            MyBase.New()
        End Sub

        ''' <remarks/>
        Public Property BFEResultGet() As ClsBFEResponse_Zon()
            Get
                Return Me.bFEResultGetField
            End Get
            Set(value As ClsBFEResponse_Zon())
                Me.bFEResultGetField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property BFEErr() As ClsBFEErr
            Get
                Return Me.bFEErrField
            End Get
            Set(value As ClsBFEErr)
                Me.bFEErrField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property BFEEvents() As ClsBFEEvents
            Get
                Return Me.bFEEventsField
            End Get
            Set(value As ClsBFEEvents)
                Me.bFEEventsField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.bfev1/")> _
    Public Class ClsBFEResponse_Opc

        ''' <summary>
        ''' Text, unlike the numeric Cbte_Id, so values with leading zeros or letters survive a
        ''' round trip unchanged. For example, "007" stays "007" instead of becoming 7.
        ''' </summary>
        Private opc_IdField As String

        Private opc_DsField As String

        ''' <summary>
        ''' Kept as text like Cbte_vig_desde and Cbte_vig_hasta, with the same need to parse and to
        ''' check for Nothing before comparing.
        ''' </summary>
        Private opc_vig_desdeField As String

        Private opc_vig_hastaField As String

        Public Sub New()
            MyBase.New()
        End Sub

        ''' <remarks/>
        Public Property Opc_Id() As String
            Get
                Return Me.opc_IdField
            End Get
            Set(value As String)
                Me.opc_IdField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property Opc_Ds() As String
            Get
                Return Me.opc_DsField
            End Get
            Set(value As String)
                Me.opc_DsField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property Opc_vig_desde() As String
            Get
                Return Me.opc_vig_desdeField
            End Get
            Set(value As String)
                Me.opc_vig_desdeField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property Opc_vig_hasta() As String
            Get
                Return Me.opc_vig_hastaField
            End Get
            Set(value As String)
                Me.opc_vig_hastaField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.bfev1/")> _
    Public Class BFEResponse_Opc

        ''' <summary>
        ''' Items map to child elements named ClsBFEResponse_Opc, each filling Opc_Id, Opc_Ds and
        ''' both validity strings from its own children.
        ''' </summary>
        Private bFEResultGetField() As ClsBFEResponse_Opc

        Private bFEErrField As ClsBFEErr

        Private bFEEventsField As ClsBFEEvents

        Public Sub New()
            MyBase.New()
        End Sub

        ''' <remarks/>
        Public Property BFEResultGet() As ClsBFEResponse_Opc()
            Get
                Return Me.bFEResultGetField
            End Get
            Set(value As ClsBFEResponse_Opc())
                Me.bFEResultGetField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property BFEErr() As ClsBFEErr
            Get
                Return Me.bFEErrField
            End Get
            Set(value As ClsBFEErr)
                Me.bFEErrField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property BFEEvents() As ClsBFEEvents
            Get
                Return Me.bFEEventsField
            End Get
            Set(value As ClsBFEEvents)
                Me.bFEEventsField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.bfev1/")> _
    Public Class BFEResponse_Tipo_IVA

        ''' <summary>
        ''' Default item element name is ClsBFEResponse_Tipo_IVA. A missing wrapper leaves Nothing,
        ''' and an empty one gives a zero-length array.
        ''' </summary>
        Private bFEResultGetField() As ClsBFEResponse_Tipo_IVA

        Private bFEErrField As ClsBFEErr

        Private bFEEventsField As ClsBFEEvents

        Public Sub New()
            MyBase.New()
        End Sub

        ''' <remarks/>
        Public Property BFEResultGet() As ClsBFEResponse_Tipo_IVA()
            Get
                Return Me.bFEResultGetField
            End Get
            Set(value As ClsBFEResponse_Tipo_IVA())
                Me.bFEResultGetField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property BFEErr() As ClsBFEErr
            Get
                Return Me.bFEErrField
            End Get
            Set(value As ClsBFEErr)
                Me.bFEErrField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property BFEEvents() As ClsBFEEvents
            Get
                Return Me.bFEEventsField
            End Get
            Set(value As ClsBFEEvents)
                Me.bFEEventsField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.bfev1/")> _
    Public Class BFEResponse_Tipo_doc

        ''' <summary>
        ''' Last of the array wrappers. The item name defaults to ClsBFEResponse_Tipo_doc, and
        ''' BFEErr and BFEEvents follow the same Nothing-when-absent rule as the rest.
        ''' </summary>
        Private bFEResultGetField() As ClsBFEResponse_Tipo_doc

        Private bFEErrField As ClsBFEErr

        Private bFEEventsField As ClsBFEEvents

        Public Sub New()
            MyBase.New()
        End Sub

        ''' <remarks/>
        Public Property BFEResultGet() As ClsBFEResponse_Tipo_doc()
            Get
                Return Me.bFEResultGetField
            End Get
            Set(value As ClsBFEResponse_Tipo_doc())
                Me.bFEResultGetField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property BFEErr() As ClsBFEErr
            Get
                Return Me.bFEErrField
            End Get
            Set(value As ClsBFEErr)
                Me.bFEErrField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property BFEEvents() As ClsBFEEvents
            Get
                Return Me.bFEEventsField
            End Get
            Set(value As ClsBFEEvents)
                Me.bFEEventsField = value
            End Set
        End Property
    End Class

End Namespace
