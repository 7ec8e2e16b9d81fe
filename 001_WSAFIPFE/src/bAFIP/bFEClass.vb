' Defines plain data classes that XmlSerializer maps to and from the bFE service's XML messages.
' Request classes carry the Token, Sign and Cuit credentials plus lookup keys. Each response
' wrapper pairs a result (an array, or one object for BFEGetCMPResponse) with a ClsBFEErr and a
' ClsBFEEvents object. No class holds logic: every public read/write property is backed by a
' private field and becomes an XML element named after the property. XmlSerializer writes those
' elements in declaration order. So renaming, retyping or reordering a property changes the wire
' format on both the sending and the receiving side.
Namespace bAFIP

    ''' <summary>
    ''' These attributes repeat on every class here. XmlTypeAttribute places the type's elements in
    ''' the service namespace, so incoming elements in any other namespace are skipped and the
    ''' matching properties keep their defaults. DebuggerStepThrough makes the debugger step over
    ''' these one-line accessors. SerializableAttribute lets the private backing fields, not the
    ''' properties, take part in runtime serialization.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.bfe/")>
    Public Class ClsBFEAuthRequest

        ''' <summary>
        ''' Token and Sign are stored exactly as assigned, with no trimming or validation. A Nothing
        ''' value is left out of the serialized XML instead of being sent as an empty element.
        ''' </summary>
        Private tokenField As String

        Private signField As String

        ''' <summary>
        ''' Cuit is a Long value type, so XmlSerializer always writes it. An instance whose Cuit was
        ''' never set sends 0 instead of omitting the element.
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

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.bfe/")>
    Public Class ClsBFEResponse_LastID

        ''' <summary>
        ''' Defaults to 0, so a response with no Id element reads the same as one carrying an
        ''' explicit 0.
        ''' </summary>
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

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.bfe/")>
    Public Class ClsBFEErr

        ''' <summary>
        ''' ErrCode is an Integer, so a missing ErrCode element and a code of 0 both read as 0.
        ''' Whether the enclosing BFEErr reference is Nothing shows whether an error block arrived
        ''' at all.
        ''' </summary>
        Private errCodeField As Integer

        ''' <summary>
        ''' Nothing when the ErrMsg element is absent. Guard against Nothing before calling string
        ''' members on it.
        ''' </summary>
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

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.bfe/")>
    Public Class ClsBFEEvents

        ''' <summary>
        ''' Same shape as ClsBFEErr, but it is a separate type whose elements are named EventCode
        ''' and EventMsg, so an error block will not deserialize into it or the reverse.
        ''' </summary>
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

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.bfe/")>
    Public Class DummyResponse

        ''' <summary>
        ''' All three values are raw strings. Each is Nothing when its element is missing, and no
        ''' status interpretation or parsing happens here.
        ''' </summary>
        Private appServerField As String

        Private dbServerField As String

        Private authServerField As String

        Public Property AppServer() As String
            Get
                Return Me.appServerField
            End Get
            Set(ByVal value As String)
                Me.appServerField = value
            End Set
        End Property

        Public Property DbServer() As String
            Get
                Return Me.dbServerField
            End Get
            Set(ByVal value As String)
                Me.dbServerField = value
            End Set
        End Property

        Public Property AuthServer() As String
            Get
                Return Me.authServerField
            End Get
            Set(ByVal value As String)
                Me.authServerField = value
            End Set
        End Property

    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.bfe/")>
    Public Class ClsBFE_LastCMP_Response

        ''' <summary>
        ''' Long, so an absent Cbte_nro element reads as 0, the same as a real zero.
        ''' </summary>
        Private cbte_nroField As Long

        ''' <summary>
        ''' Kept as the raw text of the element, with no date parsing or format check. Any
        ''' conversion to a date falls to the code that reads it.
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

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.bfe/")>
    Public Class ClsBFE_LastCMP

        ''' <summary>
        ''' Repeats the three credential properties of ClsBFEAuthRequest as flat members instead of
        ''' nesting that class. As a result, Token, Sign and Cuit serialize as sibling elements
        ''' ahead of Pto_venta and Tipo_cbte.
        ''' </summary>
        Private tokenField As String

        Private signField As String

        Private cuitField As Long

        ''' <summary>
        ''' Integer, so point-of-sale numbers up to 2147483647 fit. An unset value is sent as 0.
        ''' </summary>
        Private pto_ventaField As Integer

        ''' <summary>
        ''' Short limits values to -32768 through 32767. A larger number in incoming XML makes
        ''' deserialization throw instead of truncating the value.
        ''' </summary>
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

        Public Property Pto_venta() As Integer
            Get
                Return Me.pto_ventaField
            End Get
            Set(ByVal value As Integer)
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

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.bfe/")>
    Public Class BFEResponse_Mon

        ''' <summary>
        ''' Nothing when the response has no BFEResultGet element, and a zero-length array when the
        ''' wrapper element is present but empty. Callers therefore need both checks before
        ''' indexing.
        ''' </summary>
        Private bFEResultGetField() As ClsBFEResponse_Mon

        ''' <summary>
        ''' Nothing unless the response includes an error block. Read BFEResultGet and this member
        ''' together, since either can be absent.
        ''' </summary>
        Private bFEErrField As ClsBFEErr

        Private bFEEventsField As ClsBFEEvents

        Public Property BFEResultGet() As ClsBFEResponse_Mon()
            Get
                Return Me.bFEResultGetField
            End Get
            Set(ByVal value As ClsBFEResponse_Mon())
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

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.bfe/")>
    Public Class BFEResponse_NCM

        ''' <summary>
        ''' Follows the same result, error and events layout as BFEResponse_Mon; only the array's
        ''' element type differs. The array is Nothing when the element is missing.
        ''' </summary>
        Private bFEResultGetField() As ClsBFEResponse_NCM

        Private bFEErrField As ClsBFEErr

        Private bFEEventsField As ClsBFEEvents

        Public Property BFEResultGet() As ClsBFEResponse_NCM()
            Get
                Return Me.bFEResultGetField
            End Get
            Set(ByVal value As ClsBFEResponse_NCM())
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

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.bfe/")>
    Public Class ClsBFEResponse_Tipo_Cbte

        ''' <summary>
        ''' Short, so identifiers above 32767 fail to deserialize. A missing Cbte_Id element reads
        ''' as 0.
        ''' </summary>
        Private cbte_IdField As Short

        Private cbte_DsField As String

        ''' <summary>
        ''' The validity bounds are plain strings, so comparing them orders them as text, not as
        ''' dates.
        ''' </summary>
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

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.bfe/")>
    Public Class BFEResponse_Zon

        ''' <summary>
        ''' The array stays Nothing when no results come back. Each item's layout is defined by
        ''' ClsBFEResponse_Zon.
        ''' </summary>
        Private bFEResultGetField() As ClsBFEResponse_Zon

        Private bFEErrField As ClsBFEErr

        Private bFEEventsField As ClsBFEEvents

        Public Property BFEResultGet() As ClsBFEResponse_Zon()
            Get
                Return Me.bFEResultGetField
            End Get
            Set(ByVal value As ClsBFEResponse_Zon())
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

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.bfe/")>
    Public Class BFEResponse_Tipo_IVA

        ''' <summary>
        ''' Same wrapper pattern with ClsBFEResponse_Tipo_IVA items. The error and events members
        ''' are independent of it and may be filled while this is Nothing.
        ''' </summary>
        Private bFEResultGetField() As ClsBFEResponse_Tipo_IVA

        Private bFEErrField As ClsBFEErr

        Private bFEEventsField As ClsBFEEvents

        Public Property BFEResultGet() As ClsBFEResponse_Tipo_IVA()
            Get
                Return Me.bFEResultGetField
            End Get
            Set(ByVal value As ClsBFEResponse_Tipo_IVA())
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

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.bfe/")>
    Public Class BFEResponse_Tipo_doc

        ''' <summary>
        ''' Same wrapper pattern with ClsBFEResponse_Tipo_doc items. Check it for Nothing before
        ''' looping, as with the other result arrays.
        ''' </summary>
        Private bFEResultGetField() As ClsBFEResponse_Tipo_doc

        Private bFEErrField As ClsBFEErr

        Private bFEEventsField As ClsBFEEvents

        Public Property BFEResultGet() As ClsBFEResponse_Tipo_doc()
            Get
                Return Me.bFEResultGetField
            End Get
            Set(ByVal value As ClsBFEResponse_Tipo_doc())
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

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.bfe/")>
    Public Class CbteAsoc

        ''' <summary>
        ''' Same three types as ClsBFEGetCMP. Because the XML type name comes from the class name,
        ''' the two classes are not interchangeable in a message.
        ''' </summary>
        Private tipo_cbteField As Short

        ''' <summary>
        ''' Named Punto_vta, unlike Pto_venta in ClsBFE_LastCMP, so the element names differ.
        ''' Copying between the two classes has to map the property by hand.
        ''' </summary>
        Private punto_vtaField As Integer

        ''' <summary>
        ''' Long, so an unset value is sent as 0 rather than left out.
        ''' </summary>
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

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.bfe/")>
    Public Class BFEGetCMPResponse

        ''' <summary>
        ''' Unlike the other response wrappers, this holds a single ClsBFEGetCMPR object, not an
        ''' array. It is Nothing when the response carries no result element.
        ''' </summary>
        Private bFEResultGetField As ClsBFEGetCMPR

        ''' <summary>
        ''' Filled only when the response includes an error block. A Nothing BFEResultGet together
        ''' with a non-Nothing BFEErr is the combination to expect when a lookup fails.
        ''' </summary>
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

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.bfe/")>
    Public Class ClsBFEGetCMP

        ''' <summary>
        ''' Together with Punto_vta and Cbte_nro, this identifies one voucher. Because all three are
        ''' value types, every one of them is always serialized, and unset ones go out as 0.
        ''' </summary>
        Private tipo_cbteField As Short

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

        ''' <summary>
        ''' A Long, like Cbte_nro in ClsBFE_LastCMP_Response. A number read from that response can
        ''' therefore be assigned here without conversion.
        ''' </summary>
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
