' Plain data classes that XmlSerializer maps to and from the XML of a remito web service: two
' reply shapes, the remito record they carry, and the nested parties and trip data under it. Each
' class only stores values in private fields behind public properties. The attributes decide
' element names, namespaces, array wrapping and which optional values appear. Data flows one way
' on reading: ConsultarRemitoReturnType holds a RemitoOutputType, which holds a RemitoBaseType,
' which holds DepositarioType, ReceptorComplexType and ViajeType. The receptor and transportista
' types pick their concrete child from the XML element name. Option Strict Off allows implicit
' narrowing conversions in this file, while Option Explicit On still demands declared variables.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace rhAFIPTest
    
    ''' <summary>
    ''' Reply shape carrying a code/description list plus two error lists. The serializer reads and
    ''' writes it only through its public properties. Its element name comes from the property that
    ''' holds it, and its type lives in the service namespace given here. DebuggerStepThrough makes
    ''' the debugger skip the trivial accessors. DesignerCategory("code") keeps the IDE from opening
    ''' the class in a component designer. Serializable lets runtime serializers that require that
    ''' attribute accept it, but it has no effect on the XML.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremharina/RemHarinaService/")>  _
    Public Class ConsultarCodigoDescripcionReturnType
        
        ''' <summary>
        ''' The three backing arrays stay Nothing until a setter or the deserializer fills them. An
        ''' absent wrapper element leaves Nothing, while a present but empty wrapper yields a
        ''' zero-length array, so callers must handle both.
        ''' </summary>
        Private arrayCodigoDescripcionField() As CodigoDescripcionType
        
        ''' <summary>
        ''' Format errors use CodigoDescripcionStringType rather than CodigoDescripcionType. The two
        ''' error lists therefore cannot be merged without converting one item type into the other.
        ''' </summary>
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
        Private arrayErroresField() As CodigoDescripcionType
        
        ''' <summary>
        ''' XmlArray writes a wrapper element named after the property, with one unqualified
        ''' codigoDescripcion child per entry. IsNullable false means a Nothing entry is skipped
        ''' rather than written as xsi:nil. For example, a three-slot array with one Nothing
        ''' serializes as two children.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayCodigoDescripcion() As CodigoDescripcionType()
            Get
                Return Me.arrayCodigoDescripcionField
            End Get
            Set
                Me.arrayCodigoDescripcionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same wrapper-and-items layout as arrayCodigoDescripcion, but each child is named
        ''' codigoDescripcionString. Renaming the item would stop the serializer from recognising
        ''' the service's elements, and the array would come back empty.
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
        
        ''' <summary>
        ''' Uses the same item name as arrayCodigoDescripcion. The two are told apart only by their
        ''' wrapper element names, arrayErrores versus arrayCodigoDescripcion.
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
    End Class
    
    ''' <summary>
    ''' Reply shape for a remito query: the remito itself, one event, and three lists of
    ''' observations and errors. The serializer writes the members in the order they are declared
    ''' here. Reordering the properties therefore reorders the XML elements.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremharina/RemHarinaService/")>  _
    Public Class ConsultarRemitoReturnType
        
        ''' <summary>
        ''' Holds the whole remito record. It remains Nothing when the reply has no remitoOutput
        ''' element, for example when only errors come back, so check it before reading nested
        ''' members.
        ''' </summary>
        Private remitoOutputField As RemitoOutputType
        
        ''' <summary>
        ''' A single code/description pair rather than a list. It is written as one element named
        ''' evento, or omitted when Nothing.
        ''' </summary>
        Private eventoField As CodigoDescripcionType
        
        ''' <summary>
        ''' Observations and errors share the CodigoDescripcionType item type, while format errors
        ''' use the string variant. This matches the split in ConsultarCodigoDescripcionReturnType.
        ''' </summary>
        Private arrayObservacionesField() As CodigoDescripcionType
        
        Private arrayErroresField() As CodigoDescripcionType
        
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
        ''' <summary>
        ''' Form Unqualified makes the child element carry no namespace, even though the type is
        ''' bound to the service namespace. Changing the form would make incoming elements fail to
        ''' match, and the property would stay Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property remitoOutput() As RemitoOutputType
            Get
                Return Me.remitoOutputField
            End Get
            Set
                Me.remitoOutputField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A null value means no evento element is written. On reading, a missing element leaves
        ''' this Nothing rather than an empty object.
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
        
        ''' <summary>
        ''' Wrapper named arrayObservaciones with codigoDescripcion children. Null entries are
        ''' dropped on writing because IsNullable is false.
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
        ''' Same item element name as arrayObservaciones. Only the wrapper name routes incoming
        ''' items into this list instead of the observations list.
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
        ''' Items are named codigoDescripcionString and typed CodigoDescripcionStringType. They
        ''' differ from the other two lists in this class, which use codigoDescripcion items.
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
    ''' The remito as returned by the service. It holds identifiers, the nested remito body,
    ''' authorisation data, status text, a binary qr payload, two lists, and two dates. Value-type
    ''' members that may be absent are paired with a Boolean ...Specified flag, while the rest are
    ''' always present in written XML.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremharina/RemHarinaService/")>  _
    Public Class RemitoOutputType
        
        ''' <summary>
        ''' No Specified companion, so it is always serialized. An unset instance writes 0, and a
        ''' reply lacking the element leaves 0, which cannot be told apart from a real 0.
        ''' </summary>
        Private codRemitoField As Long
        
        Private idReqClienteField As Long
        
        ''' <summary>
        ''' Companion flag for idReqClienteField. The serializer writes idReqCliente only when this
        ''' is True, and sets it to True when it reads the element.
        ''' </summary>
        Private idReqClienteFieldSpecified As Boolean
        
        Private cuitEmisorField As Long
        
        Private remitoField As RemitoBaseType
        
        ''' <summary>
        ''' Nested reference member. It is omitted on writing when Nothing and left Nothing when
        ''' absent on reading.
        ''' </summary>
        Private datosAutAFIPField As DatosAutAFIPType
        
        Private estadoRemitoField As String
        
        ''' <summary>
        ''' Raw bytes held by reference. The getter hands out the same array, so changes a caller
        ''' makes to it are seen by this object.
        ''' </summary>
        Private qrField() As Byte
        
        Private arrayLeyendasField() As LeyendaType
        
        Private arrayContingenciasField() As ContingenciaType
        
        ''' <summary>
        ''' fechaAut and fechaRec each pair a Date with a Specified flag, because a Date can't be
        ''' Nothing. Without the flag, an unset field would be written as the minimum Date.
        ''' </summary>
        Private fechaAutField As Date
        
        Private fechaAutFieldSpecified As Boolean
        
        Private fechaRecField As Date
        
        Private fechaRecFieldSpecified As Boolean
        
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
        ''' Because a Long can't be Nothing, setting idReqCliente alone does not send it. For
        ''' example, setting it to 42 with idReqClienteSpecified still False emits no element, so
        ''' set both.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property idReqCliente() As Long
            Get
                Return Me.idReqClienteField
            End Get
            Set
                Me.idReqClienteField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML. It only steers whether idReqCliente is
        ''' emitted and records whether that element was present.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property idReqClienteSpecified() As Boolean
            Get
                Return Me.idReqClienteFieldSpecified
            End Get
            Set
                Me.idReqClienteFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Always emitted, since there is no Specified flag. A default instance writes 0 here.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitEmisor() As Long
            Get
                Return Me.cuitEmisorField
            End Get
            Set
                Me.cuitEmisorField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The remito body as a RemitoBaseType, the same type a caller fills in. Nothing here means
        ''' no remito element is written or was received.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property remito() As RemitoBaseType
            Get
                Return Me.remitoField
            End Get
            Set
                Me.remitoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Single nested element. It is Nothing unless the reply carried a datosAutAFIP element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property datosAutAFIP() As DatosAutAFIPType
            Get
                Return Me.datosAutAFIPField
            End Get
            Set
                Me.datosAutAFIPField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Kept as text and not converted. A Nothing value omits the element, and an empty string
        ''' writes an empty element, so the two are not equivalent.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property estadoRemito() As String
            Get
                Return Me.estadoRemitoField
            End Get
            Set
                Me.estadoRemitoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' DataType base64Binary turns the byte array into base64 text on writing and decodes it on
        ''' reading. For example, the bytes 1, 2, 3 become the four characters AQID. A Nothing array
        ''' omits the element.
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
        ''' Wrapper arrayLeyendas with one leyenda child per LeyendaType. Null entries are skipped
        ''' because IsNullable is false.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("leyenda", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayLeyendas() As LeyendaType()
            Get
                Return Me.arrayLeyendasField
            End Get
            Set
                Me.arrayLeyendasField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Wrapper arrayContingencias with contingencia children. As with the other lists, an
        ''' absent wrapper leaves Nothing and an empty wrapper gives a zero-length array.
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
        ''' DataType date writes only the calendar day in xsd:date form. Any time of day in the
        ''' value is dropped on writing, and reading returns the day at midnight. It is emitted only
        ''' when fechaAutSpecified is True.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")>  _
        Public Property fechaAut() As Date
            Get
                Return Me.fechaAutField
            End Get
            Set
                Me.fechaAutField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore companion for fechaAut. Set it to True together with the date for fechaAut to
        ''' appear in written XML.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property fechaAutSpecified() As Boolean
            Get
                Return Me.fechaAutFieldSpecified
            End Get
            Set
                Me.fechaAutFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same date-only handling as fechaAut, gated by fechaRecSpecified.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")>  _
        Public Property fechaRec() As Date
            Get
                Return Me.fechaRecField
            End Get
            Set
                Me.fechaRecField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Set by the deserializer when fechaRec was present. When it is False, fechaRec holds the
        ''' default Date and should not be trusted.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property fechaRecSpecified() As Boolean
            Get
                Return Me.fechaRecFieldSpecified
            End Get
            Set
                Me.fechaRecFieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Body of a remito, shared by input and output. It covers the movement and issuer data, the
    ''' depositario, receptor and viaje sub-objects, the goods list, and three free-text values.
    ''' Optional value types follow the Specified pattern, while tipoMovimiento, tipoEmisor,
    ''' puntoEmision and cuitTitular have no flag and are always written.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremharina/RemHarinaService/")>  _
    Public Class RemitoBaseType
        
        ''' <summary>
        ''' No Specified companion, so this is always written. A default instance emits the type's
        ''' default value.
        ''' </summary>
        Private tipoMovimientoField As TipoMovimientoSimpleType
        
        ''' <summary>
        ''' Stored as a Short, so values outside -32768 to 32767 can't be held. It is written only
        ''' when tipoCmpSpecified is True.
        ''' </summary>
        Private tipoCmpField As Short
        
        Private tipoCmpFieldSpecified As Boolean
        
        ''' <summary>
        ''' esEntregaMostrador and esMercaderiaEnConsignacion are each optional through their own
        ''' Specified flag. Leaving a flag False omits the element, whatever value the field holds.
        ''' </summary>
        Private esEntregaMostradorField As SiNoSimpleType
        
        Private esEntregaMostradorFieldSpecified As Boolean
        
        Private esMercaderiaEnConsignacionField As SiNoSimpleType
        
        Private esMercaderiaEnConsignacionFieldSpecified As Boolean
        
        ''' <summary>
        ''' Like tipoMovimiento, this has no Specified flag, so the element is always present in
        ''' written XML.
        ''' </summary>
        Private tipoEmisorField As TipoEmisorSimpleType
        
        ''' <summary>
        ''' Optional Long, sent only when rucaEstEmisorSpecified is True.
        ''' </summary>
        Private rucaEstEmisorField As Long
        
        Private rucaEstEmisorFieldSpecified As Boolean
        
        ''' <summary>
        ''' puntoEmision and cuitTitular are required in the sense that the serializer always writes
        ''' them. Leaving them unset sends 0.
        ''' </summary>
        Private puntoEmisionField As Integer
        
        Private cuitTitularField As Long
        
        ''' <summary>
        ''' depositario, receptor and viaje are reference members. Each is omitted on writing when
        ''' Nothing, and each is Nothing after reading when its element is missing.
        ''' </summary>
        Private depositarioField As DepositarioType
        
        Private receptorField As ReceptorComplexType
        
        Private viajeField As ViajeType
        
        ''' <summary>
        ''' Wrapper arrayMercaderia with one mercaderia child per MercaderiaType. Null slots are
        ''' skipped rather than written as empty elements.
        ''' </summary>
        Private arrayMercaderiaField() As MercaderiaType
        
        ''' <summary>
        ''' Optional Long, written only when codRemRedestinarSpecified is True. Reading sets that
        ''' flag when the element appears.
        ''' </summary>
        Private codRemRedestinarField As Long
        
        Private codRemRedestinarFieldSpecified As Boolean
        
        ''' <summary>
        ''' reingresado, importeCot and observaciones are plain strings. The serializer passes their
        ''' text through unchanged, so no number or flag parsing happens in this class. Each is
        ''' omitted on writing when Nothing.
        ''' </summary>
        Private reingresadoField As String
        
        ''' <summary>
        ''' Held as text rather than a numeric type. The caller therefore chooses the exact decimal
        ''' format sent, and a badly formed value is not caught here.
        ''' </summary>
        Private importeCotField As String
        
        Private observacionesField As String
        
        ''' <summary>
        ''' Element names come from the property names, so renaming a property changes the XML it
        ''' reads and writes.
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
        Public Property tipoCmp() As Short
            Get
                Return Me.tipoCmpField
            End Get
            Set
                Me.tipoCmpField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps the flag out of the XML. The serializer uses it only to decide whether
        ''' to emit tipoCmp and to record that the element was read.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property tipoCmpSpecified() As Boolean
            Get
                Return Me.tipoCmpFieldSpecified
            End Get
            Set
                Me.tipoCmpFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property esEntregaMostrador() As SiNoSimpleType
            Get
                Return Me.esEntregaMostradorField
            End Get
            Set
                Me.esEntregaMostradorField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property esEntregaMostradorSpecified() As Boolean
            Get
                Return Me.esEntregaMostradorFieldSpecified
            End Get
            Set
                Me.esEntregaMostradorFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property esMercaderiaEnConsignacion() As SiNoSimpleType
            Get
                Return Me.esMercaderiaEnConsignacionField
            End Get
            Set
                Me.esMercaderiaEnConsignacionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property esMercaderiaEnConsignacionSpecified() As Boolean
            Get
                Return Me.esMercaderiaEnConsignacionFieldSpecified
            End Get
            Set
                Me.esMercaderiaEnConsignacionFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoEmisor() As TipoEmisorSimpleType
            Get
                Return Me.tipoEmisorField
            End Get
            Set
                Me.tipoEmisorField = value
            End Set
        End Property
        
        ''' <summary>
        ''' rucaEstEmisor is optional. Set it to a value with rucaEstEmisorSpecified False and the
        ''' value is silently left out of the request.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property rucaEstEmisor() As Long
            Get
                Return Me.rucaEstEmisorField
            End Get
            Set
                Me.rucaEstEmisorField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property rucaEstEmisorSpecified() As Boolean
            Get
                Return Me.rucaEstEmisorFieldSpecified
            End Get
            Set
                Me.rucaEstEmisorFieldSpecified = value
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
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitTitular() As Long
            Get
                Return Me.cuitTitularField
            End Get
            Set
                Me.cuitTitularField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property depositario() As DepositarioType
            Get
                Return Me.depositarioField
            End Get
            Set
                Me.depositarioField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Its concrete receptor kind is carried inside ReceptorComplexType.Item and chosen by
        ''' element name.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property receptor() As ReceptorComplexType
            Get
                Return Me.receptorField
            End Get
            Set
                Me.receptorField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property viaje() As ViajeType
            Get
                Return Me.viajeField
            End Get
            Set
                Me.viajeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("mercaderia", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayMercaderia() As MercaderiaType()
            Get
                Return Me.arrayMercaderiaField
            End Get
            Set
                Me.arrayMercaderiaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Only meaningful when codRemRedestinarSpecified is True. Otherwise the field holds 0
        ''' whether or not a value was intended.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codRemRedestinar() As Long
            Get
                Return Me.codRemRedestinarField
            End Get
            Set
                Me.codRemRedestinarField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property codRemRedestinarSpecified() As Boolean
            Get
                Return Me.codRemRedestinarFieldSpecified
            End Get
            Set
                Me.codRemRedestinarFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property reingresado() As String
            Get
                Return Me.reingresadoField
            End Get
            Set
                Me.reingresadoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property importeCot() As String
            Get
                Return Me.importeCotField
            End Get
            Set
                Me.importeCotField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property observaciones() As String
            Get
                Return Me.observacionesField
            End Get
            Set
                Me.observacionesField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Depositario data. Apart from tipoDepositario, every member is an optional value type guarded
    ''' by its own Specified flag, so a caller sets only the flags for values it wants sent.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremharina/RemHarinaService/")>  _
    Public Class DepositarioType
        
        ''' <summary>
        ''' No Specified companion, so this is always written, even on a default instance.
        ''' </summary>
        Private tipoDepositarioField As TipoDepositarioSimpleType
        
        Private cuitDepositarioField As Long
        
        Private cuitDepositarioFieldSpecified As Boolean
        
        Private rucaEstDepositarioField As Long
        
        Private rucaEstDepositarioFieldSpecified As Boolean
        
        ''' <summary>
        ''' tipoDomOrigen is a Long while codDomOrigen is an Integer. A value above the Integer
        ''' range fits the first but not the second.
        ''' </summary>
        Private tipoDomOrigenField As Long
        
        Private tipoDomOrigenFieldSpecified As Boolean
        
        Private codDomOrigenField As Integer
        
        Private codDomOrigenFieldSpecified As Boolean
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoDepositario() As TipoDepositarioSimpleType
            Get
                Return Me.tipoDepositarioField
            End Get
            Set
                Me.tipoDepositarioField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Sent only when cuitDepositarioSpecified is True. On reading, a missing element leaves 0
        ''' with the flag False.
        ''' </summary>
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
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property rucaEstDepositario() As Long
            Get
                Return Me.rucaEstDepositarioField
            End Get
            Set
                Me.rucaEstDepositarioField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property rucaEstDepositarioSpecified() As Boolean
            Get
                Return Me.rucaEstDepositarioFieldSpecified
            End Get
            Set
                Me.rucaEstDepositarioFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Optional, gated by tipoDomOrigenSpecified like the other values in this class.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoDomOrigen() As Long
            Get
                Return Me.tipoDomOrigenField
            End Get
            Set
                Me.tipoDomOrigenField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property tipoDomOrigenSpecified() As Boolean
            Get
                Return Me.tipoDomOrigenFieldSpecified
            End Get
            Set
                Me.tipoDomOrigenFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Optional Integer, written only when codDomOrigenSpecified is True.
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
    End Class
    
    ''' <summary>
    ''' Receptor wrapper: a numeric value that is always written, plus one child whose element name
    ''' selects its class. The three candidates are the national, non-categorised national, and
    ''' foreign receptor types.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremharina/RemHarinaService/")>  _
    Public Class ReceptorComplexType
        
        Private cuitPaisReceptorField As Long
        
        ''' <summary>
        ''' Typed as Object because it holds any one of the three receptor classes. Callers must
        ''' test or cast the runtime type before reading members.
        ''' </summary>
        Private itemField As Object
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitPaisReceptor() As Long
            Get
                Return Me.cuitPaisReceptorField
            End Get
            Set
                Me.cuitPaisReceptorField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The serializer picks the element name from Item's runtime type. For example, a
        ''' ReceptorExtranjeroComplexType is written as receptorExtranjero. On reading, the element
        ''' name picks the class to build. Any type not listed makes serialization throw
        ''' InvalidOperationException, and Nothing writes no element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("receptorNacionalNoCateg", GetType(ReceptorNacionalNoCategComplexType), Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlElementAttribute("receptorNacional", GetType(ReceptorNacionalComplexType), Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlElementAttribute("receptorExtranjero", GetType(ReceptorExtranjeroComplexType), Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Foreign receptor. The three strings are omitted when Nothing, while cuitDespachante, a Long
    ''' without a Specified flag, is always written, as 0 if unset.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremharina/RemHarinaService/")>  _
    Public Class ReceptorExtranjeroComplexType
        
        Private denominacionReceptorField As String
        
        Private domicilioReceptorField As String
        
        Private cuitDespachanteField As Long
        
        Private codigoAduanaField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property denominacionReceptor() As String
            Get
                Return Me.denominacionReceptorField
            End Get
            Set
                Me.denominacionReceptorField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property domicilioReceptor() As String
            Get
                Return Me.domicilioReceptorField
            End Get
            Set
                Me.domicilioReceptorField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Always emitted because it has no Specified companion. A reply without it reads as 0.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitDespachante() As Long
            Get
                Return Me.cuitDespachanteField
            End Get
            Set
                Me.cuitDespachanteField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codigoAduana() As String
            Get
                Return Me.codigoAduanaField
            End Get
            Set
                Me.codigoAduanaField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' National receptor. All three members are value types without Specified flags, so each is
    ''' always written and a missing element reads back as 0.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremharina/RemHarinaService/")>  _
    Public Class ReceptorNacionalComplexType
        
        Private cuitReceptorField As Long
        
        Private tipoDomReceptorField As Integer
        
        Private codDomReceptorField As Integer
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitReceptor() As Long
            Get
                Return Me.cuitReceptorField
            End Get
            Set
                Me.cuitReceptorField = value
            End Set
        End Property
        
        ''' <summary>
        ''' tipoDomReceptor and codDomReceptor are both Integer, unlike DepositarioType, where the
        ''' matching origin pair uses a Long for the type.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoDomReceptor() As Integer
            Get
                Return Me.tipoDomReceptorField
            End Get
            Set
                Me.tipoDomReceptorField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codDomReceptor() As Integer
            Get
                Return Me.codDomReceptorField
            End Get
            Set
                Me.codDomReceptorField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Non-categorised national receptor: a numeric documento, a name, and the destination address
    ''' split into text parts plus a numeric value. Only documento and domDestinoIdPcia are value
    ''' types, and they are always written.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremharina/RemHarinaService/")>  _
    Public Class ReceptorNacionalNoCategComplexType
        
        ''' <summary>
        ''' A Long, so leading zeros in the document number are not kept.
        ''' </summary>
        Private documentoField As Long
        
        Private razonSocialField As String
        
        Private domDestinoCalleField As String
        
        ''' <summary>
        ''' domDestinoNumero and domDestinoCp are strings, so values such as a street number with
        ''' letters or a postal code with leading zeros pass through as typed.
        ''' </summary>
        Private domDestinoNumeroField As String
        
        Private domDestinoCpField As String
        
        Private domDestinoLocField As String
        
        Private domDestinoIdPciaField As Integer
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property documento() As Long
            Get
                Return Me.documentoField
            End Get
            Set
                Me.documentoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property razonSocial() As String
            Get
                Return Me.razonSocialField
            End Get
            Set
                Me.razonSocialField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property domDestinoCalle() As String
            Get
                Return Me.domDestinoCalleField
            End Get
            Set
                Me.domDestinoCalleField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property domDestinoNumero() As String
            Get
                Return Me.domDestinoNumeroField
            End Get
            Set
                Me.domDestinoNumeroField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property domDestinoCp() As String
            Get
                Return Me.domDestinoCpField
            End Get
            Set
                Me.domDestinoCpField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property domDestinoLoc() As String
            Get
                Return Me.domDestinoLocField
            End Get
            Set
                Me.domDestinoLocField = value
            End Set
        End Property
        
        ''' <summary>
        ''' An Integer without a Specified flag. It is always emitted, as 0 when unset.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property domDestinoIdPcia() As Integer
            Get
                Return Me.domDestinoIdPciaField
            End Get
            Set
                Me.domDestinoIdPciaField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Trip data: who carries the goods, the start day, the distance, and the vehicle. The two
    ''' value types have no Specified flags, so both are always present in written XML.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremharina/RemHarinaService/")>  _
    Public Class ViajeType
        
        ''' <summary>
        ''' transportista and vehiculo are omitted when Nothing. Being reference types, they need no
        ''' Specified flag.
        ''' </summary>
        Private transportistaField As TransportistaComplexType
        
        ''' <summary>
        ''' Date-only value with no Specified flag, so it is always written. An unset field sends
        ''' the minimum Date's calendar day rather than omitting the element.
        ''' </summary>
        Private fechaInicioViajeField As Date
        
        ''' <summary>
        ''' XmlSerializer writes a Decimal with invariant formatting, so a period is the separator
        ''' whatever the machine culture. For example, 12.5 is sent as 12.5.
        ''' </summary>
        Private distanciaKmField As Decimal
        
        Private vehiculoField As VehiculoType
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property transportista() As TransportistaComplexType
            Get
                Return Me.transportistaField
            End Get
            Set
                Me.transportistaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' DataType date drops the time of day, so two values on the same day but at different
        ''' hours serialize identically.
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
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property distanciaKm() As Decimal
            Get
                Return Me.distanciaKmField
            End Get
            Set
                Me.distanciaKmField = value
            End Set
        End Property
        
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
    ''' Carrier wrapper: a numeric value that is always written, plus one child whose element name
    ''' selects national or foreign carrier data.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremharina/RemHarinaService/")>  _
    Public Class TransportistaComplexType
        
        Private codPaisTransportistaField As Integer
        
        ''' <summary>
        ''' Holds either a TransporteNacionalComplexType or a TransporteExtranjeroComplexType. The
        ''' declared type is Object, so readers must check the runtime type.
        ''' </summary>
        Private itemField As Object
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codPaisTransportista() As Integer
            Get
                Return Me.codPaisTransportistaField
            End Get
            Set
                Me.codPaisTransportistaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The element name follows Item's runtime type: transporteExtranjero or
        ''' transporteNacional. On reading, the name picks the class to build. Assigning any other
        ''' type fails when serializing, and Nothing writes no element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("transporteExtranjero", GetType(TransporteExtranjeroComplexType), Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlElementAttribute("transporteNacional", GetType(TransporteNacionalComplexType), Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Foreign carrier data, made entirely of strings. Each is omitted when Nothing, and none is
    ''' parsed or checked here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremharina/RemHarinaService/")>  _
    Public Class TransporteExtranjeroComplexType
        
        ''' <summary>
        ''' The carrier name and the three driver fields are kept as separate strings. Each maps to
        ''' its own element named after the property.
        ''' </summary>
        Private denomTransportistaField As String
        
        Private cedulaConductorField As String
        
        Private nombreConductorField As String
        
        Private apellidoConductorField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property denomTransportista() As String
            Get
                Return Me.denomTransportistaField
            End Get
            Set
                Me.denomTransportistaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Held as text, so a document value with letters or leading zeros keeps its exact form.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cedulaConductor() As String
            Get
                Return Me.cedulaConductorField
            End Get
            Set
                Me.cedulaConductorField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nombreConductor() As String
            Get
                Return Me.nombreConductorField
            End Get
            Set
                Me.nombreConductorField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property apellidoConductor() As String
            Get
                Return Me.apellidoConductorField
            End Get
            Set
                Me.apellidoConductorField = value
            End Set
        End Property
    End Class
    
End Namespace
