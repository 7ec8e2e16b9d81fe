' Defines the XML data classes and the asynchronous completion arguments used by a web-service
' client for requests and replies about comprobantes. The data classes cover several request
' parts: associated comprobantes, other taxes, VAT subtotals, additional data, payment forms and
' the authentication values. They also cover the replies of the authorization and
' last-authorized-comprobante operations. Each data class is a plain holder of private fields
' behind public properties. XmlSerializer maps each property to an unqualified child element in
' the service namespace, and the ignored Boolean ...Specified properties decide whether an
' optional value-type element is written or was received. Each completion-argument class is filled
' once through its Friend constructor, and its Result property throws the call's error or
' cancellation before casting the first result to the reply type.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace turismo
    
    ''' <summary>
    ''' Holds three value-type fields with no ...Specified companions, so XmlSerializer always
    ''' writes all three elements, and an instance left unset sends 0 for each. Serializable also
    ''' permits runtime serialization of the class. DebuggerStepThrough makes the debugger step over
    ''' these accessors, and DesignerCategory "code" opens the class in the code view.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsct/CTService/")>  _
    Public Class ComprobanteAsociadoType
        
        ''' <summary>
        ''' Short holds -32768 to 32767. Under Option Strict Off, assigning a wider integer
        ''' compiles, but an out-of-range value such as 40000 throws OverflowException at run time.
        ''' </summary>
        Private codigoTipoComprobanteField As Short
        
        Private numeroPuntoVentaField As Short
        
        ''' <summary>
        ''' Long is 64-bit, so numbers up to 9,223,372,036,854,775,807 round-trip without loss or
        ''' overflow.
        ''' </summary>
        Private numeroComprobanteField As Long
        
        ''' <summary>
        ''' Form Unqualified writes this child element with no namespace, while the enclosing type
        ''' element keeps the namespace given in XmlType. Every element property in the file uses
        ''' the same setting, so all child names are matched unqualified on both write and read.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codigoTipoComprobante() As Short
            Get
                Return Me.codigoTipoComprobanteField
            End Get
            Set
                Me.codigoTipoComprobanteField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property numeroPuntoVenta() As Short
            Get
                Return Me.numeroPuntoVentaField
            End Get
            Set
                Me.numeroPuntoVentaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property numeroComprobante() As Long
            Get
                Return Me.numeroComprobanteField
            End Get
            Set
                Me.numeroComprobanteField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Only baseImponible is optional here: XmlSerializer writes it only when
    ''' baseImponibleSpecified is True. codigo and importe are always written, and descripcion is
    ''' left out when it is Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsct/CTService/")>  _
    Public Class OtroTributoType
        
        Private codigoField As Short
        
        Private descripcionField As String
        
        ''' <summary>
        ''' Assigning baseImponible alone does not send it. baseImponibleSpecified must also be set
        ''' to True, or the element is skipped and the value stays only in memory.
        ''' </summary>
        Private baseImponibleField As Decimal
        
        ''' <summary>
        ''' This backing flag is paired with baseImponible by the Specified naming rule. On
        ''' deserialization the serializer sets it True when the element is present, so a received 0
        ''' can be told apart from an absent element.
        ''' </summary>
        Private baseImponibleFieldSpecified As Boolean
        
        ''' <summary>
        ''' Decimal keeps base-10 amounts exact. For example, 0.1 plus 0.2 equals exactly 0.3 here,
        ''' which Double would not give.
        ''' </summary>
        Private importeField As Decimal
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codigo() As Short
            Get
                Return Me.codigoField
            End Get
            Set
                Me.codigoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' When descripcion is Nothing, XmlSerializer omits the element. An empty string instead
        ''' writes an empty element, so the two cases reach the receiver differently.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property descripcion() As String
            Get
                Return Me.descripcionField
            End Get
            Set
                Me.descripcionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property baseImponible() As Decimal
            Get
                Return Me.baseImponibleField
            End Get
            Set
                Me.baseImponibleField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps this flag from becoming its own element. Its name alone ties it to
        ''' baseImponible, so renaming either property breaks the pairing silently.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property baseImponibleSpecified() As Boolean
            Get
                Return Me.baseImponibleFieldSpecified
            End Get
            Set
                Me.baseImponibleFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property importe() As Decimal
            Get
                Return Me.importeField
            End Get
            Set
                Me.importeField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Pairs a Short code with a Decimal amount, and both elements are always written. A default
    ''' instance therefore sends codigo 0 and importe 0 rather than omitting anything.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsct/CTService/")>  _
    Public Class SubtotalIVAType
        
        Private codigoField As Short
        
        Private importeField As Decimal
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codigo() As Short
            Get
                Return Me.codigoField
            End Get
            Set
                Me.codigoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property importe() As Decimal
            Get
                Return Me.importeField
            End Get
            Set
                Me.importeField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Carries a Short t plus six string elements, c1 to c6. t is always written, and each c
    ''' element is written only when its string is not Nothing, so unused slots can be left unset.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsct/CTService/")>  _
    Public Class TipoDatoAdicionalType
        
        Private tField As Short
        
        ''' <summary>
        ''' c1Field through c6Field follow the same rules. This class checks no length, content or
        ''' order among them, so each value passes to the XML exactly as assigned.
        ''' </summary>
        Private c1Field As String
        
        Private c2Field As String
        
        Private c3Field As String
        
        Private c4Field As String
        
        Private c5Field As String
        
        Private c6Field As String
        
        ''' <summary>
        ''' t has no Specified flag, so a default instance serializes t as 0.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property t() As Short
            Get
                Return Me.tField
            End Get
            Set
                Me.tField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property c1() As String
            Get
                Return Me.c1Field
            End Get
            Set
                Me.c1Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property c2() As String
            Get
                Return Me.c2Field
            End Get
            Set
                Me.c2Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property c3() As String
            Get
                Return Me.c3Field
            End Get
            Set
                Me.c3Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property c4() As String
            Get
                Return Me.c4Field
            End Get
            Set
                Me.c4Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property c5() As String
            Get
                Return Me.c5Field
            End Get
            Set
                Me.c5Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property c6() As String
            Get
                Return Me.c6Field
            End Get
            Set
                Me.c6Field = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Only codigo is unconditionally written among the value-type members. tipoTarjeta,
    ''' numeroTarjeta, tipoCuenta and numeroCuenta each need their Specified flag set to True to
    ''' appear, and swiftCode is written when not Nothing. Nothing in this class stops card and
    ''' account members from being set together.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsct/CTService/")>  _
    Public Class FormaPagoType
        
        Private codigoField As Short
        
        Private tipoTarjetaField As Short
        
        ''' <summary>
        ''' This flag must be True for tipoTarjeta to be serialized. After a read, it is True only
        ''' if the element was present.
        ''' </summary>
        Private tipoTarjetaFieldSpecified As Boolean
        
        ''' <summary>
        ''' Long covers card numbers of up to 19 digits. A leading zero cannot be kept in a numeric
        ''' field, because 0123 is stored and sent as 123.
        ''' </summary>
        Private numeroTarjetaField As Long
        
        Private numeroTarjetaFieldSpecified As Boolean
        
        Private swiftCodeField As String
        
        Private tipoCuentaField As Short
        
        Private tipoCuentaFieldSpecified As Boolean
        
        ''' <summary>
        ''' Decimal, unlike Long, accepts integer values of up to 28 digits. For example, a 22-digit
        ''' number overflows Long's 19-digit range but fits in Decimal.
        ''' </summary>
        Private numeroCuentaField As Decimal
        
        Private numeroCuentaFieldSpecified As Boolean
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codigo() As Short
            Get
                Return Me.codigoField
            End Get
            Set
                Me.codigoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoTarjeta() As Short
            Get
                Return Me.tipoTarjetaField
            End Get
            Set
                Me.tipoTarjetaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' This flag pairs with tipoTarjeta by name. Leaving it False drops the element, even if
        ''' tipoTarjeta holds a nonzero value.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property tipoTarjetaSpecified() As Boolean
            Get
                Return Me.tipoTarjetaFieldSpecified
            End Get
            Set
                Me.tipoTarjetaFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property numeroTarjeta() As Long
            Get
                Return Me.numeroTarjetaField
            End Get
            Set
                Me.numeroTarjetaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' This flag pairs with numeroTarjeta. It must be set alongside the number, or the card
        ''' number is not written.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property numeroTarjetaSpecified() As Boolean
            Get
                Return Me.numeroTarjetaFieldSpecified
            End Get
            Set
                Me.numeroTarjetaFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' This string has no Specified flag. It is omitted when Nothing and written as an empty
        ''' element when empty.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property swiftCode() As String
            Get
                Return Me.swiftCodeField
            End Get
            Set
                Me.swiftCodeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoCuenta() As Short
            Get
                Return Me.tipoCuentaField
            End Get
            Set
                Me.tipoCuentaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' This flag pairs with tipoCuenta. Both tipoCuentaSpecified and numeroCuentaSpecified are
        ''' separate, so setting one flag does not send the other value.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property tipoCuentaSpecified() As Boolean
            Get
                Return Me.tipoCuentaFieldSpecified
            End Get
            Set
                Me.tipoCuentaFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property numeroCuenta() As Decimal
            Get
                Return Me.numeroCuentaField
            End Get
            Set
                Me.numeroCuentaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' This flag pairs with numeroCuenta. After a read, it is False when the reply carried no
        ''' numeroCuenta element, and numeroCuenta then stays 0.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property numeroCuentaSpecified() As Boolean
            Get
                Return Me.numeroCuentaFieldSpecified
            End Get
            Set
                Me.numeroCuentaFieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' After deserialization, numeroComprobanteSpecified and fechaEmisionSpecified are True only
    ''' when those elements came back. Readers should test them before trusting numeroComprobante or
    ''' fechaEmision, which otherwise stay at 0 and Date.MinValue.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsct/CTService/")>  _
    Public Class ConsultarUltimoComprobanteAutorizadoReturnType
        
        Private numeroComprobanteField As Long
        
        Private numeroComprobanteFieldSpecified As Boolean
        
        Private fechaEmisionField As Date
        
        Private fechaEmisionFieldSpecified As Boolean
        
        ''' <summary>
        ''' This field is Nothing when the reply has no arrayErrores wrapper, and zero-length when
        ''' the wrapper is present but empty. Callers must test for Nothing before looping.
        ''' </summary>
        Private arrayErroresField() As CodigoDescripcionType
        
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property numeroComprobante() As Long
            Get
                Return Me.numeroComprobanteField
            End Get
            Set
                Me.numeroComprobanteField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property numeroComprobanteSpecified() As Boolean
            Get
                Return Me.numeroComprobanteFieldSpecified
            End Get
            Set
                Me.numeroComprobanteFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' DataType "date" maps to xs:date, so only the calendar day travels. Time of day is
        ''' dropped when writing and is midnight after reading.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")>  _
        Public Property fechaEmision() As Date
            Get
                Return Me.fechaEmisionField
            End Get
            Set
                Me.fechaEmisionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property fechaEmisionSpecified() As Boolean
            Get
                Return Me.fechaEmisionFieldSpecified
            End Get
            Set
                Me.fechaEmisionFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlArray makes arrayErrores a wrapper element whose children are each named
        ''' codigoDescripcion. IsNullable False means Nothing entries in the array are skipped
        ''' rather than written as nil elements.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayErrores() As CodigoDescripcionType()
            Get
                Return Me.arrayErroresField
            End Get
            Set
                Me.arrayErroresField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Format errors use their own item name, codigoDescripcionString, and item type, so the
        ''' reply's two error lists deserialize into separate arrays.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcionString", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayErroresFormato() As CodigoDescripcionStringType()
            Get
                Return Me.arrayErroresFormatoField
            End Get
            Set
                Me.arrayErroresFormatoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Every member is a value type with no Specified flag. All seven elements are always written,
    ''' and any element missing from a reply reads as 0 or Date.MinValue rather than Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsct/CTService/")>  _
    Public Class ComprobanteResponseType
        
        Private cuitField As Long
        
        Private codigoTipoComprobanteField As Short
        
        Private numeroPuntoVentaField As Short
        
        Private numeroComprobanteField As Long
        
        Private fechaEmisionField As Date
        
        ''' <summary>
        ''' The backing field starts with a lowercase c, but the property is named CAE.
        ''' XmlSerializer takes the element name from the property, so the element is written and
        ''' read as CAE.
        ''' </summary>
        Private cAEField As Long
        
        Private fechaVencimientoCAEField As Date
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuit() As Long
            Get
                Return Me.cuitField
            End Get
            Set
                Me.cuitField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codigoTipoComprobante() As Short
            Get
                Return Me.codigoTipoComprobanteField
            End Get
            Set
                Me.codigoTipoComprobanteField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property numeroPuntoVenta() As Short
            Get
                Return Me.numeroPuntoVentaField
            End Get
            Set
                Me.numeroPuntoVentaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property numeroComprobante() As Long
            Get
                Return Me.numeroComprobanteField
            End Get
            Set
                Me.numeroComprobanteField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")>  _
        Public Property fechaEmision() As Date
            Get
                Return Me.fechaEmisionField
            End Get
            Set
                Me.fechaEmisionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property CAE() As Long
            Get
                Return Me.cAEField
            End Get
            Set
                Me.cAEField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Like fechaEmision, this property is xs:date. Only the day is kept, so comparisons
        ''' against a DateTime with a time part need the time removed first.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")>  _
        Public Property fechaVencimientoCAE() As Date
            Get
                Return Me.fechaVencimientoCAEField
            End Get
            Set
                Me.fechaVencimientoCAEField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Wraps the reply of the authorization operation. comprobanteResponse is Nothing when its
    ''' element is absent, and each of the three arrays is Nothing when its wrapper is absent.
    ''' Callers must check all of them before dereferencing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsct/CTService/")>  _
    Public Class AutorizarComprobanteReturnType
        
        Private comprobanteResponseField As ComprobanteResponseType
        
        Private arrayObservacionesField() As CodigoDescripcionType
        
        Private arrayErroresField() As CodigoDescripcionType
        
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
        Private resultadoField As ResultadoSimpleType
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property comprobanteResponse() As ComprobanteResponseType
            Get
                Return Me.comprobanteResponseField
            End Get
            Set
                Me.comprobanteResponseField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Observations and errors share the item name codigoDescripcion and the item type. Only
        ''' the wrapper element name, arrayObservaciones or arrayErrores, keeps the two lists apart.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayObservaciones() As CodigoDescripcionType()
            Get
                Return Me.arrayObservacionesField
            End Get
            Set
                Me.arrayObservacionesField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayErrores() As CodigoDescripcionType()
            Get
                Return Me.arrayErroresField
            End Get
            Set
                Me.arrayErroresField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcionString", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayErroresFormato() As CodigoDescripcionStringType()
            Get
                Return Me.arrayErroresFormatoField
            End Get
            Set
                Me.arrayErroresFormatoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' resultado has no Specified companion in this class, so its presence follows the
        ''' serializer's default handling for its type.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property resultado() As ResultadoSimpleType
            Get
                Return Me.resultadoField
            End Get
            Set
                Me.resultadoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Holds the authentication values sent with a call: the token and sign strings and the
    ''' cuitRepresentada number. A Nothing token or sign leaves that element out, while
    ''' cuitRepresentada is always written, as 0 if never set.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsct/CTService/")>  _
    Public Class AuthRequestType
        
        ''' <summary>
        ''' token and sign are stored exactly as assigned, with no trimming, validation or expiry
        ''' check in this class.
        ''' </summary>
        Private tokenField As String
        
        Private signField As String
        
        ''' <summary>
        ''' Long holds numbers longer than Integer's ten-digit limit of 2,147,483,647.
        ''' </summary>
        Private cuitRepresentadaField As Long
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property token() As String
            Get
                Return Me.tokenField
            End Get
            Set
                Me.tokenField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property sign() As String
            Get
                Return Me.signField
            End Get
            Set
                Me.signField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitRepresentada() As Long
            Get
                Return Me.cuitRepresentadaField
            End Get
            Set
                Me.cuitRepresentadaField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Provides completion arguments for the asynchronous dummy operation. The Friend constructor
    ''' allows only code in this assembly to build one, passing the results array, any exception,
    ''' the cancel flag and the caller's user state.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class dummyCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' results(0) holds the operation's return value. Assigning the array keeps a reference to
        ''' the caller's array rather than a copy.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base constructor stores exception, cancelled and userState. These back the
            ' Error, Cancelled and UserState properties, which RaiseExceptionIfNecessary reads.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As DummyResponseType
            Get
                ' This call must run before the cast. A failed call throws
                ' TargetInvocationException wrapping Error, and a cancelled call throws
                ' InvalidOperationException, so results is never read in either case.
                Me.RaiseExceptionIfNecessary
                ' CType from Object to a class returns Nothing for a Nothing element and throws
                ' InvalidCastException for an element of another type. A Nothing or empty results
                ' array fails at the index instead.
                Return CType(Me.results(0),DummyResponseType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Follows the same completion pattern for the authorization operation. Handlers should read
    ''' Error and Cancelled first, because Result throws in either case.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class autorizarComprobanteCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As AutorizarComprobanteReturnType
            Get
                Me.RaiseExceptionIfNecessary
                ' A successful call can still carry service errors inside the returned object.
                ' Result returning normally only means the call itself completed.
                Return CType(Me.results(0),AutorizarComprobanteReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Provides completion arguments for the last-authorized-comprobante query. The Specified flags
    ''' on the returned object still need checking after Result succeeds.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarUltimoComprobanteAutorizadoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ConsultarUltimoComprobanteAutorizadoReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ConsultarUltimoComprobanteAutorizadoReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Provides completion arguments for consultarComprobanteTipoPVentaNro. Result casts the first
    ''' result to ConsultarComprobanteReturnType after the error and cancellation checks.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarComprobanteTipoPVentaNroCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ConsultarComprobanteReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ConsultarComprobanteReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Provides completion arguments for consultarPuntosVenta. The constructor, the stored results
    ''' and the throwing Result getter work exactly as in the classes above.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarPuntosVentaCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ConsultarPuntosVentaReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ConsultarPuntosVentaReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Provides completion arguments for consultarTiposComprobantes. Reading Result on a cancelled
    ''' call throws, so cancellation must be tested through Cancelled.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarTiposComprobantesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ConsultarTiposComprobantesReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ConsultarTiposComprobantesReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Provides completion arguments for consultarMonedas. Result returns results(0) cast to
    ''' ConsultarMonedasReturnType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarMonedasCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ConsultarMonedasReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ConsultarMonedasReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Provides completion arguments for consultarCotizacion. userState is passed through
    ''' unchanged, which lets a handler match the completion to the call that started it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarCotizacionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ConsultarCotizacionReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ConsultarCotizacionReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Provides completion arguments for consultarTiposDocumento. Result throws for a failed or
    ''' cancelled call instead of returning Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarTiposDocumentoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ConsultarTiposDocumentoReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ConsultarTiposDocumentoReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Provides completion arguments for consultarPaises, with the same single-result cast as the
    ''' other classes here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarPaisesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ConsultarPaisesReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ConsultarPaisesReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Provides completion arguments for consultarCUITsPaises. Its Result type name differs in case
    ''' from the event name, with Cuit instead of CUITs.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarCUITsPaisesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ConsultarCuitPaisesReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ConsultarCuitPaisesReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Provides completion arguments for consultarTiposIVA. Result reads only the first element of
    ''' results and ignores any further entries.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarTiposIVACompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ConsultarTiposIVAReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ConsultarTiposIVAReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Provides completion arguments for consultarTiposDatosAdicionales. Result casts to
    ''' ConsultarTiposDatosAdicionalesReturnType after the shared checks.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarTiposDatosAdicionalesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ConsultarTiposDatosAdicionalesReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ConsultarTiposDatosAdicionalesReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Provides completion arguments for consultarTiposTributo. Any object of another type placed
    ''' at index 0 makes Result throw InvalidCastException.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarTiposTributoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ConsultarTiposTributoReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ConsultarTiposTributoReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Provides completion arguments for consultarCondicionesIVA. The arguments are built once and
    ''' read-only afterwards, because results has no setter.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarCondicionesIVACompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ConsultarCondicionesIVAReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ConsultarCondicionesIVAReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Provides completion arguments for consultarNovedades. Error and cancellation surface only
    ''' when Result is read, not when the object is created.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarNovedadesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ConsultarNovedadesReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ConsultarNovedadesReturnType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Provides completion arguments for consultarFormasPago. This is the last class in the set and
    ''' follows the same constructor and Result pattern as the others.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class consultarFormasPagoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As ConsultarFormasPagoReturnType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ConsultarFormasPagoReturnType)
            End Get
        End Property
    End Class
    
End Namespace
