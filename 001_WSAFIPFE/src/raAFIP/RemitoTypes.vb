' Declares the classes that the XML serializer maps to and from the elements of one service
' namespace, describing a queried remito and the reply that carries it. ConsultarRemitoReturnType
' is the outer reply: a result value, a RemitoOutputType and two wrapped error lists.
' RemitoOutputType nests the receiver, the trip with its legs, the goods, the contingencies and
' the authorization data. The classes hold no logic. Their only state is private backing fields
' behind plain properties, and the paired Specified flags decide whether an optional value-type
' element is written at all.
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


Namespace raAFIP

    ''' <summary>
    ''' Authorization data for a remito, reached through RemitoOutputType.datosAutorizacion. The
    ''' XmlType namespace applies to the type, while Form Unqualified on every member makes the
    ''' child elements unqualified. That pairing has to stay intact for the serializer to match the
    ''' wire format in both directions.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremazucar/RemAzucarService/")>  _
    Public Class RemitoAutorizacionType

        Inherits Object

        ''' <summary>
        ''' Backing value for nroComprobante. Setting it alone produces no element, because the
        ''' serializer also consults nroComprobanteFieldSpecified through its public property.
        ''' </summary>
        Private nroComprobanteField As Long

        ''' <summary>
        ''' The serializer writes nroComprobante only while this is True. On reading, the serializer
        ''' sets it to True when the element is present, which lets a real 0 be told apart from an
        ''' absent element.
        ''' </summary>
        Private nroComprobanteFieldSpecified As Boolean

        ''' <summary>
        ''' Has no Specified partner, so the element is always written; an instance that was never
        ''' assigned sends 0.
        ''' </summary>
        Private idTipoComprobanteField As Long

        Private codigoAutorizacionField As Long

        ''' <summary>
        ''' Same presence rule as nroComprobanteFieldSpecified, applied to codigoAutorizacion.
        ''' </summary>
        Private codigoAutorizacionFieldSpecified As Boolean

        ''' <summary>
        ''' Together with fechaEmisionFieldSpecified this forms an optional date. When the flag is
        ''' False, the element is left out whatever date is stored here.
        ''' </summary>
        Private fechaEmisionField As Date

        Private fechaEmisionFieldSpecified As Boolean

        ''' <summary>
        ''' Unlike fechaEmision, this date has no Specified partner and is always written. A
        ''' never-assigned instance therefore sends the default Date, year 1.
        ''' </summary>
        Private fechaVencimientoField As Date

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nroComprobante() As Long
            Get
                Return Me.nroComprobanteField
            End Get
            Set(ByVal value As Long)
                ' Assigning the value leaves nroComprobanteSpecified unchanged, so callers
                ' building a request must also set that flag to True or the number is silently
                ' dropped. Setters here do no range or sign checking.
                Me.nroComprobanteField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML. The serializer still finds it by the
        ''' naming convention "&lt;property&gt;Specified" and uses it to decide whether the matching
        ''' element is written. Renaming either property breaks that link.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property nroComprobanteSpecified() As Boolean
            Get
                Return Me.nroComprobanteFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.nroComprobanteFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Always serialized, with no presence flag, unlike nroComprobante and codigoAutorizacion
        ''' in this class.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property idTipoComprobante() As Long
            Get
                Return Me.idTipoComprobanteField
            End Get
            Set(ByVal value As Long)
                Me.idTipoComprobanteField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codigoAutorizacion() As Long
            Get
                Return Me.codigoAutorizacionField
            End Get
            Set(ByVal value As Long)
                Me.codigoAutorizacionField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property codigoAutorizacionSpecified() As Boolean
            Get
                Return Me.codigoAutorizacionFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.codigoAutorizacionFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' DataType "date" maps the value to xs:date, so only the calendar day is written. Any time
        ''' of day is dropped on output, and values read back carry midnight.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")>  _
        Public Property fechaEmision() As Date
            Get
                Return Me.fechaEmisionField
            End Get
            Set(ByVal value As Date)
                Me.fechaEmisionField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property fechaEmisionSpecified() As Boolean
            Get
                Return Me.fechaEmisionFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.fechaEmisionFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Also written as xs:date, and always present in the output.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")>  _
        Public Property fechaVencimiento() As Date
            Get
                Return Me.fechaVencimientoField
            End Get
            Set(ByVal value As Date)
                Me.fechaVencimientoField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' One contingency entry. RemitoOutputType collects these under its arrayContingencias wrapper
    ''' as "contingencia" elements.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremazucar/RemAzucarService/")>  _
    Public Class ContingenciaType

        Inherits Object

        ''' <summary>
        ''' Integer with no Specified flag, so it is always written; 0 when unset.
        ''' </summary>
        Private tipoContingenciaField As Integer

        ''' <summary>
        ''' Lost goods for this contingency, as order/quantity pairs; see the property below for how
        ''' the array is laid out in XML.
        ''' </summary>
        Private arrayMercaderiaPerdidaField() As MercaderiaOrdenCantidadType

        Private observacionesField As String

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoContingencia() As Integer
            Get
                Return Me.tipoContingenciaField
            End Get
            Set(ByVal value As Integer)
                Me.tipoContingenciaField = value
            End Set
        End Property

        ''' <summary>
        ''' Plain XmlElement on an array means no wrapper element. Each item becomes its own sibling
        ''' "arrayMercaderiaPerdida" element, and a Nothing or empty array writes none.
        ''' RemitoOutputType.arrayMercaderias instead uses a wrapper element, so the two arrays
        ''' differ in shape on the wire.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("arrayMercaderiaPerdida", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property arrayMercaderiaPerdida() As MercaderiaOrdenCantidadType()
            Get
                Return Me.arrayMercaderiaPerdidaField
            End Get
            Set(ByVal value As MercaderiaOrdenCantidadType())
                Me.arrayMercaderiaPerdidaField = value
            End Set
        End Property

        ''' <summary>
        ''' A Nothing string writes no element; an empty string writes an empty element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property observaciones() As String
            Get
                Return Me.observacionesField
            End Get
            Set(ByVal value As String)
                Me.observacionesField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' An order number paired with a quantity, used by ContingenciaType for lost goods. Both
    ''' members lack a Specified flag, so both are always written.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremazucar/RemAzucarService/")>  _
    Public Class MercaderiaOrdenCantidadType

        Inherits Object

        Private ordenField As Integer

        ''' <summary>
        ''' Long here, while the MercaderiaType quantities are Integer. A value above
        ''' Integer.MaxValue, 2147483647, fits this field but overflows when copied into a
        ''' MercaderiaType quantity.
        ''' </summary>
        Private cantidadField As Long

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property orden() As Integer
            Get
                Return Me.ordenField
            End Get
            Set(ByVal value As Integer)
                Me.ordenField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cantidad() As Long
            Get
                Return Me.cantidadField
            End Get
            Set(ByVal value As Long)
                Me.cantidadField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' One line of goods, serialized as a "mercaderia" child inside RemitoOutputType's
    ''' arrayMercaderias wrapper. orden, cantidadRecibida and cantidadPerdida are optional; the
    ''' other value fields are always written.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremazucar/RemAzucarService/")>  _
    Public Class MercaderiaType

        Inherits Object

        ''' <summary>
        ''' Optional; written only while ordenFieldSpecified is True.
        ''' </summary>
        Private ordenField As Integer

        Private ordenFieldSpecified As Boolean

        ''' <summary>
        ''' No presence flag, so it is always written and is 0 when never set.
        ''' </summary>
        Private anioZafraField As Integer

        ''' <summary>
        ''' Always written, unlike the received and lost quantities that follow.
        ''' </summary>
        Private cantidadEnviadaField As Integer

        ''' <summary>
        ''' Example: with cantidadRecibida set to 0 and cantidadRecibidaSpecified True, the
        ''' serializer writes the element with 0. With the flag False, nothing is written, whatever
        ''' the stored number.
        ''' </summary>
        Private cantidadRecibidaField As Integer

        Private cantidadRecibidaFieldSpecified As Boolean

        ''' <summary>
        ''' Optional in the same way as cantidadRecibida, controlled by
        ''' cantidadPerdidaFieldSpecified.
        ''' </summary>
        Private cantidadPerdidaField As Integer

        Private cantidadPerdidaFieldSpecified As Boolean

        ''' <summary>
        ''' The three strings that follow are passed through as text with no checks. Nothing omits
        ''' the element.
        ''' </summary>
        Private tipoProductoField As String

        Private unidadMedidaField As String

        Private tipoEmbalajeField As String

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property orden() As Integer
            Get
                Return Me.ordenField
            End Get
            Set(ByVal value As Integer)
                Me.ordenField = value
            End Set
        End Property

        ''' <summary>
        ''' Presence flag for orden. It is set by the serializer on read and must be set by the
        ''' caller before writing.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ordenSpecified() As Boolean
            Get
                Return Me.ordenFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.ordenFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property anioZafra() As Integer
            Get
                Return Me.anioZafraField
            End Get
            Set(ByVal value As Integer)
                Me.anioZafraField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cantidadEnviada() As Integer
            Get
                Return Me.cantidadEnviadaField
            End Get
            Set(ByVal value As Integer)
                Me.cantidadEnviadaField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cantidadRecibida() As Integer
            Get
                Return Me.cantidadRecibidaField
            End Get
            Set(ByVal value As Integer)
                Me.cantidadRecibidaField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cantidadRecibidaSpecified() As Boolean
            Get
                Return Me.cantidadRecibidaFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.cantidadRecibidaFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cantidadPerdida() As Integer
            Get
                Return Me.cantidadPerdidaField
            End Get
            Set(ByVal value As Integer)
                Me.cantidadPerdidaField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cantidadPerdidaSpecified() As Boolean
            Get
                Return Me.cantidadPerdidaFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.cantidadPerdidaFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoProducto() As String
            Get
                Return Me.tipoProductoField
            End Get
            Set(ByVal value As String)
                Me.tipoProductoField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property unidadMedida() As String
            Get
                Return Me.unidadMedidaField
            End Get
            Set(ByVal value As String)
                Me.unidadMedidaField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoEmbalaje() As String
            Get
                Return Me.tipoEmbalajeField
            End Get
            Set(ByVal value As String)
                Me.tipoEmbalajeField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' The remito itself as returned inside ConsultarRemitoReturnType.remito. It combines scalar
    ''' header values, nested objects and wrapped lists. Reordering the properties can change the
    ''' element order the serializer writes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremazucar/RemAzucarService/")>  _
    Public Class RemitoOutputType

        Inherits Object

        ''' <summary>
        ''' Always written; it has no Specified partner.
        ''' </summary>
        Private codRemitoField As Long

        ''' <summary>
        ''' Optional, governed by idRequestFieldSpecified.
        ''' </summary>
        Private idRequestField As Long

        Private idRequestFieldSpecified As Boolean

        ''' <summary>
        ''' Free text with no checks. A Nothing value omits the element.
        ''' </summary>
        Private estadoField As String

        ''' <summary>
        ''' Always written, so an unset instance sends 0.
        ''' </summary>
        Private cuitEmisorField As Long

        ''' <summary>
        ''' SiNoSimpleType is a value stored with its own Specified flag. The element appears only
        ''' while esEntregaMostradorFieldSpecified is True.
        ''' </summary>
        Private esEntregaMostradorField As SiNoSimpleType

        Private esEntregaMostradorFieldSpecified As Boolean

        ''' <summary>
        ''' Always written; there is no presence flag.
        ''' </summary>
        Private puntoEmisionField As Integer

        ''' <summary>
        ''' The CUIT fields with a Specified partner below are optional; they are omitted unless
        ''' their flag is True.
        ''' </summary>
        Private cuitTitularMercaderiaField As Long

        Private cuitTitularMercaderiaFieldSpecified As Boolean

        ''' <summary>
        ''' Always written, with no flag, even though the holder CUIT beside it is optional.
        ''' </summary>
        Private tipoTitularMercaderiaField As Integer

        ''' <summary>
        ''' Held as String although the element is xs:integer (see the property's DataType). Digits
        ''' that would not fit a Long keep their text form.
        ''' </summary>
        Private numeroMaquilaField As String

        Private cuitProductorContratoField As Long

        Private cuitProductorContratoFieldSpecified As Boolean

        Private cuitAutorizadoRetirarField As Long

        Private cuitAutorizadoRetirarFieldSpecified As Boolean

        ''' <summary>
        ''' Reference-typed members such as receptor, viaje and datosAutorizacion are written only
        ''' when not Nothing; no flag is needed for them.
        ''' </summary>
        Private receptorField As ReceptorComplexType

        Private viajeField As ViajeType

        ''' <summary>
        ''' Goods lines; see arrayMercaderias for the wrapper layout.
        ''' </summary>
        Private arrayMercaderiasField() As MercaderiaType

        ''' <summary>
        ''' Contingency entries, laid out like arrayMercaderias.
        ''' </summary>
        Private arrayContingenciasField() As ContingenciaType

        Private datosAutorizacionField As RemitoAutorizacionType

        ''' <summary>
        ''' Kept as text, so no numeric parsing or formatting is applied on either side.
        ''' </summary>
        Private importeCotField As String

        Private comentariosField As String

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
        Public Property idRequest() As Long
            Get
                Return Me.idRequestField
            End Get
            Set(ByVal value As Long)
                Me.idRequestField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property idRequestSpecified() As Boolean
            Get
                Return Me.idRequestFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.idRequestFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property estado() As String
            Get
                Return Me.estadoField
            End Get
            Set(ByVal value As String)
                Me.estadoField = value
            End Set
        End Property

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
        Public Property esEntregaMostrador() As SiNoSimpleType
            Get
                Return Me.esEntregaMostradorField
            End Get
            Set(ByVal value As SiNoSimpleType)
                Me.esEntregaMostradorField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore flag paired with esEntregaMostrador; leaving it False hides whatever value is
        ''' stored there.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property esEntregaMostradorSpecified() As Boolean
            Get
                Return Me.esEntregaMostradorFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.esEntregaMostradorFieldSpecified = value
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

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tipoTitularMercaderia() As Integer
            Get
                Return Me.tipoTitularMercaderiaField
            End Get
            Set(ByVal value As Integer)
                Me.tipoTitularMercaderiaField = value
            End Set
        End Property

        ''' <summary>
        ''' DataType "integer" declares xs:integer while the property stays a String. The serializer
        ''' writes the text as given.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="integer")>  _
        Public Property numeroMaquila() As String
            Get
                Return Me.numeroMaquilaField
            End Get
            Set(ByVal value As String)
                Me.numeroMaquilaField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitProductorContrato() As Long
            Get
                Return Me.cuitProductorContratoField
            End Get
            Set(ByVal value As Long)
                Me.cuitProductorContratoField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cuitProductorContratoSpecified() As Boolean
            Get
                Return Me.cuitProductorContratoFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.cuitProductorContratoFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitAutorizadoRetirar() As Long
            Get
                Return Me.cuitAutorizadoRetirarField
            End Get
            Set(ByVal value As Long)
                Me.cuitAutorizadoRetirarField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property cuitAutorizadoRetirarSpecified() As Boolean
            Get
                Return Me.cuitAutorizadoRetirarFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.cuitAutorizadoRetirarFieldSpecified = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property receptor() As ReceptorComplexType
            Get
                Return Me.receptorField
            End Get
            Set(ByVal value As ReceptorComplexType)
                Me.receptorField = value
            End Set
        End Property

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
        ''' XmlArray produces a wrapper element "arrayMercaderias" with one "mercaderia" child per
        ''' item. IsNullable False means Nothing items are skipped rather than written as nil. A
        ''' Nothing array omits the wrapper.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("mercaderia", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false), _
         System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>
        Public Property arrayMercaderias() As MercaderiaType()
            Get
                Return Me.arrayMercaderiasField
            End Get
            Set(ByVal value As MercaderiaType())
                Me.arrayMercaderiasField = value
            End Set
        End Property

        ''' <summary>
        ''' Same wrapper pattern as arrayMercaderias, with "contingencia" children. The two
        ''' attributes are listed in the other order here, which has no effect on the output.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), _
         System.Xml.Serialization.XmlArrayItemAttribute("contingencia", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>
        Public Property arrayContingencias() As ContingenciaType()
            Get
                Return Me.arrayContingenciasField
            End Get
            Set(ByVal value As ContingenciaType())
                Me.arrayContingenciasField = value
            End Set
        End Property

        ''' <summary>
        ''' Authorization block; when Nothing, the element is left out.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property datosAutorizacion() As RemitoAutorizacionType
            Get
                Return Me.datosAutorizacionField
            End Get
            Set(ByVal value As RemitoAutorizacionType)
                Me.datosAutorizacionField = value
            End Set
        End Property

        ''' <summary>
        ''' String on purpose; see importeCotField.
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

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property comentarios() As String
            Get
                Return Me.comentariosField
            End Get
            Set(ByVal value As String)
                Me.comentariosField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Receiver of the remito: a country CUIT, always written, plus exactly one of a foreign or a
    ''' national receiver held in Item.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremazucar/RemAzucarService/")>  _
    Public Class ReceptorComplexType

        Inherits Object

        Private cuitPaisReceptorField As Long

        ''' <summary>
        ''' Holds either a ReceptorExtranjeroComplexType or a ReceptorNacionalComplexType; see Item.
        ''' </summary>
        Private itemField As Object

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitPaisReceptor() As Long
            Get
                Return Me.cuitPaisReceptorField
            End Get
            Set(ByVal value As Long)
                Me.cuitPaisReceptorField = value
            End Set
        End Property

        ''' <summary>
        ''' An XML choice. The serializer picks the element name from the runtime type of the value:
        ''' ReceptorExtranjeroComplexType becomes "receptorExtranjero" and
        ''' ReceptorNacionalComplexType becomes "receptorNacional". A value of any other type makes
        ''' serialization fail. On read, the element name decides which class is created, so callers
        ''' need a TypeOf test before casting.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("receptorExtranjero", GetType(ReceptorExtranjeroComplexType), Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), _
         System.Xml.Serialization.XmlElementAttribute("receptorNacional", GetType(ReceptorNacionalComplexType), Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set(ByVal value As Object)
                Me.itemField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Foreign receiver details. All are strings except cuitDespachante, which is a Long with no
    ''' flag and so is always written.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremazucar/RemAzucarService/")>  _
    Public Class ReceptorExtranjeroComplexType

        Inherits Object

        Private denominacionReceptorField As String

        Private domicilioReceptorField As String

        ''' <summary>
        ''' Always written, sending 0 when unset.
        ''' </summary>
        Private cuitDespachanteField As Long

        ''' <summary>
        ''' The customs code and invoice number are kept as text, so leading zeros survive.
        ''' </summary>
        Private codigoAduanaField As String

        Private numeroFacturaField As String

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property denominacionReceptor() As String
            Get
                Return Me.denominacionReceptorField
            End Get
            Set(ByVal value As String)
                Me.denominacionReceptorField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property domicilioReceptor() As String
            Get
                Return Me.domicilioReceptorField
            End Get
            Set(ByVal value As String)
                Me.domicilioReceptorField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitDespachante() As Long
            Get
                Return Me.cuitDespachanteField
            End Get
            Set(ByVal value As Long)
                Me.cuitDespachanteField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codigoAduana() As String
            Get
                Return Me.codigoAduanaField
            End Get
            Set(ByVal value As String)
                Me.codigoAduanaField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property numeroFactura() As String
            Get
                Return Me.numeroFacturaField
            End Get
            Set(ByVal value As String)
                Me.numeroFacturaField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' National receiver: a CUIT that is always written, plus an optional address code.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremazucar/RemAzucarService/")>  _
    Public Class ReceptorNacionalComplexType

        Inherits Object

        Private cuitReceptorField As Long

        ''' <summary>
        ''' Optional; written only while codDomReceptorFieldSpecified is True.
        ''' </summary>
        Private codDomReceptorField As Integer

        Private codDomReceptorFieldSpecified As Boolean

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitReceptor() As Long
            Get
                Return Me.cuitReceptorField
            End Get
            Set(ByVal value As Long)
                Me.cuitReceptorField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codDomReceptor() As Integer
            Get
                Return Me.codDomReceptorField
            End Get
            Set(ByVal value As Integer)
                Me.codDomReceptorField = value
            End Set
        End Property

        ''' <summary>
        ''' Presence flag for codDomReceptor, following the same Specified convention as the rest of
        ''' the file.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property codDomReceptorSpecified() As Boolean
            Get
                Return Me.codDomReceptorFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.codDomReceptorFieldSpecified = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Trip data: a start date that is always written, an optional distance and a repeated list of
    ''' legs.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremazucar/RemAzucarService/")>  _
    Public Class ViajeType

        Inherits Object

        ''' <summary>
        ''' Serialized as xs:date and always present, so the time part is lost. An unset instance
        ''' sends the default Date.
        ''' </summary>
        Private fechaInicioViajeField As Date

        ''' <summary>
        ''' Decimal, so fractional distances are kept exactly. It is written only while
        ''' kmDistanciaFieldSpecified is True.
        ''' </summary>
        Private kmDistanciaField As Decimal

        Private kmDistanciaFieldSpecified As Boolean

        Private tramoField() As TramoComplexType

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="date")>  _
        Public Property fechaInicioViaje() As Date
            Get
                Return Me.fechaInicioViajeField
            End Get
            Set(ByVal value As Date)
                Me.fechaInicioViajeField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property kmDistancia() As Decimal
            Get
                Return Me.kmDistanciaField
            End Get
            Set(ByVal value As Decimal)
                Me.kmDistanciaField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property kmDistanciaSpecified() As Boolean
            Get
                Return Me.kmDistanciaFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.kmDistanciaFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' No XmlArray wrapper: each leg is a repeated "tramo" sibling element, and Nothing or an
        ''' empty array writes no legs.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("tramo", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tramo() As TramoComplexType()
            Get
                Return Me.tramoField
            End Get
            Set(ByVal value As TramoComplexType())
                Me.tramoField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' One leg of the trip. Its single Item decides the transport kind by runtime type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremazucar/RemAzucarService/")>  _
    Public Class TramoComplexType

        Inherits Object

        Private itemField As Object

        ''' <summary>
        ''' The choice works by type: an AutomotorType is written as "automotor", a SiSimpleType as
        ''' "ducto" and a FerroviarioType as "ferroviario". Other types make serialization fail.
        ''' Nothing writes an empty "tramo". Readers must test the type of Item.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("automotor", GetType(AutomotorType), Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), _
         System.Xml.Serialization.XmlElementAttribute("ducto", GetType(SiSimpleType), Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), _
         System.Xml.Serialization.XmlElementAttribute("ferroviario", GetType(FerroviarioType), Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set(ByVal value As Object)
                Me.itemField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Road transport for a leg: a carrier country code that is always written, a foreign or
    ''' national carrier in Item, and two plate strings.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremazucar/RemAzucarService/")>  _
    Public Class AutomotorType

        Inherits Object

        Private codPaisTransportistaField As Integer

        ''' <summary>
        ''' Holds a TransporteExtranjeroComplexType or a TransporteNacionalComplexType; see Item.
        ''' </summary>
        Private itemField As Object

        Private dominioVehiculoField As String

        Private dominioAcopladoField As String

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property codPaisTransportista() As Integer
            Get
                Return Me.codPaisTransportistaField
            End Get
            Set(ByVal value As Integer)
                Me.codPaisTransportistaField = value
            End Set
        End Property

        ''' <summary>
        ''' A choice in the same way as ReceptorComplexType.Item: "transporteExtranjero" or
        ''' "transporteNacional" is chosen from the value's runtime type. Any other type fails at
        ''' serialization time.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("transporteExtranjero", GetType(TransporteExtranjeroComplexType), Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), _
         System.Xml.Serialization.XmlElementAttribute("transporteNacional", GetType(TransporteNacionalComplexType), Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set(ByVal value As Object)
                Me.itemField = value
            End Set
        End Property

        ''' <summary>
        ''' Declared after Item, so these plates come after the carrier element in the default
        ''' member order.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property dominioVehiculo() As String
            Get
                Return Me.dominioVehiculoField
            End Get
            Set(ByVal value As String)
                Me.dominioVehiculoField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property dominioAcoplado() As String
            Get
                Return Me.dominioAcopladoField
            End Get
            Set(ByVal value As String)
                Me.dominioAcopladoField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Foreign carrier and driver. All five members are strings, so each is written only when not
    ''' Nothing and none is format-checked.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremazucar/RemAzucarService/")>  _
    Public Class TransporteExtranjeroComplexType

        Inherits Object

        Private denomTransportistaField As String

        Private idImpositivoField As String

        Private cedulaConductorField As String

        Private nombreConductorField As String

        Private apellidoConductorField As String

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property denomTransportista() As String
            Get
                Return Me.denomTransportistaField
            End Get
            Set(ByVal value As String)
                Me.denomTransportistaField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property idImpositivo() As String
            Get
                Return Me.idImpositivoField
            End Get
            Set(ByVal value As String)
                Me.idImpositivoField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cedulaConductor() As String
            Get
                Return Me.cedulaConductorField
            End Get
            Set(ByVal value As String)
                Me.cedulaConductorField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property nombreConductor() As String
            Get
                Return Me.nombreConductorField
            End Get
            Set(ByVal value As String)
                Me.nombreConductorField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property apellidoConductor() As String
            Get
                Return Me.apellidoConductorField
            End Get
            Set(ByVal value As String)
                Me.apellidoConductorField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' National carrier and driver, identified only by two Long CUITs. Neither has a flag, so both
    ''' are always written; 0 when unset.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremazucar/RemAzucarService/")>  _
    Public Class TransporteNacionalComplexType

        Inherits Object

        Private cuitTransportistaField As Long

        Private cuitConductorField As Long

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitTransportista() As Long
            Get
                Return Me.cuitTransportistaField
            End Get
            Set(ByVal value As Long)
                Me.cuitTransportistaField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitConductor() As Long
            Get
                Return Me.cuitConductorField
            End Get
            Set(ByVal value As Long)
                Me.cuitConductorField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Rail transport for a leg. cuitOperador is a Long that is always written; the network and
    ''' locomotive identifiers are strings.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremazucar/RemAzucarService/")>  _
    Public Class FerroviarioType

        Inherits Object

        Private redOperativaField As String

        Private cuitOperadorField As Long

        ''' <summary>
        ''' Kept as text, so any leading zeros or letters pass through unchanged.
        ''' </summary>
        Private numeroLocomotoraField As String

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property redOperativa() As String
            Get
                Return Me.redOperativaField
            End Get
            Set(ByVal value As String)
                Me.redOperativaField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property cuitOperador() As Long
            Get
                Return Me.cuitOperadorField
            End Get
            Set(ByVal value As Long)
                Me.cuitOperadorField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property numeroLocomotora() As String
            Get
                Return Me.numeroLocomotoraField
            End Get
            Set(ByVal value As String)
                Me.numeroLocomotoraField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Outer reply of a remito query: a result value, the remito when one is returned, and two
    ''' separately wrapped error lists. The lists differ only in their item classes and element
    ''' names.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.81.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://ar.gob.afip.wsremazucar/RemAzucarService/")>  _
    Public Class ConsultarRemitoReturnType

        Inherits Object

        ''' <summary>
        ''' ResultadoSimpleType has no Specified partner here, so the result element is always
        ''' written.
        ''' </summary>
        Private resultadoField As ResultadoSimpleType

        ''' <summary>
        ''' Left out of the XML when Nothing, for example in a reply that carries only errors.
        ''' </summary>
        Private remitoField As RemitoOutputType

        Private arrayErroresField() As CodigoDescripcionType

        Private arrayErroresFormatoField() As CodigoDescripcionStringType

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property resultado() As ResultadoSimpleType
            Get
                Return Me.resultadoField
            End Get
            Set(ByVal value As ResultadoSimpleType)
                Me.resultadoField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property remito() As RemitoOutputType
            Get
                Return Me.remitoField
            End Get
            Set(ByVal value As RemitoOutputType)
                Me.remitoField = value
            End Set
        End Property

        ''' <summary>
        ''' Wrapper "arrayErrores" with "codigoDescripcion" children. Nothing items are skipped, and
        ''' a Nothing array omits the wrapper, so callers should test for Nothing before looping.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcion", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false), _
         System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>
        Public Property arrayErrores() As CodigoDescripcionType()
            Get
                Return Me.arrayErroresField
            End Get
            Set(ByVal value As CodigoDescripcionType())
                Me.arrayErroresField = value
            End Set
        End Property

        ''' <summary>
        ''' Wrapper "arrayErroresFormato" with "codigoDescripcionString" children, kept separate
        ''' from arrayErrores because its items use CodigoDescripcionStringType.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), _
         System.Xml.Serialization.XmlArrayItemAttribute("codigoDescripcionString", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=false)>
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
