' Data-holder classes carry the XML payloads of one web service: XmlSerializer maps each public
' property to a child element inside types placed in the service's XML namespace. The response
' types nest. ConsultarRemitoImporteReturnType wraps a RemitoImporteType, which holds a ViajeType
' with its VehiculoType, a list of MercaderiaType, a DatosEmisionType and a list of
' ContingenciaType. Status, observation and error lists reuse CodigoDescripcionType and
' CodigoDescripcionStringType. Optional value-type elements are paired with an XmlIgnore Boolean
' ending in Specified, which the serializer reads to decide whether to write the element and sets
' when it reads one. The classes hold no logic, so their shape on the wire comes entirely from
' their attributes and property types.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace rcAFIPTest
    
    ''' <summary>
    ''' Serializable lets runtime serializers copy the private backing fields, Specified flags
    ''' included. DebuggerStepThrough makes the debugger step over these trivial accessors. XmlType
    ''' places the type in the service namespace, and because no TypeName is given, the XML type
    ''' name is the class name itself.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremcarne/RemCarneService/")>  _
    Public Class DummyResponseType
        
        ''' <summary>
        ''' A Nothing value here means XmlSerializer writes no dummyReturn element, because
        ''' XmlElement leaves IsNullable False and so no nil element is produced.
        ''' </summary>
        Private dummyReturnField As DummyReturnType
        
        ''' <summary>
        ''' Form Unqualified writes the child element with no namespace prefix even though the
        ''' enclosing type is namespaced. Changing it would make the serializer expect namespaced
        ''' children and silently skip unqualified ones when reading.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property dummyReturn() As DummyReturnType
            Get
                Return Me.dummyReturnField
            End Get
            Set
                Me.dummyReturnField = value
            End Set
        End Property
    End Class


    ''' <summary>
    ''' Three plain strings form the payload of the dummy call. A caller can inspect them to see
    ''' which back-end parts answered, without any business data being involved.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremcarne/RemCarneService/")>  _
    Public Class DummyReturnType

        ''' <summary>
        ''' All three string fields default to Nothing. A Nothing string is simply left out of the
        ''' XML, and an element missing from a response leaves the property as Nothing rather than
        ''' an empty string.
        ''' </summary>
        Private appserverField As String

        Private authserverField As String

        Private dbserverField As String

        ''' <summary>
        ''' Serialization order follows declaration order here. Moving this property below
        ''' authserver would change the element sequence written and expected.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>
        Public Property appserver() As String
            Get
                Return Me.appserverField
            End Get
            Set
                Me.appserverField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>
        Public Property authserver() As String
            Get
                Return Me.authserverField
            End Get
            Set
                Me.authserverField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>
        Public Property dbserver() As String
            Get
                Return Me.dbserverField
            End Get
            Set
                Me.dbserverField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' The class name starts in lower case and, with no TypeName in XmlType, that exact spelling
    ''' becomes the XML type name. Renaming the class therefore changes the schema type the
    ''' serializer uses.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremcarne/RemCarneService/")>  _
    Public Class consultarReceptoresValidosReturnType
        
        ''' <summary>
        ''' ResultadoSimpleType is used as it stands. It is a single element with no Specified
        ''' companion, so if it is a value type it is always written, even when left at its default.
        ''' </summary>
        Private resultadoField As ResultadoSimpleType
        
        ''' <summary>
        ''' This array is the item list of an XmlArray wrapper. A Nothing array writes no wrapper
        ''' element at all, while an empty array writes an empty wrapper.
        ''' </summary>
        Private arrayObservacionesField() As CodigoDescripcionType
        
        Private arrayErroresField() As CodigoDescripcionType
        
        ''' <summary>
        ''' Format errors use the String-coded variant, so codes that are not numbers can still be
        ''' read. Ordinary errors and observations use the Short-coded type instead.
        ''' </summary>
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property resultado() As ResultadoSimpleType
            Get
                Return Me.resultadoField
            End Get
            Set
                Me.resultadoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlArray names the wrapper element after the property, and XmlArrayItem names each entry
        ''' codigoDescripcion. IsNullable False means no nil entry is written for a Nothing item.
        ''' When reading, only children with the item name are collected, so a renamed item element
        ''' would leave the array empty.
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
        
        ''' <summary>
        ''' This uses the same wrapper and item shape as arrayObservaciones. Both arrays share the
        ''' item name codigoDescripcion and are told apart only by their wrapper element names.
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
        ''' Items here are named codigoDescripcionString and map to CodigoDescripcionStringType. A
        ''' codigoDescripcion child placed in this wrapper would not be matched.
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
    ''' This class is a numeric code with its text. It is shared by the observation and error arrays
    ''' of both return types and by the single evento element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremcarne/RemCarneService/")>  _
    Public Class CodigoDescripcionType
        
        ''' <summary>
        ''' Short bounds the code to -32768 through 32767. Reading a response whose codigo is
        ''' outside that range, or is not a whole number, makes XmlSerializer fail the whole
        ''' deserialization rather than just this field.
        ''' </summary>
        Private codigoField As Short
        
        Private descripcionField As String
        
        ''' <summary>
        ''' With no Specified companion, codigo is always written. An instance built without setting
        ''' it goes out as codigo 0.
        ''' </summary>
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
        Public Property descripcion() As String
            Get
                Return Me.descripcionField
            End Get
            Set
                Me.descripcionField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' This is the same shape as CodigoDescripcionType, but the code is kept as text. Any code
    ''' string survives a round trip unparsed, including leading zeros that a numeric type would
    ''' drop.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremcarne/RemCarneService/")>  _
    Public Class CodigoDescripcionStringType
        
        ''' <summary>
        ''' A Nothing codigo is omitted on write. An empty string is written as an empty element.
        ''' </summary>
        Private codigoField As String
        
        Private descripcionField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codigo() As String
            Get
                Return Me.codigoField
            End Get
            Set
                Me.codigoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property descripcion() As String
            Get
                Return Me.descripcionField
            End Get
            Set
                Me.descripcionField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' This class holds a single receiver identifier. It has no Specified flag, so a new instance
    ''' always serializes cuitReceptor, as 0 if it was never set.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremcarne/RemCarneService/")>  _
    Public Class ReceptoresType
        
        ''' <summary>
        ''' Long holds up to 9,223,372,036,854,775,807. An identifier of ten or more digits above
        ''' 2,147,483,647 would not fit in Integer, which is why a 64-bit field is used.
        ''' </summary>
        Private cuitReceptorField As Long
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitReceptor() As Long
            Get
                Return Me.cuitReceptorField
            End Get
            Set
                Me.cuitReceptorField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' This is the result of querying one remito. It carries an optional request id, the remito
    ''' itself, a QR payload, an event code, and the same three message arrays as the receptores
    ''' result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremcarne/RemCarneService/")>  _
    Public Class ConsultarRemitoImporteReturnType
        
        ''' <summary>
        ''' idReq is paired with idReqFieldSpecified. Setting idReq alone does not write it, and the
        ''' flag must also be True.
        ''' </summary>
        Private idReqField As Long
        
        ''' <summary>
        ''' XmlSerializer tracks presence through this flag by naming convention. When reading, it
        ''' is True only if an idReq element appeared, which lets a caller tell a real 0 from an
        ''' absent value.
        ''' </summary>
        Private idReqFieldSpecified As Boolean
        
        Private remitoField As RemitoImporteType
        
        ''' <summary>
        ''' The bytes travel as base64 text. Three bytes become four characters, and 4 bytes become
        ''' 8 characters with padding, so the XML is about a third larger than the raw data.
        ''' </summary>
        Private qrField() As Byte
        
        ''' <summary>
        ''' evento reuses the code and description pair as a single element rather than a list.
        ''' Nothing means no evento element is written.
        ''' </summary>
        Private eventoField As CodigoDescripcionType
        
        Private arrayObservacionesField() As CodigoDescripcionType
        
        Private arrayErroresField() As CodigoDescripcionType
        
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property idReq() As Long
            Get
                Return Me.idReqField
            End Get
            Set
                Me.idReqField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps this Boolean out of the XML itself. The serializer still finds it
        ''' because its name is the idReq property name followed by Specified, so renaming either
        ''' property breaks the pairing and idReq is then always written.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property idReqSpecified() As Boolean
            Get
                Return Me.idReqFieldSpecified
            End Get
            Set
                Me.idReqFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property remito() As RemitoImporteType
            Get
                Return Me.remitoField
            End Get
            Set
                Me.remitoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' DataType base64Binary tells XmlSerializer to encode the array as base64 text. A Nothing
        ''' array omits the element, and an empty array writes an empty one.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="base64Binary")>  _
        Public Property qr() As Byte()
            Get
                Return Me.qrField
            End Get
            Set
                Me.qrField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A missing evento element leaves this property Nothing after reading, so callers must
        ''' check for Nothing before reading codigo or descripcion.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property evento() As CodigoDescripcionType
            Get
                Return Me.eventoField
            End Get
            Set
                Me.eventoField = value
            End Set
        End Property
        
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
    End Class
    
    ''' <summary>
    ''' This class describes one remito in full. Most numeric fields are optional and carry
    ''' Specified flags, while tipoComprobante and tipoMovimiento have none and are always written.
    ''' Nested objects and arrays are optional by being Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremcarne/RemCarneService/")>  _
    Public Class RemitoImporteType
        
        ''' <summary>
        ''' Field order matters for the element sequence on the wire, which follows declaration
        ''' order. Inserting a new property between existing ones shifts where its element is
        ''' written and expected.
        ''' </summary>
        Private codRemitoField As Long
        
        ''' <summary>
        ''' Each FieldSpecified field backs the matching Specified property. Leaving it False
        ''' suppresses the value on write even if the value itself is non-zero. For example,
        ''' codRemito 123 with the flag False writes no codRemito element.
        ''' </summary>
        Private codRemitoFieldSpecified As Boolean
        
        ''' <summary>
        ''' There is no Specified companion, so tipoComprobante is always serialized. An unset
        ''' instance sends 0.
        ''' </summary>
        Private tipoComprobanteField As Short
        
        ''' <summary>
        ''' TipoMovimientoSimpleType is used as it stands and has no Specified flag, so the element
        ''' is written whenever the property's value is not Nothing.
        ''' </summary>
        Private tipoMovimientoField As TipoMovimientoSimpleType
        
        Private categoriaEmisorField As Short
        
        Private categoriaEmisorFieldSpecified As Boolean
        
        Private puntoEmisionField As Integer
        
        Private puntoEmisionFieldSpecified As Boolean
        
        Private cuitTitularMercaderiaField As Long
        
        Private cuitTitularMercaderiaFieldSpecified As Boolean
        
        Private cuitDepositarioField As Long
        
        Private cuitDepositarioFieldSpecified As Boolean
        
        Private tipoReceptorField As TipoReceptorSimpleType
        
        Private tipoReceptorFieldSpecified As Boolean
        
        Private categoriaReceptorField As Short
        
        Private categoriaReceptorFieldSpecified As Boolean
        
        Private cuitReceptorField As Long
        
        Private cuitReceptorFieldSpecified As Boolean
        
        Private codDomOrigenField As Integer
        
        Private codDomOrigenFieldSpecified As Boolean
        
        Private codDomDestinoField As Integer
        
        Private codDomDestinoFieldSpecified As Boolean
        
        ''' <summary>
        ''' viaje, datosEmision, and both arrays are reference types. Their optionality is expressed
        ''' by Nothing rather than by a Specified flag.
        ''' </summary>
        Private viajeField As ViajeType
        
        ''' <summary>
        ''' Entries are written under a wrapper named arrayMercaderias, with one mercaderia element
        ''' per item in array order.
        ''' </summary>
        Private arrayMercaderiasField() As MercaderiaType
        
        ''' <summary>
        ''' estado is kept as free text with no parsing. Any value the service returns is accepted
        ''' unchanged.
        ''' </summary>
        Private estadoField As String
        
        Private datosEmisionField As DatosEmisionType
        
        Private codRemRedestinadoField As Long
        
        Private codRemRedestinadoFieldSpecified As Boolean
        
        ''' <summary>
        ''' The contingency list uses the same wrapper and item pattern, with each item named
        ''' contingencia.
        ''' </summary>
        Private arrayContingenciasField() As ContingenciaType
        
        ''' <summary>
        ''' A string rather than Decimal means no numeric conversion happens on read or write. The
        ''' amount text is passed through exactly as given, and callers that need a number must
        ''' parse it themselves, with culture in mind.
        ''' </summary>
        Private importeCotField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codRemito() As Long
            Get
                Return Me.codRemitoField
            End Get
            Set
                Me.codRemitoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' After deserialization this is True only when a codRemito element was present. Before
        ''' serializing a new remito, set it to True together with codRemito.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property codRemitoSpecified() As Boolean
            Get
                Return Me.codRemitoFieldSpecified
            End Get
            Set
                Me.codRemitoFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' This is written even when 0, unlike the flagged fields around it.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoComprobante() As Short
            Get
                Return Me.tipoComprobanteField
            End Get
            Set
                Me.tipoComprobanteField = value
            End Set
        End Property
        
        ''' <summary>
        ''' With no Specified companion, a default value of this property is still written, not
        ''' skipped.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoMovimiento() As TipoMovimientoSimpleType
            Get
                Return Me.tipoMovimientoField
            End Get
            Set
                Me.tipoMovimientoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property categoriaEmisor() As Short
            Get
                Return Me.categoriaEmisorField
            End Get
            Set
                Me.categoriaEmisorField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property categoriaEmisorSpecified() As Boolean
            Get
                Return Me.categoriaEmisorFieldSpecified
            End Get
            Set
                Me.categoriaEmisorFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property puntoEmision() As Integer
            Get
                Return Me.puntoEmisionField
            End Get
            Set
                Me.puntoEmisionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property puntoEmisionSpecified() As Boolean
            Get
                Return Me.puntoEmisionFieldSpecified
            End Get
            Set
                Me.puntoEmisionFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitTitularMercaderia() As Long
            Get
                Return Me.cuitTitularMercaderiaField
            End Get
            Set
                Me.cuitTitularMercaderiaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cuitTitularMercaderiaSpecified() As Boolean
            Get
                Return Me.cuitTitularMercaderiaFieldSpecified
            End Get
            Set
                Me.cuitTitularMercaderiaFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitDepositario() As Long
            Get
                Return Me.cuitDepositarioField
            End Get
            Set
                Me.cuitDepositarioField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cuitDepositarioSpecified() As Boolean
            Get
                Return Me.cuitDepositarioFieldSpecified
            End Get
            Set
                Me.cuitDepositarioFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' tipoReceptor is a value of TipoReceptorSimpleType with a Specified flag. The element
        ''' appears only when tipoReceptorSpecified is True.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoReceptor() As TipoReceptorSimpleType
            Get
                Return Me.tipoReceptorField
            End Get
            Set
                Me.tipoReceptorField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property tipoReceptorSpecified() As Boolean
            Get
                Return Me.tipoReceptorFieldSpecified
            End Get
            Set
                Me.tipoReceptorFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property categoriaReceptor() As Short
            Get
                Return Me.categoriaReceptorField
            End Get
            Set
                Me.categoriaReceptorField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property categoriaReceptorSpecified() As Boolean
            Get
                Return Me.categoriaReceptorFieldSpecified
            End Get
            Set
                Me.categoriaReceptorFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitReceptor() As Long
            Get
                Return Me.cuitReceptorField
            End Get
            Set
                Me.cuitReceptorField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cuitReceptorSpecified() As Boolean
            Get
                Return Me.cuitReceptorFieldSpecified
            End Get
            Set
                Me.cuitReceptorFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' codDomOrigen and codDomDestino are Integer, so values read are limited to the 32-bit
        ''' range, unlike the Long identifiers above them.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codDomOrigen() As Integer
            Get
                Return Me.codDomOrigenField
            End Get
            Set
                Me.codDomOrigenField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property codDomOrigenSpecified() As Boolean
            Get
                Return Me.codDomOrigenFieldSpecified
            End Get
            Set
                Me.codDomOrigenFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codDomDestino() As Integer
            Get
                Return Me.codDomDestinoField
            End Get
            Set
                Me.codDomDestinoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property codDomDestinoSpecified() As Boolean
            Get
                Return Me.codDomDestinoFieldSpecified
            End Get
            Set
                Me.codDomDestinoFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Nothing omits the whole viaje element and everything nested in it.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property viaje() As ViajeType
            Get
                Return Me.viajeField
            End Get
            Set
                Me.viajeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' IsNullable False on the item means a Nothing entry in the array is not written as a nil
        ''' mercaderia element.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("mercaderia", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayMercaderias() As MercaderiaType()
            Get
                Return Me.arrayMercaderiasField
            End Get
            Set
                Me.arrayMercaderiasField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A Nothing estado writes no element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property estado() As String
            Get
                Return Me.estadoField
            End Get
            Set
                Me.estadoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' datosEmision groups the issue number, authorization code and the two dates. A missing
        ''' element leaves this property Nothing after reading.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property datosEmision() As DatosEmisionType
            Get
                Return Me.datosEmisionField
            End Get
            Set
                Me.datosEmisionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' codRemRedestinado follows the same pairing rule. Its value is written only when
        ''' codRemRedestinadoSpecified is True.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codRemRedestinado() As Long
            Get
                Return Me.codRemRedestinadoField
            End Get
            Set
                Me.codRemRedestinadoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property codRemRedestinadoSpecified() As Boolean
            Get
                Return Me.codRemRedestinadoFieldSpecified
            End Get
            Set
                Me.codRemRedestinadoFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' A Nothing array writes no arrayContingencias wrapper, while an array of length 0 writes
        ''' an empty one. Some receivers may treat those two cases differently.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("contingencia", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayContingencias() As ContingenciaType()
            Get
                Return Me.arrayContingenciasField
            End Get
            Set
                Me.arrayContingenciasField = value
            End Set
        End Property
        
        ''' <summary>
        ''' importeCot is the last element in declaration order, so it is written after
        ''' arrayContingencias.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property importeCot() As String
            Get
                Return Me.importeCotField
            End Get
            Set
                Me.importeCotField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' This class holds the trip details. The carrier id, start date, distance and vehicle have no
    ''' presence flags, and only the driver id is optional through cuitConductorSpecified.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremcarne/RemCarneService/")>  _
    Public Class ViajeType
        
        ''' <summary>
        ''' cuitTransportista is always written, and goes out as 0 when unset.
        ''' </summary>
        Private cuitTransportistaField As Long
        
        ''' <summary>
        ''' cuitConductor is only written when cuitConductorFieldSpecified is True.
        ''' </summary>
        Private cuitConductorField As Long
        
        Private cuitConductorFieldSpecified As Boolean
        
        ''' <summary>
        ''' A Date field defaults to Date.MinValue. Because it has no Specified flag, an unset value
        ''' is still serialized as that minimum day.
        ''' </summary>
        Private fechaInicioViajeField As Date
        
        ''' <summary>
        ''' Decimal avoids binary rounding. XmlSerializer writes it in invariant culture, with a dot
        ''' separator and no thousands grouping.
        ''' </summary>
        Private distanciaKmField As Decimal
        
        Private vehiculoField As VehiculoType
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitTransportista() As Long
            Get
                Return Me.cuitTransportistaField
            End Get
            Set
                Me.cuitTransportistaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitConductor() As Long
            Get
                Return Me.cuitConductorField
            End Get
            Set
                Me.cuitConductorField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cuitConductorSpecified() As Boolean
            Get
                Return Me.cuitConductorFieldSpecified
            End Get
            Set
                Me.cuitConductorFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' DataType date writes only the day part in yyyy-MM-dd form. Any time of day set on the
        ''' value is dropped on write, and a value read back has its time at midnight.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")>  _
        Public Property fechaInicioViaje() As Date
            Get
                Return Me.fechaInicioViajeField
            End Get
            Set
                Me.fechaInicioViajeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' distanciaKm is always written because it has no Specified companion.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property distanciaKm() As Decimal
            Get
                Return Me.distanciaKmField
            End Get
            Set
                Me.distanciaKmField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Nothing omits the vehiculo element. Both plate strings inside it are independently
        ''' optional.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property vehiculo() As VehiculoType
            Get
                Return Me.vehiculoField
            End Get
            Set
                Me.vehiculoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' This class holds two text identifiers for the vehicle and its trailer. Each is omitted from
    ''' the XML when Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremcarne/RemCarneService/")>  _
    Public Class VehiculoType
        
        ''' <summary>
        ''' Plain string fields mean no format or length check happens here. Whatever text is
        ''' assigned is sent as is.
        ''' </summary>
        Private dominioVehiculoField As String
        
        Private dominioAcopladoField As String
        
        ''' <summary>
        ''' dominioVehiculo is written before dominioAcoplado, following declaration order.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property dominioVehiculo() As String
            Get
                Return Me.dominioVehiculoField
            End Get
            Set
                Me.dominioVehiculoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property dominioAcoplado() As String
            Get
                Return Me.dominioAcopladoField
            End Get
            Set
                Me.dominioAcopladoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' This class is one goods line inside arrayMercaderias. orden and codTipoProd are always
    ''' present, while tropa and the four quantity fields each carry a Specified flag. The service
    ''' can therefore return quantities sent and received separately, with absent ones distinguished
    ''' from 0.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremcarne/RemCarneService/")>  _
    Public Class MercaderiaType
        
        ''' <summary>
        ''' orden is a non-optional Integer, written even when 0. Its value positions the line,
        ''' independently of where the item sits in the array.
        ''' </summary>
        Private ordenField As Integer
        
        ''' <summary>
        ''' codTipoProd is kept as text, so codes with letters or leading zeros are preserved.
        ''' </summary>
        Private codTipoProdField As String
        
        ''' <summary>
        ''' tropa is a Long with a presence flag. A line with no tropa must leave tropaSpecified
        ''' False, or a 0 tropa element is sent.
        ''' </summary>
        Private tropaField As Long
        
        Private tropaFieldSpecified As Boolean
        
        ''' <summary>
        ''' The quantity fields are Decimal, so fractional amounts such as 12.5 kilos are kept
        ''' exactly.
        ''' </summary>
        Private kilosField As Decimal
        
        Private kilosFieldSpecified As Boolean
        
        Private unidadesField As Decimal
        
        Private unidadesFieldSpecified As Boolean
        
        Private kilosRecField As Decimal
        
        Private kilosRecFieldSpecified As Boolean
        
        ''' <summary>
        ''' Each of the four quantity pairs works the same way. For example, a reply carrying
        ''' kilosRec but no unidadesRec yields kilosRecSpecified True and unidadesRecSpecified
        ''' False, with unidadesRec left at 0.
        ''' </summary>
        Private unidadesRecField As Decimal
        
        Private unidadesRecFieldSpecified As Boolean
        
        ''' <summary>
        ''' There is no Specified pair here, so orden is serialized on every line.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property orden() As Integer
            Get
                Return Me.ordenField
            End Get
            Set
                Me.ordenField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codTipoProd() As String
            Get
                Return Me.codTipoProdField
            End Get
            Set
                Me.codTipoProdField = value
            End Set
        End Property
        
        ''' <summary>
        ''' tropa is only written when tropaSpecified is True.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tropa() As Long
            Get
                Return Me.tropaField
            End Get
            Set
                Me.tropaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The name must stay the property name plus Specified for XmlSerializer to link it.
        ''' XmlIgnore stops the flag itself from being emitted.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property tropaSpecified() As Boolean
            Get
                Return Me.tropaFieldSpecified
            End Get
            Set
                Me.tropaFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' kilos is only written when kilosSpecified is True.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property kilos() As Decimal
            Get
                Return Me.kilosField
            End Get
            Set
                Me.kilosField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property kilosSpecified() As Boolean
            Get
                Return Me.kilosFieldSpecified
            End Get
            Set
                Me.kilosFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property unidades() As Decimal
            Get
                Return Me.unidadesField
            End Get
            Set
                Me.unidadesField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property unidadesSpecified() As Boolean
            Get
                Return Me.unidadesFieldSpecified
            End Get
            Set
                Me.unidadesFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' The Rec quantities sit after the original ones, so their elements follow kilos and
        ''' unidades in the output.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property kilosRec() As Decimal
            Get
                Return Me.kilosRecField
            End Get
            Set
                Me.kilosRecField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property kilosRecSpecified() As Boolean
            Get
                Return Me.kilosRecFieldSpecified
            End Get
            Set
                Me.kilosRecFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property unidadesRec() As Decimal
            Get
                Return Me.unidadesRecField
            End Get
            Set
                Me.unidadesRecField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property unidadesRecSpecified() As Boolean
            Get
                Return Me.unidadesRecFieldSpecified
            End Get
            Set
                Me.unidadesRecFieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' This class holds the issue data of a remito. All four fields have no Specified flags, so
    ''' every field is written whenever a DatosEmisionType instance is present.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremcarne/RemCarneService/")>  _
    Public Class DatosEmisionType
        
        ''' <summary>
        ''' nroRemito and codAutorizacion are Long values, written as 0 when unset.
        ''' </summary>
        Private nroRemitoField As Long
        
        Private codAutorizacionField As Long
        
        ''' <summary>
        ''' fechaEmision and fechaVencimiento default to Date.MinValue if never assigned, and are
        ''' still sent.
        ''' </summary>
        Private fechaEmisionField As Date
        
        Private fechaVencimientoField As Date
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nroRemito() As Long
            Get
                Return Me.nroRemitoField
            End Get
            Set
                Me.nroRemitoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codAutorizacion() As Long
            Get
                Return Me.codAutorizacionField
            End Get
            Set
                Me.codAutorizacionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' As in ViajeType, DataType date keeps only the day in yyyy-MM-dd form and drops any time
        ''' component.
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
        
        ''' <summary>
        ''' Nothing here compares fechaVencimiento with fechaEmision. Any ordering between the two
        ''' dates is left to the caller or the service.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")>  _
        Public Property fechaVencimiento() As Date
            Get
                Return Me.fechaVencimientoField
            End Get
            Set
                Me.fechaVencimientoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' This class is one contingency entry: a numeric type and a free-text note. Items appear under
    ''' the contingencia element name inside arrayContingencias.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremcarne/RemCarneService/")>  _
    Public Class ContingenciaType
        
        ''' <summary>
        ''' tipoContingencia is a Long with no Specified flag, so it is always written.
        ''' </summary>
        Private tipoContingenciaField As Long
        
        Private observacionField As String
        
        ''' <summary>
        ''' A new ContingenciaType left unset sends tipoContingencia 0 with no observacion element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoContingencia() As Long
            Get
                Return Me.tipoContingenciaField
            End Get
            Set
                Me.tipoContingenciaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A Nothing observacion omits the element, while an empty string writes an empty
        ''' observacion element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property observacion() As String
            Get
                Return Me.observacionField
            End Get
            Set
                Me.observacionField = value
            End Set
        End Property
    End Class

End Namespace
