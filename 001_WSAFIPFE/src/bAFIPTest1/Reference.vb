' Plain data classes carry request and response bodies for a web service through XmlSerializer.
' Each class keeps private backing fields behind public read/write properties, and the serializer
' maps each property to an XML element of the same name in the namespace set by the class's
' XmlType attribute. Requests carry a token, a signature and a Long tax id. Responses share one
' shape: a wrapper pairs a result (one object or an array of rows) with an error block and an
' events block. Nothing here validates or converts values, so callers must fill requests fully and
' check each part of a response for Nothing.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace bAFIPTest1
    
    ''' <summary>
    ''' Authentication block sent with a call. Token, Sign and Cuit travel as elements of those
    ''' exact names. A string left unset stays Nothing and is omitted from the XML, but Cuit is a
    ''' value type and is always written, as 0 if never assigned.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.bfev1/")>  _
    Public Class ClsBFEAuthRequest
        
        ''' <summary>
        ''' Backing field for Token. The setter accepts empty strings and Nothing without any check,
        ''' so a missing credential only shows up in the service's reply.
        ''' </summary>
        Private tokenField As String
        
        Private signField As String
        
        ''' <summary>
        ''' Long rather than Integer, so values above 2,147,483,647 fit. On read, the element text
        ''' must parse as a 64-bit integer or deserialization fails.
        ''' </summary>
        Private cuitField As Long
        
        ''' <summary>
        ''' With no XmlElement attribute, the property name is the wire element name. Renaming this
        ''' or any other property here changes the XML the service sees.
        ''' </summary>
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
    End Class
    
    ''' <summary>
    ''' One row of a lookup list. The BFEResponse_CondicionIvaReceptor wrapper holds an array of
    ''' these rows, and each row keeps its values exactly as deserialized.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.bfev1/")>  _
    Public Class ClsBFEResponse_CondicionIvaReceptor
        
        ''' <summary>
        ''' An absent element leaves Id at its default 0, so a row with Id 0 cannot be told apart
        ''' from a row whose Id was missing.
        ''' </summary>
        Private idField As Integer
        
        Private descField As String
        
        Private cmp_ClaseField As String
        
        Public Property Id() As Integer
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
        
        Public Property Desc() As String
            Get
                Return Me.descField
            End Get
            Set
                Me.descField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Kept as raw text. Nothing here splits or interprets it, so any structure inside the
        ''' string is the caller's to parse.
        ''' </summary>
        Public Property Cmp_Clase() As String
            Get
                Return Me.cmp_ClaseField
            End Get
            Set
                Me.cmp_ClaseField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Response wrapper with result rows, error and events side by side. XmlSerializer reads
    ''' BFEResultGet as a container element with one child per row. If the container is absent, the
    ''' property stays Nothing rather than becoming an empty array. If the container is present but
    ''' empty, it yields a zero-length array. Callers therefore test for Nothing before looping.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.bfev1/")>  _
    Public Class BFEResponse_CondicionIvaReceptor
        
        Private bFEResultGetField() As ClsBFEResponse_CondicionIvaReceptor
        
        ''' <summary>
        ''' Nothing when the reply has no error element. When present, read ErrCode and ErrMsg
        ''' together, because either may be defaulted if its own element is missing.
        ''' </summary>
        Private bFEErrField As ClsBFEErr
        
        ''' <summary>
        ''' Kept separate from BFEErr, so events and result rows can both be set on the same reply.
        ''' Callers that only check for an error will not see them.
        ''' </summary>
        Private bFEEventsField As ClsBFEEvents
        
        Public Property BFEResultGet() As ClsBFEResponse_CondicionIvaReceptor()
            Get
                Return Me.bFEResultGetField
            End Get
            Set
                Me.bFEResultGetField = value
            End Set
        End Property
        
        Public Property BFEErr() As ClsBFEErr
            Get
                Return Me.bFEErrField
            End Get
            Set
                Me.bFEErrField = value
            End Set
        End Property
        
        Public Property BFEEvents() As ClsBFEEvents
            Get
                Return Me.bFEEventsField
            End Get
            Set
                Me.bFEEventsField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Error block shared by every wrapper in this namespace. It holds one code and one message, so
    ''' one instance carries at most one error.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.bfev1/")>  _
    Public Class ClsBFEErr
        
        ''' <summary>
        ''' Defaults to 0 both when the element is missing and when the service sends 0. Use BFEErr
        ''' being Nothing, not ErrCode = 0, to decide whether an error block arrived.
        ''' </summary>
        Private errCodeField As Integer
        
        Private errMsgField As String
        
        Public Property ErrCode() As Integer
            Get
                Return Me.errCodeField
            End Get
            Set
                Me.errCodeField = value
            End Set
        End Property
        
        Public Property ErrMsg() As String
            Get
                Return Me.errMsgField
            End Get
            Set
                Me.errMsgField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Same shape as ClsBFEErr but used for the events part of each wrapper. A wrapper holds a
    ''' single ClsBFEEvents, not a list.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.bfev1/")>  _
    Public Class ClsBFEEvents
        
        ''' <summary>
        ''' Defaults to 0 when absent, like ErrCode, so check the BFEEvents reference before
        ''' trusting this value.
        ''' </summary>
        Private eventCodeField As Integer
        
        Private eventMsgField As String
        
        Public Property EventCode() As Integer
            Get
                Return Me.eventCodeField
            End Get
            Set
                Me.eventCodeField = value
            End Set
        End Property
        
        Public Property EventMsg() As String
            Get
                Return Me.eventMsgField
            End Get
            Set
                Me.eventMsgField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One currency value with its identifier and a date string. BFEResponse_Cotizacion carries a
    ''' single instance as its result instead of an array.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.bfev1/")>  _
    Public Class Cotizacion
        
        ''' <summary>
        ''' Currency identifier stored as given. Comparisons against it are ordinary string
        ''' comparisons, so case and padding in the reply matter.
        ''' </summary>
        Private monIdField As String
        
        ''' <summary>
        ''' Stored as Double, so decimal text from the XML is parsed into binary floating point. A
        ''' value written as 0.1 is held as the nearest binary value rather than exactly, so round
        ''' before displaying or comparing for equality.
        ''' </summary>
        Private monCotizField As Double
        
        ''' <summary>
        ''' Kept as String, not DateTime. The serializer accepts any text here and applies no
        ''' culture or time-zone conversion, so parsing is left to the caller.
        ''' </summary>
        Private fchCotizField As String
        
        Public Property MonId() As String
            Get
                Return Me.monIdField
            End Get
            Set
                Me.monIdField = value
            End Set
        End Property
        
        Public Property MonCotiz() As Double
            Get
                Return Me.monCotizField
            End Get
            Set
                Me.monCotizField = value
            End Set
        End Property
        
        Public Property FchCotiz() As String
            Get
                Return Me.fchCotizField
            End Get
            Set
                Me.fchCotizField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Unlike the array-based wrappers, this result is one object. The XML has a single
    ''' BFEResultGet element whose children are MonId, MonCotiz and FchCotiz. If that element is
    ''' absent, the property is Nothing rather than an empty Cotizacion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.bfev1/")>  _
    Public Class BFEResponse_Cotizacion
        
        Private bFEResultGetField As Cotizacion
        
        Private bFEErrField As ClsBFEErr
        
        Private bFEEventsField As ClsBFEEvents
        
        Public Property BFEResultGet() As Cotizacion
            Get
                Return Me.bFEResultGetField
            End Get
            Set
                Me.bFEResultGetField = value
            End Set
        End Property
        
        Public Property BFEErr() As ClsBFEErr
            Get
                Return Me.bFEErrField
            End Get
            Set
                Me.bFEErrField = value
            End Set
        End Property
        
        Public Property BFEEvents() As ClsBFEEvents
            Get
                Return Me.bFEEventsField
            End Get
            Set
                Me.bFEEventsField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Holds a single Long. If the element is missing, Id reads 0, which a caller cannot tell apart
    ''' from a real 0.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.bfev1/")>  _
    Public Class ClsBFEResponse_LastID
        
        Private idField As Long
        
        Public Property Id() As Long
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Three status strings, one per server. It has no BFEErr or BFEEvents parts, so each value
    ''' either arrived as text or is Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.bfev1/")>  _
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
    ''' Number and date of one voucher returned by a query. Cbte_nro defaults to 0 when its element
    ''' is missing. A caller computing the next number as Cbte_nro + 1 would then get 1, so check
    ''' the reply's error and events before relying on it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.bfev1/")>  _
    Public Class ClsBFE_LastCMP_Response
        
        ''' <summary>
        ''' Long, so numbers beyond Integer's range deserialize without overflow. Text that is not
        ''' an integer makes deserialization fail.
        ''' </summary>
        Private cbte_nroField As Long
        
        ''' <summary>
        ''' Raw string. Its format is whatever the reply contains, and nothing here parses it.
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
    
    ''' <summary>
    ''' Request for the last-voucher query. It repeats Token, Sign and Cuit as flat properties
    ''' instead of embedding ClsBFEAuthRequest. Copying credentials from an auth object therefore
    ''' means assigning all three properties one by one, and any one left unset is omitted or sent
    ''' as 0.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.bfev1/")>  _
    Public Class ClsBFE_LastCMP
        
        Private tokenField As String
        
        Private signField As String
        
        Private cuitField As Long
        
        ''' <summary>
        ''' Integer, so it is always serialized. An unset value goes out as 0, not as a missing
        ''' element.
        ''' </summary>
        Private pto_ventaField As Integer
        
        ''' <summary>
        ''' Short, the same width as Cbte_Id in ClsBFEResponse_Tipo_Cbte, so an id taken from that
        ''' list can be assigned without conversion. The range is -32768 to 32767. With Option
        ''' Strict Off, an Integer assigned here narrows implicitly, and a value such as 40000
        ''' throws OverflowException at run time.
        ''' </summary>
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
        
        ''' <summary>
        ''' Because Tipo_cbte is a value type, it is always written to the XML, as 0 when never set.
        ''' </summary>
        Public Property Tipo_cbte() As Short
            Get
                Return Me.tipo_cbteField
            End Get
            Set
                Me.tipo_cbteField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Same three-part wrapper as the others, with rows of type ClsBFEResponse_Mon in BFEResultGet.
    ''' The same Nothing-versus-empty-array rule applies.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.bfev1/")>  _
    Public Class BFEResponse_Mon
        
        Private bFEResultGetField() As ClsBFEResponse_Mon
        
        Private bFEErrField As ClsBFEErr
        
        Private bFEEventsField As ClsBFEEvents
        
        Public Property BFEResultGet() As ClsBFEResponse_Mon()
            Get
                Return Me.bFEResultGetField
            End Get
            Set
                Me.bFEResultGetField = value
            End Set
        End Property
        
        Public Property BFEErr() As ClsBFEErr
            Get
                Return Me.bFEErrField
            End Get
            Set
                Me.bFEErrField = value
            End Set
        End Property
        
        Public Property BFEEvents() As ClsBFEEvents
            Get
                Return Me.bFEEventsField
            End Get
            Set
                Me.bFEEventsField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Three-part wrapper whose rows are ClsBFEResponse_NCM. Check BFEResultGet, BFEErr and
    ''' BFEEvents independently, since any of them can be Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.bfev1/")>  _
    Public Class BFEResponse_NCM
        
        Private bFEResultGetField() As ClsBFEResponse_NCM
        
        Private bFEErrField As ClsBFEErr
        
        Private bFEEventsField As ClsBFEEvents
        
        Public Property BFEResultGet() As ClsBFEResponse_NCM()
            Get
                Return Me.bFEResultGetField
            End Get
            Set
                Me.bFEResultGetField = value
            End Set
        End Property
        
        Public Property BFEErr() As ClsBFEErr
            Get
                Return Me.bFEErrField
            End Get
            Set
                Me.bFEErrField = value
            End Set
        End Property
        
        Public Property BFEEvents() As ClsBFEEvents
            Get
                Return Me.bFEEventsField
            End Get
            Set
                Me.bFEEventsField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One row of the voucher-type list, with a Short id, a description and two bound strings. The
    ''' id's type matches ClsBFE_LastCMP.Tipo_cbte, so it can be copied straight into a request.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.bfev1/")>  _
    Public Class ClsBFEResponse_Tipo_Cbte
        
        Private cbte_IdField As Short
        
        Private cbte_DsField As String
        
        ''' <summary>
        ''' Both bounds are raw strings with no parsing or comparison here. Deciding whether a row
        ''' applies on a given day requires the caller to parse them, and a missing bound comes back
        ''' as Nothing.
        ''' </summary>
        Private cbte_vig_desdeField As String
        
        Private cbte_vig_hastaField As String
        
        Public Property Cbte_Id() As Short
            Get
                Return Me.cbte_IdField
            End Get
            Set
                Me.cbte_IdField = value
            End Set
        End Property
        
        Public Property Cbte_Ds() As String
            Get
                Return Me.cbte_DsField
            End Get
            Set
                Me.cbte_DsField = value
            End Set
        End Property
        
        Public Property Cbte_vig_desde() As String
            Get
                Return Me.cbte_vig_desdeField
            End Get
            Set
                Me.cbte_vig_desdeField = value
            End Set
        End Property
        
        Public Property Cbte_vig_hasta() As String
            Get
                Return Me.cbte_vig_hastaField
            End Get
            Set
                Me.cbte_vig_hastaField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Three-part wrapper whose rows are ClsBFEResponse_Zon. It is deserialized the same way as the
    ''' other array wrappers.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.bfev1/")>  _
    Public Class BFEResponse_Zon
        
        Private bFEResultGetField() As ClsBFEResponse_Zon
        
        Private bFEErrField As ClsBFEErr
        
        Private bFEEventsField As ClsBFEEvents
        
        Public Property BFEResultGet() As ClsBFEResponse_Zon()
            Get
                Return Me.bFEResultGetField
            End Get
            Set
                Me.bFEResultGetField = value
            End Set
        End Property
        
        Public Property BFEErr() As ClsBFEErr
            Get
                Return Me.bFEErrField
            End Get
            Set
                Me.bFEErrField = value
            End Set
        End Property
        
        Public Property BFEEvents() As ClsBFEEvents
            Get
                Return Me.bFEEventsField
            End Get
            Set
                Me.bFEEventsField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One row of the options list, with the same four-part shape as ClsBFEResponse_Tipo_Cbte.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.bfev1/")>  _
    Public Class ClsBFEResponse_Opc
        
        ''' <summary>
        ''' A String rather than a number, unlike Cbte_Id. Leading zeros survive, and lookups
        ''' compare text, so "01" and "1" are different ids.
        ''' </summary>
        Private opc_IdField As String
        
        Private opc_DsField As String
        
        Private opc_vig_desdeField As String
        
        Private opc_vig_hastaField As String
        
        Public Property Opc_Id() As String
            Get
                Return Me.opc_IdField
            End Get
            Set
                Me.opc_IdField = value
            End Set
        End Property
        
        Public Property Opc_Ds() As String
            Get
                Return Me.opc_DsField
            End Get
            Set
                Me.opc_DsField = value
            End Set
        End Property
        
        Public Property Opc_vig_desde() As String
            Get
                Return Me.opc_vig_desdeField
            End Get
            Set
                Me.opc_vig_desdeField = value
            End Set
        End Property
        
        Public Property Opc_vig_hasta() As String
            Get
                Return Me.opc_vig_hastaField
            End Get
            Set
                Me.opc_vig_hastaField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Three-part wrapper holding an array of ClsBFEResponse_Opc rows. The rows' Opc_Id values must
    ''' be matched as strings.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.bfev1/")>  _
    Public Class BFEResponse_Opc
        
        Private bFEResultGetField() As ClsBFEResponse_Opc
        
        Private bFEErrField As ClsBFEErr
        
        Private bFEEventsField As ClsBFEEvents
        
        Public Property BFEResultGet() As ClsBFEResponse_Opc()
            Get
                Return Me.bFEResultGetField
            End Get
            Set
                Me.bFEResultGetField = value
            End Set
        End Property
        
        Public Property BFEErr() As ClsBFEErr
            Get
                Return Me.bFEErrField
            End Get
            Set
                Me.bFEErrField = value
            End Set
        End Property
        
        Public Property BFEEvents() As ClsBFEEvents
            Get
                Return Me.bFEEventsField
            End Get
            Set
                Me.bFEEventsField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Three-part wrapper whose rows are ClsBFEResponse_Tipo_IVA. An absent result element leaves
    ''' BFEResultGet as Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.bfev1/")>  _
    Public Class BFEResponse_Tipo_IVA
        
        Private bFEResultGetField() As ClsBFEResponse_Tipo_IVA
        
        Private bFEErrField As ClsBFEErr
        
        Private bFEEventsField As ClsBFEEvents
        
        Public Property BFEResultGet() As ClsBFEResponse_Tipo_IVA()
            Get
                Return Me.bFEResultGetField
            End Get
            Set
                Me.bFEResultGetField = value
            End Set
        End Property
        
        Public Property BFEErr() As ClsBFEErr
            Get
                Return Me.bFEErrField
            End Get
            Set
                Me.bFEErrField = value
            End Set
        End Property
        
        Public Property BFEEvents() As ClsBFEEvents
            Get
                Return Me.bFEEventsField
            End Get
            Set
                Me.bFEEventsField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Three-part wrapper whose rows are ClsBFEResponse_Tipo_doc. It follows the same rules as
    ''' every other array wrapper in this namespace, so an absent container is Nothing and an empty
    ''' one is a zero-length array.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gov.afip.dif.bfev1/")>  _
    Public Class BFEResponse_Tipo_doc
        
        Private bFEResultGetField() As ClsBFEResponse_Tipo_doc
        
        Private bFEErrField As ClsBFEErr
        
        Private bFEEventsField As ClsBFEEvents
        
        Public Property BFEResultGet() As ClsBFEResponse_Tipo_doc()
            Get
                Return Me.bFEResultGetField
            End Get
            Set
                Me.bFEResultGetField = value
            End Set
        End Property
        
        Public Property BFEErr() As ClsBFEErr
            Get
                Return Me.bFEErrField
            End Get
            Set
                Me.bFEErrField = value
            End Set
        End Property
        
        Public Property BFEEvents() As ClsBFEEvents
            Get
                Return Me.bFEEventsField
            End Get
            Set
                Me.bFEEventsField = value
            End Set
        End Property
    End Class
    
End Namespace
