' Defines the data classes that XmlSerializer writes into, and reads back from, the XML messages
' exchanged with the remito service. There are two request shapes for a remito with its receiver,
' destination, trip and goods, a row type for queried remitos, and a date range. The rest are the
' return envelopes of the provinces, states, remitos and ConsultarGruposCarne queries. No class
' holds logic: each property only reads or writes its private backing field, and the serialization
' attributes alone decide element names, nesting and presence. Optional value-type members come
' paired with a Boolean ...Specified property, which the serializer reads to decide whether to
' write the element and sets when the element arrives. Every return type carries
' arrayErroresFormato, and all but ConsultarGruposCarneReturnType also carry arrayErrores, so
' callers should inspect those lists before trusting the results.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace rcAFIP
    
    ''' <summary>
    ''' Request payload for one remito and its goods. It matches RemitoNoCategType member for member
    ''' and adds importeCot as its last element. XmlType places the type in the service's XML
    ''' namespace, while Form Unqualified on every member writes the child elements with no
    ''' namespace. DebuggerStepThrough makes the debugger step over these accessors rather than into
    ''' them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremcarne/RemCarneService/")>  _
    Public Class RemitoNoCategImporteType
        
        ''' <summary>
        ''' Has no Specified partner, so this element is always written. If it is never assigned, it
        ''' goes out carrying whatever the enum holds by default.
        ''' </summary>
        Private tipoMovimientoField As TipoMovimientoSimpleType
        
        ''' <summary>
        ''' A Short has no empty value, so categoriaEmisorFieldSpecified decides whether this
        ''' element exists at all. A value of 0 with the flag False means "not sent", not "zero".
        ''' </summary>
        Private categoriaEmisorField As Short
        
        Private categoriaEmisorFieldSpecified As Boolean
        
        ''' <summary>
        ''' Optional Integer. It is written only when puntoEmisionFieldSpecified is True.
        ''' </summary>
        Private puntoEmisionField As Integer
        
        Private puntoEmisionFieldSpecified As Boolean
        
        ''' <summary>
        ''' Long range is needed for values such as 20123456789, which exceed Integer's maximum of
        ''' 2147483647. This member is optional through its Specified flag.
        ''' </summary>
        Private cuitTitularMercaderiaField As Long
        
        Private cuitTitularMercaderiaFieldSpecified As Boolean
        
        ''' <summary>
        ''' Independent of cuitTitularMercaderiaField. Each of the two has its own flag, so enabling
        ''' one does not send the other.
        ''' </summary>
        Private cuitDepositarioField As Long
        
        Private cuitDepositarioFieldSpecified As Boolean
        
        ''' <summary>
        ''' Optional Integer, paired with codDomOrigenFieldSpecified below.
        ''' </summary>
        Private codDomOrigenField As Integer
        
        Private codDomOrigenFieldSpecified As Boolean
        
        ''' <summary>
        ''' Unlike tipoMovimientoField, this enum has a Specified partner, so the receiver type can
        ''' be left out of the message.
        ''' </summary>
        Private tipoReceptorField As TipoReceptorSimpleType
        
        Private tipoReceptorFieldSpecified As Boolean
        
        ''' <summary>
        ''' Same Short-plus-flag pattern as categoriaEmisorField. The allowed range on both sides is
        ''' -32768 to 32767.
        ''' </summary>
        Private categoriaReceptorField As Short
        
        Private categoriaReceptorFieldSpecified As Boolean
        
        ''' <summary>
        ''' There is no flag, so this element is always present. An object built without setting it
        ''' sends 0.
        ''' </summary>
        Private documentoReceptorField As Long
        
        ''' <summary>
        ''' Reference-typed, so no flag is needed. Nothing omits the element, while an empty string
        ''' writes an empty element.
        ''' </summary>
        Private denomReceptorField As String
        
        ''' <summary>
        ''' The destination address is held as four strings plus a province Integer. No length or
        ''' format check happens in this class.
        ''' </summary>
        Private domDestinoCalleField As String
        
        Private domDestinoNumeroField As String
        
        ''' <summary>
        ''' Held as String, so text with leading zeros such as "0123" keeps them. A numeric type
        ''' would turn that into 123.
        ''' </summary>
        Private domDestinoCpField As String
        
        Private domDestinoLocField As String
        
        ''' <summary>
        ''' Always written because it has no Specified flag, which differs from codDomOrigenField
        ''' above.
        ''' </summary>
        Private domDestinoIdPciaField As Integer
        
        ''' <summary>
        ''' A nested trip element. Its inner layout comes from ViajeType's own members.
        ''' </summary>
        Private viajeField As ViajeType
        
        ''' <summary>
        ''' Goods list, serialized as a wrapper element with repeated mercaderia children (see the
        ''' property attributes).
        ''' </summary>
        Private arrayMercaderiasField() As MercaderiaType
        
        ''' <summary>
        ''' Optional Long, sent only when codRemRedestinadoFieldSpecified is True.
        ''' </summary>
        Private codRemRedestinadoField As Long
        
        Private codRemRedestinadoFieldSpecified As Boolean
        
        ''' <summary>
        ''' Exists only in this class. It is a String, so the amount text is sent exactly as the
        ''' caller formats it, and decimal separator and precision are the caller's responsibility.
        ''' </summary>
        Private importeCotField As String
        
        ''' <summary>
        ''' With no tipoMovimientoSpecified, callers cannot suppress this element, so assign it
        ''' before serializing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoMovimiento() As TipoMovimientoSimpleType
            Get
                Return Me.tipoMovimientoField
            End Get
            Set(ByVal value As TipoMovimientoSimpleType)
                Me.tipoMovimientoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Assigning here does not touch categoriaEmisorSpecified. Setting categoriaEmisor = 3
        ''' while the flag stays False sends no categoriaEmisor element at all.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property categoriaEmisor() As Short
            Get
                Return Me.categoriaEmisorField
            End Get
            Set(ByVal value As Short)
                Me.categoriaEmisorField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps the flag itself off the wire. XmlSerializer recognises the
        ''' &lt;member&gt;Specified naming pattern: it reads the flag when writing and sets it to
        ''' True when the element is present in incoming XML.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property categoriaEmisorSpecified() As Boolean
            Get
                Return Me.categoriaEmisorFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.categoriaEmisorFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' When reading, &lt;puntoEmision&gt;5&lt;/puntoEmision&gt; yields puntoEmision = 5 and
        ''' puntoEmisionSpecified = True. If the element is absent, they stay 0 and False, so test
        ''' the flag to tell a missing value from a real zero.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property puntoEmision() As Integer
            Get
                Return Me.puntoEmisionField
            End Get
            Set(ByVal value As Integer)
                Me.puntoEmisionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Must be set to True by the caller for puntoEmision to be sent. Nothing in the setter of
        ''' puntoEmision sets it.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property puntoEmisionSpecified() As Boolean
            Get
                Return Me.puntoEmisionFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.puntoEmisionFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlConvert writes a Long as plain digits without separators, so 20123456789 goes out as
        ''' the text 20123456789.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitTitularMercaderia() As Long
            Get
                Return Me.cuitTitularMercaderiaField
            End Get
            Set(ByVal value As Long)
                Me.cuitTitularMercaderiaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Pairs with cuitTitularMercaderia. When it is False, the value above is ignored on
        ''' output.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cuitTitularMercaderiaSpecified() As Boolean
            Get
                Return Me.cuitTitularMercaderiaFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.cuitTitularMercaderiaFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Optional in the same way as cuitTitularMercaderia, but controlled by its own
        ''' cuitDepositarioSpecified flag.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitDepositario() As Long
            Get
                Return Me.cuitDepositarioField
            End Get
            Set(ByVal value As Long)
                Me.cuitDepositarioField = value
            End Set
        End Property
        
        ''' <summary>
        ''' When reading a message that lacks cuitDepositario, this remains False and
        ''' cuitDepositario reads 0.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cuitDepositarioSpecified() As Boolean
            Get
                Return Me.cuitDepositarioFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.cuitDepositarioFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' An incoming value outside Integer range, such as 3000000000, makes deserialization throw
        ''' rather than wrap around.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codDomOrigen() As Integer
            Get
                Return Me.codDomOrigenField
            End Get
            Set(ByVal value As Integer)
                Me.codDomOrigenField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Controls whether codDomOrigen is written. The default is False, so the element is left
        ''' out until a caller opts in.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property codDomOrigenSpecified() As Boolean
            Get
                Return Me.codDomOrigenFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.codDomOrigenFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' The enum member's XML name is written, not its number. On reading, text that matches
        ''' none of the enum's XML names makes deserialization throw.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoReceptor() As TipoReceptorSimpleType
            Get
                Return Me.tipoReceptorField
            End Get
            Set(ByVal value As TipoReceptorSimpleType)
                Me.tipoReceptorField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Leaving this False drops tipoReceptor from the message even if a receiver type was
        ''' assigned.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property tipoReceptorSpecified() As Boolean
            Get
                Return Me.tipoReceptorFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.tipoReceptorFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' An incoming value outside -32768 to 32767 fails to parse and aborts deserialization of
        ''' the whole object.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property categoriaReceptor() As Short
            Get
                Return Me.categoriaReceptorField
            End Get
            Set(ByVal value As Short)
                Me.categoriaReceptorField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Governs categoriaReceptor exactly as categoriaEmisorSpecified governs categoriaEmisor.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property categoriaReceptorSpecified() As Boolean
            Get
                Return Me.categoriaReceptorFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.categoriaReceptorFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Mandatory on the wire because it has no Specified pair. An unset value is sent as 0.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property documentoReceptor() As Long
            Get
                Return Me.documentoReceptorField
            End Get
            Set(ByVal value As Long)
                Me.documentoReceptorField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The choice between Nothing and an empty string changes the XML: the first omits the
        ''' element, the second writes an empty one.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property denomReceptor() As String
            Get
                Return Me.denomReceptorField
            End Get
            Set(ByVal value As String)
                Me.denomReceptorField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Street text is passed through unchanged. No trimming or length check is done here.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property domDestinoCalle() As String
            Get
                Return Me.domDestinoCalleField
            End Get
            Set(ByVal value As String)
                Me.domDestinoCalleField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Kept as String, so no numeric validation happens before sending.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property domDestinoNumero() As String
            Get
                Return Me.domDestinoNumeroField
            End Get
            Set(ByVal value As String)
                Me.domDestinoNumeroField = value
            End Set
        End Property
        
        ''' <summary>
        ''' As a String, a value such as "0123" keeps its leading zero.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property domDestinoCp() As String
            Get
                Return Me.domDestinoCpField
            End Get
            Set(ByVal value As String)
                Me.domDestinoCpField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Locality text, written as-is when it is not Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property domDestinoLoc() As String
            Get
                Return Me.domDestinoLocField
            End Get
            Set(ByVal value As String)
                Me.domDestinoLocField = value
            End Set
        End Property
        
        ''' <summary>
        ''' This Integer has no Specified flag and is always written, unlike codDomOrigen.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property domDestinoIdPcia() As Integer
            Get
                Return Me.domDestinoIdPciaField
            End Get
            Set(ByVal value As Integer)
                Me.domDestinoIdPciaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written as a single viaje child element. Left as Nothing, no viaje element is produced.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property viaje() As ViajeType
            Get
                Return Me.viajeField
            End Get
            Set(ByVal value As ViajeType)
                Me.viajeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlArray wraps the list in an arrayMercaderias element, and XmlArrayItem names each
        ''' entry mercaderia, so two items give one wrapper holding two mercaderia elements. A
        ''' Nothing array omits the wrapper, an empty array writes an empty wrapper, and IsNullable
        ''' False keeps Nothing entries from being written as nil elements.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("mercaderia", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property arrayMercaderias() As MercaderiaType()
            Get
                Return Me.arrayMercaderiasField
            End Get
            Set(ByVal value As MercaderiaType())
                ' Stores the caller's array reference, not a copy, so later changes to its
                ' elements are what gets serialized.
                Me.arrayMercaderiasField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Optional Long. It goes out only when codRemRedestinadoSpecified is True.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codRemRedestinado() As Long
            Get
                Return Me.codRemRedestinadoField
            End Get
            Set(ByVal value As Long)
                Me.codRemRedestinadoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' When reading, this is True only if the message contained codRemRedestinado.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property codRemRedestinadoSpecified() As Boolean
            Get
                Return Me.codRemRedestinadoFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.codRemRedestinadoFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written after codRemRedestinado as the final element. Being a String, Nothing omits it
        ''' and an empty string sends an empty element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property importeCot() As String
            Get
                Return Me.importeCotField
            End Get
            Set(ByVal value As String)
                Me.importeCotField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Response of the provinces query: a code/description list plus two error lists. Any array is
    ''' Nothing when its wrapper element was absent from the response, so test for Nothing before
    ''' looping.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremcarne/RemCarneService/"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0")>  _
    Public Class ConsultarProvinciasReturnType
        
        ''' <summary>
        ''' Province entries, each a CodigoDescripcionStringType.
        ''' </summary>
        Private arrayProvinciasField() As CodigoDescripcionStringType
        
        ''' <summary>
        ''' Uses the same element type as the province list. arrayErrores, by contrast, uses
        ''' CodigoDescripcionType.
        ''' </summary>
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
        ''' <summary>
        ''' General error entries, typed differently from the format errors above.
        ''' </summary>
        Private arrayErroresField() As CodigoDescripcionType
        
        ''' <summary>
        ''' Entries arrive as codigoDescripcionString elements inside an arrayProvincias wrapper. An
        ''' empty wrapper yields a zero-length array, and a missing one leaves Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcionString", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property arrayProvincias() As CodigoDescripcionStringType()
            Get
                Return Me.arrayProvinciasField
            End Get
            Set(ByVal value As CodigoDescripcionStringType())
                Me.arrayProvinciasField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Its items use the same element name, codigoDescripcionString, as arrayProvincias. Only
        ''' the wrapper element name tells the two lists apart.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcionString", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property arrayErroresFormato() As CodigoDescripcionStringType()
            Get
                Return Me.arrayErroresFormatoField
            End Get
            Set(ByVal value As CodigoDescripcionStringType())
                Me.arrayErroresFormatoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Items are codigoDescripcion elements mapped to CodigoDescripcionType. An empty result
        ''' list with a non-empty arrayErrores indicates the errors explain the empty result.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property arrayErrores() As CodigoDescripcionType()
            Get
                Return Me.arrayErroresField
            End Get
            Set(ByVal value As CodigoDescripcionType())
                Me.arrayErroresField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Same remito layout as RemitoNoCategImporteType, minus importeCot. Code that copies between
    ''' the two must carry each value together with its Specified flag, or optional elements are
    ''' silently dropped.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremcarne/RemCarneService/"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0")>  _
    Public Class RemitoNoCategType
        
        ''' <summary>
        ''' Always serialized because no flag accompanies it.
        ''' </summary>
        Private tipoMovimientoField As TipoMovimientoSimpleType
        
        ''' <summary>
        ''' Optional. It is written only when categoriaEmisorFieldSpecified is True.
        ''' </summary>
        Private categoriaEmisorField As Short
        
        Private categoriaEmisorFieldSpecified As Boolean
        
        ''' <summary>
        ''' Optional Integer controlled by puntoEmisionFieldSpecified.
        ''' </summary>
        Private puntoEmisionField As Integer
        
        Private puntoEmisionFieldSpecified As Boolean
        
        ''' <summary>
        ''' Long, so values above Integer's 2147483647 fit. It is sent only when its flag is True.
        ''' </summary>
        Private cuitTitularMercaderiaField As Long
        
        Private cuitTitularMercaderiaFieldSpecified As Boolean
        
        ''' <summary>
        ''' Has its own flag, separate from cuitTitularMercaderiaField.
        ''' </summary>
        Private cuitDepositarioField As Long
        
        Private cuitDepositarioFieldSpecified As Boolean
        
        ''' <summary>
        ''' Optional Integer with a Specified partner.
        ''' </summary>
        Private codDomOrigenField As Integer
        
        Private codDomOrigenFieldSpecified As Boolean
        
        ''' <summary>
        ''' Optional enum. Its flag decides whether the element appears.
        ''' </summary>
        Private tipoReceptorField As TipoReceptorSimpleType
        
        Private tipoReceptorFieldSpecified As Boolean
        
        ''' <summary>
        ''' Short range -32768 to 32767. It is optional through the flag that follows.
        ''' </summary>
        Private categoriaReceptorField As Short
        
        Private categoriaReceptorFieldSpecified As Boolean
        
        ''' <summary>
        ''' No flag, so it is always written, as 0 when unset.
        ''' </summary>
        Private documentoReceptorField As Long
        
        ''' <summary>
        ''' Reference type: Nothing omits the element.
        ''' </summary>
        Private denomReceptorField As String
        
        Private domDestinoCalleField As String
        
        Private domDestinoNumeroField As String
        
        Private domDestinoCpField As String
        
        Private domDestinoLocField As String
        
        ''' <summary>
        ''' Always written because it has no Specified flag.
        ''' </summary>
        Private domDestinoIdPciaField As Integer
        
        ''' <summary>
        ''' Nested trip element. Nothing produces no viaje element.
        ''' </summary>
        Private viajeField As ViajeType
        
        ''' <summary>
        ''' Goods list, written as an arrayMercaderias wrapper with mercaderia items.
        ''' </summary>
        Private arrayMercaderiasField() As MercaderiaType
        
        ''' <summary>
        ''' Optional Long, sent when codRemRedestinadoFieldSpecified is True.
        ''' </summary>
        Private codRemRedestinadoField As Long
        
        Private codRemRedestinadoFieldSpecified As Boolean
        
        ''' <summary>
        ''' No Specified partner, so callers cannot suppress this element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoMovimiento() As TipoMovimientoSimpleType
            Get
                Return Me.tipoMovimientoField
            End Get
            Set(ByVal value As TipoMovimientoSimpleType)
                Me.tipoMovimientoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Setting this alone does not send it. categoriaEmisorSpecified must also be True.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property categoriaEmisor() As Short
            Get
                Return Me.categoriaEmisorField
            End Get
            Set(ByVal value As Short)
                Me.categoriaEmisorField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Off the wire through XmlIgnore. The serializer reads it to decide whether
        ''' categoriaEmisor is written.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property categoriaEmisorSpecified() As Boolean
            Get
                Return Me.categoriaEmisorFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.categoriaEmisorFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' A value of 0 is only transmitted when puntoEmisionSpecified is True, since the flag, not
        ''' the value, controls presence.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property puntoEmision() As Integer
            Get
                Return Me.puntoEmisionField
            End Get
            Set(ByVal value As Integer)
                Me.puntoEmisionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property puntoEmisionSpecified() As Boolean
            Get
                Return Me.puntoEmisionFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.puntoEmisionFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written as plain digits. It is omitted when cuitTitularMercaderiaSpecified is False.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitTitularMercaderia() As Long
            Get
                Return Me.cuitTitularMercaderiaField
            End Get
            Set(ByVal value As Long)
                Me.cuitTitularMercaderiaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cuitTitularMercaderiaSpecified() As Boolean
            Get
                Return Me.cuitTitularMercaderiaFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.cuitTitularMercaderiaFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Independent of cuitTitularMercaderia. Each needs its own flag set.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitDepositario() As Long
            Get
                Return Me.cuitDepositarioField
            End Get
            Set(ByVal value As Long)
                Me.cuitDepositarioField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cuitDepositarioSpecified() As Boolean
            Get
                Return Me.cuitDepositarioFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.cuitDepositarioFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Incoming values beyond Integer range make deserialization throw.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codDomOrigen() As Integer
            Get
                Return Me.codDomOrigenField
            End Get
            Set(ByVal value As Integer)
                Me.codDomOrigenField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property codDomOrigenSpecified() As Boolean
            Get
                Return Me.codDomOrigenFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.codDomOrigenFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written by the enum member's XML name. Unknown incoming text makes deserialization
        ''' throw.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoReceptor() As TipoReceptorSimpleType
            Get
                Return Me.tipoReceptorField
            End Get
            Set(ByVal value As TipoReceptorSimpleType)
                Me.tipoReceptorField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property tipoReceptorSpecified() As Boolean
            Get
                Return Me.tipoReceptorFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.tipoReceptorFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Incoming values outside Short range abort deserialization.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property categoriaReceptor() As Short
            Get
                Return Me.categoriaReceptorField
            End Get
            Set(ByVal value As Short)
                Me.categoriaReceptorField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property categoriaReceptorSpecified() As Boolean
            Get
                Return Me.categoriaReceptorFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.categoriaReceptorFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Always present in the XML. An unset value goes out as 0.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property documentoReceptor() As Long
            Get
                Return Me.documentoReceptorField
            End Get
            Set(ByVal value As Long)
                Me.documentoReceptorField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Nothing omits the element, and an empty string writes an empty one.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property denomReceptor() As String
            Get
                Return Me.denomReceptorField
            End Get
            Set(ByVal value As String)
                Me.denomReceptorField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Street text is sent unchanged, with no validation here.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property domDestinoCalle() As String
            Get
                Return Me.domDestinoCalleField
            End Get
            Set(ByVal value As String)
                Me.domDestinoCalleField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property domDestinoNumero() As String
            Get
                Return Me.domDestinoNumeroField
            End Get
            Set(ByVal value As String)
                Me.domDestinoNumeroField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A String, so leading zeros survive.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property domDestinoCp() As String
            Get
                Return Me.domDestinoCpField
            End Get
            Set(ByVal value As String)
                Me.domDestinoCpField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property domDestinoLoc() As String
            Get
                Return Me.domDestinoLocField
            End Get
            Set(ByVal value As String)
                Me.domDestinoLocField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Always written, unlike codDomOrigen, which has a flag.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property domDestinoIdPcia() As Integer
            Get
                Return Me.domDestinoIdPciaField
            End Get
            Set(ByVal value As Integer)
                Me.domDestinoIdPciaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Nothing leaves the viaje element out.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property viaje() As ViajeType
            Get
                Return Me.viajeField
            End Get
            Set(ByVal value As ViajeType)
                Me.viajeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The attributes are listed in the opposite order to RemitoNoCategImporteType, but
        ''' attribute order has no effect, so the XML produced is the same shape.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("mercaderia", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayMercaderias() As MercaderiaType()
            Get
                Return Me.arrayMercaderiasField
            End Get
            Set(ByVal value As MercaderiaType())
                ' Keeps the caller's array reference, so element changes made afterwards are
                ' serialized.
                Me.arrayMercaderiasField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Optional. It is transmitted only when codRemRedestinadoSpecified is True.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codRemRedestinado() As Long
            Get
                Return Me.codRemRedestinadoField
            End Get
            Set(ByVal value As Long)
                Me.codRemRedestinadoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' On reading, it is True only when codRemRedestinado was present.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property codRemRedestinadoSpecified() As Boolean
            Get
                Return Me.codRemRedestinadoFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.codRemRedestinadoFieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One entry in a remito's state history: state text, a date-only timestamp, and the user who
    ''' caused it. None of its four members has a Specified flag.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremcarne/RemCarneService/"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0")>  _
    Public Class InfoEstadoRemitoType
        
        ''' <summary>
        ''' State as text. No enum restricts the values that can arrive.
        ''' </summary>
        Private estadoField As String
        
        ''' <summary>
        ''' A Date with no flag, so it is always written. If never set, it is Date.MinValue.
        ''' </summary>
        Private fechaField As Date
        
        ''' <summary>
        ''' Always present. It reads 0 if the element was missing from the response.
        ''' </summary>
        Private cuitUsuarioField As Long
        
        Private descUsuarioField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property estado() As String
            Get
                Return Me.estadoField
            End Get
            Set(ByVal value As String)
                Me.estadoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' DataType "date" makes the serializer write only the calendar day in yyyy-MM-dd form. A
        ''' value with a time of 14:30 loses that time and reads back at midnight.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")>  _
        Public Property fecha() As Date
            Get
                Return Me.fechaField
            End Get
            Set(ByVal value As Date)
                Me.fechaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Long, so values above 2147483647 are held without overflow.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitUsuario() As Long
            Get
                Return Me.cuitUsuarioField
            End Get
            Set(ByVal value As Long)
                Me.cuitUsuarioField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Nothing when the response carried no descUsuario element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property descUsuario() As String
            Get
                Return Me.descUsuarioField
            End Get
            Set(ByVal value As String)
                Me.descUsuarioField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Response of the remito-states query: the remito code, its state history, and the two error
    ''' lists.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremcarne/RemCarneService/"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0")>  _
    Public Class ConsultarEstadosRemitoReturnType
        
        ''' <summary>
        ''' Only meaningful when codRemitoFieldSpecified is True.
        ''' </summary>
        Private codRemitoField As Long
        
        ''' <summary>
        ''' False when no codRemito element came back. codRemito then reads 0.
        ''' </summary>
        Private codRemitoFieldSpecified As Boolean
        
        ''' <summary>
        ''' History entries in response order, each an InfoEstadoRemitoType.
        ''' </summary>
        Private arrayEstadosField() As InfoEstadoRemitoType
        
        Private arrayErroresField() As CodigoDescripcionType
        
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codRemito() As Long
            Get
                Return Me.codRemitoField
            End Get
            Set(ByVal value As Long)
                Me.codRemitoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Check this before using codRemito, because 0 is also what an absent element leaves
        ''' behind.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property codRemitoSpecified() As Boolean
            Get
                Return Me.codRemitoFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.codRemitoFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Items are named estados, so the arrayEstados wrapper holds repeated estados elements. A
        ''' missing wrapper leaves Nothing, and an empty one gives a zero-length array.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("estados", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property arrayEstados() As InfoEstadoRemitoType()
            Get
                Return Me.arrayEstadosField
            End Get
            Set(ByVal value As InfoEstadoRemitoType())
                Me.arrayEstadosField = value
            End Set
        End Property
        
        ''' <summary>
        ''' codigoDescripcion items mapped to CodigoDescripcionType. Nothing when the wrapper was
        ''' absent.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayErrores() As CodigoDescripcionType()
            Get
                Return Me.arrayErroresField
            End Get
            Set(ByVal value As CodigoDescripcionType())
                Me.arrayErroresField = value
            End Set
        End Property
        
        ''' <summary>
        ''' codigoDescripcionString items. These are typed separately from arrayErrores and must be
        ''' checked separately.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcionString", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayErroresFormato() As CodigoDescripcionStringType()
            Get
                Return Me.arrayErroresFormatoField
            End Get
            Set(ByVal value As CodigoDescripcionStringType())
                Me.arrayErroresFormatoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One row of ConsultarRemitosReturnType.arrayRemitos. cuitEmisor, codRemito, puntoEmision and
    ''' tipoComprobante have no flags and are always present. nroRemito, idReq and fechaOper are
    ''' optional, each with its own Specified flag.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremcarne/RemCarneService/"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0")>  _
    Public Class RemitoConsultaType
        
        ''' <summary>
        ''' Always written. It is a Long, so values beyond Integer range fit.
        ''' </summary>
        Private cuitEmisorField As Long
        
        Private codRemitoField As Long
        
        ''' <summary>
        ''' No flag here, unlike puntoEmision in the request types.
        ''' </summary>
        Private puntoEmisionField As Integer
        
        ''' <summary>
        ''' Short, so valid values lie in -32768 to 32767.
        ''' </summary>
        Private tipoComprobanteField As Short
        
        ''' <summary>
        ''' Optional. It is meaningful only when nroRemitoFieldSpecified is True.
        ''' </summary>
        Private nroRemitoField As Long
        
        Private nroRemitoFieldSpecified As Boolean
        
        ''' <summary>
        ''' Optional Long. Its flag tells whether the response included idReq.
        ''' </summary>
        Private idReqField As Long
        
        Private idReqFieldSpecified As Boolean
        
        ''' <summary>
        ''' Current state as text. It is Nothing when absent.
        ''' </summary>
        Private estadoActualField As String
        
        ''' <summary>
        ''' Date-only value paired with fechaOperFieldSpecified, the only optional Date in this
        ''' file.
        ''' </summary>
        Private fechaOperField As Date
        
        Private fechaOperFieldSpecified As Boolean
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitEmisor() As Long
            Get
                Return Me.cuitEmisorField
            End Get
            Set(ByVal value As Long)
                Me.cuitEmisorField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codRemito() As Long
            Get
                Return Me.codRemitoField
            End Get
            Set(ByVal value As Long)
                Me.codRemitoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property puntoEmision() As Integer
            Get
                Return Me.puntoEmisionField
            End Get
            Set(ByVal value As Integer)
                Me.puntoEmisionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoComprobante() As Short
            Get
                Return Me.tipoComprobanteField
            End Get
            Set(ByVal value As Short)
                Me.tipoComprobanteField = value
            End Set
        End Property
        
        ''' <summary>
        ''' An absent nroRemito leaves 0 here and nroRemitoSpecified False, so check the flag before
        ''' treating 0 as a number.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nroRemito() As Long
            Get
                Return Me.nroRemitoField
            End Get
            Set(ByVal value As Long)
                Me.nroRemitoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property nroRemitoSpecified() As Boolean
            Get
                Return Me.nroRemitoFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.nroRemitoFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' When idReqSpecified is False, idReq reads 0 and did not come from the response.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property idReq() As Long
            Get
                Return Me.idReqField
            End Get
            Set(ByVal value As Long)
                Me.idReqField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property idReqSpecified() As Boolean
            Get
                Return Me.idReqFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.idReqFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property estadoActual() As String
            Get
                Return Me.estadoActualField
            End Get
            Set(ByVal value As String)
                Me.estadoActualField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Date-only: any time part is dropped on output and reads back as midnight. Unlike fecha
        ''' in InfoEstadoRemitoType, its presence depends on fechaOperSpecified.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")>  _
        Public Property fechaOper() As Date
            Get
                Return Me.fechaOperField
            End Get
            Set(ByVal value As Date)
                Me.fechaOperField = value
            End Set
        End Property
        
        ''' <summary>
        ''' When False, fechaOper holds Date.MinValue rather than a received date.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property fechaOperSpecified() As Boolean
            Get
                Return Me.fechaOperFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.fechaOperFieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One page of remito query results, with the page number, a continuation marker, and the two
    ''' error lists.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremcarne/RemCarneService/"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0")>  _
    Public Class ConsultarRemitosReturnType
        
        ''' <summary>
        ''' Rows of the current page, each a RemitoConsultaType.
        ''' </summary>
        Private arrayRemitosField() As RemitoConsultaType
        
        ''' <summary>
        ''' Short, so page numbers run up to 32767.
        ''' </summary>
        Private nroPaginaField As Short
        
        Private nroPaginaFieldSpecified As Boolean
        
        ''' <summary>
        ''' Continuation marker typed as SiNoSimpleType. It is valid only when hayMasFieldSpecified
        ''' is True.
        ''' </summary>
        Private hayMasField As SiNoSimpleType
        
        Private hayMasFieldSpecified As Boolean
        
        Private arrayErroresField() As CodigoDescripcionType
        
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
        ''' <summary>
        ''' Rows arrive as remitosConsulta elements inside an arrayRemitos wrapper. A missing
        ''' wrapper leaves Nothing, so test before looping.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("remitosConsulta", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayRemitos() As RemitoConsultaType()
            Get
                Return Me.arrayRemitosField
            End Get
            Set(ByVal value As RemitoConsultaType())
                Me.arrayRemitosField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Present only when nroPaginaSpecified is True. Otherwise it reads 0.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nroPagina() As Short
            Get
                Return Me.nroPaginaField
            End Get
            Set(ByVal value As Short)
                Me.nroPaginaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property nroPaginaSpecified() As Boolean
            Get
                Return Me.nroPaginaFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.nroPaginaFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Check hayMasSpecified before reading this. When the element is absent, hayMas holds the
        ''' enum's default rather than a received value, which could be mistaken for a real answer.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property hayMas() As SiNoSimpleType
            Get
                Return Me.hayMasField
            End Get
            Set(ByVal value As SiNoSimpleType)
                Me.hayMasField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property hayMasSpecified() As Boolean
            Get
                Return Me.hayMasFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.hayMasFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' codigoDescripcion items. Nothing when no errors wrapper was returned.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayErrores() As CodigoDescripcionType()
            Get
                Return Me.arrayErroresField
            End Get
            Set(ByVal value As CodigoDescripcionType())
                Me.arrayErroresField = value
            End Set
        End Property
        
        ''' <summary>
        ''' codigoDescripcionString items, the format errors, kept apart from arrayErrores.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified),  _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcionString", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>  _
        Public Property arrayErroresFormato() As CodigoDescripcionStringType()
            Get
                Return Me.arrayErroresFormatoField
            End Get
            Set(ByVal value As CodigoDescripcionStringType())
                Me.arrayErroresFormatoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Date range holding two date-only bounds. Neither has a Specified flag, so both are always
    ''' written, and nothing here checks that fechaDesde is not after fechaHasta.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremcarne/RemCarneService/"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0")>  _
    Public Class RangoFechasType
        
        Private fechaDesdeField As Date
        
        Private fechaHastaField As Date
        
        ''' <summary>
        ''' Only the day is written. A bound built from the current time loses its time and reads
        ''' back at midnight.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")>  _
        Public Property fechaDesde() As Date
            Get
                Return Me.fechaDesdeField
            End Get
            Set(ByVal value As Date)
                Me.fechaDesdeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Always written. If never set, it goes out as Date.MinValue's day.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")>  _
        Public Property fechaHasta() As Date
            Get
                Return Me.fechaHastaField
            End Get
            Set(ByVal value As Date)
                Me.fechaHastaField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Response of ConsultarGruposCarne. Unlike the other return types in this file, it has only a
    ''' result list and arrayErroresFormato, with no arrayErrores.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremcarne/RemCarneService/"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0")>  _
    Public Class ConsultarGruposCarneReturnType
        
        ''' <summary>
        ''' Group entries, typed as CodigoDescripcionStringType.
        ''' </summary>
        Private arrayGruposCarneField() As CodigoDescripcionStringType
        
        Private arrayErroresFormatoField() As CodigoDescripcionStringType
        
        ''' <summary>
        ''' Items are codigoDescripcionString elements inside an arrayGruposCarne wrapper. Nothing
        ''' when the wrapper is absent, zero-length when it is empty.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcionString", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property arrayGruposCarne() As CodigoDescripcionStringType()
            Get
                Return Me.arrayGruposCarneField
            End Get
            Set(ByVal value As CodigoDescripcionStringType())
                Me.arrayGruposCarneField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Uses the same item element name as arrayGruposCarne. Only the wrapper name separates
        ''' errors from results.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcionString", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false),  _
         System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property arrayErroresFormato() As CodigoDescripcionStringType()
            Get
                Return Me.arrayErroresFormatoField
            End Get
            Set(ByVal value As CodigoDescripcionStringType())
                Me.arrayErroresFormatoField = value
            End Set
        End Property
    End Class
    
End Namespace
